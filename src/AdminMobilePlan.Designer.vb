<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdminMobilePlan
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
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.grdCommission = New DevExpress.XtraGrid.GridControl()
        Me.grdvCommission = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colCommissionTerm = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.luCommissionTerm = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colCommissionCallspend = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.luCommissionCallspend = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colCommissionAmount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.txtAmount = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.grdBonus = New DevExpress.XtraGrid.GridControl()
        Me.grdvBonus = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colBonusTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBonusDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.chkInactive = New DevExpress.XtraEditors.CheckEdit()
        Me.grdPhone = New DevExpress.XtraGrid.GridControl()
        Me.grdvPhone = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colPhone = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.rluPhone = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colCallspend = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.rluCallspend = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.grdCallspend = New DevExpress.XtraGrid.GridControl()
        Me.grdvCallspend = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAmount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colInactive = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.lstTerm = New Belnorex.BelnorexListEdit()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.lstContractCategory = New Belnorex.BelnorexListEdit()
        Me.chkShowInactive = New DevExpress.XtraEditors.CheckEdit()
        Me.btnAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.txtName = New DevExpress.XtraEditors.TextEdit()
        Me.lstPlan = New DevExpress.XtraEditors.ListBoxControl()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.lcgRightPanel = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgDetail = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSave = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCancel = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgAvailability = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.TabbedControlGroup1 = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabType = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lstCallspend = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabBonus = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabCommissions = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSaveClose = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgLeftPanel = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.grdCommission, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvCommission, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luCommissionTerm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luCommissionCallspend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdBonus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvBonus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInactive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rluPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rluCallspend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCallspend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvCallspend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowInactive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstPlan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgRightPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgAvailability, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstCallspend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabBonus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabCommissions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSaveClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgLeftPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.grdCommission)
        Me.LayoutControl1.Controls.Add(Me.SimpleButton2)
        Me.LayoutControl1.Controls.Add(Me.grdBonus)
        Me.LayoutControl1.Controls.Add(Me.chkInactive)
        Me.LayoutControl1.Controls.Add(Me.grdPhone)
        Me.LayoutControl1.Controls.Add(Me.grdCallspend)
        Me.LayoutControl1.Controls.Add(Me.lstTerm)
        Me.LayoutControl1.Controls.Add(Me.btnCancel)
        Me.LayoutControl1.Controls.Add(Me.btnSave)
        Me.LayoutControl1.Controls.Add(Me.lstContractCategory)
        Me.LayoutControl1.Controls.Add(Me.chkShowInactive)
        Me.LayoutControl1.Controls.Add(Me.btnAdd)
        Me.LayoutControl1.Controls.Add(Me.txtName)
        Me.LayoutControl1.Controls.Add(Me.lstPlan)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(602, 406)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'grdCommission
        '
        Me.grdCommission.Location = New System.Drawing.Point(201, 149)
        Me.grdCommission.MainView = Me.grdvCommission
        Me.grdCommission.Name = "grdCommission"
        Me.grdCommission.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.txtAmount, Me.luCommissionTerm, Me.luCommissionCallspend})
        Me.grdCommission.ShowOnlyPredefinedDetails = True
        Me.grdCommission.Size = New System.Drawing.Size(365, 221)
        Me.grdCommission.TabIndex = 18
        Me.grdCommission.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvCommission})
        '
        'grdvCommission
        '
        Me.grdvCommission.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCommissionTerm, Me.colCommissionCallspend, Me.colCommissionAmount})
        Me.grdvCommission.GridControl = Me.grdCommission
        Me.grdvCommission.Name = "grdvCommission"
        Me.grdvCommission.OptionsDetail.EnableMasterViewMode = False
        Me.grdvCommission.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
        Me.grdvCommission.OptionsView.ShowGroupPanel = False
        '
        'colCommissionTerm
        '
        Me.colCommissionTerm.Caption = "Term"
        Me.colCommissionTerm.ColumnEdit = Me.luCommissionTerm
        Me.colCommissionTerm.Name = "colCommissionTerm"
        Me.colCommissionTerm.Visible = True
        Me.colCommissionTerm.VisibleIndex = 0
        '
        'luCommissionTerm
        '
        Me.luCommissionTerm.AutoHeight = False
        Me.luCommissionTerm.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luCommissionTerm.Name = "luCommissionTerm"
        '
        'colCommissionCallspend
        '
        Me.colCommissionCallspend.Caption = "Callspend"
        Me.colCommissionCallspend.ColumnEdit = Me.luCommissionCallspend
        Me.colCommissionCallspend.Name = "colCommissionCallspend"
        Me.colCommissionCallspend.Visible = True
        Me.colCommissionCallspend.VisibleIndex = 1
        '
        'luCommissionCallspend
        '
        Me.luCommissionCallspend.AutoHeight = False
        Me.luCommissionCallspend.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luCommissionCallspend.Name = "luCommissionCallspend"
        '
        'colCommissionAmount
        '
        Me.colCommissionAmount.Caption = "Amount"
        Me.colCommissionAmount.ColumnEdit = Me.txtAmount
        Me.colCommissionAmount.DisplayFormat.FormatString = "c2"
        Me.colCommissionAmount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colCommissionAmount.Name = "colCommissionAmount"
        Me.colCommissionAmount.Visible = True
        Me.colCommissionAmount.VisibleIndex = 2
        '
        'txtAmount
        '
        Me.txtAmount.AutoHeight = False
        Me.txtAmount.Mask.EditMask = "c2"
        Me.txtAmount.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtAmount.Mask.UseMaskAsDisplayFormat = True
        Me.txtAmount.Name = "txtAmount"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(317, 12)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(145, 22)
        Me.SimpleButton2.StyleController = Me.LayoutControl1
        Me.SimpleButton2.TabIndex = 17
        Me.SimpleButton2.Text = "Save && Close"
        '
        'grdBonus
        '
        Me.grdBonus.Location = New System.Drawing.Point(201, 149)
        Me.grdBonus.MainView = Me.grdvBonus
        Me.grdBonus.Name = "grdBonus"
        Me.grdBonus.Size = New System.Drawing.Size(365, 221)
        Me.grdBonus.TabIndex = 16
        Me.grdBonus.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvBonus})
        '
        'grdvBonus
        '
        Me.grdvBonus.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colBonusTitle, Me.colBonusDescription})
        Me.grdvBonus.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.grdvBonus.GridControl = Me.grdBonus
        Me.grdvBonus.Name = "grdvBonus"
        Me.grdvBonus.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
        Me.grdvBonus.OptionsView.ShowGroupPanel = False
        '
        'colBonusTitle
        '
        Me.colBonusTitle.Caption = "Title"
        Me.colBonusTitle.Name = "colBonusTitle"
        Me.colBonusTitle.OptionsColumn.FixedWidth = True
        Me.colBonusTitle.Visible = True
        Me.colBonusTitle.VisibleIndex = 0
        Me.colBonusTitle.Width = 111
        '
        'colBonusDescription
        '
        Me.colBonusDescription.Caption = "Description"
        Me.colBonusDescription.Name = "colBonusDescription"
        Me.colBonusDescription.Visible = True
        Me.colBonusDescription.VisibleIndex = 1
        Me.colBonusDescription.Width = 232
        '
        'chkInactive
        '
        Me.chkInactive.Location = New System.Drawing.Point(230, 62)
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Properties.Caption = ""
        Me.chkInactive.Size = New System.Drawing.Size(360, 19)
        Me.chkInactive.StyleController = Me.LayoutControl1
        Me.chkInactive.TabIndex = 14
        '
        'grdPhone
        '
        Me.grdPhone.Location = New System.Drawing.Point(201, 149)
        Me.grdPhone.MainView = Me.grdvPhone
        Me.grdPhone.Name = "grdPhone"
        Me.grdPhone.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.rluCallspend, Me.rluPhone})
        Me.grdPhone.Size = New System.Drawing.Size(365, 221)
        Me.grdPhone.TabIndex = 13
        Me.grdPhone.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvPhone})
        '
        'grdvPhone
        '
        Me.grdvPhone.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colPhone, Me.colCallspend})
        Me.grdvPhone.GridControl = Me.grdPhone
        Me.grdvPhone.Name = "grdvPhone"
        Me.grdvPhone.NewItemRowText = "Click here to link a phone"
        Me.grdvPhone.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.grdvPhone.OptionsDetail.EnableMasterViewMode = False
        Me.grdvPhone.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
        Me.grdvPhone.OptionsView.ShowGroupPanel = False
        '
        'colPhone
        '
        Me.colPhone.Caption = "Phone"
        Me.colPhone.ColumnEdit = Me.rluPhone
        Me.colPhone.Name = "colPhone"
        Me.colPhone.Visible = True
        Me.colPhone.VisibleIndex = 0
        '
        'rluPhone
        '
        Me.rluPhone.AutoHeight = False
        Me.rluPhone.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rluPhone.Name = "rluPhone"
        Me.rluPhone.NullText = ""
        '
        'colCallspend
        '
        Me.colCallspend.Caption = "Callspend"
        Me.colCallspend.ColumnEdit = Me.rluCallspend
        Me.colCallspend.Name = "colCallspend"
        Me.colCallspend.Visible = True
        Me.colCallspend.VisibleIndex = 1
        '
        'rluCallspend
        '
        Me.rluCallspend.AutoHeight = False
        Me.rluCallspend.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rluCallspend.Name = "rluCallspend"
        Me.rluCallspend.NullText = ""
        '
        'grdCallspend
        '
        Me.grdCallspend.Location = New System.Drawing.Point(201, 149)
        Me.grdCallspend.MainView = Me.grdvCallspend
        Me.grdCallspend.Name = "grdCallspend"
        Me.grdCallspend.Size = New System.Drawing.Size(365, 221)
        Me.grdCallspend.TabIndex = 12
        Me.grdCallspend.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvCallspend})
        '
        'grdvCallspend
        '
        Me.grdvCallspend.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colTitle, Me.colAmount, Me.colInactive})
        Me.grdvCallspend.GridControl = Me.grdCallspend
        Me.grdvCallspend.Name = "grdvCallspend"
        Me.grdvCallspend.NewItemRowText = "Click here to add a new callspend"
        Me.grdvCallspend.OptionsDetail.EnableMasterViewMode = False
        Me.grdvCallspend.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
        Me.grdvCallspend.OptionsView.ShowGroupPanel = False
        '
        'colTitle
        '
        Me.colTitle.Caption = "Title"
        Me.colTitle.Name = "colTitle"
        Me.colTitle.ToolTip = "This is the display name of the callspend"
        Me.colTitle.Visible = True
        Me.colTitle.VisibleIndex = 0
        Me.colTitle.Width = 230
        '
        'colAmount
        '
        Me.colAmount.Caption = "Amount"
        Me.colAmount.Name = "colAmount"
        Me.colAmount.ToolTip = "Enter the dollar amount, this is used for sorting"
        Me.colAmount.Visible = True
        Me.colAmount.VisibleIndex = 1
        Me.colAmount.Width = 60
        '
        'colInactive
        '
        Me.colInactive.Caption = "Inactive"
        Me.colInactive.Name = "colInactive"
        Me.colInactive.Visible = True
        Me.colInactive.VisibleIndex = 2
        Me.colInactive.Width = 53
        '
        'lstTerm
        '
        Me.lstTerm.BaseCollection = Nothing
        Me.lstTerm.DisplayMember = ""
        Me.lstTerm.IsReadOnly = False
        Me.lstTerm.Location = New System.Drawing.Point(201, 149)
        Me.lstTerm.Name = "lstTerm"
        Me.lstTerm.SelectedCollection = Nothing
        Me.lstTerm.Size = New System.Drawing.Size(365, 221)
        Me.lstTerm.TabIndex = 11
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(466, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(124, 22)
        Me.btnCancel.StyleController = Me.LayoutControl1
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(177, 12)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(136, 22)
        Me.btnSave.StyleController = Me.LayoutControl1
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "Save"
        '
        'lstContractCategory
        '
        Me.lstContractCategory.BaseCollection = Nothing
        Me.lstContractCategory.DisplayMember = ""
        Me.lstContractCategory.IsReadOnly = False
        Me.lstContractCategory.Location = New System.Drawing.Point(201, 149)
        Me.lstContractCategory.Name = "lstContractCategory"
        Me.lstContractCategory.SelectedCollection = Nothing
        Me.lstContractCategory.Size = New System.Drawing.Size(365, 221)
        Me.lstContractCategory.TabIndex = 8
        '
        'chkShowInactive
        '
        Me.chkShowInactive.Location = New System.Drawing.Point(12, 38)
        Me.chkShowInactive.Name = "chkShowInactive"
        Me.chkShowInactive.Properties.Caption = "Show Inactive"
        Me.chkShowInactive.Size = New System.Drawing.Size(156, 19)
        Me.chkShowInactive.StyleController = Me.LayoutControl1
        Me.chkShowInactive.TabIndex = 7
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(12, 12)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(156, 22)
        Me.btnAdd.StyleController = Me.LayoutControl1
        Me.btnAdd.TabIndex = 6
        Me.btnAdd.Text = "Add New Plan"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(230, 38)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(360, 20)
        Me.txtName.StyleController = Me.LayoutControl1
        Me.txtName.TabIndex = 5
        '
        'lstPlan
        '
        Me.lstPlan.Location = New System.Drawing.Point(12, 61)
        Me.lstPlan.Name = "lstPlan"
        Me.lstPlan.Size = New System.Drawing.Size(156, 333)
        Me.lstPlan.StyleController = Me.LayoutControl1
        Me.lstPlan.TabIndex = 4
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.SplitterItem1, Me.lcgRightPanel, Me.lcgLeftPanel})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(602, 406)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.CustomizationFormText = "SplitterItem1"
        Me.SplitterItem1.Location = New System.Drawing.Point(160, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(5, 386)
        '
        'lcgRightPanel
        '
        Me.lcgRightPanel.CustomizationFormText = "lcgRightPanel"
        Me.lcgRightPanel.GroupBordersVisible = False
        Me.lcgRightPanel.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgDetail})
        Me.lcgRightPanel.Location = New System.Drawing.Point(165, 0)
        Me.lcgRightPanel.Name = "lcgRightPanel"
        Me.lcgRightPanel.Size = New System.Drawing.Size(417, 386)
        '
        'lcgDetail
        '
        Me.lcgDetail.CustomizationFormText = "lcgDetail"
        Me.lcgDetail.GroupBordersVisible = False
        Me.lcgDetail.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciName, Me.lciSave, Me.lciCancel, Me.lcgAvailability, Me.LayoutControlItem10, Me.lciSaveClose})
        Me.lcgDetail.Location = New System.Drawing.Point(0, 0)
        Me.lcgDetail.Name = "lcgDetail"
        Me.lcgDetail.Size = New System.Drawing.Size(417, 386)
        Me.lcgDetail.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'lciName
        '
        Me.lciName.Control = Me.txtName
        Me.lciName.CustomizationFormText = "Plan Name"
        Me.lciName.Location = New System.Drawing.Point(0, 26)
        Me.lciName.Name = "lciName"
        Me.lciName.Size = New System.Drawing.Size(417, 24)
        Me.lciName.Text = "Plan Name"
        Me.lciName.TextSize = New System.Drawing.Size(50, 13)
        '
        'lciSave
        '
        Me.lciSave.ContentVisible = False
        Me.lciSave.Control = Me.btnSave
        Me.lciSave.CustomizationFormText = "LayoutControlItem5"
        Me.lciSave.Location = New System.Drawing.Point(0, 0)
        Me.lciSave.Name = "lciSave"
        Me.lciSave.Size = New System.Drawing.Size(140, 26)
        Me.lciSave.TextSize = New System.Drawing.Size(0, 0)
        Me.lciSave.TextVisible = False
        '
        'lciCancel
        '
        Me.lciCancel.ContentVisible = False
        Me.lciCancel.Control = Me.btnCancel
        Me.lciCancel.CustomizationFormText = "LayoutControlItem6"
        Me.lciCancel.Location = New System.Drawing.Point(289, 0)
        Me.lciCancel.Name = "lciCancel"
        Me.lciCancel.Size = New System.Drawing.Size(128, 26)
        Me.lciCancel.TextSize = New System.Drawing.Size(0, 0)
        Me.lciCancel.TextVisible = False
        '
        'lcgAvailability
        '
        Me.lcgAvailability.CustomizationFormText = "Availability"
        Me.lcgAvailability.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.TabbedControlGroup1})
        Me.lcgAvailability.Location = New System.Drawing.Point(0, 73)
        Me.lcgAvailability.Name = "lcgAvailability"
        Me.lcgAvailability.Size = New System.Drawing.Size(417, 313)
        Me.lcgAvailability.Text = "Availability"
        '
        'TabbedControlGroup1
        '
        Me.TabbedControlGroup1.CustomizationFormText = "TabbedControlGroup1"
        Me.TabbedControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.TabbedControlGroup1.Name = "TabbedControlGroup1"
        Me.TabbedControlGroup1.SelectedTabPage = Me.LayoutControlGroup3
        Me.TabbedControlGroup1.SelectedTabPageIndex = 3
        Me.TabbedControlGroup1.Size = New System.Drawing.Size(393, 271)
        Me.TabbedControlGroup1.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.tabType, Me.LayoutControlGroup2, Me.lstCallspend, Me.LayoutControlGroup3, Me.tabBonus, Me.tabCommissions})
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.CustomizationFormText = "Phones"
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem9})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(369, 225)
        Me.LayoutControlGroup3.Text = "Phones"
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.grdPhone
        Me.LayoutControlItem9.CustomizationFormText = "LayoutControlItem9"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(369, 225)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'tabType
        '
        Me.tabType.CustomizationFormText = "LayoutControlGroup2"
        Me.tabType.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2})
        Me.tabType.Location = New System.Drawing.Point(0, 0)
        Me.tabType.Name = "tabType"
        Me.tabType.Size = New System.Drawing.Size(369, 225)
        Me.tabType.Text = "Contract Type"
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.lstContractCategory
        Me.LayoutControlItem2.CustomizationFormText = "LayoutControlItem2"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(369, 225)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.CustomizationFormText = "Terms"
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem7})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(369, 225)
        Me.LayoutControlGroup2.Text = "Terms"
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.lstTerm
        Me.LayoutControlItem7.CustomizationFormText = "LayoutControlItem7"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(369, 225)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'lstCallspend
        '
        Me.lstCallspend.CustomizationFormText = "Call Spends"
        Me.lstCallspend.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem8})
        Me.lstCallspend.Location = New System.Drawing.Point(0, 0)
        Me.lstCallspend.Name = "lstCallspend"
        Me.lstCallspend.Size = New System.Drawing.Size(369, 225)
        Me.lstCallspend.Text = "Call Spends"
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.grdCallspend
        Me.LayoutControlItem8.CustomizationFormText = "LayoutControlItem8"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(369, 225)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'tabBonus
        '
        Me.tabBonus.CustomizationFormText = "Bonus Options"
        Me.tabBonus.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem11})
        Me.tabBonus.Location = New System.Drawing.Point(0, 0)
        Me.tabBonus.Name = "tabBonus"
        Me.tabBonus.Size = New System.Drawing.Size(369, 225)
        Me.tabBonus.Text = "Bonus Options"
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.grdBonus
        Me.LayoutControlItem11.CustomizationFormText = "LayoutControlItem11"
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(369, 225)
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextVisible = False
        '
        'tabCommissions
        '
        Me.tabCommissions.CustomizationFormText = "Commissions"
        Me.tabCommissions.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem12})
        Me.tabCommissions.Location = New System.Drawing.Point(0, 0)
        Me.tabCommissions.Name = "tabCommissions"
        Me.tabCommissions.Size = New System.Drawing.Size(369, 225)
        Me.tabCommissions.Text = "Commissions"
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.grdCommission
        Me.LayoutControlItem12.CustomizationFormText = "LayoutControlItem12"
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(369, 225)
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextVisible = False
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.chkInactive
        Me.LayoutControlItem10.CustomizationFormText = "Inactive"
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 50)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(417, 23)
        Me.LayoutControlItem10.Text = "Inactive"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(50, 13)
        '
        'lciSaveClose
        '
        Me.lciSaveClose.Control = Me.SimpleButton2
        Me.lciSaveClose.CustomizationFormText = "lciSaveClose"
        Me.lciSaveClose.Location = New System.Drawing.Point(140, 0)
        Me.lciSaveClose.Name = "lciSaveClose"
        Me.lciSaveClose.Size = New System.Drawing.Size(149, 26)
        Me.lciSaveClose.TextSize = New System.Drawing.Size(0, 0)
        Me.lciSaveClose.TextVisible = False
        '
        'lcgLeftPanel
        '
        Me.lcgLeftPanel.CustomizationFormText = "lcgLeftPanel"
        Me.lcgLeftPanel.GroupBordersVisible = False
        Me.lcgLeftPanel.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem3, Me.LayoutControlItem4})
        Me.lcgLeftPanel.Location = New System.Drawing.Point(0, 0)
        Me.lcgLeftPanel.Name = "lcgLeftPanel"
        Me.lcgLeftPanel.Size = New System.Drawing.Size(160, 386)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.lstPlan
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 49)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(160, 337)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.btnAdd
        Me.LayoutControlItem3.CustomizationFormText = "LayoutControlItem3"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(160, 26)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.chkShowInactive
        Me.LayoutControlItem4.CustomizationFormText = "LayoutControlItem4"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(160, 23)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.btnAdd
        Me.LayoutControlItem5.CustomizationFormText = "LayoutControlItem3"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem3"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(160, 26)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'AdminMobilePlan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Name = "AdminMobilePlan"
        Me.Size = New System.Drawing.Size(602, 434)
        Me.Controls.SetChildIndex(Me.LayoutControl1, 0)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.grdCommission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvCommission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luCommissionTerm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luCommissionCallspend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdBonus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvBonus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInactive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rluPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rluCallspend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCallspend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvCallspend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowInactive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstPlan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgRightPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgAvailability, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstCallspend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabBonus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabCommissions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSaveClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgLeftPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents chkShowInactive As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lstPlan As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents lcgRightPanel As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcgDetail As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TabbedControlGroup1 As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents tabType As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcgLeftPanel As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lstContractCategory As BelnorexListEdit
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lciSave As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCancel As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lstTerm As BelnorexListEdit
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents grdCallspend As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdvCallspend As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lcgAvailability As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lstCallspend As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents grdPhone As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdvPhone As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAmount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents colPhone As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents rluPhone As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents colCallspend As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents rluCallspend As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents chkInactive As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents colInactive As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents grdBonus As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdvBonus As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents tabBonus As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents colBonusTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBonusDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lciSaveClose As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents grdCommission As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdvCommission As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colCommissionTerm As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents luCommissionTerm As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents colCommissionCallspend As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents luCommissionCallspend As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents colCommissionAmount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtAmount As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents tabCommissions As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
End Class
