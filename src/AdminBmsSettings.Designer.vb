<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdminBmsSettings
    Inherits AdminBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdminBmsSettings))
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTax = New DevExpress.XtraEditors.SpinEdit()
        Me.txtNoteLock = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.grpPRITETRO = New DevExpress.XtraEditors.GroupControl()
        Me.chkTBSImportPrice = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.btneOEMPart = New Belnorex.xUi.PartEdit()
        Me.btneCommissionPart = New Belnorex.xUi.PartEdit()
        Me.luVendor = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtShell = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtImport = New DevExpress.XtraEditors.TextEdit()
        Me.txtPassword = New DevExpress.XtraEditors.TextEdit()
        Me.txtUsername = New DevExpress.XtraEditors.TextEdit()
        Me.txtDomain = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtServer = New DevExpress.XtraEditors.TextEdit()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.pnlSave = New DevExpress.XtraEditors.PanelControl()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.txtNoteNotificationTemplateId = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.luQuoteTool = New DevExpress.XtraEditors.LookUpEdit()
        Me.btnUpdateTBSLookup = New DevExpress.XtraEditors.SimpleButton()
        Me.txtMaxUpload = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.chkAutoRegister = New DevExpress.XtraEditors.CheckEdit()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.txtAnnouncement = New DevExpress.XtraEditors.MemoEdit()
        Me.txtAnnouncementImportant = New DevExpress.XtraEditors.MemoEdit()
        Me.txtInactivityWarningTime = New DevExpress.XtraEditors.TextEdit()
        Me.txtInactivityClosureTime = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.txtTax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNoteLock.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPRITETRO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPRITETRO.SuspendLayout()
        CType(Me.chkTBSImportPrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btneOEMPart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btneCommissionPart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luVendor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShell.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtImport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUsername.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDomain.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtServer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlSave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSave.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.txtNoteNotificationTemplateId.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.luQuoteTool.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxUpload.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAutoRegister.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.txtAnnouncement.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAnnouncementImportant.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInactivityWarningTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInactivityClosureTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 13)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(88, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Current Tax Rate:"
        '
        'txtTax
        '
        Me.txtTax.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtTax.Location = New System.Drawing.Point(106, 10)
        Me.txtTax.Name = "txtTax"
        Me.txtTax.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtTax.Properties.Mask.EditMask = "p"
        Me.txtTax.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtTax.Size = New System.Drawing.Size(80, 20)
        Me.txtTax.TabIndex = 1
        '
        'txtNoteLock
        '
        Me.txtNoteLock.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtNoteLock.Location = New System.Drawing.Point(106, 36)
        Me.txtNoteLock.Name = "txtNoteLock"
        Me.txtNoteLock.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtNoteLock.Properties.DisplayFormat.FormatString = "n0"
        Me.txtNoteLock.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtNoteLock.Properties.EditFormat.FormatString = "n0"
        Me.txtNoteLock.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtNoteLock.Size = New System.Drawing.Size(80, 20)
        Me.txtNoteLock.TabIndex = 2
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(11, 39)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(89, 13)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "Note Day Lockout:"
        '
        'grpPRITETRO
        '
        Me.grpPRITETRO.Controls.Add(Me.chkTBSImportPrice)
        Me.grpPRITETRO.Controls.Add(Me.LabelControl11)
        Me.grpPRITETRO.Controls.Add(Me.LabelControl10)
        Me.grpPRITETRO.Controls.Add(Me.LabelControl9)
        Me.grpPRITETRO.Controls.Add(Me.btneOEMPart)
        Me.grpPRITETRO.Controls.Add(Me.btneCommissionPart)
        Me.grpPRITETRO.Controls.Add(Me.luVendor)
        Me.grpPRITETRO.Controls.Add(Me.txtShell)
        Me.grpPRITETRO.Controls.Add(Me.LabelControl8)
        Me.grpPRITETRO.Controls.Add(Me.LabelControl7)
        Me.grpPRITETRO.Controls.Add(Me.LabelControl6)
        Me.grpPRITETRO.Controls.Add(Me.LabelControl5)
        Me.grpPRITETRO.Controls.Add(Me.txtImport)
        Me.grpPRITETRO.Controls.Add(Me.txtPassword)
        Me.grpPRITETRO.Controls.Add(Me.txtUsername)
        Me.grpPRITETRO.Controls.Add(Me.txtDomain)
        Me.grpPRITETRO.Controls.Add(Me.LabelControl4)
        Me.grpPRITETRO.Controls.Add(Me.LabelControl3)
        Me.grpPRITETRO.Controls.Add(Me.txtServer)
        Me.grpPRITETRO.Location = New System.Drawing.Point(11, 62)
        Me.grpPRITETRO.Name = "grpPRITETRO"
        Me.grpPRITETRO.Size = New System.Drawing.Size(306, 279)
        Me.grpPRITETRO.TabIndex = 4
        Me.grpPRITETRO.Text = "TBS Pricing Tool Remote Desktop Server"
        '
        'chkTBSImportPrice
        '
        Me.chkTBSImportPrice.Location = New System.Drawing.Point(135, 255)
        Me.chkTBSImportPrice.Name = "chkTBSImportPrice"
        Me.chkTBSImportPrice.Properties.Caption = "Import TBS Part Prices"
        Me.chkTBSImportPrice.Size = New System.Drawing.Size(166, 19)
        Me.chkTBSImportPrice.TabIndex = 18
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(26, 55)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(103, 13)
        Me.LabelControl11.TabIndex = 17
        Me.LabelControl11.Text = "TBS Commission Part:"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(59, 81)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl10.TabIndex = 16
        Me.LabelControl10.Text = "TBS OEM Part:"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(70, 29)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl9.TabIndex = 15
        Me.LabelControl9.Text = "TBS Vendor:"
        '
        'btneOEMPart
        '
        Me.btneOEMPart.Location = New System.Drawing.Point(135, 78)
        Me.btneOEMPart.Name = "btneOEMPart"
        Me.btneOEMPart.Properties.ActionButtonIndex = 0
        EditorButtonImageOptions1.Image = CType(resources.GetObject("EditorButtonImageOptions1.Image"), System.Drawing.Image)
        Me.btneOEMPart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Search", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "Click to search/list parts", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.btneOEMPart.Properties.EditValueChangedDelay = 300000
        Me.btneOEMPart.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.btneOEMPart.Properties.Session = Nothing
        Me.btneOEMPart.Size = New System.Drawing.Size(166, 22)
        Me.btneOEMPart.TabIndex = 14
        '
        'btneCommissionPart
        '
        Me.btneCommissionPart.Location = New System.Drawing.Point(135, 52)
        Me.btneCommissionPart.Name = "btneCommissionPart"
        Me.btneCommissionPart.Properties.ActionButtonIndex = 0
        EditorButtonImageOptions2.Image = CType(resources.GetObject("EditorButtonImageOptions2.Image"), System.Drawing.Image)
        Me.btneCommissionPart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Search", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "Click to search/list parts", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.btneCommissionPart.Properties.EditValueChangedDelay = 300000
        Me.btneCommissionPart.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.btneCommissionPart.Properties.Session = Nothing
        Me.btneCommissionPart.Size = New System.Drawing.Size(166, 22)
        Me.btneCommissionPart.TabIndex = 13
        '
        'luVendor
        '
        Me.luVendor.Location = New System.Drawing.Point(135, 26)
        Me.luVendor.Name = "luVendor"
        Me.luVendor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luVendor.Properties.NullText = ""
        Me.luVendor.Size = New System.Drawing.Size(166, 20)
        Me.luVendor.TabIndex = 12
        '
        'txtShell
        '
        Me.txtShell.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtShell.Location = New System.Drawing.Point(135, 234)
        Me.txtShell.Name = "txtShell"
        Me.txtShell.Size = New System.Drawing.Size(166, 20)
        Me.txtShell.TabIndex = 11
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(6, 237)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(123, 13)
        Me.LabelControl8.TabIndex = 10
        Me.LabelControl8.Text = "Belnorex PRITETRO Shell Path:"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(34, 211)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(95, 13)
        Me.LabelControl7.TabIndex = 9
        Me.LabelControl7.Text = "Base Import Folder:"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(79, 185)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl6.TabIndex = 8
        Me.LabelControl6.Text = "Password:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(77, 159)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl5.TabIndex = 7
        Me.LabelControl5.Text = "Username:"
        '
        'txtImport
        '
        Me.txtImport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtImport.Location = New System.Drawing.Point(135, 208)
        Me.txtImport.Name = "txtImport"
        Me.txtImport.Size = New System.Drawing.Size(166, 20)
        Me.txtImport.TabIndex = 6
        '
        'txtPassword
        '
        Me.txtPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPassword.Location = New System.Drawing.Point(135, 182)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Properties.UseSystemPasswordChar = True
        Me.txtPassword.Size = New System.Drawing.Size(166, 20)
        Me.txtPassword.TabIndex = 5
        '
        'txtUsername
        '
        Me.txtUsername.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUsername.Location = New System.Drawing.Point(135, 156)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(166, 20)
        Me.txtUsername.TabIndex = 4
        '
        'txtDomain
        '
        Me.txtDomain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDomain.Location = New System.Drawing.Point(135, 130)
        Me.txtDomain.Name = "txtDomain"
        Me.txtDomain.Size = New System.Drawing.Size(166, 20)
        Me.txtDomain.TabIndex = 3
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(90, 133)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl4.TabIndex = 2
        Me.LabelControl4.Text = "Domain:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(51, 107)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(78, 13)
        Me.LabelControl3.TabIndex = 1
        Me.LabelControl3.Text = "Server Address:"
        '
        'txtServer
        '
        Me.txtServer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtServer.Location = New System.Drawing.Point(135, 104)
        Me.txtServer.Name = "txtServer"
        Me.txtServer.Size = New System.Drawing.Size(166, 20)
        Me.txtServer.TabIndex = 0
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(3, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(93, 23)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "Save Changes"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(493, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(93, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel Changes"
        '
        'pnlSave
        '
        Me.pnlSave.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlSave.Controls.Add(Me.btnSave)
        Me.pnlSave.Controls.Add(Me.btnCancel)
        Me.pnlSave.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSave.Location = New System.Drawing.Point(0, 0)
        Me.pnlSave.Name = "pnlSave"
        Me.pnlSave.Size = New System.Drawing.Size(589, 29)
        Me.pnlSave.TabIndex = 7
        Me.pnlSave.Visible = False
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.XtraTabControl1)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(0, 29)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(589, 477)
        Me.PanelControl2.TabIndex = 8
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.RightToLeftLayout = DevExpress.Utils.DefaultBoolean.[False]
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(589, 477)
        Me.XtraTabControl1.TabIndex = 11
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.LabelControl16)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl15)
        Me.XtraTabPage1.Controls.Add(Me.txtInactivityClosureTime)
        Me.XtraTabPage1.Controls.Add(Me.txtInactivityWarningTime)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl14)
        Me.XtraTabPage1.Controls.Add(Me.txtNoteNotificationTemplateId)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage1.Controls.Add(Me.txtMaxUpload)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl2)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl13)
        Me.XtraTabPage1.Controls.Add(Me.txtNoteLock)
        Me.XtraTabPage1.Controls.Add(Me.grpPRITETRO)
        Me.XtraTabPage1.Controls.Add(Me.chkAutoRegister)
        Me.XtraTabPage1.Controls.Add(Me.txtTax)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(583, 449)
        Me.XtraTabPage1.Text = "General"
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(334, 195)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(144, 13)
        Me.LabelControl14.TabIndex = 12
        Me.LabelControl14.Text = "Note Notification Template Id:"
        '
        'txtNoteNotificationTemplateId
        '
        Me.txtNoteNotificationTemplateId.Location = New System.Drawing.Point(334, 214)
        Me.txtNoteNotificationTemplateId.Name = "txtNoteNotificationTemplateId"
        Me.txtNoteNotificationTemplateId.Size = New System.Drawing.Size(100, 20)
        Me.txtNoteNotificationTemplateId.TabIndex = 11
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.LabelControl12)
        Me.GroupControl1.Controls.Add(Me.luQuoteTool)
        Me.GroupControl1.Controls.Add(Me.btnUpdateTBSLookup)
        Me.GroupControl1.Location = New System.Drawing.Point(334, 62)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(243, 94)
        Me.GroupControl1.TabIndex = 8
        Me.GroupControl1.Text = "Update TBS Lookup Fields from a Database"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(5, 29)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl12.TabIndex = 8
        Me.LabelControl12.Text = "Database:"
        '
        'luQuoteTool
        '
        Me.luQuoteTool.Location = New System.Drawing.Point(61, 26)
        Me.luQuoteTool.Name = "luQuoteTool"
        Me.luQuoteTool.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luQuoteTool.Size = New System.Drawing.Size(177, 20)
        Me.luQuoteTool.TabIndex = 7
        '
        'btnUpdateTBSLookup
        '
        Me.btnUpdateTBSLookup.Location = New System.Drawing.Point(61, 56)
        Me.btnUpdateTBSLookup.Name = "btnUpdateTBSLookup"
        Me.btnUpdateTBSLookup.Size = New System.Drawing.Size(75, 23)
        Me.btnUpdateTBSLookup.TabIndex = 6
        Me.btnUpdateTBSLookup.Text = "Update"
        '
        'txtMaxUpload
        '
        Me.txtMaxUpload.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtMaxUpload.Location = New System.Drawing.Point(352, 38)
        Me.txtMaxUpload.Name = "txtMaxUpload"
        Me.txtMaxUpload.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtMaxUpload.Properties.DisplayFormat.FormatString = "n0"
        Me.txtMaxUpload.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtMaxUpload.Properties.EditFormat.FormatString = "n0"
        Me.txtMaxUpload.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtMaxUpload.Size = New System.Drawing.Size(37, 20)
        Me.txtMaxUpload.TabIndex = 9
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(239, 41)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(107, 13)
        Me.LabelControl13.TabIndex = 10
        Me.LabelControl13.Text = "Max Upload Size (Mb):"
        '
        'chkAutoRegister
        '
        Me.chkAutoRegister.Location = New System.Drawing.Point(239, 13)
        Me.chkAutoRegister.Name = "chkAutoRegister"
        Me.chkAutoRegister.Properties.Caption = "Auto accept hardware registrations"
        Me.chkAutoRegister.Size = New System.Drawing.Size(211, 19)
        Me.chkAutoRegister.TabIndex = 5
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.SplitContainerControl1)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(583, 449)
        Me.XtraTabPage2.Text = "Announcement"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.[Default]
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.None
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.[Default]
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.txtAnnouncement)
        Me.SplitContainerControl1.Panel1.ShowCaption = True
        Me.SplitContainerControl1.Panel1.Text = "Default Announcement Message"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.[Default]
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.txtAnnouncementImportant)
        Me.SplitContainerControl1.Panel2.ShowCaption = True
        Me.SplitContainerControl1.Panel2.Text = "Additional Message for Important Announcements"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(583, 449)
        Me.SplitContainerControl1.SplitterPosition = 218
        Me.SplitContainerControl1.TabIndex = 2
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'txtAnnouncement
        '
        Me.txtAnnouncement.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAnnouncement.Location = New System.Drawing.Point(0, 0)
        Me.txtAnnouncement.Name = "txtAnnouncement"
        Me.txtAnnouncement.Size = New System.Drawing.Size(575, 196)
        Me.txtAnnouncement.TabIndex = 0
        '
        'txtAnnouncementImportant
        '
        Me.txtAnnouncementImportant.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAnnouncementImportant.Location = New System.Drawing.Point(0, 0)
        Me.txtAnnouncementImportant.Name = "txtAnnouncementImportant"
        Me.txtAnnouncementImportant.Size = New System.Drawing.Size(575, 200)
        Me.txtAnnouncementImportant.TabIndex = 0
        '
        'txtInactivityWarningTime
        '
        Me.txtInactivityWarningTime.Location = New System.Drawing.Point(476, 274)
        Me.txtInactivityWarningTime.Name = "txtInactivityWarningTime"
        Me.txtInactivityWarningTime.Properties.Mask.EditMask = "n0"
        Me.txtInactivityWarningTime.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtInactivityWarningTime.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtInactivityWarningTime.Size = New System.Drawing.Size(42, 20)
        Me.txtInactivityWarningTime.TabIndex = 13
        '
        'txtInactivityClosureTime
        '
        Me.txtInactivityClosureTime.Location = New System.Drawing.Point(476, 300)
        Me.txtInactivityClosureTime.Name = "txtInactivityClosureTime"
        Me.txtInactivityClosureTime.Properties.Mask.EditMask = "n0"
        Me.txtInactivityClosureTime.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtInactivityClosureTime.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtInactivityClosureTime.Size = New System.Drawing.Size(42, 20)
        Me.txtInactivityClosureTime.TabIndex = 14
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(334, 277)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(136, 13)
        Me.LabelControl15.TabIndex = 15
        Me.LabelControl15.Text = "File Inactivity Warning Time:"
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(334, 303)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(132, 13)
        Me.LabelControl16.TabIndex = 16
        Me.LabelControl16.Text = "File Inactivity Closure Time:"
        '
        'AdminBmsSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.pnlSave)
        Me.Name = "AdminBmsSettings"
        Me.Size = New System.Drawing.Size(589, 506)
        CType(Me.txtTax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNoteLock.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPRITETRO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPRITETRO.ResumeLayout(False)
        Me.grpPRITETRO.PerformLayout()
        CType(Me.chkTBSImportPrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btneOEMPart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btneCommissionPart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luVendor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShell.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtImport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUsername.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDomain.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtServer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlSave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSave.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage1.PerformLayout()
        CType(Me.txtNoteNotificationTemplateId.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.luQuoteTool.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxUpload.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAutoRegister.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.txtAnnouncement.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAnnouncementImportant.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInactivityWarningTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInactivityClosureTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents txtServer As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtShell As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDomain As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtUsername As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtImport As DevExpress.XtraEditors.TextEdit
    Friend WithEvents grpPRITETRO As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNoteLock As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtTax As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pnlSave As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btneOEMPart As Belnorex.xUi.PartEdit
    Friend WithEvents btneCommissionPart As Belnorex.xUi.PartEdit
    Friend WithEvents luVendor As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents chkTBSImportPrice As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkAutoRegister As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents luQuoteTool As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents btnUpdateTBSLookup As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtMaxUpload As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents txtAnnouncement As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtAnnouncementImportant As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNoteNotificationTemplateId As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtInactivityClosureTime As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtInactivityWarningTime As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
End Class
