' Stand-in for DevExpress XtraPivotGrid (not served here): groups its DataSource rows by the visible
' row-area and column-area fields and shows the data-area fields' summaries in a table; it serves the
' same cells to a chart (Series/Arguments/Values) and writes them to a spreadsheet file.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Internal

Namespace DevExpress.XtraPivotGrid
	Public Enum PivotArea
		RowArea
		ColumnArea
		FilterArea
		DataArea
	End Enum
	<Flags>
	Public Enum PivotGridAllowedAreas
		None = 0
		RowArea = 1
		ColumnArea = 2
		FilterArea = 4
		DataArea = 8
		All = 15
	End Enum
	Public Enum PivotGroupInterval
		[Default]
		[Date]
		DateDay
		DateDayOfWeek
		DateMonth
		DateQuarter
		DateYear
	End Enum
	Public Enum PivotChartFieldValuesProvideMode
		[Default]
		Value
		DisplayText
	End Enum

	Public Class PivotGridField
		Inherits Component
		Private fArea As PivotArea = PivotArea.FilterArea
		Private fVisible As Boolean = True
		Friend Owner As PivotGridControl
		Public Sub New()
		End Sub
		Public Sub New(fieldName As String, area As PivotArea)
			Me.FieldName = fieldName
			fArea = area
		End Sub
		Public Property FieldName As String = ""
		Public Property Caption As String = ""
		Public Property Name As String = ""
		Public Property AreaIndex As Integer
		Public Property GroupInterval As PivotGroupInterval
		Public Property UnboundFieldName As String = ""
		Public Property AllowedAreas As PivotGridAllowedAreas = PivotGridAllowedAreas.All
		''' <summary>
		''' SummaryType values other than Count, Average, Min and Max fall through to Sum in
		''' Summarize, so StdDev or Var give a plain sum in this stub rather than the DevExpress
		''' statistic.
		''' </summary>
		Public Property SummaryType As DevExpress.Data.PivotGrid.PivotSummaryType = DevExpress.Data.PivotGrid.PivotSummaryType.Sum
		Public ReadOnly Property CellFormat As New FormatInfo()
		Public ReadOnly Property ValueFormat As New FormatInfo()
		''' <summary>
		''' GrandTotalCellFormat is never read, because BuildTable makes no totals or grand totals,
		''' whereas the DevExpress pivot grid shows grand totals by default.
		''' </summary>
		Public ReadOnly Property GrandTotalCellFormat As New FormatInfo()
		Public Property Area As PivotArea
			Get
				Return fArea
			End Get
			Set(value As PivotArea)
				If value = fArea Then Return
				fArea = value
				Owner?.OnFieldAreaChanged(Me)
			End Set
		End Property
		Public Property Visible As Boolean
			Get
				Return fVisible
			End Get
			Set(value As Boolean)
				fVisible = value
				Owner?.RefreshData()
			End Set
		End Property
		Public ReadOnly Property DataType As Type
			Get
				If Owner Is Nothing Then Return GetType(Object)
				Dim l = ListData.ResolveList(Owner.DataSource)
				Dim p = ListData.GetProperties(l).Find(FieldName, True)
				Return If(p Is Nothing, GetType(Object), If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType))
			End Get
		End Property
		Friend ReadOnly Property DisplayCaption As String
			Get
				Return If(Caption <> "", Caption, FieldName)
			End Get
		End Property
		' The row's value of this field, grouped by GroupInterval.
		Friend Function GroupValue(row As Object) As Object
			Dim v = ListData.GetValue(row, FieldName)
			If TypeOf v Is Date Then
				Dim d = DirectCast(v, Date)
				Select Case GroupInterval
					Case PivotGroupInterval.DateYear : Return d.Year
					Case PivotGroupInterval.DateMonth : Return d.Month
					Case PivotGroupInterval.DateQuarter : Return (d.Month - 1) \ 3 + 1
					Case PivotGroupInterval.DateDay : Return d.Day
					Case PivotGroupInterval.DateDayOfWeek : Return d.DayOfWeek
					Case PivotGroupInterval.Date : Return d.Date
				End Select
			End If
			Return v
		End Function
		Friend Function ValueText(v As Object) As String
			If GroupInterval = PivotGroupInterval.DateMonth AndAlso TypeOf v Is Integer Then Return Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(CInt(v))
			If GroupInterval = PivotGroupInterval.DateQuarter AndAlso v IsNot Nothing Then Return "Q" & v.ToString()
			If v Is Nothing Then Return ""
			Return If(ValueFormat.FormatString <> "", ListData.FormatValue(v, ValueFormat.FormatString), ListData.FormatValue(v, Nothing))
		End Function
		Friend Function Summarize(rows As IEnumerable(Of Object)) As Object
			Dim vals = rows.Select(Function(r) ListData.GetValue(r, FieldName)).Where(Function(v) v IsNot Nothing).ToList()
			Dim nums = vals.Where(Function(v) IsNumeric(v) AndAlso Not TypeOf v Is String).Select(Function(v) Convert.ToDecimal(v)).ToList()
			Select Case SummaryType
				Case DevExpress.Data.PivotGrid.PivotSummaryType.Count : Return vals.Count
				Case DevExpress.Data.PivotGrid.PivotSummaryType.Average : Return If(nums.Count = 0, CType(Nothing, Object), nums.Average())
				Case DevExpress.Data.PivotGrid.PivotSummaryType.Min : Return If(nums.Count = 0, CType(Nothing, Object), nums.Min())
				Case DevExpress.Data.PivotGrid.PivotSummaryType.Max : Return If(nums.Count = 0, CType(Nothing, Object), nums.Max())
			End Select
			Return nums.Sum()
		End Function
	End Class

	Public Class PivotGridFieldCollection
		Inherits ObjectModel.Collection(Of PivotGridField)
		Private ReadOnly fOwner As PivotGridControl
		Friend Sub New(owner As PivotGridControl)
			fOwner = owner
		End Sub
		Default Public Overloads ReadOnly Property Item(fieldName As String) As PivotGridField
			Get
				Return Me.FirstOrDefault(Function(f) f.FieldName = fieldName OrElse f.Name = fieldName)
			End Get
		End Property
		Public Sub AddRange(fields As PivotGridField())
			For Each f In fields
				Add(f)
			Next
		End Sub
		Protected Overrides Sub InsertItem(index As Integer, item As PivotGridField)
			MyBase.InsertItem(index, item)
			item.Owner = fOwner
			fOwner.RefreshData()
		End Sub
	End Class

	Public Class PivotFieldEventArgs
		Inherits EventArgs
		Public Sub New(field As PivotGridField)
			Me.Field = field
		End Sub
		Public ReadOnly Property Field As PivotGridField
	End Class
	Public Delegate Sub PivotFieldEventHandler(sender As Object, e As PivotFieldEventArgs)

	Public Class PivotGridOptionsChartDataSource
		Public Property ProvideDataByColumns As Boolean = True
		Public Property FieldValuesProvideMode As PivotChartFieldValuesProvideMode
		''' <summary>
		''' The totals, value-provide mode and selection options are ignored by GetList; only
		''' ProvideDataByColumns is read here.
		''' </summary>
		Public Property ProvideColumnGrandTotals As Boolean
		Public Property ProvideColumnTotals As Boolean
		Public Property ProvideRowGrandTotals As Boolean
		Public Property ProvideRowTotals As Boolean
		Public Property SelectionOnly As Boolean
	End Class

	Public Class PivotGridOptionsLayout
		Public ReadOnly Property Columns As New DevExpress.XtraGrid.Views.Base.OptionsColumnLayout()
		Public Property StoreAllOptions As Boolean
		Public Property StoreAppearance As Boolean
		Public Property StoreFormatRules As Boolean
		Public Property StoreVisualOptions As Boolean
		Public Sub Assign(source As PivotGridOptionsLayout)
			StoreAllOptions = source.StoreAllOptions
			StoreAppearance = source.StoreAppearance
			StoreFormatRules = source.StoreFormatRules
			StoreVisualOptions = source.StoreVisualOptions
			Columns.AddNewColumns = source.Columns.AddNewColumns
			Columns.RemoveOldColumns = source.Columns.RemoveOldColumns
			Columns.StoreAllOptions = source.Columns.StoreAllOptions
		End Sub
	End Class

	Public Class PivotGridControl
		Inherits UserControl
		Implements ISupportInitialize, IListSource

		Private fDataSource As Object
		Private ReadOnly fGrid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .RowHeadersVisible = False, .BackgroundColor = SystemColors.Window}
		Private fInit As Integer

		Public Sub New()
			Fields = New PivotGridFieldCollection(Me)
			Controls.Add(fGrid)
			AddHandler fGrid.DataBindingComplete, Sub()
				Dim t = TryCast(fGrid.DataSource, DataTable)
				If t Is Nothing Then Return
				For Each c As DataGridViewColumn In fGrid.Columns
					c.HeaderText = t.Columns(c.DataPropertyName).Caption
				Next
			End Sub
		End Sub

		Public ReadOnly Property Fields As PivotGridFieldCollection
		Public ReadOnly Property OptionsChartDataSource As New PivotGridOptionsChartDataSource()
		Public ReadOnly Property OptionsLayout As New PivotGridOptionsLayout()
		Public Property CustomizationFormBounds As New Rectangle(0, 0, 300, 400)

		Public Event FieldAreaChanged As PivotFieldEventHandler
		Public Event DataSourceChanged As EventHandler

		Public Property DataSource As Object
			Get
				Return fDataSource
			End Get
			Set(value As Object)
				fDataSource = value
				RefreshData()
				RaiseEvent DataSourceChanged(Me, EventArgs.Empty)
			End Set
		End Property

		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
			fInit += 1
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
			fInit = Math.Max(0, fInit - 1)
			RefreshData()
		End Sub
		Public Sub BeginUpdate()
			BeginInit()
		End Sub
		Public Sub EndUpdate()
			EndInit()
		End Sub

		Friend Sub OnFieldAreaChanged(f As PivotGridField)
			RefreshData()
			RaiseEvent FieldAreaChanged(Me, New PivotFieldEventArgs(f))
		End Sub

		Private Function AreaFields(area As PivotArea) As List(Of PivotGridField)
			Return Fields.Where(Function(f) f.Visible AndAlso f.Area = area).OrderBy(Function(f) f.AreaIndex).ToList()
		End Function

		' Row keys x column keys, each data field summarised per cell.
		Friend Function BuildTable() As DataTable
			' FilterArea fields are never used and no filter values exist in this stub, so every
			' row of the data source is counted, unlike DevExpress, where filter-area fields can
			' narrow the data.
			Dim rowsF = AreaFields(PivotArea.RowArea)
			Dim colsF = AreaFields(PivotArea.ColumnArea)
			Dim dataF = AreaFields(PivotArea.DataArea)
			Dim t As New DataTable()
			For Each f In rowsF
				t.Columns.Add(f.DisplayCaption & "#" & t.Columns.Count, GetType(String)).Caption = f.DisplayCaption
			Next
			Dim rows = ListData.ResolveList(fDataSource).Cast(Of Object)().ToList()
			Dim cmp = Comparer(Of Object).Create(AddressOf ListData.Compare)
			Dim colKeys = rows.GroupBy(Function(r) Key(colsF, r)).Select(Function(g) g.First()).OrderBy(Function(r) colsF.Select(Function(f) f.GroupValue(r)).ToArray(), Comparer(Of Object()).Create(Function(a, b) Enumerable.Range(0, a.Length).Select(Function(i) cmp.Compare(a(i), b(i))).FirstOrDefault(Function(c) c <> 0))).ToList()
			Dim colNames As New List(Of String)
			For Each c In colKeys
				For Each d In dataF
					Dim name = String.Join(" | ", colsF.Select(Function(f) f.ValueText(f.GroupValue(c))).Concat(If(dataF.Count > 1 OrElse colsF.Count = 0, {d.DisplayCaption}, New String() {})))
					colNames.Add(name)
					t.Columns.Add(name & "#" & t.Columns.Count, GetType(String)).Caption = name
				Next
			Next
			For Each g In rows.GroupBy(Function(r) Key(rowsF, r)).OrderBy(Function(x) rowsF.Select(Function(f) f.GroupValue(x.First())).ToArray(), Comparer(Of Object()).Create(Function(a, b) Enumerable.Range(0, a.Length).Select(Function(i) cmp.Compare(a(i), b(i))).FirstOrDefault(Function(c) c <> 0)))
				Dim values As New List(Of Object)
				For Each f In rowsF
					values.Add(f.ValueText(f.GroupValue(g.First())))
				Next
				For Each c In colKeys
					Dim ck = Key(colsF, c)
					Dim cell = g.Where(Function(r) Key(colsF, r) = ck).ToList()
					For Each d In dataF
						values.Add(If(cell.Count = 0, "", ListData.FormatValue(d.Summarize(cell), d.CellFormat.FormatString)))
					Next
				Next
				t.Rows.Add(values.ToArray())
			Next
			Return t
		End Function

		Private Shared Function Key(fields As List(Of PivotGridField), row As Object) As String
			Return String.Join(ChrW(1), fields.Select(Function(f) If(f.GroupValue(row), "").ToString()))
		End Function

		Public Sub RefreshData()
			If fInit > 0 Then Return
			fGrid.DataSource = BuildTable()
		End Sub

		' The chart data: one row per (column key, row key, data field) cell.
		Private Function GetList() As IList Implements IListSource.GetList
			Dim t As New DataTable()
			t.Columns.Add("Series", GetType(String))
			t.Columns.Add("Arguments", GetType(String))
			t.Columns.Add("Values", GetType(Double))
			Dim pivot = BuildTable()
			Dim rowCols = AreaFields(PivotArea.RowArea).Count
			For Each r As DataRow In pivot.Rows
				Dim arg = String.Join(" | ", Enumerable.Range(0, rowCols).Select(Function(i) r(i).ToString()))
				For i = rowCols To pivot.Columns.Count - 1
					Dim v As Double
					' Chart values are parsed back from the formatted cell text, so a cell whose
					' CellFormat output is not a number in the current culture gives no chart
					' point; DevExpress provides the summary values themselves.
					If Double.TryParse(r(i).ToString(), Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, v) Then
						If OptionsChartDataSource.ProvideDataByColumns Then
							t.Rows.Add(pivot.Columns(i).Caption, arg, v)
						Else
							t.Rows.Add(arg, pivot.Columns(i).Caption, v)
						End If
					End If
				Next
			Next
			Return t.DefaultView
		End Function

		Private ReadOnly Property ContainsListCollection As Boolean Implements IListSource.ContainsListCollection
			Get
				Return False
			End Get
		End Property

		Public Sub ExportToXls(path As String)
			Dim t = BuildTable()
			Dim rows As New List(Of String()) From {t.Columns.Cast(Of DataColumn)().Select(Function(c) c.Caption).ToArray()}
			rows.AddRange(t.Rows.Cast(Of DataRow)().Select(Function(r) r.ItemArray.Select(Function(v) v.ToString()).ToArray()))
			Using fs = IO.File.Create(path)
				GridExport.WriteXlsx(rows, fs)
			End Using
		End Sub

		''' <summary>
		''' The options argument is ignored, and the layout is one tab-separated text line per field
		''' (name, field name, area, area index, visibility), not the XML layout format DevExpress
		''' writes.
		''' </summary>
		Public Sub SaveLayoutToStream(stream As IO.Stream, options As PivotGridOptionsLayout)
			Dim w As New IO.StreamWriter(stream)
			For Each f In Fields
				w.WriteLine(String.Join(vbTab, f.Name, f.FieldName, CInt(f.Area), f.AreaIndex, f.Visible))
			Next
			w.Flush()
		End Sub

		''' <summary>
		''' The options argument is ignored, and lines with fewer than five parts or matching no
		''' field by both Name and FieldName are skipped, so the fields they would set keep their
		''' current settings.
		''' </summary>
		Public Sub RestoreLayoutFromStream(stream As IO.Stream, options As PivotGridOptionsLayout)
			BeginUpdate()
			For Each line In New IO.StreamReader(stream).ReadToEnd().Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
				Dim p = line.Split(ControlChars.Tab)
				If p.Length < 5 Then Continue For
				Dim f = Fields.FirstOrDefault(Function(x) x.Name = p(0) AndAlso x.FieldName = p(1))
				If f Is Nothing Then Continue For
				f.Area = CType(CInt(p(2)), PivotArea)
				f.AreaIndex = CInt(p(3))
				f.Visible = CBool(p(4))
			Next
			EndUpdate()
		End Sub

		' A small window listing the fields with their area and visibility.
		Public Sub FieldsCustomization(location As Point)
			Dim frm As New Form With {.Text = "Field List", .FormBorderStyle = FormBorderStyle.SizableToolWindow, .StartPosition = FormStartPosition.Manual, .Location = location, .Size = CustomizationFormBounds.Size, .ShowInTaskbar = False}
			Dim list As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .RowHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
			list.Columns.Add(New DataGridViewTextBoxColumn With {.HeaderText = "Field", .ReadOnly = True})
			Dim area As New DataGridViewComboBoxColumn With {.HeaderText = "Area", .DataSource = [Enum].GetValues(GetType(PivotArea)), .ValueType = GetType(PivotArea)}
			list.Columns.Add(area)
			list.Columns.Add(New DataGridViewCheckBoxColumn With {.HeaderText = "Visible"})
			For Each f In Fields
				list.Rows.Add(f.DisplayCaption, f.Area, f.Visible)
			Next
			AddHandler list.CurrentCellDirtyStateChanged, Sub() list.CommitEdit(DataGridViewDataErrorContexts.Commit)
			AddHandler list.CellValueChanged, Sub(s, e)
				If e.RowIndex < 0 Then Return
				Dim f = Fields(e.RowIndex)
				If e.ColumnIndex = 1 Then f.Area = CType(list.Rows(e.RowIndex).Cells(1).Value, PivotArea)
				If e.ColumnIndex = 2 Then f.Visible = CBool(list.Rows(e.RowIndex).Cells(2).Value)
			End Sub
			frm.Controls.Add(list)
			frm.Show(FindForm())
		End Sub
	End Class
End Namespace
