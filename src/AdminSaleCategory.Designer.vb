Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdminSaleCategory
    Inherits Belnorex.AdminDetailBase

    'Form overrides dispose to clean up the component list.
    <DebuggerNonUserCode()> _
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
    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.chkInactive = New DevExpress.XtraEditors.CheckEdit()
        Me.chkCommission = New DevExpress.XtraEditors.CheckEdit()
        Me.chkTBS = New DevExpress.XtraEditors.CheckEdit()
        Me.chkServiceContract = New DevExpress.XtraEditors.CheckEdit()
        Me.chkMobile = New DevExpress.XtraEditors.CheckEdit()
        Me.chkMaterials = New DevExpress.XtraEditors.CheckEdit()
        Me.chkInterest = New DevExpress.XtraEditors.CheckEdit()
        Me.chkInstall = New DevExpress.XtraEditors.CheckEdit()
        Me.chkContract = New DevExpress.XtraEditors.CheckEdit()
        Me.lstSaleEngagementType = New Belnorex.BelnorexListEdit()
        Me.txtDescription = New DevExpress.XtraEditors.MemoEdit()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.txtTitle = New DevExpress.XtraEditors.TextEdit()
        Me.btnAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.lstCategory = New DevExpress.XtraEditors.ListBoxControl()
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
        Me.lciDescription = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TabbedControlGroup1 = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciSaleEngagementType = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.chkInactive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCommission.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTBS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkServiceContract.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMobile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMaterials.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInterest.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInstall.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkContract.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSaveClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSaleEngagementType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.AllowDrop = True
        Me.LayoutControl1.Controls.Add(Me.chkInactive)
        Me.LayoutControl1.Controls.Add(Me.chkCommission)
        Me.LayoutControl1.Controls.Add(Me.chkTBS)
        Me.LayoutControl1.Controls.Add(Me.chkServiceContract)
        Me.LayoutControl1.Controls.Add(Me.chkMobile)
        Me.LayoutControl1.Controls.Add(Me.chkMaterials)
        Me.LayoutControl1.Controls.Add(Me.chkInterest)
        Me.LayoutControl1.Controls.Add(Me.chkInstall)
        Me.LayoutControl1.Controls.Add(Me.chkContract)
        Me.LayoutControl1.Controls.Add(Me.lstSaleEngagementType)
        Me.LayoutControl1.Controls.Add(Me.txtDescription)
        Me.LayoutControl1.Controls.Add(Me.btnClose)
        Me.LayoutControl1.Controls.Add(Me.btnCancel)
        Me.LayoutControl1.Controls.Add(Me.txtTitle)
        Me.LayoutControl1.Controls.Add(Me.btnAdd)
        Me.LayoutControl1.Controls.Add(Me.lstCategory)
        Me.LayoutControl1.Controls.Add(Me.btnSave)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(1002, 920)
        Me.LayoutControl1.TabIndex = 1
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'chkInactive
        '
        Me.chkInactive.Location = New System.Drawing.Point(437, 38)
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Properties.Caption = "Inactive?"
        Me.chkInactive.Size = New System.Drawing.Size(553, 19)
        Me.chkInactive.StyleController = Me.LayoutControl1
        Me.chkInactive.TabIndex = 36
        '
        'chkCommission
        '
        Me.chkCommission.Location = New System.Drawing.Point(449, 380)
        Me.chkCommission.Name = "chkCommission"
        Me.chkCommission.Properties.Caption = "Is Commission Sale"
        Me.chkCommission.Size = New System.Drawing.Size(402, 19)
        Me.chkCommission.StyleController = Me.LayoutControl1
        Me.chkCommission.TabIndex = 35
        '
        'chkTBS
        '
        Me.chkTBS.Location = New System.Drawing.Point(449, 357)
        Me.chkTBS.Name = "chkTBS"
        Me.chkTBS.Properties.Caption = "Is TBS"
        Me.chkTBS.Size = New System.Drawing.Size(402, 19)
        Me.chkTBS.StyleController = Me.LayoutControl1
        Me.chkTBS.TabIndex = 34
        '
        'chkServiceContract
        '
        Me.chkServiceContract.AutoSizeInLayoutControl = True
        Me.chkServiceContract.Location = New System.Drawing.Point(855, 472)
        Me.chkServiceContract.Name = "chkServiceContract"
        Me.chkServiceContract.Properties.Caption = "Has Service Contract"
        Me.chkServiceContract.Size = New System.Drawing.Size(123, 19)
        Me.chkServiceContract.StyleController = Me.LayoutControl1
        Me.chkServiceContract.TabIndex = 33
        '
        'chkMobile
        '
        Me.chkMobile.AutoSizeInLayoutControl = True
        Me.chkMobile.Location = New System.Drawing.Point(855, 449)
        Me.chkMobile.Name = "chkMobile"
        Me.chkMobile.Properties.Caption = "Has Mobiles"
        Me.chkMobile.Size = New System.Drawing.Size(78, 19)
        Me.chkMobile.StyleController = Me.LayoutControl1
        Me.chkMobile.TabIndex = 32
        '
        'chkMaterials
        '
        Me.chkMaterials.AutoSizeInLayoutControl = True
        Me.chkMaterials.Location = New System.Drawing.Point(855, 403)
        Me.chkMaterials.Name = "chkMaterials"
        Me.chkMaterials.Properties.Caption = "Has Materials"
        Me.chkMaterials.Size = New System.Drawing.Size(86, 19)
        Me.chkMaterials.StyleController = Me.LayoutControl1
        Me.chkMaterials.TabIndex = 31
        '
        'chkInterest
        '
        Me.chkInterest.AutoSizeInLayoutControl = True
        Me.chkInterest.Location = New System.Drawing.Point(855, 426)
        Me.chkInterest.Name = "chkInterest"
        Me.chkInterest.Properties.Caption = "Has Interest/Asset"
        Me.chkInterest.Size = New System.Drawing.Size(113, 19)
        Me.chkInterest.StyleController = Me.LayoutControl1
        Me.chkInterest.TabIndex = 30
        '
        'chkInstall
        '
        Me.chkInstall.AutoSizeInLayoutControl = True
        Me.chkInstall.Location = New System.Drawing.Point(855, 380)
        Me.chkInstall.Name = "chkInstall"
        Me.chkInstall.Properties.Caption = "Has Install"
        Me.chkInstall.Size = New System.Drawing.Size(72, 19)
        Me.chkInstall.StyleController = Me.LayoutControl1
        Me.chkInstall.TabIndex = 29
        '
        'chkContract
        '
        Me.chkContract.AutoSizeInLayoutControl = True
        Me.chkContract.Location = New System.Drawing.Point(855, 357)
        Me.chkContract.Name = "chkContract"
        Me.chkContract.Properties.Caption = "Has Contract"
        Me.chkContract.Size = New System.Drawing.Size(85, 19)
        Me.chkContract.StyleController = Me.LayoutControl1
        Me.chkContract.TabIndex = 28
        '
        'lstSaleEngagementType
        '
        Me.lstSaleEngagementType.BaseCollection = Nothing
        Me.lstSaleEngagementType.DisplayMember = ""
        Me.lstSaleEngagementType.IsReadOnly = False
        Me.lstSaleEngagementType.Location = New System.Drawing.Point(449, 541)
        Me.lstSaleEngagementType.MinimumSize = New System.Drawing.Size(0, 200)
        Me.lstSaleEngagementType.Name = "lstSaleEngagementType"
        Me.lstSaleEngagementType.SelectedCollection = Nothing
        Me.lstSaleEngagementType.Size = New System.Drawing.Size(529, 355)
        Me.lstSaleEngagementType.TabIndex = 27
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(497, 85)
        Me.txtDescription.MinimumSize = New System.Drawing.Size(0, 48)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Properties.LinesCount = 2
        Me.txtDescription.Properties.MaxLength = 255
        Me.txtDescription.Size = New System.Drawing.Size(493, 238)
        Me.txtDescription.StyleController = Me.LayoutControl1
        Me.txtDescription.TabIndex = 26
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(562, 12)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(276, 22)
        Me.btnClose.StyleController = Me.LayoutControl1
        Me.btnClose.TabIndex = 22
        Me.btnClose.Text = "Save && Close"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(842, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(148, 22)
        Me.btnCancel.StyleController = Me.LayoutControl1
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(497, 61)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(493, 20)
        Me.txtTitle.StyleController = Me.LayoutControl1
        Me.txtTitle.TabIndex = 7
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(12, 12)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(416, 22)
        Me.btnAdd.StyleController = Me.LayoutControl1
        Me.btnAdd.TabIndex = 5
        Me.btnAdd.Text = "Add New <Tool>"
        '
        'lstCategory
        '
        Me.lstCategory.Location = New System.Drawing.Point(12, 38)
        Me.lstCategory.Name = "lstCategory"
        Me.lstCategory.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstCategory.Size = New System.Drawing.Size(416, 870)
        Me.lstCategory.StyleController = Me.LayoutControl1
        Me.lstCategory.TabIndex = 4
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(437, 12)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(121, 22)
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
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1002, 920)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.lstCategory
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(420, 874)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'lciAdd
        '
        Me.lciAdd.Control = Me.btnAdd
        Me.lciAdd.CustomizationFormText = "LayoutControlItem2"
        Me.lciAdd.Location = New System.Drawing.Point(0, 0)
        Me.lciAdd.Name = "lciAdd"
        Me.lciAdd.Size = New System.Drawing.Size(420, 26)
        Me.lciAdd.TextSize = New System.Drawing.Size(0, 0)
        Me.lciAdd.TextVisible = False
        '
        'lcgDetail
        '
        Me.lcgDetail.CustomizationFormText = "LayoutControlGroup2"
        Me.lcgDetail.GroupBordersVisible = False
        Me.lcgDetail.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciSave, Me.lciCancel, Me.lciSaveClose, Me.LayoutControlGroup2, Me.LayoutControlGroup3, Me.LayoutControlItem10, Me.TabbedControlGroup1})
        Me.lcgDetail.Location = New System.Drawing.Point(425, 0)
        Me.lcgDetail.Name = "lcgDetail"
        Me.lcgDetail.Size = New System.Drawing.Size(557, 900)
        Me.lcgDetail.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'lciSave
        '
        Me.lciSave.Control = Me.btnSave
        Me.lciSave.CustomizationFormText = "Save"
        Me.lciSave.Location = New System.Drawing.Point(0, 0)
        Me.lciSave.Name = "lciSave"
        Me.lciSave.Size = New System.Drawing.Size(125, 26)
        Me.lciSave.Text = "Save"
        Me.lciSave.TextSize = New System.Drawing.Size(0, 0)
        Me.lciSave.TextVisible = False
        '
        'lciCancel
        '
        Me.lciCancel.Control = Me.btnCancel
        Me.lciCancel.CustomizationFormText = "lciCancel"
        Me.lciCancel.Location = New System.Drawing.Point(405, 0)
        Me.lciCancel.Name = "lciCancel"
        Me.lciCancel.Size = New System.Drawing.Size(152, 26)
        Me.lciCancel.TextSize = New System.Drawing.Size(0, 0)
        Me.lciCancel.TextVisible = False
        '
        'lciSaveClose
        '
        Me.lciSaveClose.Control = Me.btnClose
        Me.lciSaveClose.CustomizationFormText = "LayoutControlItem5"
        Me.lciSaveClose.Location = New System.Drawing.Point(125, 0)
        Me.lciSaveClose.Name = "lciSaveClose"
        Me.lciSaveClose.Size = New System.Drawing.Size(280, 26)
        Me.lciSaveClose.TextSize = New System.Drawing.Size(0, 0)
        Me.lciSaveClose.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.CustomizationFormText = "LayoutControlGroup2"
        Me.LayoutControlGroup2.GroupBordersVisible = False
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciTitle, Me.lciDescription})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 49)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(557, 266)
        '
        'lciTitle
        '
        Me.lciTitle.Control = Me.txtTitle
        Me.lciTitle.CustomizationFormText = "Title:"
        Me.lciTitle.Location = New System.Drawing.Point(0, 0)
        Me.lciTitle.Name = "lciTitle"
        Me.lciTitle.Size = New System.Drawing.Size(557, 24)
        Me.lciTitle.Text = "Title:"
        Me.lciTitle.TextSize = New System.Drawing.Size(57, 13)
        '
        'lciDescription
        '
        Me.lciDescription.Control = Me.txtDescription
        Me.lciDescription.Location = New System.Drawing.Point(0, 24)
        Me.lciDescription.Name = "lciDescription"
        Me.lciDescription.Size = New System.Drawing.Size(557, 242)
        Me.lciDescription.Text = "Description:"
        Me.lciDescription.TextSize = New System.Drawing.Size(57, 13)
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem9, Me.LayoutControlItem3, Me.LayoutControlItem5, Me.LayoutControlItem4, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem2, Me.LayoutControlItem8})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 315)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(557, 180)
        Me.LayoutControlGroup3.Text = "Sale"
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.chkCommission
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 23)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(406, 115)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.chkInstall
        Me.LayoutControlItem3.Location = New System.Drawing.Point(406, 23)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(127, 23)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.chkMaterials
        Me.LayoutControlItem5.Location = New System.Drawing.Point(406, 46)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(127, 23)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.chkInterest
        Me.LayoutControlItem4.Location = New System.Drawing.Point(406, 69)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(127, 23)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.chkMobile
        Me.LayoutControlItem6.Location = New System.Drawing.Point(406, 92)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(127, 23)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.chkServiceContract
        Me.LayoutControlItem7.Location = New System.Drawing.Point(406, 115)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(127, 23)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.chkContract
        Me.LayoutControlItem2.Location = New System.Drawing.Point(406, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(127, 23)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.chkTBS
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(406, 23)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.chkInactive
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(557, 23)
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'TabbedControlGroup1
        '
        Me.TabbedControlGroup1.Location = New System.Drawing.Point(0, 495)
        Me.TabbedControlGroup1.Name = "TabbedControlGroup1"
        Me.TabbedControlGroup1.SelectedTabPage = Me.LayoutControlGroup4
        Me.TabbedControlGroup1.Size = New System.Drawing.Size(557, 405)
        Me.TabbedControlGroup1.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup4})
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciSaleEngagementType})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(533, 359)
        Me.LayoutControlGroup4.Text = "Sale Engagements"
        '
        'lciSaleEngagementType
        '
        Me.lciSaleEngagementType.Control = Me.lstSaleEngagementType
        Me.lciSaleEngagementType.Location = New System.Drawing.Point(0, 0)
        Me.lciSaleEngagementType.Name = "lciSaleEngagementType"
        Me.lciSaleEngagementType.Size = New System.Drawing.Size(533, 359)
        Me.lciSaleEngagementType.Text = "Sale Engagement Type"
        Me.lciSaleEngagementType.TextLocation = DevExpress.Utils.Locations.Right
        Me.lciSaleEngagementType.TextSize = New System.Drawing.Size(0, 0)
        Me.lciSaleEngagementType.TextVisible = False
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.CustomizationFormText = "SplitterItem1"
        Me.SplitterItem1.Location = New System.Drawing.Point(420, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(5, 900)
        '
        'AdminSaleCategory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Name = "AdminSaleCategory"
        Me.Size = New System.Drawing.Size(1002, 948)
        Me.Controls.SetChildIndex(Me.LayoutControl1, 0)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.chkInactive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCommission.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTBS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkServiceContract.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMobile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMaterials.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInterest.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInstall.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkContract.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSaveClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSaleEngagementType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lstCategory As DevExpress.XtraEditors.ListBoxControl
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
    Friend WithEvents txtDescription As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents lciDescription As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lstSaleEngagementType As BelnorexListEdit
    Friend WithEvents chkInactive As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkCommission As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkTBS As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkServiceContract As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkMobile As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkMaterials As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkInterest As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkInstall As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkContract As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TabbedControlGroup1 As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciSaleEngagementType As DevExpress.XtraLayout.LayoutControlItem
End Class
