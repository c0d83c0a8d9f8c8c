' Partial class code for the main MDI window: menu and ribbon click handlers, lazily built
' helpers, display settings, and construction and teardown. Most handlers pass a data type or form
' type to DefaultFormHandler.Handler, which opens the matching monitor, detail form or tool
' window. Display options such as skin, font size and tab size are read from Program.Settings into
' the menu controls in the constructor, and each change is written back and saved at once. The map
' form and the report session are created on first access and reused after that. Resources that
' outlive a single handler, such as the static skin-change subscription and the DisposeOnClose
' list, are released in the Disposed handler.
Imports System.IO
Imports System.Timers
Imports DevExpress.Docs
Imports DevExpress.Utils.Drawing
Imports DevExpress.Xpo
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports Belnorex.Core.Setting
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.Extensions.ExtensionModule
Imports Belnorex.Extensions.CommunicationExtensionModule
Imports Belnorex.Licensing
Imports Belnorex.Outlook
Imports Belnorex.Reports
Imports Belnorex.Resources
Imports Belnorex.Diag
Imports Belnorex.Security.SecuritySystem
Imports Belnorex.xUi
Imports DevExpress.Xpo.DB
Partial Public Class frmMain
	Inherits xUi.BaseForm

	''' <summary>
	''' Objects collected here are disposed together, in order, when the form is disposed, and the
	''' list is then cleared.
	''' </summary>
	Private DisposeOnClose As New List(Of IDisposable)
	''' <summary>
	''' Kept in a field so the same delegate can be detached from the static StyleChanged event on
	''' dispose. A different lambda instance would not match, and the handler would stay attached.
	''' </summary>
	Private SkinStyleChangedHandler As EventHandler

	''' <summary>
	''' Reading this property forces MapForm to build the map form if it does not exist yet.
	''' </summary>
	Public ReadOnly Property Map As Mapping.BelnorexMapControl
		Get
			Return MapForm.Map
		End Get
	End Property

	''' <summary>
	''' Builds the map form on first access, caches its map in fMap, makes it an MDI child of this
	''' window and registers the map with the default form handler. Later calls return the same
	''' instance.
	''' </summary>
	Public ReadOnly Property MapForm As frmMap
		Get
			If fMapForm Is Nothing Then
				fMapForm = New frmMap
				fMap = fMapForm.Map
				fMapForm.MdiParent = Me
				DefaultFormHandler.Handler.SetMap(fMapForm.Map)
			End If
			Return fMapForm
		End Get
	End Property

	''' <summary>
	''' Wrapper that writes the new menu item back into the caller's variable. In AfterSetupReports
	''' this replaces the instance created there by New with the one actually added to the menu.
	''' </summary>
	Sub AddReportMenuButton(Of T As {New, BarItem})(ByRef BelnorexItem As BelnorexBarItem(Of T))
		BelnorexItem = AddReportMenuButton(Of T)(CType(Nothing, T))
	End Sub

	''' <summary>
	''' Wraps the item, links it into the Reports menu and keeps the returned link in BarLink. If
	''' the menu was hidden, it is made visible, so an empty Reports menu only shows up once a first
	''' button is added.
	''' </summary>
	Function AddReportMenuButton(Of T As {New, BarItem})(Optional ByRef Item As T = Nothing) As BelnorexBarItem(Of T)
		Dim aItem = New BelnorexBarItem(Of T)(Item)
		aItem.BarLink = mnuReports.AddItem(aItem)
		If mnuReports.Visibility = BarItemVisibility.Never Then mnuReports.Visibility = BarItemVisibility.Always
		Return aItem
	End Function

	''' <summary>
	''' Created lazily. The refresh handler disposes it and sets the field to Nothing, so the next
	''' read builds a fresh session.
	''' </summary>
	Private ReadOnly Property ReportSession As BelnorexSession
		Get
			If fReportSession Is Nothing Then fReportSession = DataModule.CreateSession()
			Return fReportSession
		End Get
	End Property

	''' <summary>
	''' Skipped entirely when the user lacks view rights. The running flag stops overlapping runs,
	''' and it is reset in Finally so it clears even if the task body throws.
	''' </summary>
	Public Sub UpdateAnnouncementCount()
		If Not Allowed(Security.SecuritySystem.Structure.Announcement.Access.View) Then Exit Sub
		Dim doranouther = False
		If UpdateNotificationCountRunning Then
			doranouther = True
			Exit Sub
		End If
		UpdateNotificationCountRunning = True
		Dim CountTask = Task.Factory.StartNew(Sub()
												  Try
												  Finally
													  UpdateNotificationCountRunning = False
												  End Try
											  End Sub)
	End Sub

	''' <summary>
	''' "DISABLED" is the stored sentinel for no skinning. It hides the skin menu and flips the
	''' toggle caption to offer the opposite action.
	''' </summary>
	Public Sub UpdateSkinningMenu()
		If Program.Settings.Client.Skin = "DISABLED" Then
			SkinMenu.Visibility = BarItemVisibility.Never
			btnSkinningDisabled.Caption = "Enable Skinning"
		Else
			SkinMenu.Visibility = BarItemVisibility.Always
			btnSkinningDisabled.Caption = "Disable Skinning"
		End If
		' The palette item only applies to skins in the Default category. An empty palette name is
		' shown as "Standard", for example "Skin Pallette (Standard)".
		If DevExpress.Skins.SkinCollectionHelper.GetSkinCategory(DevExpress.LookAndFeel.UserLookAndFeel.Default.ActiveSkinName) = DevExpress.Skins.SkinCategory.Default Then
			SkinPallette.Caption = String.Format("Skin Pallette ({0})", If(String.IsNullOrEmpty(DevExpress.LookAndFeel.UserLookAndFeel.Default.ActiveSvgPaletteName), "Standard", DevExpress.LookAndFeel.UserLookAndFeel.Default.ActiveSvgPaletteName))
			SkinPallette.Visibility = BarItemVisibility.Always
		Else
			SkinPallette.Visibility = BarItemVisibility.Never
		End If
	End Sub

	''' <summary>
	''' Adds a "Refresh Report Listing" button at the end of the Reports menu, starting a new group.
	''' Clicking it drops the cached report session and reruns SetupReports without awaiting it.
	''' </summary>
	Protected Overridable Sub AfterSetupReports()
		Dim RefreshReports As New BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
		AddReportMenuButton(RefreshReports)
		RefreshReports.BarLink.BeginGroup = True
		RefreshReports.Show("Refresh Report Listing", Images.RefreshSvg)
		AddHandler RefreshReports.ItemClick, Sub()
												 ReportSession.Dispose()
												 fReportSession = Nothing
												 DoNotAwait(SetupReports)
											 End Sub
	End Sub

	''' <summary>
	''' Empty by default. Derived forms can override it to run code before the reports are set up.
	''' </summary>
	Protected Overridable Sub BeforeSetupReports()
	End Sub

	Private Sub BarButtonItem1_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuJobMonitor.ItemClick
		DefaultFormHandler.Handler.OpenMonitor(Of Data.Objects.Job)()
	End Sub

	Private Sub BarButtonItem1_ItemClick_1(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
		DefaultFormHandler.Handler.OpenMonitor(Of Data.Objects.Project)()
	End Sub

	Private Sub BarButtonItem1_ItemClick_2(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
		DefaultFormHandler.Handler.OpenMonitor(Of Data.Objects.PurchaseOrder)()
	End Sub

	Private Sub BarButtonItem1_ItemClick_3(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuPartsRequested.ItemClick
		DefaultFormHandler.Handler.OpenForm(Of frmPartsRequestedMonitor)(True)
	End Sub

	Private Sub BarButtonItem1_ItemClick_4(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuUserHardware.ItemClick
		DefaultFormHandler.Handler.OpenForm(Of frmUserHardwareMonitor)(True)
	End Sub

	Private Sub BarButtonItem12_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuClientMonitor.ItemClick
		DefaultFormHandler.Handler.OpenMonitor(Of Data.Objects.Entity)()
	End Sub

	Private Sub btnSURawAdmin_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSURawAdmin.ItemClick
		DefaultFormHandler.Handler.OpenForm(Of xWinClient.frmAdministration)(True)
	End Sub

	Private Sub btnSUMaintenance_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSUMaintenance.ItemClick
		DefaultFormHandler.Handler.OpenForm(Of frmMaintenance)(True)
	End Sub

	Private Sub BarButtonItem17_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem17.ItemClick
		DefaultFormHandler.Handler.OpenDetailForm(Of Data.Objects.Announcement)()
	End Sub

	Private Sub BarButtonItem18_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAnnouncementMonitor.ItemClick
		DefaultFormHandler.Handler.OpenMonitor(Of Data.Objects.Announcement)()
	End Sub

	Private Sub BarButtonItem18_ItemClick_1(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuReminderManager.ItemClick
		DefaultFormHandler.Handler.OpenForm(Of frmReminderManager)(True)
	End Sub

	Private Sub BarButtonItem22_ItemClick_1(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem22.ItemClick
		DefaultFormHandler.Handler.OpenForm(Of frmSaleDynamicReport)(True)
	End Sub

	Private Sub BarButtonItem25_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuUserMonitor.ItemClick
		DefaultFormHandler.Handler.OpenMonitor(Of Data.Objects.User)()
	End Sub

	Private Sub BarButtonItem25_ItemClick_1(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuClientNew.ItemClick
		DefaultFormHandler.Handler.OpenDetailForm(Of Data.Objects.Entity)()
	End Sub

	Private Sub BarButtonItem31_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuNoteActivity.ItemClick
		DefaultFormHandler.Handler.OpenForm(Of frmNoteActivity)(True)
	End Sub

	''' <summary>
	''' Opens a modal client picker on the form's session and opens the chosen client's detail form
	''' only if the dialog returns OK. The Using block disposes the picker afterwards.
	''' </summary>
	Private Sub BarButtonItem32_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuClientOpen.ItemClick
		Using aForm = New frmSelectClient(DirectCast(Session, UnitOfWork))
			If aForm.ShowDialog() = DialogResult.OK Then
				DefaultFormHandler.Handler.OpenDetailForm(Of Data.Objects.Entity)(aForm.SelectedClientID, Nothing)
			End If
		End Using
	End Sub

	Private Sub BarButtonItem33_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuUserCurrentOpen.ItemClick
		DefaultFormHandler.Handler.OpenDetailForm(Of Data.Objects.User)(Session.UserId, Nothing)
	End Sub

	Private Sub BarButtonItem34_ItemClick_1(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem34.ItemClick
		DefaultFormHandler.Handler.OpenForm(Of frmMyStatistics)(True)
	End Sub

	Private Sub BarButtonItem37_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuInventoryNew.ItemClick
		DefaultFormHandler.Handler.OpenMonitor(Of Data.Objects.Part)()
	End Sub

	Private Sub BarButtonItem38_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuSaleMobileMonitor.ItemClick
		DefaultFormHandler.Handler.OpenMonitor(Of frmSaleMobileMonitor)()
	End Sub

	''' <summary>
	''' Throws straight out of the click handler. Nothing here catches it.
	''' </summary>
	Private Sub BarButtonItem40_ItemClick_1(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuTestException.ItemClick
		Throw New Exception("This was a test exception")
	End Sub

	Private Sub BarButtonItem5_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuDealerMonitor.ItemClick
		DefaultFormHandler.Handler.OpenMonitor(Of Data.Objects.Dealer)()
	End Sub

	Private Sub BarButtonItem5_ItemClick_1(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuProjectNew.ItemClick
		DefaultFormHandler.Handler.OpenDetailForm(Of Data.Objects.Project)()
	End Sub

	''' <summary>
	''' Passes an empty argument array to OpenForm instead of using the shorter overload.
	''' </summary>
	Private Sub bnnNewSale_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuSaleNew.ItemClick
		DefaultFormHandler.Handler.OpenForm(Of frmSaleNew)(True, Nothing, FormHandlerBase.OpenFormType.Normal, New Object() {})
	End Sub

	Private Sub btnAgreementReconciliation_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAgreementReconciliation.ItemClick
		DefaultFormHandler.Handler.OpenForm(Of frmAgreementReconciliation)(True)
	End Sub

	''' <summary>
	''' Writes the compressed copy beside the original with "_compressed" before the extension. For
	''' example, C:\docs\a.pdf becomes C:\docs\a_compressed.pdf.
	''' </summary>
	Private Sub btnCompress_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCompress.ItemClick
		Using aFileDialog = New OpenFileDialog
			aFileDialog.Filter = "PDF Files|*.pdf"
			aFileDialog.Title = "Select PDF"
			If aFileDialog.ShowDialog = DialogResult.OK Then
				managerSplash.ShowWaitForm()
				If IO.File.Exists(aFileDialog.FileName) Then
					Dim aCompressedPath = Path.Combine(Path.GetDirectoryName(aFileDialog.FileName), Path.GetFileNameWithoutExtension(aFileDialog.FileName) & "_compressed" & Path.GetExtension(aFileDialog.FileName))
					Try
						' LongRunning asks the scheduler for a dedicated thread, since compression
						' can take long enough to tie up a pool thread.
						Dim aCompressTask = New Task(Sub()
														 aFileDialog.FileName.CompressPdf(aCompressedPath)
													 End Sub, TaskCreationOptions.LongRunning)
						' Runs whether compression succeeded or failed. It reports the full
						' exception text on failure and always closes the wait form.
						aCompressTask.ContinueWith(Sub(t)
													   If t.Exception IsNot Nothing Then XtraMessageBox.Show("Error occurred, could not compress, error: " & Environment.NewLine & t.Exception.ToFullMessage)
													   managerSplash.CloseWaitForm()
												   End Sub)
						aCompressTask.Start()
					Catch ex As Exception
					End Try
				End If
			End If
		End Using
	End Sub

	Private Sub btnExit_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuExit.ItemClick
		Close()
	End Sub

	''' <summary>
	''' The three font buttons act as a radio group. Un-pressing the active button presses it again,
	''' and pressing another saves its size (0 normal, 1 large, 2 massive) and releases the other
	''' two. Each release fires that button's own handler, but there Down is False and the saved
	''' size no longer matches, so neither branch runs. For example, from size 0, pressing Large
	''' saves 1 and clears Normal, and Normal's handler then does nothing.
	''' </summary>
	Private Sub btnFontLarge_DownChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFontLarge.DownChanged
		If Program.Settings.Client.FontSize = 1 And btnFontLarge.Down = False Then
			btnFontLarge.Down = True
		ElseIf btnFontLarge.Down = True Then
			Program.Settings.Client.FontSize = 1
			Program.Settings.Save()
			btnFontNormal.Down = False
			btnFontMassive.Down = False
		End If
	End Sub

	Private Sub btnFontMassive_DownChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFontMassive.DownChanged
		If Program.Settings.Client.FontSize = 2 And btnFontMassive.Down = False Then
			btnFontMassive.Down = True
		ElseIf btnFontMassive.Down = True Then
			Program.Settings.Client.FontSize = 2
			Program.Settings.Save()
			btnFontNormal.Down = False
			btnFontLarge.Down = False
		End If
	End Sub

	Private Sub btnFontNormal_DownChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFontNormal.DownChanged
		If Program.Settings.Client.FontSize = 0 And btnFontNormal.Down = False Then
			btnFontNormal.Down = True
		ElseIf btnFontNormal.Down = True Then
			Program.Settings.Client.FontSize = 0
			Program.Settings.Save()
			btnFontLarge.Down = False
			btnFontMassive.Down = False
		End If
	End Sub

	Private Sub btnMobileReconciliation_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnMobileReconciliation.ItemClick
		DefaultFormHandler.Handler.OpenForm(Of frmMobileReconciliation)(True)
	End Sub

	Private Sub btnMobileStock_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnMobileStock.ItemClick
		DefaultFormHandler.Handler.OpenForm(Of frmMobileStock)(True)
	End Sub

	Private Sub btnSaleMonitor_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuSaleMonitor.ItemClick
		DefaultFormHandler.Handler.OpenMonitor(Of Data.Objects.Sale)()
	End Sub

	''' <summary>
	''' Toggles between the "DISABLED" sentinel and "Office 2016 Colorful" and saves. The visuals
	''' are reapplied before the menu is refreshed, so the menu reflects the newly active skin.
	''' </summary>
	Private Sub btnSkinningDisabled_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSkinningDisabled.ItemClick
		If Program.Settings.Client.Skin = "DISABLED" Then
			Program.Settings.Client.Skin = "Office 2016 Colorful"
			Program.Settings.Save()
		Else
			Program.Settings.Client.Skin = "DISABLED"
			Program.Settings.Save()
		End If
		Program.UpdateUIVisuals()
		UpdateSkinningMenu()
	End Sub

	''' <summary>
	''' Saves the settings, then has each open form that is a BaseDetailForm recompute its tab
	''' title.
	''' </summary>
	Private Sub btnUseShortTitles_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuTabUseShortTitles.ItemClick
		Program.Settings.Save()
		For Each aForm In Program.OpenForms
			If TypeOf aForm Is xUi.BaseDetailForm Then CType(aForm, BaseDetailForm).UpdateTitle()
		Next
	End Sub

	''' <summary>
	''' Marks ReRun before closing so that Program can log in again after this window closes. The
	''' close still goes through the FormClosing confirmation.
	''' </summary>
	Private Sub ChangeLoginButton_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuLogout.ItemClick
		Program.ReRun = True
		Close()
	End Sub

	''' <summary>
	''' Has no Handles clause, so it only runs where it is attached in code. Items whose Tag is
	''' missing or is not a Resolution are ignored.
	''' </summary>
	Private Sub ChangeResolution_Click(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
		If e.Item.Tag Is Nothing Then Exit Sub
		If TypeOf (e.Item.Tag) Is Resolution Then
			Program.MainForm.Size = DirectCast(e.Item.Tag, Resolution).Size
		End If
	End Sub

	''' <summary>
	''' Buttons are matched by caption text, so renaming a button's caption silently disconnects it.
	''' Unknown captions do nothing.
	''' </summary>
	Private Sub DockPanel1_CustomButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.ButtonEventArgs) Handles pnlTools.CustomButtonClick
		Select Case e.Button.Properties.Caption
			Case "Refresh"
				ToolDisplayController.LoadLinks()
			Case "Settings"
				DefaultFormHandler.Handler.OpenForm(Of frmAdminTools)(True)
		End Select
	End Sub

	Private Sub FeedbackButton_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuFeedback.ItemClick
		UpdateMaxTabWidth()
	End Sub

	''' <summary>
	''' StyleChanged belongs to a static look-and-feel object. Leaving the handler attached would
	''' keep this form reachable and call UpdateSkinningMenu on a disposed form.
	''' </summary>
	Private Sub frmMain_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
		If SkinStyleChangedHandler IsNot Nothing Then
			RemoveHandler DevExpress.LookAndFeel.UserLookAndFeel.Default.StyleChanged, SkinStyleChangedHandler
			SkinStyleChangedHandler = Nothing
		End If
		' Disposes the items in the order they were added. Clearing the list stops a second
		' Disposed call from disposing them again.
		If DisposeOnClose.Count > 0 Then
			For i = 0 To DisposeOnClose.Count - 1
				DisposeOnClose(i).Dispose()
			Next
			DisposeOnClose.Clear()
		End If
	End Sub

	Private Sub frmMain_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
	End Sub

	Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
		' Asks only if no earlier handler has already cancelled the close. Any answer other than
		' Yes, including No, cancels it.
		If e.Cancel = False AndAlso XtraMessageBox.Show("Are you sure you wish to close BMS?", "Close", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) <> DialogResult.Yes Then e.Cancel = True
	End Sub

	''' <summary>
	''' Starts at 0, before any announcement has been recorded.
	''' </summary>
	Private LastImportantAnnouncementId As Integer = 0
	''' <summary>
	''' A System.Timers.Timer raises Elapsed on a thread-pool thread unless a SynchronizingObject is
	''' set.
	''' </summary>
	Private WithEvents ReminderTimer As New Timers.Timer

	Public Sub New()
		InitializeComponent()
		GridCallbackManager1.UserID = Session.UserId

		' Icon choice: a bug icon when a debugger is attached; otherwise a demo icon when the
		' working directory contains "demo" (case-insensitive); otherwise the standard icon.
		If Debugger.IsAttached Then
			Icon = Images.belnoRexIconBug
			IconPNG = Images.belnoRexIconBug161
		Else
			If Environment.CurrentDirectory.ToLower().Contains("demo") Then
				Icon = Images.belnoRexBMS_Demo
				IconPNG = Images.belnoRexBMSDemo16
			Else
				Icon = Images.BMS_Icon
				IconPNG = Images.BMS_Icon_16
			End If
		End If
		' The background image is optional and is loaded only if mainbackground.png sits beside
		' the executable.
		Dim backgroundPath = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "mainbackground.png")
		If File.Exists(backgroundPath) Then BackgroundImage = Image.FromFile(backgroundPath)
		' Any skin change, including one made elsewhere, refreshes the skin menu through this
		' stored handler.
		SkinStyleChangedHandler = Sub(o As Object, e As EventArgs)
									  UpdateSkinningMenu()
								  End Sub
		AddHandler DevExpress.LookAndFeel.UserLookAndFeel.Default.StyleChanged, SkinStyleChangedHandler

		mnuUseSmallMenuIcons.Down = Program.Settings.Client.UseSmallMenuIcons
		mnuUseLegacyTBSPTRDPClient.Down = Program.Settings.Client.UseLegacyRDPClient
		Session = DataModule.CreateSession
		' Maps the saved font size to its button. Values outside 0 to 2 leave all three unpressed.
		If Program.Settings.Client.FontSize = 0 Then
			btnFontNormal.Down = True
		ElseIf Program.Settings.Client.FontSize = 1 Then
			btnFontLarge.Down = True
		ElseIf Program.Settings.Client.FontSize = 2 Then
			btnFontMassive.Down = True
		End If
		' Saved tab size values: 0 is standard, -1 is no limit and 1 is small. Any other value
		' leaves all three unchecked.
		If Program.Settings.Client.TabSize = 0 Then
			chkTabSizeStandard.Checked = True
		ElseIf Program.Settings.Client.TabSize = -1 Then
			chkTabSizeNoLimit.Checked = True
		ElseIf Program.Settings.Client.TabSize = 1 Then
			chkTabSizeSmall.Checked = True
		End If
	End Sub
End Class
