Imports System.IO
Imports System.Text

Namespace Data
	''' <summary>Writes plain text as a minimal PDF (Helvetica, A4, wrapped lines, as many pages as needed).</summary>
	Friend Module PdfText
		Public Sub Write(stream As Stream, title As String, lines As IEnumerable(Of String))
			Dim wrapped As New List(Of String) From {If(title, "")}
			For Each line In lines
				Dim rest = If(line, "").TrimEnd()
				Do
					' Cuts at the last space at or before index 90. A 120-character line whose
					' last such space is at 85 yields 85 characters, and the rest is trimmed and
					' cut again. An empty line still adds one empty row, so blank lines survive.
					Dim cut = If(rest.Length <= 90, rest.Length, Math.Max(rest.LastIndexOf(" "c, 90), 1))
					wrapped.Add(rest.Substring(0, cut))
					rest = rest.Substring(cut).TrimStart()
				Loop While rest.Length > 0
			Next
			' Fifty rows fit on a page: 120 rows give (120 + 49) \ 50 = 3 pages of 50, 50 and 20.
			' The title row means there is always at least one page.
			Dim pages = Enumerable.Range(0, (wrapped.Count + 49) \ 50).Select(Function(p) wrapped.Skip(p * 50).Take(50).ToList()).ToList()
			' Each object's number is its list index plus one, so the catalog is 1, the pages tree
			' is 2 (filled in after the loop) and the font is 3.
			Dim objects As New List(Of String) From {"<< /Type /Catalog /Pages 2 0 R >>", Nothing, "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica >>"}
			Dim kids As New List(Of String)
			For Each page In pages
				Dim content As New StringBuilder("BT /F1 11 Tf 50 800 Td 14 TL")
				For Each l In page
					' The backslash is escaped first so that the backslashes added before brackets
					' are not doubled.
					content.Append(" (").Append(l.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")).Append(") Tj T*")
				Next
				content.Append(" ET")
				' Length counts characters, which equals bytes because code page 1252 writes one
				' byte per character.
				objects.Add($"<< /Length {content.Length} >>{vbLf}stream{vbLf}{content}{vbLf}endstream")
				' At this point objects.Count is the number of the stream just added; after this
				' Add it is the page's own number, which kids records.
				objects.Add($"<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 3 0 R >> >> /Contents {objects.Count} 0 R >>")
				kids.Add($"{objects.Count} 0 R")
			Next
			objects(1) = $"<< /Type /Pages /Kids [{String.Join(" ", kids)}] /Count {kids.Count} >>"
			Dim enc = Encoding.GetEncoding(1252)
			Dim output As New StringBuilder("%PDF-1.4" & vbLf)
			Dim offsets As New List(Of Integer)
			For i = 0 To objects.Count - 1
				' Each offset is the byte length of everything written before the object, as the
				' xref table needs.
				offsets.Add(enc.GetByteCount(output.ToString()))
				output.Append($"{i + 1} 0 obj{vbLf}{objects(i)}{vbLf}endobj{vbLf}")
			Next
			Dim xref = enc.GetByteCount(output.ToString())
			' Entry 0 is the required free entry, so the table has one row more than there are
			' objects, and each row is 20 bytes long.
			output.Append($"xref{vbLf}0 {objects.Count + 1}{vbLf}0000000000 65535 f {vbLf}")
			For Each o In offsets
				output.Append(o.ToString("0000000000")).Append(" 00000 n " & vbLf)
			Next
			output.Append($"trailer{vbLf}<< /Size {objects.Count + 1} /Root 1 0 R >>{vbLf}startxref{vbLf}{xref}{vbLf}%%EOF")
			Dim bytes = enc.GetBytes(output.ToString())
			stream.Write(bytes, 0, bytes.Length)
		End Sub
	End Module
End Namespace
