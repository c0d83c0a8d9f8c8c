Imports DevExpress.Xpo
Imports Belnorex.Communication
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.xUi

' D1-D13, D40, D41: sales and their contracts, from frmMain and the sale form.
<Collection("server")>
Public Class SaleTests
	''' <summary>
	''' xUnit injects the one fixture instance shared by every class in the "server" collection; the
	''' tests here use its Login, ShowMain, Folder and UserId.
	''' </summary>
	Private ReadOnly Server As BmsServerFixture

	Public Sub New(server As BmsServerFixture)
		Me.Server = server
	End Sub

	' Records a sale needs, each named uniquely: an engagement type with two categories, a dealer
	' with two sales people, one of its clients and two statuses.
	Private Class Seed
		''' <summary>
		''' The first 8 hex digits of a fresh GUID. Every title, username and trading name gets this
		''' suffix, so records from earlier runs or other seeds never match the text lookups in
		''' Tick, AnswerInput and UiDriver.Pick.
		''' </summary>
		Public Name As String
		''' <summary>
		''' Only keys are kept, because the unit of work that created the records is disposed. Each
		''' test reloads the objects by key in its own session.
		''' </summary>
		Public TypeId, CategoryId, Category2Id, DealerId, PersonId, Person2Id, ClientId, StatusId, Status2Id As Integer
	End Class

	''' <summary>
	''' Builds a fresh set of records for one test. D3 calls it twice to get a second dealer, sales
	''' person and client, all with distinct names.
	''' </summary>
	Private Function MakeSeed() As Seed
		' Logs in only when there is no current client, so later seeds in the same process reuse
		' the existing login.
		If CurrentBmsClient Is Nothing Then Server.Login()
		' With the "N" format the GUID prints as 32 hex digits and no hyphens. The usernames then
		' become "p" or "q" followed by these 8 characters.
		Dim s As New Seed With {.Name = Guid.NewGuid().ToString("N").Substring(0, 8)}
		Using uow = DataModule.CreateSession()
			Dim type As New SaleEngagementType(uow) With {.Title = "Type " & s.Name}
			Dim cat As New SaleCategory(uow) With {.Title = "Cat " & s.Name}
			Dim cat2 As New SaleCategory(uow) With {.Title = "Cat2 " & s.Name}
			' Both categories belong to the one engagement type, so after its tile is chosen the
			' wizard's category page lists exactly these two.
			type.SaleCategories.Add(cat)
			type.SaleCategories.Add(cat2)
			Dim dealer As New Dealer(uow) With {.TradingName = "Dealer " & s.Name}
			Dim person As New User(uow) With {.Username = "p" & s.Name, .Fullname = "Person " & s.Name, .Dealer = dealer}
			Dim person2 As New User(uow) With {.Username = "q" & s.Name, .Fullname = "Person2 " & s.Name, .Dealer = dealer}
			Dim client As New Entity(uow) With {.TradingName = "Client " & s.Name, .Dealer = dealer}
			' The two statuses differ in Order and IsSold. D2 moves a sale from the first status
			' to the second.
			Dim status As New SaleStatus(uow) With {.Title = "Open " & s.Name, .Order = -2}
			Dim status2 As New SaleStatus(uow) With {.Title = "Sold " & s.Name, .Order = 100, .IsSold = True}
			' The keys are read only after CommitChanges, once the new records are saved.
			uow.CommitChanges()
			s.TypeId = type.ID : s.CategoryId = cat.ID : s.Category2Id = cat2.ID : s.DealerId = dealer.ID : s.PersonId = person.ID
			s.Person2Id = person2.ID : s.ClientId = client.ID : s.StatusId = status.ID : s.Status2Id = status2.ID
		End Using
		Return s
	End Function

	' A sale of the seed's client, category and dealer, saved.
	Private Shared Function MakeSale(s As Seed) As Integer
		Using uow = DataModule.CreateSession()
			Dim sale As New Sale(uow) With {.Client = uow.GetObjectByKey(Of Entity)(s.ClientId), .Category = uow.GetObjectByKey(Of SaleCategory)(s.CategoryId),
				.EngagementType = uow.GetObjectByKey(Of SaleEngagementType)(s.TypeId), .Status = uow.GetObjectByKey(Of SaleStatus)(s.StatusId)}
			' The overload without a percent is used. D13 later expects this assignment to appear
			' with percent 1 on a related sale.
			sale.AssignDealer(uow.GetObjectByKey(Of Dealer)(s.DealerId), uow.GetObjectByKey(Of User)(s.PersonId))
			uow.CommitChanges()
			Return sale.ID
		End Using
	End Function

	' Opens the sale as the Sale Monitor's rows do.
	Private Shared Function OpenSale(ui As UiDriver, id As Integer) As frmSale
		' The form is opened by key through the default form handler. The sale is loaded after the
		' form appears, so the test waits until form.Sale has this ID.
		DefaultFormHandler.Handler.OpenDetailForm(Of Sale)(id, Nothing)
		Dim form = ui.Shown(Of frmSale)()
		Assert.True(ui.WaitFor(Function() form.Sale IsNot Nothing AndAlso form.Sale.ID = id))
		Return form
	End Function

	''' <summary>
	''' First throws when no bar item has the caption, which fails the test instead of silently
	''' skipping the click.
	''' </summary>
	Private Shared Sub ClickBar(manager As DevExpress.XtraBars.BarManager, caption As String)
		manager.Items.Cast(Of DevExpress.XtraBars.BarItem).First(Function(i) i.Caption = caption).PerformClick()
	End Sub

	' Answers the next input box (XtraInputBoxHelper) whose caption is given: types the text into
	' its box or picks the first list entry containing it, then presses OK.
	Private Shared Sub AnswerInput(ui As UiDriver, caption As String, value As String)
		' Constructing the Answerer arms it for the next dialog with this caption. Callers must
		' therefore call AnswerInput before the action that opens the dialog, and several calls in
		' a row answer successive dialogs.
		Dim answer As New Answerer(Function(f) f.Text = caption, Sub(dlg)
																   For Each c As Control In dlg.Controls
																	   If TypeOf c Is ComboBox Then
																		   Dim combo = DirectCast(c, ComboBox)
																		   ' Picks the first entry whose text contains the
																		   ' value. FindIndex returns -1 when none matches,
																		   ' which leaves the combo with no selection.
																		   combo.SelectedIndex = combo.Items.Cast(Of Object).ToList.FindIndex(Function(i) i.ToString.Contains(value))
																	   ElseIf TypeOf c Is TextBox Then
																		   c.Text = value
																	   End If
																   Next
																   ' The dialog is confirmed by its button text, after
																   ' every combo and text box in it has been filled.
																   dlg.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
															   End Sub)
	End Sub

	' Right-clicks the view's row as a user does and clicks the menu item with the caption.
	Private Shared Sub RowMenu(view As DevExpress.XtraGrid.Views.Grid.GridView, row As Integer, caption As String)
		' Remains Nothing until the grid raises PopupMenuShowing during the simulated right-click
		' below.
		Dim menu As DevExpress.Utils.Menu.DXPopupMenu = Nothing
		Dim grab As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventHandler = Sub(o, e)
																					  menu = e.Menu
																					  ' Cancelling keeps the popup from appearing on
																					  ' screen and blocking the test. The captured menu
																					  ' still holds the items the grid built for the row.
																					  e.Allow = False
																				  End Sub
		' The handler is attached only around the single simulated mouse-up and removed straight
		' after, so later right-clicks on the view behave normally.
		AddHandler view.PopupMenuShowing, grab
		' The grid control hosts DataGridView children, and only the visible one belongs to the
		' current view.
		Dim table = view.GridControl.Controls.OfType(Of DataGridView).First(Function(t) t.Visible)
		Dim r = table.GetRowDisplayRectangle(row, False)
		' Calls the protected OnMouseUp with the right button, 5 px in from the row's left edge
		' and at its vertical middle. For example, a row rectangle at Y 40 with height 20 gives Y
		' 50.
		table.GetType.GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(table, {New MouseEventArgs(MouseButtons.Right, 1, r.X + 5, r.Y + r.Height \ 2, 0)})
		RemoveHandler view.PopupMenuShowing, grab
		' The item is clicked directly on the captured menu, which was never displayed.
		menu.Items.Cast(Of DevExpress.Utils.Menu.DXMenuItem).First(Function(i) i.Caption = caption).PerformClick()
	End Sub

	' Double-clicks the first row of a record grid (notes, contracts ... of a detail form).
	Private Shared Sub OpenFirstRow(grid As Control)
		Dim table = grid.Controls.OfType(Of DataGridView).First
		' The current cell is set first, so whatever the double-click handler reads as the current
		' row is row 0.
		table.CurrentCell = table.Rows(0).Cells(0)
		' OnCellDoubleClick is protected, so it is called through reflection with the cell at
		' column 0, row 0.
		table.GetType.GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(table, {New DataGridViewCellEventArgs(0, 0)})
	End Sub

	' The toolbar or menu entry of the form with the caption, as the bars show it.
	Private Shared Function ToolItem(root As Control, caption As String) As ToolStripItem
		' Casts a ToolStripItemCollection to a typed sequence, for use in the queue.
		Dim all = Function(items As ToolStripItemCollection) As IEnumerable(Of ToolStripItem)
					  Return items.Cast(Of ToolStripItem)
				  End Function
		' Searches breadth-first through every ToolStrip that AllControls yields, descending into
		' drop-down children. It returns the first item whose Text equals the caption, or Nothing
		' when none does. D12 polls on that Nothing while captions change.
		For Each strip In AllControls(root).OfType(Of ToolStrip)
			Dim queue As New Queue(Of ToolStripItem)(all(strip.Items))
			Do While queue.Count > 0
				Dim item = queue.Dequeue()
				If item.Text = caption Then Return item
				If TypeOf item Is ToolStripDropDownItem Then
					For Each child In all(DirectCast(item, ToolStripDropDownItem).DropDownItems)
						queue.Enqueue(child)
					Next
				End If
			Loop
		Next
		Return Nothing
	End Function

	' Ticks the entry of the wizard's list that reads as text.
	Private Shared Sub Tick(list As DevExpress.XtraEditors.CheckedListBoxControl, text As String)
		' Items are compared by their ToString text, so the assertion's message lists exactly what
		' the user would read.
		Dim shown = list.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToList()
		Assert.True(shown.Contains(text), $"No '{text}' in: {String.Join(", ", shown)}")
		' The item is ticked by its position among the shown texts.
		list.SetItemChecked(shown.IndexOf(text), True)
	End Sub

	<Fact>
	Public Sub D1_WizardCreatesTheSalesAndOpensThem()
		' Each tuple holds a created sale's ID, its expected category ID and its expected primary
		' sales person ID. They are checked against the database once the UI has closed.
		Dim s As Seed, made As New List(Of Tuple(Of Integer, Integer, Integer))
		' ShowMain returns the main form, and both it and the driver are disposed when the block
		' ends.
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			s = MakeSeed()
			Dim forms As New List(Of Form)
			' Each pass is (category prefix, category ID, person prefix, person ID). The first
			' pass picks the second category and second person, so a wizard that kept the first
			' entries would fail the final checks.
			For Each chosen In {Tuple.Create("Cat2 ", s.Category2Id, "Person2 ", s.Person2Id), Tuple.Create("Cat ", s.CategoryId, "Person ", s.PersonId)}
				main.mnuSaleNew.PerformClick()
				Dim wizard = ui.Shown(Of frmSaleNew)()
				' The engagement tiles are the grandchildren of tcEngagement. Each has a TileItem
				' in its Tag, whose Id is the engagement type's key.
				Dim tile = wizard.tcEngagement.Controls.Cast(Of Control).SelectMany(Function(r) r.Controls.Cast(Of Control)).
					First(Function(b) CType(b.Tag, DevExpress.XtraEditors.TileItem).Id = s.TypeId)
				' Clicking the type's tile must move the wizard straight to the category page.
				DirectCast(tile, Button).PerformClick()
				Assert.Same(wizard.pageSaleCategory, wizard.wizMain.SelectedPage)
				' Only one category stays checked.
				Tick(wizard.lstCategory, If(chosen.Item1 = "Cat ", "Cat2 ", "Cat ") & s.Name)
				Tick(wizard.lstCategory, chosen.Item1 & s.Name)
				Assert.Equal(1, wizard.lstCategory.CheckedItems.Count)
				Assert.Equal(chosen.Item2, CType(wizard.lstCategory.CheckedItems(0), SaleCategory).ID)
				wizard.wizMain.SetNextPage()
				' The dealer page is skipped when there is one dealer only.
				If wizard.wizMain.SelectedPage Is wizard.pageDealer Then
					Tick(wizard.lstDealer, "Dealer " & s.Name)
					wizard.wizMain.SetNextPage()
				End If
				' The sales person list is filled after the page shows. The wait ends only once
				' both users of the seed's dealer are listed.
				Assert.True(ui.WaitFor(Function() wizard.lstSalePerson.DataSource IsNot Nothing AndAlso wizard.lstSalePerson.ItemCount = 2))
				' No sales person yet: neither Next nor Finish.
				Assert.False(wizard.pageSalePerson.AllowNext)
				Tick(wizard.lstSalePerson, chosen.Item3 & s.Name)
				Assert.True(wizard.pageSalePerson.AllowNext)
				wizard.wizMain.SetNextPage()
				Dim search = wizard.BelnorexClientSelect1
				Assert.Same(wizard.pageClient, wizard.wizMain.SelectedPage)
				' Entering the unique name and running the search leaves the seed's client as the
				' only result, at index 0.
				search.Controls.OfType(Of TextBox).First.Text = s.Name
				search.RunSearch()
				' Selecting the client finishes the wizard: it hides, and a sale form opens for
				' the new sale.
				search.Controls.OfType(Of ListBox).First.SelectedIndex = 0
				Assert.Equal(s.ClientId, search.SelectedClientID)
				' The forms opened in earlier passes are handed to Shown, so the second pass waits
				' for a different frmSale than the first.
				Dim form = ui.Shown(Of frmSale)(forms.ToArray())
				forms.Add(form)
				Assert.False(wizard.Visible)
				Assert.Equal(wizard.NewSaleId, form.Sale.ID)
				made.Add(Tuple.Create(form.Sale.ID, chosen.Item2, chosen.Item4))
			Next
			' A client's own wizard ends on the sales person: Enter on an unticked one makes the sale once.
			DefaultFormHandler.Handler.OpenForm(Of frmSaleNew)(True, Nothing, FormHandlerBase.OpenFormType.Normal, s.ClientId)
			Dim preset = ui.Shown(Of frmSaleNew)()
			DirectCast(preset.tcEngagement.Controls.Cast(Of Control).SelectMany(Function(r) r.Controls.Cast(Of Control)).First(Function(b) CType(b.Tag, DevExpress.XtraEditors.TileItem).Id = s.TypeId), Button).PerformClick()
			Tick(preset.lstCategory, "Cat " & s.Name)
			preset.wizMain.SetNextPage()
			Assert.True(ui.WaitFor(Function() preset.lstSalePerson.ItemCount = 2))
			' Person2 is only selected here, not ticked.
			preset.lstSalePerson.SelectedIndex = preset.lstSalePerson.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToList().IndexOf("Person2 " & s.Name)
			' OnKeyDown is protected on Control, so Enter is raised through reflection on the list
			' itself.
			GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(preset.lstSalePerson, {New KeyEventArgs(Keys.Enter)})
			' On failure the message lists every dialog text the driver recorded.
			Assert.True(ui.WaitFor(Function() Application.OpenForms.OfType(Of frmSale).Any(Function(f) f.Sale?.ID = preset.NewSaleId)), String.Join(" | ", ui.Messages))
			' Exactly one dealer assignment shows the Enter key created the sale a single time.
			Assert.Single(preset.NewSale.DealerAssignments)
			made.Add(Tuple.Create(preset.NewSaleId, s.CategoryId, s.Person2Id))
		End Using
		' A fresh session reads what was saved, independent of the objects the closed forms held.
		Using uow = DataModule.CreateSession()
			For Each m In made
				Dim sale = uow.GetObjectByKey(Of Sale)(m.Item1)
				Assert.Equal(s.ClientId, sale.Client.ID)
				Assert.Equal(m.Item2, sale.Category.ID)
				Assert.Equal(s.TypeId, sale.EngagementType.ID)
				Assert.Equal(s.DealerId, sale.Dealer.ID)
				Assert.Equal(m.Item3, sale.PrimaryDealerAssignment.SalePerson.ID)
			Next
		End Using
	End Sub

	<Fact>
	Public Sub D2_EditedSaleIsSavedWithItsNewStatus()
		Dim s = MakeSeed(), id = MakeSale(s)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = OpenSale(ui, id)
			' The unique name in the PON reference ties the saved value to this run.
			form.txtPONReference.EditValue = "PON-" & s.Name
			form.txtSaleComments.EditValue = "Two handsets and a line"
			' The status editor takes the status key rather than the object.
			form.tluStatus.EditValue = s.Status2Id
			ClickBar(form.BarManager, "Save")
			' IsModified is false only after a successful save. Any dialog texts are joined into
			' the failure message.
			Assert.False(form.Sale.IsModified, String.Join(" | ", ui.Messages))
		End Using
		Using uow = DataModule.CreateSession()
			Dim sale = uow.GetObjectByKey(Of Sale)(id)
			Assert.Equal("PON-" & s.Name, sale.PONReference)
			Assert.Equal("Two handsets and a line", sale.Comments)
			Assert.Equal(s.Status2Id, sale.Status.ID)
		End Using
		' Reads the server's log from its data folder, keeps only the lines mentioning "Sale ",
		' and expects a line naming this sale and both status keys.
		Assert.Contains($"Sale {id}: status changed from {s.StatusId} to {s.Status2Id}", String.Join("|", IO.File.ReadAllLines(IO.Path.Combine(Server.Folder, "data", "server.log")).Where(Function(l) l.Contains("Sale "))))
	End Sub

	<Fact>
	Public Sub D3_CategoryPrimaryDealerAndAssignmentsChange()
		' The second seed supplies the dealer and sales person that become primary.
		Dim s = MakeSeed(), other = MakeSeed(), id = MakeSale(s)
		Using uow = DataModule.CreateSession()
			uow.GetObjectByKey(Of Dealer)(s.DealerId).Code = "C" & s.Name
			uow.CommitChanges()
		End Using
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = OpenSale(ui, id)
			' Armed before the click on the category editor's first button, which opens this
			' input.
			AnswerInput(ui, "Select New Category", "Cat2 " & s.Name)
			form.txtCategory.PerformClick(form.txtCategory.Properties.Buttons(0))
			Assert.Equal(s.Category2Id, form.Sale.Category.ID)
			' The dealer and the sales person inputs are armed in the order the change button asks
			' for them.
			AnswerInput(ui, "New Primary dealer", "Dealer " & other.Name)
			AnswerInput(ui, "Sales Person", "Person " & other.Name)
			' "No" keeps the old assignment; the new one alone is primary and the sale's dealer.
			ui.Answer = Function(text) If(text.StartsWith("Do you wish to remove"), DialogResult.No, DialogResult.Yes)
			' The change button is found by its Tag "change" rather than by position.
			form.txtDealer.PerformClick(form.txtDealer.Properties.Buttons.Cast(Of DevExpress.XtraEditors.Controls.EditorButton).First(Function(b) CStr(b.Tag) = "change"))
			Assert.Contains($"Do you wish to remove the Dealer {s.Name} from the sale?", ui.Messages)
			Assert.Equal("Dealer " & other.Name, form.txtDealer.Text)
			' The assignment flyout checks its dealer and sales person.
			form.tgTop.SelectedTabPage = form.lcgSaleDealerAssignment
			' Waiting for the assignment grid to become visible gives its rows a display rectangle
			' for RowMenu.
			ui.WaitFor(Function() form.gcDealerAssignment.Visible)
			RowMenu(form.gvDealerAssignment, 0, "New Assignment")
			' The flyout's Save button sits among the children of pnlAssignment's controls.
			Dim ok = form.pnlAssignment.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.OfType(Of Button)).First(Function(b) b.Text = "Save")
			' Saving with nothing chosen, then with only a dealer, must produce the two validation
			' messages in turn.
			ok.PerformClick()
			Assert.Contains("Please select a dealer", ui.Messages)
			UiDriver.Pick(form.luDealer, "Dealer " & s.Name)
			ok.PerformClick()
			Assert.Contains("Please select a sales person", ui.Messages)
			' Sales person entries read as the person's name followed by the dealer in brackets.
			UiDriver.Pick(form.luSalePerson, $"Person2 {s.Name} (Dealer {s.Name})")
			ok.PerformClick()
			ClickBar(form.BarManager, "Save")
			' A percent edited in the grid alone is asked about on close; No leaves it unsaved.
			GridDriver.TypeInto(form.gvDealerAssignment, 0, "AssignmentPercent", "0.15")
			' Clearing the messages lets the assertion below require the close question to be the
			' only dialog.
			ui.Messages.Clear()
			ui.Answer = Function(text) DialogResult.No
			form.Close()
			Assert.Equal({"Do you wish to save your changes?"}, ui.Messages)
		End Using
		Using uow = DataModule.CreateSession()
			Dim sale = uow.GetObjectByKey(Of Sale)(id)
			' The 0.15 typed in the grid was answered No on close, so no assignment holds it.
			Assert.DoesNotContain(0.15D, sale.DealerAssignments.Select(Function(a) a.AssignmentPercent))
			Assert.Equal(s.Category2Id, sale.Category.ID)
			Assert.Equal(other.DealerId, sale.PrimaryDealerAssignment.Dealer.ID)
			Assert.Equal(other.PersonId, sale.PrimaryDealerAssignment.SalePerson.ID)
			' The old assignment kept ("No") and the one added in the flyout, beside the new primary.
			Assert.Equal({s.PersonId, s.Person2Id}.OrderBy(Function(x) x), sale.DealerAssignments.Where(Function(a) a.Dealer.ID = s.DealerId).Select(Function(a) a.SalePerson.ID).OrderBy(Function(x) x))
			' Three assignments: the original, the one added in the flyout and the new primary.
			Assert.Equal(3, sale.DealerAssignments.Count)
			Assert.Single(sale.DealerAssignments.Where(Function(a) a.IsPrimary))
			Assert.Equal(other.DealerId, sale.Dealer.ID)
		End Using
	End Sub

	<Fact>
	Public Sub D4_MultiplierOverrideIsSetWithAReasonNote()
		Dim s = MakeSeed(), id = MakeSale(s)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = OpenSale(ui, id)
			' Only the question about sending an ENS is answered No; every other question gets
			' Yes.
			ui.Answer = Function(text) If(text = "Do you wish to save and send an ENS?", DialogResult.No, DialogResult.Yes)
			' The two inputs are answered in order, first the multiplier, then the reason.
			AnswerInput(ui, "Set Multiplier Override", "1.5")
			AnswerInput(ui, "Reason for override", "price match")
			' The multiplier override editor's second button starts the override.
			form.txtMultiplierOverride.PerformClick(form.txtMultiplierOverride.Properties.Buttons(1))
			ClickBar(form.BarManager, "Save")
		End Using
		Using uow = DataModule.CreateSession()
			Dim sale = uow.GetObjectByKey(Of Sale)(id)
			Assert.Equal(1.5D, CDec(sale.MultiplierOverride))
			' The note shows the multiplier with two decimals: 1.5 becomes "1.50".
			Assert.Contains(sale.Notes.Cast(Of Note), Function(n) n.InternalOnly AndAlso n.Notes = "Sale Multiplier Override has been set to 1.50, the reason is price match")
		End Using
	End Sub

	<Fact>
	Public Sub D7_RemovedSaleIsArchivedAfterConfirmation()
		Dim s = MakeSeed(), id = MakeSale(s)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = OpenSale(ui, id)
			' The first attempt is answered No, so the form must stay open.
			ui.Answer = Function(text) DialogResult.No
			ClickBar(form.BarManager, "Remove Sale")
			Assert.Contains("Are you sure you wish to remove this sale?", ui.Messages)
			Assert.True(form.Visible)
			ui.Answer = Function(text) DialogResult.Yes
			ClickBar(form.BarManager, "Remove Sale")
			' After Yes the form closes and is disposed.
			Assert.True(ui.WaitFor(Function() form.IsDisposed))
		End Using
		Using uow = DataModule.CreateSession()
			' The sale can still be loaded by key; removing it only marks it as archived.
			Assert.True(uow.GetObjectByKey(Of Sale)(id).IsRecordArchived)
		End Using
	End Sub

	<Fact>
	Public Sub D9_NewProjectTakesTheSaleAsPrimary()
		Dim s = MakeSeed(), id = MakeSale(s)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = OpenSale(ui, id)
			Dim menu = DirectCast(ToolItem(form, "Add to Project"), ToolStripDropDownItem)
			' The drop-down is opened first, as a user would, before its "New Project" entry is
			' clicked.
			menu.ShowDropDown()
			ToolItem(form, "New Project").PerformClick()
			Assert.Contains("New project has been created, this will not appear until the sale has been saved", ui.Messages)
			ClickBar(form.BarManager, "Save")
		End Using
		Using uow = DataModule.CreateSession()
			Dim project = uow.GetObjectByKey(Of Sale)(id).Project
			' The new project is titled with the client's trading name.
			Assert.Equal("Client " & s.Name, project.Title)
			Assert.Equal(id, project.PrimarySale.ID)
		End Using
	End Sub

	<Fact>
	Public Sub D12_WatchAndUnwatchASale()
		Dim s = MakeSeed(), id = MakeSale(s)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = OpenSale(ui, id)
			' The toolbar caption toggles between "Watch Sale" and "Watching", so each step waits
			' for the caption it expects.
			Assert.True(ui.WaitFor(Function() ToolItem(form, "Watch Sale") IsNot Nothing))
			ToolItem(form, "Watch Sale").PerformClick()
			Assert.True(ui.WaitFor(Function() ToolItem(form, "Watching") IsNot Nothing))
			Using uow = DataModule.CreateSession()
				' Checked in a separate session while the form is still open and unsaved, so the
				' watch is stored without pressing Save. IsUserWatching returns a task, and Result
				' waits for it.
				Assert.True(uow.GetObjectByKey(Of Sale)(id).IsUserWatching(Server.UserId).Result)
			End Using
			ToolItem(form, "Watching").PerformClick()
			Assert.True(ui.WaitFor(Function() ToolItem(form, "Watch Sale") IsNot Nothing))
		End Using
		Using uow = DataModule.CreateSession()
			Assert.False(uow.GetObjectByKey(Of Sale)(id).IsUserWatching(Server.UserId).Result)
		End Using
	End Sub

	<Fact>
	Public Sub D13_RelatedSaleWizardAndSupplierPaymentMenu()
		' Two sales for the same seed. The second one, other, is the target of the reallocation
		' below.
		Dim s = MakeSeed(), id = MakeSale(s), other = MakeSale(s)
		Using uow = DataModule.CreateSession()
			uow.GetObjectByKey(Of Sale)(id).SupplierCommissionPayments.Add(New SupplierCommissionPayment(uow) With {.ProductDescription = "Moved " & s.Name})
			uow.GetObjectByKey(Of Sale)(id).SupplierCommissionPayments.Add(New SupplierCommissionPayment(uow) With {.ProductDescription = "Kept " & s.Name})
			uow.CommitChanges()
		End Using
		Using uow = DataModule.CreateSession()
			' A second assignment, for Person2 at 0.5, that the related sale is expected to copy.
			uow.GetObjectByKey(Of Sale)(id).AssignDealer(uow.GetObjectByKey(Of Dealer)(s.DealerId), uow.GetObjectByKey(Of User)(s.Person2Id), 0.5D)
			uow.CommitChanges()
		End Using
		' Both values are set inside the WhenShown callback and checked after the block.
		Dim newId = 0, onSaleType = False
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = OpenSale(ui, id)
			' The wizard of a related sale starts on its last step, the sale type, and finishes there.
			Using wizard As New WhenShown(Of frmSaleNew)(Sub(f)
															 onSaleType = f.wizMain.SelectedPage Is f.pageSaleType
															 AllControls(f).OfType(Of Button).First(Function(b) b.Text = "Create Sale").PerformClick()
															 newId = f.NewSaleId
															 If newId = 0 Then f.Close()
														 End Sub)
				ToolItem(form, "Create New Related Sale").PerformClick()
				wizard.Check()
			End Using
			' A confirmation question comes before the wizard opens.
			Assert.Contains(ui.Messages, Function(m) m.StartsWith("Are you sure you wish to create a related sale?"))
			Assert.True(onSaleType)
			Assert.NotEqual(0, newId)
			form.tabgroupMain.SelectedTabPage = form.tabVendorCommission
			form.TabbedControlGroup2.SelectedTabPage = form.lgSupplierCommissionPayments
			ui.WaitFor(Function() form.gridSupplierPayments.Visible)
			Dim rows = form.gridSupplierPayments.GridView
			Dim moved = rows.GetRow(0)
			' The target sale's key is typed as text into the reallocation input.
			AnswerInput(ui, "Reallocate", CStr(other))
			RowMenu(rows, 0, "Reallocate")
			Assert.Contains(ui.Messages, Function(m) m.StartsWith("Do you wish to allocate to"))
			' After the first payment has moved away, row 0 is the remaining payment, and its
			' status is changed.
			AnswerInput(ui, "Change Payment Status", "Withheld")
			RowMenu(rows, 0, "Change Status")
			ClickBar(form.BarManager, "Save")
			' Only one payment is left on the open sale after saving.
			Assert.Equal(1, form.Sale.SupplierCommissionPayments.Count)
		End Using
		Using uow = DataModule.CreateSession()
			' The seed's payments are found by the name suffix on their description; a missing
			' description counts as empty.
			Dim payments = New XPCollection(Of SupplierCommissionPayment)(uow).Where(Function(p) If(p.ProductDescription, "").EndsWith(s.Name)).ToList
			Assert.Equal(1, payments.Where(Function(p) p.Sale.ID = other).Count)
			Assert.Equal(SupplierCommissionPayment.PaymentStatusEnum.Withheld, payments.Single(Function(p) p.Sale.ID = id).Status)
			Dim made = uow.GetObjectByKey(Of Sale)(newId)
			Assert.Equal(s.ClientId, made.Client.ID)
			Assert.Equal(s.DealerId, made.Dealer.ID)
			Assert.Equal(s.PersonId, made.PrimaryDealerAssignment.SalePerson.ID)
			' The related sale copies both assignments with their percents, 1 for the original
			' sales person and 0.5 for Person2.
			Assert.Equal({(s.PersonId, 1D), (s.Person2Id, 0.5D)}, made.DealerAssignments.OrderBy(Function(a) a.SalePerson.ID).Select(Function(a) (a.SalePerson.ID, a.AssignmentPercent)))
		End Using
	End Sub

	<Fact>
	Public Sub D40_MobileContractOpensFromTheSaleAndIsSaved()
		Dim s = MakeSeed(), id = MakeSale(s)
		Using uow = DataModule.CreateSession()
			' The contract starts with a phone, which the form later removes.
			uow.GetObjectByKey(Of Sale)(id).MobileContracts.Add(New MobileContract(uow) With {.MobileNumber = "0400000001", .Phone = New Part(uow) With {.Description = "Phone " & s.Name}})
			uow.CommitChanges()
		End Using
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim sale = OpenSale(ui, id)
			' Double-clicking the first row of the mobile grid opens the contract's own form.
			OpenFirstRow(sale.gridMobile)
			Dim form = ui.Shown(Of frmSaleMobileContract)()
			form.txtMobileNumber.EditValue = "0400000002"
			form.txtComment.EditValue = "New handset"
			' Answering No leaves the phone in place; the Yes that follows removes it.
			ui.Answer = Function(text) DialogResult.No
			form.txtPhone.PerformClick(form.txtPhone.Properties.Buttons(0))
			Assert.Contains("Are you sure you wish to remove this phone from the Mobile Contract?", ui.Messages)
			Assert.NotNull(form.MobileContract.Phone)
			ui.Answer = Function(text) DialogResult.Yes
			form.txtPhone.PerformClick(form.txtPhone.Properties.Buttons(0))
			ClickBar(form.BarManager, "Save")
		End Using
		Using uow = DataModule.CreateSession()
			Dim contract = uow.GetObjectByKey(Of Sale)(id).MobileContracts.Single
			Assert.Equal("0400000002", contract.MobileNumber)
			Assert.Equal("New handset", contract.Comments)
			Assert.Null(contract.Phone)
		End Using
	End Sub

	<Fact>
	Public Sub D41_CallPlanOpensFromTheSaleAndIsSaved()
		Dim s = MakeSeed(), id = MakeSale(s), planId As Integer
		Using uow = DataModule.CreateSession()
			' The plan is linked to both the sale and the client, so it shows in the sale's grid
			' and its client button has a target.
			Dim plan As New CallPlan(uow) With {.Sale = uow.GetObjectByKey(Of Sale)(id), .Client = uow.GetObjectByKey(Of Entity)(s.ClientId), .OrderNumber = "ORD-" & s.Name}
			uow.CommitChanges()
			planId = plan.ID
		End Using
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim sale = OpenSale(ui, id)
			' The call plan grid must show exactly the one plan created above.
			Assert.Equal(1, sale.gridCallplan.Controls.OfType(Of DataGridView).First.Rows.Count)
			OpenFirstRow(sale.gridCallplan)
			Dim form = ui.Shown(Of xWinClient.frmCallplan)()
			Assert.Equal(planId, form.Callplan.ID)
			form.txtNotes.EditValue = "Renewed for 24 months"
			ClickBar(form.BarManager, "Save")
			' The plan's client button must open the client form for the seed's client.
			form.txtClient.PerformClick(form.txtClient.Properties.Buttons(0))
			Assert.Equal(s.ClientId, ui.Shown(Of xWinClient.frmClient)().Client.ID)
		End Using
		Using uow = DataModule.CreateSession()
			Assert.Equal("Renewed for 24 months", uow.GetObjectByKey(Of CallPlan)(planId).Notes)
		End Using
	End Sub
	<Fact>
	Public Sub D5_ReportingAssignmentsTakeTheRestAndMultipliersUpdateAll()
		Dim s = MakeSeed(), id = MakeSale(s)
		Using uow = DataModule.CreateSession()
			Dim sale = uow.GetObjectByKey(Of Sale)(id)
			' Two vendor commissions, both starting with multiplier 1, for the bulk update below.
			For i = 1 To 2
				sale.VendorCommissions.Add(New VendorServiceCommission(uow) With {.Comment = "C" & i, .VendorCommissionMultiplier = 1D})
			Next
			uow.CommitChanges()
		End Using
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = OpenSale(ui, id)
			form.tabgroupMain.SelectedTabPage = form.tabVendorCommission
			form.TabbedControlGroup2.SelectedTabPage = form.LayoutControlGroup9
			' The first new assignment gets 0.6 and the seed's sales person typed into its row.
			ToolItem(form.gridReportingAssignment, "New Assignment").PerformClick()
			Assert.True(ui.WaitFor(Function() form.gridReportingAssignment.GridView.DataRowCount = 1))
			GridDriver.TypeInto(form.gridReportingAssignment.GridView, 0, "Percent", "0.6")
			GridDriver.TypeInto(form.gridReportingAssignment.GridView, 0, "AssignedTo!Key", $"Person {s.Name} (Dealer {s.Name})")
			' A second assignment is added after the first. The assertions expect it to take the
			' remaining 1 - 0.6 = 0.4.
			ToolItem(form.gridReportingAssignment, "New Assignment").PerformClick()
			form.TabbedControlGroup2.SelectedTabPage = form.LayoutControlGroup17
			ui.WaitFor(Function() form.gridVendorCommission.Visible)
			' Armed before the menu click. With no rows selected the form first asks whether to
			' select all of them.
			AnswerInput(ui, "Update Vendor Multiplier", "1.25")
			RowMenu(form.gridVendorCommission.GridView, 0, "Update All Selected Vendor Multipliers")
			Assert.Contains("Nothing is selected, did you want to select all?", ui.Messages)
			ClickBar(form.BarManager, "Save")
		End Using
		Using uow = DataModule.CreateSession()
			Dim sale = uow.GetObjectByKey(Of Sale)(id)
			Assert.Equal({0.4D, 0.6D}, sale.ReportingAssignments.Select(Function(r) r.Percent).OrderBy(Function(p) p).ToArray)
			Assert.Equal(s.PersonId, sale.ReportingAssignments.Single(Function(r) r.Percent = 0.6D).AssignedTo?.ID)
			' Every commission of the sale ends up with the 1.25 typed in.
			Assert.All(sale.VendorCommissions.Cast(Of VendorServiceCommission), Sub(c) Assert.Equal(1.25D, c.VendorCommissionMultiplier))
		End Using
	End Sub

	<Fact>
	Public Sub D10_PritetroOrderIsLinkedAndItsFiguresCopied()
		Dim s = MakeSeed(), id = MakeSale(s), bare As Integer
		Dim key = "PRI-" & s.Name
		' Writes pritetro.xml into the server's data folder. The Tool's Key equals the quote
		' tool's FolderLocation, and its Order for site 4711 carries TotalRetainedEarningsProposed
		' as 1234.5.
		Call New XElement("Pritetro", New XElement("Tool", New XAttribute("Key", key), New XElement("Order", New XAttribute("Site", "4711"),
			New XElement("Field", New XAttribute("Name", "TotalRetainedEarningsProposed"), "1234.5")))).Save(IO.Path.Combine(Server.Folder, "data", "pritetro.xml"))
		Using uow = DataModule.CreateSession()
			uow.GetObjectByKey(Of SaleCategory)(s.CategoryId).IsTBS = True
			Dim tool As New QuoteTool(uow) With {.Title = "Pritetro " & s.Name, .ToolType = QuoteTool.ToolTypeEnum.Database, .FolderLocation = key}
			' A second sale, created without AssignDealer, so it has no dealer.
			Dim sale As New Sale(uow) With {.Client = uow.GetObjectByKey(Of Entity)(s.ClientId), .Category = uow.GetObjectByKey(Of SaleCategory)(s.CategoryId),
				.EngagementType = uow.GetObjectByKey(Of SaleEngagementType)(s.TypeId), .Status = uow.GetObjectByKey(Of SaleStatus)(s.StatusId)}
			uow.CommitChanges()
			bare = sale.ID
		End Using
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim noDealer = OpenSale(ui, bare)
			ToolItem(noDealer, "Link PRITETRO Order").PerformClick()
			Assert.Contains("There is no dealer assigned to this sale, please assign a dealer before linking the PRITETRO", ui.Messages)
			' The sale without a dealer is closed before the linked sale is opened.
			noDealer.Close()
			Dim form = OpenSale(ui, id)
			Using find As New WhenShown(Of frmPRITETROFind)(Sub(f)
																' The text boxes are addressed by their order in
																' Controls: the second takes the site, the first the
																' tool's title.
																Dim boxes = f.Controls.OfType(Of TextBox).ToList
																boxes(1).Text = "4711"
																boxes(0).Text = "Pritetro " & s.Name
																f.Controls.OfType(Of Button).First(Function(b) b.Text = "Link").PerformClick()
															End Sub)
				ToolItem(form, "Link PRITETRO Order").PerformClick()
				find.Check()
			End Using
			' The figure is copied into the open sale before it is saved.
			Assert.Equal(1234.5D, form.Sale.TotalRetainedEarningsProposed)
			ClickBar(form.BarManager, "Save")
		End Using
		Using uow = DataModule.CreateSession()
			Dim sale = uow.GetObjectByKey(Of Sale)(id)
			' The site is stored as a number, read from the "4711" typed in.
			Assert.Equal(4711, sale.PRITETROSite)
			Assert.Equal("Pritetro " & s.Name, sale.PRITETROClientLink.ToolName)
			Assert.Equal(1234.5D, sale.TotalRetainedEarningsProposed)
		End Using
	End Sub

	<Fact>
	Public Sub D11_QuoteToolsAreFiledByTypeAndRun()
		Dim s = MakeSeed(), id = MakeSale(s), fileId As Integer
		Dim content = Text.Encoding.UTF8.GetBytes("quote " & s.Name)
		Using uow = DataModule.CreateSession()
			' A Direct tool whose file is uploaded below; FileSize is the byte length of the
			' content.
			Dim sheet As New QuoteTool(uow) With {.Title = "Sheet " & s.Name, .IsGlobal = True, .ToolType = QuoteTool.ToolTypeEnum.Direct, .FileName = "quote.xlsx", .FileSize = content.Length}
			' An Application tool whose executable path does not exist, which triggers the
			' not-installed message.
			Dim app As New QuoteTool(uow) With {.Title = "App " & s.Name, .IsGlobal = True, .ToolType = QuoteTool.ToolTypeEnum.Application, .FolderLocation = "/nonexistent/" & s.Name & ".exe"}
			uow.CommitChanges()
			fileId = sheet.ID
		End Using
		' The content is uploaded under the sheet tool's key and file name, which is the file that
		' running the tool downloads.
		CurrentBmsClient.Upload(New IO.MemoryStream(content), New ToolFileInfo(fileId, "quote.xlsx"))
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = OpenSale(ui, id)
			DirectCast(ToolItem(form, "Quote Tools"), ToolStripDropDownItem).ShowDropDown()
			Assert.Contains("Sheet " & s.Name, DirectCast(ToolItem(form, "Direct Quote Tools"), ToolStripDropDownItem).DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
			ToolItem(form, "App " & s.Name).PerformClick()
			Assert.Contains("Application is not installed on your computer, please contact your Account Manager to have the application installed", ui.Messages)
			ToolItem(form, "Sheet " & s.Name).PerformClick()
			' Running the Direct tool must place the uploaded bytes at the tool file's local path;
			' the test waits until the file exists with the same content.
			Dim local = New ToolFileInfo(fileId, "quote.xlsx").GetLocalFilePath()
			Assert.True(ui.WaitFor(Function() IO.File.Exists(local) AndAlso IO.File.ReadAllBytes(local).SequenceEqual(content)))
		End Using
	End Sub
End Class
