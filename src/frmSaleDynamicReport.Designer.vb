<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSaleDynamicReport
    Inherits Belnorex.xUi.BaseForm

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
        Me.components = New System.ComponentModel.Container()
        Dim XyDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim PointSeriesLabel1 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel()
        Dim LineSeriesView1 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSaleDynamicReport))
        Me.PivotGridControl1 = New DevExpress.XtraPivotGrid.PivotGridControl()
        Me.colSaleCount = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.colSalePerson = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.colProduct = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.colProductGroup = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.colSaleDateYear = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.colSaleType = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.colSaleStatus = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.colDealer = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.colSaleDateMonth = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.colSaleDateQuarter = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.colDealerGeozone = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.colTotalDealerSalesCommission = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.colTotalVendorServiceCommission = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.colDealerCategory = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.colTotalRetainedEarnings = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.comboChartType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ChartControl1 = New DevExpress.XtraCharts.ChartControl()
        Me.SplitterControl1 = New DevExpress.XtraEditors.SplitterControl()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.panChartOptions = New DevExpress.XtraEditors.PanelControl()
        Me.chkShowPointLabels = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSelection = New DevExpress.XtraEditors.CheckEdit()
        Me.chkRowGrand = New DevExpress.XtraEditors.CheckEdit()
        Me.chkRow = New DevExpress.XtraEditors.CheckEdit()
        Me.chkColGrand = New DevExpress.XtraEditors.CheckEdit()
        Me.chkCol = New DevExpress.XtraEditors.CheckEdit()
        Me.chkVertical = New DevExpress.XtraEditors.CheckEdit()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem2 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDisplayChart = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDisplayChartOptions = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        CType(Me.PivotGridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboChartType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.panChartOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panChartOptions.SuspendLayout()
        CType(Me.chkShowPointLabels.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSelection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRowGrand.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkColGrand.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCol.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVertical.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PivotGridControl1
        '
        Me.PivotGridControl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PivotGridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PivotGridControl1.Fields.AddRange(New DevExpress.XtraPivotGrid.PivotGridField() {Me.colSaleCount, Me.colSalePerson, Me.colProduct, Me.colProductGroup, Me.colSaleDateYear, Me.colSaleType, Me.colSaleStatus, Me.colDealer, Me.colSaleDateMonth, Me.colSaleDateQuarter, Me.colDealerGeozone, Me.colTotalDealerSalesCommission, Me.colTotalVendorServiceCommission, Me.colDealerCategory, Me.colTotalRetainedEarnings})
        Me.PivotGridControl1.Location = New System.Drawing.Point(0, 31)
        Me.PivotGridControl1.Name = "PivotGridControl1"
        Me.PivotGridControl1.OptionsChartDataSource.FieldValuesProvideMode = DevExpress.XtraPivotGrid.PivotChartFieldValuesProvideMode.DisplayText
        Me.PivotGridControl1.OptionsChartDataSource.ProvideDataByColumns = False
        Me.PivotGridControl1.Size = New System.Drawing.Size(827, 275)
        Me.PivotGridControl1.TabIndex = 0
        '
        'colSaleCount
        '
        Me.colSaleCount.AreaIndex = 12
        Me.colSaleCount.Caption = "Sale Count"
        Me.colSaleCount.FieldName = "ID"
        Me.colSaleCount.Name = "colSaleCount"
        Me.colSaleCount.SummaryType = DevExpress.Data.PivotGrid.PivotSummaryType.Count
        Me.colSaleCount.Visible = False
        '
        'colSalePerson
        '
        Me.colSalePerson.AreaIndex = 2
        Me.colSalePerson.Caption = "Sale Person"
        Me.colSalePerson.FieldName = "SalesPerson.Fullname"
        Me.colSalePerson.Name = "colSalePerson"
        '
        'colProduct
        '
        Me.colProduct.AreaIndex = 1
        Me.colProduct.Caption = "Product"
        Me.colProduct.FieldName = "Product.Title"
        Me.colProduct.Name = "colProduct"
        Me.colProduct.Visible = False
        '
        'colProductGroup
        '
        Me.colProductGroup.AreaIndex = 2
        Me.colProductGroup.Caption = "Product Group"
        Me.colProductGroup.FieldName = "Product.ProductGroup.Title"
        Me.colProductGroup.Name = "colProductGroup"
        Me.colProductGroup.Visible = False
        '
        'colSaleDateYear
        '
        Me.colSaleDateYear.Area = DevExpress.XtraPivotGrid.PivotArea.ColumnArea
        Me.colSaleDateYear.AreaIndex = 0
        Me.colSaleDateYear.Caption = "Sale Date (Year)"
        Me.colSaleDateYear.FieldName = "SaleDate"
        Me.colSaleDateYear.GroupInterval = DevExpress.XtraPivotGrid.PivotGroupInterval.DateYear
        Me.colSaleDateYear.Name = "colSaleDateYear"
        Me.colSaleDateYear.UnboundFieldName = "colSaleDate"
        '
        'colSaleType
        '
        Me.colSaleType.Area = DevExpress.XtraPivotGrid.PivotArea.RowArea
        Me.colSaleType.AreaIndex = 0
        Me.colSaleType.Caption = "Sale Type"
        Me.colSaleType.FieldName = "Category.Title"
        Me.colSaleType.Name = "colSaleType"
        '
        'colSaleStatus
        '
        Me.colSaleStatus.AreaIndex = 0
        Me.colSaleStatus.Caption = "Sale Status"
        Me.colSaleStatus.FieldName = "Status.Title"
        Me.colSaleStatus.Name = "colSaleStatus"
        '
        'colDealer
        '
        Me.colDealer.AreaIndex = 1
        Me.colDealer.Caption = "Dealer"
        Me.colDealer.FieldName = "Dealer.TradingName"
        Me.colDealer.Name = "colDealer"
        '
        'colSaleDateMonth
        '
        Me.colSaleDateMonth.AreaIndex = 3
        Me.colSaleDateMonth.Caption = "Sale Date (Month)"
        Me.colSaleDateMonth.FieldName = "SaleDate"
        Me.colSaleDateMonth.GroupInterval = DevExpress.XtraPivotGrid.PivotGroupInterval.DateMonth
        Me.colSaleDateMonth.Name = "colSaleDateMonth"
        Me.colSaleDateMonth.UnboundFieldName = "colSaleDateMonth"
        '
        'colSaleDateQuarter
        '
        Me.colSaleDateQuarter.AreaIndex = 5
        Me.colSaleDateQuarter.Caption = "Sale Date (Quarter)"
        Me.colSaleDateQuarter.FieldName = "SaleDate"
        Me.colSaleDateQuarter.GroupInterval = DevExpress.XtraPivotGrid.PivotGroupInterval.DateQuarter
        Me.colSaleDateQuarter.Name = "colSaleDateQuarter"
        Me.colSaleDateQuarter.UnboundFieldName = "colSaleDateQuarter"
        Me.colSaleDateQuarter.Visible = False
        '
        'colDealerGeozone
        '
        Me.colDealerGeozone.AreaIndex = 7
        Me.colDealerGeozone.Caption = "Dealer Geozone"
        Me.colDealerGeozone.FieldName = "Dealer.Geozone.Display"
        Me.colDealerGeozone.Name = "colDealerGeozone"
        Me.colDealerGeozone.Visible = False
        '
        'colTotalDealerSalesCommission
        '
        Me.colTotalDealerSalesCommission.AreaIndex = 10
        Me.colTotalDealerSalesCommission.Caption = "Dealer Sales Commissions"
        Me.colTotalDealerSalesCommission.CellFormat.FormatString = "c0"
        Me.colTotalDealerSalesCommission.CellFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTotalDealerSalesCommission.FieldName = "ContractRepGrossProfit"
        Me.colTotalDealerSalesCommission.GrandTotalCellFormat.FormatString = "c0"
        Me.colTotalDealerSalesCommission.GrandTotalCellFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTotalDealerSalesCommission.Name = "colTotalDealerSalesCommission"
        Me.colTotalDealerSalesCommission.ValueFormat.FormatString = "c0"
        Me.colTotalDealerSalesCommission.ValueFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTotalDealerSalesCommission.Visible = False
        '
        'colTotalVendorServiceCommission
        '
        Me.colTotalVendorServiceCommission.AreaIndex = 11
        Me.colTotalVendorServiceCommission.Caption = "Total Vendor Service Commission"
        Me.colTotalVendorServiceCommission.CellFormat.FormatString = "c0"
        Me.colTotalVendorServiceCommission.CellFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTotalVendorServiceCommission.FieldName = "TotalContractGrossProfit"
        Me.colTotalVendorServiceCommission.GrandTotalCellFormat.FormatString = "c0"
        Me.colTotalVendorServiceCommission.GrandTotalCellFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTotalVendorServiceCommission.Name = "colTotalVendorServiceCommission"
        Me.colTotalVendorServiceCommission.ValueFormat.FormatString = "c0"
        Me.colTotalVendorServiceCommission.ValueFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTotalVendorServiceCommission.Visible = False
        '
        'colDealerCategory
        '
        Me.colDealerCategory.AreaIndex = 4
        Me.colDealerCategory.Caption = "Dealer Type"
        Me.colDealerCategory.FieldName = "Dealer.Category.Title"
        Me.colDealerCategory.Name = "colDealerCategory"
        Me.colDealerCategory.Visible = False
        '
        'colTotalRetainedEarnings
        '
        Me.colTotalRetainedEarnings.Area = DevExpress.XtraPivotGrid.PivotArea.DataArea
        Me.colTotalRetainedEarnings.AreaIndex = 0
        Me.colTotalRetainedEarnings.Caption = "Retained Earnings"
        Me.colTotalRetainedEarnings.CellFormat.FormatString = "c0"
        Me.colTotalRetainedEarnings.CellFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTotalRetainedEarnings.Name = "colTotalRetainedEarnings"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(6, 4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl1.TabIndex = 4
        Me.LabelControl1.Text = "Chart Type:"
        '
        'comboChartType
        '
        Me.comboChartType.Location = New System.Drawing.Point(6, 23)
        Me.comboChartType.Name = "comboChartType"
        Me.comboChartType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboChartType.Size = New System.Drawing.Size(170, 20)
        Me.comboChartType.TabIndex = 3
        '
        'ChartControl1
        '
        Me.ChartControl1.DataSource = Me.PivotGridControl1
        XyDiagram1.AxisX.Label.Staggered = True
        XyDiagram1.AxisX.Title.Text = "Sale Date (Year)"
        XyDiagram1.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram1.AxisY.Title.Text = "Retained Earnings"
        XyDiagram1.AxisY.VisibleInPanesSerializable = "-1"
        Me.ChartControl1.Diagram = XyDiagram1
        Me.ChartControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl1.Legend.MaxHorizontalPercentage = 30R
        Me.ChartControl1.Legend.Name = "Default Legend"
        Me.ChartControl1.Location = New System.Drawing.Point(188, 2)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.SeriesDataMember = "Series"
        Me.ChartControl1.SeriesSerializable = New DevExpress.XtraCharts.Series(-1) {}
        Me.ChartControl1.SeriesTemplate.ArgumentDataMember = "Arguments"
        Me.ChartControl1.SeriesTemplate.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.Qualitative
        PointSeriesLabel1.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        PointSeriesLabel1.ResolveOverlappingMode = DevExpress.XtraCharts.ResolveOverlappingMode.Default
        Me.ChartControl1.SeriesTemplate.Label = PointSeriesLabel1
        Me.ChartControl1.SeriesTemplate.SeriesColorizer = Nothing
        Me.ChartControl1.SeriesTemplate.SeriesDataMember = "Series"
        Me.ChartControl1.SeriesTemplate.ValueDataMembersSerializable = "Values"
        Me.ChartControl1.SeriesTemplate.View = LineSeriesView1
        Me.ChartControl1.Size = New System.Drawing.Size(637, 227)
        Me.ChartControl1.TabIndex = 2
        '
        'SplitterControl1
        '
        Me.SplitterControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SplitterControl1.Location = New System.Drawing.Point(0, 306)
        Me.SplitterControl1.Name = "SplitterControl1"
        Me.SplitterControl1.Size = New System.Drawing.Size(827, 5)
        Me.SplitterControl1.TabIndex = 3
        Me.SplitterControl1.TabStop = False
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.ChartControl1)
        Me.PanelControl2.Controls.Add(Me.panChartOptions)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl2.Location = New System.Drawing.Point(0, 311)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(827, 231)
        Me.PanelControl2.TabIndex = 4
        '
        'panChartOptions
        '
        Me.panChartOptions.Controls.Add(Me.chkShowPointLabels)
        Me.panChartOptions.Controls.Add(Me.chkSelection)
        Me.panChartOptions.Controls.Add(Me.chkRowGrand)
        Me.panChartOptions.Controls.Add(Me.chkRow)
        Me.panChartOptions.Controls.Add(Me.chkColGrand)
        Me.panChartOptions.Controls.Add(Me.chkCol)
        Me.panChartOptions.Controls.Add(Me.chkVertical)
        Me.panChartOptions.Controls.Add(Me.LabelControl1)
        Me.panChartOptions.Controls.Add(Me.comboChartType)
        Me.panChartOptions.Dock = System.Windows.Forms.DockStyle.Left
        Me.panChartOptions.Location = New System.Drawing.Point(2, 2)
        Me.panChartOptions.Name = "panChartOptions"
        Me.panChartOptions.Size = New System.Drawing.Size(186, 227)
        Me.panChartOptions.TabIndex = 3
        Me.panChartOptions.Visible = False
        '
        'chkShowPointLabels
        '
        Me.chkShowPointLabels.EditValue = True
        Me.chkShowPointLabels.Location = New System.Drawing.Point(5, 51)
        Me.chkShowPointLabels.Name = "chkShowPointLabels"
        Me.chkShowPointLabels.Properties.Caption = "Show Point Labels"
        Me.chkShowPointLabels.Size = New System.Drawing.Size(144, 19)
        Me.chkShowPointLabels.TabIndex = 11
        '
        'chkSelection
        '
        Me.chkSelection.EditValue = True
        Me.chkSelection.Location = New System.Drawing.Point(4, 76)
        Me.chkSelection.Name = "chkSelection"
        Me.chkSelection.Properties.Caption = "Chart Selection Only"
        Me.chkSelection.Size = New System.Drawing.Size(144, 19)
        Me.chkSelection.TabIndex = 10
        '
        'chkRowGrand
        '
        Me.chkRowGrand.Location = New System.Drawing.Point(4, 201)
        Me.chkRowGrand.Name = "chkRowGrand"
        Me.chkRowGrand.Properties.Caption = "Include Row Grand Totals"
        Me.chkRowGrand.Size = New System.Drawing.Size(172, 19)
        Me.chkRowGrand.TabIndex = 9
        '
        'chkRow
        '
        Me.chkRow.Location = New System.Drawing.Point(4, 176)
        Me.chkRow.Name = "chkRow"
        Me.chkRow.Properties.Caption = "Include Row Totals"
        Me.chkRow.Size = New System.Drawing.Size(172, 19)
        Me.chkRow.TabIndex = 8
        '
        'chkColGrand
        '
        Me.chkColGrand.Location = New System.Drawing.Point(4, 151)
        Me.chkColGrand.Name = "chkColGrand"
        Me.chkColGrand.Properties.Caption = "Include Column Grand Totals"
        Me.chkColGrand.Size = New System.Drawing.Size(172, 19)
        Me.chkColGrand.TabIndex = 7
        '
        'chkCol
        '
        Me.chkCol.Location = New System.Drawing.Point(4, 126)
        Me.chkCol.Name = "chkCol"
        Me.chkCol.Properties.Caption = "Include Column Totals"
        Me.chkCol.Size = New System.Drawing.Size(144, 19)
        Me.chkCol.TabIndex = 6
        '
        'chkVertical
        '
        Me.chkVertical.Location = New System.Drawing.Point(4, 101)
        Me.chkVertical.Name = "chkVertical"
        Me.chkVertical.Properties.Caption = "Chart on Vertical Series"
        Me.chkVertical.Size = New System.Drawing.Size(144, 19)
        Me.chkVertical.TabIndex = 5
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarSubItem1, Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarButtonItem4, Me.BarButtonItem5, Me.BarSubItem2, Me.btnDisplayChart, Me.btnDisplayChartOptions})
        Me.BarManager1.MaxItemId = 11
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem2, True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem4, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "Export"
        Me.BarSubItem1.Id = 0
        Me.BarSubItem1.ImageOptions.Image = CType(resources.GetObject("BarSubItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem1, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem2, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Export Table to Excel File"
        Me.BarButtonItem1.Id = 1
        Me.BarButtonItem1.ImageOptions.Image = CType(resources.GetObject("BarButtonItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Export Chart to File"
        Me.BarButtonItem2.Id = 2
        Me.BarButtonItem2.ImageOptions.Image = CType(resources.GetObject("BarButtonItem2.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Export Chart to Clipboard"
        Me.BarButtonItem3.Id = 3
        Me.BarButtonItem3.ImageOptions.Image = CType(resources.GetObject("BarButtonItem3.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarSubItem2
        '
        Me.BarSubItem2.Caption = "View"
        Me.BarSubItem2.Id = 8
        Me.BarSubItem2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem5), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDisplayChart, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDisplayChartOptions)})
        Me.BarSubItem2.Name = "BarSubItem2"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "Show Field List"
        Me.BarButtonItem5.Id = 5
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'btnDisplayChart
        '
        Me.btnDisplayChart.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.btnDisplayChart.Caption = "Display Chart"
        Me.btnDisplayChart.Down = True
        Me.btnDisplayChart.Id = 9
        Me.btnDisplayChart.Name = "btnDisplayChart"
        '
        'btnDisplayChartOptions
        '
        Me.btnDisplayChartOptions.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.btnDisplayChartOptions.Caption = "Display Chart Options"
        Me.btnDisplayChartOptions.Id = 10
        Me.btnDisplayChartOptions.Name = "btnDisplayChartOptions"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "Reload"
        Me.BarButtonItem4.Id = 4
        Me.BarButtonItem4.ImageOptions.Image = CType(resources.GetObject("BarButtonItem4.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(827, 31)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 542)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(827, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 511)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(827, 31)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 511)
        '
        'frmSaleDynamicReport
        '
        Me.ClientSize = New System.Drawing.Size(827, 542)
        Me.Controls.Add(Me.PivotGridControl1)
        Me.Controls.Add(Me.SplitterControl1)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSaleDynamicReport"
        Me.Text = "Sale Pivot"
        CType(Me.PivotGridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboChartType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.panChartOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panChartOptions.ResumeLayout(False)
        Me.panChartOptions.PerformLayout()
        CType(Me.chkShowPointLabels.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSelection.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRowGrand.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkColGrand.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCol.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVertical.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PivotGridControl1 As DevExpress.XtraPivotGrid.PivotGridControl
    Friend WithEvents colSaleCount As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents colSalePerson As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents colProduct As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents colProductGroup As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents colSaleDateYear As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents colSaleType As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents colSaleStatus As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents colDealer As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents colSaleDateMonth As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents colSaleDateQuarter As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents colDealerGeozone As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents ChartControl1 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents SplitterControl1 As DevExpress.XtraEditors.SplitterControl
    Friend WithEvents colTotalDealerSalesCommission As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents colTotalVendorServiceCommission As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents comboChartType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents panChartOptions As DevExpress.XtraEditors.PanelControl
    Friend WithEvents chkRow As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkColGrand As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkCol As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkVertical As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSelection As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkRowGrand As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkShowPointLabels As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents colDealerCategory As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem2 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnDisplayChart As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDisplayChartOptions As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents colTotalRetainedEarnings As DevExpress.XtraPivotGrid.PivotGridField
End Class
