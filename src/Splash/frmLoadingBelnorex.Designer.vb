Namespace Splash
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class frmLoadingBelnorex
    Inherits Belnorex.xUi.frmAlphaBlending

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoadingBelnorex))
        Me.lblVersion = New DevExpress.XtraEditors.LabelControl()
        Me.lblBuild = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.lblAction = New DevExpress.XtraEditors.LabelControl()
        Me.tmrLoading = New System.Windows.Forms.Timer(Me.components)
        Me.lblLicenseTrial = New DevExpress.XtraEditors.LabelControl()
        Me.lblLicenseModule = New DevExpress.XtraEditors.LabelControl()
        Me.BelnorexLoading1 = New Belnorex.BelnorexLoading()
        Me.SuspendLayout()
        '
        'lblVersion
        '
        Me.lblVersion.AllowHtmlString = True
        Me.lblVersion.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!)
        Me.lblVersion.Location = New System.Drawing.Point(297, 43)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(65, 29)
        Me.lblVersion.TabIndex = 1
        Me.lblVersion.Text = "v2.5.1"
        Me.lblVersion.UseWaitCursor = True
        '
        'lblBuild
        '
        Me.lblBuild.AllowHtmlString = True
        Me.lblBuild.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblBuild.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblBuild.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblBuild.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lblBuild.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblBuild.Location = New System.Drawing.Point(290, 69)
        Me.lblBuild.Name = "lblBuild"
        Me.lblBuild.Size = New System.Drawing.Size(72, 19)
        Me.lblBuild.TabIndex = 2
        Me.lblBuild.Text = "build 155"
        Me.lblBuild.UseWaitCursor = True
        Me.lblBuild.Visible = False
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(277, 278)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(213, 18)
        Me.LabelControl3.TabIndex = 3
        Me.LabelControl3.Text = "Copyright © ELMEVEX Distribution 2009"
        Me.LabelControl3.UseWaitCursor = True
        '
        'lblAction
        '
        Me.lblAction.AllowHtmlString = True
        Me.lblAction.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblAction.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblAction.Appearance.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.lblAction.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lblAction.AutoEllipsis = True
        Me.lblAction.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblAction.Location = New System.Drawing.Point(53, 131)
        Me.lblAction.Name = "lblAction"
        Me.lblAction.Size = New System.Drawing.Size(309, 73)
        Me.lblAction.TabIndex = 10
        Me.lblAction.Text = "loading..."
        Me.lblAction.UseWaitCursor = True
        '
        'tmrLoading
        '
        Me.tmrLoading.Enabled = True
        '
        'lblLicenseTrial
        '
        Me.lblLicenseTrial.AllowHtmlString = True
        Me.lblLicenseTrial.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblLicenseTrial.Appearance.Font = New System.Drawing.Font("Tahoma", 22.0!)
        Me.lblLicenseTrial.Appearance.ForeColor = System.Drawing.Color.IndianRed
        Me.lblLicenseTrial.Location = New System.Drawing.Point(110, 71)
        Me.lblLicenseTrial.Name = "lblLicenseTrial"
        Me.lblLicenseTrial.Size = New System.Drawing.Size(171, 35)
        Me.lblLicenseTrial.TabIndex = 12
        Me.lblLicenseTrial.Text = "TRIAL <size=-12>(till 12-Apr-11)</size>"
        Me.lblLicenseTrial.UseWaitCursor = True
        Me.lblLicenseTrial.Visible = False
        '
        'lblLicenseModule
        '
        Me.lblLicenseModule.AllowHtmlString = True
        Me.lblLicenseModule.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblLicenseModule.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.lblLicenseModule.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicenseModule.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblLicenseModule.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.lblLicenseModule.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblLicenseModule.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.lblLicenseModule.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.lblLicenseModule.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblLicenseModule.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblLicenseModule.Location = New System.Drawing.Point(335, 94)
        Me.lblLicenseModule.Name = "lblLicenseModule"
        Me.lblLicenseModule.Padding = New System.Windows.Forms.Padding(5)
        Me.lblLicenseModule.Size = New System.Drawing.Size(155, 184)
        Me.lblLicenseModule.TabIndex = 14
        Me.lblLicenseModule.UseWaitCursor = True
        '
        'BelnorexLoading1
        '
        Me.BelnorexLoading1.BackColor = System.Drawing.Color.Transparent
        Me.BelnorexLoading1.ImageSize = 48
        Me.BelnorexLoading1.IsRunnning = False
        Me.BelnorexLoading1.Location = New System.Drawing.Point(414, 28)
        Me.BelnorexLoading1.Name = "BelnorexLoading1"
        Me.BelnorexLoading1.Size = New System.Drawing.Size(66, 60)
        Me.BelnorexLoading1.TabIndex = 15
        Me.BelnorexLoading1.Text = ""
        Me.BelnorexLoading1.UseWaitCursor = True
        '
        'frmLoadingBelnorex
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayoutStore = System.Windows.Forms.ImageLayout.None
        Me.BackgroundImageStore = CType(resources.GetObject("$this.BackgroundImageStore"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(513, 320)
        Me.ControlBox = False
        Me.Controls.Add(Me.BelnorexLoading1)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.lblLicenseModule)
        Me.Controls.Add(Me.lblAction)
        Me.Controls.Add(Me.lblBuild)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblLicenseTrial)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLoading"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.UseWaitCursor = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblVersion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBuild As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAction As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tmrLoading As System.Windows.Forms.Timer
    Friend WithEvents lblLicenseTrial As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblLicenseModule As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BelnorexLoading1 As Belnorex.BelnorexLoading
    Private WithEvents tmrClose As System.Windows.Forms.Timer
End Class
End Namespace
