Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.xWinClient
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors

' E: administration, from frmMain's menus against the BMS server stand-in.
<Collection("server")>
Public Class AdminTests
	''' <summary>
	''' The fixture xUnit gives every class in the "server" collection, so records made by one test
	''' stay in the database for the others; each test builds its titles with UiDriver.Unique and
	''' finds its records by them.
	''' </summary>
	Private ReadOnly Server As BmsServerFixture

	''' <summary>
	''' xUnit passes the shared BmsServerFixture instance here for each test it runs.
	''' </summary>
	Public Sub New(server As BmsServerFixture)
		Me.Server = server
	End Sub

	' Reads a record back through a new session, as the program does after a restart.
	Private Shared Function Stored(Of T As BaseObject)(criteria As String, ParamArray values() As Object) As T
		' Each value fills the next ? of the criteria in order, as in Stored(Of UserRole)("Title =
		' ?", name); FindObject gives Nothing when no record matches, which the Assert.Null checks
		' rely on, and the first match when several do.
		Using s = DataModule.CreateSession()
			Return s.FindObject(Of T)(CriteriaOperator.Parse(criteria, values))
		End Using
	End Function

	' Clicks Options > Configure BMS... and picks the area of that caption in frmAdmin.
	Private Function OpenArea(Of T As Control)(ui As UiDriver, main As frmMain, caption As String, Optional group As String = Nothing) As T
		' The menu is clicked on every call and Single then needs exactly one frmAdmin among the
		' open forms, so a second OpenArea in one test, as E1 and E10 make, relies on the click
		' bringing back the admin form already open rather than opening another.
		main.mnuConfigureBMS.PerformClick()
		Dim admin = Program.OpenForms.OfType(Of frmAdmin).Single()
		' With no group every group's links are searched and the first link of that caption wins;
		' the group is for captions found in several groups, as "Category" under "Sale" in E4. A
		' caption that matches nothing makes First throw, failing the test there.
		Dim item = admin.nbItems.Groups.Cast(Of DevExpress.XtraNavBar.NavBarGroup).Where(Function(g) group Is Nothing OrElse g.Caption = group).
			SelectMany(Function(g) g.ItemLinks.Cast(Of DevExpress.XtraNavBar.NavBarItemLink)).First(Function(l) l.Item.Caption = caption).Item
		admin.SetActive(item)
		' The test goes on only once an area control exists and has its window handle; if
		' UiDriver.WaitFor gives False the assertion fails the test.
		Assert.True(ui.WaitFor(Function() admin.ActiveAdminControl IsNot Nothing AndAlso admin.ActiveAdminControl.IsHandleCreated))
		' Going through Object makes this a plain runtime cast to T, so asking for the wrong area
		' class throws InvalidCastException here.
		Return CType(CObj(admin.ActiveAdminControl), T)
	End Function

	' Add, fill the editors, Save, on an area built on AdminDetailBase.
	Private Shared Sub AddAndSave(page As AdminDetailBase, fill As System.Action)
		' The editors are filled between the Add and Save clicks, so they act on the record Add
		' started; SaveLayoutItem must hold a SimpleButton or the CType throws.
		page.AddButtonControl.PerformClick()
		fill()
		CType(page.SaveLayoutItem.Control, SimpleButton).PerformClick()
	End Sub

	<Fact>
	Public Sub E1_GenericListRowsAreSavedWhenLeavingTheArea()
		Dim name = UiDriver.Unique("E1 sector")
		Using ui As New UiDriver, main = Server.OpenMain(ui)
			Dim page = OpenArea(Of AdminGeneric)(ui, main, "Sector")
			Assert.True(ui.WaitFor(Function() page.grdAdmin.Visible))
			page.grdvAdmin.AddNewRow()
			page.grdvAdmin.SetFocusedRowCellValue("Title", name)
			' UpdateCurrentRow ends the edit of the new row, so it stands as a pending change
			' rather than an open edit when the area is left.
			page.grdvAdmin.UpdateCurrentRow()
			' Switching to another area is what raises the unsaved-changes prompt; its text is
			' then found in ui.Messages.
			OpenArea(Of AdminGeneric)(ui, main, "Industry")
			Assert.Contains("Changes have been made, do you wish to save first?", ui.Messages)
		End Using
		' Checked after the Using block has closed the forms: the row is stored, so the answer
		' UiDriver gives to that prompt leads to the save.
		Assert.NotNull(Stored(Of EntitySector)("Title = ?", name))
	End Sub

	<Fact>
	Public Sub E2_MobilePlanIsSavedWithItsCategoryAndCancelDropsAnother()
		Dim category = UiDriver.Unique("E2 category")
		Server.Login()
		Using s = DataModule.CreateSession()
			Call New MobileContractCategory(s) With {.Title = category}.Save(True, False, False)
			' This untitled plan is what the list check below looks for; one is made on each run,
			' so the list holds at least one plan with no name.
			Call New MobilePlan(s).Save(True, False, False)
		End Using
		Dim name = UiDriver.Unique("E2 plan")
		Using ui As New UiDriver, main = Server.OpenMain(ui)
			Dim page = OpenArea(Of AdminMobilePlan)(ui, main, "Plans")
			' A plan with no name is listed by its display text, not as a view row.
			Assert.True(ui.WaitFor(Function() page.lstPlan.Items.Count > 0))
			' Each item's text is compared with the full type name of DevExpress.Xpo.ViewRecord; a
			' match would mean a row was shown by its type name instead of its display text.
			Assert.DoesNotContain(GetType(DevExpress.Xpo.ViewRecord).FullName, page.lstPlan.Items.Cast(Of Object).Select(Function(i) page.lstPlan.GetItemText(i)))
			AddAndSave(page, Sub()
								 page.txtName.EditValue = name
								 Check(page.lstContractCategory, category)
							 End Sub)
			' A second plan is begun and cancelled; it must never reach the database, which the
			' Assert.Null after the form closes checks.
			page.btnAdd.PerformClick()
			page.txtName.EditValue = name & " cancelled"
			CType(page.CancelLayoutItem.Control, SimpleButton).PerformClick()
		End Using
		' Single also proves the plan got exactly one category, the one ticked.
		Assert.Equal(category, Stored(Of MobilePlan)("Title = ?", name).Categories.Single().Title)
		Assert.Null(Stored(Of MobilePlan)("Title = ?", name & " cancelled"))
	End Sub

	' Ticks the record of that text in a BelnorexListEdit.
	Private Shared Sub Check(edit As BelnorexListEdit, text As String)
		' The list edit's first child control must be the CheckedListBox. Items are matched by
		' ToString; an unmatched text gives FindIndex -1, and SetItemChecked(-1, True) throws
		' ArgumentOutOfRangeException, so a missing record fails the test here.
		Dim list = CType(edit.Controls(0), CheckedListBox)
		list.SetItemChecked(list.Items.Cast(Of Object).ToList.FindIndex(Function(i) i.ToString = text), True)
	End Sub

	<Fact>
	Public Sub E4_SaleCategoryIsSavedWithItsFlagsAndEngagementTypes()
		Dim name = UiDriver.Unique("E4 category"), types = {UiDriver.Unique("E4 type"), UiDriver.Unique("E4 type")}
		Server.Login()
		Using s = DataModule.CreateSession()
			' The two engagement types are made before the form opens, so the area's checked list
			' already holds them to tick.
			For Each t In types
				Call New SaleEngagementType(s) With {.Title = t}.Save(True, False, False)
			Next
		End Using
		Using ui As New UiDriver, main = Server.OpenMain(ui)
			Dim page = OpenArea(Of AdminSaleCategory)(ui, main, "Category", "Sale")
			AddAndSave(page, Sub()
								 page.txtTitle.EditValue = name
								 page.chkTBS.Checked = True
								 Check(page.lstSaleEngagementType, types(0))
								 Check(page.lstSaleEngagementType, types(1))
							 End Sub)
		End Using
		Dim saved = Stored(Of SaleCategory)("Title = ?", name)
		Assert.True(saved.IsTBS)
		' Both sides are sorted before comparing, as the test does not fix the order of the link
		' collection; the category must hold exactly the two ticked types.
		Assert.Equal(types.OrderBy(Function(t) t), saved.SaleEngagementTypes.Select(Function(t) t.Title).OrderBy(Function(t) t))
	End Sub

	<Fact>
	Public Sub E5_EngagementTypeIsSavedWithItsSaleCategories()
		Dim category = UiDriver.Unique("E5 category")
		Server.Login()
		Using s = DataModule.CreateSession()
			Call New SaleCategory(s) With {.Title = category}.Save(True, False, False)
		End Using
		Dim name = UiDriver.Unique("E5 type")
		Using ui As New UiDriver, main = Server.OpenMain(ui)
			Dim page = OpenArea(Of AdminSaleEngagementType)(ui, main, "Engagement Type")
			AddAndSave(page, Sub()
								 page.txtTitle.EditValue = name
								 page.chkP2P.Checked = True
								 Check(page.lstSaleCategory, category)
							 End Sub)
		End Using
		Dim saved = Stored(Of SaleEngagementType)("Title = ?", name)
		Assert.True(saved.IsP2P)
		' Ticked from the engagement type's side, the type must end up linked to exactly the one
		' category.
		Assert.Equal(category, saved.SaleCategories.Single().Title)
	End Sub

	<Fact>
	Public Sub E6_FeeCategoriesAreSavedEachFromItsOwnRow()
		Dim name = UiDriver.Unique("E6 fee")
		Using ui As New UiDriver, main = Server.OpenMain(ui)
			Dim page = OpenArea(Of AdminFeeCategory)(ui, main, "Fee Category")
			Assert.True(ui.WaitFor(Function() page.grdAdmin.Visible))
			' BarButtonItem1 starts each row here; values go into the editors, not into grid
			' cells.
			page.BarButtonItem1.PerformClick()
			page.txtTitle.EditValue = name & " install"
			page.txtAmount.EditValue = 150D
			' The editors are bound again to the second row: the first keeps its own values.
			page.BarButtonItem1.PerformClick()
			page.txtTitle.EditValue = name & " admin"
			page.txtPercent.EditValue = 5D
			page.btnSave.PerformClick()
			' LocateByValue gives the handle of the row titled install; focusing it must bind the
			' editors to that row again, which the next assertion checks before the amount is
			' changed.
			page.grdvAdmin.FocusedRowHandle = page.grdvAdmin.LocateByValue("Title", name & " install")
			Assert.Equal(name & " install", page.txtTitle.EditValue)
			page.txtAmount.EditValue = 175D
			page.btnSave.PerformClick()
		End Using
		Dim install = Stored(Of SaleFeeCategory)("Title = ?", name & " install")
		' Install was given 150, then 175, and no percent; admin only 5 percent. The stored pairs
		' must be (175, 0) and (0, 5), so a value carried from one row's editors into the other
		' shows here. CDec makes both sides compare as Decimal.
		Assert.Equal({175D, 0D}, {CDec(install.DefaultAmount), CDec(install.DefaultPercent)})
		Dim admin = Stored(Of SaleFeeCategory)("Title = ?", name & " admin")
		Assert.Equal({0D, 5D}, {CDec(admin.DefaultAmount), CDec(admin.DefaultPercent)})
	End Sub

	<Fact>
	Public Sub E12_P2PTermsVersionIsSavedAndDeletedFromItsMenu()
		Dim version = UiDriver.Unique("E12 v"), old = UiDriver.Unique("E12 old")
		Using ui As New UiDriver, main = Server.OpenMain(ui)
			Dim page = OpenArea(Of AdminP2P)(ui, main, "P2P Terms")
			' The old version first, then the current one, each saved and closed, so both are
			' listed in lstCategory.
			For Each v In {old, version}
				AddAndSave(page, Sub()
									 page.txtVersion.EditValue = v
									 page.txtTermsHTML.EditValue = "<p>Terms</p>"
								 End Sub)
				CType(page.SaveCloseLayoutItem.Control, SimpleButton).PerformClick()
			Next
			' A right click (a button up) on the old version, then Delete from the menu it shows.
			Assert.True(ui.WaitFor(Function() page.lstCategory.FindStringExact(old) >= 0))
			' ClearSelected first, so the old version is the only selected item when the menu
			' acts.
			page.lstCategory.ClearSelected()
			page.lstCategory.SetSelected(page.lstCategory.FindStringExact(old), True)
			' OnMouseUp is raised directly through reflection with the right button, standing for
			' the release of a right click.
			RaiseMouse(page.lstCategory, "OnMouseUp", MouseButtons.Right)
			ClickPopupItem("Delete")
			' Waiting for the entry to leave the list shows the Delete went through; the database
			' check after the form closes confirms it.
			Assert.True(ui.WaitFor(Function() page.lstCategory.FindStringExact(old) < 0))
		End Using
		Assert.Equal("<p>Terms</p>", Stored(Of DealerP2PTerms)("TermVersion = ?", version).TermsHtml)
		Assert.Null(Stored(Of DealerP2PTerms)("TermVersion = ?", old))
	End Sub

	<Fact>
	Public Sub E13_SettingsAreSavedAndTheLookupUpdateAsksTheChosenQuoteTool()
		Dim folder = UiDriver.Unique("E13 import"), tool = UiDriver.Unique("E13 tool")
		Server.Login()
		Using s = DataModule.CreateSession()
			' Saved as a Database tool; it is the tool later picked from luQuoteTool.
			Call New QuoteTool(s) With {.Title = tool, .FolderLocation = tool, .ToolType = QuoteTool.ToolTypeEnum.Database}.Save(True, False, False)
		End Using
		Using ui As New UiDriver, main = Server.OpenMain(ui)
			Dim page = OpenArea(Of AdminBmsSettings)(ui, main, "Settings")
			page.txtImport.EditValue = folder
			page.btnSave.PerformClick()
			' The first click, with no tool picked, gives the warning; the second, after Pick,
			' must add no message, so the count stays at 1.
			page.btnUpdateTBSLookup.PerformClick()
			Assert.Contains("Please select a quote tool before continuing", ui.Messages)
			UiDriver.Pick(page.luQuoteTool, tool)
			page.btnUpdateTBSLookup.PerformClick()
			Assert.Equal(1, ui.Messages.Count)
		End Using
		Assert.Contains($"PRITETRO lookups of tool '{tool}': 0", IO.File.ReadAllText(IO.Path.Combine(Server.Folder, "data", "server.log")))
		Using s = DataModule.CreateSession()
			' The folder typed into txtImport is read back as TBSPricingToolImportFolder, so the
			' Save stored it.
			Assert.Equal(folder, s.GetSetting().TBSPricingToolImportFolder)
		End Using
	End Sub
	' Clicks the item of that caption in the context menu the program has just shown.
	Private Shared Sub ClickPopupItem(caption As String)
		' ToolStripManager keeps every created tool strip in its private static list "toolstrips"
		' of WeakReferences; it is read by reflection, so the helper depends on that internal
		' framework field, and GetField gives Nothing if it is absent.
		Dim strips = CType(GetType(ToolStripManager).GetField("toolstrips", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).GetValue(Nothing), List(Of WeakReference))
		' Collected strips have a Nothing Target and are dropped by TryCast; of the visible
		' context menus, the last one in the list is taken as the one just shown.
		Dim menu = strips.Select(Function(w) TryCast(w.Target, ContextMenuStrip)).Last(Function(m) m IsNot Nothing AndAlso m.Visible)
		' First throws if the menu has no item of exactly that text.
		menu.Items.Cast(Of ToolStripItem).First(Function(i) i.Text = caption).PerformClick()
	End Sub

	' Answers the next dialog of that caption (XtraMessageBox with own buttons); gives its text.
	Private Shared Function AnswerDialog(caption As String, result As DialogResult) As Func(Of String)
		Dim text As String = Nothing
		' The Answerer gets a test on the form's caption and an action; the action joins the texts
		' of the labels found one level inside the box's child controls, then sets the chosen
		' result.
		Dim answer As New Answerer(Function(f) f.Text = caption, Sub(box)
																	text = String.Join(" ", box.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.OfType(Of Label)).Select(Function(l) l.Text))
																	box.DialogResult = result
																End Sub)
		' The text is read only when the returned function is called, so it gives Nothing until
		' the dialog has been answered; E8 calls it after the click that raises the box.
		Return Function() text
	End Function

	Private Shared Sub RaiseMouse(control As Control, handler As String, button As MouseButtons)
		' The protected handler is called through reflection, with no window messages; the click
		' count is 2 for OnMouseDoubleClick and 1 otherwise, at point (5, 5), so callers set the
		' selection beforehand rather than by position.
		control.GetType().GetMethod(handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(control, {New MouseEventArgs(button, If(handler = "OnMouseDoubleClick", 2, 1), 5, 5, 0)})
	End Sub

	<Fact>
	Public Sub E8_CallplanProductsAreImportedFromTheTemplateAndMarkedObsolete()
		Dim name = UiDriver.Unique("E8 product")
		Dim folder = IO.Path.Combine(Server.Folder, "e8")
		IO.Directory.CreateDirectory(folder)
		Using ui As New UiDriver, main = Server.OpenMain(ui)
			Dim page = OpenArea(Of AdminCallplanProduct)(ui, main, "Callplan Products")
			Assert.True(ui.WaitFor(Function() page.grdAdmin.Visible))
			' BarButtonItem3 saves the import template to the chosen path; the workbook is loaded
			' from that file next, so it must exist once the click returns.
			Using New FileChooser(IO.Path.Combine(folder, "template.xlsx"))
				page.BarButtonItem3.PerformClick()
			End Using
			Dim sheet As New DevExpress.Spreadsheet.Workbook()
			sheet.LoadDocument(IO.Path.Combine(folder, "template.xlsx"))
			' Rows 1 and 2, under the header row, get "Voice" in column 0, the title in column 2,
			' 24 in column 4 and 100 times the row in column 5; product 1 thus has 100, which the
			' final check reads back as TotalRevenue.
			For Each row In {1, 2}
				sheet.Worksheets(0)(row, 0).Value = "Voice"
				sheet.Worksheets(0)(row, 2).Value = name & " " & row
				sheet.Worksheets(0)(row, 4).Value = 24.0
				sheet.Worksheets(0)(row, 5).Value = 100.0 * row
			Next
			sheet.SaveDocument(IO.Path.Combine(folder, "import.xlsx"))
			' An empty workbook must be refused with the "Not a valid import sheet" message before
			' the real import is made.
			Dim plain As New DevExpress.Spreadsheet.Workbook()
			plain.SaveDocument(IO.Path.Combine(folder, "plain.xlsx"))
			Using New FileChooser(IO.Path.Combine(folder, "plain.xlsx"))
				page.BarButtonItem2.PerformClick()
			End Using
			Assert.Contains(ui.Messages, Function(m) m.StartsWith("Not a valid import sheet"))
			Using New FileChooser(IO.Path.Combine(folder, "import.xlsx"))
				page.BarButtonItem2.PerformClick()
			End Using
			' The filter leaves only product 2 listed, so the button that marks all listed records
			' obsolete must touch product 2 alone.
			page.grdvAdmin.ActiveFilterString = $"[Title] = '{name} 2'"
			' AnswerDialog is set up before the click, so the confirmation box is answered Yes
			' when it appears.
			Dim asked = AnswerDialog("Mark all records as obsolete", DialogResult.Yes)
			page.btnObsoleteVisible.PerformClick()
			Assert.StartsWith("This will mark all currently listed records as obsolete.", asked())
			page.btnSave.PerformClick()
		End Using
		' Product 1 keeps its 100 from column 5 and stays not obsolete; product 2, the one listed,
		' is obsolete.
		Assert.Equal(100D, CDec(Stored(Of CallPlanProduct)("Title = ?", name & " 1").TotalRevenue))
		Assert.False(Stored(Of CallPlanProduct)("Title = ?", name & " 1").IsObsolete)
		Assert.True(Stored(Of CallPlanProduct)("Title = ?", name & " 2").IsObsolete)
	End Sub

	<Fact>
	Public Sub E9_SaleStatusNotificationIsSavedWithItsRecipients()
		Dim name = UiDriver.Unique("E9 notification")
		Using ui As New UiDriver, main = Server.OpenMain(ui)
			Dim page = OpenArea(Of AdminSaleStatusNotification)(ui, main, "Sale Status Notification")
			Assert.True(ui.WaitFor(Function() page.grdAdmin.Visible))
			page.BarButtonItem1.PerformClick()
			page.txtTitle.EditValue = name
			page.txtMessage.EditValue = "Sale moved on"
			' chkSalesPerson is read back as ToSalesPerson.
			page.chkSalesPerson.Checked = True
			page.btnSave.PerformClick()
		End Using
		Dim saved = Stored(Of SaleStatusNotification)("Title = ?", name)
		Assert.Equal("Sale moved on", saved.Message)
		Assert.True(saved.ToSalesPerson)
	End Sub

	<Fact>
	Public Sub E10_TaskTypeValuesAreCheckedAndSavedWithTheTemplate()
		Dim name = UiDriver.Unique("E10 type")
		Using ui As New UiDriver, main = Server.OpenMain(ui)
			Dim page = OpenArea(Of AdminTaskTypes)(ui, main, "Task Types")
			Assert.True(ui.WaitFor(Function() page.grdAdmin.Visible))
			page.BarButtonItem1.PerformClick()
			page.txtTitle.EditValue = name
			' "Add" starts a value; the first OK has nothing typed, the second adds "High" and the
			' third tries "High" again.
			page.WindowsUIButtonPanel1.Controls.OfType(Of Button).First(Function(b) b.Text = "Add").PerformClick()
			Dim ok = page.WindowsUIButtonPanel2.Controls.OfType(Of Button).First(Function(b) b.Text = "OK")
			ok.PerformClick()
			page.txtLinkSale.EditValue = "High"
			ok.PerformClick()
			ok.PerformClick()
			' The messages must be exactly these two, in this order; the check of Values at the
			' end shows the duplicate was not added.
			Assert.Equal({"Please enter in a value", "This value is already in the list, please check and try again"}, ui.Messages)
			page.btnSave.PerformClick()
			' A template of the same title is saved from the Task Templates area of the same admin
			' form.
			Dim template = OpenArea(Of AdminTaskTemplate)(ui, main, "Task Templates")
			Assert.True(ui.WaitFor(Function() template.grdAdmin.Visible))
			template.BarButtonItem1.PerformClick()
			template.txtTitle.EditValue = name
			template.btnSave.PerformClick()
		End Using
		Assert.Equal("High", Stored(Of ItemField)("Title = ?", name).Values.Single())
		Assert.NotNull(Stored(Of ItemValueTemplate)("Title = ?", name))
	End Sub

	<Fact>
	Public Sub E11_RoleIsSavedWithItsBaseRoleAndDeletedFromItsMenu()
		Dim name = UiDriver.Unique("E11 role")
		Dim kept = UiDriver.Unique("E11 kept")
		' Two permission lines joined by CRLF: the text the kept role starts with.
		Dim lines = "Sale.Access.View=1" & vbCrLf & "Sale.Access.Edit=1"
		Dim category = UiDriver.Unique("E11 category")
		Dim status = UiDriver.Unique("E11 status")
		Dim engagement = UiDriver.Unique("E11 type")
		Server.Login()
		Using s = DataModule.CreateSession()
			Call New UserRole(s) With {.Title = kept, .Permissions = lines}.Save(True, False, False)
			Call New SaleStatus(s) With {.Title = status, .Category = New SaleStatusCategory(s) With {.Title = category}}.Save(True, False, False)
			Call New SaleEngagementType(s) With {.Title = engagement}.Save(True, False, False)
			s.CommitChanges()
		End Using
		Using ui As New UiDriver, main = Server.OpenMain(ui)
			Dim page = OpenArea(Of xUi.AdminUserRole)(ui, main, "Roles")
			' The first role opened in the fresh form lists its lines and, untouched, keeps them; a line typed in (Enter) is added to them.
			Dim grid = page.BelnorexRoleEditor1.Controls.OfType(Of DataGridView).Single()
			Dim openKept = Sub()
							   page.lstRoles.SelectedIndex = page.lstRoles.FindStringExact(kept)
							   RaiseMouse(page.lstRoles, "OnMouseDoubleClick", MouseButtons.Left)
							   ' DoEvents runs the window messages the double click queued, so the
							   ' role is loaded into the editor before the grid is read.
							   Application.DoEvents()
						   End Sub
			openKept()
			' The grid shows the names without their "=1", the new-row placeholder left out.
			Assert.Equal({"Sale.Access.View", "Sale.Access.Edit"}, grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(0).Value)))
			Assert.False(page.SelectedRole.IsModified)
			CType(page.SaveCloseLayoutItem.Control, SimpleButton).PerformClick()
			' Saving the untouched role must leave its Permissions text exactly as seeded, line
			' break included.
			Assert.Equal(lines, Stored(Of UserRole)("Title = ?", kept).Permissions)
			openKept()
			' The new row's first cell is edited and Enter pressed, as a user adds a line.
			grid.CurrentCell = grid.Rows(grid.NewRowIndex).Cells(0)
			grid.BeginEdit(True)
			grid.EditingControl.Text = "Job.Access.View"
			GridDriver.Press(grid, Keys.Enter)
			CType(page.SaveCloseLayoutItem.Control, SimpleButton).PerformClick()
			' Split on CR and LF with empty entries dropped, so the line-break style does not
			' matter; the typed line is stored as Job.Access.View=1 after the two seeded ones.
			Assert.Equal({"Sale.Access.View=1", "Sale.Access.Edit=1", "Job.Access.View=1"}, Stored(Of UserRole)("Title = ?", kept).Permissions.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries))
			' In the Object Access tree a sale status set twice before saving shows and keeps the second value in one
			' record; engagement types are listed under Sales.
			openKept()
			' Walks tlObject by titles, the first among the top nodes and each next among the
			' children of the node found; it gives Nothing when a title is not found or the node
			' to search has no children. {"Sales", "Statuses", category, status} reaches the
			' status under its category.
			Dim row = Function(titles As String()) As DevExpress.XtraTreeList.Nodes.TreeListNode
						  Dim found As DevExpress.XtraTreeList.Nodes.TreeListNode = Nothing
						  For Each t In titles
							  If found IsNot Nothing AndAlso Not found.HasChildren Then Return Nothing
							  found = If(found Is Nothing, page.tlObject.Nodes, found.Nodes).FirstOrDefault(Function(n) CStr(n.GetValue("Title")) = t)
							  If found Is Nothing Then Return Nothing
						  Next
						  Return found
					  End Function
			Dim statusRow = row({"Sales", "Statuses", category, status})
			statusRow.SetValue(page.colAccessValue, UserRoleObjectAccess.VisibilityEnum.View)
			statusRow.SetValue(page.colAccessValue, UserRoleObjectAccess.VisibilityEnum.Modify)
			' After two sets, the node shows the second value.
			Assert.Equal(UserRoleObjectAccess.VisibilityEnum.Modify, statusRow.GetValue(page.colAccessValue))
			Assert.NotNull(row({"Sales", "Engagement Types", engagement}))
			CType(page.SaveCloseLayoutItem.Control, SimpleButton).PerformClick()
			Using s = DataModule.CreateSession()
				' Single fails on zero or two records, so the two sets must have left one access
				' record for this role and status, holding Modify.
				Dim access = New DevExpress.Xpo.XPCollection(Of UserRoleObjectAccess)(s, CriteriaOperator.Parse("Role.Title = ? And SaleStatus.Title = ?", kept, status))
				Assert.Equal(UserRoleObjectAccess.VisibilityEnum.Modify, access.Single().Visibility)
			End Using
			' A super-user role must already be in the server data; it becomes the base role,
			' chosen in luBase by its ID.
			Dim super = Stored(Of UserRole)("IsSuperUser = True")
			AddAndSave(page, Sub()
								 page.txtTitle.EditValue = name
								 page.luBase.EditValue = super.ID
							 End Sub)
			' Checked before Save and Close: AddAndSave's Save alone stored the role with its
			' base.
			Assert.Equal(super.Title, Stored(Of UserRole)("Title = ?", name).BaseRole.Title)
			CType(page.SaveCloseLayoutItem.Control, SimpleButton).PerformClick()
			page.lstRoles.SelectedIndex = page.lstRoles.FindStringExact(name)
			' The right click is raised through OnMouseClick on this list, then Delete is taken
			' from its menu; the confirmation must be asked, and the role leaves both the list and
			' the database.
			RaiseMouse(page.lstRoles, "OnMouseClick", MouseButtons.Right)
			ClickPopupItem("Delete")
			Assert.Contains(ui.Messages, Function(m) m.StartsWith("Are you sure you wish to delete this role?"))
			Assert.Equal(-1, page.lstRoles.FindStringExact(name))
		End Using
		Assert.Null(Stored(Of UserRole)("Title = ?", name))
	End Sub

	<Fact>
	Public Sub E14_RawAdminShowsReferencesByTextAndSavesEachRow()
		Dim parent = UiDriver.Unique("E14 parent")
		Dim child = UiDriver.Unique("E14 child")
		Dim dealers = {UiDriver.Unique("E14 dealer"), UiDriver.Unique("E14 dealer"), UiDriver.Unique("E14 dealer")}
		Server.Login()
		Using s = DataModule.CreateSession()
			Dim p As New UserRole(s) With {.Title = parent}
			Call New UserRole(s) With {.Title = child, .BaseRole = p}.Save(True, False, False)
			For Each name In dealers
				' Each dealer gets one client, whose trading name is the dealer's name plus "
				' client", a code of the name without spaces, and the fixture's user as account
				' manager.
				Dim client As New Entity(s) With {.TradingName = name & " client", .Dealer = New Dealer(s) With {.Code = name.Replace(" ", ""), .TradingName = name, .AccountManager = s.GetObjectByKey(Of User)(Server.UserId)}}
			Next
			s.CommitChanges()
		End Using
		Using ui As New UiDriver, main = Server.OpenMain(ui)
			main.btnSURawAdmin.PerformClick()
			Dim raw = Program.OpenForms.OfType(Of frmAdministration).Single()
			Dim view = raw.grdvAdministration
			Dim show = Sub(type As String)
						   raw.liClassNames.SelectedIndex = raw.liClassNames.FindStringExact(type)
						   RaiseMouse(raw.liClassNames, "OnMouseDoubleClick", MouseButtons.Left)
						   ' The condition never holds, so WaitFor serves as a pause, its second
						   ' argument setting how long, before the grid is read.
						   ui.WaitFor(Function() False, 1)
					   End Sub
			' Each client's Dealer cell reads its dealer's text (code and name); the grid, scrolled right to it, then shows other types.
			show("Entity")
			' The grid's DataGridView child; its columns are matched to grid columns through their
			' Tag, and the Dealer column is the one bound to Dealer!Key.
			Dim grid = raw.grdAdministration.Controls.OfType(Of DataGridView).Single()
			Dim dealerColumn = grid.Columns.Cast(Of DataGridViewColumn).Single(Function(c) CType(c.Tag, DevExpress.XtraGrid.Columns.GridColumn).FieldName = "Dealer!Key")
			' Finds the client's row handle by trading name, turns it into a visible index and
			' reads the Dealer cell's formatted text.
			Dim cell = Function(name As String) CStr(grid.Rows(view.GetVisibleIndex(GridDriver.RowOf(view, "TradingName", name & " client"))).Cells(dealerColumn.Index).FormattedValue)
			' The expected text is the code, " - ", then the trading name: a dealer named "A B"
			' gives "AB - A B". If the wait runs out, the message lists what the cells showed.
			Assert.True(ui.WaitFor(Function() dealers.All(Function(d) cell(d) = d.Replace(" ", "") & " - " & d), 10), String.Join(", ", dealers.Select(cell)))
			grid.Refresh()
			Dim bar = grid.Controls.OfType(Of HScrollBar)().Single()
			' Scrolling by the total width of the columns left of Dealer brings that column to the
			' left edge; OnScroll is raised through reflection because setting Value alone raises
			' no Scroll event.
			bar.Value = grid.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Index < dealerColumn.Index).Sum(Function(c) c.Width)
			GetType(ScrollBar).GetMethod("OnScroll", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(bar, {New ScrollEventArgs(ScrollEventType.ThumbPosition, bar.Value)})
			' A type without rows (none are made of BankBSB) shows from the first column, as do the types after it.
			For Each type In {"BankBSB", "Dealer", "UserRole"}
				show(type)
				grid.Refresh()
				' After that scroll, each type must show as many rows as the view holds and raise
				' no message; the messages go into the failure text.
				Assert.True(grid.RowCount = view.RowCount AndAlso Not ui.Messages.Any(), type & ": " & String.Join(" | ", ui.Messages))
			Next
			view.ActiveFilterString = $"[Title] = '{child}'"
			' The child's BaseRole!Key cell must display the parent's title, not its key; the
			' failure text gives count, value and display text to tell which part failed.
			Assert.True(ui.WaitFor(Function() view.GetRowCellDisplayText(0, "BaseRole!Key") = parent, 10), $"{view.DataRowCount} [{view.GetRowCellValue(0, "BaseRole!Key")}] [{view.GetRowCellDisplayText(0, "BaseRole!Key")}] [{view.GetRowCellValue(0, "Title")}]")
			view.FocusedRowHandle = 0
			' The rename is checked after the form closes, with its base role kept.
			view.SetFocusedRowCellValue("Title", child & " renamed")
			view.UpdateCurrentRow()
			' Two dealers' ABNs are typed in, Enter moving on to the next row: each row is stored as it is left, before the
			' form closes. A wrong name typed into the second row's account manager is refused; the row keeps its manager.
			show("Dealer")
			view.ActiveFilterString = String.Join(" Or ", dealers.Select(Function(d) $"[TradingName] = '{d}'"))
			Assert.True(ui.WaitFor(Function() view.RowCount = 3, 10))
			GridDriver.TypeInto(view, 0, "ABN", "E14 ABN 0")
			' Typed into row 1's account manager before its ABN; the check below wants the fixture
			' user still in that row.
			GridDriver.TypeInto(view, 1, "AccountManager!Key", "No such manager", False)
			GridDriver.TypeInto(view, 1, "ABN", "E14 ABN 1")
			For h = 0 To 1
				' Read while the form is still open: both rows must already be stored, each with
				' its ABN and still the fixture user as account manager.
				Dim saved = Stored(Of Dealer)("Code = ?", view.GetRowCellValue(h, "Code"))
				Assert.Equal("E14 ABN " & h, saved.ABN)
				Assert.Equal(Server.UserId, saved.AccountManager.ID)
			Next
		End Using
		Assert.Equal(parent, Stored(Of UserRole)("Title = ?", child & " renamed").BaseRole.Title)
	End Sub

	<Fact>
	Public Sub E15_PasswordResetIsRefusedOnNonDemoData()
		' Written into the import sheet, so the imported lead can be found by GUID afterwards.
		Dim lead = Guid.NewGuid()
		Using ui As New UiDriver, main = Server.OpenMain(ui)
			main.btnSUMaintenance.PerformClick()
			Dim form = Program.OpenForms.OfType(Of frmMaintenance).Single()
			' SimpleButton5 must be refused with this message; the password check after the form
			' closes shows the user's password is still the fixture's.
			form.SimpleButton5.PerformClick()
			Assert.Contains("Cannot run on non demo data", ui.Messages)
			' Import Leads: a phone the sheet stores as a number is saved as its digits.
			Dim book As New DevExpress.Spreadsheet.Workbook(), file = IO.Path.Combine(Server.Folder, "leads.xlsm")
			' The sheet is named BMS Import Sheet and holds "Dealer" in its first cell; row 1
			' holds the lead.
			book.Worksheets(0).Name = "BMS Import Sheet"
			book.Worksheets(0)(0, 0).Value = "Dealer"
			' Zero-based column 21 (V) holds the phone as the number 299990001.0 and column 29
			' (AD) the lead's GUID; the phone must be stored as "299990001", with no decimal part.
			book.Worksheets(0)(1, 21).Value = 299990001.0
			book.Worksheets(0)(1, 29).Value = lead.ToString()
			book.SaveDocument(file)
			Using New FileChooser(file)
				form.btnImportLeads.PerformClick()
			End Using
		End Using
		Using s = DataModule.CreateSession()
			Assert.Equal(BmsServerFixture.Password, s.GetObjectByKey(Of User)(Server.UserId).Password)
		End Using
		Assert.Equal("299990001", Stored(Of Entity)("GUID = ?", lead).Contact1Phone)
	End Sub

	<Fact>
	Public Sub E16_ProductDescriptorIsSavedAndUnsavedChangesKeepTheFormOpen()
		Dim name = UiDriver.Unique("E16 descriptor")
		Using ui As New UiDriver, main = Server.OpenMain(ui)
			main.btnProductEditor.PerformClick()
			Dim form = Program.OpenForms.OfType(Of xUi.frmSupplierVendorServiceProductEditor).Single()
			' The service type is set with the popup opened and closed around it, as a user picks
			' it; the wait then checks the descriptor grid got its data.
			form.luServiceType.ShowPopup()
			form.luServiceType.EditValue = VendorServiceTypeEnum.Mobile
			form.luServiceType.ClosePopup()
			Assert.True(ui.WaitFor(Function() form.gcMain.DataSource IsNot Nothing))
			form.gvDescriptor.AddNewRow()
			form.gvDescriptor.SetFocusedRowCellValue("Description", name)
			form.gvDescriptor.UpdateCurrentRow()
			' Closed with the added row unsaved: the message is shown and the form stays
			' undisposed, so Save can still be clicked afterwards.
			form.Close()
			Assert.Contains("There are currently unsaved changes, please either Cancel or Save changes before closing", ui.Messages)
			Assert.False(form.IsDisposed)
			form.btnSave.PerformClick()
		End Using
		Assert.Equal(VendorServiceTypeEnum.Mobile, Stored(Of VendorServiceProductDescriptor)("Description = ?", name).ServiceType)
	End Sub

	<Fact>
	Public Sub MobileCategoryAndVendorServiceProductAreasOpenFromConfigure()
		Dim name = UiDriver.Unique("Mobile category")
		Using ui As New UiDriver, main = Server.OpenMain(ui)
			Dim page = OpenArea(Of AdminMobileCategory)(ui, main, "Contract Category")
			AddAndSave(page, Sub()
								 page.txtTitle.EditValue = name
								 ' chkSimcard is read back as IsSimCardAvailable.
								 page.chkSimcard.Checked = True
							 End Sub)
			Dim products = OpenArea(Of AdminVendorServiceProducts)(ui, main, "Vendor Service Products")
			' The second area, opened through the same admin form, must show its product grid.
			Assert.True(ui.WaitFor(Function() products.gcProduct.Visible))
		End Using
		Assert.True(Stored(Of MobileContractCategory)("Title = ?", name).IsSimCardAvailable)
	End Sub
	' Clicks a layout group's header button, as its caption bar does.
	Private Shared Sub ClickHeader(group As Object, Optional index As Integer = 0)
		' group is typed Object, so CustomHeaderButtons is reached by late binding; the non-public
		' RaiseHeaderButton is then called with that button and 0. Index 0 is the first header
		' button.
		group.GetType().GetMethod("RaiseHeaderButton", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(group, {group.CustomHeaderButtons(index), 0})
	End Sub

	<Fact>
	Public Sub E3_QuoteToolsAreSavedAndUploadNeedsASavedTool()
		Dim link = UiDriver.Unique("E3 link")
		Dim document = UiDriver.Unique("E3 document")
		Using ui As New UiDriver, main = Server.OpenMain(ui)
			Dim page = OpenArea(Of AdminQuotetool)(ui, main, "Quote Tools")
			' A Database tool hides the manufacturer list; the next type shows it again.
			page.btnAdd.PerformClick()
			CType(page.CancelLayoutItem.Control, SimpleButton).PerformClick()
			' With the URL filter the new tool is a URL tool with the link as its file name, and
			' the manufacturer item must be shown for it.
			page.luTypeFilter.EditValue = QuoteTool.ToolTypeEnum.URL
			AddAndSave(page, Sub()
								 page.txtTitle.EditValue = link
								 page.txtFilename.EditValue = "https://example.org/tool"
							 End Sub)
			Assert.False(page.lciManufacturer.IsHidden)
			CType(page.SaveCloseLayoutItem.Control, SimpleButton).PerformClick()
			page.luTypeFilter.EditValue = QuoteTool.ToolTypeEnum.pdf
			AddAndSave(page, Sub()
								 ' Upload is clicked while the new document tool is still unsaved,
								 ' so it must be refused with that message; the title is typed
								 ' after it and the tool saved.
								 page.btnUpload.PerformClick()
								 page.txtTitle.EditValue = document
							 End Sub)
			Assert.Contains("This quote tool has not been save, please save before uploading a new file", ui.Messages)
			' A new version under the same name stays on the server; a file that cannot be opened leaves the record as it was.
			Dim file = IO.Path.Combine(Server.Folder, "E3.pdf"), locked = IO.Path.Combine(Server.Folder, "E3 locked.pdf")
			' Uploaded twice under one file name with different content; each upload must change
			' lblFile, and the last must say the file is on the server.
			For Each content In {"first", "second version"}
				IO.File.WriteAllText(file, content)
				Dim shown = page.lblFile.Text
				Using New FileChooser(file)
					page.btnUpload.PerformClick()
				End Using
				Assert.True(ui.WaitFor(Function() page.lblFile.Text <> shown))
			Next
			Assert.StartsWith("File is on the server", page.lblFile.Text)
			IO.File.WriteAllText(locked, "locked")
			' FileShare.None keeps the file open with no sharing, so the program cannot read it;
			' the upload must fail with its message and FileName stays E3.pdf.
			Using held = IO.File.Open(locked, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.None), chooser As New FileChooser(locked)
				page.btnUpload.PerformClick()
			End Using
			Assert.Contains(ui.Messages, Function(m) m.StartsWith("File could not be uploaded"))
			CType(page.SaveCloseLayoutItem.Control, SimpleButton).PerformClick()
		End Using
		Assert.Equal("https://example.org/tool", Stored(Of QuoteTool)("Title = ?", link).FileName)
		Assert.Equal(QuoteTool.ToolTypeEnum.pdf, Stored(Of QuoteTool)("Title = ?", document).ToolType)
		Assert.Equal("E3.pdf", Stored(Of QuoteTool)("Title = ?", document).FileName)
	End Sub

	<Fact>
	Public Sub E7_WorkflowsAreSavedForTwoCategoriesWithTheirActionAndProcess()
		Dim category = UiDriver.Unique("E7 category"), category2 = UiDriver.Unique("E7 category")
		Dim engagement = UiDriver.Unique("E7 engagement"), status = UiDriver.Unique("E7 status")
		Server.Login()
		Using s = DataModule.CreateSession()
			' One engagement type linked to both categories, plus a status to pick.
			Dim type As New SaleEngagementType(s) With {.Title = engagement}
			type.SaleCategories.Add(New SaleCategory(s) With {.Title = category})
			type.SaleCategories.Add(New SaleCategory(s) With {.Title = category2})
			Call New SaleStatus(s) With {.Title = status}.Save(True, False, False)
			s.CommitChanges()
		End Using
		Using ui As New UiDriver, main = Server.OpenMain(ui)
			Dim page = OpenArea(Of AdminSaleWorkflow)(ui, main, "Sale Category Workflow")
			UiDriver.Pick(page.luEngagementFilter, engagement)
			For Each title In {category, category2}
				' As a click does: the category alone is selected.
				page.lstCategoryFilter.ClearSelected()
				page.lstCategoryFilter.SelectedIndex = page.lstCategoryFilter.Items.Cast(Of SaleCategory).ToList().FindIndex(Function(c) c.Title = title)
				' The group's caption shows New Workflow as soon as a category is picked.
				Dim newWorkflow = AllControls(page).OfType(Of Button).FirstOrDefault(Function(b) b.Text = "New Workflow" AndAlso b.Visible)
				Assert.NotNull(newWorkflow)
				newWorkflow.PerformClick()
				' The new workflow opens without the action of the workflow before it.
				Assert.Null(page.SelectedWorkflowAction)
				UiDriver.Pick(page.luWorkflowStatus, status)
				' Only the first category's workflow gets an action and a process, through the
				' groups' header buttons in this order.
				If title = category Then
					ClickHeader(page.lcgWorkflowStatus)
					ClickHeader(page.grpWorkflowActions)
					page.txtActionTitle.EditValue = "Approve"
					ClickHeader(page.grpActionProcessAll)
					ClickHeader(page.grpActionProcessAny)
					ClickHeader(page.lcgProcessSelect)
					page.txtProcessTitle.EditValue = "Checks"
				End If
				CType(page.SaveCloseLayoutItem.Control, SimpleButton).PerformClick()
			Next
			' The whole run must raise exactly these two messages, in this order.
			Assert.Equal({"Save current workflow first before creating new workflow", "Finalise current process first before adding a new process"}, ui.Messages)
		End Using
		Using s = DataModule.CreateSession()
			For Each title In {category, category2}
				Dim saved = s.FindObject(Of SaleCategoryWorkflow)(CriteriaOperator.Parse("Category.Title = ?", title))
				Assert.Equal(status, saved.Status.Title)
				Assert.Equal(engagement, saved.EngagementType.Title)
			Next
			Dim first = s.FindObject(Of SaleCategoryWorkflow)(CriteriaOperator.Parse("Category.Title = ?", category))
			' The first workflow's Approve action must have exactly one process required
			' all-completed, titled Checks.
			Assert.Equal("Checks", first.Actions.Single(Function(a) a.Title = "Approve").ProcessRequiredAllCompleted.Single().Process.Title)
		End Using
	End Sub
End Class
