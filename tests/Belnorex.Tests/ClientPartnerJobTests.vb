Imports Belnorex.Communication
Imports DevExpress.Xpo
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.xUi
Imports Belnorex.xWinClient

' D14-D28: clients, partners, service jobs and users, from frmMain's menus.
<Collection("server")>
Public Class ClientPartnerJobTests
	''' <summary>
	''' The fixture shared by every test class in the "server" collection; tests reach the server,
	''' its login, its data folder and the logged-in user's ID through it.
	''' </summary>
	Private ReadOnly Server As BmsServerFixture

	''' <summary>
	''' xUnit passes in the collection's fixture instance; this constructor does no other setup.
	''' </summary>
	Public Sub New(server As BmsServerFixture)
		Me.Server = server
	End Sub

	''' <summary>
	''' Clicks the first bar item whose caption matches exactly. First throws if no item on the
	''' manager has that caption, so a renamed command fails the test here rather than silently
	''' doing nothing.
	''' </summary>
	Private Shared Sub ClickBar(manager As DevExpress.XtraBars.BarManager, caption As String)
		manager.Items.Cast(Of DevExpress.XtraBars.BarItem).First(Function(i) i.Caption = caption).PerformClick()
	End Sub

	' Answers the next shown window that matches, while the program waits in its modal loop.
	Private Shared Sub WhenShown(match As Func(Of Form, Boolean), act As Action(Of Form))
		Dim answer As New Answerer(match, act)
	End Sub

	' Answers the next record picker by searching for text and choosing the first match.
	Private Shared Sub PickNext(text As String)
		' The handler must be registered before the command that opens the picker, because the
		' picker is shown modally and the call that opens it does not return until the handler has
		' pressed OK.
		WhenShown(Function(f) TypeOf f Is frmSelectRecord, Sub(f)
															   Dim d = CType(f, frmSelectRecord)
															   d.SearchText = text
															   d.RunSearch()
															   ' The first grid row is taken as the match; if the
															   ' search finds nothing, Rows(0) throws inside the
															   ' handler.
															   Dim grid = LoginTests.Find(Of DataGridView)(d)
															   grid.CurrentCell = grid.Rows(0).Cells(0)
															   CType(ButtonOf(d, "OK"), Button).PerformClick()
														   End Sub)
	End Sub

	' The button of that text, or the header button of that tag.
	Private Shared Function ButtonOf(root As Control, text As String) As ButtonBase
		' Searches depth first, testing each child before descending into it. It returns the first
		' match in control order, or Nothing when the whole tree has none; callers cast and click
		' directly, so a missing button ends in a NullReferenceException.
		For Each c As Control In root.Controls
			' A plain button matches by its Text. A header button of a DevExpress button panel
			' matches by the Tag of its IBaseButton properties, converted with CStr, which is how
			' "quickadd", "linksite" and "linkparent" are found.
			If TypeOf c Is ButtonBase AndAlso (c.Text = text OrElse (TypeOf c.Tag Is DevExpress.XtraEditors.ButtonPanel.IBaseButton AndAlso CStr(CType(c.Tag, DevExpress.XtraEditors.ButtonPanel.IBaseButton).Properties.Tag) = text)) Then Return CType(c, ButtonBase)
			Dim inner = ButtonOf(c, text)
			If inner IsNot Nothing Then Return inner
		Next
		Return Nothing
	End Function

	' A client saved through its own session (as another user would have made it).
	Private Shared Function NewClient(name As String, Optional street As String = Nothing) As Integer
		' A separate session commits the record before any form reads it, so the form under test
		' loads it from the store rather than sharing the test's objects.
		Using s = DataModule.CreateSession()
			' Every client gets the same contact, Kim Lee, whose name, phone and email later tests
			' check in the vCard and the new job. Without a street, Suburb and PostCode stay
			' Nothing too, while State is always NSW.
			Dim c As New Entity(s) With {.TradingName = name, .Contact1FirstName = "Kim", .Contact1LastName = "Lee", .Contact1DisplayName = "Kim Lee",
				.Contact1Phone = "0299990001", .Contact1Email = "kim@example.com", .Street = street, .Suburb = If(street Is Nothing, Nothing, "Sydney"),
				.PostCode = If(street Is Nothing, Nothing, "2000"), .State = "NSW"}
			s.CommitChanges()
			' ID is read after CommitChanges, once the new record has been saved.
			Return c.ID
		End Using
	End Function

	Private Shared Function NewJob(clientId As Integer) As Integer
		Using s = DataModule.CreateSession()
			' The client is fetched into this session by key, because XPO objects belong to the
			' session that loaded them. ClientContact repeats the contact name NewClient gives.
			Dim j As New Job(s) With {.Client = s.GetObjectByKey(Of Entity)(clientId), .ClientContact = "Kim Lee"}
			s.CommitChanges()
			Return j.ID
		End Using
	End Function

	Private Shared Function NewDealer() As Integer
		Using s = DataModule.CreateSession()
			' Code is built from UiDriver.Unique with any spaces removed.
			Dim d As New Dealer(s) With {.Code = UiDriver.Unique("D").Replace(" ", ""), .TradingName = "Dealer"}
			s.CommitChanges()
			Return d.ID
		End Using
	End Function

	' Types the lines into the client's street address block, each box within the block's size.
	Private Shared Sub TypeStreet(form As frmClient, ParamArray lines() As String)
		' Single requires exactly one TableLayoutPanel directly inside adrStreet. Its TextBoxes
		' are taken in Controls order, which is the order the lines fill, so in D14 "Level 2"
		' lands in Street and "1 George St" lands in Street2.
		Dim boxes = form.adrStreet.Controls.OfType(Of TableLayoutPanel).Single().Controls.OfType(Of TextBox).ToList()
		For i = 0 To lines.Length - 1
			' Each box's client area is mapped to the screen and back into the block's client
			' coordinates. The assertion fails if any part lies outside, as with a box clipped by
			' a block too small to show it. Passing more lines than there are boxes throws on
			' boxes(i).
			Assert.True(form.adrStreet.ClientRectangle.Contains(form.adrStreet.RectangleToClient(boxes(i).RectangleToScreen(boxes(i).ClientRectangle))), $"box {i} lies outside the block")
			boxes(i).Text = lines(i)
		Next
	End Sub

	<Fact>
	Public Sub D14_NewClientFromTheMenuIsSavedWithItsAddress()
		Dim name = UiDriver.Unique("Acme")
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			main.mnuClientNew.PerformClick()
			Dim form = ui.Shown(Of frmClient)()
			form.TradingNameEdit.EditValue = name
			form.tabgroupMain.SelectedTabPage = form.tabContactDetails
			form.Contact1FirstNameEdit.EditValue = "Jo"
			form.MainPhoneEdit.EditValue = "0299990000"
			TypeStreet(form, "Level 2", "1 George St", "Sydney", "NSW", "2000")
			ClickBar(form.BarManager, "Save")
			' The joined ui.Messages are the failure text, so any message shown before the save
			' appears in the report.
			Assert.False(form.Client.IsNew, String.Join(" | ", ui.Messages))
		End Using
		Using s = DataModule.CreateSession()
			Dim c = s.FindObject(Of Entity)(Entity.Fields.TradingName = name)
			Assert.Equal("Jo", c.Contact1FirstName)
			Assert.Equal("0299990000", c.MainPhone)
			' The five typed lines map, in box order, to Street, Street2, Suburb, State and
			' PostCode.
			Assert.Equal({"Level 2", "1 George St", "Sydney", "NSW", "2000"}, {c.Street, c.Street2, c.Suburb, c.State, c.PostCode})
		End Using
	End Sub

	<Fact>
	Public Sub D15_EditedClientIsKeptAndABadEmailIsRefused()
		Dim id As Integer
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			' The client is created after the main window is up but before the form opens, so the
			' form loads the stored record.
			id = NewClient(UiDriver.Unique("Edit"))
			DefaultFormHandler.Handler.OpenDetailForm(Of Entity)(id)
			Dim form = ui.Shown(Of frmClient)()
			form.tabgroupMain.SelectedTabPage = form.tabContactDetails
			form.Contact1EmailEdit.EditValue = "not an address"
			' ShowBrowser runs the email check on the malformed value, and the message asserted
			' next is its result. The address is then replaced with a valid one before saving.
			form.Contact1EmailEdit.ShowBrowser()
			Assert.Contains("The email address seems to be invalid, please check the email address, correct it and try again", ui.Messages)
			form.Contact1EmailEdit.EditValue = "kim.lee@example.com"
			form.LegalNameEdit.EditValue = "Edit Pty Ltd"
			ClickBar(form.BarManager, "Save")
		End Using
		Using s = DataModule.CreateSession()
			Dim c = s.GetObjectByKey(Of Entity)(id)
			Assert.Equal("kim.lee@example.com", c.Contact1Email)
			' Both the corrected email and the separately edited legal name come back from a fresh
			' session, showing that the whole edit was committed.
			Assert.Equal("Edit Pty Ltd", c.LegalName)
		End Using
	End Sub

	<Fact>
	Public Sub D16_QuickAddedSiteIsSavedUnderItsParentWithItsAddress()
		Dim parentName = UiDriver.Unique("Parent"), siteName = UiDriver.Unique("Harbour Site")
		Dim dealerIds As Integer()
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim id = NewClient(parentName, "1 George St")
			' The parent gets dealerIds(0) in the store before the form opens; the second dealer
			' exists only to be picked in the quick-add box.
			dealerIds = {NewDealer(), NewDealer()}
			Using s = DataModule.CreateSession()
				s.GetObjectByKey(Of Entity)(id).Dealer = s.GetObjectByKey(Of Dealer)(dealerIds(0))
				s.CommitChanges()
			End Using
			DefaultFormHandler.Handler.OpenDetailForm(Of Entity)(id)
			Dim form = ui.Shown(Of frmClient)()
			form.tabgroupMain.SelectedTabPage = form.LayoutControlGroup9
			CType(ButtonOf(form, "quickadd"), Button).PerformClick()
			' If the flyout never shows, the messages gathered so far explain what blocked it.
			Assert.True(ui.WaitFor(Function() form.FlyoutPanel1.Visible), String.Join(" | ", ui.Messages))
			' The display name is set on the quick-add client directly, while the trading name
			' goes through the Trading Name box.
			form.editClient.Client.DisplayName = "Site A"
			Dim boxes = LoginTests.Find(Of TableLayoutPanel)(form.editClient).Controls
			' Finds a field by its label: the box is the control just after the label in the
			' panel's Controls. For example, a "Street" label at index 4 gives the box at index 5.
			' Single fails if two labels share the caption.
			Dim boxOf = Function(caption As String) boxes(boxes.IndexOf(boxes.OfType(Of Label).Single(Function(l) l.Text = caption)) + 1)
			' The boxes show the copied address, and a site name typed into Trading Name is the one saved.
			Assert.Equal("1 George St", boxOf("Street").Text)
			UiDriver.TypeInto(boxOf("Trading Name"), siteName)
			' The Dealer box shows the parent's dealer; another one picked there is the one saved.
			Dim dealerBox = CType(boxOf("Dealer"), ComboBox)
			Assert.Equal(dealerIds(0), CType(dealerBox.SelectedItem, PickerItem).Id)
			dealerBox.SelectedItem = dealerBox.Items.Cast(Of PickerItem).Single(Function(i) i.Id = dealerIds(1))
			CType(ButtonOf(form.FlyoutPanel1, "Create"), Button).PerformClick()
			ClickBar(form.BarManager, "Save")
			Dim rows = form.gvLinkedClients
			' Counts grid rows whose client is named "Site A"; exactly one shows that Create added
			' one site and Save added no second copy.
			Assert.Equal(1, Enumerable.Range(0, rows.DataRowCount).Count(Function(i) CType(rows.GetRow(i), Entity).DisplayName = "Site A"))
			' A second site quick-added on the same form shows the copied address too.
			CType(ButtonOf(form, "quickadd"), Button).PerformClick()
			Assert.Equal("1 George St", boxOf("Street").Text)
			CType(ButtonOf(form.FlyoutPanel1, "Cancel"), Button).PerformClick()
			' Switched to the site, then to a top-level client with no sites, the form shows all three link buttons again.
			form.Client = CType(rows.GetRow(0), Entity)
			form.Client = form.Session.GetObjectByKey(Of Entity)(NewClient(UiDriver.Unique("Solo")))
			Assert.All({"quickadd", "linksite", "linkparent"}, Sub(t) Assert.NotNull(ButtonOf(form, t)))
		End Using
		Using s = DataModule.CreateSession()
			' The site is looked up by both names and a non-null parent, so a match proves that
			' Create kept the display name, the typed trading name and the parent link together.
			Dim site = s.FindObject(Of Entity)(Entity.Fields.DisplayName = "Site A" And Entity.Fields.TradingName = siteName And Entity.Fields.ParentEntity.IsNotNull())
			Assert.Equal(parentName, site.ParentEntity.TradingName)
			Assert.Equal("1 George St", site.Street)
			' The second dealer, not the parent's, is stored on the site.
			Assert.Equal(dealerIds(1), site.Dealer.ID)
		End Using
	End Sub

	<Fact>
	Public Sub D17_CreateContactWritesTheClientsVCard()
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			' "Card Co" has the street "5 Pitt St", which is checked in the card below.
			DefaultFormHandler.Handler.OpenDetailForm(Of Entity)(NewClient("Card Co", "5 Pitt St"))
			Dim form = ui.Shown(Of frmClient)()
			ClickBar(form.BarManager, "Create Contact")
			' Create Contact writes the card to tempvcard.vcf in the vcard folder under the base
			' storage path, and the test reads it straight after the click.
			Dim card = IO.File.ReadAllText(IO.Path.Combine(Paths.DataPathsModule.GetBaseStoragePath(), "vcard", "tempvcard.vcf"))
			Assert.Contains("BEGIN:VCARD", card)
			' The vCard N property holds the family name, then the given name, so NewClient's Kim
			' Lee appears as "N:Lee;Kim".
			Assert.Contains("N:Lee;Kim", card)
			Assert.Contains("ORG:Card Co", card)
			Assert.Contains("5 Pitt St", card)
			Assert.Contains("kim@example.com", card)
		End Using
	End Sub

	<Fact>
	Public Sub D18_NewSaleNeedsTheSitesAddressThenOpensForThePickedSite()
		Dim id As Integer
		Dim name = UiDriver.Unique("Buyer")
		' Answers the site picker with the entry holding the text.
		Dim pickSite = Sub(text As String) WhenShown(Function(f) f.Text = "Multiple Sites", Sub(f)
																								 Dim combo = f.Controls.OfType(Of ComboBox).Single()
																								 combo.SelectedItem = combo.Items.Cast(Of Object).First(Function(i) i.ToString.StartsWith(text))
																								 CType(ButtonOf(f, "OK"), Button).PerformClick()
																							 End Sub)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			id = NewClient(name)
			' Two sites, each with a street, are linked to the parent in one session below; the
			' parent itself has no street.
			Dim sites = {NewClient("Site 1 " & name, "1 Site St"), NewClient("Site 2 " & name, "2 Site St")}
			Using s = DataModule.CreateSession()
				For Each site In sites
					s.GetObjectByKey(Of Entity)(site).ParentEntity = s.GetObjectByKey(Of Entity)(id)
				Next
				s.CommitChanges()
			End Using
			DefaultFormHandler.Handler.OpenDetailForm(Of Entity)(id)
			Dim form = ui.Shown(Of frmClient)()
			' The site names begin with "Site 1 " or "Site 2 ", so the bare client name matches
			' the parent's own entry. The parent was saved without a street, which gives the
			' refusal asserted below.
			pickSite(name)
			ClickBar(form.BarManager, "New")
			Assert.Contains("Selected Site does not have an address (in Contact Details), please enter an address before proceeding", ui.Messages)
			form.tabgroupMain.SelectedTabPage = form.tabContactDetails
			' The address is typed on the parent's form with an empty second line, and is later
			' found saved as the parent's Street.
			TypeStreet(form, "9 King St", "", "Sydney", "NSW", "2000")
			pickSite("Site 2 ")
			ClickBar(form.BarManager, "New")
			Dim sale = ui.Shown(Of frmSaleNew)()
			' The picked site is read from the private field ClientForNewSale by reflection, and
			' it must equal the second site's ID.
			Assert.Equal(sites(1), GetType(frmSaleNew).GetField("ClientForNewSale", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(sale))
		End Using
		Using s = DataModule.CreateSession()
			Assert.Equal("9 King St", s.GetObjectByKey(Of Entity)(id).Street)
		End Using
	End Sub


	<Fact>
	Public Sub D19_MergeMovesTheJobsAndDeletesTheClient()
		Dim sourceId, targetId, jobId As Integer
		Dim targetName = UiDriver.Unique("Target")
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			main.mnuClientNew.PerformClick()
			Dim blank = ui.Shown(Of frmClient)()
			ClickBar(blank.BarManager, "Merge/Delete Client")
			' Merge/Delete on an unsaved client only shows this refusal; the source and target
			' clients are created afterwards.
			Assert.Contains("You cannot delete a new client, please save first", ui.Messages)
			sourceId = NewClient(UiDriver.Unique("Source"))
			targetId = NewClient(targetName)
			jobId = NewJob(sourceId)
			DefaultFormHandler.Handler.OpenDetailForm(Of Entity)(sourceId)
			Dim form = ui.Shown(Of frmClient)(blank)
			' The target is chosen in the record picker by its unique name, so the merge goes to
			' it.
			PickNext(targetName)
			ClickBar(form.BarManager, "Merge/Delete Client")
			' StartsWith is used, so the rest of the confirmation text is not checked.
			Assert.Contains(ui.Messages, Function(m) m.StartsWith("Are you sure you wish to transfer all related items from"))
		End Using
		Using s = DataModule.CreateSession()
			' After the merge the source record is gone, and the job created for it now points at
			' the target.
			Assert.Null(s.GetObjectByKey(Of Entity)(sourceId))
			Assert.Equal(targetId, s.GetObjectByKey(Of Job)(jobId).Client.ID)
		End Using
	End Sub

	<Fact>
	Public Sub D20_NewPartnerIsSavedInThePartnerGroup()
		Dim code = UiDriver.Unique("P").Replace(" ", "")
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Using s = DataModule.CreateSession()
				' The check uses the session, but the insert runs as raw SQL on the client's data
				' store. It gives the group the fixed ID 51 and the name Partners only when no
				' such group exists, so reruns do not insert it twice.
				If s.GetObjectByKey(Of DealerGroup)(51) Is Nothing Then CurrentBmsClient.DataStore.ExecuteNonQuery("INSERT INTO tblDealerGroup (ID, Name) VALUES (51, 'Partners')", Nothing)
			End Using
			' No key is passed, so the partner form opens for a new record.
			DefaultFormHandler.Handler.OpenDetailForm(Of Dealer)()
			Dim form = ui.Shown(Of frmDealer)()
			form.CodeEdit.EditValue = code
			form.TradingNameEdit.EditValue = "Partner " & code
			ClickBar(form.BarManager, "Save")
		End Using
		Using s = DataModule.CreateSession()
			Dim d = s.FindObject(Of Dealer)(Dealer.Fields.Code = code)
			Assert.Equal("Partner " & code, d.TradingName)
			' Single demands exactly one group membership, and it must be group 51.
			Assert.Equal(51, d.DealerGroups.Single().DealerGroup.ID)
		End Using
	End Sub

	<Fact>
	Public Sub D21_AddUserFromAPartnerSavesTheUserWithThatPartner()
		' Login is called before the setup sessions below, which all run before the main window is
		' shown.
		Server.Login()
		Dim dealerId = NewDealer()
		Dim login = UiDriver.Unique("u").Replace(" ", "")
		Dim kept = UiDriver.Unique("Kept")
		Dim groups = {UiDriver.Unique("Group"), UiDriver.Unique("Group")}
		Dim role = UiDriver.Unique("Role")
		Dim vendor = UiDriver.Unique("Vendor")
		' The setup gives the partner two users, Ann and Bob, under login-based usernames, and two
		' vendors, each with its own new manufacturer. The two groups, the role and the
		' manufacturer named by vendor are left unattached, to be linked through the form.
		Using s = DataModule.CreateSession()
			Call New UserRole(s) With {.Title = role}.Save()
			Call New DealerManufacturer(s) With {.Title = vendor}.Save()
			For Each name In {"Ann", "Bob"}
				Call New User(s) With {.Username = login & name, .Fullname = name, .Dealer = s.GetObjectByKey(Of Dealer)(dealerId)}.Save()
			Next
			For Each name In groups
				Dim g As New DealerGroup(s) With {.Name = name}
			Next
			For Each title In {kept, UiDriver.Unique("Removed")}
				Dim v As New DealerVendor(s) With {.Dealer = s.GetObjectByKey(Of Dealer)(dealerId), .Manufacturer = New DealerManufacturer(s) With {.Title = title}}
			Next
			s.CommitChanges()
		End Using
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			DefaultFormHandler.Handler.OpenDetailForm(Of Dealer)(dealerId)
			Dim partner = ui.Shown(Of frmDealer)()
			' The last vendor is removed with its row's button, drawn at the cell's right edge; the grid repaints as the message box closes.
			partner.TabbedControlGroup1.SelectedTabPage = partner.tabVendors
			Dim rows = partner.VendorGrid.Controls.OfType(Of DataGridView)().First()
			' The test waits until both vendor rows are in the grid before measuring the second
			' one.
			Assert.True(ui.WaitFor(Function() rows.RowCount = 2))
			' The action column is found by its Tag pointing at colVendorAction, not by its
			' position.
			Dim action = rows.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Tag Is partner.colVendorAction)
			Dim cell = rows.GetCellDisplayRectangle(action.Index, 1, False)
			Using shot As New Bitmap(rows.Width, rows.Height)
				rows.DrawToBitmap(shot, New Rectangle(Point.Empty, rows.Size))
				' Samples x from cell.Right-20 to cell.Right-3 across the middle of row 1; a
				' single colour there means nothing was drawn. The click below, at cell.Right-4,
				' falls inside that strip.
				Assert.True(Enumerable.Range(cell.Right - 20, 18).Select(Function(x) shot.GetPixel(x, cell.Y + cell.Height \ 2)).Distinct().Count() > 1, "no button drawn")
			End Using
			GridDriver.ClickAt(rows, cell.Right - 4, cell.Y + cell.Height \ 2)
			rows.Refresh()
			' Comparing against a one-item array also proves that no other message was shown since
			' this UiDriver was created.
			Assert.Equal({"Are you sure you wish to remove this Vendor from this Partner?"}, ui.Messages)
			ClickBar(partner.BarManager, "Save")
			Using s = DataModule.CreateSession()
				' After Save, only the kept vendor's manufacturer remains on the partner.
				Assert.Equal({kept}, s.GetObjectByKey(Of Dealer)(dealerId).Vendors.Cast(Of DealerVendor).Select(Function(v) v.Manufacturer.Title))
			End Using
			' Each group is added in the partner's group grid: its new row, the group's name typed into the cell
			' (the last one saved straight from its cell).
			partner.TabbedControlGroup1.SelectedTabPage = partner.LayoutControlGroup9
			Dim link = partner.grdDealer.Controls.OfType(Of LinkLabel)().First()
			Assert.True(ui.WaitFor(Function() link.Visible), String.Join(" | ", ui.Messages))
			For Each name In groups
				GridDriver.ClickLink(link)
				GridDriver.TypeInto(partner.grdvDealer, partner.grdvDealer.FocusedRowHandle, "DealerGroup", name, name <> groups.Last())
			Next
			ClickBar(partner.BarManager, "Save")
			' A role typed into the first user is stored as Enter moves on to the second; a vendor typed into the new
			' row is stored as the other vendor's row is clicked (each row's RowUpdated saves it).
			partner.TabbedControlGroup1.SelectedTabPage = partner.LayoutControlGroup7
			GridDriver.TypeInto(partner.UserGridView, 0, "Role!Key", role)
			Using s = DataModule.CreateSession()
				' Role?.Title gives Nothing instead of throwing when no role was stored, so a
				' failure shows as an unequal value.
				Assert.Equal(role, s.FindObject(Of User)(User.Fields.Username = login & "Ann").Role?.Title)
			End Using
			partner.TabbedControlGroup1.SelectedTabPage = partner.tabVendors
			Dim newVendor = partner.VendorGrid.Controls.OfType(Of LinkLabel)().First()
			GridDriver.ClickLink(newVendor)
			GridDriver.TypeInto(partner.VendorGridView, partner.VendorGridView.FocusedRowHandle, "Manufacturer!Key", vendor)
			' Takes the current column's cell on row 0, the kept vendor's row, and clicks 4 pixels
			' inside its corner to move off the new row.
			Dim r = rows.GetCellDisplayRectangle(rows.CurrentCell.ColumnIndex, 0, False)
			GridDriver.ClickAt(rows, r.X + 4, r.Y + 4)
			Using s = DataModule.CreateSession()
				' Manufacturer?.Title keeps a vendor row with no manufacturer from throwing.
				Assert.Contains(vendor, s.GetObjectByKey(Of Dealer)(dealerId).Vendors.Cast(Of DealerVendor).Select(Function(v) v.Manufacturer?.Title))
			End Using
			partner.TabbedControlGroup1.SelectedTabPage = partner.LayoutControlGroup7
			' The users tab is selected again before btnAddUser is clicked. The user form it opens
			' is filled with a full name and the bare login, then saved.
			partner.btnAddUser.PerformClick()
			Dim form = ui.Shown(Of frmUser)()
			form.txtRepName.EditValue = "Sam Field"
			form.txtuserName.EditValue = login
			ClickBar(form.BarManager, "Save")
		End Using
		Using s = DataModule.CreateSession()
			Dim u = s.FindObject(Of User)(User.Fields.Username = login)
			Assert.Equal("Sam Field", u.Fullname)
			Assert.Equal(dealerId, u.Dealer.ID)
			' Groups are compared regardless of order: stored names are sorted by their position
			' in groups, so [second, first] becomes [first, second]. A stray name gets index -1
			' and sorts first, which breaks the equality.
			Assert.Equal(groups, s.GetObjectByKey(Of Dealer)(dealerId).DealerGroups.Select(Function(m) m.DealerGroup.Name).OrderBy(Function(n) Array.IndexOf(groups, n)))
		End Using
	End Sub

	<Fact>
	Public Sub D22_PartnersVendorsAreSentToTheirPricingTool()
		' The folder name, with spaces removed, serves as the quote tool's title, its folder and
		' its Key in the output file, so Single below finds only this run's tool.
		Dim folder = UiDriver.Unique("Tool").Replace(" ", "")
		Server.Login()
		Dim dealerId = NewDealer()
		Using s = DataModule.CreateSession()
			' The manufacturer carries TBSVendorID 4711, the value expected in the written file.
			Dim m As New DealerManufacturer(s) With {.Title = "Vendor " & folder, .TBSVendorID = 4711}
			m.QuoteTools.Add(New QuoteTool(s) With {.Title = folder, .FolderLocation = folder})
			s.CommitChanges()
		End Using
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			DefaultFormHandler.Handler.OpenDetailForm(Of Dealer)(dealerId)
			Dim form = ui.Shown(Of frmDealer)()
			form.TabbedControlGroup1.SelectedTabPage = form.tabVendors
			' The vendor is added in the grid's new row, its name typed into the Vendor cell.
			Dim link = form.VendorGrid.Controls.OfType(Of LinkLabel)().First()
			Assert.True(ui.WaitFor(Function() link.Visible), String.Join(" | ", ui.Messages))
			GridDriver.ClickLink(link)
			GridDriver.TypeInto(form.VendorGridView, form.VendorGridView.FocusedRowHandle, "Manufacturer!Key", "Vendor " & folder)
			ClickBar(form.BarManager, "Save")
			form.btnPRITETROUpdate.PerformClick()
			Assert.Contains("Vendors has been set", ui.Messages)
		End Using
		Using s = DataModule.CreateSession()
			Assert.Equal("Vendor " & folder, s.GetObjectByKey(Of Dealer)(dealerId).Vendors.Cast(Of DealerVendor).Single().Manufacturer.Title)
		End Using
		' pritetro.xml in the data directory under the server folder must hold exactly one Tool
		' whose Key attribute equals the folder, and that Tool must list exactly one Vendor with
		' the value "4711".
		Dim tool = XElement.Load(IO.Path.Combine(Server.Folder, "data", "pritetro.xml")).Elements("Tool").Single(Function(t) CStr(t.Attribute("Key")) = folder)
		Assert.Equal({"4711"}, tool.Element("Vendors").Elements("Vendor").Select(Function(v) v.Value))
	End Sub

	<Fact>
	Public Sub D23_PartnerWithClientsIsNotDeletedAndOneWithoutIs()
		' Both dealers are created before the UI opens; only usedId gets a client.
		Dim usedId = NewDealer()
		Dim freeId = NewDealer()
		Using s = DataModule.CreateSession()
			Dim c = s.GetObjectByKey(Of Entity)(NewClient(UiDriver.Unique("Served")))
			c.Dealer = s.GetObjectByKey(Of Dealer)(usedId)
			s.CommitChanges()
		End Using
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			DefaultFormHandler.Handler.OpenDetailForm(Of Dealer)(usedId)
			Dim used = ui.Shown(Of frmDealer)()
			ClickBar(used.BarManager, "Delete Partner")
			' The refusal must both start with the fixed text and report the count, here one
			' client.
			Assert.Contains(ui.Messages, Function(m) m.StartsWith("You cannot delete this partner as there are records associated with it") AndAlso m.Contains("1 Clients are allocated to this partner"))
			DefaultFormHandler.Handler.OpenDetailForm(Of Dealer)(freeId)
			Dim free = ui.Shown(Of frmDealer)(used)
			ClickBar(free.BarManager, "Delete Partner")
			Assert.Contains("Are you sure you wish to delete this partner?", ui.Messages)
		End Using
		Using s = DataModule.CreateSession()
			' The used partner survives, and the free one is removed after its confirmation.
			Assert.NotNull(s.GetObjectByKey(Of Dealer)(usedId))
			Assert.Null(s.GetObjectByKey(Of Dealer)(freeId))
		End Using
	End Sub

	<Fact>
	Public Sub D24_NewJobFromTheMenuIsSavedForTheChosenClient()
		Dim name = UiDriver.Unique("JobClient")
		Dim clientId As Integer
		Dim jobId As Integer
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			clientId = NewClient(name)
			' The picker answer is registered before the menu click, since the new-job command
			' then asks for a client through frmSelectRecord.
			PickNext(name)
			main.mnuJobNew.PerformClick()
			Dim form = ui.Shown(Of frmJob)()
			' The contact matches the one NewClient gave the chosen client.
			Assert.Equal("Kim Lee", form.Job.ClientContact)
			form.txtClientRef.EditValue = "PO-1"
			ClickBar(form.BarManager, "Save")
			' The ID is read once Save has stored the job.
			jobId = form.Job.ID
			' This time the picker is closed without a choice, and opening a job form without a
			' key then reports that no client is assigned. WaitFor allows the message to arrive
			' after the call returns.
			WhenShown(Function(f) TypeOf f Is frmSelectRecord, Sub(f) f.Close())
			DefaultFormHandler.Handler.OpenDetailForm(Of Job)()
			Assert.True(ui.WaitFor(Function() ui.Messages.Contains("Error: No client assigned to job, please contact your system administrator")))
		End Using
		Using s = DataModule.CreateSession()
			Dim j = s.GetObjectByKey(Of Job)(jobId)
			Assert.Equal(clientId, j.Client.ID)
			Assert.Equal("PO-1", j.ClientReference)
		End Using
	End Sub

	<Fact>
	Public Sub D25_EditedJobIsKept()
		Dim jobId As Integer
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			' The client and job are created through their own sessions; only the client reference
			' is edited on the form.
			jobId = NewJob(NewClient(UiDriver.Unique("Edited")))
			DefaultFormHandler.Handler.OpenDetailForm(Of Job)(jobId)
			Dim form = ui.Shown(Of frmJob)()
			form.txtClientRef.EditValue = "REF-25"
			ClickBar(form.BarManager, "Save")
		End Using
		Using s = DataModule.CreateSession()
			Assert.Equal("REF-25", s.GetObjectByKey(Of Job)(jobId).ClientReference)
		End Using
	End Sub

	<Fact>
	Public Sub D26_ConfirmNeedsHowThenUnconfirmClears()
		Dim jobId As Integer
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			jobId = NewJob(NewClient(UiDriver.Unique("Confirm")))
			DefaultFormHandler.Handler.OpenDetailForm(Of Job)(jobId)
			Dim form = ui.Shown(Of frmJob)()
			' The first confirmation is answered with OK and no text, which leaves ConfirmedBy
			' unset.
			WhenShown(Function(f) f.Text = "Confirm Job", Sub(f) CType(ButtonOf(f, "OK"), Button).PerformClick())
			ClickBar(form.BarManager, "Confirm Job")
			Assert.Null(form.Job.ConfirmedBy)
			' The second answer types "phone" into the TextBox that LoginTests.Find locates in the
			' dialog.
			WhenShown(Function(f) f.Text = "Confirm Job", Sub(f)
															  LoginTests.Find(Of TextBox)(f).Text = "phone"
															  CType(ButtonOf(f, "OK"), Button).PerformClick()
														  End Sub)
			ClickBar(form.BarManager, "Confirm Job")
			' The button's caption follows the confirmation.
			Dim caption = Function() form.BarManager.Items.Cast(Of DevExpress.XtraBars.BarItem).Select(Function(i) i.Caption).Intersect({"Confirm Job", "Unconfirm Job"}).Single()
			Assert.Equal("Unconfirm Job", caption())
			ClickBar(form.BarManager, "Save")
			Using s = DataModule.CreateSession()
				Dim j = s.GetObjectByKey(Of Job)(jobId)
				Assert.Equal("phone", j.ConfirmedWith)
				' Once the form is saved, ConfirmedBy must be the fixture's logged-in user and
				' Confirmed must be set.
				Assert.Equal(Server.UserId, j.ConfirmedBy.ID)
				Assert.True(j.Confirmed)
			End Using
			' btnUnconfirm flips the caption back at once. The question is asked on Save, and
			' afterwards the stored ConfirmedBy is cleared.
			form.btnUnconfirm.PerformClick()
			Assert.Equal("Confirm Job", caption())
			ClickBar(form.BarManager, "Save")
			Assert.Contains("Are you sure you wish to unconfirm this job?", ui.Messages)
		End Using
		Using s = DataModule.CreateSession()
			Assert.Null(s.GetObjectByKey(Of Job)(jobId).ConfirmedBy)
		End Using
	End Sub

	<Fact>
	Public Sub D27_AppointmentIsWrittenForAJobWithAnETA()
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			' The street makes NewClient fill Suburb with Sydney, which the appointment uses as
			' its LOCATION.
			Dim jobId = NewJob(NewClient("Appointment Co", "3 Bay Rd"))
			DefaultFormHandler.Handler.OpenDetailForm(Of Job)(jobId)
			Dim form = ui.Shown(Of frmJob)()
			ClickBar(form.BarManager, "Create Outlook Appointment")
			Assert.Contains($"Cannot create an appointment as Job {jobId} does not have a current eta", ui.Messages)
			' Typed as "04/03/28 09:30", the ETA is read day first. The file must show DTSTART
			' 20280304T093000, which is 4 March 2028, and DTEND 20280304T103000, one hour later.
			UiDriver.TypeInto(form.dteCurrentETA, "04/03/28 09:30")
			' Every question asked from here on is answered No.
			ui.Answer = Function(text) DialogResult.No
			ClickBar(form.BarManager, "Create Outlook Appointment")
			Assert.Contains(ui.Messages, Function(m) m.StartsWith("Appointment Created"))
			Dim folder = IO.Path.Combine(Environment.GetEnvironmentVariable("BELNOREX_DATA"), "Outlook", "Calendar")
			' The .ics file is found among all files in the calendar folder under BELNOREX_DATA by
			' its summary of job ID and client name. Single fails if none or several match.
			Dim ics = IO.Directory.GetFiles(folder, "*.ics").Select(Function(f) IO.File.ReadAllText(f)).Single(Function(t) t.Contains($"SUMMARY:({jobId})-Appointment Co"))
			Assert.Contains("DTSTART:20280304T093000", ics)
			Assert.Contains("DTEND:20280304T103000", ics)
			Assert.Contains("LOCATION:Sydney", ics)
			Assert.Contains($"DESCRIPTION:Job #{jobId}", ics)
		End Using
	End Sub

	<Fact>
	Public Sub D28_UserEditsAndAGeneratedPasswordAreSaved()
		Dim userId As Integer
		Using s = DataModule.CreateSession()
			' The user is stored with known values before the form opens, so the test can see them
			' change.
			Dim u As New User(s) With {.Username = UiDriver.Unique("edit").Replace(" ", ""), .Fullname = "Old Name", .Password = "old"}
			s.CommitChanges()
			userId = u.ID
		End Using
		Dim shown As String
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			DefaultFormHandler.Handler.OpenDetailForm(Of User)(userId)
			Dim form = ui.Shown(Of frmUser)()
			form.txtRepName.EditValue = "New Name"
			' Pressing the first button of the password editor fills it with a generated password,
			' which is then read back as it was shown.
			form.txtPassword.PerformClick(form.txtPassword.Properties.Buttons(0))
			shown = CStr(form.txtPassword.EditValue)
			Assert.False(String.IsNullOrEmpty(shown))
			ClickBar(form.BarManager, "Save")
		End Using
		Using s = DataModule.CreateSession()
			Dim u = s.GetObjectByKey(Of User)(userId)
			Assert.Equal("New Name", u.Fullname)
			' The stored password must equal the text the box showed, unchanged.
			Assert.Equal(shown, u.Password)
		End Using
	End Sub
End Class
