' Stand-in for DevExpress XPO sessions (not served here): Session and UnitOfWork with an identity map,
' loading rows with SQL (criteria evaluated in memory), change tracking with implicit transactions,
' and CommitChanges writing parameterised INSERT/UPDATE/DELETE through the data layer's ISqlDataStore.
Imports System.Globalization
Imports DevExpress.Data.Filtering
Imports DevExpress.Data.Filtering.Helpers
Imports DevExpress.Xpo.DB
Imports DevExpress.Xpo.Metadata

Namespace DevExpress.Xpo
	''' <summary>Which objects criteria are evaluated against: the stored ones, or those and the ones of the open transaction.</summary>
	Public Enum PersistentCriteriaEvaluationBehavior
		''' <summary>
		''' Sessions that track persistent objects. Loads run plain SELECTs through the layer state,
		''' and Materialize maps the rows onto one instance per key per table owner, fetching
		''' referenced rows in batches of 500 before it fills members. Setters and Save add objects
		''' to ToSave, Delete moves them to ToDelete, and many-to-many edits queue in Links.
		''' CommitTransaction runs FlushChanges, which inserts new objects (referenced new ones
		''' first, with cycles patched by later UPDATEs), updates changed members, writes link rows
		''' and deletes, then clears the lists. A plain Session commits each Save and Delete at once
		''' unless BeginTransaction was called, while a UnitOfWork waits for CommitChanges.
		''' </summary>
		BeforeTransaction
		InTransaction
	End Enum

	Public Class Session
		Implements IDisposable

		Private ReadOnly fLayer As IDataLayer
		Friend CreatingForLoad As Boolean
		Private fLoading As Integer
		Private fInTransaction As Boolean
		Private fExplicitTransaction As Boolean
		Private ReadOnly fMaps As New Dictionary(Of XPClassInfo, Dictionary(Of Object, PersistentBase))
		Friend ReadOnly ToSave As New List(Of PersistentBase)
		Private ReadOnly fToSaveSet As New HashSet(Of PersistentBase)
		Friend ReadOnly ToDelete As New List(Of PersistentBase)
		Friend ReadOnly Links As New List(Of LinkChange)
		Private ReadOnly fRolledBack As New List(Of PersistentBase)
		Private Shared ReadOnly ClassesByName As New Dictionary(Of String, XPClassInfo)(StringComparer.OrdinalIgnoreCase)

		Public Event AfterBeginTransaction As SessionManipulationEventHandler
		Public Event BeforeCommitTransaction As SessionManipulationEventHandler
		Public Event AfterCommitTransaction As SessionManipulationEventHandler
		Public Event AfterRollbackTransaction As SessionManipulationEventHandler
		Public Event ObjectSaving As ObjectManipulationEventHandler
		Public Event ObjectSaved As ObjectManipulationEventHandler
		Public Event ObjectDeleted As ObjectManipulationEventHandler

		Friend Class LinkChange
			Public Owner As PersistentBase
			Public Member As XPMemberInfo
			Public Other As PersistentBase
			Public Add As Boolean
		End Class

		Public Sub New()
			Me.New(XpoDefault.DataLayer)
		End Sub

		Public Sub New(layer As IDataLayer)
			fLayer = layer
		End Sub

		Public ReadOnly Property DataLayer As IDataLayer
			Get
				Return fLayer
			End Get
		End Property

		Public ReadOnly Property IsObjectsLoading As Boolean
			Get
				Return fLoading > 0
			End Get
		End Property

		''' <summary>True from the first change (or BeginTransaction) until commit or rollback.</summary>
		Public ReadOnly Property InTransaction As Boolean
			Get
				Return fInTransaction
			End Get
		End Property

		''' <summary>False for a plain session, which writes each Save and Delete outside BeginTransaction at once.</summary>
		Public Overridable ReadOnly Property IsUnitOfWork As Boolean
			Get
				Return False
			End Get
		End Property

#Region "Values and keys"
		Friend Shared Function IsEmptyKey(key As Object) As Boolean
			Return key Is Nothing OrElse (TypeOf key Is Long AndAlso CLng(key) = 0) OrElse (TypeOf key Is String AndAlso CStr(key) = "") OrElse (TypeOf key Is Guid AndAlso CType(key, Guid) = Guid.Empty)
		End Function

		''' <summary>Keys as the identity map holds them: whole numbers as Long.</summary>
		Friend Shared Function NormKey(key As Object) As Object
			If key Is Nothing OrElse TypeOf key Is DBNull Then Return Nothing
			If TypeOf key Is PersistentBase Then Return KeyOf(CType(key, PersistentBase))
			If ExpressionEvaluator.IsNumber(key) OrElse TypeOf key Is [Enum] Then Return Convert.ToInt64(key)
			Return key
		End Function

		Friend Shared Function KeyOf(obj As PersistentBase) As Object
			Return NormKey(obj.ClassInfo.KeyProperty.GetValue(obj))
		End Function

		''' <summary>Converts a stored or given value to a member type (numbers, 0/1, ISO dates, GUID text, enum names...).</summary>
		Friend Shared Function ConvertValue(value As Object, t As Type) As Object
			Dim u = If(Nullable.GetUnderlyingType(t), t)
			If value Is Nothing OrElse TypeOf value Is DBNull Then Return If(t.IsValueType AndAlso u Is t, Activator.CreateInstance(t), Nothing)
			If u.IsInstanceOfType(value) Then Return value
			Dim inv = CultureInfo.InvariantCulture
			If u.IsEnum Then
				If TypeOf value Is String Then Return [Enum].Parse(u, CStr(value), True)
				Return [Enum].ToObject(u, Convert.ToInt64(value))
			End If
			If u Is GetType(Boolean) AndAlso TypeOf value Is String Then
				Dim n As Decimal
				If Decimal.TryParse(CStr(value), NumberStyles.Float, inv, n) Then Return n <> 0
				Return Boolean.Parse(CStr(value))
			End If
			If u Is GetType(DateTime) AndAlso TypeOf value Is String Then Return DateTime.Parse(CStr(value), inv)
			If u Is GetType(Guid) Then Return If(TypeOf value Is Byte(), New Guid(CType(value, Byte())), Guid.Parse(value.ToString()))
			If u Is GetType(TimeSpan) Then Return TimeSpan.FromTicks(Convert.ToInt64(value))
			If u Is GetType(String) Then Return Convert.ToString(value, inv)
			Return Convert.ChangeType(value, u, inv)
		End Function

		''' <summary>A member value as the store takes it (see ISqlDataStore).</summary>
		Friend Shared Function DbValue(v As Object) As Object
			If v Is Nothing Then Return DBNull.Value
			If TypeOf v Is PersistentBase Then
				Dim k = KeyOf(CType(v, PersistentBase))
				Return If(IsEmptyKey(k), DBNull.Value, k)
			End If
			If TypeOf v Is [Enum] Then Return Convert.ToInt64(v)
			Select Case Type.GetTypeCode(v.GetType())
				Case TypeCode.Single : Return CDbl(v)
				Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16 : Return Convert.ToInt32(v)
				Case TypeCode.UInt32 : Return Convert.ToInt64(v)
				Case TypeCode.UInt64 : Return Convert.ToDecimal(v)
				Case TypeCode.Char : Return v.ToString()
			End Select
			If TypeOf v Is TimeSpan Then Return CType(v, TimeSpan).Ticks
			If TypeOf v Is Guid Then Return v.ToString()
			Return v
		End Function
#End Region

#Region "Metadata"
		Public Function GetClassInfo(classType As Type) As XPClassInfo
			Return XPClassInfo.Get(classType)
		End Function

		Public Function GetClassInfo(Of T)() As XPClassInfo
			Return XPClassInfo.Get(GetType(T))
		End Function

		Public Function GetClassInfo(theObject As Object) As XPClassInfo
			Return XPClassInfo.Get(If(TryCast(theObject, Type), theObject.GetType()))
		End Function

		''' <summary>The persistent class with this name (short or full), as joins name it.</summary>
		Friend Function GetClassInfoByName(name As String) As XPClassInfo
			SyncLock ClassesByName
				Dim ci As XPClassInfo = Nothing
				If ClassesByName.TryGetValue(name, ci) Then Return ci
				For Each a In AppDomain.CurrentDomain.GetAssemblies()
					Dim types As Type()
					Try
						types = a.GetTypes()
					Catch ex As Reflection.ReflectionTypeLoadException
						types = ex.Types.Where(Function(x) x IsNot Nothing).ToArray()
					End Try
					Dim t = types.FirstOrDefault(Function(x) (x.Name = name OrElse x.FullName = name) AndAlso XPClassInfo.IsPersistentType(x))
					If t IsNot Nothing Then
						ci = XPClassInfo.Get(t)
						ClassesByName(name) = ci
						Return ci
					End If
				Next
			End SyncLock
			Throw New InvalidOperationException("No persistent class named " & name & ".")
		End Function
#End Region

#Region "Loading"
		Private Function GetMap(ci As XPClassInfo) As Dictionary(Of Object, PersistentBase)
			Dim owner = ci.TableOwner
			Dim map As Dictionary(Of Object, PersistentBase) = Nothing
			If Not fMaps.TryGetValue(owner, map) Then
				map = New Dictionary(Of Object, PersistentBase)
				fMaps(owner) = map
			End If
			Return map
		End Function

		''' <summary>The object of that key already in this session, if any.</summary>
		Friend Function FindInMap(ci As XPClassInfo, key As Object) As PersistentBase
			Dim obj As PersistentBase = Nothing
			If key Is Nothing OrElse Not GetMap(ci).TryGetValue(key, obj) OrElse Not obj.ClassInfo.IsAssignableTo(ci) Then Return Nothing
			Return obj
		End Function

		Friend Sub AddToMap(obj As PersistentBase)
			GetMap(obj.ClassInfo)(KeyOf(obj)) = obj
		End Sub

		Friend Function CreateForLoad(ci As XPClassInfo) As PersistentBase
			CreatingForLoad = True
			Dim obj As PersistentBase
			Try
				obj = CType(Activator.CreateInstance(ci.ClassType, Me), PersistentBase)
			Finally
				CreatingForLoad = False
			End Try
			obj.LoadingCount = 0
			Return obj
		End Function

		Private Function State() As LayerState
			Return LayerState.For(fLayer)
		End Function

		''' <summary>All objects of a class (with subclasses), read afresh.</summary>
		Friend Overridable Function LoadAll(ci As XPClassInfo) As List(Of PersistentBase)
			Return Fetch(ci, "", Nothing)
		End Function

		Friend Overridable Function LoadByKey(ci As XPClassInfo, key As Object) As PersistentBase
			If IsEmptyKey(key) Then Return Nothing
			Dim obj = FindInMap(ci, key)
			If obj IsNot Nothing Then Return If(obj.IsDeleted, Nothing, obj)
			Return Fetch(ci, " WHERE [" & ci.TableOwner.KeyProperty.MappingField & "] = @p0", LayerState.Params(key)).FirstOrDefault()
		End Function

		Private Function Fetch(ci As XPClassInfo, where As String, p As IDictionary(Of String, Object)) As List(Of PersistentBase)
			Dim st = State()
			st.EnsureTable(ci)
			Return Materialize(ci, st.Query("SELECT * FROM [" & ci.TableName & "]" & where, p), st)
		End Function

		''' <summary>Loads the missing objects of these keys in batches (WHERE key IN ...).</summary>
		Private Sub FetchKeys(ci As XPClassInfo, keys As IEnumerable(Of Object))
			Dim missing = keys.Where(Function(k) Not IsEmptyKey(k) AndAlso Not GetMap(ci).ContainsKey(k)).Distinct().ToList()
			For i = 0 To missing.Count - 1 Step 500
				Dim chunk = missing.Skip(i).Take(500).ToArray()
				Dim names = String.Join(", ", Enumerable.Range(0, chunk.Length).Select(Function(n) "@p" & n))
				Fetch(ci.TableOwner, " WHERE [" & ci.TableOwner.KeyProperty.MappingField & "] IN (" & names & ")", LayerState.Params(chunk))
			Next
		End Sub

		Private Function Materialize(ci As XPClassInfo, table As DataTable, st As LayerState) As List(Of PersistentBase)
			Dim owner = ci.TableOwner
			Dim keyColumn = owner.KeyProperty.MappingField
			Dim map = GetMap(owner)
			Dim result As New List(Of PersistentBase)
			Dim toFill As New List(Of KeyValuePair(Of PersistentBase, DataRow))
			Dim created As New List(Of PersistentBase)
			fLoading += 1
			Try
				For Each row As DataRow In table.Rows
					Dim key = NormKey(ConvertValue(row(keyColumn), owner.KeyProperty.MemberType))
					Dim obj As PersistentBase = Nothing
					If map.TryGetValue(key, obj) Then
						If Not fToSaveSet.Contains(obj) AndAlso Not obj.IsDeleted Then toFill.Add(New KeyValuePair(Of PersistentBase, DataRow)(obj, row))
					Else
						Dim actual = owner
						If owner.IsPolymorphic AndAlso table.Columns.Contains("ObjectType") AndAlso Not IsDBNull(row("ObjectType")) Then actual = st.ClassOf(Convert.ToInt32(row("ObjectType")), owner)
						If actual.ClassType.IsAbstract Then Continue For
						obj = CreateForLoad(actual)
						map(key) = obj
						created.Add(obj)
						toFill.Add(New KeyValuePair(Of PersistentBase, DataRow)(obj, row))
					End If
					If Not obj.IsDeleted AndAlso obj.ClassInfo.IsAssignableTo(ci) Then result.Add(obj)
				Next
				Dim needed As New Dictionary(Of XPClassInfo, List(Of Object))
				For Each pair In toFill
					For Each m In pair.Key.ClassInfo.ObjectProperties
						If Not table.Columns.Contains(m.MappingField) Then Continue For
						Dim refOwner = m.ReferenceType.TableOwner
						If Not needed.ContainsKey(refOwner) Then needed(refOwner) = New List(Of Object)
						needed(refOwner).Add(NormKey(ConvertValue(pair.Value(m.MappingField), refOwner.KeyProperty.MemberType)))
					Next
				Next
				For Each pair In needed
					FetchKeys(pair.Key, pair.Value)
				Next
				For Each pair In toFill
					FillObject(pair.Key, pair.Value)
				Next
			Finally
				fLoading -= 1
			End Try
			For Each obj In created
				obj.DoLoaded()
			Next
			Return result
		End Function

		''' <summary>Sets the members of an object from its row, through the setters, without change tracking.</summary>
		Private Sub FillObject(obj As PersistentBase, row As DataRow)
			obj.LoadingCount += 1
			Try
				For Each m In obj.ClassInfo.PersistentProperties
					If Not m.CanWrite OrElse Not row.Table.Columns.Contains(m.MappingField) Then Continue For
					Dim raw = row(m.MappingField)
					If m.ReferenceType IsNot Nothing Then
						m.SetValue(obj, FindInMap(m.ReferenceType, NormKey(ConvertValue(raw, m.ReferenceType.TableOwner.KeyProperty.MemberType))))
					Else
						m.SetValue(obj, ConvertValue(raw, m.MemberType))
					End If
				Next
			Finally
				obj.LoadingCount -= 1
			End Try
			obj.Originals.Clear()
		End Sub

		''' <summary>The objects of an association collection: the store's, corrected by this session's unsaved changes.</summary>
		Friend Overridable Function LoadAssociation(owner As PersistentBase, member As XPMemberInfo) As List(Of PersistentBase)
			Dim other = member.GetAssociatedMember()
			Dim element = member.CollectionElementType
			If other Is Nothing OrElse element Is Nothing Then Throw New InvalidOperationException("Association " & member.Owner.ClassType.Name & "." & member.Name & " has no other side.")
			Dim result As New List(Of PersistentBase)
			If member.IsManyToMany Then
				If Not owner.IsNewObj Then
					Dim st = State()
					st.EnsureLinkTable(member.AssociationName, member.LinkColumn, other.LinkColumn)
					Dim rows = st.Query("SELECT * FROM [" & member.AssociationName & "] WHERE [" & member.LinkColumn & "] = @p0", LayerState.Params(KeyOf(owner)))
					Dim keys = rows.Rows.Cast(Of DataRow).Select(Function(r) NormKey(r(other.LinkColumn))).ToList()
					FetchKeys(element, keys)
					result.AddRange(keys.Select(Function(k) FindInMap(element, k)).Where(Function(o) o IsNot Nothing))
				End If
				For Each l In Links
					Dim x As PersistentBase = Nothing
					If l.Owner Is owner AndAlso l.Member Is member Then x = l.Other
					If l.Other Is owner AndAlso l.Member Is other Then x = l.Owner
					If x Is Nothing Then Continue For
					If l.Add AndAlso Not result.Contains(x) Then result.Add(x)
					If Not l.Add Then result.Remove(x)
				Next
			Else
				If Not owner.IsNewObj Then result = Fetch(element, " WHERE [" & other.MappingField & "] = @p0", LayerState.Params(KeyOf(owner)))
				result = result.Where(Function(x) other.GetValue(x) Is owner).ToList()
				For Each x In ToSave
					If x.ClassInfo.IsAssignableTo(element) AndAlso Not result.Contains(x) AndAlso other.GetValue(x) Is owner Then result.Add(x)
				Next
			End If
			Return result.Where(Function(x) Not x.IsDeleted).ToList()
		End Function

		''' <summary>Re-reads an object's row, dropping its unsaved changes.</summary>
		Friend Overridable Sub ReloadCore(obj As PersistentBase)
			Dim ci = obj.ClassInfo
			Dim st = State()
			st.EnsureTable(ci)
			Dim table = st.Query("SELECT * FROM [" & ci.TableName & "] WHERE [" & ci.TableOwner.KeyProperty.MappingField & "] = @p0", LayerState.Params(KeyOf(obj)))
			If table.Rows.Count = 0 Then Return
			RestoreOriginals(obj)
			fLoading += 1
			Try
				For Each m In ci.ObjectProperties
					If table.Columns.Contains(m.MappingField) Then FetchKeys(m.ReferenceType, {NormKey(ConvertValue(table.Rows(0)(m.MappingField), m.ReferenceType.TableOwner.KeyProperty.MemberType))})
				Next
				FillObject(obj, table.Rows(0))
			Finally
				fLoading -= 1
			End Try
		End Sub
#End Region

#Region "Queries"
		''' <summary>Objects of a class fitting the criteria (evaluated in memory), sorted.</summary>
		Friend Function QueryObjects(ci As XPClassInfo, criteria As CriteriaOperator, Optional sorting As SortingCollection = Nothing, Optional topReturned As Integer = 0) As List(Of PersistentBase)
			' DevExpress turns criteria, sorting and the top count into SQL. Here every row of the
			' class is loaded, then filtered, sorted and cut in memory, so each query costs a full
			' table read.
			Dim list = LoadAll(ci).Where(Function(o) ExpressionEvaluator.Fits(criteria, o)).ToList()
			If sorting IsNot Nothing Then list = sorting.Apply(list)
			If topReturned > 0 Then list = list.Take(topReturned).ToList()
			Return list
		End Function

		Public Function GetObjects(classInfo As XPClassInfo, criteria As CriteriaOperator, sorting As SortingCollection, topReturnedObjects As Integer, selectDeleted As Boolean, force As Boolean) As ICollection
			' The selectDeleted and force arguments are ignored here, while DevExpress honours
			' them.
			Return QueryObjects(classInfo, criteria, sorting, topReturnedObjects)
		End Function

		Public Function GetObjectByKey(classInfo As XPClassInfo, id As Object) As Object
			If TypeOf id Is PersistentBase Then id = KeyOf(CType(id, PersistentBase))
			If id Is Nothing OrElse TypeOf id Is DBNull OrElse (TypeOf id Is String AndAlso CStr(id) = "" AndAlso classInfo.KeyProperty.MemberType IsNot GetType(String)) Then Return Nothing
			Return LoadByKey(classInfo, NormKey(ConvertValue(id, classInfo.KeyProperty.MemberType)))
		End Function

		Public Function GetObjectByKey(classType As Type, id As Object) As Object
			Return GetObjectByKey(GetClassInfo(classType), id)
		End Function

		Public Function GetObjectByKey(Of T)(id As Object) As T
			Return CType(GetObjectByKey(GetType(T), id), T)
		End Function

		Public Function GetObjectByKeyAsync(Of T)(id As Object) As Task(Of T)
			' Runs synchronously and hands back a finished task, unlike DevExpress, which does the
			' load asynchronously.
			Return Task.FromResult(GetObjectByKey(Of T)(id))
		End Function

		Public Function FindObject(classInfo As XPClassInfo, criteria As CriteriaOperator) As Object
			Return QueryObjects(classInfo, criteria).FirstOrDefault()
		End Function

		Public Function FindObject(classType As Type, criteria As CriteriaOperator) As Object
			Return FindObject(GetClassInfo(classType), criteria)
		End Function

		Public Function FindObject(Of T)(criteria As CriteriaOperator) As T
			Return CType(FindObject(GetType(T), criteria), T)
		End Function

		''' <summary>With InTransaction, the objects made in this transaction and not yet committed are searched too.</summary>
		Public Function FindObject(Of T)(criteriaEvaluationBehavior As PersistentCriteriaEvaluationBehavior, criteria As CriteriaOperator) As T
			Dim ci = GetClassInfo(GetType(T))
			Dim found = QueryObjects(ci, criteria).FirstOrDefault()
			If found Is Nothing AndAlso criteriaEvaluationBehavior = PersistentCriteriaEvaluationBehavior.InTransaction Then found = NewObjects(ci).FirstOrDefault(Function(o) ExpressionEvaluator.Fits(criteria, o))
			Return CType(CObj(found), T)
		End Function

		''' <summary>The objects of a class made in this session and not yet committed (a nested unit adds its parent's).</summary>
		Friend Overridable Function NewObjects(ci As XPClassInfo) As List(Of PersistentBase)
			Return ToSave.Where(Function(o) o.IsNewObj AndAlso Not o.IsDeleted AndAlso o.ClassInfo.IsAssignableTo(ci)).ToList()
		End Function

		''' <summary>LINQ over the class's objects as loaded now.</summary>
		Public Function Query(Of T)() As IQueryable(Of T)
			' Returns an in-memory queryable over a list loaded at the time of the call, not the
			' DevExpress XPQuery whose LINQ is translated to SQL. Later changes in the store are
			' therefore not seen by it.
			Return LoadAll(GetClassInfo(GetType(T))).Cast(Of T)().ToList().AsQueryable()
		End Function

		''' <summary>Evaluates an expression (usually an aggregate such as Count() or Sum([X])) over the objects fitting the criteria.</summary>
		Public Function Evaluate(classInfo As XPClassInfo, expression As CriteriaOperator, criteria As CriteriaOperator) As Object
			Return ExpressionEvaluator.EvaluateGroup(expression, QueryObjects(classInfo, criteria), Me)
		End Function

		Public Function Evaluate(objectType As Type, expression As CriteriaOperator, criteria As CriteriaOperator) As Object
			Return Evaluate(GetClassInfo(objectType), expression, criteria)
		End Function

		Public Function Evaluate(Of T)(expression As CriteriaOperator, criteria As CriteriaOperator) As Object
			Return Evaluate(GetType(T), expression, criteria)
		End Function

		Public Function IsNewObject(theObject As Object) As Boolean
			Dim o = TryCast(theObject, PersistentBase)
			Return o IsNot Nothing AndAlso o.IsNewObj
		End Function

		Public Function GetObjectsToSave() As ICollection
			Return ToSave.Where(Function(o) Not o.IsDeleted).ToList()
		End Function

		Public Function IsObjectToSave(theObject As Object) As Boolean
			Return fToSaveSet.Contains(TryCast(theObject, PersistentBase))
		End Function

		''' <summary>Drops the object from the objects to save: its changes so far stay in it but are not written.</summary>
		Public Sub RemoveFromSaveList(theObject As Object)
			Dim o = CType(theObject, PersistentBase)
			RemoveFromSave(o)
			o.Originals.Clear()
		End Sub

		Public Function GetObjectsToDelete() As ICollection
			Return ToDelete.ToList()
		End Function

		''' <summary>Loads the given association collection of each object in one go.</summary>
		Public Sub PreFetch(objects As IEnumerable, collectionMember As XPMemberInfo, collectionOwners As IEnumerable)
			' Each owner's collection loads with its own query, whereas DevExpress fetches them
			' together in batched queries.
			For Each o In If(collectionOwners, objects)
				TryCast(collectionMember.GetValue(o), XPBaseCollection)?.EnsureLoaded()
			Next
		End Sub

		''' <summary>Loads the collections and references along the paths ("Commissions.SaleCommissions") of each object.</summary>
		Public Sub PreFetch(Of T)(objects As IEnumerable, ParamArray propertyPaths As String())
			For Each path In propertyPaths
				For Each o In objects
					TouchPath(o, path.Split("."c), 0)
				Next
			Next
		End Sub

		Friend Shared Sub TouchPath(obj As Object, segments As String(), index As Integer)
			If obj Is Nothing OrElse index >= segments.Length Then Return
			Dim value = ExpressionEvaluator.ReadPath(obj, segments(index))
			Dim coll = TryCast(value, XPBaseCollection)
			If coll Is Nothing Then
				TouchPath(value, segments, index + 1)
				Return
			End If
			For Each item In coll
				TouchPath(item, segments, index + 1)
			Next
		End Sub

		''' <summary>Runs SQL on the store as given.</summary>
		Public Function ExecuteNonQuery(sql As String) As Integer
			Return State().NonQuery(sql)
		End Function
#End Region

#Region "Changes"
		Friend Sub EnsureTransaction()
			If fInTransaction Then Return
			fInTransaction = True
			RaiseEvent AfterBeginTransaction(Me, New SessionManipulationEventArgs(Me))
		End Sub

		Public Sub BeginTransaction()
			' Only sets flags and opens no store transaction, unlike a DevExpress Session. Save
			' and Delete are therefore held back until CommitTransaction instead of being written
			' inside a database transaction, and a rollback never touches the store.
			fExplicitTransaction = True
			EnsureTransaction()
		End Sub

		Private Sub AddToSave(obj As PersistentBase)
			EnsureTransaction()
			If fToSaveSet.Add(obj) Then ToSave.Add(obj)
		End Sub

		Friend Sub ClearSaveSet()
			fToSaveSet.Clear()
		End Sub

		Private Sub RemoveFromSave(obj As PersistentBase)
			If fToSaveSet.Remove(obj) Then ToSave.Remove(obj)
		End Sub

		Friend Sub RegisterNew(obj As PersistentBase)
			obj.IsNewObj = True
			AddToSave(obj)
		End Sub

		Friend Sub MarkChanged(obj As PersistentBase, propertyName As String, oldValue As Object)
			If obj.IsDeleted Then Return
			If propertyName IsNot Nothing AndAlso Not obj.Originals.ContainsKey(propertyName) Then obj.Originals(propertyName) = oldValue
			AddToSave(obj)
		End Sub

		Private Sub AutoCommit()
			If Not IsUnitOfWork AndAlso Not fExplicitTransaction Then CommitTransaction()
		End Sub

		Public Sub Save(theObject As Object)
			Dim o = CType(theObject, PersistentBase)
			If o.IsDeleted Then Return
			AddToSave(o)
			AutoCommit()
		End Sub

		''' <summary>Marks an object deleted: aggregated children are deleted, other children let go, links dropped.</summary>
		Public Sub Delete(theObject As Object)
			Dim o = CType(theObject, PersistentBase)
			If o.IsDeleted Then Return
			o.DoDeleting()
			EnsureTransaction()
			For Each m In o.ClassInfo.CollectionProperties
				Dim other = m.GetAssociatedMember()
				Dim coll = TryCast(m.GetValue(o), XPBaseCollection)
				If other Is Nothing OrElse coll Is Nothing Then Continue For
				For Each x In coll.Cast(Of PersistentBase).ToList()
					If m.IsManyToMany Then
						Dim back As XPBaseCollection = Nothing
						If x.Collections.TryGetValue(other.Name, back) AndAlso back.IsLoaded Then back.BaseRemove(o)
					ElseIf m.IsAggregated Then
						Delete(x)
					Else
						other.SetValue(x, Nothing)
					End If
				Next
			Next
			Links.RemoveAll(Function(l) l.Owner Is o OrElse l.Other Is o)
			For Each m In o.ClassInfo.ObjectProperties
				Dim owner = TryCast(m.GetValue(o), PersistentBase)
				If owner IsNot Nothing Then SyncReference(o, m.Name, owner, Nothing)
			Next
			o.Deleted = True
			o.RaiseDeleted()
			RemoveFromSave(o)
			If Not o.IsNewObj Then ToDelete.Add(o)
			AutoCommit()
		End Sub

		''' <summary>Keeps the association collection on the other side in step with a reference. An owner of
		''' another session (a nested unit's parent) gets the change when the nested unit commits.</summary>
		Friend Sub SyncReference(obj As PersistentBase, propertyName As String, oldOwner As PersistentBase, newOwner As PersistentBase)
			Dim m = obj.ClassInfo.FindMember(propertyName)
			If m Is Nothing OrElse m.ReferenceType Is Nothing OrElse Not m.IsAssociation Then Return
			Dim coll = m.GetAssociatedMember()
			If coll Is Nothing OrElse Not coll.IsCollection Then Return
			Dim c As XPBaseCollection = Nothing
			If oldOwner IsNot Nothing AndAlso oldOwner.Session Is Me AndAlso oldOwner.Collections.TryGetValue(coll.Name, c) AndAlso c.IsLoaded Then c.BaseRemove(obj)
			If newOwner IsNot Nothing AndAlso newOwner.Session Is Me AndAlso Not obj.IsDeleted AndAlso newOwner.Collections.TryGetValue(coll.Name, c) AndAlso c.IsLoaded Then c.BaseAdd(obj)
		End Sub

		''' <summary>Records a many-to-many link change (written on commit) and updates the other side.</summary>
		Friend Sub ChangeLink(owner As PersistentBase, member As XPMemberInfo, other As PersistentBase, add As Boolean)
			EnsureTransaction()
			Links.Add(New LinkChange With {.Owner = owner, .Member = member, .Other = other, .Add = add})
			Dim back As XPBaseCollection = Nothing
			If other.Collections.TryGetValue(member.GetAssociatedMember().Name, back) AndAlso back.IsLoaded Then
				If add Then back.BaseAdd(owner) Else back.BaseRemove(owner)
			End If
		End Sub

		Private Sub RestoreOriginals(obj As PersistentBase)
			obj.LoadingCount += 1
			Try
				For Each pair In obj.Originals
					Dim m = obj.ClassInfo.FindMember(pair.Key)
					If m IsNot Nothing AndAlso m.CanWrite Then m.SetValue(obj, pair.Value)
				Next
			Finally
				obj.LoadingCount -= 1
			End Try
			obj.Originals.Clear()
		End Sub

		''' <summary>Writes the pending changes (objects' Session is typed Session, so the unit-of-work calls live here).</summary>
		Public Sub CommitChanges()
			CommitTransaction()
		End Sub

		Public Sub DropChanges()
			RollbackTransaction()
		End Sub

		Public Sub CommitTransaction()
			RaiseEvent BeforeCommitTransaction(Me, New SessionManipulationEventArgs(Me))
			FlushChanges()
			Dim was = fInTransaction
			fInTransaction = False
			fExplicitTransaction = False
			fRolledBack.Clear()
			If was Then RaiseEvent AfterCommitTransaction(Me, New SessionManipulationEventArgs(Me))
		End Sub

		''' <summary>Drops the unsaved changes: edited objects get their values back, new ones are dropped.</summary>
		Public Sub RollbackTransaction()
			For Each o In ToSave.ToList()
				If o.IsNewObj Then
					o.LoadingCount += 1
					For Each m In o.ClassInfo.ObjectProperties
						If m.CanWrite AndAlso m.GetValue(o) IsNot Nothing Then m.SetValue(o, Nothing)
					Next
					o.LoadingCount -= 1
					o.Deleted = True
				Else
					RestoreOriginals(o)
					fRolledBack.Add(o)
				End If
			Next
			For Each o In ToDelete
				o.Deleted = False
				For Each m In o.ClassInfo.ObjectProperties
					Dim owner = TryCast(m.GetValue(o), PersistentBase)
					If owner IsNot Nothing Then SyncReference(o, m.Name, Nothing, owner)
				Next
				fRolledBack.Add(o)
			Next
			Dim stale = Links.SelectMany(Function(l) {l.Owner.Collections.Values, l.Other.Collections.Values}).SelectMany(Function(c) c).Distinct().ToList()
			ToSave.Clear()
			fToSaveSet.Clear()
			ToDelete.Clear()
			Links.Clear()
			For Each c In stale
				If c.IsLoaded Then c.Reload()
			Next
			For Each o In fRolledBack
				o.RaiseRefreshed()
			Next
			fInTransaction = False
			fExplicitTransaction = False
			RaiseEvent AfterRollbackTransaction(Me, New SessionManipulationEventArgs(Me))
		End Sub

		''' <summary>Reads again from the store the objects changed in this transaction (or the last rolled-back one).</summary>
		Public Sub ReloadChangedObjects()
			Dim list = ToSave.Where(Function(o) Not o.IsNewObj).Concat(fRolledBack).Distinct().ToList()
			fRolledBack.Clear()
			For Each o In list
				Reload(o)
			Next
		End Sub

		Public Sub Reload(theObject As Object)
			Dim o = CType(theObject, PersistentBase)
			If o.IsNewObj Then Return
			ReloadCore(o)
			RemoveFromSave(o)
			o.RaiseRefreshed()
		End Sub

		Public Sub Reload(theObject As Object, forceAggregatesReload As Boolean)
			Reload(theObject)
			If forceAggregatesReload Then
				For Each c In CType(theObject, PersistentBase).Collections.Values.ToList()
					If c.IsLoaded Then c.Reload()
				Next
			End If
		End Sub

		''' <summary>Forgets the objects loaded so far; later loads make new instances.</summary>
		Public Sub DropIdentityMap()
			fMaps.Clear()
			For Each o In ToSave.Concat(ToDelete)
				If Not o.IsNewObj Then AddToMap(o)
			Next
		End Sub

		Public Function BeginNestedUnitOfWork() As NestedUnitOfWork
			Return New NestedUnitOfWork(Me)
		End Function

		''' <summary>Writes the changes: new objects (referenced ones first), updates, links, deletes.</summary>
		Friend Overridable Sub FlushChanges()
			Dim i = 0
			While i < ToSave.Count
				Dim o = ToSave(i)
				i += 1
				If o.IsDeleted Then Continue While
				o.DoSaving()
				RaiseEvent ObjectSaving(Me, New ObjectManipulationEventArgs(Me, o))
			End While
			Dim st = State()
			Dim saved = ToSave.Where(Function(o) Not o.IsDeleted).ToList()
			Dim inserted As New HashSet(Of PersistentBase)
			Dim visiting As New HashSet(Of PersistentBase)
			Dim deferred As New List(Of KeyValuePair(Of PersistentBase, XPMemberInfo))
			Dim wasNew = saved.Where(Function(o) o.IsNewObj).ToList()
			For Each o In wasNew
				Insert(o, st, inserted, visiting, deferred)
			Next
			For Each o In saved.Except(wasNew)
				Update(o, st)
			Next
			For Each d In deferred
				Dim ci = d.Key.ClassInfo
				st.NonQuery("UPDATE [" & ci.TableName & "] SET [" & d.Value.MappingField & "] = @p0 WHERE [" & ci.TableOwner.KeyProperty.MappingField & "] = @p1", LayerState.Params(DbValue(d.Value.GetValue(d.Key)), KeyOf(d.Key)))
			Next
			For Each l In Links
				If l.Owner.IsDeleted OrElse l.Other.IsDeleted Then Continue For
				Dim other = l.Member.GetAssociatedMember()
				st.EnsureLinkTable(l.Member.AssociationName, l.Member.LinkColumn, other.LinkColumn)
				Dim p = LayerState.Params(KeyOf(l.Owner), KeyOf(l.Other))
				If l.Add Then
					st.NonQuery("INSERT INTO [" & l.Member.AssociationName & "] ([" & l.Member.LinkColumn & "], [" & other.LinkColumn & "]) VALUES (@p0, @p1)", p)
				Else
					st.NonQuery("DELETE FROM [" & l.Member.AssociationName & "] WHERE [" & l.Member.LinkColumn & "] = @p0 AND [" & other.LinkColumn & "] = @p1", p)
				End If
			Next
			For Each o In ToDelete
				Dim ci = o.ClassInfo
				st.EnsureTable(ci)
				' Rows are always removed with DELETE. The deferred deletion that DevExpress uses
				' for XPCustomObject and XPObject, which marks a GCRecord column instead, does not
				' happen here.
				st.NonQuery("DELETE FROM [" & ci.TableName & "] WHERE [" & ci.TableOwner.KeyProperty.MappingField & "] = @p0", LayerState.Params(KeyOf(o)))
				For Each m In ci.CollectionProperties.Where(Function(x) x.IsManyToMany)
					st.EnsureLinkTable(m.AssociationName, m.LinkColumn, m.GetAssociatedMember().LinkColumn)
					st.NonQuery("DELETE FROM [" & m.AssociationName & "] WHERE [" & m.LinkColumn & "] = @p0", LayerState.Params(KeyOf(o)))
				Next
			Next
			Dim deleted = ToDelete.ToList()
			For Each o In saved
				o.Originals.Clear()
			Next
			ToSave.Clear()
			fToSaveSet.Clear()
			ToDelete.Clear()
			Links.Clear()
			For Each o In deleted
				GetMap(o.ClassInfo).Remove(KeyOf(o))
				o.DoDeleted()
				RaiseEvent ObjectDeleted(Me, New ObjectManipulationEventArgs(Me, o))
			Next
			For Each o In saved
				o.DoSaved()
				RaiseEvent ObjectSaved(Me, New ObjectManipulationEventArgs(Me, o))
			Next
		End Sub

		Private Sub Insert(o As PersistentBase, st As LayerState, inserted As HashSet(Of PersistentBase), visiting As HashSet(Of PersistentBase), deferred As List(Of KeyValuePair(Of PersistentBase, XPMemberInfo)))
			If inserted.Contains(o) OrElse Not o.IsNewObj Then Return
			visiting.Add(o)
			Dim ci = o.ClassInfo
			Dim owner = ci.TableOwner
			st.EnsureTable(ci)
			Dim columns As New List(Of String)
			Dim values As New List(Of Object)
			For Each m In ci.PersistentProperties
				If m.IsKey AndAlso m.IsAutoGenerate Then Continue For
				Dim v = m.GetValue(o)
				Dim r = TryCast(v, PersistentBase)
				If r IsNot Nothing AndAlso r.IsDeleted Then
					v = Nothing
				ElseIf r IsNot Nothing AndAlso r.IsNewObj Then
					If visiting.Contains(r) Then
						deferred.Add(New KeyValuePair(Of PersistentBase, XPMemberInfo)(o, m))
						v = Nothing
					Else
						Insert(r, st, inserted, visiting, deferred)
					End If
				End If
				columns.Add("[" & m.MappingField & "]")
				values.Add(DbValue(v))
			Next
			If owner.IsPolymorphic Then
				columns.Add("[ObjectType]")
				values.Add(st.GetObjectType(o.GetType()).ID)
			End If
			Dim sql = "INSERT INTO [" & ci.TableName & "]" & If(columns.Count = 0, " DEFAULT VALUES", " (" & String.Join(", ", columns) & ") VALUES (" & String.Join(", ", Enumerable.Range(0, values.Count).Select(Function(n) "@p" & n)) & ")")
			' The new key is read with last_insert_rowid(), which only SQLite understands, whereas
			' DevExpress asks each provider for the new identity in that provider's own way.
			Dim id = st.Scalar(sql & "; SELECT last_insert_rowid()", LayerState.Params(values.ToArray()))
			Dim key = owner.KeyProperty
			If key.IsAutoGenerate Then
				o.LoadingCount += 1
				key.SetValue(o, id)
				o.LoadingCount -= 1
			End If
			o.IsNewObj = False
			AddToMap(o)
			inserted.Add(o)
			visiting.Remove(o)
		End Sub

		Private Sub Update(o As PersistentBase, st As LayerState)
			Dim ci = o.ClassInfo
			Dim members = ci.PersistentProperties.Where(Function(m) Not m.IsKey AndAlso (o.Originals.ContainsKey(m.Name) OrElse Not m.CanWrite)).ToList()
			If o.Originals.Count = 0 OrElse members.Count = 0 Then Return
			st.EnsureTable(ci)
			Dim sets = members.Select(Function(m, n) "[" & m.MappingField & "] = @p" & n)
			Dim values = members.Select(Function(m) DbValue(m.GetValue(o))).Concat({KeyOf(o)}).ToArray()
			st.NonQuery("UPDATE [" & ci.TableName & "] SET " & String.Join(", ", sets) & " WHERE [" & ci.TableOwner.KeyProperty.MappingField & "] = @p" & members.Count, LayerState.Params(values))
		End Sub
#End Region

		Public Overridable Sub Dispose() Implements IDisposable.Dispose
			fMaps.Clear()
			ToSave.Clear()
			fToSaveSet.Clear()
			ToDelete.Clear()
			Links.Clear()
		End Sub
	End Class

	''' <summary>A session whose changes are written together by CommitChanges.</summary>
	Public Class UnitOfWork
		Inherits Session

		Public Sub New()
			MyBase.New()
		End Sub

		Public Sub New(layer As IDataLayer)
			MyBase.New(layer)
		End Sub

		Public Overrides ReadOnly Property IsUnitOfWork As Boolean
			Get
				Return True
			End Get
		End Property

		Public Function CommitChangesAsync() As Task
			' Commits synchronously before returning a completed task, unlike DevExpress, which
			' writes asynchronously.
			CommitChanges()
			Return Task.CompletedTask
		End Function
	End Class
End Namespace
