Imports System.Reflection
Imports Belnorex.Communication
Imports DevExpress.Data.Filtering
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports DevExpress.Xpo
Imports DevExpress.XtraBars.Docking2010.Views.Widget

' H1-H6: the Partner Hub and its widgets, opened from frmMain's Hub item.
<Collection("server")>
Public Class PartnerHubTests
	''' <summary>
	''' xUnit gives every test class in the "server" collection the same fixture instance and runs
	''' that collection's tests one at a time, so data one test leaves in the database is there for
	''' the next.
	''' </summary>
	Private ReadOnly Server As BmsServerFixture

	Public Sub New(server As BmsServerFixture)
		Me.Server = server
	End Sub

	' Hub ▸ Partner Hub, as the user clicks it.
	Private Shared Function OpenHub(ui As UiDriver, main As frmMain) As frmUserPortal
		' The click does not return the hub, so the wait polls Program.OpenForms until a
		' frmUserPortal exists with its window handle created. The lambda assigns the captured
		' variable as it polls, so the form found on the passing poll is the one returned.
		main.btnPartnerHub.PerformClick()
		Dim hub As frmUserPortal = Nothing
		Assert.True(ui.WaitFor(Function()
								   hub = Program.OpenForms.OfType(Of frmUserPortal)().FirstOrDefault()
								   Return hub IsNot Nothing AndAlso hub.IsHandleCreated
							   End Function))
		' The condition never holds, so this call runs out its full timeout of 1 as a pause before
		' the hub is used, and its result is not asserted.
		ui.WaitFor(Function() False, 1)
		Return hub
	End Function

	Friend Shared Sub Click(control As Control)
		' Label has no PerformClick, so the protected Control.OnClick is invoked through
		' reflection. It raises the control's Click handlers as a mouse click would, for any
		' control type.
		GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {EventArgs.Empty})
	End Sub

	' Clicks the widget's entry in the hub's accordion and waits for its loaded widget.
	Private Shared Function AddWidget(Of T As UserPortalBaseWidget)(ui As UiDriver, hub As frmUserPortal, caption As String) As T
		' First throws if the accordion holds no Label whose text is exactly this caption.
		Click(hub.AccordionControl1.Controls.OfType(Of Label)().First(Function(l) l.Text = caption))
		Dim w As T = Nothing
		Assert.True(ui.WaitFor(Function()
								   ' Any document already on the board whose control is of type T
								   ' satisfies the wait, so asking for a widget that is already
								   ' present returns the existing one at once. WidgetDocument
								   ' being set marks it as loaded, and the caption is the failure
								   ' message.
								   w = hub.viewUser.Documents.Select(Function(d) TryCast(d.Control, T)).FirstOrDefault(Function(c) c IsNot Nothing)
								   Return w IsNot Nothing AndAlso w.WidgetDocument IsNot Nothing
							   End Function), caption)
		Return w
	End Function

	' The rows a widget's grid shows (an XPView once loaded).
	Private Shared Function Rows(ui As UiDriver, grid As BelnorexGrid) As List(Of ViewRecord)
		' Only once the widget has queried is the grid's source an XPView; any other source would
		' make the DirectCast below throw, hence the wait. The pause after it gives pending UI
		' work a moment before the view is enumerated.
		Assert.True(ui.WaitFor(Function() TypeOf grid.GridControl.DataSource Is XPView))
		ui.WaitFor(Function() False, 1)
		Return DirectCast(grid.GridControl.DataSource, XPView).Cast(Of ViewRecord).ToList()
	End Function

	Private Shared Function GridView(grid As Control) As DataGridView
		' Depth-first search: returns the control itself if it is a DataGridView, otherwise the
		' first match among its children in order, or Nothing when the tree holds none.
		Return If(TryCast(grid, DataGridView), grid.Controls.Cast(Of Control).Select(Function(c) GridView(c)).FirstOrDefault(Function(g) g IsNot Nothing))
	End Function

	' A user's double-click (or right click) on a row of the grid.
	Private Shared Sub MouseOnRow(grid As Control, row As Integer, method As String, button As MouseButtons)
		Dim dgv = GridView(grid)
		' The cell in the first visible column becomes current, which selects the row; a hidden
		' column would have no display rectangle to aim at.
		dgv.CurrentCell = dgv.Rows(row).Cells(dgv.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index)
		Dim r = dgv.GetCellDisplayRectangle(dgv.CurrentCell.ColumnIndex, row, False)
		' The arguments carry a click count of 2 for "OnMouseDoubleClick" and 1 for anything else,
		' such as "OnMouseUp" for the right click. The point is 2 pixels inside the cell's
		' top-left corner, so hit-testing lands in that cell and row.
		GetType(DataGridView).GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(dgv, {New MouseEventArgs(button, If(method = "OnMouseDoubleClick", 2, 1), r.X + 2, r.Y + 2, 0)})
	End Sub

	<Fact>
	Public Sub H1_WidgetsAreAddedOnceAndTheBoardIsKeptForTheNextOpening()
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim hub = OpenHub(ui, main)
			' Element tags hold widget type full names, so each offered widget is checked by its
			' type's FullName.
			Dim offered = hub.elementWidget.Elements.Select(Function(el) CStr(el.Tag)).ToList()
			For Each t In {GetType(UserPortalSaleStatsWidget), GetType(UserPortalTasksAssignedWidget), GetType(UserPortalPaymentUnallocatedWidget), GetType(UserPortalPaymentHeldWidget)}
				Assert.Contains(t.FullName, offered)
			Next
			' Sales Watched is asked for twice. AddWidget accepts a document that is already
			' there, so only the count of 3 below proves no duplicate was added.
			AddWidget(Of UserPortalSalesWatchedWidget)(ui, hub, "Sales Watched")
			AddWidget(Of UserPortalPaymentHeldWidget)(ui, hub, "Dealer Payments Held")
			AddWidget(Of UserPortalTasksAssignedWidget)(ui, hub, "Tasks Assigned")
			AddWidget(Of UserPortalSalesWatchedWidget)(ui, hub, "Sales Watched")
			Dim board = hub.viewUser.Documents.Select(Function(d) d.ControlTypeName).ToList()
			Assert.Equal(3, board.Count)
			hub.Close()
			Assert.True(ui.WaitFor(Function() hub.IsDisposed))
			Using session = DataModule.CreateSession()
				' Single requires exactly one PartnerHub customisation row for this user. Closing
				' the hub wrote the board into its Data, which names each widget's full type.
				Dim saved = New XPCollection(Of UICustomisation)(session, CriteriaOperator.Parse("Title = 'PartnerHub' And User.ID = ?", Server.UserId)).Single()
				Assert.Contains(GetType(UserPortalTasksAssignedWidget).FullName, saved.Data)
			End Using
			hub = OpenHub(ui, main)
			' The comparison is ordered, so reopening must restore the same three widgets in the
			' same order.
			Assert.True(ui.WaitFor(Function() hub.viewUser.Documents.Count = 3))
			Assert.Equal(board, hub.viewUser.Documents.Select(Function(d) d.ControlTypeName).ToList())
			hub.Close()
			ui.WaitFor(Function() hub.IsDisposed)
		End Using
	End Sub

	<Fact>
	Public Sub H1_AnAnnouncementOpensInTheHubsViewerAndIsMarkedRead()
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim title = "H1 news " & Guid.NewGuid().ToString("N")
			Dim id As Integer
			Using uow = DataModule.CreateSession()
				' The test selects index 0 and expects this title, so it relies on this
				' announcement being listed first. The Guid in the title tells it apart from
				' announcements left by other tests, and Content is a minimal RTF body.
				Dim news As New Announcement(uow) With {.Title = title, .AnnouncedOn = Date.Now.AddYears(1), .Content = "{\rtf1 Hello}"}
				uow.CommitChanges()
				id = news.ID
			End Using
			Dim hub = OpenHub(ui, main)
			Dim w = AddWidget(Of UserPortalAnnouncementWidget)(ui, hub, "Announcements")
			Dim list = w.Controls.OfType(Of ListBox)().Single()
			Assert.True(ui.WaitFor(Function() list.Items.Count > 0))
			list.SelectedIndex = 0
			' ListBox has no public way to raise DoubleClick, so its protected OnDoubleClick is
			' invoked as in Click above.
			GetType(Control).GetMethod("OnDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(list, {EventArgs.Empty})
			Dim viewer As UserPortalAnnouncementDetailedWidget = Nothing
			' Polls until a detailed viewer in the hub shows this title, which proves the
			' double-click opened the selected announcement.
			Assert.True(ui.WaitFor(Function()
									   viewer = LoginTests.Find(Of UserPortalAnnouncementDetailedWidget)(hub)
									   Return viewer IsNot Nothing AndAlso viewer.lblTitle.Text = title
								   End Function))
			' Opening the viewer maximises the widget's document on the board.
			Assert.True(w.WidgetDocument.IsMaximized)
			Using session = DataModule.CreateSession()
				' Exactly one read mark exists for this announcement and user, so opening the
				' announcement records the read once.
				Assert.Equal(1, New XPCollection(Of AnnouncementRead)(session, CriteriaOperator.Parse("AnnouncementId = ? And UserId = ?", id, Server.UserId)).Count)
			End Using
		End Using
	End Sub

	Private Shared Function Ids(rows As List(Of ViewRecord)) As List(Of Integer)
		' Each ViewRecord is indexed by the sale ID field, which gives the IDs in grid order;
		' MouseOnRow uses that order for row indexes.
		Return rows.Select(Function(r) CInt(r(Sale.Fields.ID))).ToList()
	End Function

	<Fact>
	Public Sub H2_MyOpenSalesAreListedAndOpenOnDoubleClick()
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim mine, closed, others As Sale
			Using uow = DataModule.CreateSession()
				Dim user = uow.GetObjectByKey(Of User)(Server.UserId)
				Dim open As New SaleStatus(uow) With {.Title = "H2 open"}
				Dim shut As New SaleStatus(uow) With {.Title = "H2 closed", .IsClosed = True}
				Dim client As New Entity(uow) With {.TradingName = "H2 client " & Guid.NewGuid().ToString("N")}
				' The three sales cover the filter. Mine is open with the user as project manager;
				' closed names the user only as technical manager and has a closed status; others
				' is open with no manager. Only mine may be listed.
				mine = New Sale(uow) With {.Client = client, .Status = open, .ProjectManager = user}
				closed = New Sale(uow) With {.Client = client, .Status = shut, .TechnicalManager = user}
				others = New Sale(uow) With {.Client = client, .Status = open}
				uow.CommitChanges()
			End Using
			Dim w = AddWidget(Of UserPortalSaleWidget)(ui, OpenHub(ui, main), "Sales Assigned")
			Dim listed = Ids(Rows(ui, w.gridSalesAssigned))
			Assert.Contains(mine.ID, listed)
			Assert.DoesNotContain(closed.ID, listed)
			Assert.DoesNotContain(others.ID, listed)
			' listed keeps grid order, so the ID's index is also the DataGridView row to
			' double-click.
			MouseOnRow(w.gridSalesAssigned, listed.IndexOf(mine.ID), "OnMouseDoubleClick", MouseButtons.Left)
			' The sale form is matched by its ID, and the messages shown become the failure text.
			Assert.True(ui.WaitFor(Function() Program.OpenForms.OfType(Of frmSale)().Any(Function(f) CInt(f.ID) = mine.ID)), String.Join(" | ", ui.Messages))
		End Using
	End Sub

	<Fact>
	Public Sub H3_AWatchedSaleIsListedUntilItsWatchIsRemoved()
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim watched As Sale
			Using uow = DataModule.CreateSession()
				' The sale, its client, the client's dealer and the status are committed in one
				' unit of work, so the form below opens a saved record by ID.
				watched = New Sale(uow) With {.Client = New Entity(uow) With {.TradingName = "H3 client " & Guid.NewGuid().ToString("N"), .Dealer = New Dealer(uow) With {.TradingName = "H3 dealer"}}, .Status = New SaleStatus(uow) With {.Title = "H3"}}
				uow.CommitChanges()
			End Using
			' The sale form's Watch Sale button.
			xUi.DefaultFormHandler.Handler.OpenDetailForm(Of Sale)(watched.ID, Nothing)
			Dim form = ui.Shown(Of frmSale)()
			Dim watch As DevExpress.XtraBars.BarItem = Nothing
			Assert.True(ui.WaitFor(Function()
									   ' The toolbar is filled as the form loads, so the wait
									   ' polls until an item captioned "Watch Sale" exists.
									   watch = form.BarManager.Items.Cast(Of DevExpress.XtraBars.BarItem).FirstOrDefault(Function(i) i.Caption = "Watch Sale")
									   Return watch IsNot Nothing
								   End Function), String.Join(" | ", ui.Messages))
			watch.PerformClick()
			' The caption changing to "Watching" is the sign that the watch was stored.
			Assert.True(ui.WaitFor(Function() watch.Caption = "Watching"))
			Dim w = AddWidget(Of UserPortalSalesWatchedWidget)(ui, OpenHub(ui, main), "Sales Watched")
			Dim listed = Ids(Rows(ui, w.gridSalesAssigned))
			Assert.Contains(watched.ID, listed)
			Dim menu As DevExpress.Utils.Menu.DXPopupMenu = Nothing
			' The handler copies the popup menu out of PopupMenuShowing so that its items can be
			' clicked after the right click below.
			AddHandler w.gridSalesAssigned.GridView.PopupMenuShowing, Sub(s, e) menu = e.Menu
			MouseOnRow(w.gridSalesAssigned, listed.IndexOf(watched.ID), "OnMouseUp", MouseButtons.Right)
			menu.Items.Cast(Of DevExpress.Utils.Menu.DXMenuItem).Single(Function(i) i.Caption = "Remove Watch").PerformClick()
			' Rows is re-read on every poll, so the wait ends only when a reloaded view no longer
			' holds the sale.
			Assert.True(ui.WaitFor(Function() Not Ids(Rows(ui, w.gridSalesAssigned)).Contains(watched.ID)))
			Using session = DataModule.CreateSession()
				' No UserActivity row may remain for the sale, so removing the watch deletes the
				' record rather than just hiding the row.
				Assert.Equal(0, New XPCollection(Of UserActivity)(session, CriteriaOperator.Parse("Sale.ID = ?", watched.ID)).Count)
			End Using
		End Using
	End Sub

	<Fact>
	Public Sub H4_AUserAddedFromTheHubIsSavedOnlyWhenValid()
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim hub = OpenHub(ui, main)
			Dim w = AddWidget(Of UserPortalUserWidget)(ui, hub, "Users")
			' Both labels show "-" until the counts load; after that the login count must be at
			' least 1.
			Assert.True(ui.WaitFor(Function() w.lblUserCount.Text <> "-" AndAlso w.lblLogins.Text <> "-"))
			Assert.True(CInt(w.lblLogins.Text) >= 1)
			Click(w.btnView)
			Dim list As UserPortalUserDetailedWidget = Nothing
			Assert.True(ui.WaitFor(Function()
									   list = LoginTests.Find(Of UserPortalUserDetailedWidget)(hub)
									   Return list IsNot Nothing AndAlso list.gridUsers.GridControl.DataSource IsNot Nothing
								   End Function))
			Dim add = list.gridUsers.Bar.ItemLinks.Cast(Of DevExpress.XtraBars.BarItemLink).Select(Function(l) l.Item).Single(Function(i) i.Caption = "Add User")
			add.PerformClick()
			' Add User opens the flyout before returning, so it is checked without waiting.
			Assert.True(list.FlyoutPanel1.IsPopupOpen)
			Dim save = list.FlyoutPanel1.Controls.OfType(Of FlowLayoutPanel).Single().Controls.OfType(Of Button).Single(Function(b) b.Text = "Save")
			save.PerformClick()
			' Saving with empty fields keeps the flyout open and shows this validation message.
			Assert.True(ui.WaitFor(Function() ui.Messages.Any(Function(m) m.StartsWith("The user is not valid, please check your data before saving"))))
			' Eight hex characters from a Guid keep the username unique across runs.
			Dim name = "hub" & Guid.NewGuid().ToString("N").Substring(0, 8)
			list.txtUsername.EditValue = name
			list.txtFullname.EditValue = "Hub User"
			save.PerformClick()
			' The flyout closing signals a successful save, which the database read below
			' confirms.
			Assert.True(ui.WaitFor(Function() Not list.FlyoutPanel1.IsPopupOpen))
			Using session = DataModule.CreateSession()
				Assert.Equal("Hub User", session.FindObject(Of User)(CriteriaOperator.Parse("Username = ?", name)).Fullname)
			End Using
		End Using
	End Sub

	<Fact>
	Public Sub H5_MyDealersBandsShowOnTheTileAndItsRateCard()
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Using uow = DataModule.CreateSession()
				Dim dealer As New Dealer(uow) With {.TradingName = "H5 dealer " & Guid.NewGuid().ToString("N")}
				' The category and the template are both in the ComplexData group, so the tile's
				' ComplexData label shows this template's title. A group with no template, such as
				' Mobiles, shows "-".
				Dim category As New DealerBandCategory(uow) With {.Title = "H5 data", .Group = DealerBandCategoryGroupEnum.ComplexData}
				Dim template As New DealerBandTemplate(uow) With {.Title = "H5 Gold", .Group = DealerBandCategoryGroupEnum.ComplexData}
				template.Assignments.Add(New DealerBandAssignment(uow) With {.BandCategory = category, .Band = New DealerBand(uow) With {.Title = "H5 band"}, .Multiplier = 1.25D, .Comment = "H5"})
				' The assignment takes effect from yesterday so that it applies today, and
				' UpdateMultipliers runs with it already in place before the commit.
				Dim assigned As New DealerBandTemplateAssignment(uow) With {.Dealer = dealer, .Template = template, .EffectiveFrom = Date.Today.AddDays(-1)}
				dealer.UpdateMultipliers()
				' Linking the dealer to the test user makes the widget show these bands. The
				' Finally block unlinks it so that later tests in the shared collection see the
				' user without a dealer.
				uow.GetObjectByKey(Of User)(Server.UserId).Dealer = dealer
				uow.CommitChanges()
			End Using
			Try
				Dim hub = OpenHub(ui, main)
				Dim w = AddWidget(Of UserPortalDealerRateWidget)(ui, hub, "Dealer Assigned Bands")
				Assert.True(ui.WaitFor(Function() w.lblComplexData.Text = "H5 Gold"))
				Assert.Equal("-", w.lblMobiles.Text)
				Click(w.btnView)
				Dim card As UserPortalDealerRateDetailedWidget = Nothing
				Assert.True(ui.WaitFor(Function()
										   card = LoginTests.Find(Of UserPortalDealerRateDetailedWidget)(hub)
										   ' The rate card's grid is bound to a List of
										   ' DealerBandTemplateAssignmentInfo only once loaded;
										   ' waiting for that type keeps the DirectCast below from
										   ' throwing.
										   Return card IsNot Nothing AndAlso TypeOf card.gridBand.GridControl.DataSource Is List(Of DealerBandTemplateAssignmentInfo)
									   End Function))
				Dim row = DirectCast(card.gridBand.GridControl.DataSource, List(Of DealerBandTemplateAssignmentInfo)).Single()
				Assert.Equal("H5 Gold", row.Template.Title)
				' Values.Single requires the template to hold exactly the one assignment made
				' above, with its multiplier of 1.25.
				Assert.Equal(1.25D, row.Template.Assignments.Values.Single().Multiplier)
				' The rate card's detail rows show the category and band by name.
				Dim detail = AllControls(card.gridBand.GridControl).OfType(Of DataGridView).Last()
				Assert.True(ui.WaitFor(Function() detail.RowCount > 0))
				Dim texts = detail.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.FormattedValue)).ToList()
				Assert.Contains("H5 data", texts)
				Assert.Contains("H5 band", texts)
			Finally
				Using uow = DataModule.CreateSession()
					uow.GetObjectByKey(Of User)(Server.UserId).Dealer = Nothing
					uow.CommitChanges()
				End Using
			End Try
		End Using
	End Sub

	<Fact>
	Public Sub H6_OnlyHeldDealerPaymentsAreListed()
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			' The mark makes both descriptions unique to this run, so rows left by other runs
			' cannot match either assertion.
			Dim mark = Guid.NewGuid().ToString("N")
			Using uow = DataModule.CreateSession()
				' A held payment with a date and reason, beside a plain one; only the held payment
				' may be listed.
				Dim held As New DealerPayment(uow) With {.Held = True, .HeldOn = Date.Today, .HeldReason = "No invoice", .AmountExGST = 120D, .Description = "held " & mark}
				Dim paid As New DealerPayment(uow) With {.AmountExGST = 80D, .Description = "paid " & mark}
				uow.CommitChanges()
			End Using
			Dim w = AddWidget(Of UserPortalPaymentHeldWidget)(ui, OpenHub(ui, main), "Dealer Payments Held")
			Dim listed = Rows(ui, w.gridPaymentHeld).Select(Function(r) CStr(r(DealerPayment.Fields.Description))).ToList()
			Assert.Contains("held " & mark, listed)
			Assert.DoesNotContain("paid " & mark, listed)
		End Using
	End Sub
End Class
