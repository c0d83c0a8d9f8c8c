' Stand-in for DevExpress XPO data layers (not served here): the SQL data-store seam (ISqlDataStore),
' SimpleDataLayer, and per data layer the schema upkeep (CREATE/ALTER TABLE) and the XPObjectType table.
Imports System.Runtime.CompilerServices
Imports DevExpress.Xpo.DB
Imports DevExpress.Xpo.Metadata

Namespace DevExpress.Xpo.DB
	Public Interface ISqlDataStore
		' Runs a SELECT; parameters are named @p0, @p1 ... in the SQL; values are Nothing/DBNull, Integer,
		' Long, Double, Decimal, String, Boolean, DateTime, Guid or Byte().
		Function ExecuteQuery(sql As String, parameters As IDictionary(Of String, Object)) As DataTable
		Function ExecuteNonQuery(sql As String, parameters As IDictionary(Of String, Object)) As Integer
		Function ExecuteScalar(sql As String, parameters As IDictionary(Of String, Object)) As Object
	End Interface

	Public Enum SortingDirection
		Ascending
		Descending
	End Enum
End Namespace

Namespace DevExpress.Xpo
	Public Interface IDataLayer
		ReadOnly Property Store As ISqlDataStore
	End Interface

	Public Class SimpleDataLayer
		Implements IDataLayer
		Private ReadOnly fStore As ISqlDataStore
		Public Sub New(store As ISqlDataStore)
			fStore = store
		End Sub
		Public ReadOnly Property Store As ISqlDataStore Implements IDataLayer.Store
			Get
				Return fStore
			End Get
		End Property
	End Class

	''' <summary>What a data layer's store has shown: tables already checked, and the XPObjectType rows
	''' (kept per store, so data layers made afresh over the same store share it).</summary>
	Friend Class LayerState
		Private Shared ReadOnly States As New ConditionalWeakTable(Of ISqlDataStore, LayerState)
		Private ReadOnly fStore As ISqlDataStore
		Private ReadOnly fChecked As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
		Private ReadOnly fTypesById As New Dictionary(Of Integer, XPObjectType)
		Private ReadOnly fTypesByName As New Dictionary(Of String, XPObjectType)

		Private Sub New(store As ISqlDataStore)
			fStore = store
		End Sub

		Public Shared Function [For](layer As IDataLayer) As LayerState
			If layer Is Nothing Then Throw New InvalidOperationException("The session has no data layer (set XpoDefault.DataLayer or pass one).")
			Return States.GetValue(layer.Store, Function(store) New LayerState(store))
		End Function

		Public Shared Function Params(ParamArray values As Object()) As Dictionary(Of String, Object)
			Dim d As New Dictionary(Of String, Object)
			For i = 0 To values.Length - 1
				d("@p" & i) = values(i)
			Next
			Return d
		End Function

		Public Function Query(sql As String, Optional p As IDictionary(Of String, Object) = Nothing) As DataTable
			Return fStore.ExecuteQuery(sql, If(p, Params()))
		End Function
		Public Function NonQuery(sql As String, Optional p As IDictionary(Of String, Object) = Nothing) As Integer
			Return fStore.ExecuteNonQuery(sql, If(p, Params()))
		End Function
		Public Function Scalar(sql As String, Optional p As IDictionary(Of String, Object) = Nothing) As Object
			Return fStore.ExecuteScalar(sql, If(p, Params()))
		End Function

		Private Shared Function SqlType(t As Type) As String
			t = If(Nullable.GetUnderlyingType(t), t)
			If t.IsEnum OrElse GetType(PersistentBase).IsAssignableFrom(t) Then Return "INTEGER"
			Select Case Type.GetTypeCode(t)
				Case TypeCode.Boolean : Return "BOOLEAN"
				Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32, TypeCode.Int64, TypeCode.UInt64 : Return "INTEGER"
				Case TypeCode.Single, TypeCode.Double : Return "REAL"
				Case TypeCode.Decimal : Return "NUMERIC"
				Case TypeCode.DateTime : Return "DATETIME"
			End Select
			If t Is GetType(Byte()) Then Return "BLOB"
			If t Is GetType(TimeSpan) Then Return "INTEGER"
			Return "TEXT"
		End Function

		''' <summary>Creates the table of a class hierarchy, or adds its missing columns (once per data layer).</summary>
		Public Sub EnsureTable(ci As XPClassInfo)
			Dim owner = ci.TableOwner
			Dim columns As New List(Of KeyValuePair(Of String, String))
			If owner.IsPolymorphic Then columns.Add(New KeyValuePair(Of String, String)("ObjectType", "INTEGER"))
			For Each m In owner.TableColumns
				columns.Add(New KeyValuePair(Of String, String)(m.MappingField, SqlType(m.MemberType)))
			Next
			Dim key = owner.KeyProperty
			Dim keyDef = "[" & key.MappingField & "] " & If(key.IsAutoGenerate, "INTEGER PRIMARY KEY AUTOINCREMENT", SqlType(key.MemberType) & " PRIMARY KEY")
			' Only the ObjectType column and the mapped members become columns here. XPO also adds
			' OptimisticLockField and GCRecord columns for classes derived from XPCustomObject or
			' XPObject, and this stub never creates those columns.
			Ensure(owner.TableName, keyDef, columns)
		End Sub

		''' <summary>The intermediate table of a many-to-many association.</summary>
		Public Sub EnsureLinkTable(table As String, columnA As String, columnB As String)
			' This link table gets an ID key and the two reference columns only. XPO's own
			' intermediate tables use an OID key column and also carry an OptimisticLockField
			' column.
			Ensure(table, "[ID] INTEGER PRIMARY KEY AUTOINCREMENT", {New KeyValuePair(Of String, String)(columnA, "INTEGER"), New KeyValuePair(Of String, String)(columnB, "INTEGER")})
		End Sub

		Private Sub Ensure(table As String, keyDef As String, columns As IEnumerable(Of KeyValuePair(Of String, String)))
			SyncLock fChecked
				If fChecked.Contains(table) Then Return
				Dim existing As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
				For Each row As DataRow In Query("PRAGMA table_info([" & table & "])").Rows
					existing.Add(CStr(row("name")))
				Next
				If existing.Count = 0 Then
					NonQuery("CREATE TABLE [" & table & "] (" & String.Join(", ", {keyDef}.Concat(columns.Select(Function(c) "[" & c.Key & "] " & c.Value))) & ")")
				Else
					For Each c In columns
						If existing.Add(c.Key) Then NonQuery("ALTER TABLE [" & table & "] ADD COLUMN [" & c.Key & "] " & c.Value)
					Next
				End If
				fChecked.Add(table)
			End SyncLock
		End Sub

		''' <summary>The XPObjectType row of a class, created when missing.</summary>
		Public Function GetObjectType(t As Type) As XPObjectType
			SyncLock fTypesById
				Dim result As XPObjectType = Nothing
				If fTypesByName.TryGetValue(t.FullName, result) Then Return result
				LoadObjectTypes()
				If fTypesByName.TryGetValue(t.FullName, result) Then Return result
				Dim id = Convert.ToInt32(Scalar("INSERT INTO [XPObjectType] ([TypeName], [AssemblyName]) VALUES (@p0, @p1); SELECT last_insert_rowid()", Params(t.FullName, t.Assembly.GetName().Name)))
				result = New XPObjectType With {.ID = id, .TypeName = t.FullName, .AssemblyName = t.Assembly.GetName().Name}
				fTypesById(id) = result
				fTypesByName(t.FullName) = result
				Return result
			End SyncLock
		End Function

		''' <summary>The class stored under an ObjectType id; the table's own class when unknown.</summary>
		Public Function ClassOf(id As Integer, fallback As XPClassInfo) As XPClassInfo
			SyncLock fTypesById
				Dim ot As XPObjectType = Nothing
				If Not fTypesById.TryGetValue(id, ot) Then
					LoadObjectTypes()
					fTypesById.TryGetValue(id, ot)
				End If
				Dim t = If(ot Is Nothing, Nothing, fallback.ClassType.Assembly.GetType(ot.TypeName))
				If t Is Nothing AndAlso ot IsNot Nothing Then t = AppDomain.CurrentDomain.GetAssemblies().Select(Function(a) a.GetType(ot.TypeName)).FirstOrDefault(Function(x) x IsNot Nothing)
				Return If(t Is Nothing, fallback, XPClassInfo.Get(t))
			End SyncLock
		End Function

		Private Sub LoadObjectTypes()
			' This XPObjectType table is keyed by a column named ID. XPO's own XPObjectType table
			' names that key column OID.
			Ensure("XPObjectType", "[ID] INTEGER PRIMARY KEY AUTOINCREMENT", {New KeyValuePair(Of String, String)("TypeName", "TEXT"), New KeyValuePair(Of String, String)("AssemblyName", "TEXT")})
			For Each row As DataRow In Query("SELECT * FROM [XPObjectType]").Rows
				Dim ot = New XPObjectType With {.ID = Convert.ToInt32(row("ID")), .TypeName = Convert.ToString(row("TypeName")), .AssemblyName = Convert.ToString(row("AssemblyName"))}
				fTypesById(ot.ID) = ot
				fTypesByName(ot.TypeName) = ot
			Next
		End Sub
	End Class
End Namespace
