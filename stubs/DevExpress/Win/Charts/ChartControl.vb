' Stand-in for DevExpress XtraCharts (not served here): keeps the chart's series, views, axes and
' labels as values and draws each series' points (from its DataSource rows, summed per argument, or
' from the chart's DataSource split into series by SeriesDataMember) as plain bars with GDI+.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Internal

Namespace DevExpress.XtraCharts
	Public Enum ScaleType
		Auto
		Qualitative
		Numerical
		DateTime
	End Enum
	Public Enum DateTimeMeasurementUnit
		Millisecond
		Second
		Minute
		Hour
		Day
		Week
		Month
		Quarter
		Year
	End Enum
	Public Enum NumericFormat
		General
		Scientific
		FixedPoint
		Currency
		Percent
		Number
	End Enum
	Public Enum DateTimeFormat
		ShortDate
		LongDate
		General
		Custom
	End Enum
	Public Enum DateTimeScaleMode
		AutomaticAverage
		AutomaticIntegral
		Manual
	End Enum
	Public Enum FillMode
		Empty
		Solid
		Gradient
		Hatch
	End Enum
	Public Enum AxisAlignment
		Near
		Far
		Zero
	End Enum
	Public Enum LegendAlignmentHorizontal
		Left
		LeftOutside
		Center
		Right
		RightOutside
	End Enum
	Public Enum LegendAlignmentVertical
		Top
		TopOutside
		Center
		Bottom
		BottomOutside
	End Enum
	Public Enum LegendDirection
		TopToBottom
		BottomToTop
		LeftToRight
		RightToLeft
	End Enum
	Public Enum PaletteScaleMode
		Repeat
		Extrapolate
	End Enum
	Public Enum ResolveOverlappingMode
		None
		[Default]
		HideOverlapped
		JustifyAroundPoint
		JustifyAllAroundPoint
	End Enum
	Public Enum ViewType
		Bar
		StackedBar
		Line
		Point
		Area
		Pie
	End Enum

	Public Class BorderOptions
		Public Property Visible As Boolean = True
		Public Property Color As Color
	End Class
	Public Class FillStyleOptions
		Public Property FillMode As FillMode
	End Class
	Public Class NumericOptions
		Public Property Format As NumericFormat
		Public Property Precision As Integer = 2
		Friend Function FormatValue(v As Double) As String
			' Scientific and General both fall through to the "G" format here, while DevExpress
			' shows Scientific in exponent form.
			Select Case Format
				Case NumericFormat.Currency : Return v.ToString("C" & Precision)
				Case NumericFormat.FixedPoint, NumericFormat.Number : Return v.ToString("N" & Precision)
				Case NumericFormat.Percent : Return v.ToString("P" & Precision)
			End Select
			Return v.ToString("G")
		End Function
	End Class
	Public Class DateTimeOptions
		Public Property Format As DateTimeFormat
		Public Property FormatString As String = ""
	End Class
	Public Class AxisTitle
		Public Property Text As String = ""
		Public Property Visible As Boolean
		Public Property Antialiasing As Boolean
	End Class
	Public Class AxisLabel
		Public Property Visible As Boolean = True
		Public Property Staggered As Boolean
		Public Property Angle As Integer
	End Class
	Public Class Tickmarks
		Public Property Visible As Boolean = True
		Public Property MinorVisible As Boolean = True
	End Class
	Public Class GridLines
		Public Property Visible As Boolean
		Public Property Color As Color
	End Class
	Public Class ScrollingRange
		Public Property SideMarginsEnabled As Boolean = True
		Public Property Auto As Boolean = True
		Public Property MaxValueSerializable As String = ""
		Public Property MinValueSerializable As String = ""
	End Class
	Public Class AxisRange
		Inherits ScrollingRange
		Public ReadOnly Property ScrollingRange As New ScrollingRange()
	End Class

	' Base of the chart's parts the designer wraps in BeginInit/EndInit (nothing to defer here).
	Public MustInherit Class ChartElement
		Implements ISupportInitialize
		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub
	End Class

	Public Class AxisBase
		Inherits ChartElement
		Public Property Name As String = ""
		Public Property AxisID As Integer
		Public Property Alignment As AxisAlignment
		Public ReadOnly Property Title As New AxisTitle()
		Public ReadOnly Property Label As New AxisLabel()
		Public ReadOnly Property Tickmarks As New Tickmarks()
		Public ReadOnly Property GridLines As New GridLines()
		Public ReadOnly Property Range As New AxisRange()
		Public ReadOnly Property NumericOptions As New NumericOptions()
		Public ReadOnly Property DateTimeOptions As New DateTimeOptions()
		Public Property DateTimeScaleMode As DateTimeScaleMode
		Public Property DateTimeMeasureUnit As DateTimeMeasurementUnit = DateTimeMeasurementUnit.Day
		Public Property DateTimeGridAlignment As DateTimeMeasurementUnit = DateTimeMeasurementUnit.Day
		Public Property GridSpacing As Double = 1
		Public Property GridSpacingAuto As Boolean = True
		Public Property VisibleInPanesSerializable As String = ""
	End Class
	Public Class AxisX
		Inherits AxisBase
	End Class
	Public Class AxisY
		Inherits AxisBase
	End Class
	Public Class SecondaryAxisX
		Inherits AxisX
		Public Sub New()
		End Sub
		Public Sub New(name As String)
			Me.Name = name
		End Sub
	End Class
	Public Class SecondaryAxisY
		Inherits AxisY
		Public Sub New()
		End Sub
		Public Sub New(name As String)
			Me.Name = name
		End Sub
	End Class

	Public Class Diagram
		Inherits ChartElement
	End Class
	Public Class Diagram3D
		Inherits Diagram
		Public Property RuntimeRotation As Boolean
		Public Property RuntimeScrolling As Boolean
		Public Property RuntimeZooming As Boolean
	End Class
	Public Class XYDiagramPane
		Inherits ChartElement
		Public Sub New()
		End Sub
		Public Sub New(name As String)
			Me.Name = name
		End Sub
		Public Property Name As String = ""
		Public Property PaneID As Integer
	End Class
	Public Class XYDiagram
		Inherits Diagram
		Public ReadOnly Property AxisX As New AxisX()
		Public ReadOnly Property AxisY As New AxisY()
		Public ReadOnly Property Panes As New List(Of XYDiagramPane)
		Public ReadOnly Property SecondaryAxesX As New List(Of SecondaryAxisX)
		Public ReadOnly Property SecondaryAxesY As New List(Of SecondaryAxisY)
	End Class

	Public Class SeriesLabelBase
		Inherits ChartElement
		Public Property Visible As Boolean = True
		Public Property TextColor As Color
		Public Property LineVisible As Boolean = True
		Public Property LineVisibility As DefaultBoolean
		Public Property Angle As Integer
		Public Property ResolveOverlappingMode As ResolveOverlappingMode
		Public ReadOnly Property Border As New BorderOptions()
		Public ReadOnly Property FillStyle As New FillStyleOptions()
	End Class
	Public Class PointSeriesLabel
		Inherits SeriesLabelBase
	End Class
	Public Class StackedBarSeriesLabel
		Inherits SeriesLabelBase
	End Class

	Public Class SeriesViewBase
		Inherits ChartElement
		Public Property PaneName As String = ""
		Public Property AxisXName As String = ""
		Public Property AxisYName As String = ""
	End Class
	Public Class PointSeriesView
		Inherits SeriesViewBase
	End Class
	Public Class LineSeriesView
		Inherits PointSeriesView
	End Class
	Public Class StackedBarSeriesView
		Inherits SeriesViewBase
	End Class

	Public Class PointOptions
		Public ReadOnly Property ValueNumericOptions As New NumericOptions()
	End Class

	Public Class SeriesPoint
		Public Sub New(argument As Object, ParamArray values() As Double)
			Me.Argument = If(argument, "").ToString()
			Me.Values = values
		End Sub
		Public ReadOnly Property Argument As String
		Public ReadOnly Property Values As Double()
	End Class

	Public Class SeriesBase
		Inherits ChartElement
		Public Property ArgumentDataMember As String = ""
		Public Property ValueDataMembersSerializable As String = ""
		Public Property SeriesDataMember As String = ""
		Public Property ArgumentScaleType As ScaleType
		Public Property Label As SeriesLabelBase = New PointSeriesLabel()
		Public Property View As SeriesViewBase = New StackedBarSeriesView()
		Public ReadOnly Property PointOptions As New PointOptions()
		Public Property SeriesColorizer As Object
		Public Property SummaryFunction As String = ""
		Public Property LegendText As String = ""
		Public Property ShowInLegend As Boolean = True
		Public Sub ChangeView(type As ViewType)
			' Only Line and Point get their own view. Bar, Area, Pie and StackedBar all become
			' StackedBarSeriesView here, whereas DevExpress builds a view of the matching type,
			' such as a side-by-side bar view for Bar.
			View = If(type = ViewType.Line, New LineSeriesView(), If(type = ViewType.Point, CType(New PointSeriesView(), SeriesViewBase), New StackedBarSeriesView()))
		End Sub
		Friend Sub CopyTo(s As SeriesBase)
			s.ArgumentDataMember = ArgumentDataMember
			s.ValueDataMembersSerializable = ValueDataMembersSerializable
			s.ArgumentScaleType = ArgumentScaleType
			s.Label = Label
			s.View = View
			s.SummaryFunction = SummaryFunction
		End Sub
	End Class

	Public Class SeriesTemplate
		Inherits SeriesBase
	End Class

	Public Class Series
		Inherits SeriesBase
		Public Sub New()
		End Sub
		Public Sub New(name As String, type As ViewType)
			Me.Name = name
			ChangeView(type)
		End Sub
		Public Property Name As String = ""
		Public Property DataSource As Object
		Public Property Visible As Boolean = True
		Public ReadOnly Property Points As New List(Of SeriesPoint)

		' The points shown: the Points, else the DataSource rows, grouped by argument.
		Friend Function GetPoints(unit As DateTimeMeasurementUnit) As List(Of SeriesPoint)
			If DataSource Is Nothing OrElse ArgumentDataMember = "" Then Return Points
			Dim valueField = ValueDataMembersSerializable
			Dim m = Text.RegularExpressions.Regex.Match(SummaryFunction, "^\s*(\w+)\s*\(\s*\[?([^\]\)]*)\]?\s*\)")
			' Only COUNT and AVERAGE are told apart here. Any other function name, MIN or MAX
			' included, sums the group, although DevExpress computes those functions.
			Dim fn = If(m.Success, m.Groups(1).Value.ToUpperInvariant(), "SUM")
			If m.Success Then valueField = m.Groups(2).Value
			Dim rows = ListData.ResolveList(DataSource)
			Dim groups As New Dictionary(Of String, List(Of Double))
			Dim order As New List(Of String)
			For Each r In rows
				Dim a = ListData.GetValue(r, ArgumentDataMember)
				Dim key = ArgumentText(a, unit)
				Dim v = ListData.GetValue(r, valueField)
				If Not groups.ContainsKey(key) Then
					groups(key) = New List(Of Double)
					order.Add(key)
				End If
				If v IsNot Nothing AndAlso IsNumeric(v) Then groups(key).Add(Convert.ToDouble(v))
			Next
			Return order.Select(Function(k) New SeriesPoint(k, If(fn = "COUNT", groups(k).Count, If(fn = "AVERAGE" AndAlso groups(k).Count > 0, groups(k).Average(), groups(k).Sum())))).ToList()
		End Function

		Friend Shared Function ArgumentText(a As Object, unit As DateTimeMeasurementUnit) As String
			If TypeOf a Is Date Then
				Dim d = DirectCast(a, Date)
				Select Case unit
					Case DateTimeMeasurementUnit.Year : Return d.ToString("yyyy")
					' Quarter groups by month in this stub, so January and February dates become
					' separate points, while DevExpress puts them in one quarter.
					Case DateTimeMeasurementUnit.Month, DateTimeMeasurementUnit.Quarter : Return d.ToString("yyyy-MM")
					Case DateTimeMeasurementUnit.Week : Return d.AddDays(-CInt(d.DayOfWeek)).ToShortDateString()
				End Select
				Return d.ToShortDateString()
			End If
			Return If(a, "").ToString()
		End Function
	End Class

	Public Class SeriesCollection
		Inherits List(Of Series)
		Default Public Overloads ReadOnly Property Item(name As String) As Series
			Get
				Return Me.FirstOrDefault(Function(s) s.Name = name)
			End Get
		End Property
	End Class

	Public Class PaletteEntry
		Public Sub New(color As Color, color2 As Color)
			Me.Color = color
			Me.Color2 = color2
		End Sub
		Public ReadOnly Property Color As Color
		Public ReadOnly Property Color2 As Color
	End Class

	Public Class Palette
		''' <summary>
		''' The scaleMode argument is dropped and nothing keeps it, unlike the DevExpress Palette,
		''' which exposes it as a ScaleMode property.
		''' </summary>
		Public Sub New(name As String, scaleMode As PaletteScaleMode, entries As PaletteEntry())
			Me.Name = name
			Me.Entries = entries
		End Sub
		Public ReadOnly Property Name As String
		Public ReadOnly Property Entries As PaletteEntry()
	End Class

	Public Class PaletteRepository
		Inherits Dictionary(Of String, Palette)
	End Class

	Public Class Legend
		Public Property Name As String = ""
		Public Property MaxHorizontalPercentage As Double = 100
		Public Property AlignmentHorizontal As LegendAlignmentHorizontal = LegendAlignmentHorizontal.RightOutside
		Public Property AlignmentVertical As LegendAlignmentVertical
		Public Property BackColor As Color
		Public ReadOnly Property Border As New BorderOptions()
		Public Property Direction As LegendDirection
		Public Property EquallySpacedItems As Boolean
		Public Property MarkerSize As Size
		Public Property Visibility As DefaultBoolean
	End Class

	Public Class ChartControl
		Inherits Control
		Implements ISupportInitialize
		Private fInit As Integer

		Public Sub New()
			DoubleBuffered = True
			BackColor = Color.White
			Diagram = New XYDiagram()
		End Sub

		Public ReadOnly Property Series As New SeriesCollection()
		Public ReadOnly Property SeriesTemplate As New SeriesTemplate()
		Public ReadOnly Property Legend As New Legend()
		Public ReadOnly Property PaletteRepository As New PaletteRepository()
		Public Property Diagram As Diagram
		Public Property DataSource As Object
		Public Property SeriesDataMember As String = ""
		Public Property AppearanceName As String = ""
		Public Property PaletteName As String = ""

		Public Property SeriesSerializable As Series()
			Get
				Return Series.ToArray()
			End Get
			Set(value As Series())
				Series.Clear()
				Series.AddRange(value)
				Invalidate()
			End Set
		End Property

		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
			fInit += 1
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
			fInit = Math.Max(0, fInit - 1)
			Invalidate()
		End Sub
		Public Sub RefreshData()
			Invalidate()
		End Sub

		Public Sub SaveToStream(stream As IO.Stream)
			Dim w As New IO.StreamWriter(stream)
			' Only five series-template values are written, as one line joined by "|", whereas
			' DevExpress saves the whole chart layout as XML.
			w.Write(String.Join("|", SeriesTemplate.ArgumentDataMember, SeriesTemplate.ValueDataMembersSerializable, SeriesDataMember, If(TypeOf SeriesTemplate.View Is LineSeriesView, "Line", If(TypeOf SeriesTemplate.View Is PointSeriesView, "Point", "Bar")), SeriesTemplate.Label.Visible))
			w.Flush()
		End Sub

		Public Sub LoadFromStream(stream As IO.Stream)
			Dim p = New IO.StreamReader(stream).ReadToEnd().Split("|"c)
			' Input with fewer than five fields is skipped silently. Nothing beyond these five
			' values is restored, unlike the full layout that DevExpress loads.
			If p.Length < 5 Then Return
			SeriesTemplate.ArgumentDataMember = p(0)
			SeriesTemplate.ValueDataMembersSerializable = p(1)
			SeriesDataMember = p(2)
			SeriesTemplate.ChangeView(If(p(3) = "Line", ViewType.Line, If(p(3) = "Point", ViewType.Point, ViewType.Bar)))
			SeriesTemplate.Label.Visible = CBool(p(4))
			Invalidate()
		End Sub

		Public Sub ExportToImage(path As String, format As Imaging.ImageFormat)
			Using b = RenderImage()
				b.Save(path, format)
			End Using
		End Sub

		Public Sub ExportToImage(stream As IO.Stream, format As Imaging.ImageFormat)
			Using b = RenderImage()
				' A request for Emf is written as Png in this stub, whereas DevExpress can export
				' a metafile.
				b.Save(stream, If(format.Equals(Imaging.ImageFormat.Emf), Imaging.ImageFormat.Png, format))
			End Using
		End Sub

		Private Function RenderImage() As Bitmap
			Dim b As New Bitmap(Math.Max(1, Width), Math.Max(1, Height))
			Using g = Graphics.FromImage(b)
				g.Clear(BackColor)
				Draw(g, New Rectangle(0, 0, b.Width, b.Height))
			End Using
			Return b
		End Function

		' The series to draw with their points: the chart's Series, or one per SeriesDataMember value.
		Friend Function GetSeriesPoints() As List(Of KeyValuePair(Of String, List(Of SeriesPoint)))
			Dim unit = If(TryCast(Diagram, XYDiagram)?.AxisX.DateTimeMeasureUnit, DateTimeMeasurementUnit.Day)
			Dim result As New List(Of KeyValuePair(Of String, List(Of SeriesPoint)))
			For Each s In Series.Where(Function(x) x.Visible)
				result.Add(New KeyValuePair(Of String, List(Of SeriesPoint))(If(s.LegendText <> "", s.LegendText, s.Name), s.GetPoints(unit)))
			Next
			If DataSource IsNot Nothing AndAlso SeriesDataMember <> "" Then
				Dim bySeries As New Dictionary(Of String, Series)
				For Each r In ListData.ResolveList(DataSource)
					Dim key = If(ListData.GetValue(r, SeriesDataMember), "").ToString()
					If Not bySeries.ContainsKey(key) Then
						Dim s As New Series With {.Name = key, .DataSource = New ArrayList()}
						SeriesTemplate.CopyTo(s)
						bySeries.Add(key, s)
					End If
					DirectCast(bySeries(key).DataSource, ArrayList).Add(r)
				Next
				For Each kv In bySeries
					result.Add(New KeyValuePair(Of String, List(Of SeriesPoint))(kv.Key, kv.Value.GetPoints(unit)))
				Next
			End If
			Return result
		End Function

		Private Function Colors() As Color()
			Dim p As Palette = Nothing
			If PaletteName <> "" AndAlso PaletteRepository.TryGetValue(PaletteName, p) Then Return p.Entries.Select(Function(e) e.Color).ToArray()
			Return {Color.SteelBlue, Color.IndianRed, Color.Goldenrod, Color.SeaGreen, Color.MediumPurple, Color.DarkOrange, Color.Teal, Color.SlateGray}
		End Function

		Private Sub Draw(g As Graphics, bounds As Rectangle)
			Dim data = GetSeriesPoints()
			Dim args = data.SelectMany(Function(d) d.Value.Select(Function(p) p.Argument)).Distinct().ToList()
			Dim pal = Colors()
			Dim font = Me.Font
			Dim legendH = If(data.Count > 0, 18, 0)
			Dim x = bounds.X + 4
			For i = 0 To data.Count - 1
				Using br As New SolidBrush(pal(i Mod pal.Length))
					g.FillRectangle(br, x, bounds.Y + 4, 10, 10)
				End Using
				g.DrawString(data(i).Key, font, Brushes.Black, x + 12, bounds.Y + 2)
				x += CInt(g.MeasureString(data(i).Key, font).Width) + 24
			Next
			Dim plot As New Rectangle(bounds.X + 50, bounds.Y + legendH + 8, bounds.Width - 60, bounds.Height - legendH - 40)
			If plot.Width <= 0 OrElse plot.Height <= 0 Then Return
			g.DrawLine(Pens.Gray, plot.Left, plot.Bottom, plot.Right, plot.Bottom)
			g.DrawLine(Pens.Gray, plot.Left, plot.Top, plot.Left, plot.Bottom)
			If args.Count = 0 Then
				g.DrawString("No data", font, Brushes.Gray, plot.Left + 10, plot.Top + 10)
				Return
			End If
			Dim max = Math.Max(1.0, data.SelectMany(Function(d) d.Value.Select(Function(p) If(p.Values.Length > 0, p.Values(0), 0))).DefaultIfEmpty(0).Max())
			Dim nf = If(TryCast(Diagram, XYDiagram)?.AxisY.NumericOptions, New NumericOptions())
			g.DrawString(nf.FormatValue(max), font, Brushes.Black, bounds.X + 2, plot.Top - 6)
			Dim slot = plot.Width / args.Count
			Dim barW = Math.Max(1.0F, CSng(slot * 0.8 / Math.Max(1, data.Count)))
			For ai = 0 To args.Count - 1
				Dim sx = plot.Left + CSng(ai * slot + slot * 0.1)
				For si = 0 To data.Count - 1
					Dim p = data(si).Value.FirstOrDefault(Function(q) q.Argument = args(ai))
					If p Is Nothing OrElse p.Values.Length = 0 Then Continue For
					Dim h = CSng(plot.Height * Math.Max(0, p.Values(0)) / max)
					Using br As New SolidBrush(pal(si Mod pal.Length))
						g.FillRectangle(br, sx + si * barW, plot.Bottom - h, barW - 1, h)
					End Using
				Next
				If args.Count <= 40 OrElse ai Mod CInt(Math.Ceiling(args.Count / 40)) = 0 Then g.DrawString(args(ai), font, Brushes.Black, sx, plot.Bottom + 2)
			Next
		End Sub

		Protected Overrides Sub OnPaint(e As PaintEventArgs)
			MyBase.OnPaint(e)
			If fInit > 0 Then Return
			Try
				Draw(e.Graphics, ClientRectangle)
			Catch ex As Exception
				e.Graphics.DrawString(ex.Message, Font, Brushes.Red, 4, 4)
			End Try
		End Sub

		Protected Overrides Sub OnResize(e As EventArgs)
			MyBase.OnResize(e)
			Invalidate()
		End Sub
	End Class
End Namespace
