<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmServerWizard
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmServerWizard))
        Me.ErrProv = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.pageSummary = New DevExpress.XtraWizard.WizardPage()
        Me.testServer = New Global.Belnorex.RemoteServerDiagControl()
        Me.SettingsEdit = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSummaryTitle = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.pageLocation = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.optLocation = New DevExpress.XtraEditors.RadioGroup()
        Me.lblLocation = New DevExpress.XtraEditors.LabelControl()
        Me.txtLocation = New DevExpress.XtraEditors.ButtonEdit()
        Me.WizardControl1 = New DevExpress.XtraWizard.WizardControl()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageSummary.SuspendLayout()
        CType(Me.txtSummaryTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageLocation.SuspendLayout()
        CType(Me.optLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WizardControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'pageSummary
        '
        Me.pageSummary.Controls.Add(Me.testServer)
        Me.pageSummary.Controls.Add(Me.SettingsEdit)
        Me.pageSummary.Controls.Add(Me.LabelControl7)
        Me.pageSummary.Controls.Add(Me.txtSummaryTitle)
        Me.pageSummary.Controls.Add(Me.LabelControl3)
        Me.pageSummary.Name = "pageSummary"
        Me.pageSummary.Size = New System.Drawing.Size(628, 313)
        Me.pageSummary.Text = "BMS Remote Server Setting Summary"
        '
        'testServer
        '
        Me.testServer.Appearance.BackColor = System.Drawing.Color.White
        Me.testServer.Appearance.Options.UseBackColor = True
        Me.testServer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.testServer.Location = New System.Drawing.Point(0, 125)
        Me.testServer.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.testServer.LookAndFeel.UseDefaultLookAndFeel = False
        Me.testServer.Name = "testServer"
        Me.testServer.ProxySettings = Nothing
        Me.testServer.Settings = Nothing
        Me.testServer.Size = New System.Drawing.Size(628, 188)
        Me.testServer.TabIndex = 9
        '
        'SettingsEdit
        '
        Me.SettingsEdit.AllowHtmlString = True
        Me.SettingsEdit.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.SettingsEdit.Appearance.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.SettingsEdit.Appearance.Options.UseBackColor = True
        Me.SettingsEdit.Appearance.Options.UseImageAlign = True
        Me.SettingsEdit.Appearance.Options.UseTextOptions = True
        Me.SettingsEdit.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.SettingsEdit.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.SettingsEdit.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.SettingsEdit.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SettingsEdit.Dock = System.Windows.Forms.DockStyle.Top
        Me.SettingsEdit.Location = New System.Drawing.Point(0, 65)
        Me.SettingsEdit.Name = "SettingsEdit"
        Me.SettingsEdit.Size = New System.Drawing.Size(628, 60)
        Me.SettingsEdit.TabIndex = 5
        '
        'LabelControl7
        '
        Me.LabelControl7.AllowHtmlString = True
        Me.LabelControl7.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl7.Appearance.Options.UseBackColor = True
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl7.LineLocation = DevExpress.XtraEditors.LineLocation.Bottom
        Me.LabelControl7.LineVisible = True
        Me.LabelControl7.Location = New System.Drawing.Point(0, 40)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(628, 25)
        Me.LabelControl7.TabIndex = 4
        Me.LabelControl7.Text = "<B>Settings:</B>"
        '
        'txtSummaryTitle
        '
        Me.txtSummaryTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtSummaryTitle.Location = New System.Drawing.Point(0, 20)
        Me.txtSummaryTitle.Name = "txtSummaryTitle"
        Me.txtSummaryTitle.Size = New System.Drawing.Size(628, 20)
        Me.txtSummaryTitle.TabIndex = 8
        '
        'LabelControl3
        '
        Me.LabelControl3.AllowHtmlString = True
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl3.LineLocation = DevExpress.XtraEditors.LineLocation.Bottom
        Me.LabelControl3.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.LabelControl3.Size = New System.Drawing.Size(628, 20)
        Me.LabelControl3.TabIndex = 0
        Me.LabelControl3.Text = "<B>Display Name: </b>(friendly name to identify this server connection)"
        '
        'pageLocation
        '
        Me.pageLocation.Controls.Add(Me.optLocation)
        Me.pageLocation.Controls.Add(Me.lblLocation)
        Me.pageLocation.Controls.Add(Me.txtLocation)
        Me.pageLocation.Name = "pageLocation"
        Me.pageLocation.Size = New System.Drawing.Size(628, 313)
        Me.pageLocation.Text = "Which configuration"
        Me.pageLocation.Visible = False
        '
        'optLocation
        '
        Me.optLocation.EditValue = 0
        Me.optLocation.Location = New System.Drawing.Point(32, 29)
        Me.optLocation.Name = "optLocation"
        Me.optLocation.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.optLocation.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0, "Live Server"), New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "Beta Server"), New DevExpress.XtraEditors.Controls.RadioGroupItem(2, "Alternative Server")})
        Me.optLocation.Size = New System.Drawing.Size(367, 96)
        Me.optLocation.TabIndex = 7
        '
        'lblLocation
        '
        Me.lblLocation.Location = New System.Drawing.Point(54, 131)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(227, 13)
        Me.lblLocation.TabIndex = 5
        Me.lblLocation.Text = "Enter the file or web location of the setting file:"
        Me.lblLocation.Visible = False
        '
        'txtLocation
        '
        Me.txtLocation.Location = New System.Drawing.Point(54, 150)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtLocation.Properties.CharacterCasing = CharacterCasing.Normal
        Me.txtLocation.Size = New System.Drawing.Size(298, 20)
        Me.txtLocation.TabIndex = 4
        Me.txtLocation.Visible = False
        '
        'WizardControl1
        '
        Me.WizardControl1.Controls.Add(Me.pageLocation)
        Me.WizardControl1.Controls.Add(Me.pageSummary)
        Me.WizardControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WizardControl1.HeaderImage = CType(resources.GetObject("WizardControl1.HeaderImage"), System.Drawing.Image)
        Me.WizardControl1.Image = CType(resources.GetObject("WizardControl1.Image"), System.Drawing.Image)
        Me.WizardControl1.Location = New System.Drawing.Point(0, 0)
        Me.WizardControl1.Name = "WizardControl1"
        Me.WizardControl1.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.pageLocation, Me.pageSummary})
        Me.WizardControl1.Size = New System.Drawing.Size(688, 481)
        Me.WizardControl1.Text = "BMS Remote Server Settings Wizard"
        Me.WizardControl1.TitleImage = CType(resources.GetObject("WizardControl1.TitleImage"), System.Drawing.Image)
        Me.WizardControl1.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'frmServerWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(688, 481)
        Me.Controls.Add(Me.WizardControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmServerWizard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configure BMS"
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageSummary.ResumeLayout(False)
        CType(Me.txtSummaryTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageLocation.ResumeLayout(False)
        Me.pageLocation.PerformLayout()
        CType(Me.optLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WizardControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ErrProv As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents WizardControl1 As DevExpress.XtraWizard.WizardControl
    Friend WithEvents pageLocation As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents pageSummary As DevExpress.XtraWizard.WizardPage
    'UI elements for page2
    Friend WithEvents SettingsEdit As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSummaryTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents optLocation As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents lblLocation As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtLocation As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents testServer As Belnorex.RemoteServerDiagControl
End Class
