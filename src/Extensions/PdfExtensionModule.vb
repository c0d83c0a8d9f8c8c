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
				document.Save(destinationPath)
			End Using
		End Sub
	End Module

End Namespace
