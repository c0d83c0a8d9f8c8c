' Stand-in for DevExpress XPO collections (not served here): XPBaseCollection, XPCollection and
' XPCollection(Of T) (loaded on first use, Criteria/Filter/Sorting in memory, association collections
' kept in step with the reference on the other side), bindable (IBindingList + ITypedList), and
' XPServerCollectionSource.
Imports System.ComponentModel
Imports System.Threading
Imports DevExpress.Data.Filtering
Imports DevExpress.Data.Filtering.Helpers
Imports DevExpress.Xpo.Helpers
Imports DevExpress.Xpo.Metadata

Namespace DevExpress.Xpo
	Public MustInherit Class XPBaseCollection
		Implements IBindingList, ITypedList, ICancelAddNew, IDisposable, ISupportInitialize

		Private ReadOnly fSession As Session
		Private ReadOnly fClassInfo As XPClassInfo
		Private ReadOnly fOwner As PersistentBase
		Private ReadOnly fMember As XPMemberInfo
		Private ReadOnly fSource As XPBaseCollection
		Private fCriteria As CriteriaOperator
		Private fFilter As CriteriaOperator
		Private WithEvents fSorting As New SortingCollection
		Private fAll As List(Of Object)
		Private fView As List(Of Object)
		Private fLoadingEnabled As Boolean = True
		Private fPendingNew As Object

		Public Event ListChanged As ListChangedEventHandler Implements IBindingList.ListChanged

		Protected Sub New(session As Session, classInfo As XPClassInfo, criteria As CriteriaOperator, sorting As SortProperty())
			fSession = session
			fClassInfo = classInfo
			fCriteria = criteria
			fSorting.AddRange(sorting)
		End Sub

		''' <summary>The association collection of owner's member.</summary>
		Protected Sub New(session As Session, owner As PersistentBase, member As XPMemberInfo)
			Me.New(session, member.CollectionElementType, Nothing, Nothing)
			fOwner = owner
			fMember = member
			DeleteObjectOnRemove = member.IsAggregated
		End Sub

		''' <summary>The objects of another collection that fit the criteria.</summary>
		Protected Sub New(source As XPBaseCollection, criteria As CriteriaOperator)
			Me.New(source.Session, source.ObjectClassInfo, criteria, Nothing)
			fSource = source
		End Sub

		Public ReadOnly Property Session As Session
			Get
				Return fSession
			End Get
		End Property

		Public ReadOnly Property ObjectClassInfo As XPClassInfo
			Get
				Return fClassInfo
			End Get
		End Property

		Public Property DeleteObjectOnRemove As Boolean

		Public ReadOnly Property IsLoaded As Boolean
			Get
				Return fAll IsNot Nothing
			End Get
		End Property

		''' <summary>When False the collection does not read the store; it holds what is added.</summary>
		Public Property LoadingEnabled As Boolean
			Get
				Return fLoadingEnabled
			End Get
			Set(value As Boolean)
				fLoadingEnabled = value
			End Set
		End Property

		''' <summary>Chooses the objects read from the store (changing it reloads).</summary>
		Public Property Criteria As CriteriaOperator
			Get
				Return fCriteria
			End Get
			Set(value As CriteriaOperator)
				fCriteria = value
				If IsLoaded Then Reload()
			End Set
		End Property

		''' <summary>Hides loaded objects that do not fit.</summary>
		Public Property Filter As CriteriaOperator
			Get
				Return fFilter
			End Get
			Set(value As CriteriaOperator)
				fFilter = value
				RefreshView()
			End Set
		End Property

		Public Property Sorting As SortingCollection
			Get
				Return fSorting
			End Get
			Set(value As SortingCollection)
				fSorting = If(value, New SortingCollection())
				RefreshView()
			End Set
		End Property

		Private Sub fSorting_Changed(sender As Object, e As EventArgs) Handles fSorting.Changed
			RefreshView()
		End Sub

		Friend Sub EnsureLoaded()
			If fAll Is Nothing Then
				If fLoadingEnabled Then Load() Else SetItems(New List(Of Object))
			End If
		End Sub

		Public Sub Load()
			Dim items As IEnumerable(Of Object)
			If fMember IsNot Nothing Then
				items = fSession.LoadAssociation(fOwner, fMember).Where(Function(o) ExpressionEvaluator.Fits(fCriteria, o))
			ElseIf fSource IsNot Nothing Then
				items = fSource.Cast(Of Object).Where(Function(o) ExpressionEvaluator.Fits(fCriteria, o))
			Else
				items = fSession.QueryObjects(fClassInfo, fCriteria)
			End If
			SetItems(items.ToList())
		End Sub

		Public Sub Reload()
			If fAll IsNot Nothing Then
				For Each o In fAll
					Unhook(o)
				Next
			End If
			fAll = Nothing
			EnsureLoaded()
		End Sub

		''' <summary>Loads (if not loaded yet) on the UI thread's next turn, or at once without one, then calls back.</summary>
		Public Sub LoadAsync(Optional callback As AsyncLoadObjectsCallback = Nothing)
			' The load runs on the caller's synchronization context, posted to the UI thread when
			' there is one and run at once otherwise. XPO's LoadAsync instead does the loading on
			' a background thread and only raises the callback on the UI thread. Either way,
			' exceptions are caught and passed to the callback rather than thrown.
			RunAsync(Sub() EnsureLoaded(), Function() New ICollection() {Me}, callback)
		End Sub

		Friend Shared Sub RunAsync(work As Action, result As Func(Of ICollection()), callback As AsyncLoadObjectsCallback)
			Dim run As SendOrPostCallback = Sub(state)
												Dim results As ICollection() = Nothing
												Dim failure As Exception = Nothing
												Try
													work()
													results = result()
												Catch ex As Exception
													failure = ex
												End Try
												If callback IsNot Nothing Then callback(results, failure)
											End Sub
			Dim context = SynchronizationContext.Current
			If context IsNot Nothing Then context.Post(run, Nothing) Else run(Nothing)
		End Sub

		''' <summary>Loads the collections and references along these paths for every object.</summary>
		Public Sub PreFetch(ParamArray propertyPaths As String())
			For Each path In propertyPaths
				For Each o In Me
					Session.TouchPath(o, path.Split("."c), 0)
				Next
			Next
		End Sub

		Private Sub SetItems(items As List(Of Object))
			fAll = items
			For Each o In fAll
				Hook(o)
			Next
			RefreshView()
		End Sub

		Private Sub RefreshView()
			If fAll Is Nothing Then Return
			fView = fSorting.Apply(fAll.Where(Function(o) ExpressionEvaluator.Fits(fFilter, o)))
			RaiseEvent ListChanged(Me, New ListChangedEventArgs(ListChangedType.Reset, -1))
		End Sub

		Private Sub Hook(o As Object)
			Dim pb = TryCast(o, PersistentBase)
			If pb Is Nothing Then Return
			AddHandler pb.Changed, AddressOf Item_Changed
			AddHandler pb.DeletedInSession, AddressOf Item_Deleted
		End Sub

		Private Sub Unhook(o As Object)
			Dim pb = TryCast(o, PersistentBase)
			If pb Is Nothing Then Return
			RemoveHandler pb.Changed, AddressOf Item_Changed
			RemoveHandler pb.DeletedInSession, AddressOf Item_Deleted
		End Sub

		Private Sub Item_Changed(sender As Object, e As ObjectChangeEventArgs)
			Dim i = If(fView Is Nothing, -1, fView.IndexOf(sender))
			If i >= 0 Then RaiseEvent ListChanged(Me, New ListChangedEventArgs(ListChangedType.ItemChanged, i))
		End Sub

		Private Sub Item_Deleted(sender As Object, e As EventArgs)
			BaseRemove(sender)
		End Sub

		''' <summary>Adds to the list only (no association bookkeeping).</summary>
		Friend Function BaseAdd(theObject As Object) As Integer
			EnsureLoaded()
			Dim i = fView.IndexOf(theObject)
			If i >= 0 Then Return i
			fAll.Add(theObject)
			fView.Add(theObject)
			Hook(theObject)
			i = fView.Count - 1
			RaiseEvent ListChanged(Me, New ListChangedEventArgs(ListChangedType.ItemAdded, i))
			Return i
		End Function

		Friend Sub BaseRemove(theObject As Object)
			If fAll Is Nothing OrElse Not fAll.Remove(theObject) Then Return
			Unhook(theObject)
			Dim i = fView.IndexOf(theObject)
			If i >= 0 Then
				fView.RemoveAt(i)
				RaiseEvent ListChanged(Me, New ListChangedEventArgs(ListChangedType.ItemDeleted, i))
			End If
		End Sub

		Public Function Add(newObject As Object) As Integer Implements IList.Add
			Dim i = BaseAdd(newObject)
			Dim pb = TryCast(newObject, PersistentBase)
			If fMember IsNot Nothing AndAlso pb IsNot Nothing Then
				Dim other = fMember.GetAssociatedMember()
				If fMember.IsManyToMany Then
					fSession.ChangeLink(fOwner, fMember, pb, True)
				ElseIf other.GetValue(pb) IsNot fOwner Then
					other.SetValue(pb, fOwner)
				End If
			End If
			Return i
		End Function

		Public Sub AddRange(newObjects As IEnumerable)
			For Each o In newObjects.Cast(Of Object)().ToList()
				Add(o)
			Next
		End Sub

		Public Sub Remove(theObject As Object) Implements IList.Remove
			EnsureLoaded()
			If Not fAll.Contains(theObject) Then Return
			BaseRemove(theObject)
			Dim pb = TryCast(theObject, PersistentBase)
			If fMember IsNot Nothing AndAlso pb IsNot Nothing Then
				Dim other = fMember.GetAssociatedMember()
				If fMember.IsManyToMany Then
					fSession.ChangeLink(fOwner, fMember, pb, False)
				ElseIf other.GetValue(pb) Is fOwner Then
					other.SetValue(pb, Nothing)
				End If
			End If
			If DeleteObjectOnRemove AndAlso pb IsNot Nothing Then pb.Delete()
		End Sub

		Public ReadOnly Property Count As Integer Implements ICollection.Count
			Get
				EnsureLoaded()
				Return fView.Count
			End Get
		End Property

		Default Public Property Item(index As Integer) As Object Implements IList.Item
			Get
				EnsureLoaded()
				Return fView(index)
			End Get
			Set(value As Object)
				Throw New NotSupportedException("Items of an XPCollection can't be replaced.")
			End Set
		End Property

		Public Function IndexOf(theObject As Object) As Integer Implements IList.IndexOf
			EnsureLoaded()
			Return fView.IndexOf(theObject)
		End Function

		Public Function Contains(theObject As Object) As Boolean Implements IList.Contains
			Return IndexOf(theObject) >= 0
		End Function

		Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
			EnsureLoaded()
			Return fView.ToList().GetEnumerator()
		End Function

		Public Sub CopyTo(array As Array, index As Integer) Implements ICollection.CopyTo
			EnsureLoaded()
			CType(fView, ICollection).CopyTo(array, index)
		End Sub

		Public Sub Clear() Implements IList.Clear
			EnsureLoaded()
			For Each o In fView.ToList()
				Remove(o)
			Next
		End Sub

		Private Sub Insert(index As Integer, value As Object) Implements IList.Insert
			Add(value)
		End Sub

		Private Sub RemoveAt(index As Integer) Implements IList.RemoveAt
			Remove(Item(index))
		End Sub

		Private ReadOnly Property IsFixedSize As Boolean Implements IList.IsFixedSize
			Get
				Return False
			End Get
		End Property

		Friend ReadOnly Property IsReadOnlyList As Boolean Implements IList.IsReadOnly
			Get
				Return False
			End Get
		End Property

		Private ReadOnly Property IsSynchronized As Boolean Implements ICollection.IsSynchronized
			Get
				Return False
			End Get
		End Property

		Private ReadOnly Property SyncRoot As Object Implements ICollection.SyncRoot
			Get
				Return Me
			End Get
		End Property

#Region "IBindingList / ITypedList"
		''' <summary>A grid's new row: a new object of the element class in this session.</summary>
		Public Function AddNew() As Object Implements IBindingList.AddNew
			Dim obj = fClassInfo.CreateNewObject(fSession)
			Add(obj)
			fPendingNew = obj
			Return obj
		End Function

		Private Sub CancelNew(itemIndex As Integer) Implements ICancelAddNew.CancelNew
			If fPendingNew Is Nothing OrElse IndexOf(fPendingNew) <> itemIndex Then Return
			Dim obj = fPendingNew
			fPendingNew = Nothing
			Remove(obj)
			CType(obj, PersistentBase).Delete()
		End Sub

		Private Sub EndNew(itemIndex As Integer) Implements ICancelAddNew.EndNew
			fPendingNew = Nothing
		End Sub

		''' <summary>False in the collection of a server-mode source that takes no edits or new rows.</summary>
		Friend EditAllowed As Boolean = True
		Friend NewAllowed As Boolean = True

		Private ReadOnly Property AllowEdit As Boolean Implements IBindingList.AllowEdit
			Get
				Return EditAllowed
			End Get
		End Property

		Private ReadOnly Property AllowNew As Boolean Implements IBindingList.AllowNew
			Get
				Return NewAllowed AndAlso Not fClassInfo.ClassType.IsAbstract
			End Get
		End Property

		Private ReadOnly Property AllowRemove As Boolean Implements IBindingList.AllowRemove
			Get
				Return True
			End Get
		End Property

		Private ReadOnly Property SupportsChangeNotification As Boolean Implements IBindingList.SupportsChangeNotification
			Get
				Return True
			End Get
		End Property

		Private ReadOnly Property SupportsSearching As Boolean Implements IBindingList.SupportsSearching
			Get
				Return False
			End Get
		End Property

		Private ReadOnly Property SupportsSorting As Boolean Implements IBindingList.SupportsSorting
			Get
				Return False
			End Get
		End Property

		Private ReadOnly Property IsSorted As Boolean Implements IBindingList.IsSorted
			Get
				Return False
			End Get
		End Property

		Private ReadOnly Property BindingSortDirection As ListSortDirection Implements IBindingList.SortDirection
			Get
				Return ListSortDirection.Ascending
			End Get
		End Property

		Private ReadOnly Property BindingSortProperty As PropertyDescriptor Implements IBindingList.SortProperty
			Get
				Return Nothing
			End Get
		End Property

		Private Sub AddIndex([property] As PropertyDescriptor) Implements IBindingList.AddIndex
		End Sub

		Private Sub RemoveIndex([property] As PropertyDescriptor) Implements IBindingList.RemoveIndex
		End Sub

		Private Sub ApplySort([property] As PropertyDescriptor, direction As ListSortDirection) Implements IBindingList.ApplySort
			Throw New NotSupportedException("Sort an XPCollection through its Sorting property.")
		End Sub

		Private Sub RemoveSort() Implements IBindingList.RemoveSort
			Throw New NotSupportedException("Sort an XPCollection through its Sorting property.")
		End Sub

		Private Function Find([property] As PropertyDescriptor, key As Object) As Integer Implements IBindingList.Find
			Throw New NotSupportedException("XPCollection does not search.")
		End Function

		''' <summary>The element class's members; Find also makes "A.B", "Ref!Key" and "Ref!" descriptors.</summary>
		Public Function GetItemProperties(listAccessors As PropertyDescriptor()) As PropertyDescriptorCollection Implements ITypedList.GetItemProperties
			Dim ci = fClassInfo
			If listAccessors IsNot Nothing AndAlso listAccessors.Length > 0 Then
				Dim last = TryCast(listAccessors(listAccessors.Length - 1), XPPropertyDescriptor)
				If last?.Member?.CollectionElementType IsNot Nothing Then ci = last.Member.CollectionElementType
			End If
			Return XPPropertyDescriptorCollection.For(ci)
		End Function

		Public Function GetListName(listAccessors As PropertyDescriptor()) As String Implements ITypedList.GetListName
			Return fClassInfo.ClassType.Name
		End Function
#End Region

		Public Overridable Sub Dispose() Implements IDisposable.Dispose
			If fAll IsNot Nothing Then
				For Each o In fAll
					Unhook(o)
				Next
			End If
		End Sub

		' Designer initialisation brackets: nothing to defer.
		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub

		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub
	End Class

	Public Class XPCollection
		Inherits XPBaseCollection

		''' <summary>A designer-placed collection with no session or class yet.</summary>
		Public Sub New(container As IContainer)
			' The container argument is ignored in this stub. XPO's collection is a designer
			' component that adds itself to the given container.
			MyBase.New(Nothing, CType(Nothing, XPClassInfo), Nothing, Nothing)
		End Sub

		Public Sub New(session As Session, objectType As Type)
			MyBase.New(session, XPClassInfo.Get(objectType), Nothing, Nothing)
		End Sub

		Public Sub New(session As Session, objectType As Type, criteria As CriteriaOperator)
			MyBase.New(session, XPClassInfo.Get(objectType), criteria, Nothing)
		End Sub

		Public Sub New(session As Session, objectType As Type, criteria As CriteriaOperator, ParamArray sortProperties As SortProperty())
			MyBase.New(session, XPClassInfo.Get(objectType), criteria, sortProperties)
		End Sub

		Public Sub New(session As Session, classInfo As XPClassInfo, criteria As CriteriaOperator, ParamArray sortProperties As SortProperty())
			MyBase.New(session, classInfo, criteria, sortProperties)
		End Sub

		Friend Sub New(session As Session, owner As PersistentBase, member As XPMemberInfo)
			MyBase.New(session, owner, member)
		End Sub
	End Class

	Public Class XPCollection(Of T)
		Inherits XPBaseCollection
		Implements ICollection(Of T), IEnumerable(Of T)

		Public Sub New(session As Session)
			MyBase.New(session, XPClassInfo.Get(GetType(T)), Nothing, Nothing)
		End Sub

		Public Sub New(session As Session, criteria As CriteriaOperator)
			MyBase.New(session, XPClassInfo.Get(GetType(T)), criteria, Nothing)
		End Sub

		Public Sub New(session As Session, criteria As CriteriaOperator, ParamArray sortProperties As SortProperty())
			MyBase.New(session, XPClassInfo.Get(GetType(T)), criteria, sortProperties)
		End Sub

		Public Sub New(originalCollection As XPBaseCollection, copyFilter As CriteriaOperator)
			MyBase.New(originalCollection, copyFilter)
		End Sub

		Friend Sub New(session As Session, owner As PersistentBase, member As XPMemberInfo)
			MyBase.New(session, owner, member)
		End Sub

		Default Public Shadows ReadOnly Property Item(index As Integer) As T
			Get
				Return CType(MyBase.Item(index), T)
			End Get
		End Property

		Public Overloads Sub Add(newObject As T) Implements ICollection(Of T).Add
			MyBase.Add(newObject)
		End Sub

		Public Overloads Function Remove(theObject As T) As Boolean Implements ICollection(Of T).Remove
			Dim found = MyBase.Contains(theObject)
			MyBase.Remove(theObject)
			Return found
		End Function

		Public Overloads Function Contains(theObject As T) As Boolean Implements ICollection(Of T).Contains
			Return MyBase.Contains(theObject)
		End Function

		Public Overloads Sub CopyTo(array As T(), arrayIndex As Integer) Implements ICollection(Of T).CopyTo
			MyBase.CopyTo(array, arrayIndex)
		End Sub

		Public Shadows Function GetEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
			Dim list As New List(Of T)
			Dim e = MyBase.GetEnumerator()
			While e.MoveNext()
				list.Add(CType(e.Current, T))
			End While
			Return list.GetEnumerator()
		End Function

		Private ReadOnly Property CountOfT As Integer Implements ICollection(Of T).Count
			Get
				Return Count
			End Get
		End Property

		Private ReadOnly Property IsReadOnlyOfT As Boolean Implements ICollection(Of T).IsReadOnly
			Get
				Return False
			End Get
		End Property

		Private Sub ClearOfT() Implements ICollection(Of T).Clear
			Clear()
		End Sub
	End Class

	''' <summary>A bindable list source over a class's objects (optionally by criteria).</summary>
	Public Class XPServerCollectionSource
		Implements IListSource, IDisposable
		Private ReadOnly fCollection As XPCollection

		Public Sub New(session As Session, classInfo As XPClassInfo)
			Me.New(session, classInfo, Nothing)
		End Sub

		Public Sub New(session As Session, classInfo As XPClassInfo, criteria As CriteriaOperator)
			' XPO's server-mode source leaves paging, sorting and filtering to the database
			' server. This stub instead wraps an ordinary in-memory collection that reads every
			' matching object on first use. Edits and new rows start disallowed, as in XPO.
			fCollection = New XPCollection(session, classInfo, criteria) With {.EditAllowed = False, .NewAllowed = False}
		End Sub

		Public Sub New(session As Session, objectType As Type, criteria As CriteriaOperator)
			Me.New(session, XPClassInfo.Get(objectType), criteria)
		End Sub

		''' <summary>Whether bound rows may be edited; False by default, as a server-mode source is read-only.</summary>
		Public Property AllowEdit As Boolean
			Get
				Return fCollection.EditAllowed
			End Get
			Set(value As Boolean)
				fCollection.EditAllowed = value
			End Set
		End Property

		''' <summary>Whether rows may be added; False by default.</summary>
		Public Property AllowNew As Boolean
			Get
				Return fCollection.NewAllowed
			End Get
			Set(value As Boolean)
				fCollection.NewAllowed = value
			End Set
		End Property

		Public ReadOnly Property ContainsListCollection As Boolean Implements IListSource.ContainsListCollection
			Get
				Return False
			End Get
		End Property

		Public Function GetList() As IList Implements IListSource.GetList
			Return fCollection
		End Function

		Public Sub Dispose() Implements IDisposable.Dispose
			fCollection.Dispose()
		End Sub
	End Class

	''' <summary>Descriptors of a class's members; Find makes path descriptors on demand.</summary>
	Friend Class XPPropertyDescriptorCollection
		Inherits PropertyDescriptorCollection
		Private Shared ReadOnly Cache As New Dictionary(Of XPClassInfo, XPPropertyDescriptorCollection)
		Private ReadOnly fClassInfo As XPClassInfo

		Private Sub New(ci As XPClassInfo)
			MyBase.New(ci.Members.Where(Function(m) m.IsPublic).Select(Function(m) CType(New XPPropertyDescriptor(ci, m.Name), PropertyDescriptor)).ToArray())
			fClassInfo = ci
		End Sub

		Public Shared Function [For](ci As XPClassInfo) As XPPropertyDescriptorCollection
			SyncLock Cache
				Dim c As XPPropertyDescriptorCollection = Nothing
				If Not Cache.TryGetValue(ci, c) Then
					c = New XPPropertyDescriptorCollection(ci)
					Cache(ci) = c
				End If
				Return c
			End SyncLock
		End Function

		Public Overrides Function Find(name As String, ignoreCase As Boolean) As PropertyDescriptor
			Dim pd = MyBase.Find(name, ignoreCase)
			If pd IsNot Nothing OrElse String.IsNullOrEmpty(name) OrElse name.IndexOfAny({"."c, "!"c}) < 0 Then Return pd
			Dim made = New XPPropertyDescriptor(fClassInfo, name)
			If made.Member Is Nothing Then Return Nothing
			SyncLock Cache
				If MyBase.Find(name, ignoreCase) Is Nothing Then Add(made)
			End SyncLock
			Return made
		End Function
	End Class

	''' <summary>Data binding sees a persistent object through its class's members, as its collections
	''' show them, so a Binding to one record also takes paths such as "Ref!Key".</summary>
	Friend Class PersistentTypeDescriptionProvider
		Inherits TypeDescriptionProvider

		Public Sub New()
			MyBase.New(TypeDescriptor.GetProvider(GetType(Object)))
		End Sub

		Public Overrides Function GetTypeDescriptor(objectType As Type, instance As Object) As ICustomTypeDescriptor
			Return New Descriptor(MyBase.GetTypeDescriptor(objectType, instance), XPClassInfo.Get(objectType))
		End Function

		Private Class Descriptor
			Inherits CustomTypeDescriptor
			Private ReadOnly fClassInfo As XPClassInfo

			Public Sub New(parent As ICustomTypeDescriptor, ci As XPClassInfo)
				MyBase.New(parent)
				fClassInfo = ci
			End Sub

			Public Overrides Function GetProperties() As PropertyDescriptorCollection
				Return If(fClassInfo Is Nothing, MyBase.GetProperties(), XPPropertyDescriptorCollection.For(fClassInfo))
			End Function

			Public Overrides Function GetProperties(attributes() As Attribute) As PropertyDescriptorCollection
				Return If(fClassInfo Is Nothing, MyBase.GetProperties(attributes), XPPropertyDescriptorCollection.For(fClassInfo))
			End Function

			Public Overrides Function GetConverter() As TypeConverter
				Return If(fClassInfo?.KeyProperty Is Nothing, MyBase.GetConverter(), New KeyConverter(fClassInfo.KeyProperty))
			End Function
		End Class

		''' <summary>A record picked in a lookup becomes its key where a binding wants the key ("Ref!Key").</summary>
		Private Class KeyConverter
			Inherits TypeConverter
			Private ReadOnly fKey As XPMemberInfo

			Public Sub New(key As XPMemberInfo)
				fKey = key
			End Sub

			Public Overrides Function CanConvertTo(context As ITypeDescriptorContext, destinationType As Type) As Boolean
				Return destinationType Is fKey.MemberType OrElse MyBase.CanConvertTo(context, destinationType)
			End Function

			Public Overrides Function ConvertTo(context As ITypeDescriptorContext, culture As Globalization.CultureInfo, value As Object, destinationType As Type) As Object
				If destinationType Is fKey.MemberType AndAlso TypeOf value Is PersistentBase Then Return fKey.GetValue(value)
				Return MyBase.ConvertTo(context, culture, value, destinationType)
			End Function
		End Class
	End Class

	''' <summary>A member path of persistent objects: "Title", "Client.TradingName", "Dealer!Key" (the key), "Dealer!" (the object).</summary>
	Friend Class XPPropertyDescriptor
		Inherits PropertyDescriptor
		Private ReadOnly fOwner As XPClassInfo
		Private ReadOnly fPath As String
		Private ReadOnly fSuffix As String
		Public ReadOnly Member As XPMemberInfo

		Public Sub New(owner As XPClassInfo, name As String)
			MyBase.New(name, Nothing)
			fOwner = owner
			Dim bang = name.IndexOf("!"c)
			fPath = If(bang < 0, name, name.Substring(0, bang))
			fSuffix = If(bang < 0, "", name.Substring(bang))
			Dim ci = owner
			For Each segment In fPath.Split("."c)
				Member = ci?.FindMember(segment)
				If Member Is Nothing Then Exit For
				ci = Member.ReferenceType
			Next
		End Sub

		Public Overrides ReadOnly Property ComponentType As Type
			Get
				Return fOwner.ClassType
			End Get
		End Property

		Public Overrides ReadOnly Property PropertyType As Type
			Get
				If fSuffix = "!Key" AndAlso Member.ReferenceType IsNot Nothing Then Return Member.ReferenceType.KeyProperty.MemberType
				Return Member.MemberType
			End Get
		End Property

		Public Overrides ReadOnly Property IsReadOnly As Boolean
			Get
				Return Member.IsReadOnly OrElse Member.IsCollection
			End Get
		End Property

		Public Overrides ReadOnly Property DisplayName As String
			Get
				Return If(fSuffix = "" AndAlso Not fPath.Contains("."), If(Member.DisplayName, Name), Name)
			End Get
		End Property

		Private Function Target(component As Object) As Object
			Dim dot = fPath.LastIndexOf("."c)
			Return If(dot < 0, component, ExpressionEvaluator.ReadRaw(component, fPath.Substring(0, dot)))
		End Function

		Public Overrides Function GetValue(component As Object) As Object
			Dim obj = Target(component)
			If obj Is Nothing Then Return Nothing
			Dim v = Member.GetValue(obj)
			If fSuffix = "!Key" Then Return If(v Is Nothing, Nothing, Member.ReferenceType.KeyProperty.GetValue(v))
			Return v
		End Function

		Public Overrides Sub SetValue(component As Object, value As Object)
			Dim obj = TryCast(Target(component), PersistentBase)
			If obj Is Nothing Then Return
			' A key, or the record itself for a "!Key" column (a lookup listing records gives the record);
			' a key given for a reference (a lookup listing keys) sets the record with that key.
			If fSuffix = "!Key" AndAlso TypeOf value Is PersistentBase Then value = Member.ReferenceType.KeyProperty.GetValue(value)
			If fSuffix = "!Key" OrElse (Member.ReferenceType IsNot Nothing AndAlso Not TypeOf value Is PersistentBase) Then value = If(value Is Nothing OrElse TypeOf value Is DBNull, Nothing, obj.Session.GetObjectByKey(Member.ReferenceType, value))
			Member.SetValue(obj, value)
			OnValueChanged(component, EventArgs.Empty)
		End Sub

		Public Overrides Function CanResetValue(component As Object) As Boolean
			Return False
		End Function

		Public Overrides Sub ResetValue(component As Object)
			SetValue(component, Nothing)
		End Sub

		Public Overrides Function ShouldSerializeValue(component As Object) As Boolean
			Return False
		End Function
	End Class
End Namespace
