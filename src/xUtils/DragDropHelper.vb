Imports System.IO

Namespace xUtils

	Public NotInheritable Class DragDropHelper
		Private Sub New()
		End Sub

		''' <summary>Raises DroppedStreamAvailable for each file dropped on the control.</summary>
		Public Class DragDropProcess
			Public Event DroppedStreamAvailable(sender As Object, filename As String, data As Stream)
			Public Event ErrorOccurred(sender As Object, ex As Exception)

			Public Sub New(target As Control)
				' Creating the object enables dropping on the control and hooks its drag events.
				target.AllowDrop = True
				AddHandler target.DragEnter, AddressOf OnDragEnter
				AddHandler target.DragDrop, AddressOf OnDragDrop
			End Sub

			Private Sub OnDragEnter(sender As Object, e As DragEventArgs)
				' Only file drops show the copy cursor; any other data is refused.
				e.Effect = If(e.Data.GetDataPresent(DataFormats.FileDrop), DragDropEffects.Copy, DragDropEffects.None)
			End Sub

			Private Sub OnDragDrop(sender As Object, e As DragEventArgs)
				' A drop with no file list does nothing.
				Dim files = TryCast(e.Data.GetData(DataFormats.FileDrop), String())
				If files Is Nothing Then Return
				For Each f In files
					Try
						' Each file is passed on already open for reading. A file that cannot be
						' opened raises ErrorOccurred, and the loop goes on to the next one.
						RaiseEvent DroppedStreamAvailable(Me, Path.GetFileName(f), File.OpenRead(f))
					Catch ex As Exception
						RaiseEvent ErrorOccurred(Me, ex)
					End Try
				Next
			End Sub
		End Class
	End Class

End Namespace
