' A startup splash form that fades itself in, hands itself to Program.Startup, shows startup
' status text and builds a LoginController inside its panel once startup completes. Startup and
' login events can arrive off the UI thread, so UI updates go through Invoke behind handle and
' disposal checks. The shared lock object guards the fade-in timer, which both its own Elapsed
' handler and the Disposed handler may stop. IsCancelled is the public outcome: it is set when
' startup asks to close, when login ends without an OK result, or when the form closes. Handlers
' attached in the constructor and at startup completion are detached in the Disposed handler.
Imports DevExpress.XtraEditors
Imports belnoRex.Core
Imports belnoRex.Core.Desktop
Imports Belnorex.Extensions

Public NotInheritable Class frmStart

    ''' <summary>
    ''' Program.Startup handlers are attached before the form is shown and detached in
    ''' frmLoading_Disposed, so any new subscription added here needs a matching RemoveHandler
    ''' there.
    ''' </summary>
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler Program.Startup.StatusUpdate, AddressOf Startup_StatusUpdate
        AddHandler Program.Startup.StartupComplete, AddressOf Startup_StartupComplete
        AddHandler Program.Startup.CloseApplication, AddressOf Startup_CloseApplication
        Me.Icon = Resources.Images.belnoRexBMS_Demo
    End Sub
    ''' <summary>
    ''' Only records the cancellation; the form itself is not closed here.
    ''' </summary>
    Sub Startup_CloseApplication()
        Me.IsCancelled = True
    End Sub
    ''' <summary>
    ''' Appends an English ordinal suffix. The tens digit is checked first so 11–13 take "th": 12
    ''' gives Floor(1.2)=1, so "12th", and 112 gives 11 Mod 10 = 1, so "112th". Otherwise the units
    ''' digit decides: 21 gives "21st" and 103 gives "103rd".
    ''' </summary>
    Public Shared Function Ordinal(ByVal number As Integer) As String
        Dim units As Integer = number Mod 10
        If Math.Floor(number / 10) Mod 10 = 1 Then   ' Teens
            Return CStr(number) & "th"
        End If
            Select Case number Mod 10

                Case 1
                    Return CStr(number) & "st"
                Case 2
                    Return CStr(number) & "nd"
                Case 3
                    Return CStr(number) & "rd"
                Case Else
                    Return CStr(number) & "th"

            End Select
    End Function
    ''' <summary>
    ''' Composes a license summary on the UI thread. It runs only while the form still has a live
    ''' handle.
    ''' </summary>
    Sub ShowLicense(license As Core.Licensing.BmsLicense)
        If Me.IsHandleCreated AndAlso Not (Me.IsDisposed Or Me.Disposing) AndAlso Not Me.IsCompleted Then
            Me.Invoke(Sub()
                          Const ExpiryInfo = "expires "
                          Dim str = String.Empty
                          ' The expiry text is added only when a date is set and has not passed
                          ' yet.
                          If license.ExpiryDate IsNot Nothing AndAlso Now <= license.ExpiryDate Then
                              str &= ExpiryInfo & license.ExpiryDate.Value.ToString("d-MMM-yy")
                          End If
                          Dim sb As New System.Text.StringBuilder
                          ' Login seats are always listed. Sales and Tech are appended only for
                          ' active modules, for example "Seats: Login(5) Sales(2)".
                          sb.AppendLine("Seats: " &
                                        "Login(" & license.LoginSeats & ")" &
                                        If(license.IsModuleActive(Core.Licensing.BmsLicenseModule.Sales), " Sales(" & license.SaleSeats & ")", String.Empty) &
                                        If(license.IsModuleActive(Core.Licensing.BmsLicenseModule.Technician), " Tech(" & license.TechSeats & ")", String.Empty)
                                        )
                          sb.AppendLine("Status: " & license.LicenseDisplay)
                          If license.Modules.Count > 0 Then
                              ' The angle-bracket tags are DevExpress HTML-style formatting tags
                              ' for labels, not plain text.
                              sb.AppendLine("<b><u>Licensed Modules</u></b>")
                              For Each licenseModule As Core.Licensing.BmsModuleInfo In license.Modules.Values
                                  ' A module without an expiry shows only its title. A future
                                  ' expiry adds an IndianRed "(til date)" prefix, and a past one
                                  ' adds a red "(expired)" prefix.
                                  If licenseModule.Expiry IsNot Nothing Then
                                      If licenseModule.Expiry > Now Then
                                          sb.Append("<color=IndianRed><size=-2>(til " & licenseModule.Expiry.Value.ToString("d-MMM-yy") & ") </size></color>")
                                      Else
                                          sb.Append("<color=Red><size=-2>(expired) </size></color>")
                                      End If
                                  End If
                                  sb.AppendLine(licenseModule.Title)
                              Next
                          Else
                              sb.AppendLine("No Licensed Modules")
                          End If
                      End Sub)
        End If
    End Sub
    ''' <summary>
    ''' Sets the status label on the UI thread, and an empty status shows "loading...". The window
    ''' caption takes only the text before the first '&lt;', so markup stays out of the title:
    ''' "Connecting&lt;b&gt;db&lt;/b&gt;" gives "BMS - Connecting". Exceptions from Invoke are
    ''' swallowed, so an update that races with form teardown does not reach the code raising the
    ''' status event.
    ''' </summary>
    Public Sub UpdateLabel(ByVal newText As String)
        If Me.IsHandleCreated AndAlso Not (Me.IsDisposed Or Me.Disposing Or Me.IsCompleted) Then

            Try
                Me.Invoke(
                    Sub()
                        If newText = String.Empty Then
                            Me.lblAction.Text = "loading..."
                        Else
                            Me.lblAction.Text = newText
                        End If
                        Dim split = Me.lblAction.Text.Split("<"c)
                        Me.Text = "BMS - " & split(0)
                    End Sub)
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private WithEvents tmrClose As Timer

    ''' <summary>
    ''' The result of the splash and login sequence, readable by the form's owner.
    ''' </summary>
    Public IsCancelled As Boolean = False

    Private IsClosing As Boolean = False
    Private IsCompleted As Boolean = False

    ''' <summary>
    ''' Serialises creation and teardown of tmrShow between the timer's thread-pool callback and the
    ''' Disposed handler.
    ''' </summary>
    Private [lock] As Object = New Object

    ''' <summary>
    ''' Nothing until Startup_StartupComplete runs, which is why FormClosing, Disposed and
    ''' IsConnected all allow for its absence.
    ''' </summary>
    Private Login As LoginController


    ''' <summary>
    ''' Each detach sits in its own Try so one failure cannot skip the rest. Login is Nothing if
    ''' startup never completed, and its Try keeps that from aborting the timer cleanup.
    ''' </summary>
    Private Sub frmLoading_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

        SyncLock [lock]

            Try
                RemoveHandler Program.Startup.StatusUpdate, AddressOf Startup_StatusUpdate
                RemoveHandler Program.Startup.StartupComplete, AddressOf Startup_StartupComplete
                RemoveHandler Program.Startup.CloseApplication, AddressOf Startup_CloseApplication
            Catch ex As Exception
            End Try

            Try
                RemoveHandler Login.LicenseUpdated, AddressOf Login_LicenseUpdated
                RemoveHandler Login.IsReady, AddressOf Login_IsReady
            Catch ex As Exception
            End Try

            Me.Login = Nothing

            ' Stopped under the lock so this and the Elapsed handler never both dispose the same
            ' timer.
            Try
                If tmrShow IsNot Nothing Then

                    tmrShow.Stop()
                    tmrShow.Dispose()
                    tmrShow = Nothing
                End If
            Catch ex As Exception
            End Try

        End SyncLock

    End Sub

    Private Sub frmLoading_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' A close before the login controller exists counts as a cancel; after that, the login's
        ' own flag decides.
        Me.IsCancelled = If(Me.Login Is Nothing, True, Me.Login.IsCancelled)
        e.Cancel = False
    End Sub

    ''' <summary>
    ''' A System.Timers.Timer raises Elapsed on a thread-pool thread, hence the Invoke calls in its
    ''' handler.
    ''' </summary>
    Private tmrShow As System.Timers.Timer
    Private tmrHide As System.Timers.Timer
    ''' <summary>
    ''' The form starts fully transparent. Every 25 ms the opacity rises by 0.05, so it reaches full
    ''' opacity after about 20 ticks, roughly half a second.
    ''' </summary>
    Private Sub frmLoading_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Opacity = 0
        Me.Text = "BMS"

        SyncLock [lock]
            tmrShow = New System.Timers.Timer(25)
            Me.components.Add(tmrShow)
        End SyncLock

        AddHandler tmrShow.Elapsed,
                    Sub(s As Object, a As System.Timers.ElapsedEventArgs)

                        ' Once the form is closing, gone or already near full opacity, the timer
                        ' is stopped instead of stepping further.
                        If Me.IsClosing Or Me.Disposing Or Me.IsDisposed Or Not Me.IsHandleCreated OrElse Me.Opacity > 0.95 Then

                            SyncLock [lock]

                                ' Re-checked inside the lock because Disposed or an earlier tick
                                ' may already have cleared the field.
                                If tmrShow IsNot Nothing Then

                                    tmrShow.Stop()
                                    tmrShow.Dispose()
                                    tmrShow = Nothing
                                End If
                            End SyncLock
                        End If


                        Try

                            If Not (Me.IsDisposed Or Me.Disposing Or Me.IsCompleted Or Me.IsClosing) Then
                                Me.Invoke(
                                    Sub()

                                        ' Steps the opacity, then clamps it to exactly 1 once it
                                        ' passes 0.95.
                                        If Me.Opacity <= 0.95 Then Me.Opacity += 0.05
                                        If Me.Opacity > 0.95 Or Me.IsClosing Then Me.Opacity = 1

                                    End Sub)
                            End If

                        Catch ex As Exception
                        Finally
                            ' Repeats the stop check after the step, so the tick that reaches full
                            ' opacity stops the timer at once instead of one tick later.
                            If tmrShow IsNot Nothing Then

                                If Me.IsClosing Or Me.Disposing Or Me.IsDisposed Or Not Me.IsHandleCreated OrElse Me.Opacity > 0.95 Then

                                    SyncLock [lock]

                                        If tmrShow IsNot Nothing Then

                                            tmrShow.Stop()
                                            tmrShow.Dispose()
                                            tmrShow = Nothing
                                        End If
                                    End SyncLock
                                End If
                            End If

                        End Try

                    End Sub

        tmrShow.Start()

        Me.lblVersion.Text = String.Format("v{0}", CommonModule.GetVersion(CommonModule.GetVersionNumber(Of frmLogin)()))
        Dim version = CommonModule.GetVersionInfo(Of frmLogin)()
        If version.Revision > 0 Then

            Me.lblVersionRev.Text = String.Format("rev {0}", version.Revision)
            ' Right-aligns the revision label under the version label: with the version at X=10,
            ' width 60, and the revision label 40 wide, Left becomes 30. It is shown only when the
            ' revision is above zero.
            Me.lblVersionRev.Left = Me.lblVersion.Location.X + Me.lblVersion.Size.Width - Me.lblVersionRev.Width
            Me.lblVersionRev.Visible = True
        End If

    End Sub

    Private Sub frmLoading_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDoubleClick
        ' Closing here goes through FormClosing, which sets IsCancelled.
        Me.Close()
    End Sub

    Private Sub frmLoading_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

    End Sub

    ''' <summary>
    ''' Startup begins only after the form is visible, with the form passed to it. The indeterminate
    ''' taskbar progress is set only where the platform supports it, and any failure there is
    ''' ignored.
    ''' </summary>
    Private Sub frmLoading_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Me.TablePanel1.ShowBusyOverlay(False)
        Try

            If (Microsoft.WindowsAPICodePack.Taskbar.TaskbarManager.IsPlatformSupported) Then
                Microsoft.WindowsAPICodePack.Taskbar.TaskbarManager.Instance.SetProgressState(Microsoft.WindowsAPICodePack.Taskbar.TaskbarProgressBarState.Indeterminate)
            End If
        Catch ex As Exception
        End Try

        Me.BringToFront()
        Me.Activate()
        Program.Startup.Start(Me)
    End Sub

    Private Sub frmStart_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Me.TablePanel1.HideBusyOverlay()
    End Sub

    Private Sub frmStart_MouseCaptureChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseCaptureChanged

    End Sub

    Private Sub LabelControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Startup_StartupComplete()

        ' The login UI is hosted in PanelControl1, and the busy overlay is handed to the
        ' controller, which takes over its display.
        Me.Login = New LoginController(Me, PanelControl1.Controls)

        Me.TablePanel1.HideBusyOverlay()
        Me.Login.BelnorexLoadingControl = Me.TablePanel1
        AddHandler Me.Login.LicenseUpdated, AddressOf Login_LicenseUpdated
        AddHandler Me.Login.IsReady, AddressOf Login_IsReady

        'Disables Logger for normal operations to stop interferece between logger and PDI database search
        BelnorexModule.TraceSwitch.Level = System.Diagnostics.TraceLevel.Error
    End Sub

    Private Sub Login_IsReady(sender As Object, e As EventArgs)
        ' Any login result other than OK marks the startup as cancelled.
        If Me.Login.DialogResult <> DialogResult.OK Then Me.IsCancelled = True
    End Sub

    Private Sub Login_LicenseUpdated(ByVal License As Core.Licensing.BmsLicense)
        ShowLicense(License)
    End Sub

    Private Sub Startup_StatusUpdate(ByVal sender As Object, ByVal e As Startup.StatusUpdateEventArgs)
        UpdateLabel(e.Status)
    End Sub

    ''' <summary>
    ''' False until the login controller exists, then follows the controller.
    ''' </summary>
    Public ReadOnly Property IsConnected As Boolean
        Get
            If Login IsNot Nothing Then Return Login.IsConnected
            Return False
        End Get
    End Property


End Class
