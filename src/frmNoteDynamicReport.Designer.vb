<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNoteDynamicReport
    Inherits xUi.BaseForm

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
        Dim XyDiagram2 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim PointSeriesLabel2 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel()
        Dim LineSeriesView2 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNoteDynamicReport))
        Me.PivotGridControl1 = New DevExpress.XtraPivotGrid.PivotGridControl()
        Me.colClientNote = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.colDealerNote = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.colSaleNote = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.colNoteDateYear = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.colNoteDateMonth = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.colNoteDateDay = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.colNoteBy = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.colRespondedOn = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.colRespondedBy = New DevExpress.XtraPivotGrid.PivotGridField()
        Me.colReminderDone = New DevExpress.XtraPivotGrid.PivotGridField()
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
        CType(XyDiagram2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.PivotGridControl1.Fields.AddRange(New DevExpress.XtraPivotGrid.PivotGridField() {Me.colClientNote, Me.colDealerNote, Me.colSaleNote, Me.colNoteDateYear, Me.colNoteDateMonth, Me.colNoteDateDay, Me.colNoteBy, Me.colRespondedOn, Me.colRespondedBy, Me.colReminderDone})
        Me.PivotGridControl1.Location = New System.Drawing.Point(0, 29)
        Me.PivotGridControl1.Name = "PivotGridControl1"
        Me.PivotGridControl1.OptionsChartDataSource.FieldValuesProvideMode = DevExpress.XtraPivotGrid.PivotChartFieldValuesProvideMode.DisplayText
        Me.PivotGridControl1.OptionsChartDataSource.ProvideColumnGrandTotals = False
        Me.PivotGridControl1.OptionsChartDataSource.ProvideColumnTotals = False
        Me.PivotGridControl1.OptionsChartDataSource.ProvideDataByColumns = False
        Me.PivotGridControl1.OptionsChartDataSource.ProvideRowGrandTotals = False
        Me.PivotGridControl1.OptionsChartDataSource.ProvideRowTotals = False
        Me.PivotGridControl1.Size = New System.Drawing.Size(827, 277)
        Me.PivotGridControl1.TabIndex = 0
        '
        'colClientNote
        '
        Me.colClientNote.AllowedAreas = DevExpress.XtraPivotGrid.PivotGridAllowedAreas.DataArea
        Me.colClientNote.Area = DevExpress.XtraPivotGrid.PivotArea.DataArea
        Me.colClientNote.AreaIndex = 3
        Me.colClientNote.Caption = "Client Notes"
        Me.colClientNote.Name = "colClientNote"
        '
        'colDealerNote
        '
        Me.colDealerNote.AllowedAreas = DevExpress.XtraPivotGrid.PivotGridAllowedAreas.DataArea
        Me.colDealerNote.Area = DevExpress.XtraPivotGrid.PivotArea.DataArea
        Me.colDealerNote.AreaIndex = 2
        Me.colDealerNote.Caption = "Dealer Notes"
        Me.colDealerNote.Name = "colDealerNote"
        '
        'colSaleNote
        '
        Me.colSaleNote.AllowedAreas = DevExpress.XtraPivotGrid.PivotGridAllowedAreas.DataArea
        Me.colSaleNote.Area = DevExpress.XtraPivotGrid.PivotArea.DataArea
        Me.colSaleNote.AreaIndex = 1
        Me.colSaleNote.Caption = "Sale Notes"
        Me.colSaleNote.Name = "colSaleNote"
        '
        'colNoteDateYear
        '
        Me.colNoteDateYear.AreaIndex = 0
        Me.colNoteDateYear.Caption = "Note Date (Year)"
        Me.colNoteDateYear.GroupInterval = DevExpress.XtraPivotGrid.PivotGroupInterval.DateYear
        Me.colNoteDateYear.Name = "colNoteDateYear"
        Me.colNoteDateYear.UnboundFieldName = "colNoteDateYear"
        Me.colNoteDateYear.Visible = False
        '
        'colNoteDateMonth
        '
        Me.colNoteDateMonth.AreaIndex = 0
        Me.colNoteDateMonth.Caption = "Note Date (Month)"
        Me.colNoteDateMonth.GroupInterval = DevExpress.XtraPivotGrid.PivotGroupInterval.DateMonth
        Me.colNoteDateMonth.Name = "colNoteDateMonth"
        Me.colNoteDateMonth.UnboundFieldName = "colNoteDateMonth"
        Me.colNoteDateMonth.Visible = False
        '
        'colNoteDateDay
        '
        Me.colNoteDateDay.AreaIndex = 0
        Me.colNoteDateDay.Caption = "Note Date (Day)"
        Me.colNoteDateDay.GroupInterval = DevExpress.XtraPivotGrid.PivotGroupInterval.DateDay
        Me.colNoteDateDay.Name = "colNoteDateDay"
        Me.colNoteDateDay.UnboundFieldName = "colNoteDateDay"
        Me.colNoteDateDay.Visible = False
        '
        'colNoteBy
        '
        Me.colNoteBy.AreaIndex = 0
        Me.colNoteBy.Caption = "Note By"
        Me.colNoteBy.Name = "colNoteBy"
        Me.colNoteBy.Visible = False
        '
        'colRespondedOn
        '
        Me.colRespondedOn.AreaIndex = 0
        Me.colRespondedOn.Caption = "Reminder Done On"
        Me.colRespondedOn.Name = "colRespondedOn"
        Me.colRespondedOn.Visible = False
        '
        'colRespondedBy
        '
        Me.colRespondedBy.AreaIndex = 0
        Me.colRespondedBy.Caption = "Reminder Done By"
        Me.colRespondedBy.Name = "colRespondedBy"
        Me.colRespondedBy.Visible = False
        '
        'colReminderDone
        '
        Me.colReminderDone.Area = DevExpress.XtraPivotGrid.PivotArea.DataArea
        Me.colReminderDone.AreaIndex = 0
        Me.colReminderDone.Caption = "Marked Reminder Done"
        Me.colReminderDone.Name = "colReminderDone"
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
        Me.comboChartType.Location = New System.Drawing.Point(6, 21)
        Me.comboChartType.Name = "comboChartType"
        Me.comboChartType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboChartType.Size = New System.Drawing.Size(170, 20)
        Me.comboChartType.TabIndex = 3
        '
        'ChartControl1
        '
        Me.ChartControl1.DataSource = Me.PivotGridControl1
        XyDiagram2.AxisX.Label.Staggered = True
        XyDiagram2.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram2.AxisX.Range.SideMarginsEnabled = True
        XyDiagram2.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram2.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram2.AxisY.Range.SideMarginsEnabled = True
        XyDiagram2.AxisY.VisibleInPanesSerializable = "-1"
        Me.ChartControl1.Diagram = XyDiagram2
        Me.ChartControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl1.Legend.MaxHorizontalPercentage = 30.0R
        Me.ChartControl1.Location = New System.Drawing.Point(188, 2)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.SeriesDataMember = "Series"
        Me.ChartControl1.SeriesSerializable = New DevExpress.XtraCharts.Series(-1) {}
        Me.ChartControl1.SeriesTemplate.ArgumentDataMember = "Arguments"
        PointSeriesLabel2.LineVisible = True
        PointSeriesLabel2.ResolveOverlappingMode = DevExpress.XtraCharts.ResolveOverlappingMode.Default
        Me.ChartControl1.SeriesTemplate.Label = PointSeriesLabel2
        Me.ChartControl1.SeriesTemplate.ValueDataMembersSerializable = "Values"
        Me.ChartControl1.SeriesTemplate.View = LineSeriesView2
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
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Export Table to Excel File"
        Me.BarButtonItem1.Id = 1
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Export Chart to File"
        Me.BarButtonItem2.Id = 2
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Export Chart to Clipboard"
        Me.BarButtonItem3.Id = 3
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
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(827, 29)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 542)
        Me.barDockControlBottom.Size = New System.Drawing.Size(827, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 29)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 513)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(827, 29)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 513)
        '
        'frmNoteDynamicReport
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
        Me.Name = "frmNoteDynamicReport"
        Me.Text = "Note Pivot"
        CType(Me.PivotGridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboChartType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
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

    End Sub

    Friend WithEvents PivotGridControl1 As DevExpress.XtraPivotGrid.PivotGridControl
    Friend WithEvents ChartControl1 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents SplitterControl1 As DevExpress.XtraEditors.SplitterControl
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
    Friend WithEvents colClientNote As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents colDealerNote As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents colSaleNote As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents colNoteDateDay As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents colNoteBy As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents colRespondedOn As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents colRespondedBy As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents colReminderDone As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents colNoteDateMonth As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents colNoteDateYear As DevExpress.XtraPivotGrid.PivotGridField
End Class
