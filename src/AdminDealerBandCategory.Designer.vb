<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdminDealerBandCategory
    Inherits Belnorex.AdminDetailBase

    'Form overrides dispose to clean up the component list.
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
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.luGroup = New Belnorex.xUi.BelnorexLookupEdit()
        Me.txtMultiplier = New DevExpress.XtraEditors.ButtonEdit()
        Me.lstMultipliers = New DevExpress.XtraEditors.ListBoxControl()
        Me.chkInactive = New DevExpress.XtraEditors.CheckEdit()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.txtTitle = New DevExpress.XtraEditors.TextEdit()
        Me.btnAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.lstDealerBandCagegory = New DevExpress.XtraEditors.ListBoxControl()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAdd = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgDetail = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciSave = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCancel = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSaveClose = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciTitle = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciGroup = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.chkDisplay = New DevExpress.XtraEditors.CheckEdit()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.luGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMultiplier.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstMultipliers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInactive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstDealerBandCagegory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSaveClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDisplay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.AllowDrop = True
        Me.LayoutControl1.Controls.Add(Me.chkDisplay)
        Me.LayoutControl1.Controls.Add(Me.luGroup)
        Me.LayoutControl1.Controls.Add(Me.txtMultiplier)
        Me.LayoutControl1.Controls.Add(Me.lstMultipliers)
        Me.LayoutControl1.Controls.Add(Me.chkInactive)
        Me.LayoutControl1.Controls.Add(Me.btnClose)
        Me.LayoutControl1.Controls.Add(Me.btnCancel)
        Me.LayoutControl1.Controls.Add(Me.txtTitle)
        Me.LayoutControl1.Controls.Add(Me.btnAdd)
        Me.LayoutControl1.Controls.Add(Me.lstDealerBandCagegory)
        Me.LayoutControl1.Controls.Add(Me.btnSave)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(548, 503)
        Me.LayoutControl1.TabIndex = 1
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'luGroup
        '
        Me.luGroup.Location = New System.Drawing.Point(276, 85)
        Me.luGroup.Name = "luGroup"
        Me.luGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luGroup.Size = New System.Drawing.Size(260, 20)
        Me.luGroup.StyleController = Me.LayoutControl1
        Me.luGroup.TabIndex = 39
        '
        'txtMultiplier
        '
        Me.txtMultiplier.Location = New System.Drawing.Point(240, 125)
        Me.txtMultiplier.Name = "txtMultiplier"
        EditorButtonImageOptions1.SvgImage = Belnorex.Resources.Images.AddSvg
        EditorButtonImageOptions1.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.txtMultiplier.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtMultiplier.Properties.Mask.EditMask = "n2"
        Me.txtMultiplier.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtMultiplier.Size = New System.Drawing.Size(296, 22)
        Me.txtMultiplier.StyleController = Me.LayoutControl1
        Me.txtMultiplier.TabIndex = 38
        '
        'lstMultipliers
        '
        Me.lstMultipliers.Location = New System.Drawing.Point(240, 151)
        Me.lstMultipliers.Name = "lstMultipliers"
        Me.lstMultipliers.Size = New System.Drawing.Size(296, 340)
        Me.lstMultipliers.StyleController = Me.LayoutControl1
        Me.lstMultipliers.TabIndex = 37
        '
        'chkInactive
        '
        Me.chkInactive.Location = New System.Drawing.Point(240, 38)
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Properties.Caption = "Inactive?"
        Me.chkInactive.Size = New System.Drawing.Size(146, 19)
        Me.chkInactive.StyleController = Me.LayoutControl1
        Me.chkInactive.TabIndex = 36
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(307, 12)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(147, 22)
        Me.btnClose.StyleController = Me.LayoutControl1
        Me.btnClose.TabIndex = 22
        Me.btnClose.Text = "Save && Close"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(458, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(78, 22)
        Me.btnCancel.StyleController = Me.LayoutControl1
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(276, 61)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(260, 20)
        Me.txtTitle.StyleController = Me.LayoutControl1
        Me.txtTitle.TabIndex = 7
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(12, 12)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(219, 22)
        Me.btnAdd.StyleController = Me.LayoutControl1
        Me.btnAdd.TabIndex = 5
        Me.btnAdd.Text = "Add New Category"
        '
        'lstDealerBandCagegory
        '
        Me.lstDealerBandCagegory.Location = New System.Drawing.Point(12, 38)
        Me.lstDealerBandCagegory.Name = "lstDealerBandCagegory"
        Me.lstDealerBandCagegory.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstDealerBandCagegory.Size = New System.Drawing.Size(219, 453)
        Me.lstDealerBandCagegory.StyleController = Me.LayoutControl1
        Me.lstDealerBandCagegory.TabIndex = 4
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(240, 12)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(63, 22)
        Me.btnSave.StyleController = Me.LayoutControl1
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "Save"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.lciAdd, Me.lcgDetail, Me.SplitterItem1})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(548, 503)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.lstDealerBandCagegory
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(223, 457)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'lciAdd
        '
        Me.lciAdd.Control = Me.btnAdd
        Me.lciAdd.CustomizationFormText = "LayoutControlItem2"
        Me.lciAdd.Location = New System.Drawing.Point(0, 0)
        Me.lciAdd.Name = "lciAdd"
        Me.lciAdd.Size = New System.Drawing.Size(223, 26)
        Me.lciAdd.TextSize = New System.Drawing.Size(0, 0)
        Me.lciAdd.TextVisible = False
        '
        'lcgDetail
        '
        Me.lcgDetail.CustomizationFormText = "LayoutControlGroup2"
        Me.lcgDetail.GroupBordersVisible = False
        Me.lcgDetail.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciSave, Me.lciCancel, Me.lciSaveClose, Me.LayoutControlGroup2, Me.LayoutControlItem10, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem4})
        Me.lcgDetail.Location = New System.Drawing.Point(228, 0)
        Me.lcgDetail.Name = "lcgDetail"
        Me.lcgDetail.Size = New System.Drawing.Size(300, 483)
        Me.lcgDetail.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'lciSave
        '
        Me.lciSave.Control = Me.btnSave
        Me.lciSave.CustomizationFormText = "Save"
        Me.lciSave.Location = New System.Drawing.Point(0, 0)
        Me.lciSave.Name = "lciSave"
        Me.lciSave.Size = New System.Drawing.Size(67, 26)
        Me.lciSave.Text = "Save"
        Me.lciSave.TextSize = New System.Drawing.Size(0, 0)
        Me.lciSave.TextVisible = False
        '
        'lciCancel
        '
        Me.lciCancel.Control = Me.btnCancel
        Me.lciCancel.CustomizationFormText = "lciCancel"
        Me.lciCancel.Location = New System.Drawing.Point(218, 0)
        Me.lciCancel.Name = "lciCancel"
        Me.lciCancel.Size = New System.Drawing.Size(82, 26)
        Me.lciCancel.TextSize = New System.Drawing.Size(0, 0)
        Me.lciCancel.TextVisible = False
        '
        'lciSaveClose
        '
        Me.lciSaveClose.Control = Me.btnClose
        Me.lciSaveClose.CustomizationFormText = "LayoutControlItem5"
        Me.lciSaveClose.Location = New System.Drawing.Point(67, 0)
        Me.lciSaveClose.Name = "lciSaveClose"
        Me.lciSaveClose.Size = New System.Drawing.Size(151, 26)
        Me.lciSaveClose.TextSize = New System.Drawing.Size(0, 0)
        Me.lciSaveClose.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.CustomizationFormText = "LayoutControlGroup2"
        Me.LayoutControlGroup2.GroupBordersVisible = False
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciTitle, Me.lciGroup})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 49)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(300, 48)
        '
        'lciTitle
        '
        Me.lciTitle.Control = Me.txtTitle
        Me.lciTitle.CustomizationFormText = "Title:"
        Me.lciTitle.Location = New System.Drawing.Point(0, 0)
        Me.lciTitle.Name = "lciTitle"
        Me.lciTitle.Size = New System.Drawing.Size(300, 24)
        Me.lciTitle.Text = "Title:"
        Me.lciTitle.TextSize = New System.Drawing.Size(33, 13)
        '
        'lciGroup
        '
        Me.lciGroup.Control = Me.luGroup
        Me.lciGroup.Location = New System.Drawing.Point(0, 24)
        Me.lciGroup.Name = "lciGroup"
        Me.lciGroup.Size = New System.Drawing.Size(300, 24)
        Me.lciGroup.Text = "Group:"
        Me.lciGroup.TextSize = New System.Drawing.Size(33, 13)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.chkInactive
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(150, 23)
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.lstMultipliers
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 139)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(300, 344)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.txtMultiplier
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 97)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(300, 42)
        Me.LayoutControlItem3.Text = "Allowable Multipliers:"
        Me.LayoutControlItem3.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(99, 13)
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.CustomizationFormText = "SplitterItem1"
        Me.SplitterItem1.Location = New System.Drawing.Point(223, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(5, 483)
        '
        'chkDisplay
        '
        Me.chkDisplay.Location = New System.Drawing.Point(390, 38)
        Me.chkDisplay.Name = "chkDisplay"
        Me.chkDisplay.Properties.Caption = "Default Display"
        Me.chkDisplay.Size = New System.Drawing.Size(146, 19)
        Me.chkDisplay.StyleController = Me.LayoutControl1
        Me.chkDisplay.TabIndex = 40
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.chkDisplay
        Me.LayoutControlItem4.Location = New System.Drawing.Point(150, 26)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(150, 23)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'AdminDealerBandCategory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Name = "AdminDealerBandCategory"
        Me.Size = New System.Drawing.Size(548, 531)
        Me.Controls.SetChildIndex(Me.LayoutControl1, 0)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.luGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMultiplier.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstMultipliers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInactive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstDealerBandCagegory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSaveClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDisplay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lstDealerBandCagegory As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciAdd As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents lcgDetail As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciTitle As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciSave As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCancel As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lciSaveClose As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents chkInactive As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents luGroup As xUi.BelnorexLookupEdit
    Friend WithEvents txtMultiplier As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents lstMultipliers As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lciGroup As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents chkDisplay As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
End Class
