<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLicense
    Inherits DevExpress.XtraEditors.XtraForm

    'Form ersetzt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLicense))
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.lblCompany = New DevExpress.XtraEditors.LabelControl()
        Me.txtLicenseFile = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnManualLoad = New DevExpress.XtraEditors.SimpleButton()
        Me.btnServerLoad = New DevExpress.XtraEditors.SimpleButton()
        Me.lblLicenseType = New DevExpress.XtraEditors.LabelControl()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciLicenseFile = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgLicenseDetails = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciLicenseTypeLabel = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lcgButtons = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgLicenseButtons = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lciServerLoad = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciManualLoad = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.txtLicenseFile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLicenseFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgLicenseDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLicenseTypeLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgButtons, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgLicenseButtons, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciServerLoad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciManualLoad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.SimpleButton2)
        Me.LayoutControl1.Controls.Add(Me.SimpleButton1)
        Me.LayoutControl1.Controls.Add(Me.lblCompany)
        Me.LayoutControl1.Controls.Add(Me.txtLicenseFile)
        Me.LayoutControl1.Controls.Add(Me.btnManualLoad)
        Me.LayoutControl1.Controls.Add(Me.btnServerLoad)
        Me.LayoutControl1.Controls.Add(Me.lblLicenseType)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(461, 241)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Image = CType(Global.Belnorex.Resources.Images.Delete16, System.Drawing.Image)
        Me.SimpleButton2.Location = New System.Drawing.Point(339, 207)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(110, 22)
        Me.SimpleButton2.StyleController = Me.LayoutControl1
        Me.SimpleButton2.TabIndex = 8
        Me.SimpleButton2.Text = "Cancel"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.ImageOptions.SvgImage = Global.Belnorex.Resources.Images.OkSvg
        Me.SimpleButton1.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.SimpleButton1.Location = New System.Drawing.Point(12, 207)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(97, 22)
        Me.SimpleButton1.StyleController = Me.LayoutControl1
        Me.SimpleButton1.TabIndex = 7
        Me.SimpleButton1.Text = "OK"
        '
        'lblCompany
        '
        Me.lblCompany.Location = New System.Drawing.Point(94, 104)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(343, 13)
        Me.lblCompany.StyleController = Me.LayoutControl1
        Me.lblCompany.TabIndex = 6
        Me.lblCompany.Text = "<company>"
        '
        'txtLicenseFile
        '
        Me.txtLicenseFile.Location = New System.Drawing.Point(84, 38)
        Me.txtLicenseFile.Name = "txtLicenseFile"
        Me.txtLicenseFile.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Browse ...", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.txtLicenseFile.Size = New System.Drawing.Size(365, 20)
        Me.txtLicenseFile.StyleController = Me.LayoutControl1
        ToolTipTitleItem1.Text = "Licence File"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Click on ""Browse..."" to select a licence file."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.txtLicenseFile.SuperTip = SuperToolTip1
        Me.txtLicenseFile.TabIndex = 4
        Me.txtLicenseFile.TabStop = False
        '
        'btnManualLoad
        '
        Me.btnManualLoad.Image = CType(Global.Belnorex.Resources.Images.Import16, System.Drawing.Image)
        Me.btnManualLoad.Location = New System.Drawing.Point(12, 12)
        Me.btnManualLoad.Name = "btnManualLoad"
        Me.btnManualLoad.Size = New System.Drawing.Size(148, 22)
        Me.btnManualLoad.StyleController = Me.LayoutControl1
        Me.btnManualLoad.TabIndex = 10
        Me.btnManualLoad.Text = "Load Licence Manually"
        '
        'btnServerLoad
        '
        Me.btnServerLoad.ImageOptions.SvgImage = Global.Belnorex.Resources.Images.RefreshSvg
        Me.btnServerLoad.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.btnServerLoad.Location = New System.Drawing.Point(252, 12)
        Me.btnServerLoad.Name = "btnServerLoad"
        Me.btnServerLoad.Size = New System.Drawing.Size(197, 22)
        Me.btnServerLoad.StyleController = Me.LayoutControl1
        Me.btnServerLoad.TabIndex = 9
        Me.btnServerLoad.Text = "Refresh Licence from BMS Server"
        '
        'lblLicenseType
        '
        Me.lblLicenseType.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblLicenseType.Location = New System.Drawing.Point(24, 148)
        Me.lblLicenseType.Name = "lblLicenseType"
        Me.lblLicenseType.Size = New System.Drawing.Size(413, 13)
        Me.lblLicenseType.StyleController = Me.LayoutControl1
        Me.lblLicenseType.TabIndex = 5
        Me.lblLicenseType.Text = "<type>"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "Root"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciLicenseFile, Me.lcgLicenseDetails, Me.EmptySpaceItem3, Me.lcgButtons, Me.lcgLicenseButtons})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(461, 241)
        Me.LayoutControlGroup1.Text = "Root"
        Me.LayoutControlGroup1.TextVisible = False
        '
        'lciLicenseFile
        '
        Me.lciLicenseFile.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lciLicenseFile.AppearanceItemCaption.Options.UseFont = True
        Me.lciLicenseFile.Control = Me.txtLicenseFile
        Me.lciLicenseFile.CustomizationFormText = "License File:"
        Me.lciLicenseFile.Location = New System.Drawing.Point(0, 26)
        Me.lciLicenseFile.Name = "lciLicenseFile"
        Me.lciLicenseFile.Size = New System.Drawing.Size(441, 24)
        Me.lciLicenseFile.Text = "Licence File:"
        Me.lciLicenseFile.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciLicenseFile.TextSize = New System.Drawing.Size(67, 13)
        Me.lciLicenseFile.TextToControlDistance = 5
        Me.lciLicenseFile.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'lcgLicenseDetails
        '
        Me.lcgLicenseDetails.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lcgLicenseDetails.AppearanceGroup.Options.UseFont = True
        Me.lcgLicenseDetails.ContentImage = CType(resources.GetObject("lcgLicenseDetails.ContentImage"), System.Drawing.Image)
        Me.lcgLicenseDetails.CustomizationFormText = "License Details"
        Me.lcgLicenseDetails.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciLicenseTypeLabel, Me.LayoutControlItem2, Me.LayoutControlItem1})
        Me.lcgLicenseDetails.Location = New System.Drawing.Point(0, 60)
        Me.lcgLicenseDetails.Name = "lcgLicenseDetails"
        Me.lcgLicenseDetails.Size = New System.Drawing.Size(441, 105)
        Me.lcgLicenseDetails.Text = "Licence Details"
        '
        'lciLicenseTypeLabel
        '
        Me.lciLicenseTypeLabel.AllowHotTrack = False
        Me.lciLicenseTypeLabel.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lciLicenseTypeLabel.AppearanceItemCaption.Options.UseFont = True
        Me.lciLicenseTypeLabel.AppearanceItemCaption.Options.UseTextOptions = True
        Me.lciLicenseTypeLabel.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lciLicenseTypeLabel.CustomizationFormText = "License Type:"
        Me.lciLicenseTypeLabel.Location = New System.Drawing.Point(0, 17)
        Me.lciLicenseTypeLabel.MaxSize = New System.Drawing.Size(109, 27)
        Me.lciLicenseTypeLabel.MinSize = New System.Drawing.Size(109, 27)
        Me.lciLicenseTypeLabel.Name = "lciLicenseTypeLabel"
        Me.lciLicenseTypeLabel.Size = New System.Drawing.Size(417, 27)
        Me.lciLicenseTypeLabel.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciLicenseTypeLabel.Text = "Licence Type:"
        Me.lciLicenseTypeLabel.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciLicenseTypeLabel.TextSize = New System.Drawing.Size(76, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlItem2.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem2.Control = Me.lblCompany
        Me.LayoutControlItem2.CustomizationFormText = "LayoutControlItem2"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(70, 17)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(417, 17)
        Me.LayoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem2.Text = "Licenced to:"
        Me.LayoutControlItem2.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(67, 13)
        Me.LayoutControlItem2.TextToControlDistance = 3
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.lblLicenseType
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 44)
        Me.LayoutControlItem1.MinSize = New System.Drawing.Size(70, 17)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(417, 17)
        Me.LayoutControlItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem1.Text = "LayoutControlItem1"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextToControlDistance = 0
        Me.LayoutControlItem1.TextVisible = False
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.CustomizationFormText = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(0, 50)
        Me.EmptySpaceItem3.MaxSize = New System.Drawing.Size(0, 10)
        Me.EmptySpaceItem3.MinSize = New System.Drawing.Size(10, 10)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(441, 10)
        Me.EmptySpaceItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem3.Text = "EmptySpaceItem3"
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'lcgButtons
        '
        Me.lcgButtons.CustomizationFormText = "lcgButtons"
        Me.lcgButtons.GroupBordersVisible = False
        Me.lcgButtons.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem1, Me.EmptySpaceItem2, Me.LayoutControlItem3, Me.LayoutControlItem4})
        Me.lcgButtons.Location = New System.Drawing.Point(0, 165)
        Me.lcgButtons.Name = "lcgButtons"
        Me.lcgButtons.Size = New System.Drawing.Size(441, 56)
        Me.lcgButtons.Text = "lcgButtons"
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 0)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(441, 30)
        Me.EmptySpaceItem1.Text = "EmptySpaceItem1"
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.CustomizationFormText = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(101, 30)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(226, 26)
        Me.EmptySpaceItem2.Text = "EmptySpaceItem2"
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.SimpleButton1
        Me.LayoutControlItem3.CustomizationFormText = "LayoutControlItem3"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 30)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(101, 26)
        Me.LayoutControlItem3.Text = "LayoutControlItem3"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextToControlDistance = 0
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.SimpleButton2
        Me.LayoutControlItem4.CustomizationFormText = "LayoutControlItem4"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(327, 30)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(114, 26)
        Me.LayoutControlItem4.Text = "LayoutControlItem4"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextToControlDistance = 0
        Me.LayoutControlItem4.TextVisible = False
        '
        'lcgLicenseButtons
        '
        Me.lcgLicenseButtons.CustomizationFormText = "lcgLicenseButtons"
        Me.lcgLicenseButtons.GroupBordersVisible = False
        Me.lcgLicenseButtons.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem4, Me.lciServerLoad, Me.lciManualLoad})
        Me.lcgLicenseButtons.Location = New System.Drawing.Point(0, 0)
        Me.lcgLicenseButtons.Name = "lcgLicenseButtons"
        Me.lcgLicenseButtons.Size = New System.Drawing.Size(441, 26)
        Me.lcgLicenseButtons.Text = "lcgLicenseButtons"
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.AllowHotTrack = False
        Me.EmptySpaceItem4.CustomizationFormText = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(152, 0)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(88, 26)
        Me.EmptySpaceItem4.Text = "EmptySpaceItem4"
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        '
        'lciServerLoad
        '
        Me.lciServerLoad.Control = Me.btnServerLoad
        Me.lciServerLoad.CustomizationFormText = "lciServerLoad"
        Me.lciServerLoad.Location = New System.Drawing.Point(240, 0)
        Me.lciServerLoad.Name = "lciServerLoad"
        Me.lciServerLoad.Size = New System.Drawing.Size(201, 26)
        Me.lciServerLoad.Text = "lciServerLoad"
        Me.lciServerLoad.TextSize = New System.Drawing.Size(0, 0)
        Me.lciServerLoad.TextToControlDistance = 0
        Me.lciServerLoad.TextVisible = False
        '
        'lciManualLoad
        '
        Me.lciManualLoad.Control = Me.btnManualLoad
        Me.lciManualLoad.CustomizationFormText = "lciManualLoad"
        Me.lciManualLoad.Location = New System.Drawing.Point(0, 0)
        Me.lciManualLoad.Name = "lciManualLoad"
        Me.lciManualLoad.Size = New System.Drawing.Size(152, 26)
        Me.lciManualLoad.Text = "lciManualLoad"
        Me.lciManualLoad.TextSize = New System.Drawing.Size(0, 0)
        Me.lciManualLoad.TextToControlDistance = 0
        Me.lciManualLoad.TextVisible = False
        '
        'frmLicense
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(461, 241)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLicense"
        Me.Text = "BMS Licence"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.txtLicenseFile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciLicenseFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgLicenseDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciLicenseTypeLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgButtons, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgLicenseButtons, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciServerLoad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciManualLoad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblCompany As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtLicenseFile As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents lblLicenseType As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciLicenseFile As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgLicenseDetails As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciLicenseTypeLabel As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents lcgButtons As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents btnManualLoad As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnServerLoad As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lciServerLoad As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem4 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents lciManualLoad As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgLicenseButtons As DevExpress.XtraLayout.LayoutControlGroup
End Class
