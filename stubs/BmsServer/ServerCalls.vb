' Stand-in for the BMS server's services: every call that the client's BmsClient makes. Mail, SMS and
' notifications are written to the server's log instead of being sent.
Imports System.Text.RegularExpressions
Imports BmsServer.ApiListener
Imports BmsServer.ServerDatabase

Public Class ServerCalls
	Private Shared ReadOnly Locks As New Dictionary(Of String, Tuple(Of Integer, DateTime))
	Private Shared ReadOnly ResetTokens As New Dictionary(Of String, Tuple(Of String, DateTime))
	Private Shared ReadOnly TokenLifetime As TimeSpan = TimeSpan.FromMinutes(15)
	Private Shared ReadOnly Blacklist As String() = {"password", "password1", "password123", "12345678", "123456789", "qwertyui", "qwerty123", "iloveyou", "letmein1", "welcome1", "abc12345", "11111111", "changeme"}
	Private Shared ReadOnly Rng As New Random()
	Private Shared ReadOnly Log As Action(Of String) = AddressOf ServerProgram.Log

	Public Shared Sub Run(method As String, args As DataRow, params As DataTable, userId As Integer, token As String, remote As String, reply As DataSet)
		Dim S = ServerProgram.Settings
		Select Case method
			Case "Authenticate", "RegisterClient", "License"
			Case "CheckVersion", "SendUserAuthToken", "ResetPassword", "ServerDate", "ServerVersion", "Logout"
				If userId < 0 Then Throw New CallFailure("AuthFailure", "SessionExpired", "Not logged in to the server")
			Case Else
				If userId <= 0 Then Throw New CallFailure("AuthFailure", "SessionExpired", "Not logged in to the server")
		End Select
		Dim result As DataTable = Nothing
		Select Case method
			Case "Authenticate"
				Dim id = Authenticate(CStr(args("Username")), CStr(args("Password")), NullStr(args("HardwareKey")))
				result = Row("Result", "Token", NewSession(id), "UserId", id)
				Log($"Login of '{args("Username")}' (user {id}) from {remote}")
			Case "Logout"
				EndSession(token)
			Case "License"
				result = Row("Result", "Status", "None")
			Case "CheckVersion"
				Dim expected = Version.Parse(S.ExpectedClientVersion)
				Dim current = Version.Parse(CStr(args("Version"))) >= expected
				result = Row("Result", "Current", current, "Version", expected.ToString(), "BaseDownloadUrl", $"http://{S.Address}:{S.HttpPort}/updates", "FileName", S.ClientUpdateFile)
			Case "SendUserAuthToken"
				result = SendToken(CStr(args("Username")))
			Case "ResetPassword"
				result = ResetPassword(CStr(args("Username")), NullStr(args("Password")), NullStr(args("Token")))
			Case "RegisterClient"
				result = Row("Result", "Result", RegisterClient(args, remote))
			Case "ServerDate"
				result = Row("Result", "Value", DateTime.Now)
			Case "ServerVersion"
				result = Row("Result", "Value", GetType(ServerCalls).Assembly.GetName().Version.ToString())
			Case "SetObjectLock"
				result = SetLock(CStr(args("Type")) & ":" & CStr(args("Id")), CBool(args("Lock")), userId)
			Case "FileList"
				Dim dir = FilePath(CStr(args("Path")))
				Dim list As New DataTable("Data")
				list.Columns.Add("Name", GetType(String))
				list.Columns.Add("IsFolder", GetType(Boolean))
				list.Columns.Add("Size", GetType(Long))
				If Directory.Exists(dir) Then
					For Each d In Directory.GetDirectories(dir).OrderBy(Function(x) x)
						list.Rows.Add(IO.Path.GetFileName(d), True, 0L)
					Next
					For Each f In Directory.GetFiles(dir).OrderBy(Function(x) x)
						list.Rows.Add(IO.Path.GetFileName(f), False, New FileInfo(f).Length)
					Next
				End If
				reply.Tables.Add(list)
			Case "FileExists"
				result = Row("Result", "Value", File.Exists(FilePath(CStr(args("Path")))))
			Case "DeleteFile"
				Dim f = FilePath(CStr(args("Path")))
				If File.Exists(f) Then File.Delete(f) Else If Directory.Exists(f) Then Directory.Delete(f, True)
				Log($"User {userId} deleted file {args("Path")}")
			Case "UploadFile"
				Dim f = FilePath(CStr(args("Path")))
				Dim data = If(IsDBNull(args("Data")), New Byte() {}, CType(args("Data"), Byte()))
				Directory.CreateDirectory(IO.Path.GetDirectoryName(f))
				File.WriteAllBytes(f, data)
				Log($"User {userId} uploaded {args("Path")} ({data.Length} bytes)")
				result = Row("Result", "Value", CLng(data.Length))
			Case "DownloadFile"
				Dim f = FilePath(CStr(args("Path")))
				If Not File.Exists(f) Then Throw New CallFailure("NotFound", "", "File not found on the server: " & CStr(args("Path")))
				result = Row("Result", "Value", File.ReadAllBytes(f))
			Case "BroadcastAnnouncementViaEmail"
				result = Row("Result", "Result", Broadcast(CInt(args("Id"))))
			Case "SendEmail"
				For Each recipient In CStr(args("Recipients")).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
					Log($"Mail from user {userId} to {recipient}: '{args("Subject")}' ({If(NullStr(args("Body")), "").Length} characters) (not sent: stand-in)")
				Next
			Case "ProcessSaleStatusChange"
				SaleStatusChange(CInt(args("SaleId")), CInt(args("OldStatusId")))
			Case "ProcessTelstraInvoiceImport"
				TelstraImport(CInt(args("InvoiceId")))
			Case "UpdateSale", "SetDealerVendors", "GetLookups"
				Pritetro(method, args, reply)
			Case "ExecuteQuery"
				reply.Tables.Add(Query(CStr(args("Sql")), SqlParams(params)))
			Case "ExecuteNonQuery"
				result = Row("Result", "Value", NonQuery(CStr(args("Sql")), SqlParams(params)))
			Case "ExecuteScalar"
				result = Row("Result", "Value", Scalar(CStr(args("Sql")), SqlParams(params)))
			Case Else
				Throw New CallFailure("Unknown", "", "Unknown call " & method)
		End Select
		If result IsNot Nothing Then reply.Tables.Add(result)
	End Sub

	Private Shared Function NullStr(v As Object) As String
		Return If(v Is Nothing OrElse IsDBNull(v), Nothing, CStr(v))
	End Function

	Private Shared Function Truthy(r As DataRow, column As String) As Boolean
		Return r.Table.Columns.Contains(column) AndAlso Not IsDBNull(r(column)) AndAlso Convert.ToBoolean(r(column))
	End Function

	Private Shared Function SqlParams(t As DataTable) As IDictionary(Of String, Object)
		Dim d As New Dictionary(Of String, Object)
		If t IsNot Nothing AndAlso t.Rows.Count > 0 Then
			For Each c As DataColumn In t.Columns
				d(c.ColumnName) = t.Rows(0)(c)
			Next
		End If
		Return d
	End Function

	Private Shared Function FindUser(username As String) As DataRow
		Dim t = Query("SELECT * FROM tblUser WHERE lower(Username) = lower(@p0) ORDER BY ID LIMIT 1", P(If(username, "").Trim()))
		Return If(t.Rows.Count = 0, Nothing, t.Rows(0))
	End Function

	' The user's ID, or a CallFailure with the AuthenticateUserStatusEnum name as its reason.
	Private Shared Function CheckCredentials(username As String, password As String) As DataRow
		Dim u = If(String.IsNullOrWhiteSpace(username), Nothing, FindUser(username))
		If u Is Nothing OrElse NullStr(u("Password")) <> password Then Throw New CallFailure("AuthFailure", "InvalidCredentials", "Invalid username or password")
		If Truthy(u, "Inactive") Then Throw New CallFailure("AuthFailure", "UserInactive", "This user account is inactive")
		If Not Truthy(u, "AllowLogin") Then Throw New CallFailure("AuthFailure", "LoginNotAllowed", "This user account is not allowed to log in")
		Return u
	End Function

	Private Shared Function Authenticate(username As String, password As String, hardwareKey As String) As Integer
		Dim S = ServerProgram.Settings
		If username = S.CommunicationUser AndAlso password = S.CommunicationPassword Then Return 0
		Dim u = CheckCredentials(username, password)
		Dim rows = Query("SELECT IsAuthorised, IsAccessDenied FROM tblUserHardware WHERE HardwareKey = @p0", P(If(hardwareKey, ""))).Rows.Cast(Of DataRow)()
		If rows.Any(Function(r) Truthy(r, "IsAccessDenied")) Then Throw New CallFailure("AuthFailure", "ComputerAccessDenied", "This computer has been denied access to the server")
		If String.IsNullOrEmpty(hardwareKey) OrElse Not rows.Any(Function(r) Truthy(r, "IsAuthorised")) Then Throw New CallFailure("AuthFailure", "ComputerNotRegistered", "This computer has not been registered with the server")
		' A login is the user's latest activity (the Partner Hub counts the users active in the last week).
		NonQuery("UPDATE tblUser SET LastActivityDate = @p0 WHERE ID = @p1", P(Date.Now, u("ID")))
		Return CInt(u("ID"))
	End Function

	Private Shared Function RegisterClient(a As DataRow, remote As String) As String
		Dim key = NullStr(a("HardwareKey"))
		If String.IsNullOrEmpty(key) Then Return "Unknown"
		Dim u As DataRow
		Try
			u = CheckCredentials(NullStr(a("Username")), NullStr(a("Password")))
		Catch ex As CallFailure
			Log($"Registration of {key} refused: {ex.Message}")
			Return "AlreadyRegistered_BadCredentials"
		End Try
		Dim userId = CInt(u("ID"))
		Dim rows = Query("SELECT * FROM tblUserHardware WHERE HardwareKey = @p0", P(key)).Rows.Cast(Of DataRow)().ToList()
		If rows.Any(Function(r) Truthy(r, "IsAccessDenied")) Then
			Log($"Registration of {key} for user {userId} refused: the key is denied")
			Return "CommunicationDenied"
		End If
		Dim mine = rows.FirstOrDefault(Function(r) Not IsDBNull(r("User")) AndAlso CInt(r("User")) = userId)
		If mine IsNot Nothing Then Return If(Truthy(mine, "IsAuthorised"), "Registered_Authorised", "Registered_Unauthorised")
		Dim auto = ServerProgram.Settings.AutoAuthoriseClientHardware
		Try
			If Columns("tblSetting").Contains("AutoAuthoriseClientHardware") Then
				Dim v = Scalar("SELECT AutoAuthoriseClientHardware FROM tblSetting ORDER BY ID LIMIT 1", Nothing)
				If v IsNot Nothing AndAlso Not IsDBNull(v) Then auto = Convert.ToBoolean(v)
			End If
		Catch ex As Exception
			Log("tblSetting not readable, using the settings file: " & ex.Message)
		End Try
		Dim now = DateTime.Now
		NonQuery("INSERT INTO tblUserHardware ([User], HardwareKey, WindowsUsername, WindowsComputerName, IPAddress, Fullname, Description, ConnectedBy, CreatedOn, IsAuthorised, AuthorisedOn, IsAccessDenied) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p0, @p7, @p8, @p9, 0)",
			P(userId, key, NullStr(a("WindowsUsername")), NullStr(a("WindowsComputerName")), If(NullStr(a("IPAddress")), remote), NullStr(a("Fullname")), NullStr(a("Description")), now, auto, If(auto, CType(now, Object), Nothing)))
		Log($"Registered computer {a("WindowsComputerName")} ({key}) for user {userId}: {If(auto, "authorised", "pending authorisation")}")
		Return If(auto, "Registered_Authorised", "Registered_Unauthorised")
	End Function

	Private Shared Function Mask(text As String, keep As Integer) As String
		Return New String("*"c, Math.Max(0, text.Length - keep)) & text.Substring(Math.Max(0, text.Length - keep))
	End Function

	Private Shared Function SendToken(username As String) As DataTable
		Dim u = If(String.IsNullOrWhiteSpace(username), Nothing, FindUser(username))
		If u Is Nothing Then Return Row("Result", "Result", "BadUsername", "Message", Nothing)
		Dim email = NullStr(If(u.Table.Columns.Contains("EmailAddress"), u("EmailAddress"), Nothing))
		Dim mobile = Regex.Replace(If(NullStr(If(u.Table.Columns.Contains("Mobile"), u("Mobile"), Nothing)), ""), "[^0-9+]", "")
		Dim via As String, sentTo As String
		If Not String.IsNullOrWhiteSpace(email) AndAlso email.Contains("@") Then
			via = "EmailSent"
			sentTo = Mask(email.Substring(0, email.IndexOf("@"c)), 1) & email.Substring(email.IndexOf("@"c))
		ElseIf mobile.Length > 0 Then
			If Not Regex.IsMatch(mobile, "^\+?[0-9]{8,15}$") Then Return Row("Result", "Result", "InvalidMobile", "Message", Nothing)
			via = "SMSSent"
			sentTo = Mask(mobile, 3)
		Else
			Return Row("Result", "Result", "NotSent", "Message", Nothing)
		End If
		Dim token = Rng.Next(100000, 1000000).ToString()
		Dim expiry = DateTime.Now.Add(TokenLifetime)
		SyncLock ResetTokens
			ResetTokens(CStr(u("Username")).ToLowerInvariant()) = Tuple.Create(token, expiry)
		End SyncLock
		Log($"Password reset token for '{u("Username")}': {token} (valid until {expiry:HH:mm:ss}); {If(via = "EmailSent", "e-mail to " & email, "SMS to " & mobile)} (not sent: stand-in)")
		Return Row("Result", "Result", via, "Message", sentTo)
	End Function

	' LoginController's PasswordStrengthResultEnum names.
	Private Shared Function PasswordStrength(password As String, u As DataRow) As String
		If password Is Nothing OrElse password.Length < 8 Then Return "TooShort"
		Dim lower = password.ToLowerInvariant()
		If Blacklist.Contains(lower) Then Return "Blacklisted"
		If lower.Contains(CStr(u("Username")).ToLowerInvariant()) Then Return "ContainsUsername"
		Dim mobile = If(u.Table.Columns.Contains("Mobile"), Regex.Replace(If(NullStr(u("Mobile")), ""), "[^0-9]", ""), "")
		If mobile.Length >= 6 AndAlso Regex.Replace(password, "[^0-9]", "").Contains(mobile.Substring(mobile.Length - 6)) Then Return "ContainsMobilePhone"
		If u.Table.Columns.Contains("Dealer") AndAlso Not IsDBNull(u("Dealer")) Then
			Try
				Dim d = Query("SELECT * FROM tblDealer WHERE ID = @p0", P(u("Dealer")))
				For Each c In {"TradingName", "LegalName", "Title"}
					If d.Rows.Count > 0 AndAlso d.Columns.Contains(c) AndAlso NullStr(d.Rows(0)(c)) IsNot Nothing AndAlso CStr(d.Rows(0)(c)).Trim().Length >= 3 AndAlso lower.Contains(CStr(d.Rows(0)(c)).Trim().ToLowerInvariant()) Then Return "ContainsDealer"
				Next
			Catch ex As Exception
				Log("Dealer not readable for the password check: " & ex.Message)
			End Try
		End If
		Return "ValidPassword"
	End Function

	Private Shared Function ResetPassword(username As String, password As String, token As String) As DataTable
		Dim u = If(String.IsNullOrWhiteSpace(username), Nothing, FindUser(username))
		If u Is Nothing Then Return Row("Result", "Result", "InvalidUsername", "Strength", Nothing)
		Dim key = CStr(u("Username")).ToLowerInvariant()
		Dim sent As Tuple(Of String, DateTime) = Nothing
		SyncLock ResetTokens
			ResetTokens.TryGetValue(key, sent)
		End SyncLock
		If sent Is Nothing OrElse sent.Item1 <> If(token, "").Trim() Then Return Row("Result", "Result", "BadToken", "Strength", Nothing)
		If DateTime.Now > sent.Item2 Then Return Row("Result", "Result", "ExpiredToken", "Strength", Nothing)
		Dim strength = PasswordStrength(password, u)
		If strength <> "ValidPassword" Then Return Row("Result", "Result", "PasswordDoesNotMeetComplexity", "Strength", strength)
		NonQuery("UPDATE tblUser SET Password = @p0 WHERE ID = @p1", P(password, u("ID")))
		SyncLock ResetTokens
			ResetTokens.Remove(key)
		End SyncLock
		Log($"Password of '{u("Username")}' reset with a token")
		Return Row("Result", "Result", "OK", "Strength", strength)
	End Function

	Private Shared Function SetLock(key As String, lock As Boolean, userId As Integer) As DataTable
		SyncLock Locks
			Dim holder As Tuple(Of Integer, DateTime) = Nothing
			Locks.TryGetValue(key, holder)
			If lock AndAlso (holder Is Nothing OrElse holder.Item1 = userId) Then
				holder = Tuple.Create(userId, DateTime.Now)
				Locks(key) = holder
			ElseIf Not lock AndAlso holder IsNot Nothing AndAlso holder.Item1 = userId Then
				Locks.Remove(key)
				holder = Nothing
			End If
			Return Row("Result", "LockedByUserId", holder?.Item1, "LockedOn", holder?.Item2)
		End SyncLock
	End Function

	' A path under the files folder; a path leading out of it is refused.
	Private Shared Function FilePath(relative As String) As String
		Dim root = IO.Path.GetFullPath(ServerProgram.Settings.FilesFolder)
		Dim full = IO.Path.GetFullPath(IO.Path.Combine(root, If(relative, "").Replace("\"c, "/"c).TrimStart("/"c)))
		If Not (full & "/").StartsWith(root & "/") Then Throw New CallFailure("Refused", "", "Path outside the server's files: " & relative)
		Return full
	End Function

	Private Shared Function Broadcast(id As Integer) As String
		Try
			Dim a = Query("SELECT * FROM tblAnnouncement WHERE ID = @p0", P(id))
			If a.Rows.Count = 0 Then
				Log($"Broadcast of announcement {id}: not found")
				Return "BroadcastError"
			End If
			If a.Columns.Contains("LastBroadcastedOn") AndAlso Not IsDBNull(a.Rows(0)("LastBroadcastedOn")) Then Return "AlreadyBroadcasted"
			Dim title = If(a.Columns.Contains("Title"), NullStr(a.Rows(0)("Title")), Nothing)
			Dim count = 0
			For Each u As DataRow In Query("SELECT * FROM tblUser", Nothing).Rows
				Dim email = If(u.Table.Columns.Contains("EmailAddress"), NullStr(u("EmailAddress")), Nothing)
				If String.IsNullOrWhiteSpace(email) OrElse Truthy(u, "Inactive") OrElse Truthy(u, "IgnoreBroadcastAnnouncements") Then Continue For
				Log($"Mail to {email}: announcement {id} '{title}' with its PDF attached (not sent: stand-in)")
				count += 1
			Next
			ServerDatabase.EnsureTable("tblAnnouncement", "LastBroadcastedOn DATETIME")
			NonQuery("UPDATE tblAnnouncement SET LastBroadcastedOn = @p0 WHERE ID = @p1", P(DateTime.Now, id))
			Log($"Announcement {id} broadcast to {count} users")
			Return "Broadcasted"
		Catch ex As Exception
			Log($"Broadcast of announcement {id} failed: {ex.Message}")
			Return "BroadcastError"
		End Try
	End Function

	Private Shared Sub SaleStatusChange(saleId As Integer, oldStatusId As Integer)
		If Not Columns("tblSale").Contains("Status") Then
			Log($"Sale {saleId}: no sales in the database")
			Return
		End If
		Dim status = Scalar("SELECT Status FROM tblSale WHERE ID = @p0", P(saleId))
		Log($"Sale {saleId}: status changed from {If(oldStatusId < 0, "none", CStr(oldStatusId))} to {status}")
		If status Is Nothing OrElse IsDBNull(status) OrElse Not Columns("tblSaleStatusNotification").Contains("Status") Then Return
		For Each n As DataRow In Query("SELECT * FROM tblSaleStatusNotification WHERE Status = @p0", P(status)).Rows
			If Truthy(n, "IsInactive") OrElse Truthy(n, "IsObsolete") Then Continue For
			Dim recipients = n.Table.Columns.Cast(Of DataColumn)().Where(Function(c) c.ColumnName.StartsWith("To") AndAlso Truthy(n, c.ColumnName)).Select(Function(c) c.ColumnName.Substring(2))
			Log($"Sale {saleId}: notification '{n("Title")}' to {String.Join(", ", recipients)}{If(Truthy(n, "SendENS"), " (ENS)", "")}{If(Truthy(n, "SetReminder"), $", reminder in {n("ReminderDays")} days", "")}: {n("Message")} (not sent: stand-in)")
		Next
	End Sub

	Private Shared Sub TelstraImport(invoiceId As Integer)
		Dim cols = Columns("tblSupplierCommissionInvoice")
		If Not cols.Contains("ID") OrElse Scalar("SELECT COUNT(*) FROM tblSupplierCommissionInvoice WHERE ID = @p0", P(invoiceId)) = 0 Then Throw New CallFailure("NotFound", "", $"Invoice {invoiceId} not found")
		Dim setFlags = Sub(inProgress As Boolean, succeeded As Boolean)
						   If cols.Contains("ImportInProgress") Then NonQuery("UPDATE tblSupplierCommissionInvoice SET ImportInProgress = @p0 WHERE ID = @p1", P(inProgress, invoiceId))
						   If cols.Contains("ImportSucceeded") Then NonQuery("UPDATE tblSupplierCommissionInvoice SET ImportSucceeded = @p0 WHERE ID = @p1", P(succeeded, invoiceId))
					   End Sub
		setFlags(True, False)
		Dim location As Object = Nothing
		If cols.Contains("InvoiceAttachment") AndAlso Columns("tblAttachment").Contains("FileLocation") Then
			location = Scalar("SELECT a.FileLocation FROM tblSupplierCommissionInvoice i JOIN tblAttachment a ON a.ID = i.InvoiceAttachment WHERE i.ID = @p0", P(invoiceId))
		End If
		Dim file = If(location Is Nothing OrElse IsDBNull(location), Nothing, FilePath(CStr(location)))
		Dim ok = file IsNot Nothing AndAlso IO.File.Exists(file)
		If ok Then
			Dim lines = IO.File.ReadLines(file).Count(Function(l) l.Trim().Length > 0)
			Log($"Telstra invoice {invoiceId}: read {location}, {Math.Max(0, lines - 1)} data lines")
		Else
			Log($"Telstra invoice {invoiceId}: no uploaded invoice file found")
		End If
		setFlags(False, ok)
	End Sub

	Private Shared Sub Pritetro(method As String, a As DataRow, reply As DataSet)
		Dim file = ServerProgram.Settings.PritetroFile
		Dim doc = If(IO.File.Exists(file), XElement.Load(file), New XElement("Pritetro"))
		Dim toolKey = CStr(a("Tool"))
		Dim tool = doc.Elements("Tool").FirstOrDefault(Function(t) CStr(t.Attribute("Key")) = toolKey)
		Dim data As New DataTable("Data")
		Select Case method
			Case "GetLookups"
				data.Columns.Add("Kind")
				data.Columns.Add("Key", GetType(Integer))
				data.Columns.Add("Value")
				If tool IsNot Nothing Then
					For Each e In tool.Elements().Where(Function(x) {"BusinessUnit", "CompanyType", "IndustrySector"}.Contains(x.Name.LocalName))
						data.Rows.Add(e.Name.LocalName, CInt(e.Attribute("Key")), e.Value)
					Next
				End If
				Log($"PRITETRO lookups of tool '{toolKey}': {data.Rows.Count}")
			Case "UpdateSale"
				Dim order = tool?.Elements("Order").FirstOrDefault(Function(o) CStr(o.Attribute("Site")) = CStr(a("Site")))
				If order Is Nothing Then Throw New CallFailure("NotFound", "", $"No PRITETRO order #{a("Site")} in tool '{toolKey}'")
				data.Columns.Add("Name")
				data.Columns.Add("Value")
				For Each f In order.Elements("Field")
					data.Rows.Add(CStr(f.Attribute("Name")), f.Value)
				Next
				Log($"PRITETRO order #{a("Site")} of tool '{toolKey}' sent to sale {a("SaleId")}: {data.Rows.Count} figures")
			Case "SetDealerVendors"
				If tool Is Nothing Then
					tool = New XElement("Tool", New XAttribute("Key", toolKey))
					doc.Add(tool)
				End If
				tool.Elements("Vendors").Remove()
				tool.Add(New XElement("Vendors", CStr(a("Vendors")).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(v) New XElement("Vendor", v))))
				doc.Save(file)
				Log($"PRITETRO tool '{toolKey}': vendors set to {CStr(a("Vendors")).Replace(vbLf, ", ")}")
				reply.Tables.Add(Row("Result", "Value", True))
				Return
		End Select
		reply.Tables.Add(data)
	End Sub
End Class
