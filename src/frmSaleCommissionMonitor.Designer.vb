<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSaleCommissionMonitor
    Inherits Global.Belnorex.xUi.BaseMonitor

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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSaleCommissionMonitor))
        Dim GroupBoxButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim GroupBoxButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim GroupBoxButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim GroupBoxButtonImageOptions4 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.rluPaymentType = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.gcCommission = New DevExpress.XtraGrid.GridControl()
        Me.gvCommission = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.DockManager1 = New DevExpress.XtraBars.Docking.DockManager(Me.components)
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.pnlFilter = New DevExpress.XtraBars.Docking.DockPanel()
        Me.DockPanel1_Container = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.pnlahFilter = New BelnorexDockPanelAutoHide(Me.components)
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.chkServiceSubmitted = New DevExpress.XtraEditors.CheckEdit()
        Me.chkServiceReady = New DevExpress.XtraEditors.CheckEdit()
        Me.chkServiceCompleted = New DevExpress.XtraEditors.CheckEdit()
        Me.chkReversed = New DevExpress.XtraEditors.CheckEdit()
        Me.chkProcessed = New DevExpress.XtraEditors.CheckEdit()
        Me.filterDate = New BelnorexFilterDate()
        Me.filterSaleCategory = New BelnorexFilterList()
        Me.chkSold = New DevExpress.XtraEditors.ToggleSwitch()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgDate = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgSale = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.SplitterItem2 = New DevExpress.XtraLayout.SplitterItem()
        Me.SplitterItem3 = New DevExpress.XtraLayout.SplitterItem()
        Me.lcgCommission = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgService = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.filterSaleStatus = New BelnorexFilterList()
        Me.filterCommissionType = New BelnorexFilterList()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.chkIsHeld = New DevExpress.XtraEditors.CheckEdit()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.rluPaymentType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcCommission, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvCommission, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFilter.SuspendLayout()
        Me.DockPanel1_Container.SuspendLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.chkServiceSubmitted.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkServiceReady.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkServiceCompleted.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkReversed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProcessed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSold.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgSale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgCommission, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgService, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsHeld.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rluPaymentType
        '
        Me.rluPaymentType.AutoHeight = False
        Me.rluPaymentType.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rluPaymentType.Name = "rluPaymentType"
        Me.rluPaymentType.NullText = ""
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemDateEdit1.Mask.EditMask = "dd/MM/yy"
        Me.RepositoryItemDateEdit1.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTimeAdvancingCaret
        Me.RepositoryItemDateEdit1.Mask.UseMaskAsDisplayFormat = True
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        '
        'gcCommission
        '
        Me.gcCommission.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcCommission.Location = New System.Drawing.Point(330, 31)
        Me.gcCommission.MainView = Me.gvCommission
        Me.gcCommission.MenuManager = Me.BarManagerBase
        Me.gcCommission.Name = "gcCommission"
        Me.gcCommission.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemDateEdit1, Me.rluPaymentType})
        Me.gcCommission.Size = New System.Drawing.Size(849, 710)
        Me.gcCommission.TabIndex = 0
        Me.gcCommission.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvCommission})
        '
        'gvCommission
        '
        Me.gvCommission.GridControl = Me.gcCommission
        Me.gvCommission.Name = "gvCommission"
        Me.gvCommission.OptionsBehavior.AllowPixelScrolling = DevExpress.Utils.DefaultBoolean.[True]
        Me.gvCommission.OptionsDetail.EnableMasterViewMode = False
        Me.gvCommission.OptionsLayout.Columns.StoreAllOptions = True
        Me.gvCommission.OptionsLayout.LayoutVersion = "5"
        Me.gvCommission.OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.[True]
        Me.gvCommission.OptionsMenu.ShowConditionalFormattingItem = True
        Me.gvCommission.OptionsMenu.ShowFooterItem = True
        Me.gvCommission.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.gvCommission.OptionsView.ColumnAutoWidth = False
        Me.gvCommission.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
        Me.gvCommission.OptionsView.ShowAutoFilterRow = True
        Me.gvCommission.OptionsView.ShowGroupPanel = False
        '
        'DockManager1
        '
        Me.DockManager1.AutoHideSpeed = 300
        Me.DockManager1.DockingOptions.HideImmediatelyOnAutoHide = True
        Me.DockManager1.DockingOptions.ShowCaptionImage = True
        Me.DockManager1.Form = Me
        Me.DockManager1.Images = Me.ImageCollection1
        Me.DockManager1.RootPanels.AddRange(New DevExpress.XtraBars.Docking.DockPanel() {Me.pnlFilter})
        Me.DockManager1.TopZIndexControls.AddRange(New String() {"DevExpress.XtraBars.BarDockControl", "DevExpress.XtraBars.StandaloneBarDockControl", "System.Windows.Forms.StatusBar", "DevExpress.XtraBars.Ribbon.RibbonStatusBar", "DevExpress.XtraBars.Ribbon.RibbonControl"})
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ImageCollection1.Images.SetKeyName(0, "funnel.png")
        '
        'pnlFilter
        '
        Me.pnlFilter.Controls.Add(Me.DockPanel1_Container)
        Me.pnlFilter.Dock = DevExpress.XtraBars.Docking.DockingStyle.Left
        Me.pnlFilter.FloatSize = New System.Drawing.Size(332, 505)
        Me.pnlFilter.ID = New System.Guid("2074e486-6bf6-4f62-b70d-dfc17d0c80af")
        Me.pnlFilter.ImageOptions.ImageIndex = 0
        Me.pnlFilter.Location = New System.Drawing.Point(0, 31)
        Me.pnlFilter.Name = "pnlFilter"
        Me.pnlFilter.OriginalSize = New System.Drawing.Size(330, 200)
        Me.pnlFilter.SavedSizeFactor = 0R
        Me.pnlFilter.Size = New System.Drawing.Size(330, 710)
        Me.pnlFilter.Text = "Filters"
        '
        'DockPanel1_Container
        '
        Me.DockPanel1_Container.AutoScroll = True
        Me.DockPanel1_Container.Controls.Add(Me.LayoutControl1)
        Me.DockPanel1_Container.Location = New System.Drawing.Point(4, 24)
        Me.DockPanel1_Container.Name = "DockPanel1_Container"
        Me.DockPanel1_Container.Size = New System.Drawing.Size(321, 682)
        Me.DockPanel1_Container.TabIndex = 0
        '
        'pnlahFilter
        '
        Me.pnlahFilter.DockPanel = Me.pnlFilter
        Me.pnlahFilter.DockWhenClosed = DevExpress.XtraBars.Docking.DockingStyle.Left
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.chkIsHeld)
        Me.LayoutControl1.Controls.Add(Me.filterCommissionType)
        Me.LayoutControl1.Controls.Add(Me.chkServiceSubmitted)
        Me.LayoutControl1.Controls.Add(Me.chkServiceReady)
        Me.LayoutControl1.Controls.Add(Me.chkServiceCompleted)
        Me.LayoutControl1.Controls.Add(Me.chkReversed)
        Me.LayoutControl1.Controls.Add(Me.chkProcessed)
        Me.LayoutControl1.Controls.Add(Me.filterDate)
        Me.LayoutControl1.Controls.Add(Me.filterSaleCategory)
        Me.LayoutControl1.Controls.Add(Me.filterSaleStatus)
        Me.LayoutControl1.Controls.Add(Me.chkSold)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(321, 682)
        Me.LayoutControl1.TabIndex = 13
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'chkServiceSubmitted
        '
        Me.chkServiceSubmitted.EditValue = Nothing
        Me.chkServiceSubmitted.Location = New System.Drawing.Point(113, 380)
        Me.chkServiceSubmitted.MenuManager = Me.BarManagerBase
        Me.chkServiceSubmitted.Name = "chkServiceSubmitted"
        Me.chkServiceSubmitted.Properties.AllowGrayed = True
        Me.chkServiceSubmitted.Properties.Caption = ""
        Me.chkServiceSubmitted.Size = New System.Drawing.Size(29, 19)
        Me.chkServiceSubmitted.StyleController = Me.LayoutControl1
        Me.chkServiceSubmitted.TabIndex = 15
        '
        'chkServiceReady
        '
        Me.chkServiceReady.EditValue = Nothing
        Me.chkServiceReady.Location = New System.Drawing.Point(235, 380)
        Me.chkServiceReady.MenuManager = Me.BarManagerBase
        Me.chkServiceReady.Name = "chkServiceReady"
        Me.chkServiceReady.Properties.AllowGrayed = True
        Me.chkServiceReady.Properties.Caption = ""
        Me.chkServiceReady.Size = New System.Drawing.Size(29, 19)
        Me.chkServiceReady.StyleController = Me.LayoutControl1
        Me.chkServiceReady.TabIndex = 14
        '
        'chkServiceCompleted
        '
        Me.chkServiceCompleted.EditValue = Nothing
        Me.chkServiceCompleted.Location = New System.Drawing.Point(113, 403)
        Me.chkServiceCompleted.MenuManager = Me.BarManagerBase
        Me.chkServiceCompleted.Name = "chkServiceCompleted"
        Me.chkServiceCompleted.Properties.AllowGrayed = True
        Me.chkServiceCompleted.Properties.Caption = ""
        Me.chkServiceCompleted.Size = New System.Drawing.Size(29, 19)
        Me.chkServiceCompleted.StyleController = Me.LayoutControl1
        Me.chkServiceCompleted.TabIndex = 13
        '
        'chkReversed
        '
        Me.chkReversed.AutoSizeInLayoutControl = True
        Me.chkReversed.EditValue = Nothing
        Me.chkReversed.Location = New System.Drawing.Point(235, 165)
        Me.chkReversed.MenuManager = Me.BarManagerBase
        Me.chkReversed.Name = "chkReversed"
        Me.chkReversed.Properties.AllowGrayed = True
        Me.chkReversed.Properties.Caption = ""
        Me.chkReversed.Size = New System.Drawing.Size(19, 19)
        Me.chkReversed.StyleController = Me.LayoutControl1
        Me.chkReversed.TabIndex = 9
        '
        'chkProcessed
        '
        Me.chkProcessed.EditValue = Nothing
        Me.chkProcessed.Location = New System.Drawing.Point(113, 165)
        Me.chkProcessed.MenuManager = Me.BarManagerBase
        Me.chkProcessed.Name = "chkProcessed"
        Me.chkProcessed.Properties.AllowGrayed = True
        Me.chkProcessed.Properties.Caption = ""
        Me.chkProcessed.Size = New System.Drawing.Size(29, 19)
        Me.chkProcessed.StyleController = Me.LayoutControl1
        Me.chkProcessed.TabIndex = 8
        '
        'filterDate
        '
        Me.filterDate.DateFilter = BelnorexFilterDate.FilterDateTypeEnum.Month
        Me.filterDate.DateValue = ""
        Me.filterDate.IsReadOnly = False
        Me.filterDate.Location = New System.Drawing.Point(24, 39)
        Me.filterDate.Name = "filterDate"
        Me.filterDate.Size = New System.Drawing.Size(256, 73)
        Me.filterDate.TabIndex = 4
        '
        'filterSaleCategory
        '
        Me.filterSaleCategory.IsReadOnly = False
        Me.filterSaleCategory.Location = New System.Drawing.Point(24, 628)
        Me.filterSaleCategory.MinimumSize = New System.Drawing.Size(0, 100)
        Me.filterSaleCategory.Name = "filterSaleCategory"
        Me.filterSaleCategory.Size = New System.Drawing.Size(256, 100)
        Me.filterSaleCategory.TabIndex = 7
        '
        'chkSold
        '
        Me.chkSold.EditValue = True
        Me.chkSold.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.chkSold.Location = New System.Drawing.Point(113, 475)
        Me.chkSold.MenuManager = Me.BarManagerBase
        Me.chkSold.Name = "chkSold"
        Me.chkSold.Properties.OffText = "All"
        Me.chkSold.Properties.OnText = "Sold Only"
        Me.chkSold.Size = New System.Drawing.Size(167, 24)
        Me.chkSold.StyleController = Me.LayoutControl1
        Me.chkSold.TabIndex = 5
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgDate, Me.lcgSale, Me.SplitterItem3, Me.lcgCommission, Me.lcgService})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(304, 772)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'lcgDate
        '
        Me.lcgDate.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Filter On", True, GroupBoxButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton, "", 1, True, Nothing, True, True, True, Nothing, -1)})
        Me.lcgDate.ExpandButtonVisible = True
        Me.lcgDate.GroupStyle = DevExpress.Utils.GroupStyle.Title
        Me.lcgDate.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgDate.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1})
        Me.lcgDate.Location = New System.Drawing.Point(0, 0)
        Me.lcgDate.Name = "lcgDate"
        Me.lcgDate.Size = New System.Drawing.Size(284, 126)
        Me.lcgDate.Text = "Date"
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.filterDate
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(260, 77)
        Me.LayoutControlItem1.Text = "Date"
        Me.LayoutControlItem1.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'lcgSale
        '
        Me.lcgSale.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Filter On", True, GroupBoxButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton, "", 1, True, Nothing, True, True, True, Nothing, -1)})
        Me.lcgSale.ExpandButtonVisible = True
        Me.lcgSale.GroupStyle = DevExpress.Utils.GroupStyle.Title
        Me.lcgSale.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgSale.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4, Me.LayoutControlItem3, Me.LayoutControlItem2, Me.SplitterItem1, Me.SplitterItem2})
        Me.lcgSale.Location = New System.Drawing.Point(0, 436)
        Me.lcgSale.Name = "lcgSale"
        Me.lcgSale.Size = New System.Drawing.Size(284, 311)
        Me.lcgSale.Text = "Sale"
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.filterSaleCategory
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 137)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(260, 120)
        Me.LayoutControlItem4.Text = "Sale Category"
        Me.LayoutControlItem4.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(86, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.chkSold
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(260, 28)
        Me.LayoutControlItem2.Text = "Sale State"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(86, 13)
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.Location = New System.Drawing.Point(0, 132)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(260, 5)
        '
        'SplitterItem2
        '
        Me.SplitterItem2.AllowHotTrack = True
        Me.SplitterItem2.Location = New System.Drawing.Point(0, 257)
        Me.SplitterItem2.Name = "SplitterItem2"
        Me.SplitterItem2.Size = New System.Drawing.Size(260, 5)
        '
        'SplitterItem3
        '
        Me.SplitterItem3.AllowHotTrack = True
        Me.SplitterItem3.Location = New System.Drawing.Point(0, 747)
        Me.SplitterItem3.Name = "SplitterItem3"
        Me.SplitterItem3.Size = New System.Drawing.Size(284, 5)
        '
        'lcgCommission
        '
        Me.lcgCommission.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Filter On", True, GroupBoxButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton, "", 1, True, Nothing, True, True, True, Nothing, -1)})
        Me.lcgCommission.ExpandButtonVisible = True
        Me.lcgCommission.GroupStyle = DevExpress.Utils.GroupStyle.Title
        Me.lcgCommission.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgCommission.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem5, Me.LayoutControlItem6, Me.LayoutControlItem8, Me.LayoutControlItem7})
        Me.lcgCommission.LayoutMode = DevExpress.XtraLayout.Utils.LayoutMode.Flow
        Me.lcgCommission.Location = New System.Drawing.Point(0, 126)
        Me.lcgCommission.Name = "lcgCommission"
        Me.lcgCommission.Size = New System.Drawing.Size(284, 215)
        Me.lcgCommission.Text = "Sale Commission:"
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.chkProcessed
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(122, 23)
        Me.LayoutControlItem5.Text = "Is Paid:"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(86, 13)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.chkReversed
        Me.LayoutControlItem6.Location = New System.Drawing.Point(122, 0)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(112, 23)
        Me.LayoutControlItem6.Text = "Is Reversed:"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(86, 13)
        '
        'lcgService
        '
        Me.lcgService.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Filter On", True, GroupBoxButtonImageOptions4, DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton, "", 1, True, Nothing, True, True, True, Nothing, -1)})
        Me.lcgService.ExpandButtonVisible = True
        Me.lcgService.GroupStyle = DevExpress.Utils.GroupStyle.Title
        Me.lcgService.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgService.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem12, Me.LayoutControlItem11, Me.LayoutControlItem10})
        Me.lcgService.LayoutMode = DevExpress.XtraLayout.Utils.LayoutMode.Flow
        Me.lcgService.Location = New System.Drawing.Point(0, 341)
        Me.lcgService.Name = "lcgService"
        Me.lcgService.Size = New System.Drawing.Size(284, 95)
        Me.lcgService.Text = "Vendor Service"
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.chkServiceSubmitted
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(122, 23)
        Me.LayoutControlItem12.Text = "Is Submitted:"
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(86, 13)
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.chkServiceReady
        Me.LayoutControlItem11.Location = New System.Drawing.Point(122, 0)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.OptionsToolTip.ToolTip = "Is Ready for Processing"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(122, 23)
        Me.LayoutControlItem11.Text = "Is Ready:"
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(86, 13)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.chkServiceCompleted
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 23)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(122, 23)
        Me.LayoutControlItem10.Text = "Is Completed:"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(86, 13)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.filterSaleStatus
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 28)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(260, 104)
        Me.LayoutControlItem3.Text = "Sale Status"
        Me.LayoutControlItem3.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'filterSaleStatus
        '
        Me.filterSaleStatus.IsReadOnly = False
        Me.filterSaleStatus.Location = New System.Drawing.Point(24, 503)
        Me.filterSaleStatus.MinimumSize = New System.Drawing.Size(0, 100)
        Me.filterSaleStatus.Name = "filterSaleStatus"
        Me.filterSaleStatus.Size = New System.Drawing.Size(256, 100)
        Me.filterSaleStatus.TabIndex = 6
        '
        'filterCommissionType
        '
        Me.filterCommissionType.IsReadOnly = False
        Me.filterCommissionType.Location = New System.Drawing.Point(24, 227)
        Me.filterCommissionType.MinimumSize = New System.Drawing.Size(0, 100)
        Me.filterCommissionType.Name = "filterCommissionType"
        Me.filterCommissionType.Size = New System.Drawing.Size(184, 100)
        Me.filterCommissionType.TabIndex = 16
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.AppearanceItemCaption.Options.UseTextOptions = True
        Me.LayoutControlItem7.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LayoutControlItem7.Control = Me.filterCommissionType
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 46)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(188, 120)
        Me.LayoutControlItem7.Text = "Commission Type:"
        Me.LayoutControlItem7.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(86, 13)
        '
        'chkIsHeld
        '
        Me.chkIsHeld.AutoSizeInLayoutControl = True
        Me.chkIsHeld.EditValue = Nothing
        Me.chkIsHeld.Location = New System.Drawing.Point(113, 188)
        Me.chkIsHeld.MenuManager = Me.BarManagerBase
        Me.chkIsHeld.Name = "chkIsHeld"
        Me.chkIsHeld.Properties.AllowGrayed = True
        Me.chkIsHeld.Properties.Caption = ""
        Me.chkIsHeld.Size = New System.Drawing.Size(19, 19)
        Me.chkIsHeld.StyleController = Me.LayoutControl1
        Me.chkIsHeld.TabIndex = 17
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.chkIsHeld
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 23)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(112, 23)
        Me.LayoutControlItem8.Text = "Is Held:"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(86, 13)
        '
        'frmSaleCommissionMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1179, 767)
        Me.Controls.Add(Me.gcCommission)
        Me.Controls.Add(Me.pnlFilter)
        Me.GridControl = Me.gcCommission
        Me.HeaderTitle = "Agreement Monitor"
        Me.Text = "Sale Commissions"
        Me.Controls.SetChildIndex(Me.pnlFilter, 0)
        Me.Controls.SetChildIndex(Me.gcCommission, 0)
        CType(Me.rluPaymentType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcCommission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvCommission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFilter.ResumeLayout(False)
        Me.DockPanel1_Container.ResumeLayout(False)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.chkServiceSubmitted.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkServiceReady.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkServiceCompleted.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReversed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProcessed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSold.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgSale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgCommission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgService, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsHeld.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gcCommission As DevExpress.XtraGrid.GridControl
    Friend WithEvents DockManager1 As DevExpress.XtraBars.Docking.DockManager
    Friend WithEvents pnlFilter As DevExpress.XtraBars.Docking.DockPanel
    Friend WithEvents DockPanel1_Container As DevExpress.XtraBars.Docking.ControlContainer
    Friend WithEvents pnlahFilter As BelnorexDockPanelAutoHide
    Friend WithEvents rluPaymentType As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents gvCommission As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents chkServiceSubmitted As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkServiceReady As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkServiceCompleted As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkReversed As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkProcessed As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents filterDate As BelnorexFilterDate
    Friend WithEvents filterSaleCategory As BelnorexFilterList
    Friend WithEvents chkSold As DevExpress.XtraEditors.ToggleSwitch
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcgDate As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgSale As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents SplitterItem2 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents SplitterItem3 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents lcgCommission As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgService As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents filterSaleStatus As BelnorexFilterList
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents filterCommissionType As BelnorexFilterList
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents chkIsHeld As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
End Class
