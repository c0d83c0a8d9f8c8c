Imports System.Net
Imports Belnorex.Communication.Exceptions
Imports Belnorex.Core.Setting
Imports Belnorex.Data.Objects
Imports Microsoft.AspNet.SignalR.Client

Namespace Communication

	''' <summary>
	''' Module members are shared by the whole process. Every BmsClient constructor overwrites
	''' LastRemoteSite, so it follows the most recently constructed client, which need not be
	''' CurrentBmsClient.
	''' </summary>
	Public Module CommunicationModule
		' The logged-in session (set once the login succeeds).
		Public Property CurrentBmsClient As BmsClient
		' The site of the last client made: DiagModule asks its server for the public address.
		Friend Property LastRemoteSite As IRemoteSiteSetting
	End Module

	' Keeps answers the client asks for again and again; ClearCache drops them.
	Public Class BmsCacheManager
		''' <summary>
		''' Values are stored as Object so one cache can hold answers of any type. A key must always
		''' be read with the same T, or the CType in GetOrAdd throws.
		''' </summary>
		Private ReadOnly fItems As New Concurrent.ConcurrentDictionary(Of String, Object)

		''' <summary>
		''' ConcurrentDictionary.GetOrAdd can run load more than once when two threads miss the same
		''' key together, and keeps one result. A load that throws adds nothing, so the next call
		''' tries the server again.
		''' </summary>
		Public Function GetOrAdd(Of T)(key As String, load As Func(Of T)) As T
			Return CType(fItems.GetOrAdd(key, Function(k) load()), T)
		End Function

		''' <summary>
		''' Drops every key, so the next ServerVersion or GetLookups call goes back to the server.
		''' </summary>
		Public Sub ClearCache()
			fItems.Clear()
		End Sub
	End Class

	' The session to the BMS server: one POST per call to the site's Http endpoint (see stubs/BmsServer).
	Public Class BmsClient
		Implements IBmsClientIo, IBmsClientPritetro, Services.IUserState, IDisposable

		Private ReadOnly fSite As IRemoteSiteSetting
		''' <summary>
		''' Nothing until Authenticate succeeds, and again after Dispose. While it is set, each call
		''' sends it in the X-Bms-Token header.
		''' </summary>
		Private fToken As String
		''' <summary>
		''' Stays 0 on an anonymous client.
		''' </summary>
		Private fUserId As Integer
		''' <summary>
		''' Changed only through SetConnected, so every change raises ConnectionStateChanged.
		''' </summary>
		Private fIsConnected As Boolean

		''' <summary>
		''' Raised synchronously on whichever thread calls SetConnected: the logging-in constructor,
		''' a SessionExpired reply or Dispose. The constructor raises it before the object is
		''' returned, so read IsConnected for the starting state.
		''' </summary>
		Public Event ConnectionStateChanged(sender As Object, state As ConnectionState)

		' Anonymous: only RegisterClient may be called.
		Public Sub New(site As IRemoteSiteSetting)
			If site Is Nothing Then Throw New ArgumentNullException(NameOf(site), "No BMS server is selected")
			fSite = site
			' Set before any login attempt, so a login that fails still leaves this site in
			' LastRemoteSite.
			LastRemoteSite = site
			' The store keeps a reference to this client, so its SQL calls carry the token once
			' login has set it.
			DataStore = New RemoteSqlDataStore(Me)
		End Sub

		' Logs in; throws AuthFailureException when the server refuses.
		Public Sub New(site As IRemoteSiteSetting, username As String, password As String, options As Object)
			' Validation and the DataStore are set up first. fToken is still Nothing here, so
			' Authenticate goes out without a token header.
			Me.New(site)
			' The arguments are name/value pairs, flattened into columns by MakeRow. A refusal
			' arrives as AuthFailureException from CallServerWith and leaves fToken Nothing.
			Dim r = Result(CallServer("Authenticate", "Username", username, "Password", password, "HardwareKey", Core.Licensing.LicenseHelper.GetHardwareKey()))
			fToken = CStr(r("Token"))
			fUserId = CInt(r("UserId"))
			SetConnected(True)
		End Sub

		Public ReadOnly Property IsConnected As Boolean
			Get
				Return fIsConnected
			End Get
		End Property

		Public ReadOnly Property CurrentUserID As Integer Implements Services.IUserState.CurrentUserID
			Get
				Return fUserId
			End Get
		End Property

		Public ReadOnly Property CacheManager As New BmsCacheManager

		Public ReadOnly Property DataStore As DevExpress.Xpo.DB.ISqlDataStore

		Private Sub SetConnected(value As Boolean)
			' The guard makes the event fire only on a real change. For example, Dispose after a
			' SessionExpired reply raises nothing a second time.
			If fIsConnected = value Then Return
			fIsConnected = value
			RaiseEvent ConnectionStateChanged(Me, If(value, ConnectionState.Connected, ConnectionState.Disconnected))
		End Sub

		' A one-row table from name/value pairs; a column's type is its value's (text for Nothing).
		Private Shared Function MakeRow(tableName As String, pairs As Object()) As DataTable
			' pairs must alternate name, value and have an even length, or pairs(i + 1) runs past
			' the end. A repeated name makes Columns.Add throw. For example, {"Path", "a/b", "Id",
			' 5} gives a String column and an Int32 column in one row.
			Dim t As New DataTable(tableName)
			Dim values As New List(Of Object)
			For i = 0 To pairs.Length - 1 Step 2
				Dim v = pairs(i + 1)
				Dim c = t.Columns.Add(CStr(pairs(i)), If(v Is Nothing OrElse IsDBNull(v), GetType(String), v.GetType()))
				' With Unspecified mode, WriteXml writes the date without a local offset, so the
				' reader gets the wall-clock value as given.
				If c.DataType Is GetType(DateTime) Then c.DateTimeMode = DataSetDateTime.Unspecified
				' Nothing is stored as DBNull in a String column, matching the type chosen above.
				values.Add(If(v, DBNull.Value))
			Next
			t.Rows.Add(values.ToArray())
			Return t
		End Function

		Private Function CallServer(method As String, ParamArray args As Object()) As DataSet
			Return CallServerWith(method, args, Nothing)
		End Function

		''' <summary>
		''' Builds a "Call" DataSet and POSTs it as XML with its schema. It reads the typed reply,
		''' turns an Error table into an exception, and otherwise returns the whole reply for
		''' Result, Value or a Data table to read.
		''' </summary>
		Private Function CallServerWith(method As String, args As Object(), params As IDictionary(Of String, Object)) As DataSet
			Dim request As New DataSet("Call")
			request.Tables.Add(MakeRow("Args", args))
			' Only SQL calls pass params. Each pair is flattened into a column of a second one-row
			' table, e.g. {"@id" -> 5} becomes a Params table with an Int32 column named @id.
			If params IsNot Nothing AndAlso params.Count > 0 Then request.Tables.Add(MakeRow("Params", params.SelectMany(Function(kv) {kv.Key, kv.Value}).ToArray()))
			Dim http = DirectCast(WebRequest.Create($"http://{fSite.Http.Address}:{fSite.Http.Port}/call/{method}"), HttpWebRequest)
			http.Method = "POST"
			http.ContentType = "application/xml"
			' Setting Proxy to Nothing bypasses the system default proxy. When UseWebProxy is set,
			' the default proxy stays in place.
			If Not fSite.UseWebProxy Then http.Proxy = Nothing
			If fToken IsNot Nothing Then http.Headers("X-Bms-Token") = fToken
			Using s = http.GetRequestStream()
				' The schema travels with the data so column types such as Int32, DateTime and
				' Byte() reach the server typed, not as text.
				request.WriteXml(s, XmlWriteMode.WriteSchema)
			End Using
			Dim reply As New DataSet()
			' GetResponse throws WebException on an HTTP error status. That exception passes
			' straight to the caller; only failures reported in an Error table are translated
			' below.
			Using response = http.GetResponse(), s = response.GetResponseStream()
				reply.ReadXml(s, XmlReadMode.ReadSchema)
			End Using
			' Only the first row of the Error table is read.
			Dim err = reply.Tables("Error")
			If err IsNot Nothing Then
				Dim message = CStr(err.Rows(0)("Message"))
				Select Case CStr(err.Rows(0)("Kind"))
					Case "AuthFailure"
						' The reason is parsed by its name. A name the enum lacks makes Enum.Parse
						' throw ArgumentException instead of AuthFailureException.
						Dim reason = CType([Enum].Parse(GetType(AuthenticateUserResult.AuthenticateUserStatusEnum), CStr(err.Rows(0)("Reason"))), AuthenticateUserResult.AuthenticateUserStatusEnum)
						' Only SessionExpired changes the connection state. Other refusals, such
						' as bad credentials, leave it as it was.
						If reason = AuthenticateUserResult.AuthenticateUserStatusEnum.SessionExpired Then SetConnected(False)
						Throw New AuthFailureException(reason, message)
					Case "NotFound"
						' Lets file callers catch a missing server file as FileNotFoundException.
						Throw New IO.FileNotFoundException(message)
					Case Else
						Throw New InvalidOperationException("BMS server: " & message)
				End Select
			End If
			Return reply
		End Function

		''' <summary>
		''' Row 0 of the "Result" table. A reply without that table or row fails here with an
		''' exception instead of returning Nothing.
		''' </summary>
		Private Shared Function Result(reply As DataSet) As DataRow
			Return reply.Tables("Result").Rows(0)
		End Function

		Private Shared Function Value(reply As DataSet) As Object
			Dim v = Result(reply)("Value")
			' DBNull becomes Nothing, so CInt and CBool callers receive 0 and False for an empty
			' value.
			Return If(IsDBNull(v), Nothing, v)
		End Function

		Private Shared Function ParseEnum(Of T)(text As Object) As T
			' Matches by name, case-sensitively. Aliased members share a value, so "Success" and
			' "OK" parse to the same result.
			Return CType([Enum].Parse(GetType(T), CStr(text)), T)
		End Function

		' Nothing when this client's version is current, otherwise where to get the new one.
		Public Function CheckVersion(license As Core.Licensing.BmsLicenseNumber) As ClientUpdateInfo
			' Sends this assembly's version string and the licence number as an integer. The
			' server's Current flag decides the outcome.
			Dim r = Result(CallServer("CheckVersion", "Version", GetType(BmsClient).Assembly.GetName().Version.ToString(), "License", CInt(license)))
			If CBool(r("Current")) Then Return Nothing
			Return New ClientUpdateInfo With {.VersionNumber = Core.CommonModule.GetVersionNumber(Version.Parse(CStr(r("Version")))), .BaseDownloadUrl = CStr(r("BaseDownloadUrl")), .FileName = CStr(r("FileName"))}
		End Function

		Public Function RegisterClient(hardwareKey As String, windowsUsername As String, windowsComputerName As String, ipAddress As String, fullname As String, comment As String, username As String, password As String, Optional flags As Integer = 0) As RegisterClientResultEnum
			' The comment argument goes to the server under the name "Description".
			Dim r = Result(CallServer("RegisterClient", "HardwareKey", hardwareKey, "WindowsUsername", windowsUsername, "WindowsComputerName", windowsComputerName, "IPAddress", ipAddress, "Fullname", fullname, "Description", comment, "Username", username, "Password", password))
			Return ParseEnum(Of RegisterClientResultEnum)(r("Result"))
		End Function

		Public Function SendUserAuthToken(username As String, Optional flags As Integer = 0) As SendUserAuthTokenResultInfo
			Dim r = Result(CallServer("SendUserAuthToken", "Username", username))
			' A DBNull Message becomes Nothing.
			Return New SendUserAuthTokenResultInfo With {.Result = ParseEnum(Of SendUserAuthTokenResultEnum)(r("Result")), .Message = If(IsDBNull(r("Message")), Nothing, CStr(r("Message")))}
		End Function

		Public Function ResetPassword(username As String, newPassword As String, token As String, Optional flags As Integer = 0) As ResetPasswordResultInfo
			Dim r = Result(CallServer("ResetPassword", "Username", username, "Password", newPassword, "Token", token))
			Dim info As New ResetPasswordResultInfo With {.Result = ParseEnum(Of ResetPasswordResultEnum)(r("Result"))}
			' Without a Strength value, PasswordStrengthResult keeps its default, the enum's zero
			' member.
			If Not IsDBNull(r("Strength")) Then info.PasswordStrengthResult = ParseEnum(Of Security.Authentication.PasswordStrengthResultEnum)(r("Strength"))
			Return info
		End Function

		Public Function ServerVersion(clientId As String) As Version
			' The cache key ignores clientId, so the first answer is reused for every clientId
			' until ClearCache.
			Return CacheManager.GetOrAdd("ServerVersion", Function() Version.Parse(CStr(Value(CallServer("ServerVersion", "ClientId", clientId)))))
		End Function

		Public Function GetServerDate(Optional flags As Integer = 0) As Date
			Return CDate(Value(CallServer("ServerDate")))
		End Function

		' Takes (lock True) or gives back the record lock; the result names the holder.
		Public Function SetObjectLock(Of T)(id As Integer, lock As Boolean, Optional flags As Integer = 0) As LockObjectResult
			' Only the type's short name goes to the server, without its namespace. For example, a
			' Sale lock sends "Sale".
			Dim r = Result(CallServer("SetObjectLock", "Type", GetType(T).Name, "Id", id, "Lock", lock))
			' Each DBNull column becomes Nothing. When no one holds the lock, both properties are
			' empty.
			Return New LockObjectResult With {.LockedByUserId = If(IsDBNull(r("LockedByUserId")), CType(Nothing, Integer?), CInt(r("LockedByUserId"))), .LockedOn = If(IsDBNull(r("LockedOn")), CType(Nothing, Date?), CDate(r("LockedOn")))}
		End Function

		Public Function BroadcastAnnouncementViaEmail(announcementId As Integer, Optional flags As Integer = 0) As Services.BroadcastResultEnum
			Return ParseEnum(Of Services.BroadcastResultEnum)(Result(CallServer("BroadcastAnnouncementViaEmail", "Id", announcementId))("Result"))
		End Function

		' The server mails each recipient (ENS notifications).
		Public Sub SendEmail(recipients As IEnumerable(Of EmailAddress), subject As String, body As String, Optional flags As Integer = 0)
			' Each recipient is written by EmailAddress.ToString, one per line feed, e.g. "Team
			' <x>" or just "x".
			CallServer("SendEmail", "Recipients", String.Join(vbLf, recipients), "Subject", subject, "Body", body)
		End Sub

		Public Sub ProcessSaleStatusChange(saleId As Integer, oldStatusId As Integer, Optional flags As Integer = 0)
			CallServer("ProcessSaleStatusChange", "SaleId", saleId, "OldStatusId", oldStatusId)
		End Sub

		Public Sub ProcessTelstraInvoiceImport(invoiceId As Integer, Optional flags As Integer = 0)
			CallServer("ProcessTelstraInvoiceImport", "InvoiceId", invoiceId)
		End Sub

#Region "IBmsClientIo"
		Public Function FileList(relativeFolder As String, Optional flags As Integer = 0) As IList(Of FolderFileInfo) Implements IBmsClientIo.FileList
			' Expects a Data table with Name, IsFolder and Size columns, one row for each entry.
			Return CallServer("FileList", "Path", relativeFolder).Tables("Data").Rows.Cast(Of DataRow)().Select(Function(r) New FolderFileInfo With {.Name = CStr(r("Name")), .IsFolder = CBool(r("IsFolder")), .Size = CLng(r("Size"))}).ToList()
		End Function

		Public Function FileExists(file As RemoteFileInfoBase, Optional flags As Integer = 0) As Boolean Implements IBmsClientIo.FileExists
			' An empty value reads as False.
			Return CBool(Value(CallServer("FileExists", "Path", file.GetRelativePath())))
		End Function

		Public Sub DeleteFile(relativePath As String, Optional flags As Integer = 0) Implements IBmsClientIo.DeleteFile
			CallServer("DeleteFile", "Path", relativePath)
		End Sub

		''' <summary>
		''' Failures are caught and recorded in the returned object instead of thrown, so callers
		''' must check State. The whole stream is buffered in memory and sent as a single Byte()
		''' column.
		''' </summary>
		Public Function Upload(data As IO.Stream, file As RemoteFileInfoBase) As FileTransferBase Implements IBmsClientIo.Upload
			Dim t As New FileTransferBase(file)
			Try
				Using ms As New IO.MemoryStream()
					data.CopyTo(ms)
					' TotalBytes is set before the call, so a failed upload reports the full size
					' with 0 transferred.
					t.TotalBytes = ms.Length
					CallServer("UploadFile", "Path", file.GetRelativePath(), "Data", ms.ToArray())
					t.BytesTransferred = ms.Length
				End Using
				t.State = FileTransferBase.FileTransferState.TransferCompleted
			Catch ex As Exception
				t.State = FileTransferBase.FileTransferState.TransferFailed
				t.Exception = ex
			End Try
			Return t
		End Function

		Public Function Download(file As RemoteFileInfoBase) As FileTransferDownload Implements IBmsClientIo.Download
			Dim t As New FileTransferDownload(file)
			Try
				' A missing value gives Nothing, so bytes.Length throws and the transfer is marked
				' failed.
				Dim bytes = CType(Value(CallServer("DownloadFile", "Path", file.GetRelativePath())), Byte())
				t.TotalBytes = bytes.Length
				' Writes into the local cache path from DataPathsModule. WriteAllBytes replaces
				' any earlier copy.
				IO.File.WriteAllBytes(t.LocalFilePath, bytes)
				t.BytesTransferred = bytes.Length
				t.State = FileTransferBase.FileTransferState.TransferCompleted
			Catch ex As Exception
				t.State = FileTransferBase.FileTransferState.TransferFailed
				t.Exception = ex
			End Try
			Return t
		End Function
#End Region

#Region "IBmsClientPritetro"
		' Copies the linked PRITETRO order's figures into the sale's members of the same names.
		Public Sub UpdateSale(sale As Sale, Optional flags As Integer = 0) Implements IBmsClientPritetro.UpdateSale
			' Declared As Object, so QuoteTool.FolderLocation is resolved late-bound at run time.
			Dim link As Object = sale.PRITETROClientLink
			Dim reply = CallServer("UpdateSale", "SaleId", sale.ID, "Site", Convert.ToInt64(sale.PRITETROSite), "Tool", CStr(link.QuoteTool.FolderLocation))
			For Each r As DataRow In reply.Tables("Data").Rows
				' Each row sets the Sale property named in it. A name the Sale lacks throws,
				' leaving the properties set by earlier rows changed.
				CallByName(sale, CStr(r("Name")), CallType.Let, r("Value"))
			Next
		End Sub

		Public Function SetDealerVendors(toolKey As String, vendors As IEnumerable, Optional flags As Integer = 0) As Boolean Implements IBmsClientPritetro.SetDealerVendors
			' Each vendor is written with its ToString, one per line feed.
			Return CBool(Value(CallServer("SetDealerVendors", "Tool", toolKey, "Vendors", String.Join(vbLf, vendors.Cast(Of Object)()))))
		End Function

		Public Function GetLookups(folderLocation As String, Optional flags As Integer = 0) As PritetroLookups Implements IBmsClientPritetro.GetLookups
			' One cached instance per folderLocation is handed to every caller. A change a caller
			' makes to its lists is seen by all later callers until ClearCache.
			Return CacheManager.GetOrAdd("Lookups:" & folderLocation,
				Function()
					Dim lookups As New PritetroLookups
					For Each r As DataRow In CallServer("GetLookups", "Tool", folderLocation).Tables("Data").Rows
						Dim item As New KeyValuePair(Of Integer, String)(CInt(r("Key")), CStr(r("Value")))
						' Rows of any other Kind are skipped.
						Select Case CStr(r("Kind"))
							Case "BusinessUnit" : lookups.BusinessUnits.Add(item)
							Case "CompanyType" : lookups.CompanyTypes.Add(item)
							Case "IndustrySector" : lookups.IndustrySectors.Add(item)
						End Select
					Next
					Return lookups
				End Function)
		End Function
#End Region

		Public Sub Dispose() Implements IDisposable.Dispose
			' Logout is attempted only for a logged-in client. Clearing the token makes a second
			' Dispose skip it.
			If fToken IsNot Nothing Then
				Try
					CallServer("Logout")
				Catch ex As Exception
					' A failed logout is traced, not thrown, so Dispose always finishes and marks
					' the client disconnected.
					Trace.WriteLine("Logout failed: " & ex.Message)
				End Try
				fToken = Nothing
			End If
			SetConnected(False)
		End Sub

		' The SQL data channel: each call runs on the server's database.
		Private Class RemoteSqlDataStore
			Implements DevExpress.Xpo.DB.ISqlDataStore
			''' <summary>
			''' A nested class may call the outer class's private CallServerWith.
			''' </summary>
			Private ReadOnly fClient As BmsClient

			Public Sub New(client As BmsClient)
				fClient = client
			End Sub

			Public Function ExecuteQuery(sql As String, parameters As IDictionary(Of String, Object)) As DataTable Implements DevExpress.Xpo.DB.ISqlDataStore.ExecuteQuery
				Dim reply = fClient.CallServerWith("ExecuteQuery", {"Sql", sql}, parameters)
				Dim table = reply.Tables("Data")
				' A DataTable can belong to only one DataSet. Detaching it lets the caller add it
				' elsewhere without an exception.
				reply.Tables.Remove(table)
				Return table
			End Function

			Public Function ExecuteNonQuery(sql As String, parameters As IDictionary(Of String, Object)) As Integer Implements DevExpress.Xpo.DB.ISqlDataStore.ExecuteNonQuery
				' An empty value reads as 0 rows.
				Return CInt(Value(fClient.CallServerWith("ExecuteNonQuery", {"Sql", sql}, parameters)))
			End Function

			Public Function ExecuteScalar(sql As String, parameters As IDictionary(Of String, Object)) As Object Implements DevExpress.Xpo.DB.ISqlDataStore.ExecuteScalar
				Return Value(fClient.CallServerWith("ExecuteScalar", {"Sql", sql}, parameters))
			End Function
		End Class
	End Class

End Namespace
