<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdminSaleWorkflow
    Inherits Belnorex.AdminDetailBase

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
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdminSaleWorkflow))
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions4 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions5 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions6 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions7 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions8 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions9 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.SearchControl1 = New DevExpress.XtraEditors.SearchControl()
        Me.lstProcessSelect = New DevExpress.XtraEditors.ListBoxControl()
        Me.gcProcessItem = New DevExpress.XtraGrid.GridControl()
        Me.gvProcessItem = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.colOrderIndex = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.txtProcessTitle = New DevExpress.XtraEditors.TextEdit()
        Me.grpActionProcessAny = New DevExpress.XtraEditors.GroupControl()
        Me.lstActionsAny = New DevExpress.XtraEditors.ListBoxControl()
        Me.grpActionProcessAll = New DevExpress.XtraEditors.GroupControl()
        Me.lstActionsAll = New DevExpress.XtraEditors.ListBoxControl()
        Me.txtActionTitle = New DevExpress.XtraEditors.TextEdit()
        Me.luActionToStatus = New Belnorex.xUi.BelnorexLookupEdit()
        Me.grpWorkflowActions = New DevExpress.XtraEditors.GroupControl()
        Me.lstWorkflowActions = New DevExpress.XtraEditors.ListBoxControl()
        Me.luWorkflowStatus = New Belnorex.xUi.BelnorexLookupEdit()
        Me.luEngagementFilter = New Belnorex.xUi.BelnorexLookupEdit()
        Me.lstStatusSelect = New DevExpress.XtraEditors.ListBoxControl()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.lstCategoryFilter = New DevExpress.XtraEditors.ListBoxControl()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.txtProcessDescription = New DevExpress.XtraEditors.MemoEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgDetail = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lciSave = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCancel = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSaveClose = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lcgAction = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciActionToStatus = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciActionTitle = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgProcess = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgItems = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.splitActionProcess = New DevExpress.XtraLayout.SplitterItem()
        Me.lcgProcessSelect = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciActionProcessAll = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciActionProcessAny = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgWorkflow = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciWorkflowStatus = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciWorkflowActions = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem2 = New DevExpress.XtraLayout.SplitterItem()
        Me.splitterMain = New DevExpress.XtraLayout.SplitterItem()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciAdd = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgWorkflowStatus = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciStatusSelect = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciCategoryFilter = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciEngagementFilter = New DevExpress.XtraLayout.LayoutControlItem()
        Me.BehaviorManager1 = New DevExpress.Utils.Behaviors.BehaviorManager(Me.components)
        Me.gvProcessItemDragDrop = New DevExpress.Utils.DragDrop.DragDropEvents(Me.components)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.SearchControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstProcessSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcProcessItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvProcessItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProcessTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpActionProcessAny, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpActionProcessAny.SuspendLayout()
        CType(Me.lstActionsAny, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpActionProcessAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpActionProcessAll.SuspendLayout()
        CType(Me.lstActionsAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtActionTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luActionToStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpWorkflowActions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpWorkflowActions.SuspendLayout()
        CType(Me.lstWorkflowActions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luWorkflowStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luEngagementFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstStatusSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstCategoryFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProcessDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSaveClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgAction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciActionToStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciActionTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgProcess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitActionProcess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgProcessSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciActionProcessAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciActionProcessAny, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgWorkflow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciWorkflowStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciWorkflowActions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitterMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgWorkflowStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciStatusSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCategoryFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEngagementFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BehaviorManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.AllowDrop = True
        Me.LayoutControl1.Controls.Add(Me.SearchControl1)
        Me.LayoutControl1.Controls.Add(Me.lstProcessSelect)
        Me.LayoutControl1.Controls.Add(Me.gcProcessItem)
        Me.LayoutControl1.Controls.Add(Me.txtProcessTitle)
        Me.LayoutControl1.Controls.Add(Me.grpActionProcessAny)
        Me.LayoutControl1.Controls.Add(Me.grpActionProcessAll)
        Me.LayoutControl1.Controls.Add(Me.txtActionTitle)
        Me.LayoutControl1.Controls.Add(Me.luActionToStatus)
        Me.LayoutControl1.Controls.Add(Me.grpWorkflowActions)
        Me.LayoutControl1.Controls.Add(Me.luWorkflowStatus)
        Me.LayoutControl1.Controls.Add(Me.luEngagementFilter)
        Me.LayoutControl1.Controls.Add(Me.lstStatusSelect)
        Me.LayoutControl1.Controls.Add(Me.btnClose)
        Me.LayoutControl1.Controls.Add(Me.btnCancel)
        Me.LayoutControl1.Controls.Add(Me.btnAdd)
        Me.LayoutControl1.Controls.Add(Me.lstCategoryFilter)
        Me.LayoutControl1.Controls.Add(Me.btnSave)
        Me.LayoutControl1.Controls.Add(Me.txtProcessDescription)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(927, 1238, 650, 400)
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(1085, 798)
        Me.LayoutControl1.TabIndex = 1
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'SearchControl1
        '
        Me.SearchControl1.Client = Me.lstProcessSelect
        Me.SearchControl1.Location = New System.Drawing.Point(527, 303)
        Me.SearchControl1.Name = "SearchControl1"
        Me.SearchControl1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Repository.ClearButton(), New DevExpress.XtraEditors.Repository.SearchButton()})
        Me.SearchControl1.Properties.Client = Me.lstProcessSelect
        Me.SearchControl1.Properties.NullValuePrompt = "Enter text to search..."
        Me.SearchControl1.Size = New System.Drawing.Size(522, 20)
        Me.SearchControl1.StyleController = Me.LayoutControl1
        Me.SearchControl1.TabIndex = 44
        '
        'lstProcessSelect
        '
        Me.lstProcessSelect.Location = New System.Drawing.Point(527, 327)
        Me.lstProcessSelect.MinimumSize = New System.Drawing.Size(0, 100)
        Me.lstProcessSelect.Name = "lstProcessSelect"
        Me.lstProcessSelect.Size = New System.Drawing.Size(522, 100)
        Me.lstProcessSelect.StyleController = Me.LayoutControl1
        Me.lstProcessSelect.TabIndex = 43
        Me.lstProcessSelect.ToolTip = "Double click to select Process or click New Process top right of this box"
        '
        'gcProcessItem
        '
        Me.gcProcessItem.Location = New System.Drawing.Point(539, 575)
        Me.gcProcessItem.MainView = Me.gvProcessItem
        Me.gcProcessItem.Name = "gcProcessItem"
        Me.gcProcessItem.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEdit1})
        Me.gcProcessItem.Size = New System.Drawing.Size(498, 83)
        Me.gcProcessItem.TabIndex = 42
        Me.gcProcessItem.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvProcessItem})
        Me.BehaviorManager1.SetBehaviors(Me.gvProcessItem, New DevExpress.Utils.Behaviors.Behavior() {DevExpress.Utils.DragDrop.DragDropBehavior.Create(GetType(DevExpress.XtraGrid.Extensions.ColumnViewDragDropSource), True, True, True, True, Me.gvProcessItemDragDrop)})
        Me.gvProcessItem.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colTitle, Me.colOrderIndex})
        Me.gvProcessItem.GridControl = Me.gcProcessItem
        Me.gvProcessItem.Name = "gvProcessItem"
        Me.gvProcessItem.OptionsView.ShowGroupPanel = False
        Me.gvProcessItem.RowHeight = 35
        Me.gvProcessItem.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colOrderIndex, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'colTitle
        '
        Me.colTitle.Caption = "Item"
        Me.colTitle.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.colTitle.Name = "colTitle"
        Me.colTitle.Visible = True
        Me.colTitle.VisibleIndex = 0
        '
        'RepositoryItemMemoEdit1
        '
        Me.RepositoryItemMemoEdit1.MaxLength = 250
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        '
        'colOrderIndex
        '
        Me.colOrderIndex.Caption = "Order Index"
        Me.colOrderIndex.FieldName = "OrderIndex"
        Me.colOrderIndex.Name = "colOrderIndex"
        '
        'txtProcessTitle
        '
        Me.txtProcessTitle.Location = New System.Drawing.Point(583, 473)
        Me.txtProcessTitle.Name = "txtProcessTitle"
        Me.txtProcessTitle.Size = New System.Drawing.Size(466, 20)
        Me.txtProcessTitle.StyleController = Me.LayoutControl1
        Me.txtProcessTitle.TabIndex = 40
        '
        'grpActionProcessAny
        '
        Me.grpActionProcessAny.Controls.Add(Me.lstActionsAny)
        ButtonImageOptions1.SvgImage = CType(resources.GetObject("ButtonImageOptions1.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        ButtonImageOptions1.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.grpActionProcessAny.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Add", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.grpActionProcessAny.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.grpActionProcessAny.GroupStyle = DevExpress.Utils.GroupStyle.Card
        Me.grpActionProcessAny.Location = New System.Drawing.Point(244, 538)
        Me.grpActionProcessAny.MinimumSize = New System.Drawing.Size(0, 100)
        Me.grpActionProcessAny.Name = "grpActionProcessAny"
        Me.grpActionProcessAny.Size = New System.Drawing.Size(250, 132)
        Me.grpActionProcessAny.TabIndex = 39
        Me.grpActionProcessAny.Text = "Require Any Completed"
        '
        'lstActionsAny
        '
        Me.lstActionsAny.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstActionsAny.Location = New System.Drawing.Point(0, 28)
        Me.lstActionsAny.Name = "lstActionsAny"
        Me.lstActionsAny.Size = New System.Drawing.Size(250, 104)
        Me.lstActionsAny.TabIndex = 37
        '
        'grpActionProcessAll
        '
        Me.grpActionProcessAll.Controls.Add(Me.lstActionsAll)
        ButtonImageOptions2.SvgImage = CType(resources.GetObject("ButtonImageOptions2.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        ButtonImageOptions2.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.grpActionProcessAll.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Add", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.grpActionProcessAll.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.grpActionProcessAll.GroupStyle = DevExpress.Utils.GroupStyle.Card
        Me.grpActionProcessAll.Location = New System.Drawing.Point(244, 342)
        Me.grpActionProcessAll.MinimumSize = New System.Drawing.Size(250, 100)
        Me.grpActionProcessAll.Name = "grpActionProcessAll"
        Me.grpActionProcessAll.Size = New System.Drawing.Size(250, 192)
        Me.grpActionProcessAll.TabIndex = 38
        Me.grpActionProcessAll.Text = "Require All Completed"
        '
        'lstActionsAll
        '
        Me.lstActionsAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstActionsAll.Location = New System.Drawing.Point(0, 28)
        Me.lstActionsAll.Name = "lstActionsAll"
        Me.lstActionsAll.Size = New System.Drawing.Size(250, 164)
        Me.lstActionsAll.TabIndex = 36
        '
        'txtActionTitle
        '
        Me.txtActionTitle.Location = New System.Drawing.Point(281, 264)
        Me.txtActionTitle.Name = "txtActionTitle"
        Me.txtActionTitle.Size = New System.Drawing.Size(225, 20)
        Me.txtActionTitle.StyleController = Me.LayoutControl1
        Me.txtActionTitle.TabIndex = 35
        '
        'luActionToStatus
        '
        Me.luActionToStatus.Location = New System.Drawing.Point(281, 288)
        Me.luActionToStatus.Name = "luActionToStatus"
        Me.luActionToStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luActionToStatus.Size = New System.Drawing.Size(225, 20)
        Me.luActionToStatus.StyleController = Me.LayoutControl1
        Me.luActionToStatus.TabIndex = 34
        '
        'grpWorkflowActions
        '
        Me.grpWorkflowActions.Controls.Add(Me.lstWorkflowActions)
        ButtonImageOptions3.SvgImage = CType(resources.GetObject("ButtonImageOptions3.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        ButtonImageOptions3.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.grpWorkflowActions.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("New Action", True, ButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.grpWorkflowActions.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.grpWorkflowActions.GroupStyle = DevExpress.Utils.GroupStyle.Card
        Me.grpWorkflowActions.Location = New System.Drawing.Point(232, 104)
        Me.grpWorkflowActions.MinimumSize = New System.Drawing.Size(0, 100)
        Me.grpWorkflowActions.Name = "grpWorkflowActions"
        Me.grpWorkflowActions.Size = New System.Drawing.Size(829, 100)
        Me.grpWorkflowActions.TabIndex = 33
        Me.grpWorkflowActions.Text = "Actions"
        '
        'lstWorkflowActions
        '
        Me.lstWorkflowActions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstWorkflowActions.Location = New System.Drawing.Point(0, 28)
        Me.lstWorkflowActions.Name = "lstWorkflowActions"
        Me.lstWorkflowActions.Size = New System.Drawing.Size(829, 72)
        Me.lstWorkflowActions.TabIndex = 32
        '
        'luWorkflowStatus
        '
        Me.luWorkflowStatus.Location = New System.Drawing.Point(326, 80)
        Me.luWorkflowStatus.Name = "luWorkflowStatus"
        Me.luWorkflowStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luWorkflowStatus.Size = New System.Drawing.Size(735, 20)
        Me.luWorkflowStatus.StyleController = Me.LayoutControl1
        Me.luWorkflowStatus.TabIndex = 31
        '
        'luEngagementFilter
        '
        Me.luEngagementFilter.Location = New System.Drawing.Point(24, 94)
        Me.luEngagementFilter.Name = "luEngagementFilter"
        Me.luEngagementFilter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luEngagementFilter.Size = New System.Drawing.Size(175, 20)
        Me.luEngagementFilter.StyleController = Me.LayoutControl1
        Me.luEngagementFilter.TabIndex = 28
        '
        'lstStatusSelect
        '
        Me.lstStatusSelect.Location = New System.Drawing.Point(24, 455)
        Me.lstStatusSelect.Name = "lstStatusSelect"
        Me.lstStatusSelect.Size = New System.Drawing.Size(175, 319)
        Me.lstStatusSelect.StyleController = Me.LayoutControl1
        Me.lstStatusSelect.TabIndex = 27
        Me.lstStatusSelect.ToolTip = "Double click to edit record"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(378, 12)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(162, 22)
        Me.btnClose.StyleController = Me.LayoutControl1
        Me.btnClose.TabIndex = 22
        Me.btnClose.Text = "Save && Close"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(544, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(529, 22)
        Me.btnCancel.StyleController = Me.LayoutControl1
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        '
        'btnAdd
        '
        Me.btnAdd.ImageOptions.ImageToTextAlignment = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnAdd.ImageOptions.SvgImage = CType(resources.GetObject("btnAdd.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnAdd.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.btnAdd.Location = New System.Drawing.Point(12, 12)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(199, 22)
        Me.btnAdd.StyleController = Me.LayoutControl1
        Me.btnAdd.TabIndex = 5
        Me.btnAdd.Text = "New Workflow"
        '
        'lstCategoryFilter
        '
        Me.lstCategoryFilter.Location = New System.Drawing.Point(24, 118)
        Me.lstCategoryFilter.Name = "lstCategoryFilter"
        Me.lstCategoryFilter.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstCategoryFilter.Size = New System.Drawing.Size(175, 281)
        Me.lstCategoryFilter.StyleController = Me.LayoutControl1
        Me.lstCategoryFilter.TabIndex = 4
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(220, 12)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(154, 22)
        Me.btnSave.StyleController = Me.LayoutControl1
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "Save"
        '
        'txtProcessDescription
        '
        Me.txtProcessDescription.Location = New System.Drawing.Point(583, 497)
        Me.txtProcessDescription.MaximumSize = New System.Drawing.Size(0, 35)
        Me.txtProcessDescription.MinimumSize = New System.Drawing.Size(0, 35)
        Me.txtProcessDescription.Name = "txtProcessDescription"
        Me.txtProcessDescription.Size = New System.Drawing.Size(466, 35)
        Me.txtProcessDescription.StyleController = Me.LayoutControl1
        Me.txtProcessDescription.TabIndex = 41
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgDetail, Me.splitterMain, Me.LayoutControlGroup4})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1085, 798)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'lcgDetail
        '
        Me.lcgDetail.CustomizationFormText = "lcgDetail"
        Me.lcgDetail.GroupBordersVisible = False
        Me.lcgDetail.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem3, Me.lciSave, Me.lciCancel, Me.lciSaveClose, Me.LayoutControlGroup2, Me.lcgWorkflow, Me.SplitterItem2})
        Me.lcgDetail.Location = New System.Drawing.Point(208, 0)
        Me.lcgDetail.Name = "lcgDetail"
        Me.lcgDetail.Size = New System.Drawing.Size(857, 778)
        Me.lcgDetail.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.CustomizationFormText = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(0, 26)
        Me.EmptySpaceItem3.MaxSize = New System.Drawing.Size(0, 12)
        Me.EmptySpaceItem3.MinSize = New System.Drawing.Size(10, 12)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(857, 12)
        Me.EmptySpaceItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'lciSave
        '
        Me.lciSave.Control = Me.btnSave
        Me.lciSave.CustomizationFormText = "Save"
        Me.lciSave.Location = New System.Drawing.Point(0, 0)
        Me.lciSave.Name = "lciSave"
        Me.lciSave.Size = New System.Drawing.Size(158, 26)
        Me.lciSave.Text = "Save"
        Me.lciSave.TextSize = New System.Drawing.Size(0, 0)
        Me.lciSave.TextVisible = False
        '
        'lciCancel
        '
        Me.lciCancel.Control = Me.btnCancel
        Me.lciCancel.CustomizationFormText = "lciCancel"
        Me.lciCancel.Location = New System.Drawing.Point(324, 0)
        Me.lciCancel.Name = "lciCancel"
        Me.lciCancel.Size = New System.Drawing.Size(533, 26)
        Me.lciCancel.TextSize = New System.Drawing.Size(0, 0)
        Me.lciCancel.TextVisible = False
        '
        'lciSaveClose
        '
        Me.lciSaveClose.Control = Me.btnClose
        Me.lciSaveClose.CustomizationFormText = "LayoutControlItem5"
        Me.lciSaveClose.Location = New System.Drawing.Point(158, 0)
        Me.lciSaveClose.Name = "lciSaveClose"
        Me.lciSaveClose.Size = New System.Drawing.Size(166, 26)
        Me.lciSaveClose.TextSize = New System.Drawing.Size(0, 0)
        Me.lciSaveClose.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.CustomizationFormText = "LayoutControlGroup2"
        Me.LayoutControlGroup2.GroupBordersVisible = False
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem1, Me.lcgAction})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 213)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(857, 565)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 473)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(857, 92)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'lcgAction
        '
        ButtonImageOptions4.SvgImage = CType(resources.GetObject("ButtonImageOptions4.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        ButtonImageOptions4.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.lcgAction.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Delete Action", True, ButtonImageOptions4, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgAction.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgAction.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciActionToStatus, Me.lciActionTitle, Me.lcgProcess, Me.splitActionProcess, Me.lcgProcessSelect, Me.LayoutControlGroup3})
        Me.lcgAction.Location = New System.Drawing.Point(0, 0)
        Me.lcgAction.Name = "lcgAction"
        Me.lcgAction.Size = New System.Drawing.Size(857, 473)
        Me.lcgAction.Text = "Selected Action"
        '
        'lciActionToStatus
        '
        Me.lciActionToStatus.Control = Me.luActionToStatus
        Me.lciActionToStatus.Location = New System.Drawing.Point(0, 24)
        Me.lciActionToStatus.Name = "lciActionToStatus"
        Me.lciActionToStatus.Size = New System.Drawing.Size(278, 24)
        Me.lciActionToStatus.Text = "To Status"
        Me.lciActionToStatus.TextSize = New System.Drawing.Size(46, 13)
        '
        'lciActionTitle
        '
        Me.lciActionTitle.Control = Me.txtActionTitle
        Me.lciActionTitle.Location = New System.Drawing.Point(0, 0)
        Me.lciActionTitle.Name = "lciActionTitle"
        Me.lciActionTitle.Size = New System.Drawing.Size(278, 24)
        Me.lciActionTitle.Text = "Title"
        Me.lciActionTitle.TextSize = New System.Drawing.Size(46, 13)
        '
        'lcgProcess
        '
        Me.lcgProcess.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem11, Me.LayoutControlItem10, Me.lcgItems})
        Me.lcgProcess.Location = New System.Drawing.Point(283, 179)
        Me.lcgProcess.Name = "lcgProcess"
        Me.lcgProcess.Size = New System.Drawing.Size(550, 243)
        Me.lcgProcess.Text = "Selected Process"
        Me.lcgProcess.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.txtProcessDescription
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(526, 39)
        Me.LayoutControlItem11.Text = "Description"
        Me.LayoutControlItem11.TextLocation = DevExpress.Utils.Locations.Left
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(53, 13)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.txtProcessTitle
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(526, 24)
        Me.LayoutControlItem10.Text = "Title"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(53, 13)
        '
        'lcgItems
        '
        ButtonImageOptions5.SvgImage = CType(resources.GetObject("ButtonImageOptions5.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        ButtonImageOptions5.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.lcgItems.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("New Item", True, ButtonImageOptions5, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgItems.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgItems.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem14})
        Me.lcgItems.Location = New System.Drawing.Point(0, 63)
        Me.lcgItems.Name = "lcgItems"
        Me.lcgItems.Size = New System.Drawing.Size(526, 138)
        Me.lcgItems.Text = "Items"
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.gcProcessItem
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(502, 87)
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem14.TextVisible = False
        '
        'splitActionProcess
        '
        Me.splitActionProcess.AllowHotTrack = True
        Me.splitActionProcess.Location = New System.Drawing.Point(278, 0)
        Me.splitActionProcess.Name = "splitActionProcess"
        Me.splitActionProcess.Size = New System.Drawing.Size(5, 422)
        Me.splitActionProcess.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'lcgProcessSelect
        '
        ButtonImageOptions6.SvgImage = CType(resources.GetObject("ButtonImageOptions6.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        ButtonImageOptions6.SvgImageSize = New System.Drawing.Size(16, 16)
        ButtonImageOptions7.SvgImage = CType(resources.GetObject("ButtonImageOptions7.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        ButtonImageOptions7.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.lcgProcessSelect.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("New Process", True, ButtonImageOptions6, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, "new", -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Cancel", True, ButtonImageOptions7, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, "cancel", -1)})
        Me.lcgProcessSelect.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgProcessSelect.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem15, Me.LayoutControlItem1})
        Me.lcgProcessSelect.Location = New System.Drawing.Point(283, 0)
        Me.lcgProcessSelect.Name = "lcgProcessSelect"
        Me.lcgProcessSelect.Size = New System.Drawing.Size(550, 179)
        Me.lcgProcessSelect.Text = "Select existing Process to link"
        Me.lcgProcessSelect.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.lstProcessSelect
        Me.LayoutControlItem15.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(526, 104)
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem15.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.SearchControl1
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(526, 24)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciActionProcessAll, Me.lciActionProcessAny})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(278, 374)
        Me.LayoutControlGroup3.Text = "Processes"
        '
        'lciActionProcessAll
        '
        Me.lciActionProcessAll.Control = Me.grpActionProcessAll
        Me.lciActionProcessAll.Location = New System.Drawing.Point(0, 0)
        Me.lciActionProcessAll.Name = "lciActionProcessAll"
        Me.lciActionProcessAll.Size = New System.Drawing.Size(254, 196)
        Me.lciActionProcessAll.TextSize = New System.Drawing.Size(0, 0)
        Me.lciActionProcessAll.TextVisible = False
        '
        'lciActionProcessAny
        '
        Me.lciActionProcessAny.Control = Me.grpActionProcessAny
        Me.lciActionProcessAny.Location = New System.Drawing.Point(0, 196)
        Me.lciActionProcessAny.Name = "lciActionProcessAny"
        Me.lciActionProcessAny.Size = New System.Drawing.Size(254, 136)
        Me.lciActionProcessAny.TextSize = New System.Drawing.Size(0, 0)
        Me.lciActionProcessAny.TextVisible = False
        '
        'lcgWorkflow
        '
        Me.lcgWorkflow.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciWorkflowStatus, Me.lciWorkflowActions})
        Me.lcgWorkflow.Location = New System.Drawing.Point(0, 38)
        Me.lcgWorkflow.Name = "lcgWorkflow"
        Me.lcgWorkflow.Size = New System.Drawing.Size(857, 170)
        Me.lcgWorkflow.Text = "Workflow"
        '
        'lciWorkflowStatus
        '
        Me.lciWorkflowStatus.Control = Me.luWorkflowStatus
        Me.lciWorkflowStatus.Location = New System.Drawing.Point(0, 0)
        Me.lciWorkflowStatus.Name = "lciWorkflowStatus"
        Me.lciWorkflowStatus.Size = New System.Drawing.Size(833, 24)
        Me.lciWorkflowStatus.Text = "Status:"
        Me.lciWorkflowStatus.TextSize = New System.Drawing.Size(91, 13)
        '
        'lciWorkflowActions
        '
        Me.lciWorkflowActions.Control = Me.grpWorkflowActions
        Me.lciWorkflowActions.Location = New System.Drawing.Point(0, 24)
        Me.lciWorkflowActions.Name = "lciWorkflowActions"
        Me.lciWorkflowActions.Size = New System.Drawing.Size(833, 104)
        Me.lciWorkflowActions.TextSize = New System.Drawing.Size(0, 0)
        Me.lciWorkflowActions.TextVisible = False
        '
        'SplitterItem2
        '
        Me.SplitterItem2.AllowHotTrack = True
        Me.SplitterItem2.Location = New System.Drawing.Point(0, 208)
        Me.SplitterItem2.Name = "SplitterItem2"
        Me.SplitterItem2.Size = New System.Drawing.Size(857, 5)
        '
        'splitterMain
        '
        Me.splitterMain.AllowHotTrack = True
        Me.splitterMain.CustomizationFormText = "SplitterItem1"
        Me.splitterMain.Location = New System.Drawing.Point(203, 0)
        Me.splitterMain.Name = "splitterMain"
        Me.splitterMain.Size = New System.Drawing.Size(5, 778)
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.CustomizationFormText = "lcgSelector"
        Me.LayoutControlGroup4.GroupBordersVisible = False
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciAdd, Me.lcgWorkflowStatus, Me.LayoutControlGroup5})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(203, 778)
        '
        'lciAdd
        '
        Me.lciAdd.Control = Me.btnAdd
        Me.lciAdd.CustomizationFormText = "LayoutControlItem2"
        Me.lciAdd.Location = New System.Drawing.Point(0, 0)
        Me.lciAdd.Name = "lciAdd"
        Me.lciAdd.Size = New System.Drawing.Size(203, 26)
        Me.lciAdd.TextSize = New System.Drawing.Size(0, 0)
        Me.lciAdd.TextVisible = False
        Me.lciAdd.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'lcgWorkflowStatus
        '
        ButtonImageOptions8.SvgImage = Global.Belnorex.Resources.Images.AddSvg
        ButtonImageOptions8.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.lcgWorkflowStatus.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("New Workflow", True, ButtonImageOptions8, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgWorkflowStatus.GroupStyle = DevExpress.Utils.GroupStyle.Card
        Me.lcgWorkflowStatus.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgWorkflowStatus.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciStatusSelect})
        Me.lcgWorkflowStatus.Location = New System.Drawing.Point(0, 403)
        Me.lcgWorkflowStatus.Name = "lcgWorkflowStatus"
        Me.lcgWorkflowStatus.Size = New System.Drawing.Size(203, 375)
        Me.lcgWorkflowStatus.Text = "Status Workflows"
        '
        'lciStatusSelect
        '
        Me.lciStatusSelect.Control = Me.lstStatusSelect
        Me.lciStatusSelect.Location = New System.Drawing.Point(0, 0)
        Me.lciStatusSelect.Name = "lciStatusSelect"
        Me.lciStatusSelect.Size = New System.Drawing.Size(179, 323)
        Me.lciStatusSelect.Text = "Status"
        Me.lciStatusSelect.TextLocation = DevExpress.Utils.Locations.Bottom
        Me.lciStatusSelect.TextSize = New System.Drawing.Size(0, 0)
        Me.lciStatusSelect.TextVisible = False
        '
        'LayoutControlGroup5
        '
        ButtonImageOptions9.SvgImage = Global.Belnorex.Resources.Images.RefreshSvg
        ButtonImageOptions9.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.LayoutControlGroup5.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Refresh", True, ButtonImageOptions9, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.LayoutControlGroup5.GroupStyle = DevExpress.Utils.GroupStyle.Card
        Me.LayoutControlGroup5.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciCategoryFilter, Me.lciEngagementFilter})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(203, 377)
        Me.LayoutControlGroup5.Text = "Sale Category"
        '
        'lciCategoryFilter
        '
        Me.lciCategoryFilter.Control = Me.lstCategoryFilter
        Me.lciCategoryFilter.CustomizationFormText = "LayoutControlItem1"
        Me.lciCategoryFilter.Location = New System.Drawing.Point(0, 40)
        Me.lciCategoryFilter.Name = "lciCategoryFilter"
        Me.lciCategoryFilter.Size = New System.Drawing.Size(179, 285)
        Me.lciCategoryFilter.Text = "Category:"
        Me.lciCategoryFilter.TextLocation = DevExpress.Utils.Locations.Top
        Me.lciCategoryFilter.TextSize = New System.Drawing.Size(0, 0)
        Me.lciCategoryFilter.TextVisible = False
        '
        'lciEngagementFilter
        '
        Me.lciEngagementFilter.Control = Me.luEngagementFilter
        Me.lciEngagementFilter.Location = New System.Drawing.Point(0, 0)
        Me.lciEngagementFilter.Name = "lciEngagementFilter"
        Me.lciEngagementFilter.Size = New System.Drawing.Size(179, 40)
        Me.lciEngagementFilter.Text = "Engagement Type:"
        Me.lciEngagementFilter.TextLocation = DevExpress.Utils.Locations.Top
        Me.lciEngagementFilter.TextSize = New System.Drawing.Size(91, 13)
        '
        'AdminSaleWorkflow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Name = "AdminSaleWorkflow"
        Me.Size = New System.Drawing.Size(1085, 826)
        Me.Controls.SetChildIndex(Me.LayoutControl1, 0)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.SearchControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstProcessSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcProcessItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvProcessItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProcessTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpActionProcessAny, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpActionProcessAny.ResumeLayout(False)
        CType(Me.lstActionsAny, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpActionProcessAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpActionProcessAll.ResumeLayout(False)
        CType(Me.lstActionsAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtActionTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luActionToStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpWorkflowActions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpWorkflowActions.ResumeLayout(False)
        CType(Me.lstWorkflowActions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luWorkflowStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luEngagementFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstStatusSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstCategoryFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProcessDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSaveClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgAction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciActionToStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciActionTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgProcess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.splitActionProcess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgProcessSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciActionProcessAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciActionProcessAny, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgWorkflow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciWorkflowStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciWorkflowActions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.splitterMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgWorkflowStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciStatusSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCategoryFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciEngagementFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BehaviorManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lstCategoryFilter As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciCategoryFilter As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciAdd As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents splitterMain As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents lcgDetail As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents lciSave As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCancel As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lciSaveClose As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents luEngagementFilter As xUi.BelnorexLookupEdit
    Friend WithEvents lstStatusSelect As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lciStatusSelect As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciEngagementFilter As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents luWorkflowStatus As xUi.BelnorexLookupEdit
    Friend WithEvents lciWorkflowStatus As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lstWorkflowActions As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents grpWorkflowActions As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SplitterItem2 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents lciWorkflowActions As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtProcessTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents grpActionProcessAny As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lstActionsAny As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents grpActionProcessAll As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lstActionsAll As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents txtActionTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents luActionToStatus As xUi.BelnorexLookupEdit
    Friend WithEvents txtProcessDescription As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents lcgAction As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciActionToStatus As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciActionTitle As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciActionProcessAll As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciActionProcessAny As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgProcess As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents splitActionProcess As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents lcgWorkflow As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents gcProcessItem As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvProcessItem As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents BehaviorManager1 As DevExpress.Utils.Behaviors.BehaviorManager
    Friend WithEvents gvProcessItemDragDrop As DevExpress.Utils.DragDrop.DragDropEvents
    Friend WithEvents colTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents lcgItems As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents colOrderIndex As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents lstProcessSelect As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lcgProcessSelect As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem15 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents SearchControl1 As DevExpress.XtraEditors.SearchControl
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgWorkflowStatus As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup5 As DevExpress.XtraLayout.LayoutControlGroup
End Class
