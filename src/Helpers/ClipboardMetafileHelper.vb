Imports System.Drawing.Imaging

''' <summary>Copies a chart picture to the clipboard (reached with no Imports, so in the root namespace).</summary>
Public NotInheritable Class ClipboardMetafileHelper
	Private Sub New()
	End Sub

	''' <summary>Puts the metafile on the clipboard as a metafile and as a bitmap for programs that only paste images.</summary>
	Public Shared Function PutEnhMetafileOnClipboard(hWnd As IntPtr, metafile As Metafile) As Boolean
		Dim data As New DataObject()
		data.SetData(DataFormats.EnhancedMetafile, metafile)
		data.SetData(DataFormats.Bitmap, New Bitmap(metafile))
		Clipboard.SetDataObject(data, True)
		Return True
	End Function
End Class
