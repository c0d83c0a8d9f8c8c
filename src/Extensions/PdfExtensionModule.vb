Imports System.Runtime.CompilerServices
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO

Namespace Extensions

	Public Module PdfExtensionModule
		''' <summary>Writes a copy of the PDF with its content streams compressed (Flate) and object streams packed.</summary>
		<Extension>
		Public Sub CompressPdf(sourcePath As String, destinationPath As String)
			Using document = PdfReader.Open(sourcePath, PdfDocumentOpenMode.Modify)
				document.Options.NoCompression = False
				document.Options.CompressContentStreams = True
				document.Options.FlateEncodeMode = PdfFlateEncodeMode.BestCompression
				' The options cover only what PDFsharp writes itself; the file's own unfiltered streams are zipped here.
				For Each aDictionary In document.Internals.GetAllObjects().OfType(Of PdfDictionary)().Where(Function(d) d.Stream IsNot Nothing)
					aDictionary.Stream.Zip()
				Next
				document.Save(destinationPath)
			End Using
		End Sub
	End Module

End Namespace
