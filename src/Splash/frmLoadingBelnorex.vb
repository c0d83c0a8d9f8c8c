' A splash form that fades in when loaded, shows load status and license details, and fades out
' instead of closing at once. Two System.Timers timers change the opacity on timer threads:
' tmrShow raises it by 10 every 25 ms until it passes 244, then disposes itself. The first close
' request is cancelled and starts tmrHide, which lowers the opacity and, near zero, sets
' IsCompleted and closes again, and that close goes through. UpdateLabel and UpdateLicense marshal
' onto the UI thread with Invoke and return early once the handle is gone or the fade-out has
' finished.
Imports DevExpress.XtraEditors
Imports Belnorex.Core
Imports Belnorex.Core.Licensing
Imports Microsoft.WindowsAPICodePack.Taskbar
Imports System.IO
Namespace Splash
Public NotInheritable Class frmLoadingBelnorex
    Inherits xUi.frmAlphaBlending
    Implements Core.ISplashStatusDisplay
    Implements Core.ISplashLicenseDisplay
    ''' <summary>
    ''' Set only when the fade-out reaches zero; it lets the second Close through and makes the
    ''' update methods return early.
    ''' </summary>
    Private IsCompleted As Boolean = False
    ''' <summary>
    ''' Set on the first close request so later requests start no second hide timer and the show
    ''' timer stops raising opacity.
    ''' </summary>
    Private IsClosing As Boolean = False
    ''' <summary>
    ''' Created only in FormClosing, and stopped, disposed and cleared by its own Elapsed handler.
    ''' </summary>
    Private tmrHide As Timers.Timer
    ''' <summary>
    ''' Guards tmrShow, which is stopped and cleared from its own Elapsed thread, from FormClosing
    ''' and from Disposed.
    ''' </summary>
    Private lock As New Object
    Private tmrShow As Timers.Timer
    ''' <summary>
    ''' Stops a fade-in that is still running when the form is disposed before it finishes.
    ''' </summary>
    Private Sub frmLoading_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        SyncLock lock
            If tmrShow IsNot Nothing Then
                tmrShow.Stop()
                tmrShow.Dispose()
                tmrShow = Nothing
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Until IsCompleted, every close is cancelled and only the first one starts a fade-out. Once
    ''' completed, the close proceeds and the taskbar progress goes back from Indeterminate to
    ''' Normal.
    ''' </summary>
    Private Sub frmLoading_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If IsCompleted = False Then
            If IsClosing = False Then
                IsClosing = True
                SyncLock lock
                    If tmrShow IsNot Nothing Then
                        tmrShow.Stop()
                        tmrShow.Dispose()
                        tmrShow = Nothing
                    End If
                End SyncLock
                ' Starting from 255, ticks give 245, 235 … 15, 5, and then 5 is below 11 and
                ' becomes 0, about 26 ticks or roughly 650 ms.
                tmrHide = New Timers.Timer(25)
                AddHandler tmrHide.Elapsed, Sub(s As Object, a As Timers.ElapsedEventArgs)
                                                ' This handler runs on a timer thread, so the final
                                                ' Close is sent through Invoke.
                                                If Me.Opacity >= 11 Then
                                                    Me.Opacity -= 10
                                                End If
                                                If Me.Opacity < 11 Then
                                                    Me.Opacity = 0
                                                    tmrHide.Stop()
                                                    tmrHide.Dispose()
                                                    tmrHide = Nothing
                                                    ' Must be set before Close so the re-entered
                                                    ' FormClosing takes the Else branch instead of
                                                    ' cancelling again.
                                                    IsCompleted = True
                                                    Me.Invoke(Sub() Me.Close())
                                                End If
                                            End Sub
                tmrHide.Start()
            End If
            e.Cancel = True
        Else
            e.Cancel = False
            If TaskbarManager.IsPlatformSupported Then
                TaskbarManager.Instance.SetProgressState(TaskbarProgressBarState.Normal)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prepares the bitmap outside the designer, starts fully transparent, starts the fade-in and
    ''' fills the version labels.
    ''' </summary>
    Private Sub frmLoading_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Me.DesignMode Then
            Me.DrawControls = True
            Me.SetBitmap(Me.BackgroundImage)
        End If
        Me.Opacity = 0
        Me.Text = "BMS"
        SyncLock lock
            tmrShow = New Timers.Timer(25)
        End SyncLock
        AddHandler tmrShow.Elapsed, Sub(s As Object, a As Timers.ElapsedEventArgs)
                                        ' The stop test runs before the tick and again in Finally,
                                        ' so the timer stops whether or not the Invoke runs or
                                        ' throws.
                                        If IsClosing Or Me.Disposing Or Me.IsDisposed Or Not Me.IsHandleCreated OrElse Me.Opacity > 244 Then
                                            SyncLock lock
                                                If tmrShow IsNot Nothing Then
                                                    tmrShow.Stop()
                                                    tmrShow.Dispose()
                                                    tmrShow = Nothing
                                                End If
                                            End SyncLock
                                        End If
                                        Try
                                            If (Me.IsDisposed = False) And (Me.Disposing = False) And (Me.IsCompleted = False) And (Me.IsClosing = False) Then
                                                Me.Invoke(Sub()
                                                              ' From 0 the value climbs 10, 20 … 240, 250; 250
                                                              ' exceeds 244 and is raised to 255 in the same call,
                                                              ' after which the Finally test disposes the timer.
                                                              If Me.Opacity <= 244 Then Me.Opacity += 10
                                                              If Me.Opacity > 244 Or IsClosing Then Me.Opacity = 255
                                                          End Sub)
                                            End If
                                        Finally
                                            ' Re-checks under the lock because another thread may
                                            ' already have cleared tmrShow.
                                            If tmrShow IsNot Nothing Then
                                                If IsClosing Or Me.Disposing Or Me.IsDisposed Or Not Me.IsHandleCreated OrElse Me.Opacity > 244 Then
                                                    SyncLock lock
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
        Dim appVersion As Version = GetVersionInfo(Of frmLoadingBelnorex)()
        lblBuild.Text = "build " & appVersion.Revision
        lblVersion.Text = String.Format("v{0}.{1}.{2}", appVersion.Major, appVersion.Minor, appVersion.Build)
    End Sub

    ''' <summary>
    ''' Empty text shows "loading..." and the window caption mirrors the label. Invoke exceptions
    ''' are caught so a form that closes during the call does not fail the caller.
    ''' </summary>
    Public Sub UpdateLabel(ByVal newText As String) Implements ISplashStatusDisplay.UpdateLabel
        If Me.IsHandleCreated = False OrElse (Me.IsDisposed Or Me.Disposing Or Me.IsCompleted) Then Return
        Try
            Me.Invoke(Sub()
                          If newText = "" Then
                              lblAction.Text = "loading..."
                          Else
                              lblAction.Text = newText
                          End If
                          Me.Text = "BMS - " & Me.lblAction.Text
                      End Sub)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds the trial and expiry line and a markup list of seats, status and modules, replacing
    ''' any content from an earlier call.
    ''' </summary>
    Public Sub UpdateLicense(ByVal license As Core.Licensing.BmsLicense) Implements ISplashLicenseDisplay.UpdateLicense
        If Me.IsHandleCreated = False OrElse (Me.IsDisposed Or Me.Disposing) OrElse Me.IsCompleted Then Return
        Me.Invoke(Sub()
                      lblLicenseTrial.Visible = False : lblLicenseTrial.Text = ""
                      If license.Status = BmsLicenseStatus.Trial Then
                          lblLicenseTrial.Visible = True : lblLicenseTrial.Text = "TRIAL "
                      End If
                      If license.ExpiryDate.HasValue Then
                          lblLicenseTrial.Visible = True
                          Dim tmpString As String = ""
                          If Now > license.ExpiryDate Then
                              tmpString = "expired"
                          Else
                              tmpString = "expires " & license.ExpiryDate.Value.ToString("d-MMM-yy")
                          End If
                          ' A trial license expiring later yields "TRIAL  <size=-12>(expires
                          ' d-MMM-yy)</size>". A non-trial one with an expiry gets only the
                          ' size-wrapped text without brackets.
                          If lblLicenseTrial.Text <> "" Then
                              lblLicenseTrial.Text &= " <size=-12>(" & tmpString & ")</size>"
                          Else
                              lblLicenseTrial.Text = "<size=-12>" & tmpString & "</size>"
                          End If
                      End If
                      Dim sb As New Text.StringBuilder
                      ' Sales and Tech counts appear only for active modules, so with only Sale
                      ' active it reads "Seats: Login(5) Sales(2)".
                      sb.AppendLine("Seats: Login(" & license.LoginSeats & ")" & _
                                    If(license.IsModuleActive(BmsLicenseModule.Sale), " Sales(" & license.SaleSeats & ")", "") & _
                                    If(license.IsModuleActive(BmsLicenseModule.Tech), " Tech(" & license.TechSeats & ")", "")
                                    )
                      sb.AppendLine("Status: " & license.LicenseDisplay)
                      If license.Modules.Count > 0 Then
                          sb.AppendLine("<b><u>Licensed Modules</u></b>")
                          Dim module_ As BmsModuleInfo
                          For Each module_ In license.Modules.Values
                              ' A module with a future expiry gets an IndianRed "(til …)" prefix,
                              ' a past one a red "(expired)" prefix, and one with no expiry gets
                              ' no prefix.
                              If module_.Expiry.HasValue Then
                                  If module_.Expiry.Value > Now Then
                                      sb.Append("<color=IndianRed><size=-2>(til " & module_.Expiry.Value.ToString("d-MMM-yy") & ") </size></color>")
                                  Else
                                      sb.Append("<color=Red><size=-2>(expired) </size></color>")
                                  End If
                              End If
                              sb.AppendLine(module_.Title)
                          Next
                      Else
                          sb.AppendLine("No Licensed Modules")
                      End If
                      ' AppendLine line breaks are turned into <br> so the label's markup shows
                      ' them as separate lines.
                      lblLicenseModule.Text = sb.ToString.Replace(vbNewLine, "<br>")
                  End Sub)


    End Sub

    ''' <summary>
    ''' Goes through FormClosing, so a double-click also fades the form out.
    ''' </summary>
    Private Sub frmLoading_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDoubleClick
        Me.Close()
    End Sub

    Private Sub frmLoading_OnDraw(ByRef bitmap As Bitmap) Handles Me.OnDraw
    End Sub

    Private Sub frmLoading_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

    End Sub

    ''' <summary>
    ''' Keeps lblBuild right-aligned under lblVersion when the version text changes width.
    ''' </summary>
    Private Sub lblVersion_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblVersion.Resize
        lblBuild.Left = lblVersion.Right - lblBuild.Width
    End Sub
 
    ''' <summary>
    ''' The tens digit decides first, so 11, 12 and 13 give "th" and 112 gives "112th", while 21
    ''' gives "21st", 22 "22nd" and 23 "23rd".
    ''' </summary>
    Public Shared Function Ordinal(ByVal number As Integer) As String
        Dim lastDigit = number Mod 10
        If Math.Floor(number / 10) Mod 10 = 1 Then
            Return number & "th"
        Else
            Select Case (number Mod 10)
                Case 1
                    Return number & "st"
                Case 2
                    Return number & "nd"
                Case 3
                    Return number & "rd"
                Case Else
                    Return number & "th"
            End Select
        End If
    End Function

    ''' <summary>
    ''' The taskbar shows indeterminate progress from here until FormClosing resets it once the
    ''' fade-out completes.
    ''' </summary>
    Private Sub frmLoading_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        BelnorexLoading1.Start()
        If TaskbarManager.IsPlatformSupported Then
            TaskbarManager.Instance.SetProgressState(TaskbarProgressBarState.Indeterminate)
        End If
        Me.BringToFront()
        Me.Activate()
    End Sub


    ''' <summary>
    ''' A splash.png beside the executable replaces the designer background. It must be loaded here,
    ''' before Load hands BackgroundImage to SetBitmap.
    ''' </summary>
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim imagePath As String = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(Application.ExecutablePath), "splash.png")
        If File.Exists(imagePath) Then
            Me.BackgroundImage = Image.FromFile(imagePath)
        End If
    End Sub
End Class
End Namespace
