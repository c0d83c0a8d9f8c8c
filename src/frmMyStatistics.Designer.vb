<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMyStatistics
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
        Dim XyDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim XyPane1 As DevExpress.XtraCharts.XYDiagramPane = New DevExpress.XtraCharts.XYDiagramPane()
        Dim xyDiagramPane2 As DevExpress.XtraCharts.XYDiagramPane = New DevExpress.XtraCharts.XYDiagramPane()
        Dim SecondaryAxisX1 As DevExpress.XtraCharts.SecondaryAxisX = New DevExpress.XtraCharts.SecondaryAxisX()
        Dim SecondaryAxisX2 As DevExpress.XtraCharts.SecondaryAxisX = New DevExpress.XtraCharts.SecondaryAxisX()
        Dim SecondaryAxisX3 As DevExpress.XtraCharts.SecondaryAxisX = New DevExpress.XtraCharts.SecondaryAxisX()
        Dim SecondaryAxisY1 As DevExpress.XtraCharts.SecondaryAxisY = New DevExpress.XtraCharts.SecondaryAxisY()
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBarSeriesLabel1 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel()
        Dim StackedBarSeriesView1 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView()
        Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBarSeriesLabel2 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel()
        Dim StackedBarSeriesView2 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView()
        Dim Series3 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBarSeriesLabel3 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel()
        Dim StackedBarSeriesView3 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView()
        Dim Series4 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBarSeriesLabel4 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel()
        Dim StackedBarSeriesView4 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView()
        Dim Series5 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim PointSeriesLabel1 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel()
        Dim PointSeriesView1 As DevExpress.XtraCharts.PointSeriesView = New DevExpress.XtraCharts.PointSeriesView()
        Dim Series6 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim PointSeriesLabel2 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel()
        Dim PointSeriesView2 As DevExpress.XtraCharts.PointSeriesView = New DevExpress.XtraCharts.PointSeriesView()
        Dim Series7 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim PointSeriesLabel3 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel()
        Dim pointSeriesView3 As DevExpress.XtraCharts.PointSeriesView = New DevExpress.XtraCharts.PointSeriesView()
        Dim Series8 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBarSeriesLabel5 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel()
        Dim StackedBarSeriesView5 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView()
        Dim Series9 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBarSeriesLabel6 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel()
        Dim StackedBarSeriesView6 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView()
        Dim Series10 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBarSeriesLabel7 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel()
        Dim StackedBarSeriesView7 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView()
        Dim Series13 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBarSeriesLabel9 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel()
        Dim StackedBarSeriesView9 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView()
        Dim Series11 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim PointSeriesLabel4 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel()
        Dim PointSeriesView4 As DevExpress.XtraCharts.PointSeriesView = New DevExpress.XtraCharts.PointSeriesView()
        Dim Series12 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim PointSeriesLabel5 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel()
        Dim PointSeriesView5 As DevExpress.XtraCharts.PointSeriesView = New DevExpress.XtraCharts.PointSeriesView()
        Dim StackedBarSeriesLabel8 As DevExpress.XtraCharts.StackedBarSeriesLabel = New DevExpress.XtraCharts.StackedBarSeriesLabel()
        Dim StackedBarSeriesView8 As DevExpress.XtraCharts.StackedBarSeriesView = New DevExpress.XtraCharts.StackedBarSeriesView()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMyStatistics))
        Me.ChartControl1 = New DevExpress.XtraCharts.ChartControl()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.luUser = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtDays = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciUser = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.optNoteType = New DevExpress.XtraEditors.RadioGroup()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyPane1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(xyDiagramPane2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SecondaryAxisX1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SecondaryAxisX2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SecondaryAxisX3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SecondaryAxisY1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(pointSeriesView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBarSeriesView8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luUser.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optNoteType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChartControl1
        '
        Me.ChartControl1.AppearanceName = "Light"
        XyDiagram1.AxisX.DateTimeOptions.Format = DevExpress.XtraCharts.DateTimeFormat.Custom
        XyDiagram1.AxisX.DateTimeOptions.FormatString = "ddd d/M"
        XyDiagram1.AxisX.GridLines.Color = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        XyDiagram1.AxisX.GridLines.Visible = True
        XyDiagram1.AxisX.Label.Angle = 90
        XyDiagram1.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram1.AxisX.Range.SideMarginsEnabled = True
        XyDiagram1.AxisX.Tickmarks.MinorVisible = False
        XyDiagram1.AxisX.Title.Text = "Reminders"
        XyDiagram1.AxisX.VisibleInPanesSerializable = "1"
        XyDiagram1.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram1.AxisY.Range.SideMarginsEnabled = True
        XyDiagram1.AxisY.VisibleInPanesSerializable = "-1;0"
        XyPane1.Name = "Reminder"
        XyPane1.PaneID = 0
        xyDiagramPane2.Name = "Pane 1"
        xyDiagramPane2.PaneID = 1
        XyDiagram1.Panes.AddRange(New DevExpress.XtraCharts.XYDiagramPane() {XyPane1, xyDiagramPane2})
        SecondaryAxisX1.AxisID = 0
        SecondaryAxisX1.DateTimeScaleMode = DevExpress.XtraCharts.DateTimeScaleMode.Manual
        SecondaryAxisX1.GridSpacing = 0.1R
        SecondaryAxisX1.GridSpacingAuto = False
        SecondaryAxisX1.Label.Visible = False
        SecondaryAxisX1.Name = "Secondary AxisX 1"
        SecondaryAxisX1.Range.Auto = False
        SecondaryAxisX1.Range.MaxValueSerializable = "1"
        SecondaryAxisX1.Range.MinValueSerializable = "0"
        SecondaryAxisX1.Range.ScrollingRange.Auto = False
        SecondaryAxisX1.Range.ScrollingRange.MaxValueSerializable = "1"
        SecondaryAxisX1.Range.ScrollingRange.MinValueSerializable = "0"
        SecondaryAxisX1.Range.ScrollingRange.SideMarginsEnabled = True
        SecondaryAxisX1.Range.SideMarginsEnabled = True
        SecondaryAxisX1.Tickmarks.Visible = False
        SecondaryAxisX1.Title.Text = "Notes Created"
        SecondaryAxisX1.Title.Visible = True
        SecondaryAxisX1.VisibleInPanesSerializable = "-1"
        SecondaryAxisX2.AxisID = 1
        SecondaryAxisX2.DateTimeScaleMode = DevExpress.XtraCharts.DateTimeScaleMode.Manual
        SecondaryAxisX2.Label.Visible = False
        SecondaryAxisX2.Name = "Secondary AxisX 2"
        SecondaryAxisX2.Range.ScrollingRange.SideMarginsEnabled = True
        SecondaryAxisX2.Range.SideMarginsEnabled = True
        SecondaryAxisX2.Tickmarks.Visible = False
        SecondaryAxisX2.Title.Text = "Reminders Marked Complete"
        SecondaryAxisX2.Title.Visible = True
        SecondaryAxisX2.VisibleInPanesSerializable = "0"
        SecondaryAxisX3.AxisID = 2
        SecondaryAxisX3.DateTimeScaleMode = DevExpress.XtraCharts.DateTimeScaleMode.Manual
        SecondaryAxisX3.Label.Visible = False
        SecondaryAxisX3.Name = "Secondary AxisX 3"
        SecondaryAxisX3.Range.ScrollingRange.SideMarginsEnabled = True
        SecondaryAxisX3.Range.SideMarginsEnabled = True
        SecondaryAxisX3.Tickmarks.Visible = False
        SecondaryAxisX3.Title.Antialiasing = False
        SecondaryAxisX3.Title.Text = "Sale Activity"
        SecondaryAxisX3.Title.Visible = True
        SecondaryAxisX3.VisibleInPanesSerializable = "1"
        XyDiagram1.SecondaryAxesX.AddRange(New DevExpress.XtraCharts.SecondaryAxisX() {SecondaryAxisX1, SecondaryAxisX2, SecondaryAxisX3})
        SecondaryAxisY1.Alignment = DevExpress.XtraCharts.AxisAlignment.[Near]
        SecondaryAxisY1.AxisID = 0
        SecondaryAxisY1.Name = "Secondary AxisY 1"
        SecondaryAxisY1.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        SecondaryAxisY1.NumericOptions.Precision = 0
        SecondaryAxisY1.Range.ScrollingRange.SideMarginsEnabled = True
        SecondaryAxisY1.Range.SideMarginsEnabled = True
        SecondaryAxisY1.VisibleInPanesSerializable = "1"
        XyDiagram1.SecondaryAxesY.AddRange(New DevExpress.XtraCharts.SecondaryAxisY() {SecondaryAxisY1})
        Me.ChartControl1.Diagram = XyDiagram1
        Me.ChartControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl1.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Center
        Me.ChartControl1.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.TopOutside
        Me.ChartControl1.Legend.BackColor = System.Drawing.Color.Transparent
        Me.ChartControl1.Legend.Border.Visible = False
        Me.ChartControl1.Legend.Direction = DevExpress.XtraCharts.LegendDirection.LeftToRight
        Me.ChartControl1.Legend.EquallySpacedItems = False
        Me.ChartControl1.Legend.MarkerSize = New System.Drawing.Size(14, 14)
        Me.ChartControl1.Location = New System.Drawing.Point(0, 32)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.PaletteName = "Palette 1"
        Me.ChartControl1.PaletteRepository.Add("Palette 1", New DevExpress.XtraCharts.Palette("Palette 1", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(191, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(134, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(40, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(22, Byte), Integer), CType(CType(28, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(64, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(64, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(157, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(110, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Yellow, System.Drawing.Color.Yellow), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Lime, System.Drawing.Color.Lime), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer)))}))
        Me.ChartControl1.PaletteRepository.Add("Palette 2", New DevExpress.XtraCharts.Palette("Palette 2", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(191, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(134, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(40, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(22, Byte), Integer), CType(CType(28, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(27, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(15, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(157, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(110, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(120, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(84, Byte), Integer))), New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(74, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(52, Byte), Integer)))}))
        Series1.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.[DateTime]
        StackedBarSeriesLabel1.Border.Visible = False
        StackedBarSeriesLabel1.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
        StackedBarSeriesLabel1.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Series1.Label = StackedBarSeriesLabel1
        Series1.LegendText = "Dealer Note"
        Series1.Name = "NoteDealerCreated"
        Series1.View = StackedBarSeriesView1
        Series2.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.[DateTime]
        StackedBarSeriesLabel2.Border.Visible = False
        StackedBarSeriesLabel2.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
        StackedBarSeriesLabel2.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Series2.Label = StackedBarSeriesLabel2
        Series2.LegendText = "Sale Note"
        Series2.Name = "NoteSaleCreated"
        Series2.View = StackedBarSeriesView2
        Series3.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.[DateTime]
        StackedBarSeriesLabel3.Border.Visible = False
        StackedBarSeriesLabel3.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
        StackedBarSeriesLabel3.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Series3.Label = StackedBarSeriesLabel3
        Series3.LegendText = "Client Note"
        Series3.Name = "NoteClientCreated"
        Series3.View = StackedBarSeriesView3
        Series4.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.[DateTime]
        StackedBarSeriesLabel4.Border.Visible = False
        StackedBarSeriesLabel4.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
        StackedBarSeriesLabel4.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Series4.Label = StackedBarSeriesLabel4
        Series4.LegendText = "Job Note"
        Series4.Name = "NoteJobCreated"
        Series4.View = StackedBarSeriesView4
        Series5.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.[DateTime]
        PointSeriesLabel1.Angle = 0
        PointSeriesLabel1.Border.Visible = False
        PointSeriesLabel1.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
        PointSeriesLabel1.LineVisible = True
        PointSeriesLabel1.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Series5.Label = PointSeriesLabel1
        Series5.LegendText = "Sales Created"
        Series5.Name = "SaleCount"
        PointSeriesView1.AxisYName = "Secondary AxisY 1"
        PointSeriesView1.PaneName = "Pane 1"
        Series5.View = PointSeriesView1
        Series6.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.[DateTime]
        PointSeriesLabel2.Border.Visible = False
        PointSeriesLabel2.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
        PointSeriesLabel2.LineVisible = True
        PointSeriesLabel2.TextColor = System.Drawing.Color.Black
        Series6.Label = PointSeriesLabel2
        Series6.LegendText = "Sales Sold"
        Series6.Name = "SaleSold"
        PointSeriesView2.AxisYName = "Secondary AxisY 1"
        PointSeriesView2.PaneName = "Pane 1"
        Series6.View = PointSeriesView2
        Series7.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.[DateTime]
        PointSeriesLabel3.Border.Visible = False
        PointSeriesLabel3.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
        PointSeriesLabel3.LineVisible = True
        PointSeriesLabel3.TextColor = System.Drawing.Color.Black
        Series7.Label = PointSeriesLabel3
        Series7.LegendText = "Sales Lost"
        Series7.Name = "SaleLost"
        pointSeriesView3.AxisYName = "Secondary AxisY 1"
        pointSeriesView3.PaneName = "Pane 1"
        Series7.View = pointSeriesView3
        Series8.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.[DateTime]
        StackedBarSeriesLabel5.Border.Visible = False
        StackedBarSeriesLabel5.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
        StackedBarSeriesLabel5.TextColor = System.Drawing.Color.Black
        Series8.Label = StackedBarSeriesLabel5
        Series8.LegendText = "Dealer Note"
        Series8.Name = "NoteDealerReminder"
        Series8.ShowInLegend = False
        StackedBarSeriesView5.PaneName = "Reminder"
        Series8.View = StackedBarSeriesView5
        Series9.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.[DateTime]
        StackedBarSeriesLabel6.Border.Visible = False
        StackedBarSeriesLabel6.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
        StackedBarSeriesLabel6.TextColor = System.Drawing.Color.Black
        Series9.Label = StackedBarSeriesLabel6
        Series9.LegendText = "Sale Note"
        Series9.Name = "NoteSaleReminder"
        Series9.ShowInLegend = False
        StackedBarSeriesView6.PaneName = "Reminder"
        Series9.View = StackedBarSeriesView6
        Series10.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.[DateTime]
        StackedBarSeriesLabel7.Border.Visible = False
        StackedBarSeriesLabel7.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
        StackedBarSeriesLabel7.TextColor = System.Drawing.Color.Black
        Series10.Label = StackedBarSeriesLabel7
        Series10.LegendText = "Client Note"
        Series10.Name = "NoteClientReminder"
        Series10.ShowInLegend = False
        StackedBarSeriesView7.PaneName = "Reminder"
        Series10.View = StackedBarSeriesView7
        Series13.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.[DateTime]
        StackedBarSeriesLabel9.Border.Visible = False
        StackedBarSeriesLabel9.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
        StackedBarSeriesLabel9.TextColor = System.Drawing.Color.Black
        Series13.Label = StackedBarSeriesLabel9
        Series13.LegendText = "Job Note"
        Series13.Name = "NoteJobReminder"
        Series13.ShowInLegend = False
        StackedBarSeriesView9.PaneName = "Reminder"
        Series13.View = StackedBarSeriesView9
        Series11.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.[DateTime]
        PointSeriesLabel4.LineVisible = True
        Series11.Label = PointSeriesLabel4
        Series11.Name = "Series 1"
        Series11.ShowInLegend = False
        PointSeriesView4.AxisXName = "Secondary AxisX 2"
        PointSeriesView4.PaneName = "Reminder"
        Series11.View = PointSeriesView4
        Series12.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.[DateTime]
        PointSeriesLabel5.LineVisible = True
        Series12.Label = PointSeriesLabel5
        Series12.Name = "Series 2"
        Series12.ShowInLegend = False
        PointSeriesView5.AxisXName = "Secondary AxisX 3"
        PointSeriesView5.AxisYName = "Secondary AxisY 1"
        PointSeriesView5.PaneName = "Pane 1"
        Series12.View = PointSeriesView5
        Me.ChartControl1.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1, Series2, Series3, Series4, Series5, Series6, Series7, Series8, Series9, Series10, Series13, Series11, Series12}
        Me.ChartControl1.SeriesTemplate.Label = StackedBarSeriesLabel8
        Me.ChartControl1.SeriesTemplate.View = StackedBarSeriesView8
        Me.ChartControl1.Size = New System.Drawing.Size(766, 592)
        Me.ChartControl1.TabIndex = 1
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.ComboBoxEdit1)
        Me.LayoutControl1.Controls.Add(Me.SimpleButton1)
        Me.LayoutControl1.Controls.Add(Me.luUser)
        Me.LayoutControl1.Controls.Add(Me.txtDays)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(766, 32)
        Me.LayoutControl1.TabIndex = 6
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.EditValue = "Day"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(449, 2)
        Me.ComboBoxEdit1.MaximumSize = New System.Drawing.Size(100, 0)
        Me.ComboBoxEdit1.MinimumSize = New System.Drawing.Size(80, 0)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"Day", "Week", "Month", "Year"})
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(92, 20)
        Me.ComboBoxEdit1.StyleController = Me.LayoutControl1
        Me.ComboBoxEdit1.TabIndex = 6
        '
        'SimpleButton1
        '
        Me.SimpleButton1.ImageOptions.SvgImage = Global.Belnorex.Resources.Images.RefreshSvg
        Me.SimpleButton1.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.SimpleButton1.Location = New System.Drawing.Point(684, 2)
        Me.SimpleButton1.MaximumSize = New System.Drawing.Size(80, 0)
        Me.SimpleButton1.MinimumSize = New System.Drawing.Size(80, 0)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(80, 22)
        Me.SimpleButton1.StyleController = Me.LayoutControl1
        Me.SimpleButton1.TabIndex = 3
        Me.SimpleButton1.Text = "Refresh"
        '
        'luUser
        '
        Me.luUser.Location = New System.Drawing.Point(249, 2)
        Me.luUser.MaximumSize = New System.Drawing.Size(150, 0)
        Me.luUser.MinimumSize = New System.Drawing.Size(100, 0)
        Me.luUser.Name = "luUser"
        Me.luUser.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luUser.Properties.NullText = "[select user from list]"
        Me.luUser.Size = New System.Drawing.Size(142, 20)
        Me.luUser.StyleController = Me.LayoutControl1
        Me.luUser.TabIndex = 1
        '
        'txtDays
        '
        Me.txtDays.EditValue = "30"
        Me.txtDays.Location = New System.Drawing.Point(648, 2)
        Me.txtDays.MaximumSize = New System.Drawing.Size(40, 0)
        Me.txtDays.MinimumSize = New System.Drawing.Size(30, 0)
        Me.txtDays.Name = "txtDays"
        Me.txtDays.Properties.Mask.EditMask = "f0"
        Me.txtDays.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtDays.Size = New System.Drawing.Size(32, 20)
        Me.txtDays.StyleController = Me.LayoutControl1
        Me.txtDays.TabIndex = 5
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2, Me.LayoutControlItem4, Me.lciUser, Me.LayoutControlItem1, Me.EmptySpaceItem1})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(766, 32)
        Me.LayoutControlGroup1.Text = "LayoutControlGroup1"
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.luUser
        Me.LayoutControlItem2.ControlAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.LayoutControlItem2.CustomizationFormText = "User"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(212, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Padding = New DevExpress.XtraLayout.Utils.Padding(10, 2, 2, 2)
        Me.LayoutControlItem2.Size = New System.Drawing.Size(181, 32)
        Me.LayoutControlItem2.Text = "User"
        Me.LayoutControlItem2.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(22, 13)
        Me.LayoutControlItem2.TextToControlDistance = 5
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.SimpleButton1
        Me.LayoutControlItem4.CustomizationFormText = "LayoutControlItem4"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(682, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(84, 32)
        Me.LayoutControlItem4.Text = "LayoutControlItem4"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextToControlDistance = 0
        Me.LayoutControlItem4.TextVisible = False
        '
        'lciUser
        '
        Me.lciUser.Control = Me.txtDays
        Me.lciUser.ControlAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.lciUser.CustomizationFormText = "Show past xx days"
        Me.lciUser.Location = New System.Drawing.Point(543, 0)
        Me.lciUser.Name = "lciUser"
        Me.lciUser.Padding = New DevExpress.XtraLayout.Utils.Padding(10, 2, 2, 2)
        Me.lciUser.Size = New System.Drawing.Size(139, 32)
        Me.lciUser.Text = "Show past xx days"
        Me.lciUser.TextSize = New System.Drawing.Size(91, 13)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.ComboBoxEdit1
        Me.LayoutControlItem1.ControlAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.LayoutControlItem1.CustomizationFormText = "Show by"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(393, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Padding = New DevExpress.XtraLayout.Utils.Padding(10, 2, 2, 2)
        Me.LayoutControlItem1.Size = New System.Drawing.Size(150, 32)
        Me.LayoutControlItem1.Text = "Show by"
        Me.LayoutControlItem1.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(41, 13)
        Me.LayoutControlItem1.TextToControlDistance = 5
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 0)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(212, 32)
        Me.EmptySpaceItem1.Text = "EmptySpaceItem1"
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'optNoteType
        '
        Me.optNoteType.EditValue = "created"
        Me.optNoteType.Location = New System.Drawing.Point(62, 95)
        Me.optNoteType.Name = "optNoteType"
        Me.optNoteType.Properties.Columns = 2
        Me.optNoteType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("created", "Notes Created"), New DevExpress.XtraEditors.Controls.RadioGroupItem("reminders", "Reminders Done")})
        Me.optNoteType.Size = New System.Drawing.Size(204, 44)
        Me.optNoteType.TabIndex = 0
        Me.optNoteType.Visible = False
        '
        'frmMyStatistics
        '
        Me.ClientSize = New System.Drawing.Size(766, 624)
        Me.Controls.Add(Me.ChartControl1)
        Me.Controls.Add(Me.optNoteType)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IconPNG = CType(resources.GetObject("$this.IconPNG"), System.Drawing.Image)
        Me.Name = "frmMyStatistics"
        Me.Text = "My Statistics"
        CType(XyPane1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(xyDiagramPane2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SecondaryAxisX1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SecondaryAxisX2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SecondaryAxisX3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SecondaryAxisY1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(pointSeriesView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBarSeriesView8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luUser.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optNoteType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ChartControl1 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents optNoteType As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents luUser As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents txtDays As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciUser As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
End Class
