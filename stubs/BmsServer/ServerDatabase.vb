' Stand-in for the BMS server's database: one SQLite file run through Mono.Data.Sqlite.
Imports Mono.Data.Sqlite

Public Class ServerDatabase
	Private Shared Connection As SqliteConnection
	Private Shared ReadOnly DbLock As New Object

	Public Shared Sub Open(file As String)
		Connection = New SqliteConnection($"Data Source={file};Version=3;BinaryGUID=False;")
		Connection.Open()
		NonQuery("PRAGMA busy_timeout = 5000", Nothing)
	End Sub

	' The tables and columns that the server itself writes; the client's XPO adds the rest.
	Public Shared Sub EnsureSchema()
		EnsureTable("tblUserRole", "Title TEXT", "BaseRole INTEGER", "IsSuperUser BOOLEAN", "Permissions TEXT")
		EnsureTable("tblUser", "Username TEXT", "Password TEXT", "Fullname TEXT", "Initials TEXT", "AllowLogin BOOLEAN", "Inactive BOOLEAN", "Role INTEGER", "Dealer INTEGER", "EmailAddress TEXT", "Mobile TEXT", "LastActivityDate DATETIME")
		EnsureTable("tblUserHardware", "User INTEGER", "HardwareKey TEXT", "WindowsUsername TEXT", "WindowsComputerName TEXT", "IPAddress TEXT", "Fullname TEXT", "Description TEXT", "ConnectedBy INTEGER", "CreatedOn DATETIME", "IsAuthorised BOOLEAN", "AuthorisedBy INTEGER", "AuthorisedOn DATETIME", "IsAccessDenied BOOLEAN")
	End Sub

	Public Shared Sub EnsureTable(table As String, ParamArray cols As String())
		NonQuery($"CREATE TABLE IF NOT EXISTS [{table}] (ID INTEGER PRIMARY KEY AUTOINCREMENT)", Nothing)
		Dim existing = Columns(table)
		For Each c In cols
			If Not existing.Contains(c.Split(" "c)(0), StringComparer.OrdinalIgnoreCase) Then NonQuery($"ALTER TABLE [{table}] ADD COLUMN [{c.Split(" "c)(0)}] {c.Split(" "c)(1)}", Nothing)
		Next
	End Sub

	Public Shared Function Columns(table As String) As List(Of String)
		Return Query($"PRAGMA table_info([{table}])", Nothing).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("name"))).ToList()
	End Function

	Public Shared Function AddUser(name As String, password As String, fullname As String) As Integer
		Dim role = Scalar("SELECT ID FROM tblUserRole WHERE IsSuperUser = 1 ORDER BY ID LIMIT 1", Nothing)
		If role Is Nothing OrElse IsDBNull(role) Then role = Scalar("INSERT INTO tblUserRole (Title, IsSuperUser) VALUES (@p0, 1); SELECT last_insert_rowid()", P("Administrator"))
		Return CInt(Scalar("INSERT INTO tblUser (Username, Password, Fullname, AllowLogin, Inactive, Role) VALUES (@p0, @p1, @p2, 1, 0, @p3); SELECT last_insert_rowid()", P(name, password, fullname, CLng(role))))
	End Function

	' Parameters @p0, @p1 ... in order.
	Public Shared Function P(ParamArray values As Object()) As IDictionary(Of String, Object)
		Dim d As New Dictionary(Of String, Object)
		For i = 0 To values.Length - 1
			d("@p" & i) = values(i)
		Next
		Return d
	End Function

	Private Shared Function Command(sql As String, parameters As IDictionary(Of String, Object)) As SqliteCommand
		Dim cmd = Connection.CreateCommand()
		cmd.CommandText = sql
		If parameters IsNot Nothing Then
			For Each kv In parameters
				cmd.Parameters.AddWithValue(kv.Key, If(kv.Value, DBNull.Value))
			Next
		End If
		Return cmd
	End Function

	Public Shared Function NonQuery(sql As String, parameters As IDictionary(Of String, Object)) As Integer
		SyncLock DbLock
			Using cmd = Command(sql, parameters)
				Return cmd.ExecuteNonQuery()
			End Using
		End SyncLock
	End Function

	Public Shared Function Scalar(sql As String, parameters As IDictionary(Of String, Object)) As Object
		SyncLock DbLock
			Using cmd = Command(sql, parameters)
				Return cmd.ExecuteScalar()
			End Using
		End SyncLock
	End Function

	' The rows as a DataTable whose column types are those of the values read: a column whose
	' values differ in type is sent as text.
	Public Shared Function Query(sql As String, parameters As IDictionary(Of String, Object)) As DataTable
		Dim rows As New List(Of Object())
		Dim table As New DataTable("Data")
		Dim declared As New List(Of Type)
		SyncLock DbLock
			Using cmd = Command(sql, parameters), reader = cmd.ExecuteReader()
				For i = 0 To reader.FieldCount - 1
					Dim name = reader.GetName(i)
					Dim n = name, k = 1
					While table.Columns.Contains(n)
						n = name & k
						k += 1
					End While
					table.Columns.Add(n)
					declared.Add(If(reader.GetFieldType(i) Is GetType(Single), GetType(Double), reader.GetFieldType(i)))
				Next
				While reader.Read()
					Dim values(reader.FieldCount - 1) As Object
					For i = 0 To reader.FieldCount - 1
						Try
							values(i) = If(reader.GetFieldType(i) Is GetType(Single) AndAlso Not reader.IsDBNull(i), reader.GetDouble(i), reader.GetValue(i))
						Catch
							Try
								values(i) = reader.GetString(i)
							Catch
								values(i) = DBNull.Value
							End Try
						End Try
					Next
					rows.Add(values)
				End While
			End Using
		End SyncLock
		For i = 0 To table.Columns.Count - 1
			Dim types = rows.Select(Function(r) r(i)).Where(Function(v) v IsNot Nothing AndAlso Not IsDBNull(v)).Select(Function(v) v.GetType()).Distinct().ToList()
			Dim t = If(types.Count = 1, types(0), If(types.Count = 0 AndAlso declared(i) IsNot GetType(Object), declared(i), GetType(String)))
			table.Columns(i).DataType = t
			If t Is GetType(DateTime) Then table.Columns(i).DateTimeMode = DataSetDateTime.Unspecified
			If t Is GetType(String) AndAlso types.Count > 1 Then
				For Each r In rows
					If TypeOf r(i) Is DateTime Then
						r(i) = CDate(r(i)).ToString("yyyy-MM-dd HH:mm:ss.FFFFFFF")
					ElseIf r(i) IsNot Nothing AndAlso Not IsDBNull(r(i)) Then
						r(i) = Convert.ToString(r(i), Globalization.CultureInfo.InvariantCulture)
					End If
				Next
			End If
		Next
		For Each r In rows
			table.Rows.Add(r)
		Next
		Return table
	End Function
End Class
