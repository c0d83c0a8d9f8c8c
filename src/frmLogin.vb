Imports Belnorex.Data
Imports Belnorex.Communication
Imports Belnorex.Communication.Services
Imports Belnorex.Core
Imports Belnorex.Core.Licensing
Imports Belnorex.Core.Setting
Imports Belnorex.Diag
Imports Belnorex.Communication.Exceptions
Imports Belnorex.Data.Logging
Imports Belnorex.Extensions
Imports DevExpress.XtraEditors
Imports Microsoft.WindowsAPICodePack.Taskbar

''' <summary>
''' Hosts one page control at a time (login, server configuration, client registration, forgot
''' password) below the title label. While a background operation runs, it swaps in a status log
''' with a loading animation. Each server operation follows the same pattern: an event handler
''' creates a fresh CancelSource and starts ServerThread. That thread starts an inner task for the
''' network work and waits on it. Result callbacks marshal back to the UI thread with Invoke before
''' they touch controls or show message boxes.
''' </summary>
Public Class frmLogin
    ''' <summary>
    ''' FormClosing sets this flag. Every fail, abort, auth-failure and success callback checks it
    ''' first and does nothing once it is set, so no message box or page switch follows the start of
    ''' closing.
    ''' </summary>
    Public IsClosing As Boolean = False
    ''' <summary>
    ''' The inner task sets this to True on its worker thread; ConnectFailed and Connected clear it.
    ''' FormClosing cancels the running operation only while it is True.
    ''' </summary>
    Public IsCommunicating As Boolean = False
    Public IsRegistering As Boolean = False
    ''' <summary>
    ''' Holds the outer task that runs TryConnect, TrySendAuthToken or TryResetPassword.
    ''' CancelConnect cancels only while this task is not yet completed. The timeout branches set it
    ''' back to Nothing.
    ''' </summary>
    Public ServerThread As Task
    ''' <summary>
    ''' A new source is created for each operation before ServerThread starts. The inner task is
    ''' built with its token, and the task body polls IsCancellationRequested between steps.
    ''' </summary>
    Public CancelSource As System.Threading.CancellationTokenSource
    Public StatusShowing As Boolean
    ''' <summary>
    ''' Backing field for CurrentPage. It keeps the current page while the status control is
    ''' showing, so HideStatus can restore that page by assigning it back.
    ''' </summary>
    Private fCurrentPage As PageEnum
    ''' <summary>
    ''' Key returned by Logs.Add for the newest status line. UpdateLastMessage uses it to rewrite
    ''' that line in place; for example, "Checking client version..." becomes "BMS Client is
    ''' current".
    ''' </summary>
    Private LastMessageKey As String
    ''' <summary>
    ''' Bundles the login values into the single object argument that the Task constructor passes on
    ''' to TryConnect.
    ''' </summary>
    Private Class ConnectThreadedArgs
        Public Property Username As String
        Public Property Password As String
        Public Property Server As String
        Public Sub New(ByVal Username As String, Password As String, Server As String)
            Me.Username = Username
            Me.Password = Password
            Me.Server = Server
        End Sub
    End Class
    ''' <summary>
    ''' Carries the username into TrySendAuthToken as the task's state object.
    ''' </summary>
    Private Class SendAuthCodeArgs
        Public Property Username As String
        Public Sub New(Username As String)
            Me.Username = Username
        End Sub
    End Class
    ''' <summary>
    ''' Carries the username, new password and token into TryResetPassword as the task's state
    ''' object.
    ''' </summary>
    Private Class ResetPasswordArgs
        Public Property Username As String
        Public Property Password As String
        Public Property Token As String

        Public Sub New(Username As String, Password As String, Token As String)
            Me.Username = Username
            Me.Password = Password
            Me.Token = Token
        End Sub
    End Class
    ''' <summary>
    ''' The connect task sets this from the version check. A non-Nothing value makes that task throw
    ''' ClientUpgradeRequiredException. The catch handler in TryConnect then reads VersionNumber,
    ''' BaseDownloadUrl and FileName from it to build the download.
    ''' </summary>
    Private UpgradeInfo As Communication.ClientUpdateInfo
    ''' <summary>
    ''' Chooses which page control CurrentPage shows. None matches no assignment, so the previous
    ''' PageControl stays in place but is still re-selected.
    ''' </summary>
    Public Enum PageEnum
        None = 0
        LoginForm = 1
        ConfigureForm = 3
        RegisterClientForm = 4
        ForgotPassword = 5
    End Enum

    ''' <summary>
    ''' Lets ErrorOccurred re-invoke itself on the UI thread with both of its arguments.
    ''' </summary>
    Private Delegate Sub ErrorOccurredInvoker(ErrorTitle As String, ex As Exception)

    Public Sub New()
        InitializeComponent()
        ' Setting the page here creates the login control, then adds and sizes it, so the form has
        ' content before it is first shown.
        Me.CurrentPage = PageEnum.LoginForm
    End Sub

    ''' <summary>
    ''' The setter swaps the page through the PageControl property, which removes the old control
    ''' and adds, places and sizes the new one. It then sets the title and caption. HideStatus
    ''' assigns the same value again to redisplay a page that ShowStatus had hidden.
    ''' </summary>
    Public Property CurrentPage As PageEnum
        Get
            Return fCurrentPage
        End Get
        Set(value As PageEnum)
            fCurrentPage = value
            Select Case fCurrentPage
                Case PageEnum.ConfigureForm
                    PageControl = ConfigureControl
                    Me.SetText("Configure BMS Servers")
                Case PageEnum.LoginForm
                    PageControl = LoginControl
                    Me.SetText("Login into BMS")
                Case PageEnum.RegisterClientForm
                    PageControl = RegisterControl
                    Me.SetText("Register BMS Client")
                Case PageEnum.ForgotPassword
                    PageControl = ForgotPasswordControl
                    Me.SetText("Reset User Password")
                Case PageEnum.None
            End Select
            ' Select moves focus into the page. The login page additionally gets FocusControl so
            ' that it can put the cursor on its own field.
            PageControl.Select()
            Dim LoginCtl = TryCast(PageControl, ctlLogin)
            If LoginCtl IsNot Nothing Then
                LoginCtl.FocusControl()
            End If
        End Set
    End Property

    Private fLoginControl As ctlLogin = Nothing
    Private fConfigureControl As ctlLoginConfigure = Nothing
    Private _forgotPasswordControl As ctlForgotPassword
    Private fRegisterControl As ctlLoginRegisterClient = Nothing
    Private fStatusControl As ctlLoginStatus
    Private fPageControl As Control

    ''' <summary>
    ''' The status control is shown on top while the page control is only hidden, not removed.
    ''' fCurrentPage is left unchanged, so HideStatus can bring the same page back. All callers run
    ''' on the UI thread: they are event handlers, or Invoke callbacks reaching it through
    ''' HideStatus.
    ''' </summary>
    Public Sub ShowStatus(Title As String)
        StatusControl.Logs.Clear()
        BelnorexLoading1.BringToFront()
        BelnorexLoading1.Visible = True
        BelnorexLoading1.Start()

        PageControl.Hide()
        ShowControl(StatusControl)
        SetText(Title)
    End Sub
    ''' <summary>
    ''' Reverses ShowStatus. Reassigning CurrentPage to its own value goes through the PageControl
    ''' setter. That setter keeps the same control, then ShowControl shows it again, and the page
    ''' title is restored.
    ''' </summary>
    Public Sub HideStatus()
        BelnorexLoading1.SendToBack()
        BelnorexLoading1.Visible = False
        BelnorexLoading1.Stop()
        If Me.Controls.Contains(StatusControl) Then
            Me.Controls.Remove(StatusControl)
        End If
        CurrentPage = fCurrentPage
        StatusControl.Logs.Clear()
    End Sub

    ''' <summary>
    ''' Shared end point for all failure and abort paths. It clears the busy flag and returns to the
    ''' page that was showing before the status view. Callers reach it only on the UI thread.
    ''' </summary>
    Private Sub ConnectFailed()
        IsCommunicating = False
        Me.HideStatus()
    End Sub
    ''' <summary>
    ''' Called from the worker thread. Invoke blocks until the UI thread has added the line, so
    ''' LastMessageKey is set before the next UpdateLastMessage on the same thread reads it.
    ''' </summary>
    Public Sub NewMessage(message As String)
        Me.Invoke(Sub()
                      LastMessageKey = StatusControl.Logs.Add(message)
                  End Sub)
    End Sub
    Public Sub UpdateMessage(ID As String, Message As String)
        Me.Invoke(Sub()
                      StatusControl.Logs.UpdateMessage(ID, Message)
                  End Sub)
    End Sub
    ''' <summary>
    ''' Only correct while no other NewMessage has run since the line it is meant to update; the
    ''' connect task keeps that order.
    ''' </summary>
    Public Sub UpdateLastMessage(Message As String)
        Me.UpdateMessage(LastMessageKey, Message)
    End Sub
    ''' <summary>
    ''' When called off the UI thread, it re-invokes itself there. With ex Nothing only the title
    ''' text is shown; otherwise the exception message follows after a blank line.
    ''' </summary>
    Public Sub ErrorOccurred(ErrorTitle As String, ex As Exception)
        If Me.InvokeRequired Then
            Me.Invoke(New ErrorOccurredInvoker(AddressOf ErrorOccurred), ErrorTitle, ex)
        Else
            If ex Is Nothing Then
                XtraMessageBox.Show(ErrorTitle, "Error Checking Login Details", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                XtraMessageBox.Show(ErrorTitle + Environment.NewLine + Environment.NewLine + ex.Message, "Error Checking Login Details", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Called by the connect task only after the real client has been created. CloseForm marshals
    ''' to the UI thread, and the dialog ends with OK.
    ''' </summary>
    Private Sub Connected()
        IsCommunicating = False
        Me.CloseForm(DialogResult.OK)
    End Sub

    ''' <summary>
    ''' Marshals to the UI thread, then cancels only while ServerThread is still running. The inner
    ''' task sees the cancellation at its next poll, and the wait loop checks it once the current
    ''' wait returns.
    ''' </summary>
    Public Sub CancelConnect()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf CancelConnect))
        Else
            If ServerThread IsNot Nothing AndAlso Not ServerThread.IsCompleted Then
                CancelSource.Cancel()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on ServerThread, not on the UI thread, so it can block on Wait. The callbacks are
    ''' declared before they are assigned so that each lambda can pass itself to Invoke and rerun on
    ''' the UI thread. The order is: fetch the server's site settings, check the client version with
    ''' fixed credentials, then build the user's client.
    ''' </summary>
    Private Sub TryConnect(args As ConnectThreadedArgs)
        Dim ConnectionStage As String
        Dim ConnectAsync As Task
        Dim AuthFailure As Action(Of AuthFailureException)
        Dim AbortAction As Action
        Dim FailAction As Action(Of Exception)

        ' Shows the error and copies the full exception text to the clipboard. The clipboard write
        ' happens only in the UI-thread branch, and any exception it throws is swallowed so the
        ' error box is not followed by a second failure.
        FailAction =
            Sub(ex As Exception)
                If Not IsClosing Then
                    If Me.InvokeRequired Then
                        Me.Invoke(FailAction, ex)
                    Else
                        Me.ConnectFailed()
                        XtraMessageBox.Show("Cannot connect to BMS Server, please try again later" & Environment.NewLine & Environment.NewLine & ex.Message, "BMS Server connection problems", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Try
                            My.Computer.Clipboard.SetText(ex.ToFullMessage)
                        Catch
                        End Try
                    End If
                End If
            End Sub
        ' For ComputerNotRegistered, a Yes answer switches to the registration page; No or Cancel
        ' leaves the restored page in place. Every other reason shows the exception message with a
        ' request to check credentials.
        AuthFailure =
            Sub(ex As AuthFailureException)
                If Not IsClosing Then
                    If Me.InvokeRequired Then
                        Me.Invoke(AuthFailure, ex)
                    Else
                        Me.ConnectFailed()
                        Select Case ex.Reason
                            Case AuthenticateUserResult.AuthenticateUserStatusEnum.ComputerNotRegistered
                                If XtraMessageBox.Show("This computer has not been registered with the server, you must register this client before you can log in" & Environment.NewLine & Environment.NewLine & "Do you wish to do it now?", "Computer not registered", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = DialogResult.Yes Then
                                    Me.CurrentPage = PageEnum.RegisterClientForm
                                End If
                            Case Else
                                XtraMessageBox.Show(ex.Message & ", please check your credentials and try again")
                        End Select
                    End If
                End If

            End Sub

        ' Silent failure path for cancellation: it only restores the page, and shows no message.
        AbortAction =
            Sub()
                If Not IsClosing Then
                    If Me.InvokeRequired Then
                        Me.Invoke(AbortAction)
                    Else
                        Me.ConnectFailed()
                    End If
                End If
            End Sub
        ' The task body runs on a LongRunning thread. It polls the token before the settings
        ' fetch, after the version check and after client creation, and returns through
        ' AbortAction at whichever poll finds cancellation.
        ConnectAsync =
            New Task(
                Sub(BaseDetails As Object)
                    Dim LocalArgs As ConnectThreadedArgs = DirectCast(BaseDetails, ConnectThreadedArgs)
                    ' Set from the worker thread, so FormClosing sees the operation as active from
                    ' this point on.
                    IsCommunicating = True
                    ConnectionStage = "Connecting to server..."
                    NewMessage(ConnectionStage)
                    If CancelSource.IsCancellationRequested Then
                        AbortAction()
                        Return
                    End If
                    ' The server text names the host whose site settings are read from https://<server>/settings.
                    Dim SettingAddress As String = LocalArgs.Server.TrimEnd("/"c) & "/settings"
                    If Not SettingAddress.StartsWith("https://") Then SettingAddress = "https://" & SettingAddress
                    Using SettingClient As New Net.WebClient
                        ' Setting Proxy to Nothing makes WebClient bypass the system proxy when
                        ' the client setting disables proxy use.
                        If Not Program.Settings.Client.UseWebProxy Then SettingClient.Proxy = Nothing
                        Using SettingStream As IO.Stream = SettingClient.OpenRead(SettingAddress)
                            ' The fetched settings must be stored before either BmsClient below is
                            ' built, because both read Program.CurrentServerSetting.
                            Program.SetCurrentServerSetting(MemoryRemoteSiteSetting.CreateFromXML(SettingStream))
                        End Using
                    End Using
                    NewMessage("Checking client version...")
                    ' This client exists only for the version query and is disposed straight
                    ' after. A Nothing result from CheckVersion means the installed client is
                    ' current.
                    Using TempClient As New BmsClient(Program.CurrentServerSetting, "<test-communication-user>", "<test-communication-password>", Nothing)
                        UpgradeInfo = TempClient.CheckVersion(0)
                    End Using
                    If UpgradeInfo IsNot Nothing Then
                        ' Throwing faults the inner task. Wait below rethrows it wrapped in an
                        ' AggregateException, and the catch handler offers the download.
                        Throw New ClientUpgradeRequiredException()
                    End If
                    UpdateLastMessage("BMS Client is current")
                    NewMessage("Bms Service Initialising...")
                    If CancelSource.IsCancellationRequested Then
                        AbortAction()
                        Return
                    End If
                    ' The client is stored globally. The wait loop reads it, and the rest of the
                    ' program can use it after the dialog closes.
                    CommunicationModule.CurrentBmsClient = New BmsClient(Program.CurrentServerSetting, LocalArgs.Username, LocalArgs.Password, Nothing)
                    UpdateLastMessage("Bms Service Initialised")
                    If CancelSource.IsCancellationRequested Then
                        AbortAction()
                        Return
                    End If
                    ' Success ends here, inside the task, so the IsCompleted branch after the wait
                    ' loop has nothing left to do.
                    Me.Connected()
                End Sub, args, CancelSource.Token, TaskCreationOptions.LongRunning)

        Try
            ' Reading the Exception property marks any fault as observed, so it is not raised
            ' later as an unobserved task exception.
            ConnectAsync.ContinueWith(Sub(resulttask)
                                          Dim ObservedException = resulttask.Exception
                                      End Sub)

            ConnectAsync.Start(TaskScheduler.Default)
            Dim LoopTest As Boolean
            Dim ClientTest As Boolean
            Do
                ' Waits up to 30000 milliseconds. If the task has faulted or been cancelled, Wait
                ' throws an AggregateException, which the catch blocks below handle.
                ConnectAsync.Wait(TimeSpan.FromSeconds(30).TotalMilliseconds)

                ' The loop ends when the task has finished, or when there is no connected current
                ' client. With no client from an earlier login, the client test is already true on
                ' the first pass, so the loop stops after one wait of up to 30 seconds.
                LoopTest = ConnectAsync.IsCompleted Or ConnectAsync.IsFaulted
                ClientTest = CommunicationModule.CurrentBmsClient Is Nothing OrElse Not CommunicationModule.CurrentBmsClient.IsConnected
            Loop Until LoopTest Or ClientTest
            ' Cancellation is checked before the completion state. A cancelled attempt therefore
            ' always takes the silent abort path.
            If ConnectAsync.IsCanceled Or CancelSource.IsCancellationRequested Then
                AbortAction()
            ElseIf ConnectAsync.IsCompleted Then

            ElseIf ConnectAsync.IsFaulted Then
                FailAction(ConnectAsync.Exception)
            Else
                'Timed out
                CancelSource.Cancel()
                ' After a timeout, CancelConnect has no task left to cancel. The inner task may
                ' still be running, but it sees the cancelled token at its next poll and returns
                ' through AbortAction, which does nothing once IsClosing is set.
                ServerThread = Nothing
                ' Wraps the timeout in an exception so the message goes through the same error box
                ' and clipboard path as other failures.
                FailAction(New InvalidOperationException("Timed out trying to connect to server, please check your network connection if the problem exists please consult your server administrator"))
            End If
        Catch AgEx As AggregateException
            ' Wait wraps the task's exception, so the first inner exception decides whether this
            ' is an auth failure, a cancellation, an upgrade or a general failure.
            If TypeOf AgEx.InnerException Is AuthFailureException Then
                AuthFailure(AgEx.InnerException)
            ElseIf TypeOf AgEx.InnerException Is TaskCanceledException Then
                ' Cancellation that surfaces as TaskCanceledException is treated like a user
                ' abort.
                AbortAction()
            Else
                ' The upgrade dialog and download run inside Invoke, so they are owned by this
                ' form on the UI thread while ServerThread waits.
                If TypeOf AgEx.InnerException Is ClientUpgradeRequiredException Then
                    Me.Invoke(Sub()
                    If XtraMessageBox.Show(Me, String.Format("New version ({0}) available, do you wish to proceed with the update?", GetVersion(UpgradeInfo.VersionNumber)), "New Version", MessageBoxButtons.YesNoCancel) = DialogResult.Yes Then
                        Dim SourceURL = UpgradeInfo.BaseDownloadUrl
                        If Not SourceURL.StartsWith("http://") And Not SourceURL.StartsWith("https://") And Not SourceURL.StartsWith("\\") And SourceURL.Substring(1, 1) <> ":" Then
                            SourceURL = "http://" + SourceURL
                        End If
                        If SourceURL.StartsWith("http") Then
                            ' For web addresses, backslashes become forward slashes so the file
                            ' name below joins as a URL path.
                            SourceURL = SourceURL.Replace("\", "/")
                        End If
                        If Not SourceURL.EndsWith("/") And Not SourceURL.EndsWith("\") Then
                            If SourceURL.StartsWith("http") Then
                                SourceURL = SourceURL + "/"
                            Else
                                SourceURL = SourceURL + "\"
                            End If
                        End If
                        SourceURL = SourceURL + UpgradeInfo.FileName
                        ' The ".exe" suffix gives a distinct path with an executable extension, so
                        ' Process.Start can run the downloaded installer directly.
                        Dim DestFile = IO.Path.GetTempFileName & ".exe"
                        Using DownloadForm As New Belnorex.xUi.frmDownloadFile(SourceURL, DestFile)
                            If DownloadForm.ShowDialog(Me) = DialogResult.OK Then
                                ' The installer is started with the "/SILENT" argument. The dialog
                                ' then closes with Cancel whether or not the download succeeded,
                                ' so the login does not continue with the old client.
                                Process.Start(DestFile, "/SILENT")
                            Else
                                XtraMessageBox.Show("An error occurred while trying to download the update, please contact your BMS Support", "Update failed")
                            End If
                            Me.IsCommunicating = False
                            Me.CloseForm(DialogResult.Cancel)
                        End Using
                    Else
                        ' Declining the update also closes with Cancel, because this client
                        ' version cannot log in.
                        Me.CloseForm(DialogResult.Cancel)
                    End If
                              End Sub)
                Else
                    ' Any other inner exception, including a settings download error, goes through
                    ' the general failure message.
                    FailAction(AgEx.InnerException)
                End If
            End If
        Catch ex As Exception
            ' Catches exceptions that Wait or Start raise without an AggregateException wrapper.
            FailAction(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same outer-wait structure as TryConnect. The inner task asks the server to send an auth
    ''' token for the username, using a fixed-credential client built from
    ''' Program.CurrentServerSetting. That setting was stored when the forgot-password page was
    ''' opened.
    ''' </summary>
    Private Sub TrySendAuthToken(args As SendAuthCodeArgs)
        Dim ConnectionStage As String
        Dim ConnectAsync As Task
        Dim AuthFailure As Action(Of AuthFailureException)
        Dim AbortAction As Action
        Dim FailAction As Action(Of Exception)
        Dim SuccessAction As Action(Of SendUserAuthTokenResultInfo)

        FailAction =
            Sub(ex As Exception)
                If Not IsClosing Then
                    If Me.InvokeRequired Then
                        Me.Invoke(FailAction, ex)
                    Else
                        Me.ConnectFailed()
                        XtraMessageBox.Show("Cannot connect to BMS Server, please try again later" & Environment.NewLine & Environment.NewLine & ex.Message, "BMS Server connection problems", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Try
                            My.Computer.Clipboard.SetText(ex.ToFullMessage)

                        Catch
                        End Try
                    End If
                End If
            End Sub

        ' Maps each send result to a message; for SMS and Email, result.Message supplies the
        ' destination shown to the user. AbortAction then hides the status view and returns to the
        ' forgot-password page, where the token can be entered.
        SuccessAction =
            Sub(result As SendUserAuthTokenResultInfo)
                If Not IsClosing Then
                    If Me.InvokeRequired Then
                        Me.Invoke(SuccessAction, result)
                    Else
                        Dim Message As String
                        Select Case result.Result
                            Case SendUserAuthTokenResultEnum.SendSMS
                                Message = String.Format("Auth Token successfully sent via SMS to {0}", result.Message)
                            Case SendUserAuthTokenResultEnum.SendEmail
                                Message = String.Format("Auth token succesfully sent via Email to {0}", result.Message)
                            Case SendUserAuthTokenResultEnum.NoContact
                                Message = String.Format("Auth token unable to be sent, no contact details on record")
                            Case SendUserAuthTokenResultEnum.Error
                                Message = String.Format("Auth token unable to be sent, technical issues, please contact a system administrator")
                            Case SendUserAuthTokenResultEnum.InvalidMobileLongCodeNotSetup
                                Message = String.Format("Auth token unable to be sent, mobile invalid and email is not supported")
                            Case SendUserAuthTokenResultEnum.InvalidUsername
                                Message = String.Format("Auth token unable to be sent, invalid username sent to server")
                        End Select
                        XtraMessageBox.Show(Message, "User Auth Token", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        ' Called in the UI-thread branch. AbortAction's own InvokeRequired check
                        ' is false here, so it restores the page directly.
                        AbortAction()
                    End If
                End If
            End Sub

        AuthFailure =
            Sub(ex As AuthFailureException)
                If Not IsClosing Then
                    If Me.InvokeRequired Then
                        Me.Invoke(AuthFailure, ex)
                    Else
                        Me.ConnectFailed()
                        Select Case ex.Reason
                            Case AuthenticateUserResult.AuthenticateUserStatusEnum.ComputerNotRegistered
                                If XtraMessageBox.Show("This computer has not been registered with the server, you must register this client before you can log in" & Environment.NewLine & Environment.NewLine & "Do you wish to do it now?", "Computer not registered", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = DialogResult.Yes Then
                                    Me.CurrentPage = PageEnum.RegisterClientForm
                                End If
                            Case Else
                                XtraMessageBox.Show(ex.Message & ", please check your credentials and try again")
                        End Select
                    End If
                End If

            End Sub

        AbortAction =
            Sub()
                If Not IsClosing Then
                    If Me.InvokeRequired Then
                        Me.Invoke(AbortAction)
                    Else
                        Me.ConnectFailed()
                    End If
                End If
            End Sub
        ConnectAsync =
            New Task(
                Sub(BaseDetails As Object)
                    Dim LocalArgs As SendAuthCodeArgs = DirectCast(BaseDetails, SendAuthCodeArgs)
                    IsCommunicating = True
                    ConnectionStage = "Connecting to server..."
                    NewMessage(ConnectionStage)
                    ConnectionStage = "Sending auth token request..."
                    NewMessage(ConnectionStage)
                    If CancelSource.IsCancellationRequested Then
                        AbortAction()
                        Return
                    End If
                    Dim result As SendUserAuthTokenResultInfo
                    Using TempClient As New BmsClient(Program.CurrentServerSetting, "<test-communication-user>", "<test-communication-password>", Nothing)
                        result = TempClient.SendUserAuthToken(LocalArgs.Username, 0)
                    End Using
                    ' Called from the worker thread. SuccessAction invokes onto the UI thread, and
                    ' the task stays blocked until the message box is dismissed.
                    SuccessAction(result)
                End Sub, args, CancelSource.Token, TaskCreationOptions.LongRunning)

        Try
            ConnectAsync.ContinueWith(Sub(resulttask)
                                          Dim ObservedException = resulttask.Exception
                                      End Sub)

            ' Same start-and-wait logic as the connect path. This task never sets
            ' CurrentBmsClient, so the loop's client test depends on whatever an earlier login
            ' left there.
            ConnectAsync.Start(TaskScheduler.Default)
            Dim LoopTest As Boolean
            Dim ClientTest As Boolean
            Do
                ConnectAsync.Wait(TimeSpan.FromSeconds(30).TotalMilliseconds)

                LoopTest = ConnectAsync.IsCompleted Or ConnectAsync.IsFaulted
                ClientTest = CommunicationModule.CurrentBmsClient Is Nothing OrElse Not CommunicationModule.CurrentBmsClient.IsConnected
            Loop Until LoopTest Or ClientTest
            ' A result already handled by SuccessAction completes the task, so only cancellation,
            ' faults or a timeout reach the callbacks from here.
            If ConnectAsync.IsCanceled Or CancelSource.IsCancellationRequested Then
                AbortAction()
            ElseIf ConnectAsync.IsCompleted Then

            ElseIf ConnectAsync.IsFaulted Then
                FailAction(ConnectAsync.Exception)
            Else
                'Timed out
                CancelSource.Cancel()
                ServerThread = Nothing
                FailAction(New InvalidOperationException("Timed out trying to connect to server, please check your network connection if the problem exists please consult your server administrator"))
            End If
        Catch AgEx As AggregateException
            If TypeOf AgEx.InnerException Is AuthFailureException Then
                AuthFailure(AgEx.InnerException)
            ElseIf TypeOf AgEx.InnerException Is TaskCanceledException Then
                AbortAction()
            Else
                FailAction(AgEx.InnerException)
            End If
        Catch ex As Exception
            FailAction(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same structure as TrySendAuthToken. The task sends the username, new password and token in
    ''' one request, and SuccessAction turns the server's verdict into a message.
    ''' </summary>
    Private Sub TryResetPassword(args As ResetPasswordArgs)
        Dim ConnectionStage As String
        Dim ConnectAsync As Task
        Dim AuthFailure As Action(Of AuthFailureException)
        Dim AbortAction As Action
        Dim FailAction As Action(Of Exception)
        Dim SuccessAction As Action(Of ResetPasswordResultInfo)

        FailAction =
            Sub(ex As Exception)
                If Not IsClosing Then
                    If Me.InvokeRequired Then
                        Me.Invoke(FailAction, ex)
                    Else
                        Me.ConnectFailed()
                        XtraMessageBox.Show("Cannot connect to BMS Server, please try again later" & Environment.NewLine & Environment.NewLine & ex.Message, "BMS Server connection problems", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Try
                            My.Computer.Clipboard.SetText(ex.ToFullMessage)

                        Catch
                        End Try
                    End If
                End If
            End Sub

        SuccessAction =
            Sub(result As ResetPasswordResultInfo)
                If Not IsClosing Then
                    If Me.InvokeRequired Then
                        Me.Invoke(SuccessAction, result)
                    Else
                        Dim Message As String
                        ' Token problems and an unknown user get fixed messages. PasswordDenied is
                        ' refined further by the server's password-strength result.
                        Select Case result.Result
                            Case ResetPasswordResultEnum.InvalidToken
                                Message = "Token is invalid/incorrect, please check and try again"
                            Case ResetPasswordResultEnum.TokenExpired
                                Message = "Token has expired, please request a new token"
                            Case ResetPasswordResultEnum.InvalidUsername
                                Message = "User is invalid"
                            Case ResetPasswordResultEnum.PasswordDenied
                                ' Each strength verdict maps to the rule that was broken, such as
                                ' length, blacklist, username, phone or dealer.
                                Select Case result.PasswordStrengthResult
                                    Case Security.Authentication.PasswordStrengthResultEnum.Short
                                        Message = "Password does not meet complexity rules, password must be at least 8 characters long"
                                    Case Security.Authentication.PasswordStrengthResultEnum.Blacklisted
                                        Message = "Password does not meet complexity rules, password is blacklisted and cannot be used"
                                    Case Security.Authentication.PasswordStrengthResultEnum.ContainsUsername
                                        Message = "Password does not meet complexity rules, password contains user name"
                                    Case Security.Authentication.PasswordStrengthResultEnum.ContainsPhone
                                        Message = "Password does not meet complexity rules, password contains user phone number"
                                    Case Security.Authentication.PasswordStrengthResultEnum.ContainsDealer
                                        Message = "Password does not meet complexity rules, password contains user dealer"
                                    Case Security.Authentication.PasswordStrengthResultEnum.OK
                                        Message = "Password changed"
                                End Select
                            Case ResetPasswordResultEnum.Success
                                Message = "Password changed successfully"
                        End Select
                        ' The message is shown for every result, including failures, with the
                        ' information icon.
                        XtraMessageBox.Show(Message, "User Auth Token", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        ' AbortAction removes the status view. Switching to the login page
                        ' afterwards means every result, even an invalid or expired token, leaves
                        ' the user on the login page.
                        AbortAction()
                        Me.CurrentPage = PageEnum.LoginForm
                    End If
                End If
            End Sub

        AuthFailure =
            Sub(ex As AuthFailureException)
                If Not IsClosing Then
                    If Me.InvokeRequired Then
                        Me.Invoke(AuthFailure, ex)
                    Else
                        Me.ConnectFailed()
                        Select Case ex.Reason
                            Case AuthenticateUserResult.AuthenticateUserStatusEnum.ComputerNotRegistered
                                If XtraMessageBox.Show("This computer has not been registered with the server, you must register this client before you can log in" & Environment.NewLine & Environment.NewLine & "Do you wish to do it now?", "Computer not registered", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = DialogResult.Yes Then
                                    Me.CurrentPage = PageEnum.RegisterClientForm
                                End If
                            Case Else
                                XtraMessageBox.Show(ex.Message & ", please check your credentials and try again")
                        End Select
                    End If
                End If

            End Sub

        AbortAction =
            Sub()
                If Not IsClosing Then
                    If Me.InvokeRequired Then
                        Me.Invoke(AbortAction)
                    Else
                        Me.ConnectFailed()
                    End If
                End If
            End Sub
        ConnectAsync =
            New Task(
                Sub(BaseDetails As Object)

                    Dim LocalArgs As ResetPasswordArgs = DirectCast(BaseDetails, ResetPasswordArgs)
                    IsCommunicating = True
                    ConnectionStage = "Connecting to server..."
                    NewMessage(ConnectionStage)
                    ConnectionStage = "Resetting Password..."
                    NewMessage(ConnectionStage)
                    If CancelSource.IsCancellationRequested Then
                        AbortAction()
                        Return
                    End If
                    Dim result As ResetPasswordResultInfo
                    Using TempClient As New BmsClient(Program.CurrentServerSetting, "<test-communication-user>", "<test-communication-password>", Nothing)
                        result = TempClient.ResetPassword(LocalArgs.Username, LocalArgs.Password, LocalArgs.Token, 0)
                    End Using
                    ' Called from the worker thread; SuccessAction marshals to the UI thread and
                    ' blocks the task until the user has read the message.
                    SuccessAction(result)
                End Sub, args, CancelSource.Token, TaskCreationOptions.LongRunning)

        Try
            ConnectAsync.ContinueWith(Sub(resulttask)
                                          Dim ObservedException = resulttask.Exception
                                      End Sub)

            ' The wait, cancellation and timeout handling match the other two operations.
            ConnectAsync.Start(TaskScheduler.Default)
            Dim LoopTest As Boolean
            Dim ClientTest As Boolean
            Do
                ConnectAsync.Wait(TimeSpan.FromSeconds(30).TotalMilliseconds)

                LoopTest = ConnectAsync.IsCompleted Or ConnectAsync.IsFaulted
                ClientTest = CommunicationModule.CurrentBmsClient Is Nothing OrElse Not CommunicationModule.CurrentBmsClient.IsConnected
            Loop Until LoopTest Or ClientTest
            If ConnectAsync.IsCanceled Or CancelSource.IsCancellationRequested Then
                AbortAction()
            ElseIf ConnectAsync.IsCompleted Then

            ElseIf ConnectAsync.IsFaulted Then
                FailAction(ConnectAsync.Exception)
            Else
                'Timed out
                CancelSource.Cancel()
                ServerThread = Nothing
                FailAction(New InvalidOperationException("Timed out trying to connect to server, please check your network connection if the problem exists please consult your server administrator"))
            End If
        Catch AgEx As AggregateException
            If TypeOf AgEx.InnerException Is AuthFailureException Then
                AuthFailure(AgEx.InnerException)
            ElseIf TypeOf AgEx.InnerException Is TaskCanceledException Then
                AbortAction()
            Else
                FailAction(AgEx.InnerException)
            End If
        Catch ex As Exception
            FailAction(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The label shows the bare title, while the window caption adds the version string of this
    ''' assembly in parentheses.
    ''' </summary>
    Public Sub SetText(Title As String)
        Me.lblTitle.Text = Title
        Me.Text = String.Format("{0} ({1})", Title, GetVersion(GetVersionNumber(Of frmLogin)()))
    End Sub
    ''' <summary>
    ''' The control is created on first access, and its handlers are attached only then, so repeated
    ''' reads never attach handlers twice.
    ''' </summary>
    Public ReadOnly Property LoginControl() As ctlLogin
        Get
            If fLoginControl Is Nothing Then
                fLoginControl = New ctlLogin()
                AddHandler fLoginControl.PerformLogin, AddressOf fLoginControl_PerformLogin
                AddHandler fLoginControl.ForgotPassword, AddressOf fLoginControl_ForgotPassword
                AddHandler fLoginControl.CancelLogin, AddressOf fLoginControl_CancelLogin
                AddHandler fLoginControl.ConfigureServersRequested,
                    Sub()
                        Me.CurrentPage = PageEnum.ConfigureForm
                    End Sub
            End If
            Return fLoginControl
        End Get
    End Property

    ''' <summary>
    ''' Unlike CloseForm, this closes the form for real, with a Cancel result.
    ''' </summary>
    Private Sub fLoginControl_CancelLogin()
        Me.Close(DialogResult.Cancel)
    End Sub
    ''' <summary>
    ''' The username is copied from the login control's text box rather than taken from the Username
    ''' argument. Storing Server as the current server setting lets the token and reset tasks reach
    ''' the server chosen on the login page.
    ''' </summary>
    Private Sub fLoginControl_ForgotPassword(Username As String, Server As IRemoteSiteSetting)
        Me.ForgotPasswordControl.ResetDisplay()
        Me.ForgotPasswordControl.txtUsername.EditValue = Me.fLoginControl.txtUsername.EditValue
        Program.SetCurrentServerSetting(Server)
        Me.CurrentPage = PageEnum.ForgotPassword

    End Sub
    ''' <summary>
    ''' Saves the server and username, but not the password, before connecting. CancelSource must
    ''' exist before ServerThread starts, because TryConnect passes its token to the inner task.
    ''' Running TryConnect on its own task keeps the UI thread free while TryConnect blocks on Wait.
    ''' </summary>
    Public Sub fLoginControl_PerformLogin(Username As String, Password As String, Server As String)
        StatusControl.Logs.Clear()
        Try

            Program.Settings.Client.LastServerAddress = Server
            Program.Settings.Client.LastUsername = Username
            Program.Settings.Save()
            ShowStatus("Logging in...")
            CancelSource = New System.Threading.CancellationTokenSource()
            ServerThread = New Task(AddressOf TryConnect, New ConnectThreadedArgs(Username, Password, Server), TaskCreationOptions.LongRunning)
            ServerThread.Start()
        Catch ex As Exception
            ' Only exceptions from saving settings, showing the status view or starting the task
            ' reach this handler; failures inside the connection are reported by TryConnect's
            ' callbacks.
            Me.ErrorOccurred("Was unable to check user credentials report this error to support.", ex)
        End Try
    End Sub

    ''' <summary>
    ''' When configuration finishes, the login page's server list is refreshed before the page is
    ''' shown again, so new servers appear at once.
    ''' </summary>
    Public ReadOnly Property ConfigureControl() As ctlLoginConfigure
        Get
            If fConfigureControl Is Nothing Then
                fConfigureControl = New ctlLoginConfigure()
                AddHandler fConfigureControl.ConfigurationComplete,
                           Sub()
                               Me.LoginControl.RefreshServers()
                               Me.CurrentPage = PageEnum.LoginForm
                           End Sub
            End If
            Return fConfigureControl
        End Get
    End Property
    ''' <summary>
    ''' The SendToken and ResetPassword handlers follow the same steps as PerformLogin: clear the
    ''' log, show status, create a new CancelSource, then start ServerThread with the matching
    ''' worker method.
    ''' </summary>
    Public ReadOnly Property ForgotPasswordControl() As ctlForgotPassword
        Get
            If _forgotPasswordControl Is Nothing Then
                _forgotPasswordControl = New ctlForgotPassword()
                AddHandler _forgotPasswordControl.Cancel,
                           Sub()
                               Me.CurrentPage = PageEnum.LoginForm
                           End Sub
                AddHandler _forgotPasswordControl.SendToken, Sub(username As String)
                                                                 StatusControl.Logs.Clear()
                                                                 Try
                                                                     ShowStatus("Sending Token...")
                                                                     CancelSource = New System.Threading.CancellationTokenSource()
                                                                     ServerThread = New Task(AddressOf TrySendAuthToken, New SendAuthCodeArgs(username), TaskCreationOptions.LongRunning)
                                                                     ServerThread.Start()
                                                                 Catch ex As Exception
                                                                     Me.ErrorOccurred("Was unable to check user credentials report this error to support.", ex)
                                                                 End Try
                                                             End Sub
                AddHandler _forgotPasswordControl.ResetPassword, Sub(username As String, Password As String, Token As String)
                                                                     StatusControl.Logs.Clear()
                                                                     Try
                                                                         ShowStatus("Resetting Password...")
                                                                         CancelSource = New System.Threading.CancellationTokenSource()
                                                                         ServerThread = New Task(AddressOf TryResetPassword, New ResetPasswordArgs(username, Password, Token), TaskCreationOptions.LongRunning)
                                                                         ServerThread.Start()
                                                                     Catch ex As Exception
                                                                         Me.ErrorOccurred("Was unable to check user credentials report this error to support.", ex)
                                                                     End Try
                                                                 End Sub


            End If
            Return _forgotPasswordControl
        End Get
    End Property
    ''' <summary>
    ''' Registration runs synchronously on the UI thread, without the status view or cancellation.
    ''' It uses the credentials typed on the login page and Program.CurrentServerSetting. The
    ''' connect task sets that setting before the auth failure that offers this page.
    ''' </summary>
    Public ReadOnly Property RegisterControl() As ctlLoginRegisterClient
        Get
            If fRegisterControl Is Nothing Then
                fRegisterControl = New ctlLoginRegisterClient()
                AddHandler fRegisterControl.Register, Sub(Fullname As String, Comment As String)
                                                          Using RegistrationClient As BmsClient = New BmsClient(Program.CurrentServerSetting)
                                                              ' Sends the hardware key, the local computer's user
                                                              ' name, its IP (resolved with the proxy setting),
                                                              ' and the full name and comment entered on this
                                                              ' page, along with the login credentials.
                                                              Dim result As RegisterClientResultEnum = RegistrationClient.RegisterClient(LicenseHelper.GetHardwareKey(), DiagModule.GetComputerUsername(), DiagModule.GetComputerUsername(), DiagModule.GetComputerIP(Program.Settings.Client.UseWebProxy), Fullname, Comment, Me.LoginControl.txtUsername.EditValue, Me.LoginControl.txtPassword.EditValue, 0)
                                                              ' Each known result gets its own message box; any
                                                              ' other result shows nothing.
                                                              If result = RegisterClientResultEnum.PasswordDenied Then
                                                                  XtraMessageBox.Show("Could not submit your registration due to your username/password being incorrect or your account is disabled, please check and try again", "Registration Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                                              ElseIf result = RegisterClientResultEnum.ClientPendingAuthorisation Then
                                                                  XtraMessageBox.Show("Your registration has been submitted, however your client has not been authorised yet." & Environment.NewLine & Environment.NewLine & "Your BMS Administrator will have to authorise this account before you can login", "Client Registered, not authorised yet", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                                              ElseIf result = RegisterClientResultEnum.ClientRegistrationFailed Or result = RegisterClientResultEnum.ClientNotTrusted Then
                                                                  XtraMessageBox.Show("Your registration failed due to an invalid server configuration, please advise the BMS Administrator to check the Server Logs", "Registration Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                                              ElseIf result = RegisterClientResultEnum.ClientRegistered Then
                                                                  XtraMessageBox.Show("Your registration has been submitted and has been authorised, you can now log into BMS", "Client Registered and Authorised", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                                              ElseIf result = RegisterClientResultEnum.ClientSubmititionValidationFailed Then
                                                                  XtraMessageBox.Show("Could not submit your registration due certain information missing, please contact your BMS Administrator", "Registration Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)

                                                              ElseIf result = RegisterClientResultEnum.HardwareKeyNotApprovedForServer Then
                                                                  XtraMessageBox.Show("Could not submit your registration as your hardware key has been denied permission to this server, contact your BMS Administrator if you feel this is in error", "Client Denied Registration", MessageBoxButtons.OK, MessageBoxIcon.Error)

                                                              End If
                                                              ' Returns to the login page whatever the result, so
                                                              ' the user can try logging in again.
                                                              Me.CurrentPage = PageEnum.LoginForm
                                                          End Using
                                                      End Sub
                AddHandler fRegisterControl.Cancel,
                            Sub()
                                Me.CurrentPage = PageEnum.LoginForm
                            End Sub

            End If
            Return fRegisterControl
        End Get
    End Property
    ''' <summary>
    ''' Created on first use but not added to the form here; ShowStatus adds it to Controls and
    ''' HideStatus removes it.
    ''' </summary>
    Public ReadOnly Property StatusControl() As ctlLoginStatus
        Get
            If fStatusControl Is Nothing Then
                fStatusControl = New ctlLoginStatus()
            End If
            Return fStatusControl
        End Get
    End Property

    ''' <summary>
    ''' The old page is removed from Controls only when a different control is assigned. Assigning
    ''' the same control again, as HideStatus does, keeps it and just shows it again.
    ''' </summary>
    Public Property PageControl() As Control
        Get
            Return fPageControl
        End Get
        Set(value As Control)
            If fPageControl IsNot Nothing AndAlso value IsNot fPageControl AndAlso Me.Controls.Contains(fPageControl) Then
                Me.Controls.Remove(fPageControl)
            End If
            fPageControl = value
            ShowControl(value)
        End Set
    End Property

    ''' <summary>
    ''' Places the control directly under LabelControl1 at its preferred size. The form's client
    ''' size follows fPageControl, not value, so showing the status control keeps the window at the
    ''' current page's size.
    ''' </summary>
    Private Sub ShowControl(value As Control)
        If Not Me.Controls.Contains(value) Then
            Me.Controls.Add(value)
        End If
        value.Show()
        value.Focus()
        value.Location = New Point(0, LabelControl1.Bottom)
        value.Size = value.PreferredSize
        Me.ClientSize = New Drawing.Size(fPageControl.PreferredSize.Width, LabelControl1.Bottom + fPageControl.PreferredSize.Height)
    End Sub

    ''' <summary>
    ''' When called from a worker thread, it re-invokes itself on the UI thread. It resets the
    ''' taskbar progress state where the platform supports it, then sets DialogResult and hides the
    ''' form instead of calling Close.
    ''' </summary>
    Public Sub CloseForm(Optional Result As DialogResult = Windows.Forms.DialogResult.OK)
        If Me.InvokeRequired Then
            Me.Invoke(Sub()
                          Me.CloseForm(Result)
                      End Sub)
        Else
            If TaskbarManager.IsPlatformSupported Then
                TaskbarManager.Instance.SetProgressState(TaskbarProgressBarState.Normal)
            End If
            Me.DialogResult = Result
            Me.Hide()
        End If
    End Sub
    ''' <summary>
    ''' Shadows the base Close with an overload that takes a result. It marshals to the UI thread,
    ''' sets DialogResult, then performs a real close.
    ''' </summary>
    Public Overloads Sub Close(Result As DialogResult)
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of DialogResult)(AddressOf Close), Result)
        Else
            Me.DialogResult = Result
            MyBase.Close()
        End If
    End Sub
    ''' <summary>
    ''' IsClosing is set before the cancel, so callbacks raised by the cancelled task skip their UI
    ''' work. Cancelling happens only when a task has started and the operation is marked as
    ''' communicating.
    ''' </summary>
    Private Sub frmLogin_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Me.IsClosing = True
        If Me.IsCommunicating AndAlso ServerThread IsNot Nothing AndAlso CancelSource IsNot Nothing Then
            CancelSource.Cancel()
        End If
    End Sub

    ''' <summary>
    ''' Re-applies the login page once the window is visible, so the login control's field gets
    ''' keyboard focus after activation.
    ''' </summary>
    Private Sub frmLogin_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Activate()
        Me.Focus()
        Me.CurrentPage = PageEnum.LoginForm
    End Sub
End Class
