' A user control for resetting a password in two steps. The user first enters a username and
' requests a token; the token and new-password fields then become enabled. The control checks
' input itself but raises events so the host can send the token and perform the reset.
' ResetDisplay returns it to its first step, the send button's Tag counts tokens sent, and a timer
' briefly locks that button after each request.
Imports DevExpress.XtraEditors

Public Class ctlForgotPassword

    ''' <summary>
    ''' Focus target set by ResetDisplay and used once, on the next GotFocus, then cleared.
    ''' </summary>
    Dim ControlToFocus As Control

    Public Event ConfigureServersRequested()

    Private Sub ctlLogin_GotFocus(sender As Object, e As System.EventArgs) Handles Me.GotFocus
        If ControlToFocus IsNot Nothing Then
            ControlToFocus.Focus()
            ControlToFocus = Nothing
        End If
    End Sub

    Private Sub ctlLogin_Load(sender As Object, e As EventArgs) Handles Me.Load
        ResetDisplay()
    End Sub

    ''' <summary>
    ''' Toggles Enabled rather than Visible, so the second-step fields stay on screen but locked
    ''' until a token is requested.
    ''' </summary>
    Private Sub PasswordInputVisible(ByVal Visible As Boolean)
        txtToken.Enabled = Visible
        lblToken.Enabled = Visible
        txtPassword.Enabled = Visible
        lblPassword.Enabled = Visible
        lblConfirmPassword.Enabled = Visible
        txtConfirmPassword.Enabled = Visible
        btnResetPassword.Enabled = Visible
    End Sub

    Public Overrides Function GetPreferredSize(proposedSize As System.Drawing.Size) As System.Drawing.Size
        Return MyBase.GetPreferredSize(proposedSize)
    End Function

    Public Event Cancel()
    Public Event SendToken(Username As String)
    Public Event ResetPassword(Username As String, Password As String, Token As String)


    Private Sub btnSendToken_Click(sender As Object, e As EventArgs) Handles btnSendToken.Click
        If String.IsNullOrEmpty(txtUsername.EditValue) Then
            XtraMessageBox.Show("Please enter your username before proceeding", "Reset Password", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtUsername.Focus()
            Exit Sub
        End If
        ' The checks short-circuit. With Tag 0 (after ResetDisplay) there is no prompt. With Tag 2
        ' the user is told two tokens were sent, and only Yes continues; No and Cancel do nothing.
        If btnSendToken.Tag Is Nothing OrElse CInt(btnSendToken.Tag) <= 0 OrElse XtraMessageBox.Show(String.Format("You have already sent {0} token(s), sending another token will invalid any previous tokens{1}Are you sure you wish to resend a token", CInt(btnSendToken.Tag), System.Environment.NewLine & System.Environment.NewLine), "Resend Token?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' The button stays disabled until the timer's first tick, which blocks rapid repeat
            ' requests.
            tmrSendCode.Start()
            btnSendToken.Enabled = False
            If btnSendToken.Tag Is Nothing Then
                btnSendToken.Tag = 1
            Else
                btnSendToken.Tag = CInt(btnSendToken.Tag) + 1
            End If

            RaiseSendToken()
            PasswordInputVisible(True)
        End If
    End Sub

    Public Sub ResetDisplay()
        ControlToFocus = txtUsername
        ' Resetting the count to 0 means the next first send skips the confirmation prompt.
        btnSendToken.Tag = 0
        PasswordInputVisible(False)
    End Sub

    Private Sub RaiseSendToken()
        RaiseEvent SendToken(txtUsername.EditValue)
    End Sub

    Private Sub RaiseResetPassword()
        RaiseEvent ResetPassword(txtUsername.EditValue, txtPassword.EditValue, txtToken.EditValue)
    End Sub

    Protected Overrides Function ProcessKeyPreview(ByRef m As System.Windows.Forms.Message) As Boolean
        ' Non-short-circuit Or runs both calls, so the control's KeyDown handler sees keys before
        ' its child editors while normal preview still happens.
        Return ProcessKeyEventArgs(m) Or MyBase.ProcessKeyPreview(m)
    End Function

    Public Sub frmLogin_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Enter) Then

        ElseIf e.KeyCode = Keys.Escape Then
            RaiseEvent Cancel()
            e.Handled = True
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        RaiseEvent Cancel()

    End Sub

    Private Sub btnResetPassword_Click(sender As Object, e As EventArgs) Handles btnResetPassword.Click
        ' Visual Basic string comparison treats an unset value as equal to an empty string, so two
        ' blank fields pass this check.
        If CStr(txtPassword.EditValue) <> CStr(txtConfirmPassword.EditValue) Then
            XtraMessageBox.Show("The passwords you entered do not match", "Reset Password", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtConfirmPassword.Focus()
            Exit Sub
        End If
        RaiseResetPassword()
    End Sub

    ''' <summary>
    ''' Re-enables the button and stops the timer, so each send starts exactly one cooldown.
    ''' </summary>
    Private Sub tmrSendCode_Tick(sender As Object, e As EventArgs) Handles tmrSendCode.Tick
        btnSendToken.Enabled = True
        tmrSendCode.Stop()
    End Sub
End Class
