' Stand-in for the BMS server's Http/LiteHttp endpoints: POST /call/<Method> with a DataSet (table
' Args, one row; table Params for SQL) written by DataSet.WriteXml with its schema, answered with a
' DataSet holding table Result (one row) and/or Data, or table Error (Kind, Reason, Message).
' GET /ip answers the caller's address; GET /updates/<file> serves the client installer.
Imports System.Net
Imports System.Threading

Public Class ApiListener
	Public Class CallFailure
		Inherits Exception
		Public ReadOnly Kind As String, Reason As String
		Public Sub New(kind As String, reason As String, message As String)
			MyBase.New(message)
			Me.Kind = kind
			Me.Reason = reason
		End Sub
	End Class

	' Token -> user ID (0 = the communication account).
	Private Shared ReadOnly Sessions As New Concurrent.ConcurrentDictionary(Of String, Integer)

	Public Shared Sub Start()
		Dim s = ServerProgram.Settings
		Dim listener As New HttpListener()
		listener.Prefixes.Add($"http://{s.Address}:{s.HttpPort}/")
		If s.LiteHttpPort <> s.HttpPort Then listener.Prefixes.Add($"http://{s.Address}:{s.LiteHttpPort}/")
		listener.Start()
		Dim t As New Thread(Sub()
								Do
									Dim ctx = listener.GetContext()
									ThreadPool.QueueUserWorkItem(Sub() Serve(ctx))
								Loop
							End Sub) With {.IsBackground = True}
		t.Start()
	End Sub

	Private Shared Sub Serve(ctx As HttpListenerContext)
		Dim path = ctx.Request.Url.AbsolutePath
		Dim remote = ctx.Request.RemoteEndPoint.Address.ToString()
		Try
			If ctx.Request.HttpMethod = "GET" AndAlso path = "/ip" Then
				Send(ctx, 200, "text/plain", Text.Encoding.UTF8.GetBytes(remote))
			ElseIf ctx.Request.HttpMethod = "GET" AndAlso path.StartsWith("/updates/") Then
				Dim file = IO.Path.Combine(ServerProgram.Settings.DataFolder, "updates", IO.Path.GetFileName(path))
				If IO.File.Exists(file) Then Send(ctx, 200, "application/octet-stream", IO.File.ReadAllBytes(file)) Else Send(ctx, 404, "text/plain", {})
			ElseIf ctx.Request.HttpMethod = "POST" AndAlso path.StartsWith("/call/") Then
				Dim request As New DataSet()
				request.ReadXml(ctx.Request.InputStream, XmlReadMode.ReadSchema)
				Dim reply As New DataSet("Reply")
				Dim method = path.Substring(6)
				Try
					Dim token = ctx.Request.Headers("X-Bms-Token")
					Dim userId As Integer = -1
					If token IsNot Nothing Then Sessions.TryGetValue(token, userId)
					Dim args = request.Tables("Args")
					ServerCalls.Run(method, If(args IsNot Nothing AndAlso args.Rows.Count > 0, args.Rows(0), Nothing), request.Tables("Params"), userId, token, remote, reply)
				Catch ex As CallFailure
					reply.Tables.Clear()
					reply.Tables.Add(Row("Error", "Kind", ex.Kind, "Reason", ex.Reason, "Message", ex.Message))
					ServerProgram.Log($"{method} from {remote}: {ex.Kind} {ex.Reason} {ex.Message}")
				Catch ex As Exception
					reply.Tables.Clear()
					reply.Tables.Add(Row("Error", "Kind", "Server", "Reason", ex.GetType().Name, "Message", ex.Message))
					ServerProgram.Log($"{method} from {remote} failed: {If(TypeOf ex Is Common.DbException, ex.Message, ex.ToString())}")
				End Try
				Using ms As New MemoryStream()
					reply.WriteXml(ms, XmlWriteMode.WriteSchema)
					Send(ctx, 200, "application/xml", ms.ToArray())
				End Using
			Else
				Send(ctx, 404, "text/plain", {})
			End If
		Catch ex As Exception
			ServerProgram.Log($"{ctx.Request.HttpMethod} {path} from {remote} failed: {ex.Message}")
			Try
				Send(ctx, 500, "text/plain", Text.Encoding.UTF8.GetBytes(ex.Message))
			Catch
			End Try
		End Try
	End Sub

	Private Shared Sub Send(ctx As HttpListenerContext, status As Integer, contentType As String, body As Byte())
		ctx.Response.StatusCode = status
		ctx.Response.ContentType = contentType
		ctx.Response.ContentLength64 = body.Length
		ctx.Response.OutputStream.Write(body, 0, body.Length)
		ctx.Response.Close()
	End Sub

	Public Shared Function NewSession(userId As Integer) As String
		Dim token = Guid.NewGuid().ToString("N")
		Sessions(token) = userId
		Return token
	End Function

	Public Shared Sub EndSession(token As String)
		Sessions.TryRemove(token, Nothing)
	End Sub

	' A one-row table from name/value pairs; a column's type is its value's (text for Nothing).
	Public Shared Function Row(tableName As String, ParamArray pairs As Object()) As DataTable
		Dim t As New DataTable(tableName)
		Dim values As New List(Of Object)
		For i = 0 To pairs.Length - 1 Step 2
			Dim v = pairs(i + 1)
			Dim c = t.Columns.Add(CStr(pairs(i)), If(v Is Nothing OrElse IsDBNull(v), GetType(String), v.GetType()))
			If c.DataType Is GetType(DateTime) Then c.DateTimeMode = DataSetDateTime.Unspecified
			values.Add(If(v, DBNull.Value))
		Next
		t.Rows.Add(values.ToArray())
		Return t
	End Function
End Class
