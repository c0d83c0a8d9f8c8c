Imports System.IO
Imports System.IO.Compression

Namespace Data.Importer
	Public Class ProgressUpdateEventArgs
		Inherits EventArgs
		Public Property Message As String
		Public Property Log As Object
		Public Property CurrentProgress As Integer
		Public Property TotalProducts As Integer
	End Class

	Public Class BelnorexImportExceptionEventArgs
		Inherits EventArgs
		Public Property Message As String
		Public Property Exception As Exception
	End Class

	''' <summary>Common part of the importers: CSV tables read from a .csv file or the .csv entries of a .zip, progress and error events, cancelling.</summary>
	Public MustInherit Class BelnorexImporterBase
		''' <summary>
		''' Importers raise both events on the thread they run on.
		''' </summary>
		Public Event ProgressUpdate(sender As Object, e As ProgressUpdateEventArgs)
		Public Event ExceptionOccurred(sender As Object, e As BelnorexImportExceptionEventArgs)
		''' <summary>
		''' Importers check this before each row. Setting it makes them stop at the next row.
		''' </summary>
		Public Property CancelImport As Boolean

		''' <summary>The loaded tables by file name: a header row, then the data rows.</summary>
		Protected ReadOnly Tables As New Dictionary(Of String, List(Of String()))

		''' <summary>Reads the file (a .csv, or a .zip of .csv files); False (and an ExceptionOccurred) when it cannot be read.</summary>
		Public Function LoadFiles(path As String) As Boolean
			' Tables from any earlier load are dropped first.
			Tables.Clear()
			Try
				If String.Equals(IO.Path.GetExtension(path), ".zip", StringComparison.OrdinalIgnoreCase) Then
					Using archive As New ZipArchive(File.OpenRead(path), ZipArchiveMode.Read)
						' Only .csv entries are read. Entries are keyed by name without their
						' folder, so a later entry with the same name replaces an earlier one.
						For Each entry In archive.Entries.Where(Function(x) x.Name.EndsWith(".csv", StringComparison.OrdinalIgnoreCase))
							Using reader As New StreamReader(entry.Open())
								Tables(entry.Name) = ParseCsv(reader.ReadToEnd())
							End Using
						Next
					End Using
				Else
					Tables(IO.Path.GetFileName(path)) = ParseCsv(File.ReadAllText(path))
				End If
				If Tables.Count = 0 Then Throw New InvalidDataException("The file holds no CSV data.")
				Return True
			Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is InvalidDataException OrElse TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is ArgumentException
				OnException("The file could not be read: " & ex.Message, ex)
				Return False
			End Try
		End Function

		Protected Sub OnProgress(message As String, log As Object, current As Integer, total As Integer)
			RaiseEvent ProgressUpdate(Me, New ProgressUpdateEventArgs With {.Message = message, .Log = log, .CurrentProgress = current, .TotalProducts = total})
		End Sub

		Protected Sub OnException(message As String, ex As Exception)
			RaiseEvent ExceptionOccurred(Me, New BelnorexImportExceptionEventArgs With {.Message = message, .Exception = ex})
		End Sub

		''' <summary>The value of a named column (case-insensitive header) of a row; empty when missing.</summary>
		Protected Shared Function Cell(header As String(), row As String(), column As String) As String
			' The header is searched on each call with trimmed, case-insensitive names. A row
			' shorter than the header gives "" for the missing columns.
			Dim i = Array.FindIndex(header, Function(h) String.Equals(h.Trim(), column, StringComparison.OrdinalIgnoreCase))
			Return If(i >= 0 AndAlso i < row.Length, row(i).Trim(), "")
		End Function

		Protected Shared Function ToDecimal(text As String) As Decimal
			Dim value As Decimal
			' "$" and "," are removed first, so "$1,234.50" gives 1234.50. NumberStyles.Any also
			' takes "(5)" as -5. Unparsable text gives 0.
			Decimal.TryParse(text.Replace("$", "").Replace(",", ""), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, value)
			Return value
		End Function

		Protected Shared Function ToDate(text As String) As DateTime?
			Dim value As DateTime
			' en-AU dates are read day before month. Empty or unparsable text gives Nothing.
			If DateTime.TryParse(text, Globalization.CultureInfo.GetCultureInfo("en-AU"), Globalization.DateTimeStyles.None, value) Then Return value
			Return Nothing
		End Function

		''' <summary>RFC 4180 CSV: quoted fields may hold commas, quotes ("") and line breaks.</summary>
		Friend Shared Function ParseCsv(text As String) As List(Of String())
			Dim rows As New List(Of String())
			Dim row As New List(Of String)
			Dim field As New Text.StringBuilder
			Dim quoted = False
			Dim i = 0
			While i < text.Length
				Dim c = text(i)
				' Inside quotes, a doubled quote is one literal quote and a single quote ends the
				' quoting. Commas and line breaks are kept as text.
				If quoted Then
					If c = """"c Then
						If i + 1 < text.Length AndAlso text(i + 1) = """"c Then
							field.Append(""""c)
							i += 1
						Else
							quoted = False
						End If
					Else
						field.Append(c)
					End If
				ElseIf c = """"c Then
					quoted = True
				ElseIf c = ","c Then
					row.Add(field.ToString()) : field.Clear()
				ElseIf c = vbLf OrElse c = vbCr Then
					' CR LF counts as one line break; a lone CR or LF also ends the row.
					If c = vbCr AndAlso i + 1 < text.Length AndAlso text(i + 1) = vbLf Then i += 1
					row.Add(field.ToString()) : field.Clear()
					' Rows whose fields are all empty, such as ",,," or a blank line, are dropped.
					If row.Any(Function(f) f.Length > 0) Then rows.Add(row.ToArray())
					row = New List(Of String)
				Else
					field.Append(c)
				End If
				i += 1
			End While
			' The last row has no line break after it, so it is added here. Empty text gives an
			' empty list.
			row.Add(field.ToString())
			If row.Any(Function(f) f.Length > 0) Then rows.Add(row.ToArray())
			Return rows
		End Function
	End Class
End Namespace
