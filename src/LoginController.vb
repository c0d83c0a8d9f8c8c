Imports Belnorex.Core
Imports Belnorex.Core.Setting
Imports Belnorex.Communication
Imports Belnorex.Communication.Services
Imports Belnorex.Core.Licensing
Imports System.Net
Imports System.IO
Imports Belnorex.Diag
Imports Belnorex.xUi
Imports EWSoftware.PDI.Data
Imports Belnorex.Reports
Imports Belnorex.Extensions
Imports Microsoft.WindowsAPICodePack.Taskbar
Imports System.Threading
Imports System.Threading.Tasks
Imports Belnorex.Communication.Exceptions
Imports Belnorex.Resources
Imports Belnorex.Security.Authentication
Imports Belnorex.Data
Imports DevExpress.XtraEditors

Public Class LoginController

    ''' <summary>
    ''' HostForm and ControlContainer are stored first because setting CurrentPage at the end of the
    ''' constructor already uses both.
    ''' </summary>
    Sub New(HostForm As System.Windows.Forms.Form, ControlContainer As Control.ControlCollection)
        Me.HostForm = HostForm
        Me.ControlContainer = ControlContainer

        ' The closing handler unhooks page events, raises IsClosing and cancels running work, and
        ' it removes itself when it fires.
        AddHandler HostForm.FormClosing, AddressOf frmLogin_FormClosing

        HostForm.Activate()
        HostForm.Focus()

        ' Creates the login control on first access, docks it into ControlContainer and sets the
        ' caption, so the dialog opens on the login page.
        CurrentPage = PageEnum.LoginForm
    End Sub


    ''' <summary>
    ''' None is 0 and LoginForm 1. ConfigureForm and RegisterClientForm are fixed at 3 and 4, and
    ''' ForgotPassword follows as 5, so no member has the value 2. None has no branch in the
    ''' CurrentPage setter, so assigning it changes nothing on screen.
    ''' </summary>
    Public Enum PageEnum
        None
        LoginForm
        ConfigureForm = 3
        RegisterClientForm = 4
        ForgotPassword
    End Enum
    ''' <summary>
    ''' Backing fields for the page controls, which are created lazily. Each stays Nothing until its
    ''' property is first read, and the closing handler uses that to know which event hookups to
    ''' undo.
    ''' </summary>
    Dim fConfigureControl As ctlLoginConfigure = Nothing
    ''' <summary>
    ''' Backing value for CurrentPage. HideStatus reassigns it to CurrentPage to show again the page
    ''' that was active before the status view.
    ''' </summary>
    Dim fCurrentPage As PageEnum
    Dim fBelnorexLoadingControl As Control
    Dim fForgotPasswordControl As ctlForgotPassword
    Dim fLoginControl As ctlLogin = Nothing
    Dim fPageControl As Control
    Dim fRegisterControl As ctlLoginRegisterClient = Nothing
    Dim fStatusControl As ctlLoginStatus
    Dim HostForm As Form
    ''' <summary>
    ''' Key returned by the status log for its newest line. UpdateLastMessage uses it to rewrite
    ''' that line in place, so "Checking client version..." becomes "BMS Client is current".
    ''' </summary>
    Dim LastMessageKey As String
    ''' <summary>
    ''' Written by the connect worker when the server reports a newer client. The upgrade prompt in
    ''' TryConnect's exception handler then reads it on the form's thread.
    ''' </summary>
    Dim UpgradeInfo As ClientUpdateInfo
    ''' <summary>
    ''' A new source replaces this one at the start of every login, reset or token operation, so a
    ''' cancel only reaches the operation started most recently.
    ''' </summary>
    Public CancelSource As CancellationTokenSource
    Public DialogResult As System.Windows.Forms.DialogResult
    ''' <summary>
    ''' Set when the dialog closes with Cancel, whether the user cancelled or an upgrade ended the
    ''' session.
    ''' </summary>
    Public IsCancelled As Boolean = False
    ''' <summary>
    ''' Once this is true, the result callbacks inside the Try methods do nothing, because the
    ''' closing handler has already cleared HostForm.
    ''' </summary>
    Public IsClosing As Boolean = False
    ''' <summary>
    ''' True while a worker task is talking to the server. The closing handler only cancels when
    ''' this is set.
    ''' </summary>
    Public IsCommunicating As Boolean = False
    Public IsConnected As Boolean = False
    Public IsRegistering As Boolean = False
    ''' <summary>
    ''' The long-running task that runs TryConnect, TryResetPassword or TrySendAuthToken. Those
    ''' methods block this task while they wait on their own inner task, which leaves the form's
    ''' thread free.
    ''' </summary>
    Public ServerThread As Task

    Event IsReady As EventHandler

    Public Delegate Sub LicenseUpdatedEventHandler(License As BmsLicense)

    Event LicenseUpdated As LicenseUpdatedEventHandler

    ''' <summary>
    ''' Matches ErrorOccurred's signature so that method can be passed to Control.Invoke together
    ''' with its two arguments.
    ''' </summary>
    Private Delegate Sub ErrorOccurredInvoker(ErrorTitle As String, ex As Exception)
    ''' <summary>
    ''' Can be called from any thread: it re-enters itself on the form's thread, then signals the
    ''' token only while an operation is still running. Cancelling only sets the token, and the
    ''' worker notices it at its next checkpoint or when the wait loop wakes.
    ''' </summary>
    Public Sub CancelConnect()
        If HostForm.InvokeRequired Then
            HostForm.Invoke(New MethodInvoker(AddressOf CancelConnect))
        Else

            If Not ServerThread Is Nothing AndAlso Not ServerThread.IsCompleted Then
                CancelSource.Cancel()
            End If


        End If
    End Sub

    ''' <summary>
    ''' Marshals to the form's thread. The lambda captures Result, so the re-entered call closes
    ''' with the same result.
    ''' </summary>
    Public Sub CloseForm(Optional Result As System.Windows.Forms.DialogResult = System.Windows.Forms.DialogResult.OK)
        If HostForm.InvokeRequired Then
            HostForm.Invoke(New MethodInvoker(Sub() CloseForm(Result)))
        Else
            Try
                ' Resets the taskbar progress indicator. Any failure from the taskbar API is
                ' swallowed, so it cannot stop the dialog from closing.
                If TaskbarManager.IsPlatformSupported Then TaskbarManager.Instance.SetProgressState(TaskbarProgressBarState.Normal)
            Catch ex As Exception

            End Try
            ' Cancellation is recorded before the form closes, so callers can tell a user cancel
            ' apart from a successful login.
            If Result = System.Windows.Forms.DialogResult.Cancel Then
                IsCancelled = True
            End If
            ' The status view is removed first, so the page that was active shows again if the
            ' form stays open.
            HideStatus()
            HostForm.DialogResult = Result
            ' Under Mono setting DialogResult closes the modal form at once, and its FormClosing clears HostForm.
            HostForm?.Close()

            End If
    End Sub
    ''' <summary>
    ''' Marshals to the form's thread using the invoker delegate. With no exception only the title
    ''' text is shown. Otherwise the exception message follows after a blank line, e.g. "Was
    ''' unable...", a blank line, then the message.
    ''' </summary>
    Public Sub ErrorOccurred(ErrorTitle As String, ex As Exception)
        If HostForm.InvokeRequired Then
            HostForm.Invoke(New ErrorOccurredInvoker(AddressOf ErrorOccurred), ErrorTitle, ex)

        Else


            If ex Is Nothing Then
                XtraMessageBox.Show(ErrorTitle, "Error Checking Login Details", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                XtraMessageBox.Show(ErrorTitle & Environment.NewLine & Environment.NewLine & ex.Message, "Error Checking Login Details", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handler for the login page's PerformLogin event. The server address and user name are saved
    ''' to settings before any network work, so they persist even if the attempt fails. The password
    ''' is not saved.
    ''' </summary>
    Public Sub fLoginControl_PerformLogin(Username As String, Password As String, Server As String)
        StatusControl.Logs.Clear()

        Try
            Program.Settings.Client.LastServerAddress = Server
            Program.Settings.Client.LastUsername = Username
            Program.Settings.Save()
            ShowStatus("Logging in...")

            ' Each attempt gets a new token source. TryConnect passes its token to the inner task
            ' and checks it between stages.
            CancelSource = New CancellationTokenSource()

            ' The arguments travel as the task's state object and are cast back inside the lambda.
            ' LongRunning asks for a dedicated thread, since TryConnect blocks while it waits.
            ServerThread = New Task(Sub(args) TryConnect(DirectCast(args, ConnectThreadedArgs)), New ConnectThreadedArgs(Username, Password, Server), TaskCreationOptions.LongRunning)


            ServerThread.Start()
        Catch ex As Exception
            ' Only failures in setting up the attempt land here. Errors from the server work are
            ' reported by TryConnect's own callbacks.
            ErrorOccurred("Was unable to check user credentials report this error to support.", ex)
        End Try
    End Sub
    ''' <summary>
    ''' Undoes ShowStatus: it hides the busy overlay, takes the status control off the form, and
    ''' reassigns the current page so that page's control is docked and brought to the front again.
    ''' </summary>
    Public Sub HideStatus()
        If Not BelnorexLoadingControl Is Nothing Then BelnorexLoadingControl.HideBusyOverlay
        ' This check lets HideStatus run without error when the status control is not on the form.
        If HostForm.Controls.Contains(StatusControl) Then
            HostForm.Controls.Remove(StatusControl)
        End If

        CurrentPage = fCurrentPage
        StatusControl.Logs.Clear()

    End Sub

    ''' <summary>
    ''' Called from worker threads. Invoke blocks the worker until the line has been added on the
    ''' form's thread, so LastMessageKey is set before the next UpdateLastMessage.
    ''' </summary>
    Public Sub NewMessage(message As String)
        HostForm.Invoke(Sub()
                            LastMessageKey = StatusControl.Logs.Add(message)
                        End Sub)

    End Sub

    Public Sub SetText(Title As String)
        Dim VersionInfo = GetVersionInfo(Of frmLogin)()

        HostForm.Text = String.Format("{0} ({1}.{2}.{3})", Title, VersionInfo.Major, VersionInfo.Minor, VersionInfo.Build)
    End Sub

    ''' <summary>
    ''' Switches the dialog to the progress view. The log is cleared, the busy overlay is shown if a
    ''' loading control is set, and the current page is hidden but left in place so HideStatus can
    ''' bring it back. PageControl must already be set, which the constructor ensures.
    ''' </summary>
    Public Sub ShowStatus(Title As String)
        StatusControl.Logs.Clear()
        If Not BelnorexLoadingControl Is Nothing Then BelnorexLoadingControl.ShowBusyOverlay(False)
        PageControl.Hide()
        ShowControl(StatusControl)
        SetText(Title)
    End Sub

    ''' <summary>
    ''' Rewrites the most recently added status line instead of adding a new one.
    ''' </summary>
    Public Sub UpdateLastMessage(Message As String)
        UpdateMessage(LastMessageKey, Message)
    End Sub

    ''' <summary>
    ''' Like NewMessage, this runs synchronously on the form's thread, so worker tasks can call it.
    ''' </summary>
    Public Sub UpdateMessage(ID As String, Message As String)
        HostForm.Invoke(Sub()
                            StatusControl.Logs.UpdateMessage(ID, Message)
                        End Sub)
    End Sub


    ''' <summary>
    ''' Raised by the configure page when it finishes. The login page's server list is reloaded
    ''' before the page is shown, so newly configured servers appear.
    ''' </summary>
    Private Sub ConfigureControl_ConfigurationComplete()
        LoginControl.RefreshServers()
        CurrentPage = PageEnum.LoginForm
    End Sub


    ''' <summary>
    ''' Marks a finished login. Only the flags change here, and the dialog stays open.
    ''' </summary>
    Private Sub Connected()
        IsConnected = True
        IsCommunicating = False

    End Sub


    ''' <summary>
    ''' Shared exit for operations that failed, were cancelled or finished with a message: it clears
    ''' the busy flag and puts the previous page back in place of the status view. It must run on
    ''' the form's thread, and every caller marshals there first.
    ''' </summary>
    Private Sub ConnectFailed()
        IsCommunicating = False
        HideStatus()
    End Sub


    ''' <summary>
    ''' Cancelling from the login page closes the whole dialog with Cancel, which also sets
    ''' IsCancelled.
    ''' </summary>
    Private Sub fLoginControl_CancelLogin()
        CloseForm(System.Windows.Forms.DialogResult.Cancel)
    End Sub


    Private Sub fLoginControl_ConfigureServersRequested()
        CurrentPage = PageEnum.ConfigureForm
    End Sub

    ''' <summary>
    ''' The user name is copied from the login page's text box into the reset page. The chosen
    ''' server becomes the current server setting, which TryResetPassword and TrySendAuthToken later
    ''' read from Program.CurrentServerSetting.
    ''' </summary>
    Private Sub fLoginControl_ForgotPassword(Username As String, Server As IRemoteSiteSetting)
        ForgotPasswordControl.ResetDisplay()
        ForgotPasswordControl.txtUsername.EditValue = fLoginControl.txtUsername.EditValue
        Program.SetCurrentServerSetting(Server)
        CurrentPage = PageEnum.ForgotPassword
    End Sub

    ''' <summary>
    ''' Returns to the login page without changing any server state.
    ''' </summary>
    Private Sub ForgotPasswordControl_Cancel()
        CurrentPage = PageEnum.LoginForm
    End Sub

    ''' <summary>
    ''' Follows the same pattern as the login handler: show the status view, create a new token
    ''' source, then run TryResetPassword on a long-running task with its arguments as task state.
    ''' Nothing is saved to settings.
    ''' </summary>
    Private Sub ForgotPasswordControl_ResetPassword(Username As String, Password As String, Token As String)
        StatusControl.Logs.Clear()

        Try
            ShowStatus("Resetting Password...")

            CancelSource = New CancellationTokenSource()

            ServerThread = New Task(Sub(args) TryResetPassword(DirectCast(args, ResetPasswordArgs)), New ResetPasswordArgs(Username, Password, Token), TaskCreationOptions.LongRunning)


            ServerThread.Start()
        Catch ex As Exception
            ErrorOccurred("Was unable to check user credentials report this error to support.", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Starts a token request for the user on a long-running task. No server address is passed,
    ''' because TrySendAuthToken uses the server chosen when the reset page was opened.
    ''' </summary>
    Private Sub ForgotPasswordControl_SendToken(Username As String)
        StatusControl.Logs.Clear()

        Try
            ShowStatus("Sending Token...")

            CancelSource = New CancellationTokenSource()

            ServerThread = New Task(Sub(args) TrySendAuthToken(DirectCast(args, SendAuthCodeArgs)), New SendAuthCodeArgs(Username), TaskCreationOptions.LongRunning)


            ServerThread.Start()
        Catch ex As Exception
            ErrorOccurred("Was unable to check user credentials report this error to support.", ex)
        End Try
    End Sub
    ''' <summary>
    ''' The handler removes itself and every page event this controller added, so the lazily created
    ''' controls no longer call back into it after the form goes away.
    ''' </summary>
    Private Sub frmLogin_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs)
        RemoveHandler HostForm.FormClosing, AddressOf frmLogin_FormClosing


        ' Only controls that were actually created have handlers to remove, hence the Nothing
        ' checks.
        If Not fConfigureControl Is Nothing Then RemoveHandler fConfigureControl.ConfigurationComplete, AddressOf ConfigureControl_ConfigurationComplete

        If Not fForgotPasswordControl Is Nothing Then
            RemoveHandler fForgotPasswordControl.Cancel, AddressOf ForgotPasswordControl_Cancel
            RemoveHandler fForgotPasswordControl.SendToken, AddressOf ForgotPasswordControl_SendToken
            RemoveHandler fForgotPasswordControl.ResetPassword, AddressOf ForgotPasswordControl_ResetPassword
        End If

        If Not fLoginControl Is Nothing Then

            RemoveHandler fLoginControl.PerformLogin, AddressOf fLoginControl_PerformLogin
            RemoveHandler fLoginControl.ForgotPassword, AddressOf fLoginControl_ForgotPassword
            RemoveHandler fLoginControl.CancelLogin, AddressOf fLoginControl_CancelLogin
            RemoveHandler fLoginControl.ConfigureServersRequested, AddressOf fLoginControl_ConfigureServersRequested

        End If

        If Not fRegisterControl Is Nothing Then

            RemoveHandler fRegisterControl.Register, AddressOf RegisterControl_Register
            RemoveHandler fRegisterControl.Cancel, AddressOf RegisterControl_Cancel
        End If

        ' IsClosing is set before cancelling, so any callback that runs after this point returns
        ' without touching HostForm.
        IsClosing = True
        ' Cancellation is requested only while an operation is active and a token source exists. A
        ' form that closes with no server work skips it.
        If IsCommunicating AndAlso Not ServerThread Is Nothing AndAlso Not CancelSource Is Nothing Then
            CancelSource.Cancel()
        End If


        ' The references are cleared here, which is why every callback checks IsClosing before it
        ' uses HostForm.
        HostForm = Nothing
        ControlContainer = Nothing

    End Sub

    ''' <summary>
    ''' Leaves the registration page without sending anything.
    ''' </summary>
    Private Sub RegisterControl_Cancel()
        CurrentPage = PageEnum.LoginForm
    End Sub

    ''' <summary>
    ''' Runs on the form's thread and blocks it until the server answers. The request sends the
    ''' hardware key, the computer user name twice, the computer's IP address resolved with the
    ''' proxy setting, the full name and comment entered, and the credentials typed on the login
    ''' page.
    ''' </summary>
    Private Sub RegisterControl_Register(Fullname As String, Comment As String)


        Using Service As New BmsClient(Program.CurrentServerSetting)
            ' Each known result shows its own message. A result not listed here shows nothing.
            Select Case Service.RegisterClient(LicenseHelper.GetHardwareKey, GetComputerUsername, GetComputerUsername, GetComputerIP(Program.Settings.Client.UseWebProxy), Fullname, Comment, LoginControl.txtUsername.EditValue, LoginControl.txtPassword.EditValue, 0)
                Case RegisterClientResultEnum.AlreadyRegistered_BadCredentials
                    XtraMessageBox.Show("Could not submit your registration due to your username/password being incorrect or your account is disabled, please check and try again", "Registration Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case RegisterClientResultEnum.Registered_Unauthorised
                    XtraMessageBox.Show("Your registration has been submitted, however your client has not been authorised yet." & Environment.NewLine & Environment.NewLine & "Your BMS Administrator will have to authorise this account before you can login", "Client Registered, not authorised yet", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Case RegisterClientResultEnum.InvalidServerCredentials, RegisterClientResultEnum.InvalidServerConfiguration
                    XtraMessageBox.Show("Your registration failed due to an invalid server configuration, please advise the BMS Administrator to check the Server Logs", "Registration Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case RegisterClientResultEnum.Registered_Authorised
                    XtraMessageBox.Show("Your registration has been submitted and has been authorised, you can now log into BMS", "Client Registered and Authorised", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case RegisterClientResultEnum.Unknown
                    XtraMessageBox.Show("Could not submit your registration due certain information missing, please contact your BMS Administrator", "Registration Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case RegisterClientResultEnum.CommunicationDenied
                    XtraMessageBox.Show("Could not submit your registration as your hardware key has been denied permission to this server, contact your BMS Administrator if you feel this is in error", "Client Denied Registration", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Select

            ' Reached for every result the server returns, so the login page is shown again after
            ' any answer.
            CurrentPage = PageEnum.LoginForm
        End Using
    End Sub
    ''' <summary>
    ''' Adds the control to ControlContainer only if it is not already there, so repeated page
    ''' switches add no duplicates. It then shows the control, brings it in front of its siblings
    ''' and fills the container. Focus is set last so keyboard input goes to the new page.
    ''' </summary>
    Private Sub ShowControl(value As Control)

        If Not ControlContainer.Contains(value) Then
            ControlContainer.Add(value)
        End If

        value.Show()
        value.Location = New Point(0, 0)
        value.BringToFront()
        value.Dock = DockStyle.Fill
        value.Focus()
    End Sub


    ''' <summary>
    ''' Runs on ServerThread. The inner ConnectTask does the network work while this method waits on
    ''' it in 30-second slices, then turns the outcome into one of three callbacks. Each callback
    ''' re-invokes itself on the form's thread when needed. That is why the delegates are declared
    ''' before they are assigned: the lambdas refer to their own variables.
    ''' </summary>
    Private Sub TryConnect(args As ConnectThreadedArgs)
        Dim AuthFailed As Action(Of AuthFailureException)
        Dim Cancelled As Action
        Dim Failed As Action(Of Exception)

        ' Handles authentication errors. A computer that is not registered is offered the
        ' registration page, and only Yes moves there; No and Cancel leave the login page showing.
        ' Any other reason shows the server's message with a hint appended.
        AuthFailed = Sub(ex As AuthFailureException)
                         If Not IsClosing Then
                             If HostForm.InvokeRequired Then
                                 HostForm.Invoke(AuthFailed, ex)
                                 Return
                             End If
                             ConnectFailed()

                             Select Case ex.Reason
                                 Case AuthenticateUserResult.AuthenticateUserStatusEnum.ComputerNotRegistered
                                     If XtraMessageBox.Show("This computer has not been registered with the server, you must register this client before you can log in" & Environment.NewLine & Environment.NewLine & "Do you wish to do it now?", "Computer not registered", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                                         CurrentPage = PageEnum.RegisterClientForm
                                     End If
                                 Case Else
                                     XtraMessageBox.Show(ex.Message & ", please check your credentials and try again")
                             End Select
                         End If
                     End Sub

        ' Used both by the worker at its cancellation checkpoints and by the wait logic below. All
        ' it does is clear the busy flag and restore the page.
        Cancelled = Sub()
                        If Not IsClosing Then
                            If HostForm.InvokeRequired Then
                                HostForm.Invoke(Cancelled)
                                Return
                            End If
                            ConnectFailed()
                        End If
                    End Sub

        ' Shows the error and also copies the full exception text to the clipboard. Clipboard
        ' errors are ignored, so the rest of the callback still completes.
        Failed = Sub(ex As Exception)
                     If Not IsClosing Then
                         If HostForm.InvokeRequired Then
                             HostForm.Invoke(Failed, ex)
                             Return
                         End If
                         ConnectFailed()

                         XtraMessageBox.Show("Cannot connect to BMS Server, please try again later" & Environment.NewLine & Environment.NewLine & ex.Message, "BMS Server connection problems", MessageBoxButtons.OK, MessageBoxIcon.Error)
                         Try
                             My.Computer.Clipboard.SetText(ToFullMessage(ex))
                         Catch
                         End Try
                     End If
                 End Sub

        ' The connect work runs in this order: get the server settings, check the client version
        ' with the communication account, create the user's client, then finish. Cancellation is
        ' checked three times between these stages. Any exception thrown here faults the task and
        ' comes out of Wait below as an AggregateException.
        Dim ConnectTask As New Task(Sub(BaseDetails As Object)
                                        Dim ConnectArgs As ConnectThreadedArgs = DirectCast(BaseDetails, ConnectThreadedArgs)
                                        IsCommunicating = True
                                        NewMessage("Obtaining server connection...")

                                        Dim RemoteSetting As IRemoteSiteSetting

                                        ' The literal address "debug" skips the settings download
                                        ' and uses the program's local remote host instead.
                                        If ConnectArgs.ServerAddress = "debug" Then
                                            RemoteSetting = Program.LocalRemoteHost
                                        Else

                                            Dim settingaddress As String

                                            settingaddress = ConnectArgs.ServerAddress
                                            ' Trailing slashes are trimmed before "/settings" is
                                            ' added, so "srv/" and "srv" both become
                                            ' "srv/settings".
                                            settingaddress = settingaddress.TrimEnd("/"c) & "/settings"


                                            ' This sets the protocol for the whole process, so it
                                            ' affects every later connection made through
                                            ' ServicePointManager, not only this download.
                                            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

                                            If Not settingaddress.StartsWith("https://") Then settingaddress = "https://" & settingaddress
                                            Try


                                                Using client As New WebClient
                                                    ' When the proxy option is off, the proxy is cleared
                                                    ' so the request goes direct instead of through the
                                                    ' system default proxy.
                                                    If Not Program.Settings.Client.UseWebProxy Then client.Proxy = Nothing
                                                    Using responseStream As Stream = client.OpenRead(settingaddress)
                                                        RemoteSetting = MemoryRemoteSiteSetting.CreateFromXML(responseStream)
                                                    End Using
                                                End Using
                                            Catch ex As Exception
                                                ' Any failure to download or parse the settings is
                                                ' wrapped together with the address the user typed.
                                                Throw New ClientSettingUnavailableException(ConnectArgs.ServerAddress, ex)
                                            End Try

                                        End If

                                        NewMessage("Connecting to server...")
                                        If CancelSource.IsCancellationRequested Then
                                            Cancelled.Invoke()
                                        Else
                                            ' The server setting becomes the program-wide current
                                            ' setting before either client is created, because
                                            ' both clients below read
                                            ' Program.CurrentServerSetting.
                                            Program.SetCurrentServerSetting(RemoteSetting)
                                            NewMessage("Checking client version...")

                                            ' The version check uses the communication account
                                            ' instead of the user's credentials. That client is
                                            ' disposed straight after the check.
                                            Using TempBmsClient As New BmsClient(Program.CurrentServerSetting, "<COMMUNICATION_USER>", "<COMMUNICATION_PASSWORD>", Nothing)
                                                UpgradeInfo = TempBmsClient.CheckVersion(BmsLicenseNumber.None)
                                            End Using
                                            ' A non-Nothing answer means an upgrade is needed.
                                            ' Throwing faults the task, so the handler below can
                                            ' offer the download using the stored UpgradeInfo.
                                            If Not UpgradeInfo Is Nothing Then
                                                Throw New ClientUpgradeRequiredException()
                                            End If
                                            UpdateLastMessage("BMS Client is current")


                                            NewMessage("Bms Service Initialising...")
                                            If CancelSource.IsCancellationRequested Then
                                                Cancelled.Invoke()
                                            Else
                                                ' The user's client is stored in CurrentBmsClient,
                                                ' which the wait loop below checks on each pass.
                                                CurrentBmsClient = New BmsClient(Program.CurrentServerSetting, ConnectArgs.Username, ConnectArgs.Password, Nothing)

                                                UpdateLastMessage("BMS Service Initialised")
                                                NewMessage("Setting up user session...")

                                                NewMessage("User session setup")


                                                If CancelSource.IsCancellationRequested Then
                                                    Cancelled.Invoke()
                                                Else
                                                    NewMessage("Starting...")
                                                    ' Only this path marks the login as connected. The
                                                    ' task then ends normally, and the wait logic exits
                                                    ' without further action.
                                                    Connected()

                                                End If
                                            End If
                                        End If
                                    End Sub, args, CancelSource.Token, TaskCreationOptions.LongRunning)

        Try
            ' Reading Exception in a continuation marks a fault as observed. A task that faults
            ' after the wait has stopped watching it therefore raises no unobserved task exception
            ' later.
            ConnectTask.ContinueWith(Sub(resulttask As Task)
                                         Dim ObservedException As AggregateException = resulttask.Exception
                                     End Sub)
            ' The task is started on the default scheduler, so the work runs on a pool thread
            ' rather than the form's thread.
            ConnectTask.Start(TaskScheduler.Default)

            Dim IsFinished As Boolean
            Dim IsDisconnected As Boolean
            Do
                ' Wait returns after at most 30000 ms, or throws an AggregateException as soon as
                ' the task faults or is cancelled. Those cases go to the Catch below.
                ConnectTask.Wait(CInt(TimeSpan.FromSeconds(30).TotalMilliseconds))
                IsFinished = ConnectTask.IsCompleted Or ConnectTask.IsFaulted
                ' The loop ends when the task finishes or when there is no connected user client.
                ' For example, a task still busy after 30 seconds with CurrentBmsClient still
                ' Nothing ends the loop and reaches the timeout branch.
                IsDisconnected = CurrentBmsClient Is Nothing OrElse Not CurrentBmsClient.IsConnected
            Loop Until IsFinished Or IsDisconnected

            ' Cancellation takes priority over the other outcomes, including a cancel raised by
            ' the form closing while the task was running.
            If ConnectTask.IsCanceled Or CancelSource.IsCancellationRequested Then
                Cancelled.Invoke()
            ElseIf ConnectTask.IsCompleted Then
                ' A completed task has already reported its result through Connected or Cancelled,
                ' so nothing is left to do.
                Exit Sub
            ElseIf ConnectTask.IsFaulted Then
                Failed.Invoke(ConnectTask.Exception)
            Else
                ' Timeout branch: the task is asked to stop, ServerThread is cleared, and the
                ' timeout is reported like any other connection failure.
                CancelSource.Cancel()
                ServerThread = Nothing
                Failed.Invoke(New InvalidOperationException("Timed out trying to connect to server, please check your network connection if the problem exists please consult your server administrator"))
            End If
        Catch AggEx As AggregateException
            ' Wait wraps the worker's exception, so the inner exception decides the handling:
            ' authentication failure, cancellation, required upgrade, or anything else.
            If TypeOf AggEx.InnerException Is AuthFailureException Then
                AuthFailed.Invoke(DirectCast(AggEx.InnerException, AuthFailureException))
                Exit Sub
            ElseIf TypeOf AggEx.InnerException Is TaskCanceledException Then
                Cancelled.Invoke()
            ElseIf TypeOf AggEx.InnerException Is ClientUpgradeRequiredException Then
                ' The upgrade prompt and the download run on the form's thread. Invoke blocks this
                ' worker until the user has finished with them.
                HostForm.Invoke(New MethodInvoker(Sub()
                ' Any answer other than Yes closes the dialog with Cancel and downloads nothing.
                If XtraMessageBox.Show(String.Format("New version ({0}) available, do you wish to proceed with the update?", GetVersion(UpgradeInfo.VersionNumber)), "New Version", MessageBoxButtons.YesNoCancel) <> System.Windows.Forms.DialogResult.Yes Then
                    IsCancelled = True
                    CloseForm(System.Windows.Forms.DialogResult.Cancel)
                    Exit Sub
                End If

                Dim DownloadUrl As String = UpgradeInfo.BaseDownloadUrl
                If Not DownloadUrl.StartsWith("http://") And Not DownloadUrl.StartsWith("https://") And Not DownloadUrl.StartsWith("\\") And DownloadUrl.Substring(1, 1) <> ":" Then
                    DownloadUrl = "http://" & DownloadUrl
                End If
                If DownloadUrl.StartsWith("http") Then
                    DownloadUrl = DownloadUrl.Replace("\", "/")
                End If
                If Not DownloadUrl.EndsWith("/") And Not DownloadUrl.EndsWith("\") Then
                    If DownloadUrl.StartsWith("http") Then
                        DownloadUrl &= "/"
                    Else
                        DownloadUrl &= "\"
                    End If
                End If
                DownloadUrl &= UpgradeInfo.FileName

                ' Path.GetTempFileName creates an empty file and returns its name. Adding ".exe"
                ' gives the download a different name next to it that can be run as an executable.
                Dim TempFile As String = Path.GetTempFileName() & ".exe"
                ' The download form saves to TempFile. A result of OK means the file is ready to
                ' launch.
                Using DownloadForm As New frmDownloadFile(DownloadUrl, TempFile)
                    If DownloadForm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        ' A Catch block's own exception passes the Try's other Catch blocks, so it is handed to Failed here.
                        Try
                            ' The installer is started with the "/SILENT" argument.
                            Process.Start(TempFile, "/SILENT")
                        Catch ex As Exception
                            Failed.Invoke(ex)
                        End Try
                    Else
                        XtraMessageBox.Show("An error occurred while trying to download the update, please contact your BMS Support", "Update failed")
                    End If
                    ' Whether or not the download worked, the operation ends here and the dialog
                    ' closes as cancelled.
                    IsCommunicating = False
                    IsCancelled = True
                    CloseForm(System.Windows.Forms.DialogResult.Cancel)
                End Using
                End Sub))
            Else
                ' Any other inner exception, such as the wrapped settings failure, goes to the
                ' general failure dialog.
                Failed.Invoke(AggEx.InnerException)
            End If
        Catch ex As Exception
            ' Anything thrown outside Wait, for example by Start, is reported the same way.
            Failed.Invoke(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same structure as TryConnect, with PasswordReset as an extra callback that turns the
    ''' server's answer into a message. The reset goes to the server chosen when the reset page was
    ''' opened.
    ''' </summary>
    Private Sub TryResetPassword(args As ResetPasswordArgs)
        Dim AuthFailed As Action(Of AuthFailureException)
        Dim Cancelled As Action
        Dim Failed As Action(Of Exception)
        Dim PasswordReset As Action(Of ResetPasswordResultInfo)

        AuthFailed = Sub(ex As AuthFailureException)
                         If Not IsClosing Then
                             If HostForm.InvokeRequired Then
                                 HostForm.Invoke(AuthFailed, ex)
                                 Return
                             End If
                             ConnectFailed()

                             Select Case ex.Reason
                                 Case AuthenticateUserResult.AuthenticateUserStatusEnum.ComputerNotRegistered
                                     If XtraMessageBox.Show("This computer has not been registered with the server, you must register this client before you can log in" & Environment.NewLine & Environment.NewLine & "Do you wish to do it now?", "Computer not registered", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                                         CurrentPage = PageEnum.RegisterClientForm
                                     End If
                                 Case Else
                                     XtraMessageBox.Show(ex.Message & ", please check your credentials and try again")
                             End Select
                         End If
                     End Sub

        Cancelled = Sub()
                        If Not IsClosing Then
                            If HostForm.InvokeRequired Then
                                HostForm.Invoke(Cancelled)
                                Return
                            End If
                            ConnectFailed()
                        End If
                    End Sub

        Failed = Sub(ex As Exception)
                     If Not IsClosing Then
                         If HostForm.InvokeRequired Then
                             HostForm.Invoke(Failed, ex)
                             Return
                         End If
                         ConnectFailed()
                         XtraMessageBox.Show("Cannot connect to BMS Server, please try again later" & Environment.NewLine & Environment.NewLine & ex.Message, "BMS Server connection problems", MessageBoxButtons.OK, MessageBoxIcon.Error)
                         Try
                             My.Computer.Clipboard.SetText(ToFullMessage(ex))
                         Catch
                         End Try
                     End If
                 End Sub

        ' Maps the reset result to a message. For PasswordDoesNotMeetComplexity the strength
        ' result picks the text; for example, TooShort gives the 8-character rule. A value that is
        ' not listed leaves Message as Nothing.
        PasswordReset = Sub(result As ResetPasswordResultInfo)
                            Dim Message As String = Nothing
                            If Not IsClosing Then
                                If HostForm.InvokeRequired Then
                                    HostForm.Invoke(PasswordReset, result)
                                    Return
                                End If

                                Select Case result.Result
                                    Case ResetPasswordResultEnum.BadToken
                                        Message = "Token is invalid/incorrect, please check and try again"
                                    Case ResetPasswordResultEnum.ExpiredToken
                                        Message = "Token has expired, please request a new token"
                                    Case ResetPasswordResultEnum.InvalidUsername
                                        Message = "User is invalid"
                                    Case ResetPasswordResultEnum.PasswordDoesNotMeetComplexity
                                        Select Case result.PasswordStrengthResult
                                            Case PasswordStrengthResultEnum.TooShort
                                                Message = "Password does not meet complexity rules, password must be at least 8 characters long"
                                            Case PasswordStrengthResultEnum.Blacklisted
                                                Message = "Password does not meet complexity rules, password is blacklisted and cannot be used"
                                            Case PasswordStrengthResultEnum.ContainsUsername
                                                Message = "Password does not meet complexity rules, password contains user name"
                                            Case PasswordStrengthResultEnum.ContainsMobilePhone
                                                Message = "Password does not meet complexity rules, password contains user phone number"
                                            Case PasswordStrengthResultEnum.ContainsDealer
                                                Message = "Password does not meet complexity rules, password contains user dealer"
                                            Case PasswordStrengthResultEnum.ValidPassword
                                                Message = "Password changed"
                                        End Select
                                    Case ResetPasswordResultEnum.OK
                                        Message = "Password changed successfully"
                                End Select

                                XtraMessageBox.Show(Message, "User Auth Token", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                ' Cancelled is reused here to clear the busy flag and hide the
                                ' status view; it runs directly because this code is already on
                                ' the form's thread. The login page is then shown, whatever the
                                ' result.
                                Cancelled.Invoke()
                                CurrentPage = PageEnum.LoginForm
                            End If
                        End Sub

        ' The steps are: report progress, check for cancellation, make one reset call through a
        ' client using the communication account, dispose that client, and pass the result to
        ' PasswordReset.
        Dim ResetTask As New Task(Sub(BaseDetails As Object)
                                      Dim ResetArgs As ResetPasswordArgs = DirectCast(BaseDetails, ResetPasswordArgs)
                                      IsCommunicating = True
                                      NewMessage("Connecting to server...")
                                      NewMessage("Resetting Password...")

                                      If CancelSource.IsCancellationRequested Then
                                          Cancelled.Invoke()
                                      Else

                                          Dim Service As New BmsClient(Program.CurrentServerSetting, "<COMMUNICATION_USER>", "<COMMUNICATION_PASSWORD>", Nothing)

                                          Dim Result As ResetPasswordResultInfo = Service.ResetPassword(ResetArgs.Username, ResetArgs.Password, ResetArgs.Token, 0)

                                          Service.Dispose()
                                          PasswordReset.Invoke(Result)
                                      End If

                                  End Sub, args, CancelSource.Token, TaskCreationOptions.LongRunning)

        Try
            ResetTask.ContinueWith(Sub(resulttask As Task)
                                       Dim ObservedException As AggregateException = resulttask.Exception
                                   End Sub)
            ResetTask.Start(TaskScheduler.Default)

            Dim IsFinished As Boolean
            Dim IsDisconnected As Boolean
            Do
                ' As in TryConnect, the task is awaited in 30-second slices, and a fault or cancel
                ' surfaces as an AggregateException in the Catch.
                ResetTask.Wait(CInt(TimeSpan.FromSeconds(30).TotalMilliseconds))
                IsFinished = ResetTask.IsCompleted Or ResetTask.IsFaulted
                ' This operation does not set CurrentBmsClient. With no earlier client it is
                ' Nothing, and the loop ends after the first wait.
                IsDisconnected = CurrentBmsClient Is Nothing OrElse Not CurrentBmsClient.IsConnected
            Loop Until IsFinished Or IsDisconnected

            If ResetTask.IsCanceled Or CancelSource.IsCancellationRequested Then
                Cancelled.Invoke()
            ElseIf ResetTask.IsCompleted Then
                Exit Sub
            ElseIf ResetTask.IsFaulted Then
                Failed.Invoke(ResetTask.Exception)
            Else
                ' Timeout branch, the same as in TryConnect.
                CancelSource.Cancel()
                ServerThread = Nothing
                Failed.Invoke(New InvalidOperationException("Timed out trying to connect to server, please check your network connection if the problem exists please consult your server administrator"))
            End If
        Catch AggEx As AggregateException
            ' Unwraps the worker's exception. There is no upgrade case here, so everything other
            ' than authentication failures and cancellation goes to Failed.
            If TypeOf AggEx.InnerException Is AuthFailureException Then
                AuthFailed.Invoke(DirectCast(AggEx.InnerException, AuthFailureException))
                Exit Sub
            ElseIf TypeOf AggEx.InnerException Is TaskCanceledException Then
                Cancelled.Invoke()
            Else
                Failed.Invoke(AggEx.InnerException)
            End If
        Catch ex As Exception
            Failed.Invoke(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same structure again, with the extra TokenSent callback reporting where the token went.
    ''' Unlike the reset, this leaves the reset page showing so the token can be entered next.
    ''' </summary>
    Private Sub TrySendAuthToken(args As SendAuthCodeArgs)
        Dim AuthFailed As Action(Of AuthFailureException)
        Dim Cancelled As Action
        Dim Failed As Action(Of Exception)
        Dim TokenSent As Action(Of SendUserAuthTokenResultInfo)

        AuthFailed = Sub(ex As AuthFailureException)
                         If Not IsClosing Then
                             If HostForm.InvokeRequired Then
                                 HostForm.Invoke(AuthFailed, ex)
                                 Return
                             End If
                             ConnectFailed()

                             Select Case ex.Reason
                                 Case AuthenticateUserResult.AuthenticateUserStatusEnum.ComputerNotRegistered
                                     If XtraMessageBox.Show("This computer has not been registered with the server, you must register this client before you can log in" & Environment.NewLine & Environment.NewLine & "Do you wish to do it now?", "Computer not registered", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                                         CurrentPage = PageEnum.RegisterClientForm
                                     End If
                                 Case Else
                                     XtraMessageBox.Show(ex.Message & ", please check your credentials and try again")
                             End Select
                         End If
                     End Sub

        Cancelled = Sub()
                        If Not IsClosing Then
                            If HostForm.InvokeRequired Then
                                HostForm.Invoke(Cancelled)
                                Return
                            End If
                            ConnectFailed()
                        End If
                    End Sub

        Failed = Sub(ex As Exception)
                     If Not IsClosing Then
                         If HostForm.InvokeRequired Then
                             HostForm.Invoke(Failed, ex)
                             Return
                         End If
                         ConnectFailed()
                         XtraMessageBox.Show("Cannot connect to BMS Server, please try again later" & Environment.NewLine & Environment.NewLine & ex.Message, "BMS Server connection problems", MessageBoxButtons.OK, MessageBoxIcon.Error)
                         Try
                             My.Computer.Clipboard.SetText(ToFullMessage(ex))
                         Catch
                         End Try
                     End If
                 End Sub

        ' For EmailSent and SMSSent, the result's Message text is appended after "sent via Email
        ' to" or "sent via SMS to". Every other listed outcome has fixed text, and an unlisted one
        ' leaves Message as Nothing.
        TokenSent = Sub(result As SendUserAuthTokenResultInfo)
                        Dim Message As String = Nothing
                        If Not IsClosing Then
                            If HostForm.InvokeRequired Then
                                HostForm.Invoke(TokenSent, result)
                                Return
                            End If

                            Select Case result.Result
                                Case SendUserAuthTokenResultEnum.EmailSent
                                    Message = "Auth token succesfully sent via Email to " & result.Message

                                Case SendUserAuthTokenResultEnum.SMSSent
                                    Message = "Auth Token successfully sent via SMS to " & result.Message
                                Case SendUserAuthTokenResultEnum.NotSent
                                    Message = "Auth token unable to be sent, no contact details on record"
                                Case SendUserAuthTokenResultEnum.TechnicalIssues
                                    Message = "Auth token unable to be sent, technical issues, please contact a system administrator"
                                Case SendUserAuthTokenResultEnum.InvalidMobile
                                    Message = "Auth token unable to be sent, mobile invalid and email is not supported"
                                Case SendUserAuthTokenResultEnum.BadUsername
                                    Message = "Auth token unable to be sent, invalid username sent to server"

                            End Select

                            XtraMessageBox.Show(Message, "User Auth Token", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ' Hides the status view on the form's thread. Because fCurrentPage is
                            ' still ForgotPassword, HideStatus returns to the reset page.
                            Cancelled.Invoke()
                        End If
                    End Sub

        ' Requests a token for the user through a client using the communication account, disposes
        ' that client, then passes the result to TokenSent.
        Dim SendTask As New Task(Sub(BaseDetails As Object)
                                     Dim SendArgs As SendAuthCodeArgs = DirectCast(BaseDetails, SendAuthCodeArgs)
                                     IsCommunicating = True
                                     NewMessage("Connecting to server...")
                                     NewMessage("Sending auth token request...")

                                     If CancelSource.IsCancellationRequested Then
                                         Cancelled.Invoke()
                                     Else

                                         Dim Service As New BmsClient(Program.CurrentServerSetting, "<COMMUNICATION_USER>", "<COMMUNICATION_PASSWORD>", Nothing)

                                         Dim Result As SendUserAuthTokenResultInfo = Service.SendUserAuthToken(SendArgs.Username, 0)

                                         Service.Dispose()
                                         TokenSent.Invoke(Result)
                                     End If

                                 End Sub, args, CancelSource.Token, TaskCreationOptions.LongRunning)

        Try
            SendTask.ContinueWith(Sub(resulttask As Task)
                                      Dim ObservedException As AggregateException = resulttask.Exception
                                  End Sub)
            SendTask.Start(TaskScheduler.Default)

            Dim IsFinished As Boolean
            Dim IsDisconnected As Boolean
            Do
                ' The same 30-second waiting scheme as the other two operations.
                SendTask.Wait(CInt(TimeSpan.FromSeconds(30).TotalMilliseconds))
                IsFinished = SendTask.IsCompleted Or SendTask.IsFaulted
                IsDisconnected = CurrentBmsClient Is Nothing OrElse Not CurrentBmsClient.IsConnected
            Loop Until IsFinished Or IsDisconnected

            If SendTask.IsCanceled Or CancelSource.IsCancellationRequested Then
                Cancelled.Invoke()
            ElseIf SendTask.IsCompleted Then
                Exit Sub
            ElseIf SendTask.IsFaulted Then
                Failed.Invoke(SendTask.Exception)
            Else
                CancelSource.Cancel()
                ServerThread = Nothing
                Failed.Invoke(New InvalidOperationException("Timed out trying to connect to server, please check your network connection if the problem exists please consult your server administrator"))
            End If
        Catch AggEx As AggregateException
            ' Exceptions are routed the same way as in TryResetPassword.
            If TypeOf AggEx.InnerException Is AuthFailureException Then
                AuthFailed.Invoke(DirectCast(AggEx.InnerException, AuthFailureException))
                Exit Sub
            ElseIf TypeOf AggEx.InnerException Is TaskCanceledException Then
                Cancelled.Invoke()
            Else
                Failed.Invoke(AggEx.InnerException)
            End If
        Catch ex As Exception
            Failed.Invoke(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Created on first read, then added to the form's controls and subscribed once. Later reads
    ''' return the same instance.
    ''' </summary>
    Public ReadOnly Property ConfigureControl As ctlLoginConfigure
        Get
            If fConfigureControl Is Nothing Then
                fConfigureControl = New ctlLoginConfigure
                HostForm.Controls.Add(fConfigureControl)
                AddHandler fConfigureControl.ConfigurationComplete, AddressOf ConfigureControl_ConfigurationComplete
            End If

            Return fConfigureControl
        End Get
    End Property
    ''' <summary>
    ''' The collection that pages are docked into. The constructor sets it and the closing handler
    ''' clears it.
    ''' </summary>
    Public Property ControlContainer As Control.ControlCollection

    ''' <summary>
    ''' The getter returns the stored value only. Setting a page swaps the displayed control and
    ''' updates the caption.
    ''' </summary>
    Public Property CurrentPage As PageEnum
        Get
            Return fCurrentPage
        End Get
        Set(value As PageEnum)
            fCurrentPage = value
            ' The value is stored before the switch, so HideStatus can reassign it to show the
            ' same page again. Setting None stores the value but leaves the current control and
            ' caption unchanged.
            Select Case fCurrentPage
                Case PageEnum.ConfigureForm
                    PageControl = ConfigureControl
                    SetText("Configure BMS Servers")

                Case PageEnum.LoginForm
                    PageControl = LoginControl
                    ' FocusControl is called after PageControl has shown the login page, so focus
                    ' lands on the control that is now visible.
                    LoginControl.FocusControl()
                    SetText("Login into BMS")

                Case PageEnum.RegisterClientForm
                    PageControl = RegisterControl
                    SetText("Register BMS Client")

                Case PageEnum.ForgotPassword
                    PageControl = ForgotPasswordControl
                    SetText("Reset User Password")

            End Select
        End Set
    End Property


    ''' <summary>
    ''' Optional. When it is left Nothing, ShowStatus and HideStatus skip the busy overlay.
    ''' </summary>
    Public Property BelnorexLoadingControl As Control
        Get
            Return fBelnorexLoadingControl
        End Get
        Set(value As Control)
            fBelnorexLoadingControl = value
        End Set
    End Property


    ''' <summary>
    ''' Created on first read with its three handlers. The closing handler removes them only if this
    ''' field was set.
    ''' </summary>
    Public ReadOnly Property ForgotPasswordControl As ctlForgotPassword
        Get
            If fForgotPasswordControl Is Nothing Then
                fForgotPasswordControl = New ctlForgotPassword
                HostForm.Controls.Add(fForgotPasswordControl)

                AddHandler fForgotPasswordControl.Cancel, AddressOf ForgotPasswordControl_Cancel
                AddHandler fForgotPasswordControl.SendToken, AddressOf ForgotPasswordControl_SendToken
                AddHandler fForgotPasswordControl.ResetPassword, AddressOf ForgotPasswordControl_ResetPassword
            End If

            Return fForgotPasswordControl
        End Get
    End Property

    ''' <summary>
    ''' Created on first read with its four page events wired. The constructor's first page change
    ''' is what creates it.
    ''' </summary>
    Public ReadOnly Property LoginControl As ctlLogin
        Get
            If fLoginControl Is Nothing Then
                fLoginControl = New ctlLogin
                HostForm.Controls.Add(fLoginControl)
                AddHandler fLoginControl.PerformLogin, AddressOf fLoginControl_PerformLogin
                AddHandler fLoginControl.ForgotPassword, AddressOf fLoginControl_ForgotPassword
                AddHandler fLoginControl.CancelLogin, AddressOf fLoginControl_CancelLogin
                AddHandler fLoginControl.ConfigureServersRequested, AddressOf fLoginControl_ConfigureServersRequested

            End If

            Return fLoginControl
        End Get
    End Property

    ''' <summary>
    ''' Replacing the page removes the previous control from ControlContainer, unless it is the same
    ''' control or is not in the collection, and then shows the new one. Reassigning the same
    ''' control, as HideStatus does, only shows it again.
    ''' </summary>
    Public Property PageControl As Control
        Get
            Return fPageControl
        End Get
        Set(value As Control)
            If Not fPageControl Is Nothing AndAlso Not value Is fPageControl AndAlso ControlContainer.Contains(fPageControl) Then
                ControlContainer.Remove(fPageControl)
            End If

            fPageControl = value

            ShowControl(value)

        End Set
    End Property

    ''' <summary>
    ''' Created on first read. Registration requests come back through RegisterControl_Register.
    ''' </summary>
    Public ReadOnly Property RegisterControl As ctlLoginRegisterClient
        Get
            If fRegisterControl Is Nothing Then
                fRegisterControl = New ctlLoginRegisterClient
                HostForm.Controls.Add(fRegisterControl)
                AddHandler fRegisterControl.Register, AddressOf RegisterControl_Register
                AddHandler fRegisterControl.Cancel, AddressOf RegisterControl_Cancel
            End If

            Return fRegisterControl
        End Get
    End Property

    ''' <summary>
    ''' Created and added to the form on first read. It has no handlers here, so nothing is unhooked
    ''' when the form closes. ShowControl places it in ControlContainer, and HideStatus removes it
    ''' from HostForm.Controls.
    ''' </summary>
    Public ReadOnly Property StatusControl As ctlLoginStatus
        Get

            If fStatusControl Is Nothing Then
                fStatusControl = New ctlLoginStatus
                HostForm.Controls.Add(fStatusControl)

            End If
            Return fStatusControl
        End Get

    End Property

    ''' <summary>
    ''' State object for the connect task. It carries the typed credentials and the raw server
    ''' address, which may be "debug".
    ''' </summary>
    Private Class ConnectThreadedArgs

        Sub New(Username As String, Password As String, Server As String)
            Me.Username = Username
            Me.Password = Password
            Me.ServerAddress = Server
        End Sub
        Public Property Password As String
        Public Property ServerAddress As String
        Public Property Username As String
    End Class
    ''' <summary>
    ''' State object for the reset task: the user name, the new password and the token entered on
    ''' the reset page.
    ''' </summary>
    Private Class ResetPasswordArgs
        Sub New(Username As String, Password As String, Token As String)
            Me.Username = Username
            Me.Password = Password
            Me.Token = Token
        End Sub
        Public Property Password As String
        Public Property Token As String
        Public Property Username As String
    End Class

    ''' <summary>
    ''' State object for the token request. Only the user name is needed, because the server was
    ''' chosen earlier.
    ''' </summary>
    Private Class SendAuthCodeArgs
        Sub New(Username As String)
            Me.Username = Username
        End Sub
        Public Property Username As String
    End Class
End Class
