' Shows a login panel with server, username and password editors, and reports the user's choices
' through events rather than logging in itself. Load picks a starting server and username from
' saved settings and decides which editor gets focus; GotFocus re-applies that choice. The Login
' button, Enter key, Cancel button, Escape key and hyperlink all end in PerformLogin, CancelLogin
' or ForgotPassword. A trace button and a log-file checkbox change the shared TraceSwitch level
' and the global Trace listeners.
Imports System.Windows.Forms
Imports Belnorex.Core.Setting
Imports DevExpress.XtraEditors
Imports DevExpress.Utils

Public Class ctlLogin
  ''' <summary>
  ''' Set once in Load, to the username editor if no username was saved and otherwise to the
  ''' password editor; Nothing until Load runs, which makes GotFocus do nothing.
  ''' </summary>
  Private ControlToFocus As Control
  ''' <summary>
  ''' Holds the file listener that chkLogFile adds, so it can be closed before the Trace listeners
  ''' are rebuilt.
  ''' </summary>
  Private LogFileListener As TextWriterTraceListener

  Private Sub ctlLogin_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
    If ControlToFocus IsNot Nothing Then
      ' The layout control takes focus first so that its FocusHelper can move focus to the chosen
      ' editor inside it.
      LayoutControl1.Focus()
      LayoutControl1.FocusHelper.FocusElement(ControlToFocus, False)
    End If
  End Sub

  Private Sub ctlLogin_Load(sender As Object, e As EventArgs) Handles Me.Load
    'Initialise the servers combo and load the last used server/user
    luServer.Properties.DataSource = Settings.RemoteHosts
    luServer.Properties.DisplayMember = "Title"
    luServer.Properties.Columns(0).FieldName = "Title"
    LayoutControl1.OptionsFocus.EnableAutoTabOrder = False
    txtServer.EditValue = Settings.Client.LastServerAddress
    ' If no server was saved, the default depends on whether the working directory path contains
    ' "demo", in any letter case.
    If String.IsNullOrEmpty(txtServer.EditValue) Then
      If Environment.CurrentDirectory.ToLower.Contains("demo") Then
        txtServer.EditValue = "demo.example"
      Else
        txtServer.EditValue = "portal.example"
      End If

    End If
    txtUsername.EditValue = Settings.Client.LastUsername
    ' Tab order begins at the editor that will get focus, so a returning user lands on the
    ' password and goes on to Login.
    If String.IsNullOrEmpty(Settings.Client.LastUsername) Then
      ControlToFocus = txtUsername
      txtUsername.TabIndex = 0
      txtPassword.TabIndex = 1
      btnLogin.TabIndex = 2
    Else
      ControlToFocus = txtPassword
      txtPassword.TabIndex = 0
      btnLogin.TabIndex = 1
      txtUsername.TabIndex = 2
    End If
    FocusControl()
  End Sub
  Sub FocusControl()
    LayoutControl1.Focus()
    LayoutControl1.FocusHelper.FocusElement(ControlToFocus, False)
  End Sub
  Private Sub luServer_EditValueChanged(sender As Object, e As EventArgs) Handles luServer.EditValueChanged
    ' Only a selected site setting updates the username: it fills in that site's last logon name
    ' or clears the box, and any other edit value leaves it alone.
    If TypeOf (luServer.EditValue) Is IRemoteSiteSetting Then
      With CType(luServer.EditValue, IRemoteSiteSetting)
        If Not String.IsNullOrEmpty(.LastLogonUsername) Then
          'we put their last logged in username in the username edit
          txtUsername.EditValue = .LastLogonUsername
        Else
          txtUsername.EditValue = ""
        End If
      End With
    End If
  End Sub

  Public Sub RefreshServers()
    luServer.Properties.DataSource = Settings.RemoteHosts
  End Sub

  Public Overrides Function GetPreferredSize(ByVal proposedSize As System.Drawing.Size) As System.Drawing.Size
    Dim s As System.Drawing.Size = MyBase.GetPreferredSize(proposedSize)
    Return s
  End Function

  Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
    RaiseEvent ConfigureServersRequested()
  End Sub

  Public Event ConfigureServersRequested()

  Private Sub luServer_LostFocus(sender As Object, e As EventArgs) Handles luServer.LostFocus

  End Sub


  Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
    RaisePerformLogin()
  End Sub
  ''' <summary>
  ''' The checks run in order (server, username, password), and the first empty value shows a
  ''' message and stops, so the event only fires when all three have a value.
  ''' </summary>
  Private Sub RaisePerformLogin()
    'Run some logic checks. The username and password must not be blank
    'Do this before running the PerformLogin event
    If String.IsNullOrEmpty(txtServer.EditValue) Then

      XtraMessageBox.Show("Please enter a server", "No server entered", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Exit Sub
    End If
    If String.IsNullOrEmpty(txtUsername.EditValue) Then
      XtraMessageBox.Show("Please enter your username before proceeding", "Login", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      txtUsername.Focus()
      Exit Sub
    End If
    If String.IsNullOrEmpty(txtPassword.EditValue) Then
      XtraMessageBox.Show("Please enter your password before proceeding", "Login", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      txtPassword.Focus()
      Exit Sub
    End If
    'remove any trailing and leading spaces in the username and password
    txtUsername.EditValue = txtUsername.EditValue.ToString.Trim
    txtPassword.EditValue = txtPassword.EditValue.ToString.Trim
    ' A Nothing Tag means tracing is off (see btnTrace_Click), so each attempt without tracing
    ' puts the switch back to Error level.
    If btnTrace.Tag Is Nothing Then
      TraceSwitch.Level = TraceLevel.Error
    End If
    RaiseEvent PerformLogin(txtUsername.EditValue, txtPassword.EditValue, txtServer.EditValue)
  End Sub
  Private Sub RaiseForgotPassword()
    Try
      Cursor.Current = Cursors.AppStarting
      ' Lets the busy cursor show before the reset page shows.
      Application.DoEvents()
      RaiseEvent ForgotPassword(txtUsername.EditValue, Program.CurrentServerSetting)
    Catch ex As Exception
      ' Any exception thrown by a ForgotPassword handler is shown here instead of spreading, and
      ' the Finally block always restores the cursor.
      XtraMessageBox.Show(ex.Message, "Forgot password", MessageBoxButtons.OK, MessageBoxIcon.Error)
    Finally
      Cursor.Current = Cursors.Default
    End Try

  End Sub

  Public Event CancelLogin()

  Protected Overrides Function ProcessKeyPreview(ByRef m As System.Windows.Forms.Message) As Boolean
    ' ProcessKeyEventArgs raises this control's key events for keys pressed in child editors,
    ' which lets frmLogin_KeyDown see Enter and Escape. Or evaluates both calls every time.
    Return ProcessKeyEventArgs(m) Or MyBase.ProcessKeyPreview(m)
  End Function

  Sub frmLogin_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

    If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return Then

      ' When the server lookup has focus, Enter does not log in; if its popup is open, Enter moves
      ' focus to the username instead.
      If Not luServer.Focused Then
        RaisePerformLogin()
        e.Handled = True
      Else
        If luServer.IsPopupOpen Then
          txtUsername.Focus()
        End If
      End If
    ElseIf e.KeyCode = Keys.Escape Then
      ' Escape with the server popup open is left to the popup, so the first Escape closes the
      ' list and a later one cancels.
      If Not luServer.IsPopupOpen Then
        RaiseEvent CancelLogin()
        e.Handled = True
      End If
    End If
  End Sub

  Public Event PerformLogin(ByVal Username As String, ByVal Password As String, ByVal Server As String)

  Public Event ForgotPassword(ByVal Username As String, ByVal Server As IRemoteSiteSetting)
  Public Sub New()

    ' This call is required by the designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.
    If Debugger.IsAttached Then
      lciServer.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
      lciTrace.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
    End If
  End Sub

  Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
    RaiseEvent CancelLogin()
  End Sub

  Private Sub HyperlinkLabelControl1_HyperlinkClick(sender As Object, e As HyperlinkClickEventArgs) Handles HyperlinkLabelControl1.HyperlinkClick
    RaiseForgotPassword()
  End Sub

  Private Sub txtPassword_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtPassword.ButtonClick
    ' Toggles masking: with UseSystemPasswordChar off and PasswordChar cleared the text shows
    ' plainly, and switching back masks it again.
    If txtPassword.Properties.UseSystemPasswordChar Then
      txtPassword.Properties.UseSystemPasswordChar = False
      txtPassword.Properties.PasswordChar = Nothing
    Else
      txtPassword.Properties.UseSystemPasswordChar = True
      txtPassword.Properties.PasswordChar = "*"c

    End If
  End Sub

  Private Sub btnDebugServer_Click(sender As Object, e As EventArgs) Handles btnDebugServer.Click

  End Sub


  Private Sub btnTrace_Click(sender As Object, e As EventArgs) Handles btnTrace.Click
    ' Tag is the on/off flag for tracing: Nothing means off, and any value means on.
    If btnTrace.Tag Is Nothing Then
      TraceSwitch.Level = TraceLevel.Info
      btnTrace.Text = "Trace Off"
      btnTrace.Tag = 0
      lciLog.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
    Else
      TraceSwitch.Level = TraceLevel.Error
      btnTrace.Text = "Trace On"
      btnTrace.Tag = Nothing
      lciLog.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
    End If
  End Sub

  Private Sub chkLogFile_CheckedChanged(sender As Object, e As EventArgs) Handles chkLogFile.CheckedChanged
    If LogFileListener IsNot Nothing Then
      LogFileListener.Close()
      LogFileListener = Nothing
    End If
    ' Every Trace listener is removed, then only a DefaultTraceListener and, when the box is
    ' checked, a new file listener are added back.
    Diagnostics.Trace.Listeners.Clear()
    Diagnostics.Trace.Listeners.Add(New DefaultTraceListener)
    If chkLogFile.Checked Then
      ' The file name has minute resolution, so turning the box on twice within the same minute
      ' gives the same name.
      Dim fn As String = $"d:\log-{Date.Now.ToString("yyyy-MM-dd HH-mm")}.txt"
      LogFileListener = New TextWriterTraceListener(fn)
      Diagnostics.Trace.Listeners.Add(LogFileListener)
    End If
    ' With AutoFlush set, each trace write reaches the file at once rather than staying buffered
    ' until the listener closes.
    Diagnostics.Trace.AutoFlush = True
  End Sub

  Private Sub CheckEdit1_CheckedChanged(sender As Object, e As EventArgs)

  End Sub

  Private Sub txtServer_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtServer.ButtonClick
    ' The button switches the server text box between read-only and editable each time it is
    ' pressed.
    txtServer.Properties.ReadOnly = Not txtServer.Properties.ReadOnly
  End Sub
End Class
