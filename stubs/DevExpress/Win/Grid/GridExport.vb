' Stand-in for DevExpress grid export (not served here): writes a view's visible rows and columns,
' as shown, to XLSX (through ClosedXML) or to an HTML table.
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid.Internal
	Friend Module GridExport
		''' <summary>
		''' Only the header and the data rows are written, with no group rows, footer or styles,
		''' unlike the DevExpress exports, which also write groups, summaries and appearance.
		''' </summary>
		Public Function Table(view As ColumnView) As List(Of String())
			Dim cols = view.VisibleColumnsOrdered
			Dim rows As New List(Of String()) From {cols.Select(Function(c) c.GetCaption()).ToArray()}
			For h = 0 To view.DataRowCount - 1
				rows.Add(cols.Select(Function(c) view.GetRowCellDisplayText(h, c)).ToArray())
			Next
			Return rows
		End Function

		Public Sub ToXlsx(view As ColumnView, path As String)
			Using fs = IO.File.Create(path)
				ToXlsx(view, fs)
			End Using
		End Sub

		Public Sub ToXlsx(view As ColumnView, stream As IO.Stream)
			WriteXlsx(If(view Is Nothing, New List(Of String()), RawTable(view)), stream)
		End Sub

		' Header row of captions, then the rows' values (numbers and dates kept as such).
		Private Function RawTable(view As ColumnView) As List(Of Object())
			Dim cols = view.VisibleColumnsOrdered
			Dim rows As New List(Of Object()) From {cols.Select(Function(c) CObj(c.GetCaption())).ToArray()}
			For h = 0 To view.DataRowCount - 1
				Dim hh = h
				rows.Add(cols.Select(Function(c)
					Dim v = view.GetRowCellValue(hh, c)
					If c.ColumnEdit IsNot Nothing OrElse Not (IsNumeric(v) OrElse TypeOf v Is Date OrElse TypeOf v Is Boolean) OrElse TypeOf v Is String Then Return CObj(view.GetRowCellDisplayText(hh, c))
					Return v
				End Function).ToArray())
			Next
			Return rows
		End Function

		Public Sub WriteXlsx(rows As IEnumerable(Of Object()), stream As IO.Stream)
			Using wb As New ClosedXML.Excel.XLWorkbook()
				Dim ws = wb.Worksheets.Add("Sheet1")
				Dim r = 1
				For Each row In rows
					For c = 0 To row.Length - 1
						Dim v = row(c)
						Dim cell = ws.Cell(r, c + 1)
						If TypeOf v Is Date Then
							cell.Value = DirectCast(v, Date)
						ElseIf TypeOf v Is Boolean Then
							cell.Value = DirectCast(v, Boolean)
						ElseIf v IsNot Nothing AndAlso IsNumeric(v) AndAlso Not TypeOf v Is String Then
							cell.Value = Convert.ToDouble(v)
						Else
							cell.Value = If(v, "").ToString()
						End If
					Next
					If r = 1 Then ws.Row(1).Style.Font.Bold = True
					r += 1
				Next
				ws.Columns().AdjustToContents()
				wb.SaveAs(stream)
			End Using
		End Sub

		Public Sub WriteXlsx(rows As List(Of String()), stream As IO.Stream)
			WriteXlsx(rows.Select(Function(r) r.Cast(Of Object)().ToArray()), stream)
		End Sub

		Public Sub ToHtml(view As ColumnView, stream As IO.Stream)
			Dim sb As New Text.StringBuilder("<html><body><table border=""1"" cellspacing=""0"" cellpadding=""2"">")
			Dim first = True
			For Each row In Table(view)
				sb.Append("<tr>")
				For Each cell In row
					sb.Append(If(first, "<th>", "<td>")).Append(Net.WebUtility.HtmlEncode(cell)).Append(If(first, "</th>", "</td>"))
				Next
				sb.Append("</tr>")
				first = False
			Next
			sb.Append("</table></body></html>")
			Dim bytes = Text.Encoding.UTF8.GetBytes(sb.ToString())
			stream.Write(bytes, 0, bytes.Length)
		End Sub
	End Module
End Namespace
