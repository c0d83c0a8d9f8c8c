Imports System.ComponentModel
Imports System.IO
Imports System.Net

Namespace xUi

	''' <summary>
	''' Downloads one file (http(s) address, UNC or local path) to a local path with a progress bar;
	''' closes with OK when the file is complete, Cancel on error or when the user cancels.
	''' </summary>
	Public Class frmDownloadFile
		Inherits Form

		Private ReadOnly fSource As String
		Private ReadOnly fTarget As String
		Private ReadOnly lblStatus As New Label With {.Location = New Point(12, 12), .Size = New Size(396, 32)}
		Private ReadOnly progress As New ProgressBar With {.Location = New Point(12, 48), .Size = New Size(396, 20)}
		Private ReadOnly btnCancel As New Button With {.Text = "Cancel", .Location = New Point(333, 80)}
		''' <summary>
		''' fClient is created only for http sources; it stays Nothing for file copies.
		''' </summary>
		Private fClient As WebClient
		''' <summary>
		''' The copy loop reads fCopyCancelled between blocks, so cancelling stops the copy after
		''' the block in progress.
		''' </summary>
		Private fCopyCancelled As Boolean

		''' <summary>The error that stopped the download, if any.</summary>
		Public Property DownloadError As Exception

		Public Sub New(source As String, target As String)
			fSource = source
			fTarget = target
			Text = "Downloading"
			FormBorderStyle = FormBorderStyle.FixedDialog
			StartPosition = FormStartPosition.CenterScreen
			MinimizeBox = False
			MaximizeBox = False
			ClientSize = New Size(420, 115)
			lblStatus.Text = "Downloading " & Path.GetFileName(source)
			Controls.AddRange(New Control() {lblStatus, progress, btnCancel})
			' Cancel marks the file copy as stopped and cancels any web download. It then closes
			' the dialog with Cancel at once, without waiting for either to end.
			AddHandler btnCancel.Click, Sub()
											fCopyCancelled = True
											fClient?.CancelAsync()
											DialogResult = DialogResult.Cancel
										End Sub
		End Sub

		Protected Overrides Sub OnShown(e As EventArgs)
			MyBase.OnShown(e)
			' Any source beginning with "http", https included, goes through WebClient; everything
			' else is opened as a file path.
			If fSource.StartsWith("http", StringComparison.OrdinalIgnoreCase) Then
				fClient = New WebClient
				AddHandler fClient.DownloadProgressChanged, Sub(s, a)
																' The percentage is clamped to 0–100 before it
																' reaches the progress bar.
																progress.Value = Math.Max(0, Math.Min(100, a.ProgressPercentage))
																' Integer division by 1024 gives whole kilobytes, so
																' 2,500,000 bytes show as 2,441 KB.
																lblStatus.Text = $"Downloading {Path.GetFileName(fSource)} ({a.BytesReceived \ 1024:N0} KB)"
															End Sub
				AddHandler fClient.DownloadFileCompleted, AddressOf Finished
				fClient.DownloadFileAsync(New Uri(fSource), fTarget)
			Else
				CopyFile()
			End If
		End Sub

		''' <summary>Copies a file-system source in blocks so the progress shows.</summary>
		Private Async Sub CopyFile()
			Dim failure As Exception = Nothing
			Try
				Using src = File.OpenRead(fSource), dst = File.Create(fTarget)
					Dim buffer(81919) As Byte
					Dim total As Long = 0
					Do
						Dim n = Await src.ReadAsync(buffer, 0, buffer.Length)
						' The loop ends at end of file (a read of 0 bytes) or after a read once
						' cancel was pressed, leaving the target file partly written.
						If n = 0 OrElse fCopyCancelled Then Exit Do
						Await dst.WriteAsync(buffer, 0, n)
						total += n
						' Progress is the share of the source length copied: 40,960 of 163,840
						' bytes gives 25. An empty source shows 100.
						progress.Value = CInt(If(src.Length = 0, 100, total * 100 \ src.Length))
					Loop
				End Using
			Catch ex As Exception
				failure = ex
			End Try
			' The copy ends through the same Finished path as a web download, with its error and
			' the cancel flag as the outcome.
			Finished(Me, New AsyncCompletedEventArgs(failure, fCopyCancelled, Nothing))
		End Sub

		Private Sub Finished(sender As Object, e As AsyncCompletedEventArgs)
			DownloadError = e.Error
			' The error is always recorded, but a form already disposed or closed by Cancel keeps
			' its result.
			If IsDisposed OrElse DialogResult = DialogResult.Cancel Then Return
			DialogResult = If(e.Error Is Nothing AndAlso Not e.Cancelled, DialogResult.OK, DialogResult.Cancel)
		End Sub

		Protected Overrides Sub Dispose(disposing As Boolean)
			' Only the WebClient is disposed here; the controls are released by the base form.
			If disposing Then fClient?.Dispose()
			MyBase.Dispose(disposing)
		End Sub

	End Class

End Namespace
