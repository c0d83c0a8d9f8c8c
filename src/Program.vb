' Holds the desktop client's entry point and the shared state that other code reads through this
' class. Main hands off to RunBMS, which shows a connection form on its own STA thread and polls
' it from the main thread until it connects or is dismissed. Once connected, it runs the main form
' inside a loop that repeats while ReRun is set. OpenForm and RpcServer_ProcessUrl marshal onto
' the main form's thread before touching MainForm or OpenForms. Skin state flows both ways:
' UpdateUIVisuals applies the saved settings to the look-and-feel, and
' UserLookAndFeel_StyleChanged writes the active style back to the settings and saves them.
Imports System.Threading
Imports DevExpress.Utils.Svg
Imports DevExpress.Skins
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors
Imports pririVel.Core
Imports Belnorex.Actions
Imports Belnorex.Communication
Imports Belnorex.Communication.CommunicationModule
Imports Belnorex.Communication.Services
Imports Belnorex.Core.Setting
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.Logging
Imports Belnorex.Mapping
Imports Belnorex.Reports
Imports Belnorex.Startup
Imports Belnorex.xUi
Imports Belnorex.xUtils
Imports Belnorex.Diag

Public Class Program

#Region "Fields"
	Public Shared BMSGlobalMutex As Mutex
	Public Shared BMSMutex As Mutex
	Public Shared CurrentUserID As Integer
#End Region 'Fields

#Region "Methods"

	Public Delegate Sub ObjectChangedNotificationHandler(ByVal sender As BaseObject)
	Public Shared Event ObjectChangedNotification As ObjectChangedNotificationHandler

	Public Shared fStart As frmStart
	Public Shared IsDebugging As Boolean = False
	Public Shared LocalServer As Server
	Public Shared MainContext As SynchronizationContext

	Public Shared MainForm As frmMain
	Public Shared OpenArgs() As String
	Public Shared OpenForms As New BMSFormsCollection()
	Public Shared ReRun As Boolean = False
	Public Shared RpcServer As ClientRpcServer
	Public Shared Settings As IClientSettingStore
	Public Shared Startup As StartupManager
	Public Shared UrlToProcess As String = String.Empty
	Public Const SkinningDisabled As String = "DISABLED"
	Public Shared UseTestBinding As Boolean

	''' <summary>
	''' Trace output is flushed first, with any failure ignored, so pending log lines are written
	''' before the error report is raised; the signature matches a thread exception handler.
	''' </summary>
	Public Shared Sub ExceptionOccurred(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
		Try
			Trace.Flush()
		Catch ex As Exception
		End Try
		BmsErrorReport.Report(e.Exception)
	End Sub


	''' <summary>
	''' Off the UI thread, the method re-enters itself through MainForm.Invoke and returns that
	''' call's result, so MainForm must already be set. The form is added to OpenForms before it is
	''' shown, and ChildFormClosed later removes and disposes it.
	''' </summary>
	Public Shared Function OpenForm(ByVal form As Form, Optional ByVal ShowMdi As Boolean = True) As Form
		If (MainForm.InvokeRequired) Then Return CType(MainForm.Invoke(Function() OpenForm(form, ShowMdi)), Form)

		xInfo($"Opening {form.Name}")
		OpenForms.Add(form)
		If ShowMdi Then form.MdiParent = MainForm

		Dim xtraMdiChild = TryCast(form, BaseForm)
		' Only a BaseForm whose open actions include ActionInsertTab is docked explicitly, into
		' the first document group at the action's Index; other forms take the default placement.
		' The DirectCast expects the document manager's view to be a TabbedView and throws
		' otherwise.
		If xtraMdiChild IsNot Nothing AndAlso xtraMdiChild.OpenActions.Exists(Of ActionInsertTab)() Then
			Dim actionInsertTab = xtraMdiChild.OpenActions.Get(Of ActionInsertTab)()
			Dim tabbedView = DirectCast(MainForm.managerDocument.View, DevExpress.XtraBars.Docking2010.Views.Tabbed.TabbedView)
			Dim documentImplementation = TryCast(tabbedView.AddDocument(form), DevExpress.XtraBars.Docking2010.Views.Tabbed.Document)
			If documentImplementation IsNot Nothing Then
				' NOTE: Here you should specify the group that the document should be docked into based on your needs  
				tabbedView.Controller.Dock(documentImplementation, tabbedView.DocumentGroups(0), actionInsertTab.Index)
			End If
		End If
		form.Show()
		AddHandler form.FormClosed, AddressOf ChildFormClosed
		Return form
	End Function

	''' <summary>
	''' The URL path selects a command and an id. For example, a path of "/sale/42" is trimmed to
	''' "sale/42" and split into {"sale", "42"}, which opens the Sale detail form for id 42.
	''' Commands are compared in lower case, and commands that are not listed are ignored.
	''' </summary>
	Public Shared Sub RpcServer_ProcessUrl(ByVal sender As Object, ByVal url As String)
		If MainForm.InvokeRequired Then
			MainForm.Invoke(Sub() RpcServer_ProcessUrl(sender, url))
			Return
		End If
		Dim uri As New Uri(url)
		Dim args = uri.AbsolutePath.TrimStart("/"c).Split("/"c)
		If args.Length = 0 Then Return
		Dim command = args(0)
		Dim id = String.Empty
		If args.Length > 1 Then
			id = args(1)
		End If

		Select Case command.ToLower()
			Case "note"
				Dim xRemindArgs = xUtils.ReminderUiHelper.OpenReminderArgs.FromNoteId(Convert.ToInt32(id))
				xUtils.ReminderUiHelper.OpenReminder(DefaultFormHandler.Handler, xRemindArgs)
			Case "client"
				DefaultFormHandler.Handler.OpenDetailForm(Of Entity)(Convert.ToInt32(id), Nothing)
			Case "sale"
				DefaultFormHandler.Handler.OpenDetailForm(Of Sale)(Convert.ToInt32(id), Nothing)
			Case "dealer"
				DefaultFormHandler.Handler.OpenDetailForm(Of Dealer)(Convert.ToInt32(id), Nothing)
			Case "supplier"
				DefaultFormHandler.Handler.OpenDetailForm(Of Supplier)(Convert.ToInt32(id), Nothing)
			Case "attachment"
		End Select
	End Sub

	''' <summary>
	''' Follows the same flush-then-report pattern as ExceptionOccurred, casting the unhandled
	''' exception object to Exception before reporting it.
	''' </summary>
	Public Shared Sub UnhandledExceptionOccurred(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
		Try
			Trace.Flush()
		Catch ex As Exception
		End Try
		BmsErrorReport.Report(CType(e.ExceptionObject, Exception))
	End Sub

	''' <summary>
	''' Reduced mode is taken when TerminalServerReducedVisuals is set or the saved skin equals
	''' SkinningDisabled. It turns off form skins, menu animation, shadows, link lighting and visual
	''' styles. Otherwise an empty skin setting defaults to Bezier and is saved. A palette is
	''' applied only when the skin is in the default category and a palette name is stored.
	''' </summary>
	Public Shared Sub UpdateUIVisuals()
		If TerminalServerReducedVisuals Or Settings.Client.Skin = SkinningDisabled Then
			SkinManager.DisableFormSkins()
			SkinManager.DisableMdiFormSkins()
			UserLookAndFeel.Default.SetStyle3D()
			DevExpress.XtraBars.Controls.Animator.AllowFadeAnimation = False
			DevExpress.XtraBars.BarAndDockingController.Default.PropertiesBar.MenuAnimationType = DevExpress.XtraBars.AnimationType.None
			DevExpress.XtraBars.BarAndDockingController.Default.PropertiesBar.SubmenuHasShadow = False
			DevExpress.XtraBars.BarAndDockingController.Default.PropertiesBar.AllowLinkLighting = False
			Application.VisualStyleState = VisualStyles.VisualStyleState.NoneEnabled
		Else
			SkinManager.EnableFormSkinsIfNotVista()
			SkinManager.EnableMdiFormSkins()
			Application.EnableVisualStyles()
			If String.IsNullOrEmpty(Settings.Client.Skin) Then
				Settings.Client.Skin = SkinStyle.Bezier
				Settings.Save()
			End If
			If SkinCollectionHelper.GetSkinCategory(Settings.Client.Skin) = SkinCategory.Default AndAlso Not String.IsNullOrEmpty(Settings.Client.SkinPalette) Then
				UserLookAndFeel.Default.SetSkinStyle(Settings.Client.Skin, Settings.Client.SkinPalette)
			Else
				UserLookAndFeel.Default.SetSkinStyle(Settings.Client.Skin)
			End If
		End If
	End Sub

	''' <summary>
	''' Keeps the settings in step with the active look-and-feel. A non-skin style stores
	''' SkinningDisabled, so the next UpdateUIVisuals takes the reduced branch. For skins outside
	''' the default category, the palette is cleared. The SVG palette is then refreshed with four
	''' named skin colours.
	''' </summary>
	Public Shared Sub UserLookAndFeel_StyleChanged(ByVal sender As Object, ByVal e As EventArgs)
		If UserLookAndFeel.Default.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Skin Then
			Dim currentSkin = CommonSkins.GetSkin(UserLookAndFeel.Default)
			If Settings.Client.Skin <> currentSkin.Name Then
				Settings.Client.Skin = currentSkin.Name
			End If
			If SkinCollectionHelper.GetSkinCategory(Settings.Client.Skin) = SkinCategory.Default Then
				If Settings.Client.SkinPalette <> UserLookAndFeel.Default.ActiveSvgPaletteName Then
					Settings.Client.SkinPalette = UserLookAndFeel.Default.ActiveSvgPaletteName
				End If
			Else
				Settings.Client.SkinPalette = String.Empty
			End If
			Settings.Save()
		Else
			Settings.Client.Skin = SkinningDisabled
			Settings.Save()
		End If
		Dim svgPalette = CType(SvgPaletteHelper.GetSvgPalette(UserLookAndFeel.Default, DevExpress.Utils.Drawing.ObjectState.Normal), SvgPalette)
		svgPalette.UpdateBmsDefaultColorForSkin()
		svgPalette.AddSkinColor("ControlText")
		svgPalette.AddSkinColor("Control")
		svgPalette.AddSkinColor("WindowText")
		svgPalette.AddSkinColor("Window")
	End Sub

	''' <summary>
	''' If RunBMS throws before or while the error report is initialised, the exception is shown in
	''' a plain message box instead of being reported.
	''' </summary>
	<STAThread>
	Friend Shared Sub Main(ByVal openargs() As String)
		Try
			RunBMS(openargs)
		Catch ex As Exception
			If BmsErrorReport.IsInitialised Then
				BmsErrorReport.Report(ex)
			Else
				MessageBox.Show($"Unhandled Exception: {ex.ToFullMessage()}")
			End If
		End Try
	End Sub

	''' <summary>
	''' Runs on the start thread; because the dialog is modal, that thread's message loop lasts as
	''' long as fStart is open.
	''' </summary>
	Friend Shared Sub RunStart()
		StartupManager.LoadAppearanceSettings()
		fStart.ShowDialog()
	End Sub

	Friend Shared Sub SetCurrentServerSetting(ByVal CurrentServerSetting As IRemoteSiteSetting)
		fCurrentServerSetting = CurrentServerSetting
	End Sub

	Private Shared Sub AddSkinColorToSvgPalette(ByVal SkinElementName As String)
	End Sub

	Private Shared fCurrentServerSetting As IRemoteSiteSetting

	''' <summary>
	''' Detaching the handler and removing the form from OpenForms before disposing keeps the
	''' collection limited to live forms.
	''' </summary>
	Private Shared Sub ChildFormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs)
		Dim winform = CType(sender, Form)
		RemoveHandler winform.FormClosed, AddressOf ChildFormClosed
		OpenForms.Remove(winform)
		winform.Dispose()
	End Sub

	Private Shared Sub RunBMS(ByVal openargs() As String)
		BmsErrorReport.InitialiseWinForms(BmsErrorReport.AppTypeEnum.Win)
		Program.OpenArgs = openargs

		' The context is captured from the thread that calls Main, before any form is created.
		MainContext = SynchronizationContext.Current

		Startup = New StartupManager()

		' Each pass clears the recent-item handlers, resets ReRun and builds a fresh start form
		' and thread, so a rerun begins from a clean start screen.
		Do
			DefaultFormHandler.Handler.RecentItemHandlers.Clear()
			ReRun = False
			Dim startThread As New Thread(AddressOf RunStart)
			startThread.SetApartmentState(ApartmentState.STA)

			fStart = New frmStart()
			startThread.Start()
			' Polls every 500 ms while pumping this thread's messages, and stops once the start
			' form connects, is cancelled, is disposed or leaves the normal window state.
			Do
				Thread.Sleep(500)
				Application.DoEvents()
			Loop Until (fStart.IsConnected Or fStart.IsCancelled Or fStart.IsDisposed Or fStart.WindowState <> FormWindowState.Normal)
			' When not connected, the start form is disposed on its own thread if it still has a
			' handle, with errors ignored. Leaving the outer loop then releases the mutexes and
			' exits.
			If Not fStart.IsConnected Then
				Try
					If fStart.Handle <> IntPtr.Zero Then

						fStart.Invoke(Sub()
										  fStart.Dispose()
										  fStart = Nothing
									  End Sub)
					End If
				Catch ex As Exception
				End Try
				Exit Do
			End If
			' The Using block disposes the current client at the end of each pass.
			Using CurrentBmsClient
				MainForm = New frmMain()
				RpcServer = New ClientRpcServer()
				AddHandler RpcServer.ProcessUrl, AddressOf RpcServer_ProcessUrl
				' The RPC server starts before the main form runs, so incoming URLs can arrive
				' early; RpcServer_ProcessUrl marshals them through MainForm.Invoke.
				RpcServer.Start()

				'Replace splash screen with startup form
				'Dont remove this, it is from the original code and is needed for the splashwindow on startup
				AddHandler MainForm.Shown, Sub(sender, args)
													 Try
														 ' The start form lives on its own thread, so it is
														 ' closed through its own Invoke once the main form
														 ' is shown.
														 fStart.Invoke(Sub()
															 fStart.Close()
															 fStart.Dispose()
															 fStart = Nothing
														 End Sub)
													 Catch ex As Exception
													 End Try
													 ' A launch link kept by this instance opens its record once the main form shows.
													 If Not String.IsNullOrEmpty(UrlToProcess) Then
														 RpcServer_ProcessUrl(Nothing, UrlToProcess)
														 UrlToProcess = String.Empty
													 End If
												 End Sub
				' Blocks until the main form closes. The form is then disposed and the RPC server
				' stopped, with errors ignored. If ReRun was set during the session, another pass
				' begins.
				Application.Run(MainForm)
				If Not MainForm.IsDisposed Then
					MainForm.Dispose()
				End If
				Try
					If RpcServer IsNot Nothing Then
						RpcServer.Stop()
					End If
				Catch ex As Exception
				End Try
				MainForm = Nothing
			End Using

		Loop While ReRun

		' The null-conditional calls cover runs in which neither mutex was assigned.
		BMSMutex?.Dispose()
		BMSGlobalMutex?.Dispose()
		Application.Exit()
	End Sub

	Private Shared fShowHeader As Boolean = True

	''' <summary>
	''' When True, UpdateUIVisuals takes the reduced-visuals branch regardless of the saved skin.
	''' </summary>
	Private Shared TerminalServerReducedVisuals As Boolean = False

	Private Shared TerminalServerReducedVisualsPrompted As Boolean = False

#End Region 'Methods



	''' <summary>
	''' Every read copies the current UseWebProxy setting onto the stored server setting, so callers
	''' see the latest proxy choice. The property returns Nothing until SetCurrentServerSetting has
	''' been called.
	''' </summary>
	Public Shared ReadOnly Property CurrentServerSetting As IRemoteSiteSetting
		Get
			If fCurrentServerSetting IsNot Nothing Then fCurrentServerSetting.UseWebProxy = Settings.Client.UseWebProxy
			Return fCurrentServerSetting
		End Get
	End Property

	''' <summary>
	''' FileServer and PritetroServer both return the same CurrentBmsClient object, each viewed
	''' through a different interface.
	''' </summary>
	Public Shared ReadOnly Property FileServer As IBmsClientIo
		Get
			Return CurrentBmsClient
		End Get
	End Property


	Public Shared LocalRemoteHost As IRemoteSiteSetting = Nothing

	Public Shared ReadOnly Property PritetroServer As IBmsClientPritetro
		Get
			Return CurrentBmsClient
		End Get
	End Property

End Class
