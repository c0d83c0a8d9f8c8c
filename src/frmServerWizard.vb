' Locates a remote site settings XML, loads it into ServerSetting, shows a summary of its domain
' and HTTP endpoints, and runs a server test on it. Leaving the location page forward calls
' ObtainSettings, which picks a source from the option group, reads it over WebClient or from
' disk, and cancels the page change if that fails. The second constructor opens straight on the
' summary page with a given setting, and TestSettingMode keeps the location page from replacing
' it. Each assignment to ServerSetting rebinds the summary title.
Imports DevExpress.XtraWizard
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports System.IO
Imports System.Net
Imports Belnorex.Extensions

Public Class frmServerWizard

    ''' <summary>
    ''' Set only by the test constructor; while true, leaving the location page never reloads
    ''' settings.
    ''' </summary>
    Private TestSettingMode As Boolean = False
    Private fServerSetting As Core.Setting.IRemoteSiteSetting
    ''' <summary>
    ''' The setter is private, so only the test constructor and ObtainSettings assign it; each
    ''' non-null value gets txtSummaryTitle bound to its Title.
    ''' </summary>
    Public Property ServerSetting As Core.Setting.IRemoteSiteSetting
        Get
            Return fServerSetting
        End Get
        Private Set(ByVal value As Core.Setting.IRemoteSiteSetting)
            fServerSetting = value
            If ServerSetting IsNot Nothing Then
                Me.txtSummaryTitle.Bind(ServerSetting, "Title")
            End If
        End Set
    End Property


    Private Sub WizardControl1_FinishClick(sender As Object, e As CancelEventArgs) Handles WizardControl1.FinishClick

    End Sub
    Private Sub WizardControl1_SelectedPageChanging(sender As Object, e As DevExpress.XtraWizard.WizardPageChangingEventArgs) Handles WizardControl1.SelectedPageChanging
        If e.PrevPage Is Me.pageLocation Then
            ' Settings are fetched each time this page is left forward, so coming back to this
            ' page and picking another option loads the new choice. In test mode the summary is
            ' opened on the given setting, which is kept.
            If e.Direction = Direction.Forward AndAlso Not TestSettingMode Then
                If Not ObtainSettings() Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
    End Sub

    Private Sub WizardControl1_SelectedPageChanged(sender As Object, e As DevExpress.XtraWizard.WizardPageChangedEventArgs) Handles WizardControl1.SelectedPageChanged
        If e.Page Is Me.pageLocation Then
            Me.ActiveControl = Me.optLocation
        End If
        If e.Page Is pageSummary Then
            ' Relies on ServerSetting having been loaded by ObtainSettings or passed to the test
            ' constructor before the summary page is shown.
            SettingsEdit.Text = "<b>Domain:  </b>" & ServerSetting.DbCode() & System.Environment.NewLine
            SettingsEdit.Text &= "<b>Http Server: </b>" & ServerSetting.Http.Address() & ":" & ServerSetting.Http.Port & System.Environment.NewLine
            SettingsEdit.Text &= "<b>Lite Http Server: </b>" & ServerSetting.LiteHttp.Address() & ":" & ServerSetting.LiteHttp.Port & System.Environment.NewLine
        End If
        If e.Page Is pageSummary Then
            ' The test is handed the current setting on every entry to the summary, so going back
            ' and loading another source retests the new one.
            testServer.Settings = Me.ServerSetting
            testServer.StartTest()
        End If
    End Sub

    Private Sub WizardControl1_Validating(sender As Object, e As CancelEventArgs) Handles WizardControl1.Validating

    End Sub


    Sub New()
        InitializeComponent()
        ' Lets the user return to the location page and choose a different source.
        Me.pageSummary.AllowBack = True
    End Sub

    Sub New(TestHostSetting As Core.Setting.IRemoteSiteSetting)
        InitializeComponent()
        Me.ServerSetting = TestHostSetting
        TestSettingMode = True

        Me.WizardControl1.SelectedPage = pageSummary
        ' In test mode there is no location step to return to, so only finishing is offered.
        Me.pageSummary.AllowBack = False
        Me.pageSummary.AllowFinish = True
    End Sub

    Private Function ObtainSettings() As Boolean
        ' Option 2 is the user-typed location; an empty box warns and keeps the wizard on the
        ' page.
        If Me.optLocation.EditValue = 2 Then
            If Me.txtLocation.EditValue Is Nothing OrElse String.IsNullOrEmpty(Me.txtLocation.EditValue) Then
                XtraMessageBox.Show("Please enter the location before proceeding", "location empty", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
        End If


        ' The Finally block hides this overlay on every exit, including the early return inside
        ' the Select.
        Me.pageLocation.ShowBusyOverlay(False)
        Try
            Dim FileLocation As String = ""
            ' Options 0 and 1 are fixed web sources; any other value than 0, 1 or 2 is refused.
            Select Case Me.optLocation.EditValue
                Case 0
                    FileLocation = "https://downloads.example/bms/site"
                Case 1
                    FileLocation = "https://downloads.example/bms/beta/site"
                Case 2
                    FileLocation = Me.txtLocation.EditValue
                Case Else
                    XtraMessageBox.Show("Unknown option selected")
                    Return False
            End Select

            ' must be called in order to set the protocol to TLS 1.2 (needed becuase of webstrapping
            ' needed to 2018/09/22
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

            'lets add the prefix if not present:
            If Not FileLocation.StartsWith("http://") And Not FileLocation.StartsWith("https://") And Not FileLocation.Substring(0, 3).Contains(":\") Then
                FileLocation = "http://" & FileLocation
            End If
            Try
                ' After prefixing, anything starting with "http" is downloaded and everything else
                ' is opened as a local file.
                If FileLocation.StartsWith("http") Then
                    Using Client As New System.Net.WebClient
                        ' The system proxy is cleared unless the client settings turn web proxy
                        ' use on.
                        If Not Program.Settings.Client.UseWebProxy Then
                            Client.Proxy = Nothing
                        End If
                        Using Stream As IO.Stream = Client.OpenRead(FileLocation)
                            Me.ServerSetting = Belnorex.Core.Setting.MemoryRemoteSiteSetting.CreateFromXML(Stream)
                        End Using
                    End Using
                Else
                    Using Stream As IO.Stream = IO.File.OpenRead(FileLocation)
                        Me.ServerSetting = Belnorex.Core.Setting.MemoryRemoteSiteSetting.CreateFromXML(Stream)
                    End Using
                End If
                Return True
            Catch ex As Exception
                ' Download, file and XML parse failures all land here and keep the wizard on the
                ' location page.
                MessageBox.Show("Could not obtain settings, either try again later or manually configure settings" & System.Environment.NewLine & System.Environment.NewLine & ex.Message)
                Return False
            End Try
        Catch ex As Exception
            ' Catches errors raised before the inner Try, such as in the prefix check.
            MessageBox.Show("An Error Occurred while trying to obtain settings, " & ex.Message)
            Return False
        Finally
            Me.pageLocation.HideBusyOverlay()
        End Try
    End Function

    Private Sub txtLocation_KeyDown(sender As Object, e As KeyEventArgs) Handles txtLocation.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Enter Then
            ' Advancing raises SelectedPageChanging, so pressing Enter also loads the settings.
            WizardControl1.SetNextPage()
        End If
    End Sub

    Private Sub txtLocation_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtLocation.ButtonClick
        Using dg As New OpenFileDialog()
            dg.Title = "Select BMS Site to open"
            dg.Filter = "BMS Site|*.bmssite"

            If dg.ShowDialog() = DialogResult.OK Then
                ' The chosen path is only read when the location page is left forward.
                Me.txtLocation.EditValue = dg.FileName
            End If
        End Using
    End Sub

    Private Sub optLocation_EditValueChanged(sender As Object, e As EventArgs) Handles optLocation.EditValueChanged

        ' The box and its label are shown only for the user-typed option.
        txtLocation.Visible = CInt(optLocation.EditValue) = 2
        lblLocation.Visible = CInt(optLocation.EditValue) = 2


    End Sub
End Class
