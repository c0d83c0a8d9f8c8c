Imports Belnorex.Communication
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports DevExpress.Xpo

' D29-D39: projects, announcements, partner groups and bands, parts, suppliers, purchase orders,
' payment runs and supplier commission invoices, from frmMain's menus.
<Collection("server")>
Public Class RecordsTests
	''' <summary>
	''' The fixture is shared through the "server" collection, so these tests run one at a time
	''' against the same server and database.
	''' </summary>
	Private ReadOnly Server As BmsServerFixture

	Public Sub New(server As BmsServerFixture)
		Me.Server = server
	End Sub

	''' <summary>
	''' LastOrDefault returns the most recently opened form of type T, so a later form of the same
	''' type wins. On timeout, the messages shown (with any error reports they name) become the
	''' failure text.
	''' </summary>
	Private Shared Function OpenedForm(Of T As Form)(ui As UiDriver) As T
		Dim found As T = Nothing
		Assert.True(ui.WaitFor(Function()
								   found = Application.OpenForms.OfType(Of T)().LastOrDefault()
								   Return found IsNot Nothing
							   End Function), Shown(ui))
		Return found
	End Function

	' The message boxes shown, with the error reports they name.
	Private Shared Function Shown(ui As UiDriver) As String
		' A message ending in "saved to" and a path is replaced by that file's text, so a failure
		' shows the error report itself. Other messages pass through unchanged, joined with " | ".
		Return String.Join(" | ", ui.Messages.Select(Function(m)
			Dim report = Text.RegularExpressions.Regex.Match(m, "saved to (.+)$")
			Return If(report.Success, IO.File.ReadAllText(report.Groups(1).Value.Trim()), m)
		End Function))
	End Function

	' Clicks the toolbar or menu item with this caption on a form (any of its bar managers).
	Private Shared Sub ClickItem(form As Control, caption As String)
		' A form can hold several dock controls and several bar managers, so managers are gathered
		' from every BarDockControl in the tree. Nothing is dropped and duplicates removed before
		' their items are searched.
		Dim managers = AllControls(form).OfType(Of DevExpress.XtraBars.BarDockControl)().Select(Function(d) d.Manager).Where(Function(m) m IsNot Nothing).Distinct()
		' First throws when no item on any manager has this caption.
		Dim item = managers.SelectMany(Function(m) m.Items.Cast(Of DevExpress.XtraBars.BarItem)()).First(Function(i) i.Caption = caption)
		' An item with Never visibility is not on screen, so a user could not click it and the
		' test refuses to.
		Assert.NotEqual(DevExpress.XtraBars.BarItemVisibility.Never, item.Visibility)
		item.PerformClick()
	End Sub

	' Double-clicks the grid row that holds the record with this ID, as a user does.
	Private Shared Sub DoubleClickRow(view As DevExpress.XtraGrid.Views.Grid.GridView, id As Integer)
		' LocateByValue gives a negative handle when no row holds this ID, and the next assert
		' turns that into a failure naming the ID.
		view.FocusedRowHandle = view.LocateByValue("ID", id)
		Assert.True(view.FocusedRowHandle >= 0, "row " & id)
		' The view's non-public RaiseDoubleClick is invoked to fire its DoubleClick handlers for
		' the focused row.
		view.GetType().GetMethod("RaiseDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(view, {EventArgs.Empty})
	End Sub

	' Answers the program's small input dialogs (XtraInputBoxHelper) in order: the text to type or
	' the list entry to pick; Nothing cancels.
	Private Shared Function InputAnswers(ParamArray answers As String()) As Answerer
		' A dialog is taken on only while it is the one being answered or answers remain. A new
		' dialog dequeues the next value, and the same dialog handled again reuses its value. For
		' example, InputAnswers("Admin", dealer, Nothing) types "Admin" into the first dialog, the
		' dealer's name into the second, and cancels the third.
		Dim queue As New Queue(Of String)(answers)
		Dim last As Form = Nothing, value As String = Nothing
		Return New Answerer(Function(f) f.Modal AndAlso f.AcceptButton IsNot Nothing AndAlso (f Is last OrElse queue.Count > 0),
			Sub(dlg)
				If dlg IsNot last Then
					last = dlg
					value = queue.Dequeue()
				End If
				' The dialog's second child control is used as its editor.
				Dim editor = dlg.Controls(1)
				If value Is Nothing Then
					dlg.DialogResult = DialogResult.Cancel
					Return
				ElseIf TypeOf editor Is ComboBox Then
					Dim combo = DirectCast(editor, ComboBox)
					' The first list item whose text contains the answer is picked, so part of a
					' name is enough. First throws if no item matches.
					combo.SelectedItem = combo.Items.Cast(Of Object)().First(Function(i) i.ToString().Contains(value))
				Else
					editor.Text = value
				End If
				' Clicking the AcceptButton closes the dialog with its accept result, as pressing
				' Enter would.
				DirectCast(dlg.AcceptButton, Button).PerformClick()
			End Sub, every:=True)
	End Function

	Private Shared Function NewDealers(ParamArray names As String()) As Integer()
		Using s = DataModule.CreateSession()
			' Each name serves as both trading name and code, and the IDs are read after the
			' commit has saved the records.
			Dim dealers = names.Select(Function(n) New Dealer(s) With {.TradingName = n, .Code = n}).ToList()
			s.CommitChanges()
			Return dealers.Select(Function(x) x.ID).ToArray()
		End Using
	End Function

	' Clicks the button of a WindowsUIButtonPanel with this caption.
	Private Shared Sub ClickPanelButton(panel As DevExpress.XtraBars.Docking2010.WindowsUIButtonPanel, caption As String)
		' The button is found in Buttons by its caption, and its index there is used as the index
		' of the matching child control. That control's Visible and Enabled state is asserted
		' before the click.
		Dim button = CType(panel.Controls(panel.Buttons.IndexOf(panel.Buttons(caption))), Button)
		Assert.True(button.Visible And button.Enabled, caption)
		button.PerformClick()
	End Sub

	Private Shared Function NewSales(count As Integer) As Integer()
		Using s = DataModule.CreateSession()
			' These are blank sales with no client or status; their IDs are read after the commit.
			Dim sales = Enumerable.Range(0, count).Select(Function(i) New Sale(s)).ToList()
			s.CommitChanges()
			Return sales.Select(Function(x) x.ID).ToArray()
		End Using
	End Function

	' A record of each kind, saved, opened and closed untouched: nothing is asked and its row stays as saved.
	<Fact>
	Public Sub SavedRecordsOpenedAndClosedUntouchedAskNothingAndStayAsSaved()
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			Dim records As BaseObject()
			Using s = DataModule.CreateSession()
				' Unique values with the spaces stripped keep the dealer code and username
				' distinct across runs.
				Dim dealer As New Dealer(s) With {.TradingName = "Untouched", .Code = UiDriver.Unique("U").Replace(" ", "")}
				Dim client As New Entity(s) With {.TradingName = "Untouched", .Dealer = dealer}
				Dim supplier As New Supplier(s) With {.Company = "Untouched"}
				' Ten records of different kinds share one client, dealer and supplier, and are
				' committed in one unit of work.
				records = {client, dealer, New Sale(s) With {.Client = client, .Status = New SaleStatus(s) With {.Title = "Open"}},
					New PurchaseOrder(s) With {.Supplier = supplier, .EtaComment = "Soon"}, supplier, New Job(s) With {.Client = client},
					New DealerBandTemplate(s) With {.Title = "Untouched"}, New User(s) With {.Username = UiDriver.Unique("u").Replace(" ", ""), .Dealer = dealer},
					New SupplierCommissionInvoice(s) With {.ReferenceNumber = "U1", .TotalAmountExGST = 100D, .ReceivedDate = Date.Today},
					New Project(s) With {.Title = "Untouched", .CommencementDate = Date.Today}}
				s.CommitChanges()
			End Using
			For Each record In records
				' The raw row is read from the record's own table by ID, bypassing the object
				' layer, and every column value is joined with "|". Any column written while the
				' form opens or closes therefore changes the string.
				Dim row = Function() String.Join("|", CurrentBmsClient.DataStore.ExecuteQuery($"SELECT * FROM [{record.ClassInfo.TableName}] WHERE ID = @p0", New Dictionary(Of String, Object) From {{"p0", record.ID}}).Rows(0).ItemArray)
				Dim saved = row()
				Dim form = CType(xUi.DefaultFormHandler.Handler.OpenDetailForm(record.GetType(), record.ID, Nothing), xUi.BaseDetailForm)
				' DetailItem being set means the form has loaded its record; the messages shown
				' are the failure text.
				Assert.True(ui.WaitFor(Function() form.Visible AndAlso form.DetailItem IsNot Nothing), Shown(ui))
				form.Close()
				' Messages accumulate across the loop, so a prompt raised for any earlier record
				' also fails here. Close must dispose the form without asking anything.
				Assert.True(form.IsDisposed AndAlso ui.Messages.Count = 0, record.GetType().Name & ": " & Shown(ui))
				Assert.Equal(saved, row())
			Next
			' New records too: what a form makes as it opens (the new record, a partner's group) is no change to ask about.
			For Each type In {GetType(Entity), GetType(Dealer), GetType(Sale), GetType(Supplier), GetType(DealerBandTemplate), GetType(User)}
				' Passing Nothing as the ID opens each form on a new record.
				Dim form = CType(xUi.DefaultFormHandler.Handler.OpenDetailForm(type, Nothing, Nothing), xUi.BaseDetailForm)
				Assert.True(ui.WaitFor(Function() form.Visible AndAlso form.DetailItem IsNot Nothing), Shown(ui))
				form.Close()
				Assert.True(form.IsDisposed AndAlso ui.Messages.Count = 0, type.Name & ": " & Shown(ui))
			Next
			main.Close()
		End Using
	End Sub

	<Fact>
	Public Sub D29_LinkedSalesAreSavedWithTheProject()
		Dim title = UiDriver.Unique("Project"), sales As Integer()
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			sales = NewSales(2)
			main.mnuProjectNew.PerformClick()
			Dim form = OpenedForm(Of frmProject)(ui)
			form.txtTitle.EditValue = title
			' The date is typed in the current culture's short date format, as a user would type
			' it.
			UiDriver.TypeInto(form.dteCommencement, #2027-06-30#.ToString("d"))
			form.TabbedControlGroup1.SelectedTabPage = form.LayoutControlGroup4
			' Repeating sales(0) exercises the duplicate check, and 999999 is an ID with no sale.
			' The only message allowed is one "Sale already added", and the saved project holds
			' just the two sales.
			For Each id In {sales(0), sales(1), sales(0), 999999}
				ClickPanelButton(form.btnsSaleLink, "Link Sale")
				form.txtLinkSale.EditValue = id.ToString()
				ClickPanelButton(form.btnsLinkAccept, "OK")
			Next
			Assert.True(ui.Messages.SequenceEqual({"Sale already added"}), Shown(ui))
			Assert.True(form.Save())
			main.Close()
		End Using
		Using s = DataModule.CreateSession()
			Dim saved = s.FindObject(Of Project)(Project.Fields.Title = title)
			Assert.Equal(sales, saved.Sales.Select(Function(x) x.ID).OrderBy(Function(x) x).ToArray())
			' The first sale linked becomes the project's primary sale.
			Assert.Equal(sales(0), saved.PrimarySale.ID)
			Assert.Equal(#2027-06-30#, saved.CommencementDate)
		End Using
	End Sub
	<Fact>
	Public Sub D30_AnnouncementIsSavedWithItsBodyAndAudience()
		Dim title = UiDriver.Unique("Notice"), dealer = UiDriver.Unique("Dealer")
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			NewDealers(dealer)
			main.mnuAnnouncementMonitor.PerformClick()
			ClickItem(OpenedForm(Of frmAnnouncementMonitor)(ui), "New Announcement")
			Dim form = OpenedForm(Of xWinClient.frmAnnouncement)(ui)
			form.txtTitle.EditValue = title
			' Three dialogs are answered: the user "Admin", then the new dealer, then the dealer
			' group dialog is cancelled. That is why the filter holds 2 entries.
			Using InputAnswers("Admin", dealer, Nothing)
				form.btnAddUser.PerformClick()
				form.btnAddDealer.PerformClick()
				form.btnAddDealerGroup.PerformClick()
			End Using
			Assert.Equal(2, form.Announcement.Filter.Count)
			form.BelnorexRichEdit1.Edit.AppendText("Body of the notice")
			' Ticks "Filtered" in the visibility list, as a user does in its dropdown.
			form.chkUserVisibility.ShowPopup()
			' The dropdown shows as its own form, so the single CheckedListBox among the direct
			' children of all open forms is its list.
			Dim list = Application.OpenForms.Cast(Of Form).SelectMany(Function(f) f.Controls.OfType(Of CheckedListBox)).Single()
			list.SetItemChecked(list.FindStringExact("Filtered"), True)
			form.chkUserVisibility.ClosePopup()
			Assert.True(ui.WaitFor(Function() Not form.chkUserVisibility.IsPopupOpen))
			Assert.True(form.Save(), Shown(ui))
			Assert.Contains("Body of the notice", form.BelnorexRichEdit1.Edit.Text)
			main.Close()
		End Using
		Using s = DataModule.CreateSession()
			Dim saved = s.FindObject(Of Announcement)(Announcement.Fields.Title = title)
			' The titles are sorted, which puts "Dealer: ..." before "User: Admin".
			Assert.Equal({"Dealer: " & dealer, "User: Admin"}, saved.Filter.Select(Function(f) f.Title).OrderBy(Function(t) t).ToArray())
			Assert.Contains("Body of the notice", saved.Content)
			Assert.Equal(AnnouncementUserVisibilityEnum.Filtered, saved.UserVisibility)
			' The body as the PDF preview shows it.
			Using pdf As New IO.MemoryStream
				' The PDF bytes are read as ASCII, and the test expects the page text to appear as
				' the parenthesised string "(Body of the notice)". The absence of "rtf1" shows the
				' RTF markup was rendered rather than printed.
				saved.ExportToPDF(pdf)
				Dim shown = System.Text.Encoding.ASCII.GetString(pdf.ToArray())
				Assert.Contains("(Body of the notice)", shown)
				Assert.DoesNotContain("rtf1", shown)
			End Using
		End Using
	End Sub

	<Fact>
	Public Sub D31_BroadcastSetsTheDateOnceAndThePdfPreviewOpens()
		Dim title = UiDriver.Unique("Broadcast")
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			main.BarButtonItem17.PerformClick()
			Dim form = OpenedForm(Of xWinClient.frmAnnouncement)(ui)
			form.txtTitle.EditValue = title
			' SimpleButton1 broadcasts. The first click sets LastBroadcastedOn; the second is
			' refused with the "already been broadcasted" message.
			form.SimpleButton1.PerformClick()
			Assert.True(ui.WaitFor(Function() form.Announcement.LastBroadcastedOn.HasValue), Shown(ui))
			form.SimpleButton1.PerformClick()
			Assert.Contains(ui.Messages, Function(m) m.StartsWith("This announcement has already been broadcasted"))
			form.btnPreviewPDF.PerformClick()
			OpenedForm(Of frmPdfViewer)(ui)
			main.Close()
		End Using
		Using s = DataModule.CreateSession()
			' The broadcast date reached the database, not only the form's object.
			Assert.True(s.FindObject(Of Announcement)(Announcement.Fields.Title = title).LastBroadcastedOn.HasValue)
		End Using
	End Sub

	<Fact>
	Public Sub D32_PartnerGroupKeepsTheDealersAdded()
		Dim name = UiDriver.Unique("Group"), dealers = {UiDriver.Unique("Member"), UiDriver.Unique("Member")}
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			NewDealers(dealers)
			main.mnuDealerGroupMonitor.PerformClick()
			ClickItem(OpenedForm(Of frmDealerGroupMonitor)(ui), "Add Dealer Group")
			Dim form = OpenedForm(Of xWinClient.frmDealerGroup)(ui)
			form.txtTitle.EditValue = name
			' Each click asks for one dealer, and the answers pick the two new dealers from the
			' list by name.
			Using InputAnswers(dealers(0), dealers(1))
				form.SimpleButton1.PerformClick()
				form.SimpleButton1.PerformClick()
			End Using
			Assert.True(form.Save(), Shown(ui))
			main.Close()
		End Using
		Using s = DataModule.CreateSession()
			Dim saved = s.FindObject(Of DealerGroup)(DealerGroup.Fields.Name = name)
			' Both sides are sorted, so the order in which the dealers were added does not matter.
			Assert.Equal(dealers.OrderBy(Function(d) d), saved.DealerLinks.Select(Function(l) l.Dealer.TradingName).OrderBy(Function(d) d))
		End Using
	End Sub

	<Fact>
	Public Sub D33_BandKeepsItsMultipliersToTwoPlaces()
		Dim code = UiDriver.Unique("B")
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			main.btnDealerBand.PerformClick()
			ClickItem(OpenedForm(Of xWinClient.frmDealerBandMonitor)(ui), "New Band")
			Dim form = OpenedForm(Of xWinClient.frmDealerBand)(ui)
			form.txtCode.EditValue = code
			form.txtTitle.EditValue = code & " title"
			' Each value is confirmed with the editor's first button. A number is accepted and the
			' editor cleared; "abc" is rejected and left in place until the next value overwrites
			' it.
			For Each typed In {"1.5", "abc", "10", "0.9", "1.50", "2"}
				form.txtMultiplier.EditValue = typed
				form.txtMultiplier.PerformClick(form.txtMultiplier.Properties.Buttons(0))
				Assert.Equal(If(typed = "abc", typed, ""), form.txtMultiplier.EditValue)
			Next
			Assert.True(form.Save(), Shown(ui))
			main.Close()
		End Using
		Using s = DataModule.CreateSession()
			' The multipliers are stored as two-place strings in numeric order. "1.5" and "1.50"
			' both give "1.50", which is kept once, so five numbers yield four entries, with
			' "10.00" last rather than in text order.
			Assert.Equal({"0.90", "1.50", "2.00", "10.00"}, s.FindObject(Of DealerBand)(DealerBand.Fields.Code = code).MultipliersAllowable.ToArray())
		End Using
	End Sub

	<Fact>
	Public Sub D34_TemplateAssignmentsAreSupercededAndItsDealersOpen()
		Dim title = UiDriver.Unique("Template"), dealer = UiDriver.Unique("Banded"), dealerId As Integer
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			main.btnDealerBandAssignmentMonitor.PerformClick()
			ClickItem(OpenedForm(Of xWinClient.frmDealerBandTemplateMonitor)(ui), "New Template")
			Dim form = OpenedForm(Of xWinClient.frmDealerBandTemplate)(ui)
			form.txtTitle.EditValue = title
			Dim view = form.gridBand.GridView
			' Two band rows, each typed into the grid's new row.
			For Each multiplier In {"1.1", "1.2"}
				view.AddNewRow()
				GridDriver.TypeInto(view, view.FocusedRowHandle, "Multiplier", multiplier)
				GridDriver.TypeInto(view, view.FocusedRowHandle, "Comment", "Band " & multiplier)
			Next
			' With no rows selected, the command only reports "Nothing selected".
			ClickItem(form, "Supercede selected")
			Assert.Equal({"Nothing selected"}, ui.Messages)
			Assert.True(form.Save(), Shown(ui))
			Dim categoryId As Integer
			Using s = DataModule.CreateSession()
				' The dealer, which uses the saved template for complex data, and the band
				' category are made in a separate session. The form's own session therefore
				' fetches the category by key below.
				Dim d = New Dealer(s) With {.TradingName = dealer, .Code = dealer, .BandComplexData = s.GetObjectByKey(Of DealerBandTemplate)(form.Template.ID)}
				Dim category = New DealerBandCategory(s) With {.Title = title}
				s.CommitChanges()
				dealerId = d.ID
				categoryId = category.ID
			End Using
			' Both rows are of one band category, which the superseding rows keep.
			For h = 0 To 1
				' The category is fetched through the form's session, so the rows and their
				' category belong to one session.
				CType(view.GetRow(h), DealerBandAssignment).BandCategory = form.Session.GetObjectByKey(Of DealerBandCategory)(categoryId)
				form.gridBand.Info.Selection.SelectRow(h, True)
			Next
			' The supersede dialogs are answered in order: the effective date, the comment "For
			' dealers", a list entry containing "Internal", the multiplier 1.35, and the fifth
			' dialog cancelled.
			Using InputAnswers(Date.Today.ToString("d"), "For dealers", "Internal", "1.35", Nothing)
				ClickItem(form, "Supercede selected")
			End Using
			Assert.True(form.Save(), Shown(ui))
			' A row added in the grid alone is asked about once as BMS closes (the partner's window, untouched, asks nothing); Yes stores it once.
			view.AddNewRow()
			GridDriver.TypeInto(view, view.FocusedRowHandle, "Multiplier", "1.4")
			GridDriver.TypeInto(view, view.FocusedRowHandle, "Comment", "Band 1.4")
			ClickItem(form.gridDealers, "Refresh")
			' The dealer created above is the only one using this template, so one row appears
			' after Refresh.
			Assert.True(ui.WaitFor(Function() form.gridDealers.GridView.DataRowCount = 1))
			' The tab's first opening lists the dealer, with no error.
			form.tabMain.SelectedTabPage = form.tabDealersAssigned
			Dim shownRows = AllControls(form.gridDealers).OfType(Of DataGridView).First()
			Assert.True(ui.WaitFor(Function() shownRows.RowCount = 1 AndAlso shownRows.Rows(0).Cells.Cast(Of DataGridViewCell).Any(Function(c) CStr(c.FormattedValue) = dealer), 5), Shown(ui))
			' Neither the refresh nor the first opening of the tab added a message after the
			' earlier "Nothing selected".
			Assert.Equal({"Nothing selected"}, ui.Messages)
			DoubleClickRow(form.gridDealers.GridView, dealerId)
			Assert.Equal(dealerId, OpenedForm(Of xWinClient.frmDealer)(ui).ID)
			main.Close()
			' Assert.Single with a value requires exactly one message equal to the save question;
			' the earlier "Nothing selected" may remain.
			Assert.Single(ui.Messages, "Do you wish to save your changes?")
		End Using
		Using s = DataModule.CreateSession()
			Dim saved = s.FindObject(Of DealerBandTemplate)(DealerBandTemplate.Fields.Title = title)
			' The originals 1.1 and 1.2 remain. The supersede adds 1.2 and 1.35, both commented
			' "For dealers" and in the test's category, and closing stores 1.4 once.
			Assert.Equal({1.1D, 1.2D, 1.2D, 1.35D, 1.4D}, saved.Assignments.Select(Function(a) a.Multiplier).OrderBy(Function(m) m).ToArray())
			Assert.Equal(2, saved.Assignments.Where(Function(a) a.Comment = "For dealers").Count())
			Assert.All(saved.Assignments.Where(Function(a) a.Comment = "For dealers"), Sub(a) Assert.Equal(title, a.BandCategory?.Title))
			Assert.Equal({"Band 1.1", "Band 1.2", "Band 1.4"}, saved.Assignments.Select(Function(a) a.Comment).Where(Function(c) c.StartsWith("Band")).OrderBy(Function(c) c).ToArray())
		End Using
	End Sub

	<Fact>
	Public Sub D35_PartIsSavedWithItsBarcodes()
		Dim code = UiDriver.Unique("P")
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			main.mnuInventoryNew.PerformClick()
			ClickItem(OpenedForm(Of frmInventoryMonitor)(ui), "New Part")
			Dim form = OpenedForm(Of frmPart)(ui)
			form.txtCode.EditValue = code
			form.txtDescription.EditValue = "Handset"
			form.txtUnitCost.EditValue = 12.5D
			form.txtUnitSell.EditValue = 20D
			For Each barcode In {"111", "222"}
				' Each barcode is typed between two clicks of the editor's first button; both
				' barcodes are saved and nothing else.
				form.txtBarcode.PerformClick(form.txtBarcode.Properties.Buttons(0))
				form.txtBarcode.EditValue = barcode
				form.txtBarcode.PerformClick(form.txtBarcode.Properties.Buttons(0))
			Next
			Assert.True(form.Save(), Shown(ui))
			' Once the part is saved, its code can no longer be edited.
			Assert.True(form.txtCode.Properties.ReadOnly)
			main.Close()
		End Using
		Using s = DataModule.CreateSession()
			Dim saved = s.FindObject(Of Part)(Part.Fields.Code = code)
			Assert.Equal(20D, saved.UnitSellPrice)
			Assert.Equal({"111", "222"}, saved.Barcodes.Select(Function(b) b.Barcode).OrderBy(Function(b) b).ToArray())
		End Using
	End Sub

	<Fact>
	Public Sub D36_SupplierIsSavedFromTheMonitor()
		Dim company = UiDriver.Unique("Supplier")
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			main.mnuSupplierMonitor.PerformClick()
			ClickItem(OpenedForm(Of frmSupplierMonitor)(ui), "New Supplier")
			Dim form = OpenedForm(Of xWinClient.frmSupplier)(ui)
			form.txtTradingName.EditValue = company
			' The Bands tab is selected before rows are added to its grid.
			form.tgMain.SelectedTabPage = form.tabBands
			form.txtDefaultMultiplier.EditValue = 1.15D
			form.txtWebsiteUsername.EditValue = "portal-user"
			' A date the grid can't read keeps its cell in edit: the new-row link adds nothing until it is mended.
			Dim link = form.gcBand.Controls.OfType(Of LinkLabel)().First()
			Dim rows = form.gcBand.Controls.OfType(Of DataGridView)().First()
			GridDriver.ClickLink(link)
			GridDriver.TypeInto(form.gvBand, form.gvBand.FocusedRowHandle, "Title", "Band A")
			' "31/13/2027" reads as month 13 in day/month order and month 31 in month/day order,
			' so no culture can parse it.
			GridDriver.TypeInto(form.gvBand, form.gvBand.FocusedRowHandle, "EffectiveTill", "31/13/2027")
			GridDriver.ClickLink(link)
			GridDriver.Press(rows, Keys.Tab)
			' There is still one row: the second link click and Tab did not leave the cell, and
			' the editor still holds the typed text.
			Assert.Equal(1, form.gvBand.DataRowCount)
			Assert.Equal("31/13/2027", rows.EditingControl?.Text)
			' Entering a real date in the current culture and pressing Enter commits the cell,
			' after which the link adds Band B.
			rows.EditingControl.Text = New Date(2027, 12, 31).ToShortDateString()
			GridDriver.Press(rows, Keys.Enter)
			GridDriver.ClickLink(link)
			GridDriver.TypeInto(form.gvBand, form.gvBand.FocusedRowHandle, "Title", "Band B")
			Assert.True(form.Save(), Shown(ui))
			main.Close()
		End Using
		Using s = DataModule.CreateSession()
			Dim saved = s.FindObject(Of Supplier)(Supplier.Fields.Company = company)
			Assert.Equal(1.15D, saved.DefaultVendorCommissionMultiplier)
			Assert.Equal("portal-user", saved.WebsiteUsername)
			Assert.Equal({"Band A", "Band B"}, saved.Bands.Select(Function(b) b.Title).OrderBy(Function(t) t))
			Assert.Equal(New Date(2027, 12, 31), saved.Bands.First(Function(b) b.Title = "Band A").EffectiveTill)
		End Using
	End Sub

	<Fact>
	Public Sub D37_PurchaseOrderKeepsItsSupplierAndShipping()
		Dim company = UiDriver.Unique("PO Supplier"), eta = UiDriver.Unique("ETA")
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			Using s = DataModule.CreateSession()
				Call New Supplier(s) With {.Company = company}.Save(True, False, False)
			End Using
			main.BarButtonItem4.PerformClick()
			ClickItem(OpenedForm(Of frmPurchaseMonitor)(ui), "Create New Purchase Order")
			Dim form = OpenedForm(Of xWinClient.frmPurchase)(ui)
			' The supplier is picked from the lookup by its unique company name.
			UiDriver.Pick(form.luSupplier, company)
			Assert.Equal(company, form.luSupplier.Text)
			form.txtEtaComment.EditValue = eta
			form.LayoutControlGroup8.Expanded = True
			form.txtShipToCompany.EditValue = "Warehouse"
			Assert.True(form.Save(), Shown(ui))
			main.Close()
		End Using
		Using s = DataModule.CreateSession()
			' The order is found by the unique ETA comment typed into the form.
			Dim saved = s.FindObject(Of PurchaseOrder)(PurchaseOrder.Fields.EtaComment = eta)
			Assert.Equal(company, saved.Supplier.Company)
			Assert.Equal("Warehouse", saved.ShipToCompany)
		End Using
	End Sub

	<Fact>
	Public Sub D38_PaymentRunPaysTickedCommissionsAndProcessesOneRCTIADealer()
		Dim tag = UiDriver.Unique("Paid")
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			Using s = DataModule.CreateSession()
				For Each amount In {100D, 50D}
					' Each dealer is named tag plus amount, such as tag & "100" and tag & "50".
					' The commissions share the tag as their description and have bases of 1000
					' and 500, and only the 100 commission has a vendor service site.
					Dim d = New Dealer(s) With {.TradingName = tag & amount, .Code = tag & amount}
					Dim commission = New SaleCommission(s) With {.Dealer = d, .AmountSubmitted = amount, .Description = tag,
						.CommissionType = PaymentTypeEnum.Bonus, .BaseSaleCommission = amount * 10}
					If amount = 100D Then commission.VendorServiceCommission = New VendorServiceCommission(s) With {
						.VendorService = New VendorService(s) With {.Site = New Entity(s) With {.DisplayName = tag & "Site"}}}
				Next
				s.CommitChanges()
			End Using
			main.btnPaymentRunMonitor.PerformClick()
			ClickItem(OpenedForm(Of frmDealerPaymentRunMonitor)(ui), "New Payment Run")
			Dim form = OpenedForm(Of frmPaymentRun)(ui)
			ClickItem(form, "Reload Outstanding Commissions")
			Dim view = form.gvSupplierPayments
			' Other runs may leave outstanding commissions, so at least 2 rows are awaited and
			' only the rows carrying this tag are ticked below.
			Assert.True(ui.WaitFor(Function() view.DataRowCount >= 2), Shown(ui))
			Assert.Contains(view.Columns.Cast(Of DevExpress.XtraGrid.Columns.GridColumn)(), Function(c) c.Visible AndAlso c.FieldName = "AmountSubmitted")
			Dim check = view.Columns.Cast(Of DevExpress.XtraGrid.Columns.GridColumn)().First(Function(c) c.Caption = "Select")
			For h = 0 To view.DataRowCount - 1
				If CStr(view.GetRowCellValue(h, "Description")) = tag Then view.SetRowCellValue(h, check, True)
			Next
			' Ticking the two tagged rows puts exactly two commissions in the run.
			Assert.Equal(2, form.SelectedSaleCommissionForPaymentRun.Count)
			Assert.True(form.Save(), Shown(ui))
			' The one process button shows on both toolbars until the run is processed.
			Dim processShown = Function() {form.bardockCommission, form.bardockLinked}.Select(Function(d) d.Controls.OfType(Of ToolStrip)().
				SelectMany(Function(t) t.Items.Cast(Of ToolStripItem)()).Any(Function(i) i.Text = "Process and Generate RCTI's" AndAlso i.Available))
			' processShown gives one Boolean per bar dock, True while a toolstrip item there
			' carries the process caption and is available.
			Assert.Equal({True, True}, processShown())
			ClickItem(form, "Process and Generate RCTI's")
			' Processing marks the run as processed and leaves the form unmodified, so nothing
			' remains to be saved.
			Assert.True(ui.WaitFor(Function() form.PaymentRun.IsProcessed AndAlso Not form.ItemModified), Shown(ui))
			Assert.Equal({False, False}, processShown())
			Dim runId = form.PaymentRun.ID, rctiIds As Integer(), paymentIds As Integer()
			' The Linked Commissions tab lists both with their type, base, amount and site.
			Dim linked = form.gvLinkedCommissions, cell = Function(h As Integer, f As String) linked.GetRowCellDisplayText(h, f)
			Assert.Equal(2, linked.DataRowCount)
			' Each row is joined as amount|base|type|site and the rows are sorted as text, so
			' "100|..." comes before "50|...". The 50 commission has no site and ends with an
			' empty field.
			Assert.Equal({"100|1000|Bonus|" & tag & "Site", "50|500|Bonus|"}, Enumerable.Range(0, 2).Select(Function(h) String.Join("|",
				CDec(linked.GetRowCellValue(h, "AmountSubmitted")).ToString("0"), CDec(linked.GetRowCellValue(h, "BaseSaleCommission")).ToString("0"),
				cell(h, "CommissionType"), cell(h, "VendorServiceCommission.VendorService.Site.DisplayName"))).OrderBy(Function(r) r))
			Using s = DataModule.CreateSession()
				Dim run = s.GetObjectByKey(Of DealerPaymentRun)(runId)
				Assert.True(run.IsProcessed)
				Assert.Equal(Date.Today, run.DateProcessed)
				paymentIds = run.Payments.Select(Function(p) p.ID).ToArray()
				Dim rctis = New XPCollection(Of DealerRCTI)(s, DealerRCTI.Fields.PaymentRun.ID = runId).ToList()
				rctiIds = rctis.Select(Function(r) r.ID).ToArray()
				Assert.Equal({tag & "100", tag & "50"}, rctis.Select(Function(r) r.Dealer.TradingName).OrderBy(Function(n) n))
				Assert.All(rctis, Sub(r)
									  ' Each RCTI's total ex GST, formatted without decimals,
									  ' rebuilds its dealer's name, so each dealer was paid
									  ' exactly its own commission. The inc GST total adds 10%
									  ' rounded to cents: 100 gives 110.00 and 50 gives 55.00.
									  Assert.Equal(tag & r.TotalAmountExGST.ToString("0"), r.Dealer.TradingName)
									  Assert.Equal(Math.Round(r.TotalAmountExGST * 1.1D, 2), r.TotalAmountIncGST)
									  Assert.False(String.IsNullOrEmpty(r.ReferenceNumber))
								  End Sub)
			End Using
			Assert.Equal(2, paymentIds.Length)
			' Both monitors list what the run made, the RCTIs with their totals.
			main.btnRCTIMonitor.PerformClick()
			Dim rctiMonitor = OpenedForm(Of frmDealerRCTIMonitor)(ui)
			ClickItem(rctiMonitor, "Refresh")
			' listed keeps only those of the monitor's filtered records whose ID is among the
			' given IDs, so rows from other runs do not count.
			Dim listed = Function(m As xUi.BaseMonitor, ids As Integer()) m.GetFilteredRecords().Where(Function(r) ids.Contains(CInt(r("ID")))).ToList()
			Assert.True(ui.WaitFor(Function() listed(rctiMonitor, rctiIds).Count = 2), Shown(ui))
			Assert.Equal({50D, 100D}, listed(rctiMonitor, rctiIds).Select(Function(r) CDec(r("TotalAmountExGST"))).OrderBy(Function(a) a))
			main.btnDealerPayment.PerformClick()
			Dim paymentMonitor = OpenedForm(Of frmDealerPaymentMonitor)(ui)
			ClickItem(paymentMonitor, "Refresh")
			Assert.True(ui.WaitFor(Function() listed(paymentMonitor, paymentIds).Count = 2), Shown(ui))
			main.Close()
		End Using
	End Sub

	<Fact>
	Public Sub D39_InvoiceOpensFromTheMonitorWithItsTotalsAndSaves()
		Dim reference = UiDriver.Unique("INV"), id As Integer
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			Using s = DataModule.CreateSession()
				Dim invoice = New SupplierCommissionInvoice(s) With {.ReferenceNumber = reference, .TotalAmountExGST = 100D, .ReceivedDate = Date.Today}
				For Each amount In {30D, 45D}
					' The invoice is 100 ex GST, with two payments of 30 and 45.
					invoice.Payments.Add(New SupplierCommissionPayment(s) With {.CommissionPayable = amount})
				Next
				s.CommitChanges()
				id = invoice.ID
			End Using
			main.btnSupplierCommissionInvoiceMonitor.PerformClick()
			Dim monitor = OpenedForm(Of frmSupplierCommissionInvoiceMonitor)(ui)
			ClickItem(monitor, "Refresh")
			Assert.True(ui.WaitFor(Function() monitor.GridView.LocateByValue("ID", id) >= 0))
			DoubleClickRow(monitor.GridView, id)
			Dim form = OpenedForm(Of frmSupplierCommissionInvoice)(ui)
			' The form sums the payments, 30 + 45 = 75, and shows a balance of 100 − 75 = 25.
			Assert.Equal(75D, CDec(form.txtTotalItemEx.EditValue))
			Assert.Equal(25D, CDec(form.txtBalance.EditValue))
			form.txtInvoiceNumber.EditValue = reference & "-R"
			Assert.True(form.Save(), Shown(ui))
			main.Close()
		End Using
		Using s = DataModule.CreateSession()
			' The edited invoice number is stored as the invoice's reference number.
			Assert.Equal(reference & "-R", s.GetObjectByKey(Of SupplierCommissionInvoice)(id).ReferenceNumber)
		End Using
	End Sub
End Class
