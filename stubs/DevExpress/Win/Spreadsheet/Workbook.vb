' Stand-in for DevExpress.Spreadsheet (not served here): a workbook of sheets of cell values, read from .xlsx/.xlsm
' through ClosedXML and from .xls through ExcelDataReader, and written as .xlsx through ClosedXML.
Imports ClosedXML.Excel

Namespace DevExpress.Spreadsheet
	Public Enum DocumentFormat
		Undefined
		Xlsx
		Xlsm
		Xls
		Csv
	End Enum

	' One cell's value: text, number, date, boolean or empty.
	Public Class CellValue
		Private ReadOnly fValue As Object
		Public Sub New(value As Object)
			fValue = If(TypeOf value Is DBNull, Nothing, value)
		End Sub
		Public Shared ReadOnly Property Empty As New CellValue(Nothing)
		Friend ReadOnly Property Raw As Object
			Get
				Return fValue
			End Get
		End Property
		Public ReadOnly Property IsEmpty As Boolean
			Get
				Return fValue Is Nothing OrElse (TypeOf fValue Is String AndAlso CStr(fValue) = "")
			End Get
		End Property
		Public ReadOnly Property IsText As Boolean
			Get
				Return TypeOf fValue Is String
			End Get
		End Property
		Public ReadOnly Property IsNumeric As Boolean
			Get
				Return TypeOf fValue Is Double OrElse TypeOf fValue Is Integer OrElse TypeOf fValue Is Long OrElse TypeOf fValue Is Decimal OrElse TypeOf fValue Is Single
			End Get
		End Property
		Public ReadOnly Property IsDateTime As Boolean
			Get
				Return TypeOf fValue Is Date
			End Get
		End Property
		Public ReadOnly Property IsBoolean As Boolean
			Get
				Return TypeOf fValue Is Boolean
			End Get
		End Property
		' The text of a text cell; Nothing for other cells.
		Public ReadOnly Property TextValue As String
			Get
				Return TryCast(fValue, String)
			End Get
		End Property
		Public ReadOnly Property NumericValue As Double
			Get
				Return If(IsNumeric, Convert.ToDouble(fValue), If(IsDateTime, CDate(fValue).ToOADate(), 0))
			End Get
		End Property
		Public ReadOnly Property DateTimeValue As Date
			Get
				Return If(IsDateTime, CDate(fValue), If(IsNumeric, Date.FromOADate(NumericValue), Date.MinValue))
			End Get
		End Property
		Public ReadOnly Property BooleanValue As Boolean
			Get
				Return IsBoolean AndAlso CBool(fValue)
			End Get
		End Property
		Public Overrides Function ToString() As String
			If fValue Is Nothing Then Return ""
			If IsNumeric Then Return NumericValue.ToString(Globalization.CultureInfo.CurrentCulture)
			Return fValue.ToString()
		End Function
		Public Shared Widening Operator CType(value As String) As CellValue
			Return New CellValue(value)
		End Operator
		Public Shared Widening Operator CType(value As Double) As CellValue
			Return New CellValue(value)
		End Operator
		Public Shared Widening Operator CType(value As Date) As CellValue
			Return New CellValue(value)
		End Operator
		Public Shared Widening Operator CType(value As Boolean) As CellValue
			Return New CellValue(value)
		End Operator
		Public Shared Function FromObject(value As Object) As CellValue
			Return New CellValue(value)
		End Function
	End Class

	Public Class CellRange
		Protected ReadOnly Sheet As Worksheet
		Friend Sub New(sheet As Worksheet, top As Integer, left As Integer, bottom As Integer, right As Integer)
			Me.Sheet = sheet
			TopRowIndex = top : LeftColumnIndex = left : BottomRowIndex = bottom : RightColumnIndex = right
		End Sub
		Public ReadOnly Property TopRowIndex As Integer
		Public ReadOnly Property LeftColumnIndex As Integer
		Public ReadOnly Property BottomRowIndex As Integer
		Public ReadOnly Property RightColumnIndex As Integer
		Public ReadOnly Property RowCount As Integer
			Get
				Return Math.Max(0, BottomRowIndex - TopRowIndex + 1)
			End Get
		End Property
		Public ReadOnly Property ColumnCount As Integer
			Get
				Return Math.Max(0, RightColumnIndex - LeftColumnIndex + 1)
			End Get
		End Property
		' The value of the range's top-left cell.
		Public Property Value As CellValue
			Get
				Return Sheet.GetValue(TopRowIndex, LeftColumnIndex)
			End Get
			Set(v As CellValue)
				For r = TopRowIndex To BottomRowIndex
					For c = LeftColumnIndex To RightColumnIndex
						Sheet.SetValue(r, c, v)
					Next
				Next
			End Set
		End Property
		Default Public ReadOnly Property Item(row As Integer, column As Integer) As CellRange
			Get
				Return Sheet(TopRowIndex + row, LeftColumnIndex + column)
			End Get
		End Property
	End Class

	Public Class Row
		Inherits CellRange
		Friend Sub New(sheet As Worksheet, index As Integer)
			MyBase.New(sheet, index, 0, index, 16383)
		End Sub
		Default Public Overloads ReadOnly Property Item(column As Integer) As CellRange
			Get
				Return Sheet(TopRowIndex, column)
			End Get
		End Property
	End Class

	Public Class Column
		Inherits CellRange
		Friend Sub New(sheet As Worksheet, index As Integer)
			MyBase.New(sheet, 0, index, 1048575, index)
		End Sub
		' Widens the column to its content when the workbook is saved.
		Public Sub AutoFit()
			Sheet.AutoFitColumns.Add(LeftColumnIndex)
		End Sub
	End Class

	Public Class RowCollection
		Private ReadOnly fSheet As Worksheet
		Friend Sub New(sheet As Worksheet)
			fSheet = sheet
		End Sub
		Default Public ReadOnly Property Item(index As Integer) As Row
			Get
				Return New Row(fSheet, index)
			End Get
		End Property
	End Class

	Public Class ColumnCollection
		Private ReadOnly fSheet As Worksheet
		Friend Sub New(sheet As Worksheet)
			fSheet = sheet
		End Sub
		Default Public ReadOnly Property Item(index As Integer) As Column
			Get
				Return New Column(fSheet, index)
			End Get
		End Property
	End Class

	Public Class Worksheet
		Private ReadOnly fCells As New Dictionary(Of Long, CellValue)
		Friend ReadOnly AutoFitColumns As New HashSet(Of Integer)

		Friend Sub New(name As String)
			Me.Name = name
			Rows = New RowCollection(Me)
			Columns = New ColumnCollection(Me)
		End Sub
		Public Property Name As String
		Public ReadOnly Property Rows As RowCollection
		Public ReadOnly Property Columns As ColumnCollection

		Private Shared Function Key(row As Integer, column As Integer) As Long
			Return CLng(row) * 20000L + column
		End Function
		Friend Function GetValue(row As Integer, column As Integer) As CellValue
			Dim v As CellValue = Nothing
			Return If(fCells.TryGetValue(Key(row, column), v), v, CellValue.Empty)
		End Function
		Friend Sub SetValue(row As Integer, column As Integer, value As CellValue)
			If value Is Nothing OrElse value.Raw Is Nothing Then
				fCells.Remove(Key(row, column))
			Else
				fCells(Key(row, column)) = value
			End If
		End Sub
		Friend ReadOnly Property Cells As IEnumerable(Of KeyValuePair(Of Point, CellValue))
			Get
				Return fCells.Select(Function(kv) New KeyValuePair(Of Point, CellValue)(New Point(CInt(kv.Key Mod 20000L), CInt(kv.Key \ 20000L)), kv.Value))
			End Get
		End Property

		Default Public ReadOnly Property Item(row As Integer, column As Integer) As CellRange
			Get
				Return New CellRange(Me, row, column, row, column)
			End Get
		End Property

		' From the first to the last used row and column.
		Public Function GetUsedRange() As CellRange
			If fCells.Count = 0 Then Return New CellRange(Me, 0, 0, 0, 0)
			Dim pts = Cells.Select(Function(kv) kv.Key).ToList()
			Return New CellRange(Me, pts.Min(Function(p) p.Y), pts.Min(Function(p) p.X), pts.Max(Function(p) p.Y), pts.Max(Function(p) p.X))
		End Function

		' A table with a column per range column, named from the header row when it has one.
		Public Function CreateDataTable(range As CellRange, rangeHasHeaders As Boolean) As DataTable
			Dim t As New DataTable(Name)
			For c = 0 To range.ColumnCount - 1
				Dim n = If(rangeHasHeaders, GetValue(range.TopRowIndex, range.LeftColumnIndex + c).ToString(), "")
				If n = "" Then n = "Column" & (c + 1)
				Dim unique = n
				Dim i = 1
				While t.Columns.Contains(unique)
					i += 1
					unique = n & i
				End While
				t.Columns.Add(unique, GetType(Object))
			Next
			Return t
		End Function
		Public Function CreateDataTableExporter(range As CellRange, table As DataTable, rangeHasHeaders As Boolean) As Export.DataTableExporter
			Return New Export.DataTableExporter(Me, range, table, rangeHasHeaders)
		End Function
	End Class

	Public Class WorksheetCollection
		Inherits List(Of Worksheet)
		Default Public Overloads ReadOnly Property Item(name As String) As Worksheet
			Get
				Dim s = Me.FirstOrDefault(Function(w) String.Equals(w.Name, name, StringComparison.OrdinalIgnoreCase))
				If s Is Nothing Then Throw New ArgumentException($"There is no worksheet named '{name}'.")
				Return s
			End Get
		End Property
		''' <summary>
		''' Accepts a name already in the collection, so two sheets may share one and the name
		''' indexer finds only the first; DevExpress rejects a duplicate sheet name with an
		''' exception.
		''' </summary>
		Public Overloads Function Add(name As String) As Worksheet
			Dim s As New Worksheet(name)
			MyBase.Add(s)
			Return s
		End Function
		Public Overloads Function Add() As Worksheet
			Return Add("Sheet" & (Count + 1))
		End Function
	End Class

	Public Class CustomDocumentProperties
		Private ReadOnly fValues As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
		Public ReadOnly Property Names As List(Of String)
			Get
				Return fValues.Keys.ToList()
			End Get
		End Property
		Default Public Property Item(name As String) As Object
			Get
				Dim v As Object = Nothing
				Return If(fValues.TryGetValue(name, v), v, Nothing)
			End Get
			Set(value As Object)
				fValues(name) = value
			End Set
		End Property
		Friend ReadOnly Property Values As Dictionary(Of String, Object)
			Get
				Return fValues
			End Get
		End Property
	End Class

	Public Class DocumentProperties
		Public ReadOnly Property Custom As New CustomDocumentProperties
		''' <summary>
		''' Title and Author are neither read by LoadDocument nor written by SaveDocument, and only
		''' custom properties travel with the file, whereas DevExpress loads and saves these too.
		''' </summary>
		Public Property Title As String = ""
		Public Property Author As String = ""
	End Class

	Public Class Workbook
		Implements IDisposable
		Public Sub New()
			Worksheets.Add("Sheet1")
		End Sub
		Public ReadOnly Property Worksheets As New WorksheetCollection
		Public ReadOnly Property Sheets As WorksheetCollection
			Get
				Return Worksheets
			End Get
		End Property
		Public ReadOnly Property DocumentProperties As New DocumentProperties

		Public Function LoadDocument(fileName As String) As Boolean
			Return LoadDocument(fileName, FormatOf(fileName))
		End Function
		' Reads every sheet's cell values (and custom document properties of .xlsx/.xlsm).
		Public Function LoadDocument(fileName As String, format As DocumentFormat) As Boolean
			Worksheets.Clear()
			DocumentProperties.Custom.Values.Clear()
			If format = DocumentFormat.Xls OrElse format = DocumentFormat.Csv Then
				LoadWithReader(fileName, format)
			Else
				' An .xlsm file also goes through ClosedXML, and only its cell values are kept, so
				' its macros are not carried into the workbook, unlike DevExpress, which keeps the
				' VBA project of an .xlsm document.
				Using wb As New XLWorkbook(fileName)
					For Each p In wb.CustomProperties
						DocumentProperties.Custom(p.Name) = p.Value
					Next
					For Each ws In wb.Worksheets
						Dim sheet = Worksheets.Add(ws.Name)
						For Each cell In ws.CellsUsed()
							sheet.SetValue(cell.Address.RowNumber - 1, cell.Address.ColumnNumber - 1, New CellValue(FromXL(cell.Value)))
						Next
					Next
				End Using
			End If
			Return True
		End Function

		Private Sub LoadWithReader(fileName As String, format As DocumentFormat)
			Using s = IO.File.OpenRead(fileName)
				Using r = If(format = DocumentFormat.Csv, ExcelDataReader.ExcelReaderFactory.CreateCsvReader(s), ExcelDataReader.ExcelReaderFactory.CreateReader(s))
					Do
						Dim sheet = Worksheets.Add(r.Name)
						Dim row = 0
						While r.Read()
							For c = 0 To r.FieldCount - 1
								sheet.SetValue(row, c, New CellValue(r.GetValue(c)))
							Next
							row += 1
						End While
					Loop While r.NextResult()
				End Using
			End Using
		End Sub

		Private Shared Function FromXL(v As XLCellValue) As Object
			If v.IsBlank Then Return Nothing
			If v.IsNumber Then Return v.GetNumber()
			If v.IsDateTime Then Return v.GetDateTime()
			If v.IsBoolean Then Return v.GetBoolean()
			If v.IsTimeSpan Then Return v.GetTimeSpan().TotalDays
			' Error cells load as empty and time spans as fractional day counts, whereas
			' DevExpress keeps an error as an error value.
			If v.IsError Then Return Nothing
			Return v.GetText()
		End Function

		Private Shared Function FormatOf(fileName As String) As DocumentFormat
			Select Case IO.Path.GetExtension(If(fileName, "")).ToLowerInvariant()
				Case ".xls" : Return DocumentFormat.Xls
				Case ".xlsm" : Return DocumentFormat.Xlsm
				Case ".csv" : Return DocumentFormat.Csv
				Case Else : Return DocumentFormat.Xlsx
			End Select
		End Function

		''' <summary>
		''' This overload always writes .xlsx, even for a name ending in .xls or .csv; DevExpress
		''' picks the format from the file name's extension here.
		''' </summary>
		Public Sub SaveDocument(fileName As String)
			SaveDocument(fileName, DocumentFormat.Xlsx)
		End Sub
		Public Sub SaveDocument(fileName As String, format As DocumentFormat)
			Using s = IO.File.Create(fileName)
				SaveDocument(s, format)
			End Using
		End Sub
		' Writes the workbook as .xlsx (with its custom document properties).
		Public Sub SaveDocument(stream As IO.Stream, format As DocumentFormat)
			Using wb As New XLWorkbook()
				For Each p In DocumentProperties.Custom.Values
					If p.Value IsNot Nothing Then wb.CustomProperties.Add(p.Key, p.Value.ToString())
				Next
				For Each sheet In Worksheets
					Dim ws = wb.Worksheets.Add(sheet.Name)
					For Each kv In sheet.Cells
						Dim cell = ws.Cell(kv.Key.Y + 1, kv.Key.X + 1)
						Dim v = kv.Value.Raw
						If TypeOf v Is String Then
							cell.Value = CStr(v)
						ElseIf TypeOf v Is Date Then
							cell.Value = CDate(v)
						ElseIf TypeOf v Is Boolean Then
							cell.Value = CBool(v)
						Else
							cell.Value = Convert.ToDouble(v)
						End If
					Next
					For Each c In sheet.AutoFitColumns
						ws.Column(c + 1).AdjustToContents()
					Next
				Next
				wb.SaveAs(stream)
			End Using
		End Sub

		Public Sub Dispose() Implements IDisposable.Dispose
		End Sub
	End Class
End Namespace

Namespace DevExpress.Spreadsheet.Export
	Public Enum DataTableExporterAction
		[Continue]
		SkipRow
		[Stop]
	End Enum

	Public Class CellValueConversionErrorEventArgs
		Inherits EventArgs
		Public Property Cell As CellRange
		Public Property CellValue As CellValue
		Public Property DataColumn As DataColumn
		Public Property DataTableValue As Object
		Public Property Action As DataTableExporterAction
	End Class
	Public Delegate Sub CellValueConversionErrorEventHandler(sender As Object, e As CellValueConversionErrorEventArgs)

	' Copies a range's rows (after the header row if it has one) into a DataTable, converting to its column types.
	Public Class DataTableExporter
		Private ReadOnly fSheet As Worksheet
		Private ReadOnly fRange As CellRange
		Private ReadOnly fTable As DataTable
		Private ReadOnly fHeaders As Boolean
		Friend Sub New(sheet As Worksheet, range As CellRange, table As DataTable, rangeHasHeaders As Boolean)
			fSheet = sheet : fRange = range : fTable = table : fHeaders = rangeHasHeaders
		End Sub
		Public Event CellValueConversionError As CellValueConversionErrorEventHandler

		Public Sub Export()
			For r = fRange.TopRowIndex + If(fHeaders, 1, 0) To fRange.BottomRowIndex
				Dim row = fTable.NewRow()
				Dim skip = False
				For c = 0 To Math.Min(fRange.ColumnCount, fTable.Columns.Count) - 1
					Dim v = fSheet(r, fRange.LeftColumnIndex + c).Value
					Dim col = fTable.Columns(c)
					Try
						row(c) = If(v.Raw Is Nothing, DBNull.Value, If(col.DataType Is GetType(Object), v.Raw, Convert.ChangeType(v.Raw, col.DataType)))
					Catch ex As Exception When TypeOf ex Is InvalidCastException OrElse TypeOf ex Is FormatException OrElse TypeOf ex Is OverflowException
						Dim e As New CellValueConversionErrorEventArgs With {.Cell = fSheet(r, fRange.LeftColumnIndex + c), .CellValue = v, .DataColumn = col, .Action = DataTableExporterAction.Continue}
						RaiseEvent CellValueConversionError(Me, e)
						If e.Action = DataTableExporterAction.Stop Then Return
						If e.Action = DataTableExporterAction.SkipRow Then skip = True
						row(c) = If(e.DataTableValue, DBNull.Value)
					End Try
				Next
				If Not skip Then fTable.Rows.Add(row)
			Next
		End Sub
	End Class
End Namespace
