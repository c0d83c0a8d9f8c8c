<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlForgotPassword
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlForgotPassword))
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblConfirmPassword = New DevExpress.XtraEditors.LabelControl()
        Me.txtConfirmPassword = New DevExpress.XtraEditors.TextEdit()
        Me.txtUsername = New DevExpress.XtraEditors.TextEdit()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSendToken = New DevExpress.XtraEditors.SimpleButton()
        Me.txtPassword = New DevExpress.XtraEditors.TextEdit()
        Me.lblPassword = New DevExpress.XtraEditors.LabelControl()
        Me.txtToken = New DevExpress.XtraEditors.TextEdit()
        Me.lblToken = New DevExpress.XtraEditors.LabelControl()
        Me.btnResetPassword = New DevExpress.XtraEditors.SimpleButton()
        Me.tmrSendCode = New System.Windows.Forms.Timer(Me.components)
        CType(Me.txtConfirmPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUsername.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtToken.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(45, 6)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Username:"
        '
        'lblConfirmPassword
        '
        Me.lblConfirmPassword.Location = New System.Drawing.Point(7, 112)
        Me.lblConfirmPassword.Name = "lblConfirmPassword"
        Me.lblConfirmPassword.Size = New System.Drawing.Size(90, 13)
        Me.lblConfirmPassword.TabIndex = 2
        Me.lblConfirmPassword.Text = "Confirm Password:"
        '
        'txtConfirmPassword
        '
        Me.txtConfirmPassword.EditValue = ""
        Me.txtConfirmPassword.Location = New System.Drawing.Point(103, 109)
        Me.txtConfirmPassword.Name = "txtConfirmPassword"
        Me.txtConfirmPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtConfirmPassword.Size = New System.Drawing.Size(173, 20)
        ToolTipTitleItem1.Text = "BMS Password"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "This is case sensitive, if you are having trouble logging in check if you have Nu" & _
    "m Lock on (if you use your keypad) and check if you have Caps Lock on."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.txtConfirmPassword.SuperTip = SuperToolTip1
        Me.txtConfirmPassword.TabIndex = 4
        '
        'txtUsername
        '
        Me.txtUsername.EditValue = ""
        Me.txtUsername.Location = New System.Drawing.Point(103, 3)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(173, 20)
        Me.txtUsername.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.ImageOptions.Image = CType(resources.GetObject("btnCancel.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(185, 147)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(91, 22)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'btnSendToken
        '
        Me.btnSendToken.ImageOptions.Image = CType(resources.GetObject("btnSendToken.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSendToken.Location = New System.Drawing.Point(177, 29)
        Me.btnSendToken.Name = "btnSendToken"
        Me.btnSendToken.Size = New System.Drawing.Size(99, 22)
        Me.btnSendToken.TabIndex = 1
        Me.btnSendToken.Text = "Send Token"
        '
        'txtPassword
        '
        Me.txtPassword.EditValue = ""
        Me.txtPassword.Location = New System.Drawing.Point(103, 83)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(173, 20)
        ToolTipTitleItem3.Text = "BMS Password"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "This is case sensitive, if you are having trouble logging in check if you have Nu" & _
    "m Lock on (if you use your keypad) and check if you have Caps Lock on."
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.txtPassword.SuperTip = SuperToolTip3
        Me.txtPassword.TabIndex = 3
        '
        'lblPassword
        '
        Me.lblPassword.Location = New System.Drawing.Point(47, 86)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(50, 13)
        Me.lblPassword.TabIndex = 6
        Me.lblPassword.Text = "Password:"
        '
        'txtToken
        '
        Me.txtToken.EditValue = ""
        Me.txtToken.Location = New System.Drawing.Point(103, 57)
        Me.txtToken.Name = "txtToken"
        Me.txtToken.Size = New System.Drawing.Size(61, 20)
        ToolTipTitleItem4.Text = "BMS Auth Token"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "This is a 8 digit number sent to your registered mobile number. This token will o" & _
    "nly be valid for 15 minutes."
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.txtToken.SuperTip = SuperToolTip4
        Me.txtToken.TabIndex = 2
        '
        'lblToken
        '
        Me.lblToken.Location = New System.Drawing.Point(64, 60)
        Me.lblToken.Name = "lblToken"
        Me.lblToken.Size = New System.Drawing.Size(33, 13)
        Me.lblToken.TabIndex = 8
        Me.lblToken.Text = "Token:"
        '
        'btnResetPassword
        '
        Me.btnResetPassword.ImageOptions.Image = CType(resources.GetObject("btnResetPassword.ImageOptions.Image"), System.Drawing.Image)
        Me.btnResetPassword.Location = New System.Drawing.Point(7, 147)
        Me.btnResetPassword.Name = "btnResetPassword"
        Me.btnResetPassword.Size = New System.Drawing.Size(125, 22)
        Me.btnResetPassword.TabIndex = 5
        Me.btnResetPassword.Text = "Reset Password"
        '
        'tmrSendCode
        '
        Me.tmrSendCode.Interval = 10000
        '
        'ctlForgotPassword
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnResetPassword)
        Me.Controls.Add(Me.txtToken)
        Me.Controls.Add(Me.lblToken)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSendToken)
        Me.Controls.Add(Me.txtUsername)
        Me.Controls.Add(Me.txtConfirmPassword)
        Me.Controls.Add(Me.lblConfirmPassword)
        Me.Controls.Add(Me.LabelControl1)
        Me.Name = "ctlForgotPassword"
        Me.Size = New System.Drawing.Size(286, 183)
        CType(Me.txtConfirmPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUsername.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtToken.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblConfirmPassword As DevExpress.XtraEditors.LabelControl
    Public WithEvents txtConfirmPassword As DevExpress.XtraEditors.TextEdit
    Public WithEvents txtUsername As DevExpress.XtraEditors.TextEdit
    Public WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Public WithEvents btnSendToken As DevExpress.XtraEditors.SimpleButton
    Public WithEvents txtPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblPassword As DevExpress.XtraEditors.LabelControl
    Public WithEvents txtToken As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblToken As DevExpress.XtraEditors.LabelControl
    Public WithEvents btnResetPassword As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tmrSendCode As System.Windows.Forms.Timer

End Class
