' Sets up the main window when it loads and handles its menu, panel and quick-open events. Load
' fills the status captions and title from server settings, version and user. It also starts the
' announcement and reminder timers, moves server lookups onto worker tasks, applies the stored
' user settings to menu checks and builds the recent-item and resolution menus. Reminder
' refreshing cycles through shared state: ReminderTimer fires, its Elapsed handler refreshes and
' stops it, and ReminderCountChanged restarts it at a five-minute interval. The quick-open boxes
' check that a record exists before opening its detail form.
#Region " Imports "

Imports DevExpress.Data
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.Utils.Design
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Helpers
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils.Paint
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraBars.Docking2010.Views
Imports DevExpress.XtraBars.Docking2010.Views.Tabbed
Imports DevExpress.XtraEditors
Imports Belnorex.Actions
Imports Belnorex.Communication
Imports Belnorex.Core
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.Reports
Imports Belnorex.Security
Imports Belnorex.Setting
Imports Belnorex.xUi
Imports Belnorex.xUtils
Imports Belnorex.xWinClient

Imports System.Drawing
Imports System.Threading.Tasks

Imports Belnorex.Utilities

Imports Microsoft.AspNet.SignalR.Client

#End Region

Partial Public Class frmMain
	Inherits BaseForm

#Region " Form Events "



	''' <summary>
	''' The bar manager is forced to initialise before SkinHelper fills SkinMenu, and
	''' UpdateSkinningMenu then runs on the filled menu.
	''' </summary>
	Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		managerBar.ForceInitialize()
		DevExpress.XtraBars.Helpers.SkinHelper.InitSkinPopupMenu(SkinMenu)
		UpdateSkinningMenu()

        ' Load carries on while SetupReports runs; nothing here waits for or inspects its result.
        SetupReports().DoNotAwait

        ' Shows the LiteHttp endpoint as address:port, e.g. address "srv01" and port 8080 give
        ' "srv01:8080".
        ServerAddressLabel.Caption = $"{Program.CurrentServerSetting.LiteHttp.Address}:{Program.CurrentServerSetting.LiteHttp.Port}"

		Dim version = GetVersionInfo(Of frmMain)()
		VersionLabel.Caption = $"BMS {version.Major}.{version.Minor}.{version.Build}"
		If version.Revision > 0 Then
			VersionLabel.Caption &= $" rev {version.Revision}"
		End If


		' Initials "AB", DbCode "MAIN" and version 3.2 give "AB@MAIN - BMS 3.2"; with empty or
		' null initials the "AB@" prefix is dropped.
		Me.Text = $"{If(Not String.IsNullOrEmpty(Session.GetUserInfo(False).Initials), Session.GetUserInfo(False).Initials & "@", "")}{Program.CurrentServerSetting.DbCode} - BMS {version.Major}.{version.Minor}"


		'update the announcement counter
		Dim timer = New Timers.Timer(TimeSpan.FromMinutes(2).TotalMilliseconds)
		' System.Timers.Timer raises Elapsed on a thread-pool thread, and with AutoReset at its
		' default it repeats every 120000 ms. UpdateAnnouncementCount is therefore called off the
		' UI thread.
		AddHandler timer.Elapsed, Sub(s, a)
									  UpdateAnnouncementCount()
								  End Sub
		timer.Start()

		' ReminderTimer first fires after 10 seconds; later runs use the five-minute interval set
		' in the reminder-count handler.
		ReminderTimer = New Timers.Timer(TimeSpan.FromSeconds(10).TotalMilliseconds)
		ReminderTimer.Start()

		' A changed Announcement triggers an immediate recount instead of waiting for the timer;
		' the exact type match means subclasses of Announcement do not trigger it.
		AddHandler ObjectChangedNotification, Sub(obj)
												  If obj.GetType() Is GetType(Announcement) Then
													  UpdateAnnouncementCount()
												  End If
											  End Sub

		' The announcement timer is disposed together with the form when it closes.
		DisposeOnClose.Add(timer)

		' Server information loads on a worker task, so the form load does not wait for it.
		Task.Run(Sub() LoadServerInformation())

		UpdateMaxTabWidth()

		' The controller is bound to the gcTools grid, whose card rows the double-click handler
		' reads back.
		ToolDisplayController = New ToolDisplayController(gcTools)
		ToolDisplayController.LoadLinks()


		' The server version request runs on a worker task, keeping that round trip off the UI
		' thread during load.
		Task.Run(Sub()
					 Dim ServerToolTip = New SuperToolTip()
					 Dim ServerTooltipArgs = New SuperToolTipSetupArgs()
					 With ServerTooltipArgs
						 .AllowHtmlText = DefaultBoolean.True
						 .Title.Text = "Server Information"
						 Dim contents = New System.Text.StringBuilder()
						 Dim ServerVersion = CommunicationModule.CurrentBmsClient.ServerVersion(ClientModule.ClientId)
						 contents.AppendLine($"Version: {ServerVersion.Major}.{ServerVersion.Minor}.{ServerVersion.Build}")
						 .Contents.Text = contents.ToString()
					 End With

					 UIThreadInvoke(Sub()

											End Sub)


				 End Sub)

		'Background image for all mdi children
		For Each child As Control In Controls
			' The MdiClient is the control that hosts the child forms, so it gets the form's own
			' BackgroundImage.
			If TypeOf child Is MdiClient Then
				CType(child, MdiClient).BackgroundImage = BackgroundImage

			End If

		Next

		' Only the SettingsData column of the logged-in user's row is fetched; each menu check is
		' the inverse of the stored show flag.
		Dim x = Session.Query(Of User)().Where(Function(u) u.ID = CType(Me, BaseForm).Session.UserId).Select(Function(u) u.SettingsData).FirstOrDefault
		Dim settings = UserSetting.FromJson(Nothing, x)
		mnuFormHideHeaders.Checked = Not settings.ShowHeader
		mnuHideTaskThumbnails.Checked = Not settings.ShowThumbnails


		'load up the handlers for the recent list
		DefaultFormHandler.Handler.RecentItemHandlers.Add(GetType(Sale), New RecentItemHandler(GetType(Sale), mnuSaleRecent))
		' Each entity type is paired with the recent-items submenu it fills; Entity feeds the
		' client menu.
		DefaultFormHandler.Handler.RecentItemHandlers.Add(GetType(Dealer), New RecentItemHandler(GetType(Dealer), mnuDealerRecent))
		DefaultFormHandler.Handler.RecentItemHandlers.Add(GetType(Entity), New RecentItemHandler(GetType(Entity), mnuClientRecent))


		UpdateUI()


		' Menu order follows this list; each entry holds width, height, aspect ratio and a
		' description.
		Dim resol As New List(Of Resolution)

		resol.Add(New Resolution(1280, 768, "5:3", "WXGA - Typical 15"" laptop"))
		resol.Add(New Resolution(1366, 768, "~16:9", "WXGA - Typical HD res 15"" laptops"))
		resol.Add(New Resolution(1440, 900, "16:10", "WXGA+ - Typical High Res 15"" laptops, up to 19"" widescreens"))
		resol.Add(New Resolution(1680, 1050, "16:10", "WSXGA+ - Typical 17"" laptops, up to 22"" widescreens"))
		resol.Add(New Resolution(1920, 1200, "16:10", "WUXGA - Typical 17"" High Res Laptops, up to 30"" widescreens"))
		resol.Add(New Resolution(1024, 768, "4:3", "XVGA - up to 15"" CRT, up to 17"" LCD"))
		resol.Add(New Resolution(1280, 1024, "5:4", "SXGA - up to 17"" CRT, up to 17"" High Res LCD "))
		resol.Add(New Resolution(1400, 1050, "4:3", "SXGA+ - 19"" CRT, up to 20"" High Res LCD"))
		resol.Add(New Resolution(1600, 1200, "4:3", "UXGA - up to 19"" High Res CRT"))

		Dim resolutionMenuItem As BarButtonItem
		' Each Resolution rides in the item's Tag, where ChangeResolution_Click can read it back.
		For Each aResolution In resol
			resolutionMenuItem = New BarButtonItem
			resolutionMenuItem.Caption = aResolution.Title
			resolutionMenuItem.Tag = aResolution
			AddHandler resolutionMenuItem.ItemClick, AddressOf ChangeResolution_Click
			mnuViewSize.AddItem(resolutionMenuItem)
		Next

		' Refreshes the reminder count once at load, independently of the 10-second first tick of
		' ReminderTimer.
		GridCallbackManager1.RefreshMyReminderCount()

		' Document tabs show the icon of the form they hold.
		TabbedView1.DocumentProperties.UseFormIconAsDocumentImage = True

	End Sub

	''' <summary>
	''' Measures a long sample caption with the tab header appearance, limited to 300 pixels. It
	''' then scales the result by Client.TabSize: 0 adds 20, 1 takes 70% plus 20, -1 sets 0, and any
	''' other value keeps the measured width. A measured 250 becomes 270 at 0 or 195 at 1.
	''' </summary>
	Private Sub UpdateMaxTabWidth()
		Using acontrol = Me.CreateGraphics()
			Dim objectAppearance = New AppearanceObject(AppearanceDefault.Control)
			Using graphicsCache = New GraphicsCache(acontrol)
				Dim maxWidth = CInt(TabbedView1.AppearancePage.Header.CalcTextSize(graphicsCache, "Sale xxxxxx Company XYZ Incorporated", 300).Width)
				If Program.Settings.Client.TabSize = 0 Then
					'medium
					maxWidth += 20
				ElseIf Program.Settings.Client.TabSize = -1 Then
					maxWidth = 0
				ElseIf Program.Settings.Client.TabSize = 1 Then
					maxWidth = CInt((maxWidth * 0.7) + 20)
				End If

				TabbedView1.DocumentProperties.MaxTabWidth = CInt(maxWidth)

				' Normal headers cut overlong text with a trailing ellipsis; hot-tracked headers
				' use path-style ellipsis instead.
				TabbedView1.AppearancePage.Header.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
				TabbedView1.AppearancePage.Header.Options.UseTextOptions = True

				TabbedView1.AppearancePage.HeaderHotTracked.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisPath
				TabbedView1.AppearancePage.HeaderHotTracked.Options.UseTextOptions = True
			End Using
		End Using

	End Sub

	Private Sub frmMain_Resize(sender As Object, e As EventArgs) Handles Me.Resize
		' While the user is dragging the border, fResizing suppresses repaints, so there is one
		' repaint at ResizeEnd instead of one per Resize event.
		If fResizing = False Then Me.Refresh()
	End Sub

	Private Sub frmMain_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin
		fResizing = True
	End Sub

	Private Sub frmMain_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
		fResizing = False
		Me.Refresh()
	End Sub

	Private Sub frmMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown
	End Sub

#End Region

	''' <summary>
	''' Shows the count, or "(none)" for zero or less, then restarts ReminderTimer with a
	''' five-minute interval for the next refresh.
	''' </summary>
	Private Sub GridCallbackManager1_ReminderCountChanged(newCount As Integer) Handles GridCallbackManager1.ReminderCountChanged
		If newCount > 0 Then
			ReminderPanel.Text = "My Reminders (" & newCount & ")"
		Else
			ReminderPanel.Text = "My Reminders (none)"
		End If

		ReminderTimer.Interval = TimeSpan.FromMinutes(5).TotalMilliseconds
		ReminderTimer.Start()
	End Sub


	''' <summary>
	''' Only a double-click on a card whose QuoteTool FileName starts with "http" opens anything;
	''' Process.Start hands the text to the shell, which opens it in the default handler.
	''' </summary>
	Private Sub GridControl1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles gcTools.MouseDoubleClick
		Dim hitInfo = lvTools.CalcHitInfo(e.Location)
		If hitInfo.InCard Then
			Dim obj = TryCast(lvTools.GetRow(hitInfo.HitCard.RowHandle), QuoteTool)
			If obj IsNot Nothing AndAlso obj.FileName IsNot Nothing AndAlso obj.FileName.ToString.StartsWith("http") Then
				Process.Start(obj.FileName)
			End If
		End If
	End Sub

	''' <summary>
	''' Maps True to Always and False to Never for bar item visibility.
	''' </summary>
	Private Function IsVisible(ByVal Value As Boolean) As BarItemVisibility
		If Value Then Return BarItemVisibility.Always
		'if false then
		Return BarItemVisibility.Never
	End Function

	Private Sub mnuClearCache_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuClearCache.ItemClick

		' Only Yes clears anything; No and Cancel both leave every cache untouched.
		If XtraMessageBox.Show("This will force BMS to re-collect lookups such as Users/Dealers/Status/Types etc. from the database" & Environment.NewLine & Environment.NewLine &
							   "This is useful if an administration or dealer manager has added Users/Dealers or has changed Status/Type fields" & Environment.NewLine & Environment.NewLine &
							   "Are you sure you wish to clear the cache?", "Clear cache",
							   MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
			' The wait indicator covers every clearing step and the UI refresh.
			Using New WaitHelper
				' The lock serialises this Clear with any other code that locks ViewCache.
				SyncLock ViewCache
					ViewCache.Clear()
				End SyncLock

				CommunicationModule.CurrentBmsClient.CacheManager.ClearCache()
				EntityDataInfo.Cache.UpdateData()


				' After the user security cache is cleared, UpdateUI runs again against the
				' reloaded data.
				SecuritySystem.ClearUserCache()
				UpdateUI()

			End Using
		End If

	End Sub

	Private Sub mnuConfigureBMS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuConfigureBMS.ItemClick
		DefaultFormHandler.Handler.OpenForm(Of frmAdmin)(True)
	End Sub

	Private Sub mnuDealerGroup_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuDealerGroupMonitor.ItemClick
		DefaultFormHandler.Handler.OpenMonitor(Of DealerGroup)()
	End Sub


	Private Sub mnuEditReport_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuEditReport.ItemClick
		' The designer opens only if the current user holds the ModifyReport permission; otherwise
		' a warning is shown.
		If SecuritySystem.[Structure].Administration.ModifyReport.Allowed(Session.UserId) Then
			OpenForm(New frmReportDesigner, False)
		Else
			XtraMessageBox.Show("You do not have permission to view this feature", "No Access", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		End If
	End Sub

	Private Sub mnuFormHideHeaders_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles mnuFormHideHeaders.CheckedChanged
		' BaseForm.ShowHeader takes the inverse of the menu check.
		BaseForm.ShowHeader = Not mnuFormHideHeaders.Checked
	End Sub


	Private Sub mnuHideTaskThumbnails_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuHideTaskThumbnails.CheckedChanged
		' While IsInitializing is set, neither the task bar setting nor the stored user setting
		' changes.
		If IsInitializing Then Exit Sub
		'update the settings
		Me.managerDocument.ShowThumbnailsInTaskBar = CType(IIf(mnuHideTaskThumbnails.Checked, DevExpress.Utils.DefaultBoolean.False, DevExpress.Utils.DefaultBoolean.True), DevExpress.Utils.DefaultBoolean)
		Using x As BelnorexSession = CreateSession()
			x.GetCurrentUser().Settings.ShowThumbnails = Not mnuHideTaskThumbnails.Checked
			x.CommitChanges()
		End Using
	End Sub

	Private Sub mnuImportClient_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuImportClient.ItemClick
		DefaultFormHandler.Handler.OpenForm(Of frmClientImport)(True)
	End Sub


	''' <summary>
	''' A job can only be created after a client is picked; closing the picker without OK does
	''' nothing.
	''' </summary>
	Private Sub mnuJobNew_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuJobNew.ItemClick
		Using frm As New frmSelectClient
			If frm.ShowDialog = DialogResult.OK Then
				DefaultFormHandler.Handler.OpenDetailForm(Of Job)(New FormActionCollection(New ActionNewWithClient(frm.SelectedClientID)))
			End If
		End Using
	End Sub

	Private Sub mnuSupplierMonitor_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuSupplierMonitor.ItemClick
		DefaultFormHandler.Handler.OpenMonitor(Of Supplier)()
	End Sub

	''' <summary>
	''' Opens the default mail client on a support mailto link.
	''' </summary>
	Private Sub NetSupportButton_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuRequestSupport.ItemClick
  		Process.Start("mailto:support@helpdesk.example")
	End Sub

	Private Sub pnlTools_ClosingPanel(sender As Object, e As DockPanelCancelEventArgs) Handles pnlTools.ClosingPanel, ReminderPanel.ClosingPanel
		' Closing is cancelled, and the closing panel is auto-hidden at the left edge instead.
		e.Cancel = True
		e.Panel.Dock = DockingStyle.Left
		e.Panel.Visibility = DockVisibility.AutoHide
		e.Panel.HideImmediately()

	End Sub

	''' <summary>
	''' Stops after each refresh; ReminderCountChanged restarts it with the five-minute interval.
	''' </summary>
	Private Sub ReminderTimer_Elapsed(sender As Object, e As Timers.ElapsedEventArgs) Handles ReminderTimer.Elapsed
		GridCallbackManager1.RefreshMyReminderCount()
		ReminderTimer.Stop()
	End Sub

	Private Sub RepositoryItemHyperLinkEdit1_OpenLink(sender As System.Object, e As DevExpress.XtraEditors.Controls.OpenLinkEventArgs) Handles RepositoryItemHyperLinkEdit1.OpenLink

	End Sub


	''' <summary>
	''' On Return, empty input just clears the box. Non-numeric input shows a message and exits,
	''' leaving the text and the menu open. A numeric ID with no match, e.g. "123", shows a message
	''' and then clears the box. Any other numeric ID opens the job.
	''' </summary>
	Private Sub rtxtJobOpen_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles rtxtJobOpen.KeyDown
		Dim te = DirectCast(sender, DevExpress.XtraEditors.TextEdit)
		te.DoValidate()
		If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Return Then
			If Not String.IsNullOrEmpty(te.EditValue) Then
				If Not IsNumeric(te.EditValue) Then
					XtraMessageBox.Show("Invalid Job number, please re-enter")
					Exit Sub
				Else
					' Counts jobs whose ID equals the typed value; zero covers both a missing job
					' and one hidden from the user.
					If CInt(Session.Evaluate(Of Job)(New AggregateOperand(CStr(Nothing), Nothing, Aggregate.Count, Nothing),
												New BinaryOperator(Job.Fields.ID, New OperandValue(te.EditValue), BinaryOperatorType.Equal), False, False)) = 0 Then
						XtraMessageBox.Show("Job " & te.EditValue & " does not seem to exist or you may not have security to open it, please check the number and try again")
					Else
						DefaultFormHandler.Handler.OpenDetailForm(Of Job)(CInt(te.EditValue), Nothing)
					End If
				End If
			End If
			'clear the box so we are ready for the next num
			te.EditValue = String.Empty
			te.DoValidate()
			mnuJobOpen.EditValue = String.Empty

			e.Handled = True
			managerBar.CloseMenus()
		End If
	End Sub

	''' <summary>
	''' Follows the same Return flow as the job box, checking purchase orders instead.
	''' </summary>
	Private Sub rtxtPurchaseOrderOpen_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles rtxtPurchaseOrderOpen.KeyDown
		Dim te = DirectCast(sender, DevExpress.XtraEditors.TextEdit)
		te.DoValidate()
		If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Return Then
			If Not String.IsNullOrEmpty(te.EditValue) Then
				If Not IsNumeric(te.EditValue) Then
					XtraMessageBox.Show("Invalid Purchase Order number, please re-enter")
					Exit Sub
				Else
					If CInt(Session.Evaluate(Of PurchaseOrder)(New AggregateOperand(CStr(Nothing), Nothing, Aggregate.Count, Nothing),
														   New BinaryOperator(PurchaseOrder.Fields.ID, New OperandValue(te.EditValue), BinaryOperatorType.Equal), False, False)) = 0 Then
						XtraMessageBox.Show("Purchase Order " & te.EditValue & " does not seem to exist or you may not have security to open it, please check the number and try again")
					Else
						DefaultFormHandler.Handler.OpenDetailForm(Of PurchaseOrder)(CInt(te.EditValue), Nothing)
					End If
				End If
			End If
			'clear the box so we are ready for the next num
			te.EditValue = String.Empty
			te.DoValidate()

			e.Handled = True
			managerBar.CloseMenus()
		End If
	End Sub


	''' <summary>
	''' Follows the same Return flow as the job box, checking sale files instead.
	''' </summary>
	Private Sub rtxtSaleOpen_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles rtxtSaleOpen.KeyDown
		Dim te = DirectCast(sender, DevExpress.XtraEditors.TextEdit)
		te.DoValidate()
		If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Return Then
			If Not String.IsNullOrEmpty(te.EditValue) Then
				If Not IsNumeric(te.EditValue) Then
					XtraMessageBox.Show("Invalid Sale File number, please re-enter")
					Exit Sub
				Else
					If CInt(Session.Evaluate(Of Sale)(New AggregateOperand(CStr(Nothing), Nothing, Aggregate.Count, Nothing),
												 New BinaryOperator(Sale.Fields.ID, New OperandValue(te.EditValue), BinaryOperatorType.Equal), False, False)) = 0 Then
						XtraMessageBox.Show("Sale " & te.EditValue & " does not seem to exist or you may not have security to open it, please check the number and try again")
					Else
						DefaultFormHandler.Handler.OpenDetailForm(Of Sale)(CInt(te.EditValue), Nothing)
					End If
				End If
			End If
			'clear the box so we are ready for the next num
			te.EditValue = String.Empty
			te.DoValidate()
			mnuSaleOpen.EditValue = String.Empty

			e.Handled = True
			managerBar.CloseMenus()
		End If
	End Sub

	''' <summary>
	''' Unlike the other boxes, any non-empty text is accepted. The box is cleared and the menus
	''' closed before the lookup. The dealer opens only when SearchId returns True, with the ID it
	''' fills into id.
	''' </summary>
	Private Sub rtxtDealerOpen_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles rtxtDealerOpen.KeyDown
		Dim te = DirectCast(sender, DevExpress.XtraEditors.TextEdit)
		te.DoValidate()
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Return Then
            If Not String.IsNullOrEmpty(te.EditValue) Then
                Dim text = CStr(te.EditValue)
                te.EditValue = String.Empty
                te.DoValidate()
                mnuDealerOpen.EditValue = String.Empty
                e.Handled = True
                managerBar.CloseMenus()

                Dim id = 0
                If frmSelectDealer.SearchId(Session, id, text) Then
                    DefaultFormHandler.Handler.OpenDetailForm(Of Dealer)(id, Nothing)
                End If
            End If

        End If
    End Sub

#Region " Report Rearch "

#End Region

End Class
