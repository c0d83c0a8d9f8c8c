Imports System.IO
Imports Belnorex.Communication
Imports Belnorex.Extensions

Namespace xUtils

	''' <summary>
	''' Moves files to and from the server's file store off the UI thread, with a wait cursor on the
	''' owner while it runs; the callbacks run on the owner's UI thread.
	''' </summary>
	Public NotInheritable Class AttachmentHelper
		Private Sub New()
		End Sub

		Public Shared Sub DownloadFile(server As IBmsClientIo, file As RemoteFileInfoBase, owner As Control,
									   onDone As Action(Of FileTransferDownload), Optional onFail As Action = Nothing)
			' The transfer result is cast to FileTransferDownload for onDone. The text "download"
			' and the file name are used in failure messages.
			Run(owner, Function() server.Download(file), Sub(t) onDone?.Invoke(CType(t, FileTransferDownload)), onFail, $"download {file.RemoteFileName}")
		End Sub

		Public Shared Sub DownloadFile(server As IBmsClientIo, file As RemoteFileInfoBase, owner As Control,
									   onDone As Action, Optional onFail As Action = Nothing)
			' This overload ignores the download result and just signals completion.
			DownloadFile(server, file, owner, Sub(t As FileTransferDownload) onDone?.Invoke(), onFail)
		End Sub

		''' <summary>Uploads the stream (and closes it) to the file's place on the server.</summary>
		Public Shared Sub UploadFile(server As IBmsClientIo, data As Stream, file As RemoteFileInfoBase, owner As Control,
									 onDone As Action, onFail As Action)
			Run(owner, Function()
						   ' The stream is disposed inside the background task, whether Upload
						   ' returns or throws.
						   Using data
							   Return server.Upload(data, file)
						   End Using
					   End Function, Sub(t) onDone?.Invoke(), onFail, $"upload {file.RemoteFileName}")
		End Sub

		Public Shared Async Function UploadFileAsync(server As IBmsClientIo, localPath As String, file As RemoteFileInfoBase, owner As Control) As Task(Of FileTransferBase)
			' The wait cursor is set before the background work. The Finally turns it off even
			' when the upload throws, and that exception reaches the awaiting caller.
			owner.UIThreadInvoke(Sub() owner.UseWaitCursor = True)
			Try
				Return Await Task.Run(Function()
										  ' The local file is opened inside the task, so a failure
										  ' to open it also faults the returned task.
										  Using data = IO.File.OpenRead(localPath)
											  Return server.Upload(data, file)
										  End Using
									  End Function)
			Finally
				owner.UIThreadInvoke(Sub() owner.UseWaitCursor = False)
			End Try
		End Function

		''' <summary>
		''' Failures are traced first, then passed to onFail when given, or else shown in a message
		''' box on the owner. On success the result is passed to onDone.
		''' </summary>
		Private Shared Sub Run(owner As Control, transfer As Func(Of FileTransferBase), onDone As Action(Of FileTransferBase), onFail As Action, what As String)
			If owner IsNot Nothing Then owner.UseWaitCursor = True
			' ContinueWith runs after the transfer whatever its outcome, so the cursor is always
			' reset.
			Task.Run(transfer).ContinueWith(
				Sub(t)
					owner.UIThreadInvoke(
						Sub()
							If owner IsNot Nothing Then owner.UseWaitCursor = False
							If t.IsFaulted Then
								Trace.WriteLine($"Could not {what}: {t.Exception.ToFullMessage()}")
								If onFail IsNot Nothing Then
									onFail()
								Else
									MessageBox.Show(owner, $"Could not {what}:{Environment.NewLine}{t.Exception.ToSummaryMessage()}",
													"File transfer", MessageBoxButtons.OK, MessageBoxIcon.Error)
								End If
							Else
								onDone(t.Result)
							End If
						End Sub)
				End Sub)
		End Sub
	End Class

End Namespace
