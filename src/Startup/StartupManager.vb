' Runs the application's start in two phases. Constructing the manager does the setup that must
' exist before any form shows: error-report context, checking of launch links, settings,
' appearance and the named mutexes. Start then takes the host form and runs StartInternal on a
' thread-pool task, which loads dictionaries, sets XPO defaults, initialises reports and clears
' the view cache. Every event goes through HostForm.Invoke, so the host form must be set before
' StartInternal runs. StatusUpdateEventArgs carries a status text and an optional payload to
' StatusUpdate handlers.
Imports System.Reflection
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.Xpo
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.LookAndFeel
Imports DevExpress.Data.Filtering
Imports Belnorex.Communication
Imports Belnorex.Core.Setting
Imports Belnorex.Extensions
Imports Belnorex.Helpers
Imports Belnorex.Logging
Imports Belnorex.Paths
Imports Belnorex.Reports
Imports Belnorex.Security
Imports Belnorex.xUi
Imports Belnorex.xUtils
Imports Belnorex.xWinClient
Imports Belnorex.Data

Namespace Startup
Public Class StartupManager
    Private HostForm As Form
#Region "Events"
    Public Event StatusUpdate(ByVal sender As Object, ByVal e As StatusUpdateEventArgs)
    Public Event CloseApplication()
    Public Event StartupComplete()
#End Region
    Sub Start(ByVal HostForm As Form)
        Me.HostForm = HostForm
        Trace.WriteLine("Startup Manager Start")
        ' A close asked for while the launch links were processed is raised once the host form exists.
        If CloseRequested Then
            HostForm.Invoke(Sub()
                                RaiseEvent CloseApplication()
                            End Sub)
            Return
        End If
        ' The continuation runs whether StartInternal succeeds or fails. A failure is reported on
        ' the host form's thread and then closes the start, as StartupComplete is never raised.
        Task.Run(AddressOf StartInternal).ContinueWith(
                Sub(t)
                    ' A task faulted by StartInternal holds its exception wrapped in an
                    ' AggregateException, so InnerException is the one actually thrown.
                    Dim except As AggregateException = t.Exception
                    If except IsNot Nothing Then
                        HostForm.Invoke(Sub()
                                            BmsErrorReport.Report(except.InnerException)
                                            RaiseEvent CloseApplication()
                                        End Sub)
                    End If
                    HostForm = Nothing
                End Sub)
    End Sub
    
#Region "Initialise General"
    ''' <summary>
    ''' Building the manager changes global state (trace listeners, error reporting, skins, fonts,
    ''' mutexes), so it has to be constructed before Start is called.
    ''' </summary>
    Sub New()
        InitialiseCoreSettingsPriorToFormShown()
    End Sub
    ''' <summary>
    ''' Shared and public because LoadAppearanceSettings can run more than once, while
    ''' SetCompatibleTextRenderingDefault may only be called before the first window is created.
    ''' </summary>
    Public Shared HasStartupInitialised As Boolean = False
    ''' <summary>
    ''' Set when ProcessOpenArgs reports that ClientRpcProxy handled a launch link, so Start closes
    ''' instead of starting.
    ''' </summary>
    Private CloseRequested As Boolean

    ''' <summary>
    ''' Order matters: error reporting is set up before the steps that may throw, and LoadSettings
    ''' must come before LoadAppearanceSettings, which reads Settings.Client.FontSize.
    ''' </summary>
    Private Sub InitialiseCoreSettingsPriorToFormShown()
        'Startup initialiser
        'initialise settings
        EnableTraceListeners()
        EnableExceptionHandling()
        BelnorexGridLocalizer.Init()
        If ProcessOpenArgs() Then
            CloseRequested = True
        End If
        'register form handler
        DefaultFormHandler.RegisterHandler(New FormHandler)

        BelnorexDragDropLinkActionVendorCommissionInvoiceItem.Register()

        WindowsFormsSettings.FilterCriteriaDisplayStyle = FilterCriteriaDisplayStyle.Visual
        WindowsFormsSettings.FindPanelParserKind = FindPanelParserKind.Or
        WindowsFormsSettings.AnimationMode = AnimationMode.EnableAll
        'load in settings
        'this is required for things like app restore (appearance edit mode)
        'appearance settings need to be done before the forms are loaded to ensure proper initialisation
        LoadSettings()
        LoadAppearanceSettings()
        InitialiseMutex()
    End Sub


    ''' <summary>
    ''' Initiates the components and other local modules
    ''' </summary>
    Private Sub StartInternal()
        'initialise other components
        InitialiseComponents()
        Me.RaiseStatusUpdate("Clearing cache...")
        ViewCache.Clear()
        ' Reached only if every step above finished without throwing.
        HostForm.Invoke(Sub()
                            RaiseEvent StartupComplete()
                        End Sub)
    End Sub

    Private Sub RaiseStatusUpdate(ByVal Text As String, Optional ByVal Data As Object = Nothing)
        ' Invoke is synchronous, so the worker waits until each StatusUpdate handler has run on
        ' the host form's thread.
        HostForm.Invoke(Sub(t, d)
                            RaiseEvent StatusUpdate(Me, New StatusUpdateEventArgs With {.Status = t, .Data = d})
                        End Sub, {Text, Data})

    End Sub
    ''' <summary>
    ''' Initialises the various components (this may eventually become redundant as things become modularised
    ''' </summary>

    Private Sub InitialiseComponents()
        ' The base dictionary is loaded before the custom dictionary for the current user.
        DictionaryHelper.InitialiseDictionary()
        RaiseStatusUpdate("Loading Custom User Dictionary...")
        DictionaryHelper.InitialiseCustomDictionary(Program.CurrentUserID)
        ' Process-wide XPO defaults: optimistic-lock conflicts are ignored on read, there is no
        ' default session so callers must supply their own, and objects are not saved when editing
        ' ends.
        XpoDefault.OptimisticLockingReadBehavior = OptimisticLockingReadBehavior.Ignore
        XpoDefault.Session = Nothing
        XPBaseObject.AutoSaveOnEndEdit = False
        'Initialise Reports
        ReportModule.InitialiseReportExtensions()
    End Sub
    ''' <summary>
    ''' The context entries are functions, so user, dealer and uptime are read each time an entry is
    ''' called, not at startup. ContainsKey guards keep a second call from adding a duplicate key.
    ''' </summary>
    Private Sub EnableExceptionHandling()
        BmsErrorReport.InitialiseWinForms(BmsErrorReport.AppTypeEnum.Desktop)
        ' Captured by the Uptime function. Example: started 09:15 and read 2 h 5 min later gives
        ' "0:02:05:00.0000000, started at 09:15".
        Dim StartupTime = Date.Now
        If Not BmsErrorContextProvider.AdditionalData.ContainsKey("Current User") Then
            BmsErrorContextProvider.AdditionalData.Add("Current User", Function() As String
                                                                           Dim CurrentUser = SecuritySystem.GetInfo(DataModule.GetCurrentUserId, False)
                                                                           Return $"#{CurrentUser.Id} - {CurrentUser.Username} {CurrentUser.Fullname}"
                                                                       End Function)
        End If
        If Not BmsErrorContextProvider.AdditionalData.ContainsKey("Current Dealer") Then
            BmsErrorContextProvider.AdditionalData.Add("Current Dealer", Function() As String
                                                                             Dim CurrentUser = SecuritySystem.GetInfo(DataModule.GetCurrentUserId, False)
                                                                             Return $"{CurrentUser.DealerTradingName}"
                                                                         End Function)
        End If
        If Not BmsErrorContextProvider.AdditionalData.ContainsKey("Uptime") Then
            BmsErrorContextProvider.AdditionalData.Add("Uptime", Function() As String
                                                                     Dim uptime = Date.Now.Subtract(StartupTime).ToString("G")
                                                                     Return $"{uptime}, started at {StartupTime.ToString("HH:mm")}"
                                                                 End Function)
        End If
    End Sub

    Private Function ProcessOpenArgs() As Boolean
        If OpenArgs.Length > 0 Then
            Trace.WriteLine($"OpenArgs are ""{String.Join(" ", OpenArgs)}""")
            Trace.WriteLine("Checking args")
            For Each arg In OpenArgs
                Trace.WriteLine($"Checking arg {arg}")
                If arg.ToLower.StartsWith("pririvel://") Then
                    Trace.WriteLine("Matches starts with pririvel://")
                    Try
                        Trace.WriteLine("Trying to process URL")
                        Dim Handled As Boolean = ClientRpcProxy.TryProcessUrl(arg)
                        If Not Handled Then
                            Trace.WriteLine("Return false, sending UrlToProcess for this instance to handle instead")
                            UrlToProcess = arg
                            Exit For
                        Else
                            Return True
                        End If
                    Catch ex As Exception
                        Trace.WriteLine($"Exception: {ex.ToFullMessage}")
                    End Try
                End If
            Next
            Trace.WriteLine("Finished with open args")
        End If

        If OpenArgs IsNot Nothing AndAlso OpenArgs.Length > 0 Then
            For Each arg In OpenArgs
                ' Exact match, ignoring case, so "/DEBUG" counts but "/debug1" does not.
                If arg.ToLower = "/debug" Then
                    IsDebugging = True
                End If
            Next
        End If
        Return False
    End Function

    Private Sub LoadSettings()
        ' The settings file sits under the base storage path. LocalServer and LocalRemoteHost
        ' below are taken from its RemoteHosts.
        Settings = XmlClientSettingStore.Load(Path.Combine(DataPathsModule.GetBaseStoragePath(), "pririVel.settingdata"))
        ' The server text "debug" logs in to the BMS server on this machine, if the server list has one.
        LocalServer = Server.FindLocal(Settings.RemoteHosts)
        ' Null-conditional, so LocalRemoteHost is Nothing when no local server is found.
        LocalRemoteHost = LocalServer?.Site
    End Sub

    ''' <summary>
    ''' Public and shared so it can be run again. Font sizes: setting 0 gives 8.25, 1 gives 9.5 and
    ''' 2 gives 11; any other value keeps 8.25. Example: setting 2 gives Segoe UI at 11 pt.
    ''' </summary>
    Public Shared Sub LoadAppearanceSettings()
        ' Added again below: the default skin set here is not stored over the user's, and a later run adds no second handler.
        RemoveHandler UserLookAndFeel.Default.StyleChanged, AddressOf UserLookAndFeel_StyleChanged
        Dim FontSize As Single = 8.25
        'Appearance
        Select Case Settings.Client.FontSize
            Case 0
                FontSize = 8.25
            Case 1
                FontSize = 9.5
            Case 2
                FontSize = 11
        End Select
        ' Runs only on the first call; every later call skips it.
        If Not HasStartupInitialised Then Application.SetCompatibleTextRenderingDefault(False)
        HasStartupInitialised = True
        WindowsFormsSettings.SetDPIAware()
        WindowsFormsSettings.EnableFormSkins()
        DevExpress.XtraEditors.WindowsFormsSettings.DefaultLookAndFeel.SetSkinStyle("Office 2016 Colorful")
        DevExpress.XtraEditors.WindowsFormsSettings.AllowPixelScrolling = DevExpress.Utils.DefaultBoolean.True
        ' The same font object is shared by menus, bar items, the main menu and the document
        ' manager views.
        AppearanceObject.DefaultFont = New Font("Segoe UI", FontSize)
        AppearanceObject.DefaultMenuFont = AppearanceObject.DefaultFont
        BarAndDockingController.Default.AppearancesBar.ItemsFont = AppearanceObject.DefaultFont
        BarAndDockingController.Default.AppearancesBar.MainMenu.Font = AppearanceObject.DefaultFont
        BarAndDockingController.Default.AppearancesDocumentManager.View.Font = AppearanceObject.DefaultFont

        AddHandler UserLookAndFeel.Default.StyleChanged, AddressOf UserLookAndFeel_StyleChanged
        Program.UpdateUIVisuals()
    End Sub
    ''' <summary>
    ''' Clears the trace listeners
    ''' </summary>
    Sub EnableTraceListeners()
        ' Removes every listener, the default one included, so the Trace.WriteLine calls in this
        ' class write nowhere until a listener is added.
        Trace.Listeners.Clear()
    End Sub
    ''' <summary>
    ''' A working directory whose path contains "demo" (any case) gets separate mutex names. The
    ''' Global\ mutex is visible across sessions, the other only within the current session. Neither
    ''' is owned on creation, and creation errors are swallowed.
    ''' </summary>
    Private Sub InitialiseMutex()
        Dim MutexName As String = "BMSMutex"
        If Environment.CurrentDirectory.ToLower.Contains("demo") Then
            MutexName = "BMSDemoMutex"
        End If
        Try
            BMSMutex = New Threading.Mutex(False, MutexName, False)
            BMSGlobalMutex = New Threading.Mutex(False, $"Global\{MutexName}", False)
        Catch ex As Exception
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' This just attempts to load other assemblies that may not have been loaded yet - there is probably a better way to do this.
    ''' </summary>
    Private Sub PreloadAssemblies()
        Dim CurrentAssemblys = New List(Of Assembly)(AppDomain.CurrentDomain.GetAssemblies)
        Dim ExistingAssLocations As New List(Of String)
        CurrentAssemblys.ForEach(
            Sub(ass)
                ' Dynamic assemblies have no file location, and reading Location on them throws,
                ' so they are skipped.
                If Not ass.IsDynamic Then
                    ExistingAssLocations.Add(ass.Location)
                End If
            End Sub)
        Dim files = New List(Of String)(Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "*.dll"))
        Dim Assemblies As New List(Of String)
        files.ForEach(
            Sub(filePath)
                ' A plain string comparison, so the same file given with different case or path
                ' form counts as not loaded.
                If Not ExistingAssLocations.Contains(filePath) Then
                    Assemblies.Add(filePath)
                End If
            End Sub)
        For Each s In Assemblies
            RaiseStatusUpdate("loading... <br>" & Path.GetFileNameWithoutExtension(s))
            Try
                AppDomain.CurrentDomain.Load(AssemblyName.GetAssemblyName(s))
            Catch ex As Exception
            End Try
        Next
    End Sub

End Class

''' <summary>
''' A plain holder for StatusUpdate that does not derive from EventArgs.
''' </summary>
Public Class StatusUpdateEventArgs
    Private _status As String
    Private _data As Object

    Public Property Status As String
        Get
            Return _status
        End Get
        Set(value As String)
            _status = value
        End Set
    End Property

    Public Property Data As Object
        Get
            Return _data
        End Get
        Set(value As Object)
            _data = value
        End Set
    End Property
End Class
End Namespace
