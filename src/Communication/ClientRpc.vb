Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Namespace Communication

	' Lets a second copy of BMS hand a pririvel:// link to the copy already running: the running copy
	' listens on a loopback port that it writes to <base storage>/pririVel.rpc.
	Public Class ClientRpcServer
		''' <summary>
		''' Set by Start and cleared by Stop, which uses Nothing to tell that nothing is listening.
		''' </summary>
		Private fListener As TcpListener

		Public Event ProcessUrl(sender As Object, url As String)

		Friend Shared ReadOnly Property PortFile As String
			Get
				Return IO.Path.Combine(Paths.DataPathsModule.GetBaseStoragePath(), "pririVel.rpc")
			End Get
		End Property

		Public Sub Start()
			' Port 0 lets the operating system pick a free port. Binding to loopback accepts
			' connections from this machine only.
			fListener = New TcpListener(IPAddress.Loopback, 0)
			fListener.Start()
			' The port is written as decimal text. A later copy that starts overwrites the file,
			' so the last started copy receives links.
			IO.File.WriteAllText(PortFile, CStr(CType(fListener.LocalEndpoint, IPEndPoint).Port))
			Dim listener = fListener
			' Captured on the thread that calls Start, so errors can be posted back to it.
			Dim context = SynchronizationContext.Current
			Dim t As New Thread(Sub()
									Try
										' Connections are served one at a time. Each is read,
										' answered and closed before the next accept.
										Do
											Using client = listener.AcceptTcpClient(), stream = client.GetStream()
												Dim reader As New IO.StreamReader(stream)
												' The protocol is one line each way: the sender
												' writes the link, and the reply is "OK" or "NO".
												Dim url = reader.ReadLine()
												Dim writer As New IO.StreamWriter(stream) With {.AutoFlush = True}
												If url IsNot Nothing AndAlso url.ToLowerInvariant().StartsWith("pririvel://") Then
													Try
														' Handlers run on this background thread, not the
														' thread that called Start.
														RaiseEvent ProcessUrl(Me, url)
													Catch ex As Exception
														' A link this copy cannot open is reported here, as any unexpected error.
														If context Is Nothing Then Logging.BmsErrorReport.Report(ex) Else context.Post(Sub() Logging.BmsErrorReport.Report(ex), Nothing)
													End Try
													' "OK" is sent even when the handler threw, so the
													' sending copy still treats the link as taken.
													writer.WriteLine("OK")
												Else
													writer.WriteLine("NO")
												End If
											End Using
										Loop
									Catch ex As SocketException
										' Stop() closed the listener.
									Catch ex As ObjectDisposedException
									End Try
								End Sub) With {.IsBackground = True, .Name = "ClientRpcServer"}
			' A background thread does not keep the process alive at exit.
			t.Start()
		End Sub

		Public Sub [Stop]()
			If fListener Is Nothing Then Return
			' The port is read while the socket is still open, before Stop closes it.
			Dim port = CStr(CType(fListener.LocalEndpoint, IPEndPoint).Port)
			' Closing the listener makes the blocked AcceptTcpClient throw, which ends the thread
			' through its catch blocks.
			fListener.Stop()
			fListener = Nothing
			Try
				' The file is removed only while it still holds this copy's port, so a newer
				' copy's file survives.
				If IO.File.Exists(PortFile) AndAlso IO.File.ReadAllText(PortFile).Trim() = port Then IO.File.Delete(PortFile)
			Catch ex As IO.IOException
				Trace.WriteLine("RPC port file not removed: " & ex.Message)
			End Try
		End Sub
	End Class

	Public NotInheritable Class ClientRpcProxy
		Private Sub New()
		End Sub

		' True when a running copy took the link.
		Public Shared Function TryProcessUrl(url As String) As Boolean
			Try
				If Not IO.File.Exists(ClientRpcServer.PortFile) Then Return False
				' Text that is not a number throws, which the outer catch turns into False.
				Dim port = CInt(IO.File.ReadAllText(ClientRpcServer.PortFile).Trim())
				Using client As New TcpClient()
					' Allows 2 seconds to connect. A refused connection throws from Wait and is
					' caught.
					If Not client.ConnectAsync(IPAddress.Loopback, port).Wait(2000) Then Return False
					' The reply must arrive within 5 seconds.
					client.ReceiveTimeout = 5000
					Using stream = client.GetStream()
						Dim writer As New IO.StreamWriter(stream) With {.AutoFlush = True}
						writer.WriteLine(url)
						' Only an exact "OK" counts. "NO" or a closed stream, which gives Nothing,
						' returns False.
						Return New IO.StreamReader(stream).ReadLine() = "OK"
					End Using
				End Using
			Catch ex As Exception
				Trace.WriteLine("No running copy took the link: " & ex.Message)
				Return False
			End Try
		End Function
	End Class

End Namespace
