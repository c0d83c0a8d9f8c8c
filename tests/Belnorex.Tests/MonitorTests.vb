Imports Belnorex.Communication
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.xUi
Imports DevExpress.Xpo
Imports DevExpress.XtraBars

' C1-C20: the monitors, opened from frmMain's menus against the BMS server stand-in.
<Collection("server")>
Public Class MonitorTests
	Private ReadOnly Server As BmsServerFixture

	''' <summary>
	''' xUnit makes a new MonitorTests for each test and hands it the collection's shared fixture,
	''' so Login runs before every test. The tests rely on that logged-in user, since C4 and C7
	''' compare ConfirmedBy and AuthorisedBy with Server.UserId.
	''' </summary>
	Public Sub New(server As BmsServerFixture)
		Me.Server = server
		server.Login()
	End Sub

	' Clicks a menu item of frmMain and waits for the window of type T it opens.
	Private Shared Function Open(Of T As Form)(ui As UiDriver, item As BarItem) As T
		' The null-conditional click lets C19 pass Nothing. The call then only waits for a window
		' that an earlier click opened.
		item?.PerformClick()
		Dim found As T = Nothing
		' Polls until a form of type T exists and has its handle created. LastOrDefault takes the
		' newest such form if several are open. On failure the assertion message joins every
		' message the UiDriver has collected, so the reason a window did not open shows in the
		' test output.
		Assert.True(ui.WaitFor(Function()
								   found = Application.OpenForms.OfType(Of T)().LastOrDefault()
								   Return found IsNot Nothing AndAlso found.IsHandleCreated
							   End Function), String.Join(" | ", ui.Messages))
		' Waiting on a condition that never holds, with a limit of 1, gives the new window time to
		' settle before the test touches it. The False result is deliberately ignored.
		ui.WaitFor(Function() False, 1)
		Return found
	End Function

	' Makes a record in its own session and returns its ID.
	Private Shared Function Make(Of T As BaseObject)(setup As Action(Of T)) As Integer
		' Each record is built and committed in a short-lived session of its own, so it is saved
		' before any monitor queries for it. The ID is read after CommitChanges and before Using
		' disposes the session.
		Using s = DataModule.CreateSession()
			' T must have a constructor that takes the session. Activator finds it at run time, so
			' a type without one fails only when the test runs.
			Dim record = CType(Activator.CreateInstance(GetType(T), s), T)
			' The setup runs on the new, uncommitted record. It may create related objects in
			' record.Session, as NewSale does with the Dealer, and the single commit saves them
			' together.
			setup(record)
			s.CommitChanges()
			Return record.ID
		End Using
	End Function

	''' <summary>
	''' A new session is opened for every load, so the record is read as the database now holds it.
	''' GetObjectByKey gives Nothing for a key that no longer exists, which C3 and C8 use to prove a
	''' delete.
	''' </summary>
	Private Shared Function Load(Of T As BaseObject)(id As Integer) As T
		Return DataModule.CreateSession().GetObjectByKey(Of T)(id)
	End Function

	''' <summary>
	''' Makes a client, a "Sold" status and a sale in three separate commits, each later step
	''' fetching the earlier records by ID in its own session. Every call adds a new SaleStatus row.
	''' If(saleDate, Date.Today) dates the sale today unless a date is given, so C11 can pass
	''' 2001-03-01 to get a sale outside the current month.
	''' </summary>
	Private Shared Function NewSale(clientName As String, Optional saleDate As Date? = Nothing) As Integer
		Dim client = Make(Of Entity)(Sub(c)
										 c.TradingName = clientName
										 ' The client's Dealer gets the same trading name and is
										 ' created in the client's session, so one commit saves
										 ' both.
										 c.Dealer = New Dealer(c.Session) With {.TradingName = clientName}
									 End Sub)
		Dim sold = Make(Of SaleStatus)(Sub(x)
										   x.Title = "Sold"
										   x.IsSold = True
									   End Sub)
		Return Make(Of Sale)(Sub(x)
								 x.Client = x.Session.GetObjectByKey(Of Entity)(client)
								 x.SaleDate = If(saleDate, Date.Today)
								 x.Status = x.Session.GetObjectByKey(Of SaleStatus)(sold)
							 End Sub)
	End Function

	' The IDs of the rows the monitor shows.
	Private Shared Function Ids(form As BaseMonitor) As List(Of Integer)
		' Takes the "ID" column of each row that the monitor's current filter leaves. CInt throws
		' if a row's ID is null or not numeric.
		Return form.GetFilteredRecords().Select(Function(r) CInt(r("ID"))).ToList()
	End Function

	' Runs act on the next dialog with that title the program shows, until it closes (the dialog's own loop runs the timer).
	Private Shared Sub OnDialog(title As String, act As Action(Of Form))
		' The predicate matches modal windows whose caption starts with title, so a call with
		' "Select" also matches a longer caption beginning that way. Constructing the Answerer is
		' what arms it, so OnDialog must be called before the click that opens the dialog.
		Dim answer As New Answerer(Function(x) x.Modal AndAlso x.Text.StartsWith(title), act)
	End Sub

	Private Shared Sub ClickOK(f As Form)
		' Searches the whole control tree for the first Button captioned exactly "OK". First
		' throws if the dialog has none.
		GridDriver.AllControls(f).OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
	End Sub

	Private Shared Sub PressEnter(c As Control)
		' Control.OnKeyDown is protected, so reflection calls it to raise KeyDown with Enter. The
		' control does not need focus for this.
		GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {New KeyEventArgs(Keys.Enter)})
	End Sub

	<Fact>
	Public Sub C1_ClientNameFilterShowsThatClientsSales()
		' A unique name keeps the client filter from matching clients made by other tests on the
		' same server.
		Dim name = UiDriver.Unique("Zebra Pty")
		Dim mine = NewSale(name), other = NewSale(UiDriver.Unique("Yak Pty"))
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmSaleMonitor)(ui, main.mnuSaleMonitor)
			' Both sales are listed before filtering, so the single row afterwards comes from the
			' client filter and not from a default pre-filter.
			Assert.Contains(mine, Ids(form))
			Assert.Contains(other, Ids(form))
			form.txtClient.EditValue = name
			' Setting EditValue alone is not what the test relies on; the Enter key press is what
			' applies the filter.
			PressEnter(form.txtClient)
			' Comparing with a one-element array means the filter must leave exactly this client's
			' sale and nothing else.
			Assert.Equal({mine}, Ids(form))
			' Show Sale Pivot shows the tab strip; a click on the pivot tab shows the pivot.
			form.BarManagerBase.Items.OfType(Of BarCheckItem)().First(Function(i) i.Caption = "Show Sale Pivot").PerformClick()
			' DoEvents lets the newly shown tab strip lay out, so GetTabRect returns a real
			' rectangle and not an empty one.
			Application.DoEvents()
			Dim tab = form.tgMain.GetTabRect(1)
			' A tab at least as tall as the font shows the strip is visible and sized. The
			' rectangle is printed if it is not.
			Assert.True(tab.Height >= form.tgMain.Font.Height, tab.ToString())
			' Presses the mouse on tab index 1 through protected OnMouseDown, at the tab's centre.
			' For example, a tab at X=100 with Width 80 is pressed at X=140.
			GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(form.tgMain,
				{New MouseEventArgs(MouseButtons.Left, 1, tab.X + tab.Width \ 2, tab.Y + tab.Height \ 2, 0)})
			' The pivot view becomes visible only once the tab change is handled, so the test
			' polls for it.
			Assert.True(ui.WaitFor(Function() form.gvPivot.Visible))
		End Using
	End Sub

	<Fact>
	Public Sub C2_AssigningABandTemplateEndsTheOverlappingOne()
		Dim code = UiDriver.Unique("P")
		' The old template is assigned from 2020-01-01 with no EffectiveTill, so it overlaps any
		' later start date.
		Dim oldTemplate = Make(Of DealerBandTemplate)(Sub(t) t.Title = UiDriver.Unique("Old")) ' Group Fixed
		Dim newTitle = UiDriver.Unique("New")
		Dim newTemplate = Make(Of DealerBandTemplate)(Sub(t) t.Title = newTitle)
		Dim dealer = Make(Of Dealer)(Sub(d)
										 d.Code = code
										 d.TradingName = code
										 d.BandAssignments.Add(New DealerBandTemplateAssignment(d.Session) With {.Template = d.Session.GetObjectByKey(Of DealerBandTemplate)(oldTemplate), .EffectiveFrom = #2020-01-01#})
									 End Sub)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmDealerMonitor)(ui, main.mnuDealerMonitor)
			' Opened on hovering and again on clicking, the submenu lists each band group once.
			GridDriver.RowMenu(form.GridView, GridDriver.RowOf(form.GridView, "ID", dealer)).ShowPopup(form.GridControl, Point.Empty)
			' Reads ToolStripManager's private static "toolstrips" list of WeakReferences. From it
			' the test takes the last visible ContextMenuStrip, which is the row menu just shown.
			' Collected targets and other strip types become Nothing and are skipped.
			Dim shown = CType(GetType(ToolStripManager).GetField("toolstrips", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).GetValue(Nothing), List(Of WeakReference)).
				Select(Function(w) TryCast(w.Target, ContextMenuStrip)).Last(Function(m) m IsNot Nothing AndAlso m.Visible)
			Dim assign = CType(shown.Items.Cast(Of ToolStripItem).First(Function(i) i.Text = "Assign Band Template"), ToolStripMenuItem)
			' Showing, hiding and showing the dropdown again builds it twice. The next check
			' catches any groups appended a second time.
			assign.ShowDropDown()
			assign.HideDropDown()
			assign.ShowDropDown()
			Dim groups = assign.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToList()
			' Distinct keeps first occurrences in order, so the lists are equal only if no caption
			' repeats. For example, {Fixed, Fixed} becomes {Fixed} and fails.
			Assert.Equal(groups.Distinct(), groups)
			' The inspected menu is closed before ClickItem opens the row menu again.
			shown.Close()
			' Armed before the click, so the modal Effective From dialog is answered from inside
			' its own message loop. The date is typed in the current culture's short format, as a
			' user would type it.
			OnDialog("Effective From", Sub(f)
										   UiDriver.TypeInto(f.Controls.OfType(Of DevExpress.XtraEditors.DateEdit)().Single(), #2027-06-30#.ToString("d"))
										   ClickOK(f)
									   End Sub)
			' The menu path runs through the group Fixed to the item "Fixed " followed by the new
			' template's title.
			GridDriver.ClickItem(GridDriver.RowMenu(form.GridView, GridDriver.RowOf(form.GridView, "ID", dealer)), $"Assign Band Template > Fixed > Fixed {newTitle}")
			' The date dialog must already be closed when ClickItem returns.
			Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(f) f.Text = "Effective From")
		End Using
		' The dealer is reloaded fresh and its assignments are ordered by start date, so the 2020
		' assignment comes first and the new one second.
		Dim bands = Load(Of Dealer)(dealer).BandAssignments.OrderBy(Function(b) b.EffectiveFrom).ToList()
		Assert.Equal(2, bands.Count)
		' The old assignment ends on the same day the new one starts, 2027-06-30, and the new one
		' has no end.
		Assert.Equal(#2027-06-30#, bands(0).EffectiveTill.Value)
		Assert.Equal(newTemplate, bands(1).Template.ID)
		Assert.Equal(#2027-06-30#, bands(1).EffectiveFrom)
		Assert.Null(bands(1).EffectiveTill)
	End Sub

	<Fact>
	Public Sub C3_MergeMovesTheSalesAndDeletesTheClient()
		Dim name = UiDriver.Unique("Merge From")
		Dim sale = NewSale(name)
		' NewSale returns only the sale's ID, so the source client's ID is read back through the
		' sale.
		Dim source = Load(Of Sale)(sale).Client.ID
		Dim targetName = UiDriver.Unique("Merge To")
		Dim target = Make(Of Entity)(Sub(c) c.TradingName = targetName)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmClientMonitor)(ui, main.mnuClientMonitor)
			OnDialog("Select", Sub(f)
								   ' Searching for the target's unique name before OK makes the
								   ' target the selected record.
								   CType(f, frmSelectRecord).SearchText = targetName
								   CType(f, frmSelectRecord).RunSearch()
								   ClickOK(f)
							   End Sub)
			GridDriver.ClickItem(GridDriver.RowMenu(form.GridView, GridDriver.RowOf(form.GridView, "ID", source)), "Merge client to another client...")
			' The merge must have shown its confirmation message warning that it cannot be undone.
			Assert.Contains(ui.Messages, Function(m) m.Contains("(this cannot be undone)"))
		End Using
		' Checked after Using has closed the windows: the source client no longer loads, and the
		' sale now points to the target.
		Assert.Null(Load(Of Entity)(source))
		Assert.Equal(target, Load(Of Sale)(sale).Client.ID)
	End Sub

	<Fact>
	Public Sub C4_RowMenuConfirmsAndUnconfirmsTheJob()
		Dim client = Make(Of Entity)(Sub(c) c.TradingName = UiDriver.Unique("Job Client"))
		Dim job = Make(Of Job)(Sub(j)
								   j.Client = j.Session.GetObjectByKey(Of Entity)(client)
								   j.CallDate = Date.Today
							   End Sub)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmJobMonitor)(ui, main.mnuJobMonitor)
			' Opening the job monitor with no pre-filter must produce this warning among
			' UiDriver's messages.
			Assert.Contains(ui.Messages, Function(m) m.StartsWith("You are about to load all records without any pre-filter"))
			Dim row = GridDriver.RowOf(form.GridView, "ID", job)
			' The first TextBox of the Confirm Job dialog takes the text that is saved as
			' ConfirmedWith.
			OnDialog("Confirm Job", Sub(f)
										GridDriver.AllControls(f).OfType(Of TextBox).First().Text = "Phoned the client"
										ClickOK(f)
									End Sub)
			GridDriver.ClickItem(GridDriver.RowMenu(form.GridView, row), "Confirm Job")
			' A fresh load shows what the menu action committed, including ConfirmedBy set to the
			' logged-in user.
			Dim saved = Load(Of Job)(job)
			Assert.True(saved.Confirmed)
			Assert.Equal("Phoned the client", saved.ConfirmedWith)
			Assert.Equal(Server.UserId, saved.ConfirmedBy.ID)
			' The row handle is looked up again, since confirming may reload the grid and move the
			' row.
			row = GridDriver.RowOf(form.GridView, "ID", job)
			GridDriver.ClickItem(GridDriver.RowMenu(form.GridView, row), "View Notes")
			' View Notes docks a panel whose Tag is "Job|" followed by the job's ID, for example
			' "Job|42".
			Assert.Contains(form.BarManagerBase.DockManager.Panels.Cast(Of DevExpress.XtraBars.Docking.DockPanel), Function(p) CStr(p.Tag) = "Job|" & job)
			GridDriver.ClickItem(GridDriver.RowMenu(form.GridView, row), "Unconfirm Job")
			Assert.False(Load(Of Job)(job).Confirmed)
		End Using
	End Sub

	<Fact>
	Public Sub C5_ProjectMonitorListsAndOpensTheProject()
		Dim project = Make(Of Project)(Sub(p) p.Title = UiDriver.Unique("Fit-out"))
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmProjectMonitor)(ui, main.BarButtonItem1)
			GridDriver.DoubleClickRow(form.GridView, GridDriver.RowOf(form.GridView, "ID", project))
			' Double-clicking the row must open a frmProject for this project. The messages are
			' printed on failure.
			Assert.True(ui.WaitFor(Function() Application.OpenForms.OfType(Of frmProject).Any(Function(f) f.Project.ID = project)), String.Join(" | ", ui.Messages))
		End Using
	End Sub

	<Fact>
	Public Sub C6_RowMenuDeniesLoginAndMakesASalePerson()
		Dim user = Make(Of User)(Sub(u)
									 ' Any spaces in Unique's result are removed for the username.
									 u.Username = UiDriver.Unique("u").Replace(" ", "")
									 u.Fullname = UiDriver.Unique("Sam Seller")
									 u.AllowLogin = True
								 End Sub)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmUserMonitor)(ui, main.mnuUserMonitor)
			' Each action looks its row up again, since the previous action may have reloaded the
			' grid. Both results are checked after the windows close.
			GridDriver.ClickItem(GridDriver.RowMenu(form.GridView, GridDriver.RowOf(form.GridView, "ID", user)), "Deny Login")
			GridDriver.ClickItem(GridDriver.RowMenu(form.GridView, GridDriver.RowOf(form.GridView, "ID", user)), "Add Sale Person Assignment")
		End Using
		Dim saved = Load(Of User)(user)
		Assert.False(saved.AllowLogin)
		Assert.True(saved.IsSalesPerson)
	End Sub

	<Fact>
	Public Sub C7_RowMenuUnauthorisesAuthorisesAndDeniesAComputer()
		Dim hardware = Make(Of UserHardware)(Sub(h)
												 h.Fullname = UiDriver.Unique("Laptop")
												 h.WindowsComputerName = "LAPTOP-7"
												 ' The hardware starts out authorised by the
												 ' logged-in user.
												 h.AuthorisedBy = h.Session.GetObjectByKey(Of User)(Server.UserId)
											 End Sub)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmUserHardwareMonitor)(ui, main.mnuUserHardware)
			' The lambda finds the row anew for each caption it clicks.
			Dim click = Sub(caption As String) GridDriver.ClickItem(GridDriver.RowMenu(form.GridView, GridDriver.RowOf(form.GridView, "ID", hardware)), caption)
			click("Unauthorise Hardware")
			' Unauthorise is checked at once. After Authorise and Deny Access, the end state must
			' be authorised again by the logged-in user and also denied.
			Assert.False(Load(Of UserHardware)(hardware).IsAuthorised)
			click("Authorise Hardware")
			click("Deny Access")
		End Using
		Dim saved = Load(Of UserHardware)(hardware)
		Assert.True(saved.IsAuthorised)
		Assert.Equal(Server.UserId, saved.AuthorisedBy.ID)
		Assert.True(saved.IsAccessDenied)
	End Sub

	<Fact>
	Public Sub C8_MarkAsReadIsKeptForTheUserAndADeleteStays()
		' Each call makes an announcement by the logged-in user, dated now, with a unique title.
		Dim announce = Function(title As String) Make(Of Announcement)(Sub(a)
																		   a.Title = UiDriver.Unique(title)
																		   a.Content = "Closed on Friday"
																		   a.AnnouncedOn = Date.Now
																		   a.AnnouncedBy = a.Session.GetObjectByKey(Of User)(Server.UserId)
																	   End Sub)
		Dim announcement = announce("Office closed"), other = announce("Stocktake")
		' Counts the AnnouncementRead rows whose AnnouncementId is this announcement. A new
		' session is used on each call, so the count reflects the latest commit.
		Dim readCount = Function() DataModule.CreateSession().GetCollection(Of AnnouncementRead)(New DevExpress.Data.Filtering.BinaryOperator("AnnouncementId", announcement)).Count
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmAnnouncementMonitor)(ui, main.mnuAnnouncementMonitor)
			' Waits on a condition that never holds, with a limit of 2, so the announcements
			' finish loading before the row menu is used.
			ui.WaitFor(Function() False, 2)
			GridDriver.ClickItem(GridDriver.RowMenu(form.GridView, GridDriver.RowOf(form.GridView, "ID", announcement)), "Mark as Read")
			' Mark as Read must add exactly one read row, and Mark as Unread must remove it again.
			Assert.Equal(1, readCount())
			GridDriver.ClickItem(GridDriver.RowMenu(form.GridView, GridDriver.RowOf(form.GridView, "ID", announcement)), "Mark as Unread")
			Assert.Equal(0, readCount())
			GridDriver.ClickItem(GridDriver.RowMenu(form.GridView, GridDriver.RowOf(form.GridView, "ID", announcement)), "Delete Announcement")
			Assert.Null(Load(Of Announcement)(announcement))
			' Reopening the monitor shows the delete is kept: the deleted announcement is gone
			' while the other is still listed.
			form.Close()
			form = Open(Of frmAnnouncementMonitor)(ui, main.mnuAnnouncementMonitor)
			Assert.DoesNotContain(announcement, Ids(form))
			Assert.Contains(other, Ids(form))
		End Using
	End Sub

	<Fact>
	Public Sub C9_UnavailableStockIsShownByItsToggleAndEditedItemsKeepTheirOwnValues()
		Dim shelf = UiDriver.Unique("Shelf")
		Dim location = Make(Of StockLocation)(Sub(l) l.Title = shelf)
		Dim item = Function(serial As String) Make(Of StockItem)(Sub(i)
																	  i.SerialNumber = serial
																	  i.Cost = 100
																  End Sub)
		Dim first = item(UiDriver.Unique("IMEI")), second = item(UiDriver.Unique("IMEI"))
		Dim unavailable = Make(Of StockItem)(Sub(i) i.IsUnavailable = True)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmMobileStock)(ui, main.btnMobileStock)
			' Stock loads after the window opens, so the test polls for the first item's row.
			Assert.True(ui.WaitFor(Function() GridDriver.RowOf(form.grdvStock, "ID", first) >= 0))
			' RowOf gives -1 when no row has the ID, so the unavailable item is hidden by default.
			Assert.Equal(-1, GridDriver.RowOf(form.grdvStock, "ID", unavailable))
			' The first click shows unavailable items, and the second hides them again while
			' available items stay listed.
			form.chkShowUnavailable.PerformClick()
			Assert.True(ui.WaitFor(Function() GridDriver.RowOf(form.grdvStock, "ID", unavailable) >= 0))
			form.chkShowUnavailable.PerformClick()
			Assert.True(ui.WaitFor(Function() GridDriver.RowOf(form.grdvStock, "ID", unavailable) = -1 AndAlso GridDriver.RowOf(form.grdvStock, "ID", first) >= 0))
			' The edit panel binds its editors again for each item, the location by its key ("StockLocation!Key").
			For Each stock In {first, second}
				' A save may reload the grid, so each pass waits for its row before
				' double-clicking it.
				Assert.True(ui.WaitFor(Function() GridDriver.RowOf(form.grdvStock, "ID", stock) >= 0))
				GridDriver.DoubleClickRow(form.grdvStock, GridDriver.RowOf(form.grdvStock, "ID", stock))
				' The double-click must load this item into the edit panel.
				Assert.Equal(stock, form.EditStockItem.ID)
				' Sets 250 for the first item and 300 for the second; the D suffix makes them
				' Decimal to match Cost. The saved values are checked after the windows close.
				form.txtCost.EditValue = If(stock = first, 250D, 300D)
				' Picks the location's row in the lookup.
				If stock = first Then UiDriver.Pick(form.luLocation, shelf)
				form.btnSave.PerformClick()
			Next
			' Reopening the first item must show its shelf again in the lookup, and no message may
			' have appeared during any of this.
			GridDriver.DoubleClickRow(form.grdvStock, GridDriver.RowOf(form.grdvStock, "ID", first))
			Assert.Equal(shelf, form.luLocation.Text)
			Assert.Empty(ui.Messages)
		End Using
		Assert.Equal(250D, Load(Of StockItem)(first).Cost)
		Assert.Equal(location, Load(Of StockItem)(first).StockLocation.ID)
		Assert.Equal(300D, Load(Of StockItem)(second).Cost)
		' The second item, edited right after the first, must not take the first item's location.
		Assert.Null(Load(Of StockItem)(second).StockLocation)
	End Sub

	<Fact>
	Public Sub C10_AllocateFromStockAndAddToANewPurchaseOrder()
		Dim client = Make(Of Entity)(Sub(c) c.TradingName = UiDriver.Unique("Parts Client"))
		Dim job = Make(Of Job)(Sub(j) j.Client = j.Session.GetObjectByKey(Of Entity)(client))
		' Each material belongs to the one job and has Quantity 2.
		Dim material = Function(text As String) Make(Of Material)(Sub(m)
																	   m.Job = m.Session.GetObjectByKey(Of Job)(job)
																	   m.Description = text
																	   m.Quantity = 2
																   End Sub)
		Dim fromStock = {material(UiDriver.Unique("Cable")), material(UiDriver.Unique("Plug"))}
		Dim toOrder = {material(UiDriver.Unique("Router")), material(UiDriver.Unique("Switch"))}
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmPartsRequestedMonitor)(ui, main.mnuPartsRequested)
			' bar finds a bar item by caption. tick clicks the select cell of each ID's row.
			Dim bar = Function(caption As String) form.BarManagerBase.Items.Cast(Of BarItem).First(Function(i) i.Caption = caption)
			Dim tick = Sub(ids As Integer()) Array.ForEach(ids, Sub(id) ClickCell(form.grdvPart, GridDriver.RowOf(form.GridView, "ID", id), form.colSelect))
			' Clicking before anything is ticked must report that no items are selected.
			bar("Allocate from stock").PerformClick()
			Assert.Contains("There are no items selected, please select items before continuing", ui.Messages)
			tick(fromStock)
			bar("Allocate from stock").PerformClick()
			' The allocated materials must leave the list.
			Assert.Empty(Ids(form).Intersect(fromStock))
			tick(toOrder)
			' From here on, every question UiDriver is asked is answered No.
			ui.Answer = Function(text) DialogResult.No
			bar("Add to New PO").PerformClick()
			Assert.Contains(ui.Messages, Function(m) m.StartsWith("Transactions added to new Purchase Order"))
		End Using
		' Each allocated material must have QuantityStock equal to its Quantity of 2.
		Assert.All(fromStock, Sub(id) Assert.Equal(2, Load(Of Material)(id).QuantityStock))
		' The null-conditional turns a missing order into Nothing, so NotNull fails cleanly
		' instead of throwing. Both ordered materials must share one order.
		Dim orders = toOrder.Select(Function(id) Load(Of Material)(id).PurchaseOrder?.ID).ToList()
		Assert.NotNull(orders(0))
		Assert.Equal(orders(0), orders(1))
	End Sub

	' Clicks the cell of the row and column with the mouse.
	Private Shared Sub ClickCell(view As DevExpress.XtraGrid.Views.Grid.GridView, rowHandle As Integer, column As DevExpress.XtraGrid.Columns.GridColumn)
		' Focusing the row first puts presenter.CurrentCell on that row, which the cell lookup
		' below relies on.
		view.FocusedRowHandle = rowHandle
		Application.DoEvents()
		' The first DataGridView inside the grid control is used, and the column is matched by its
		' Tag being the given GridColumn. First throws if there is none.
		Dim presenter = GridDriver.AllControls(view.GridControl).OfType(Of DataGridView).First()
		Dim cell = presenter(presenter.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Tag Is column).Index, presenter.CurrentCell.RowIndex)
		' False asks for the whole cell rectangle, not only its visible part. The click lands at
		' its centre: a cell at X=200 with Width 40 is clicked at X=220.
		Dim rect = presenter.GetCellDisplayRectangle(cell.ColumnIndex, cell.RowIndex, False)
		GridDriver.ClickAt(presenter, rect.X + rect.Width \ 2, rect.Y + rect.Height \ 2)
		' DoEvents lets the click's handlers run before the caller clicks again.
		Application.DoEvents()
	End Sub

	<Fact>
	Public Sub C11_ContractsOfThisMonthsSalesAreListed()
		' Each call makes a VendorService on a new sale dated saleDate.
		Dim service = Function(saleDate As Date) Make(Of VendorService)(Sub(v) v.Sale = v.Session.GetObjectByKey(Of Sale)(NewSale(UiDriver.Unique("VS"), saleDate)))
		' The 2001 sale is far outside the current month, so the default date filter leaves it
		' out.
		Dim current = service(Date.Today), old = service(#2001-03-01#)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmVendorServiceMonitor)(ui, main.btnVendorServiceMonitor)
			Assert.Contains(current, Ids(form))
			Assert.DoesNotContain(old, Ids(form))
		End Using
	End Sub

	<Fact>
	Public Sub C12_QualificationsAreListedAndOpenTheirSale()
		Dim sale = NewSale(UiDriver.Unique("VSQ"))
		Dim qualification = Make(Of VendorServiceQualification)(Sub(q)
																   q.Sale = q.Session.GetObjectByKey(Of Sale)(sale)
																   q.StatusLastChanged = Date.Today
															   End Sub)
		' The old qualification has no sale and a 2001 status date.
		Dim old = Make(Of VendorServiceQualification)(Sub(q) q.StatusLastChanged = #2001-03-01#)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmVendorServiceQualificationMonitor)(ui, main.btnVendorServiceQualificationMonitor)
			Assert.DoesNotContain(old, Ids(form))
			' Clearing the date group's header check turns the date filter off. It takes effect
			' only on the refresh that follows.
			form.lcgDate.CustomHeaderButtons(0).Properties.Checked = False
			form.RefreshButton.PerformClick()
			Assert.Contains(old, Ids(form))
			' The qualification's row must open a frmSale for its sale.
			GridDriver.DoubleClickRow(form.GridView, GridDriver.RowOf(form.GridView, "ID", qualification))
			Assert.True(ui.WaitFor(Function() Application.OpenForms.OfType(Of frmSale).Any(Function(f) f.Sale.ID = sale)), String.Join(" | ", ui.Messages))
		End Using
	End Sub

	<Fact>
	Public Sub C13_CommissionsOfThisMonthAreListedAndOneWithoutSaleSaysSo()
		' This commission has no sale and is expected today, so it passes the date filter.
		Dim commission = Make(Of SaleCommission)(Sub(c) c.DateExpected = Date.Today)
		Dim sold = Function(expected As Date) Make(Of SaleCommission)(Sub(c)
																		  c.DateExpected = expected
																		  c.Sale = c.Session.GetObjectByKey(Of Sale)(NewSale(UiDriver.Unique("SC")))
																	  End Sub)
		Dim current = sold(Date.Today), old = sold(#2001-03-01#)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmSaleCommissionMonitor)(ui, main.btnSaleCommissionMonitor)
			Assert.Contains(current, Ids(form))
			Assert.DoesNotContain(old, Ids(form))
			' The sale group is turned off so the saleless commission is listed and can be
			' double-clicked.
			form.lcgSale.CustomHeaderButtons(0).Properties.Checked = False
			form.RefreshButton.PerformClick()
			GridDriver.DoubleClickRow(form.GridView, GridDriver.RowOf(form.GridView, "ID", commission))
			Assert.Contains("Sale file could not be found for this commission", ui.Messages)
			' By the sale's own date, both sold commissions are listed, though neither has a vendor service.
			form.filterDate.SetFilterBy(form.filterDate.FilterBy.Last())
			form.RefreshButton.PerformClick()
			Assert.Contains(current, Ids(form))
			Assert.Contains(old, Ids(form))
		End Using
	End Sub

	<Fact>
	Public Sub C14_CommissionsExpectedThisMonthAreListed()
		' Only the DateExpected differs between these two, so the date filter alone decides which
		' one is listed.
		Dim current = Make(Of VendorServiceCommission)(Sub(c) c.DateExpected = Date.Today)
		Dim old = Make(Of VendorServiceCommission)(Sub(c) c.DateExpected = #2001-03-01#)
		Dim held = Make(Of VendorServiceCommission)(Sub(c)
													   c.DateExpected = Date.Today
													   c.IsHeld = True
													   c.IsReceipted = True
												   End Sub)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmVSCMonitor)(ui, main.btnVendorServiceCommissionMonitor)
			Assert.Contains(current, Ids(form))
			Assert.DoesNotContain(old, Ids(form))
			' The Vendor Commission group: a ticked box asks for the flag, a cleared one for its absence.
			form.lcgCommission.CustomHeaderButtons(0).Properties.Checked = True
			form.chkHeld.CheckState = CheckState.Checked
			form.RefreshButton.PerformClick()
			' Where keeps just the two commissions of interest, ignoring rows from other tests.
			' Only the held one must remain.
			Assert.Equal({held}, Ids(form).Where(Function(id) id = held OrElse id = current))
			' Indeterminate drops the held condition. An unchecked Receipted box requires "not
			' receipted", so the held commission, which is receipted, drops out and current
			' remains.
			form.chkHeld.CheckState = CheckState.Indeterminate
			form.chkReceipted.CheckState = CheckState.Unchecked
			form.RefreshButton.PerformClick()
			Assert.Equal({current}, Ids(form).Where(Function(id) id = held OrElse id = current))
		End Using
	End Sub

	<Fact>
	Public Sub C15_RCTIsOfThisFinancialYearAreListed()
		Dim current = Make(Of DealerRCTI)(Sub(r) r.DateIssued = Date.Today)
		Dim old = Make(Of DealerRCTI)(Sub(r) r.DateIssued = #2001-03-01#)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmDealerRCTIMonitor)(ui, main.btnRCTIMonitor)
			' Both RCTIs differ only in DateIssued, so the default date filter decides the result.
			Assert.Contains(current, Ids(form))
			Assert.DoesNotContain(old, Ids(form))
		End Using
	End Sub

	<Fact>
	Public Sub C16_APaymentWithoutSaleSaysSo()
		Dim rcti = Make(Of DealerRCTI)(Sub(r) r.DateIssued = Date.Today)
		Dim payment = Make(Of DealerPayment)(Sub(p)
												 ' The payment is tied to an RCTI but has no sale.
												 p.RCTI = p.Session.GetObjectByKey(Of DealerRCTI)(rcti)
												 p.Description = UiDriver.Unique("Bonus")
											 End Sub)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmDealerPaymentMonitor)(ui, main.btnDealerPayment)
			GridDriver.DoubleClickRow(form.GridView, GridDriver.RowOf(form.GridView, "ID", payment))
			Assert.Contains("No sale file assigned for this payment", ui.Messages)
		End Using
	End Sub

	<Fact>
	Public Sub C17_TodaysPaymentItemsAreListedAndOpenTheirSaleOrSayTheyHaveNone()
		Dim sale = NewSale(UiDriver.Unique("SCP"))
		Dim invoice = Make(Of SupplierCommissionInvoice)(Sub(i) i.ReferenceNumber = UiDriver.Unique("INV"))
		Dim invoiced = Make(Of SupplierCommissionPayment)(Sub(p)
															  p.Invoice = p.Session.GetObjectByKey(Of SupplierCommissionInvoice)(invoice)
															  p.SubmissionDate = Date.Today
															  p.ProvisionDate = Date.Today
														  End Sub)
		' The sale gets a vendor service, and the payment items below are tested against it.
		Make(Of VendorService)(Sub(v) v.Sale = v.Session.GetObjectByKey(Of Sale)(sale))
		Dim old = Make(Of SupplierCommissionPayment)(Sub(p) p.CreatedOn = #2001-03-01#)
		Dim withSale = Make(Of SupplierCommissionPayment)(Sub(p)
															  p.Sale = p.Session.GetObjectByKey(Of Sale)(sale)
															  p.SubmissionDate = Date.Today
															  p.ProvisionDate = Date.Today
														  End Sub)
		Dim without = Make(Of SupplierCommissionPayment)(Sub(p)
															 p.SubmissionDate = Date.Today
															 p.ProvisionDate = Date.Today
														 End Sub)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmVSCInvoiceItemMonitor)(ui, main.btnSupplierCommissionPaymentMonitor)
			' Created in 2001, this item falls outside the default date filter.
			Assert.DoesNotContain(old, Ids(form))
			' The Sale group lists items of sold sales alone until it is turned off.
			Assert.Contains(withSale, Ids(form))
			Assert.DoesNotContain(without, Ids(form))
			form.lcgSale.CustomHeaderButtons(0).Properties.Checked = False
			form.RefreshButton.PerformClick()
			GridDriver.DoubleClickRow(form.GridView, GridDriver.RowOf(form.GridView, "ID", without))
			' Comparing with a one-element array means this message must be the only one collected
			' so far.
			Assert.Equal({"No sale file attached to this item"}, ui.Messages)
			GridDriver.DoubleClickRow(form.GridView, GridDriver.RowOf(form.GridView, "ID", withSale))
			' Waits until the sale's window has finished loading, that is, until its caption is no
			' longer "Sale loading...".
			Assert.True(ui.WaitFor(Function() Application.OpenForms.OfType(Of frmSale).Any(Function(f) f.Sale?.ID = sale AndAlso f.Text <> "Sale loading...")), String.Join(" | ", ui.Messages))
			' Opening the sale must not add a second message.
			Assert.Single(ui.Messages)
			GridDriver.DoubleClickRow(form.GridView, GridDriver.RowOf(form.GridView, "ID", invoiced))
			' An item that has an invoice must open that invoice's window.
			Assert.True(ui.WaitFor(Function() Application.OpenForms.OfType(Of frmSupplierCommissionInvoice).Any(Function(f) f.DetailItem?.ID = invoice)), String.Join(" | ", ui.Messages))
		End Using
	End Sub

	' The RCTI and payment monitors' detail filter, loaded by Enter; the payment items' Sale, Vendor
	' Commission and Vendor Service groups.
	<Fact>
	Public Sub C15_C16_C17_DetailAndGroupFiltersNarrowTheLists()
		Dim reference = UiDriver.Unique("REF")
		' Makes two RCTIs issued today, the first with the unique reference and the second with
		' "other". The payments follow the same order, so listed(0) is the matching record in
		' either monitor.
		Dim rctis = {reference, "other"}.Select(Function(r) Make(Of DealerRCTI)(Sub(x)
																					 x.DateIssued = Date.Today
																					 x.ReferenceNumber = r
																				 End Sub)).ToArray()
		Dim payments = rctis.Select(Function(r) Make(Of DealerPayment)(Sub(p) p.RCTI = p.Session.GetObjectByKey(Of DealerRCTI)(r))).ToArray()
		' Makes two items: the first has a receipted commission with a completed service, and the
		' second has neither.
		Dim items = {True, False}.Select(Function(flag) Make(Of SupplierCommissionPayment)(Sub(p)
																							   p.VendorServiceCommission = New VendorServiceCommission(p.Session) With {.IsReceipted = flag,
																								   .VendorService = New VendorService(p.Session) With {.IsCompleted = flag}}
																						   End Sub)).ToArray()
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			' The CType makes the array's element type BaseMonitor, so both monitors run through
			' the same loop.
			For Each monitor In {Open(Of frmDealerRCTIMonitor)(ui, main.btnRCTIMonitor), CType(Open(Of frmDealerPaymentMonitor)(ui, main.btnDealerPayment), BaseMonitor)}
				Dim rcti = TryCast(monitor, frmDealerRCTIMonitor), payment = TryCast(monitor, frmDealerPaymentMonitor)
				Dim listed = If(rcti IsNot Nothing, rctis, payments)
				Dim detail = If(rcti?.filterDetail, payment?.filterDetail)
				' The criterion names RCTI's own ReferenceNumber in the RCTI monitor and the
				' linked RCTI.ReferenceNumber in the payment monitor.
				detail.FilterCriteria = New DevExpress.Data.Filtering.BinaryOperator(If(rcti IsNot Nothing, "ReferenceNumber", "RCTI.ReferenceNumber"), reference)
				Dim group = If(rcti?.lgFilterDetail, payment?.lgFilterDetail)
				group.CustomHeaderButtons(0).Properties.Checked = True
				' Pressing Enter in the filter control's multi-line text box loads the list.
				PressEnter(GridDriver.AllControls(detail).OfType(Of TextBox)().First(Function(t) t.Multiline))
				Assert.True(ui.WaitFor(Function() Ids(monitor).Contains(listed(0))))
				Assert.DoesNotContain(listed(1), Ids(monitor))
				' Clearing the criterion and refreshing brings the non-matching record back.
				detail.FilterCriteria = Nothing
				monitor.RefreshButton.PerformClick()
				Assert.Contains(listed(1), Ids(monitor))
			Next
			Dim form = Open(Of frmVSCInvoiceItemMonitor)(ui, main.btnSupplierCommissionPaymentMonitor)
			' With the date, sale and service groups off, the Receipted check decides which of the
			' two items is listed.
			form.lcgDate.CustomHeaderButtons(0).Properties.Checked = False
			form.lcgSale.CustomHeaderButtons(0).Properties.Checked = False
			form.lcgService.CustomHeaderButtons(0).Properties.Checked = False
			form.chkReceipted.CheckState = CheckState.Checked
			form.RefreshButton.PerformClick()
			' Intersect keeps only the two items of this test; only the receipted one must remain.
			Assert.Equal({items(0)}, Ids(form).Intersect(items))
			' The commission group goes off and the service group on. An unchecked Completed box
			' keeps only the item whose service is not completed.
			form.lcgCommission.CustomHeaderButtons(0).Properties.Checked = False
			form.lcgService.CustomHeaderButtons(0).Properties.Checked = True
			form.chkServiceCompleted.CheckState = CheckState.Unchecked
			form.RefreshButton.PerformClick()
			Assert.Equal({items(1)}, Ids(form).Intersect(items))
		End Using
	End Sub

	<Fact>
	Public Sub C18_PortalShowsUnassignedThenTheChosenStatuses()
		' One payment of each status; each is listed under the toggle of its status's name.
		Dim mine = [Enum].GetValues(GetType(SupplierCommissionPayment.PaymentStatusEnum)).Cast(Of SupplierCommissionPayment.PaymentStatusEnum).ToDictionary(Function(st) Make(Of SupplierCommissionPayment)(Sub(p) p.Status = st))
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmPaymentPortal)(ui, main.btnPaymentPortal)
			Dim bar = Function(caption As String) form.gridSupplier.Bar.Manager.Items.Cast(Of BarItem).First(Function(i) i.Caption = caption)
			' Reads the ID of every data row in the supplier grid and keeps only this test's
			' payments.
			Dim shown = Function() Enumerable.Range(0, form.gridSupplier.GridView.DataRowCount).Select(Function(h) CInt(form.gridSupplier.GridView.GetRowCellValue(h, "ID"))).Intersect(mine.Keys).ToList()
			Dim previous = "Unassigned"
			' Each caption equals a status name with spaces added, for example "Ready To Release"
			' for ReadyToRelease.
			For Each caption In {"Unassigned", "Assigned", "Withheld", "Internal Queried", "Dealer Queried", "Ready To Release", "Released", "Direct Payment"}
				' From the second caption on, the new status's toggle is clicked, then the
				' previous one's. Unassigned is left as the window opened.
				If caption <> previous Then bar(caption).PerformClick() : bar(previous).PerformClick()
				previous = caption
				bar("Refresh").PerformClick()
				' Exactly one of this test's payments must be listed, with a status named as the
				' caption without spaces.
				Assert.True(ui.WaitFor(Function() shown().Count = 1 AndAlso mine(shown()(0)).ToString() = caption.Replace(" ", "")), caption)
				' Removing each found payment means a status listed twice fails the loop. The
				' final Empty check shows every status was listed once.
				mine.Remove(shown()(0))
			Next
			Assert.Empty(mine)
		End Using
	End Sub

	<Fact>
	Public Sub C19_NotesAreListedAndPivoted()
		Dim client = Make(Of Entity)(Sub(c) c.TradingName = UiDriver.Unique("Noted"))
		Dim note = Make(Of Note)(Sub(n)
									 n.Client = n.Session.GetObjectByKey(Of Entity)(client)
									 n.Notes = "Called about the renewal"
								 End Sub)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmNoteActivity)(ui, main.mnuNoteActivity)
			' The note made today is listed under the default date filter.
			Assert.Contains(note, Ids(form))
			' A custom range of whole days: yesterday alone leaves out today's note, today alone lists it.
			form.cboDateFilter.EditValue = "Custom"
			' Start and end are set to the same day, to test a range of one whole day.
			For Each day In {Date.Today.AddDays(-1), Date.Today}
				form.dteStartDate.EditValue = day
				form.dteEndDate.EditValue = day
				form.RefreshButton.PerformClick()
				' The note must be listed only when the day is today.
				Assert.True(ui.WaitFor(Function() Ids(form).Contains(note) = (day = Date.Today)), day.ToString())
			Next
			form.BarManagerBase.Items.Cast(Of BarItem).First(Function(i) i.Caption = "Note Pivot").PerformClick()
			' Passing Nothing only waits for the report window that the Note Pivot click opened.
			Open(Of frmNoteDynamicReport)(ui, Nothing)
		End Using
	End Sub

	<Fact>
	Public Sub C20_TheSaleMonitorsFiltersAreSavedForTheUser()
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmSaleMonitor)(ui, main.mnuSaleMonitor)
			' Inverts whatever state the header check has, so the test does not depend on a state
			' saved by an earlier run.
			form.lgFilterStatus.CustomHeaderButtons(0).Properties.Checked = Not form.lgFilterStatus.CustomHeaderButtons(0).IsChecked.Value
			Dim wanted = form.lgFilterStatus.CustomHeaderButtons(0).IsChecked.Value
			form.Close()
			' Closing must have saved a UICustomisation titled "Monitor.frmSaleMonitor".
			Assert.NotNull(DataModule.CreateSession().FindObject(Of UICustomisation)(New DevExpress.Data.Filtering.BinaryOperator("Title", "Monitor.frmSaleMonitor")))
			form = Open(Of frmSaleMonitor)(ui, main.mnuSaleMonitor)
			' The reopened monitor must restore the inverted state.
			Assert.Equal(wanted, form.lgFilterStatus.CustomHeaderButtons(0).IsChecked.Value)
			form.Close()
		End Using
	End Sub

End Class
