' Stand-in for DevExpress XPO views (not served here): XPView (rows of chosen properties/expressions of a
' class's objects, grouping and aggregates evaluated in memory), ViewProperty, ViewRecord.
Imports System.ComponentModel
Imports DevExpress.Data.Filtering
Imports DevExpress.Data.Filtering.Helpers
Imports DevExpress.Xpo.Helpers
Imports DevExpress.Xpo.Metadata

Namespace DevExpress.Xpo
	Public Class ViewProperty
		Public Property Name As String
		Public Property [Property] As CriteriaOperator
		Public Property Group As Boolean
		''' <summary>
		''' Fetch is stored but never read, because Load evaluates every property whether or not it
		''' is set; in XPO, a property with Fetch set to False is not retrieved from the data store.
		''' </summary>
		Public Property Fetch As Boolean = True
		Public Property Sorting As SortDirection
		Public Sub New()
		End Sub
		Public Sub New(name As String, sorting As SortDirection, [property] As CriteriaOperator, group As Boolean, fetch As Boolean)
			Me.Name = name
			Me.Sorting = sorting
			Me.Property = [property]
			Me.Group = group
			Me.Fetch = fetch
		End Sub
		Public Sub New(name As String, sorting As SortDirection, [property] As String, group As Boolean, fetch As Boolean)
			Me.New(name, sorting, CriteriaOperator.Parse([property]), group, fetch)
		End Sub
	End Class

	Public Class ViewPropertiesCollection
		Inherits ObjectModel.Collection(Of ViewProperty)
		Private ReadOnly fView As XPView
		Friend Sub New(view As XPView)
			fView = view
		End Sub
		Default Public Overloads ReadOnly Property Item(name As String) As ViewProperty
			Get
				Return Me.FirstOrDefault(Function(p) String.Equals(p.Name, name, StringComparison.OrdinalIgnoreCase))
			End Get
		End Property
		''' <summary>The property with that expression (or, for a property path, that name); Nothing if none.</summary>
		Default Public Overloads ReadOnly Property Item([property] As CriteriaOperator) As ViewProperty
			Get
				Dim op = TryCast([property], OperandProperty)
				Return Me.FirstOrDefault(Function(p) Object.Equals(p.Property, [property]) OrElse (op IsNot Nothing AndAlso String.Equals(p.Name, op.PropertyName, StringComparison.OrdinalIgnoreCase)))
			End Get
		End Property
		Protected Overrides Sub InsertItem(index As Integer, item As ViewProperty)
			MyBase.InsertItem(index, item)
			fView.ResetData()
		End Sub
		Protected Overrides Sub RemoveItem(index As Integer)
			MyBase.RemoveItem(index)
			fView.ResetData()
		End Sub
		Protected Overrides Sub SetItem(index As Integer, item As ViewProperty)
			MyBase.SetItem(index, item)
			fView.ResetData()
		End Sub
		Protected Overrides Sub ClearItems()
			MyBase.ClearItems()
			fView.ResetData()
		End Sub
	End Class

	''' <summary>A row of an XPView: the values of its properties, for one object or one group.</summary>
	Public Class ViewRecord
		Implements ICustomTypeDescriptor
		Private ReadOnly fView As XPView
		Private ReadOnly fValues As Object()
		Private ReadOnly fSource As Object

		Friend Sub New(view As XPView, values As Object(), source As Object)
			fView = view
			fValues = values
			fSource = source
		End Sub

		Default Public ReadOnly Property Item(index As Integer) As Object
			Get
				Return fValues(index)
			End Get
		End Property

		Default Public ReadOnly Property Item(name As String) As Object
			Get
				Dim v As Object = Nothing
				TryGetValue(name, v)
				Return v
			End Get
		End Property

		Default Public ReadOnly Property Item([property] As CriteriaOperator) As Object
			Get
				Dim p = fView.Properties([property])
				If p IsNot Nothing Then Return fValues(fView.Properties.IndexOf(p))
				If fSource Is Nothing Then Return Nothing
				Return ExpressionEvaluator.Eval([property], New ExpressionEvaluator.EvalContext With {.Current = fSource})
			End Get
		End Property

		''' <summary>The row's object as text; a grouped row, its values.</summary>
		Public Overrides Function ToString() As String
			Return If(fSource IsNot Nothing, fSource.ToString(), String.Join(" ", fValues))
		End Function

		''' <summary>The object the row was read from (Nothing for a grouped row).</summary>
		Public Function GetObject() As Object
			Return fSource
		End Function

		''' <summary>By view property name, else by member path of the row's object.</summary>
		Friend Function TryGetValue(name As String, ByRef value As Object) As Boolean
			Dim p = fView.Properties(name)
			If p IsNot Nothing Then
				value = fValues(fView.Properties.IndexOf(p))
				Return True
			End If
			If fSource Is Nothing Then Return False
			value = ExpressionEvaluator.ReadRaw(fSource, name)
			Return True
		End Function

		Public Function GetProperties() As PropertyDescriptorCollection Implements ICustomTypeDescriptor.GetProperties
			Return fView.GetItemProperties(Nothing)
		End Function
		Public Function GetProperties(attributes As Attribute()) As PropertyDescriptorCollection Implements ICustomTypeDescriptor.GetProperties
			Return GetProperties()
		End Function
		Private Function GetAttributes() As AttributeCollection Implements ICustomTypeDescriptor.GetAttributes
			Return TypeDescriptor.GetAttributes(Me, True)
		End Function
		Private Function GetClassName() As String Implements ICustomTypeDescriptor.GetClassName
			Return TypeDescriptor.GetClassName(Me, True)
		End Function
		Private Function GetComponentName() As String Implements ICustomTypeDescriptor.GetComponentName
			Return TypeDescriptor.GetComponentName(Me, True)
		End Function
		Private Function GetConverter() As TypeConverter Implements ICustomTypeDescriptor.GetConverter
			Return TypeDescriptor.GetConverter(Me, True)
		End Function
		Private Function GetDefaultEvent() As EventDescriptor Implements ICustomTypeDescriptor.GetDefaultEvent
			Return TypeDescriptor.GetDefaultEvent(Me, True)
		End Function
		Private Function GetDefaultProperty() As PropertyDescriptor Implements ICustomTypeDescriptor.GetDefaultProperty
			Return Nothing
		End Function
		Private Function GetEditor(editorBaseType As Type) As Object Implements ICustomTypeDescriptor.GetEditor
			Return TypeDescriptor.GetEditor(Me, editorBaseType, True)
		End Function
		Private Function GetEvents() As EventDescriptorCollection Implements ICustomTypeDescriptor.GetEvents
			Return TypeDescriptor.GetEvents(Me, True)
		End Function
		Private Function GetEvents(attributes As Attribute()) As EventDescriptorCollection Implements ICustomTypeDescriptor.GetEvents
			Return TypeDescriptor.GetEvents(Me, attributes, True)
		End Function
		Private Function GetPropertyOwner(pd As PropertyDescriptor) As Object Implements ICustomTypeDescriptor.GetPropertyOwner
			Return Me
		End Function
	End Class

	''' <summary>Rows of the chosen properties of a class's objects fitting Criteria; with grouped properties,
	''' one row per group and top-level aggregates (Count(), Sum([X])) over the group.</summary>
	Public Class XPView
		Implements IBindingList, ITypedList, IDisposable

		Private ReadOnly fSession As Session
		Private ReadOnly fClassInfo As XPClassInfo
		Private fCriteria As CriteriaOperator
		Private fFilter As CriteriaOperator
		Private WithEvents fSorting As New SortingCollection
		Private fAll As List(Of ViewRecord)
		Private fRows As List(Of ViewRecord)
		Private fDescriptors As PropertyDescriptorCollection

		Public Event ListChanged As ListChangedEventHandler Implements IBindingList.ListChanged

		Public Sub New(session As Session, objType As Type)
			Me.New(session, XPClassInfo.Get(objType))
		End Sub

		Public Sub New(session As Session, classInfo As XPClassInfo)
			fSession = session
			fClassInfo = classInfo
			Properties = New ViewPropertiesCollection(Me)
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

		Public ReadOnly Property Properties As ViewPropertiesCollection

		Public Property Criteria As CriteriaOperator
			Get
				Return fCriteria
			End Get
			Set(value As CriteriaOperator)
				fCriteria = value
				ResetData()
			End Set
		End Property

		''' <summary>Hides loaded rows that do not fit (evaluated on the rows, then on their objects).</summary>
		Public Property Filter As CriteriaOperator
			Get
				Return fFilter
			End Get
			Set(value As CriteriaOperator)
				fFilter = value
				RefreshRows()
			End Set
		End Property

		Public Property Sorting As SortingCollection
			Get
				Return fSorting
			End Get
			Set(value As SortingCollection)
				fSorting = If(value, New SortingCollection())
				RefreshRows()
			End Set
		End Property

		Private Sub fSorting_Changed(sender As Object, e As EventArgs) Handles fSorting.Changed
			RefreshRows()
		End Sub

		Public Function AddProperty([property] As OperandProperty) As ViewProperty
			Return AddProperty([property].PropertyName, [property], False, True, SortDirection.None)
		End Function
		Public Function AddProperty(name As String) As ViewProperty
			Return AddProperty(name, name)
		End Function
		Public Function AddProperty(name As String, [property] As String) As ViewProperty
			Return AddProperty(name, CriteriaOperator.Parse([property]), False, True, SortDirection.None)
		End Function
		Public Function AddProperty(name As String, [property] As CriteriaOperator) As ViewProperty
			Return AddProperty(name, [property], False, True, SortDirection.None)
		End Function
		Public Function AddProperty(name As String, [property] As String, group As Boolean) As ViewProperty
			Return AddProperty(name, CriteriaOperator.Parse([property]), group, True, SortDirection.None)
		End Function
		Public Function AddProperty(name As String, [property] As CriteriaOperator, group As Boolean) As ViewProperty
			Return AddProperty(name, [property], group, True, SortDirection.None)
		End Function
		Public Function AddProperty(name As String, [property] As CriteriaOperator, group As Boolean, fetch As Boolean, sorting As SortDirection) As ViewProperty
			Dim p = New ViewProperty(name, sorting, [property], group, fetch)
			Properties.Add(p)
			Return p
		End Function

		Friend Sub ResetData()
			fAll = Nothing
			fRows = Nothing
			fDescriptors = Nothing
			RaiseEvent ListChanged(Me, New ListChangedEventArgs(ListChangedType.PropertyDescriptorChanged, -1))
			RaiseEvent ListChanged(Me, New ListChangedEventArgs(ListChangedType.Reset, -1))
		End Sub

		Private Sub EnsureLoaded()
			If fAll Is Nothing Then Load()
		End Sub

		Public Sub Reload()
			fAll = Nothing
			Load()
		End Sub

		Public Sub LoadAsync(Optional callback As AsyncLoadObjectsCallback = Nothing)
			XPBaseCollection.RunAsync(Sub() EnsureLoaded(), Function() New ICollection() {Me}, callback)
		End Sub

		Private Sub Load()
			Dim objects = fSession.QueryObjects(fClassInfo, fCriteria)
			Dim props = Properties.ToList()
			Dim grouped = props.Any(Function(p) p.Group) OrElse props.Any(Function(p) IsTopLevelAggregate(p.Property))
			Dim records As New List(Of ViewRecord)
			If grouped Then
				Dim groups As New Dictionary(Of String, List(Of Object))
				Dim keys As New Dictionary(Of String, Object())
				For Each o In objects
					Dim key = props.Select(Function(p) If(p.Group, Value(p, o), Nothing)).ToArray()
					Dim text = String.Join(ChrW(1), key.Select(Function(k) If(TypeOf k Is PersistentBase, "#" & Session.KeyOf(CType(k, PersistentBase)).ToString(), Convert.ToString(k, Globalization.CultureInfo.InvariantCulture))))
					If Not groups.ContainsKey(text) Then
						groups(text) = New List(Of Object)
						keys(text) = key
					End If
					groups(text).Add(o)
				Next
				If groups.Count = 0 AndAlso Not props.Any(Function(p) p.Group) Then groups("") = New List(Of Object)
				For Each g In groups
					Dim values = props.Select(Function(p, i) If(p.Group, keys(g.Key)(i), ExpressionEvaluator.EvaluateGroup(p.Property, g.Value, fSession))).ToArray()
					records.Add(New ViewRecord(Me, values, Nothing))
				Next
			Else
				For Each o In objects
					records.Add(New ViewRecord(Me, props.Select(Function(p) Value(p, o)).ToArray(), o))
				Next
			End If
			fAll = records
			RefreshRows()
		End Sub

		Private Function Value(p As ViewProperty, obj As Object) As Object
			Dim op = TryCast(p.Property, OperandProperty)
			Dim v = If(op IsNot Nothing, ExpressionEvaluator.ReadRaw(obj, op.PropertyName), ExpressionEvaluator.Eval(p.Property, New ExpressionEvaluator.EvalContext With {.Current = obj, .Session = fSession}))
			' XPO stores an unset date (DateTime.MinValue) as NULL, so a view row holds no value for it.
			Return If(TypeOf v Is DateTime AndAlso CDate(v) = DateTime.MinValue, Nothing, v)
		End Function

		Private Shared Function IsTopLevelAggregate(op As CriteriaOperator) As Boolean
			Dim a = TryCast(op, AggregateOperand)
			Return a IsNot Nothing AndAlso a.IsTopLevel AndAlso Not TypeOf a Is JoinOperand
		End Function

		Private Sub RefreshRows()
			If fAll Is Nothing Then Return
			Dim sorting As New SortingCollection()
			sorting.AddRange(fSorting)
			For Each p In Properties.Where(Function(x) x.Sorting <> SortDirection.None)
				sorting.Add(New SortProperty(New OperandProperty(p.Name), If(p.Sorting = SortDirection.Descending, DB.SortingDirection.Descending, DB.SortingDirection.Ascending)))
			Next
			fRows = sorting.Apply(fAll.Where(Function(r) ExpressionEvaluator.Fits(fFilter, r)))
			RaiseEvent ListChanged(Me, New ListChangedEventArgs(ListChangedType.Reset, -1))
		End Sub

		Public ReadOnly Property Count As Integer Implements ICollection.Count
			Get
				EnsureLoaded()
				Return fRows.Count
			End Get
		End Property

		Default Public ReadOnly Property Item(index As Integer) As ViewRecord
			Get
				EnsureLoaded()
				Return fRows(index)
			End Get
		End Property

		Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
			EnsureLoaded()
			Return fRows.ToList().GetEnumerator()
		End Function

		Private Property ListItem(index As Integer) As Object Implements IList.Item
			Get
				Return Item(index)
			End Get
			Set(value As Object)
				Throw New NotSupportedException("XPView rows are read-only.")
			End Set
		End Property

		Private Function IndexOf(value As Object) As Integer Implements IList.IndexOf
			EnsureLoaded()
			Return fRows.IndexOf(TryCast(value, ViewRecord))
		End Function

		Private Function Contains(value As Object) As Boolean Implements IList.Contains
			Return IndexOf(value) >= 0
		End Function

		Private Sub CopyTo(array As Array, index As Integer) Implements ICollection.CopyTo
			EnsureLoaded()
			CType(fRows, ICollection).CopyTo(array, index)
		End Sub

		Private Function Add(value As Object) As Integer Implements IList.Add
			Throw New NotSupportedException("XPView rows are read-only.")
		End Function
		Private Sub Clear() Implements IList.Clear
			Throw New NotSupportedException("XPView rows are read-only.")
		End Sub
		Private Sub Insert(index As Integer, value As Object) Implements IList.Insert
			Throw New NotSupportedException("XPView rows are read-only.")
		End Sub
		Private Sub Remove(value As Object) Implements IList.Remove
			Throw New NotSupportedException("XPView rows are read-only.")
		End Sub
		Private Sub RemoveAt(index As Integer) Implements IList.RemoveAt
			Throw New NotSupportedException("XPView rows are read-only.")
		End Sub
		Private ReadOnly Property IsReadOnly As Boolean Implements IList.IsReadOnly
			Get
				Return True
			End Get
		End Property
		Private ReadOnly Property IsFixedSize As Boolean Implements IList.IsFixedSize
			Get
				Return True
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
		Private Function AddNew() As Object Implements IBindingList.AddNew
			Throw New NotSupportedException("XPView rows are read-only.")
		End Function
		Private ReadOnly Property AllowEdit As Boolean Implements IBindingList.AllowEdit
			Get
				Return False
			End Get
		End Property
		Private ReadOnly Property AllowNew As Boolean Implements IBindingList.AllowNew
			Get
				Return False
			End Get
		End Property
		Private ReadOnly Property AllowRemove As Boolean Implements IBindingList.AllowRemove
			Get
				Return False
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
			Throw New NotSupportedException("Sort an XPView through its Sorting property.")
		End Sub
		Private Sub RemoveSort() Implements IBindingList.RemoveSort
			Throw New NotSupportedException("Sort an XPView through its Sorting property.")
		End Sub
		Private Function Find([property] As PropertyDescriptor, key As Object) As Integer Implements IBindingList.Find
			Throw New NotSupportedException("XPView does not search.")
		End Function

		''' <summary>One descriptor per view property, named as the property.</summary>
		Public Function GetItemProperties(listAccessors As PropertyDescriptor()) As PropertyDescriptorCollection Implements ITypedList.GetItemProperties
			If fDescriptors Is Nothing Then fDescriptors = New PropertyDescriptorCollection(Properties.Select(Function(p, i) CType(New ViewPropertyDescriptor(p.Name, i, ExpressionType(fClassInfo, p.Property)), PropertyDescriptor)).ToArray())
			Return fDescriptors
		End Function

		Public Function GetListName(listAccessors As PropertyDescriptor()) As String Implements ITypedList.GetListName
			Return fClassInfo.ClassType.Name
		End Function

		''' <summary>The type an expression gives on objects of a class, as far as it can be told.</summary>
		Friend Shared Function ExpressionType(ci As XPClassInfo, op As CriteriaOperator) As Type
			Select Case True
				Case TypeOf op Is OperandProperty
					Dim m As XPMemberInfo = Nothing
					For Each segment In CType(op, OperandProperty).PropertyName.Split("."c)
						m = ci?.FindMember(segment)
						If m Is Nothing Then Return GetType(Object)
						ci = If(m.ReferenceType, m.CollectionElementType)
					Next
					Return If(m?.MemberType, GetType(Object))
				Case TypeOf op Is AggregateOperand
					Dim a = CType(op, AggregateOperand)
					If a.AggregateType = Aggregate.Count Then Return GetType(Integer)
					If a.AggregateType = Aggregate.Exists Then Return GetType(Boolean)
					Dim element = ci
					If a.CollectionProperty IsNot Nothing Then element = ci?.FindMember(a.CollectionProperty.PropertyName)?.CollectionElementType
					Return ExpressionType(element, a.AggregatedExpression)
				Case TypeOf op Is FunctionOperator AndAlso CType(op, FunctionOperator).OperatorType = FunctionOperatorType.Iif
					Return ExpressionType(ci, CType(op, FunctionOperator).Operands(1))
				Case TypeOf op Is OperandValue AndAlso CType(op, OperandValue).Value IsNot Nothing
					Return CType(op, OperandValue).Value.GetType()
				Case TypeOf op Is BinaryOperator AndAlso CType(op, BinaryOperator).OperatorType >= BinaryOperatorType.Divide
					Return ExpressionType(ci, CType(op, BinaryOperator).LeftOperand)
			End Select
			Return GetType(Object)
		End Function

		Public Sub Dispose() Implements IDisposable.Dispose
			fAll = Nothing
			fRows = Nothing
		End Sub
	End Class

	Friend Class ViewPropertyDescriptor
		Inherits PropertyDescriptor
		Private ReadOnly fIndex As Integer
		Private ReadOnly fType As Type
		Public Sub New(name As String, index As Integer, type As Type)
			MyBase.New(name, Nothing)
			fIndex = index
			fType = type
		End Sub
		Public Overrides ReadOnly Property ComponentType As Type
			Get
				Return GetType(ViewRecord)
			End Get
		End Property
		Public Overrides ReadOnly Property PropertyType As Type
			Get
				Return fType
			End Get
		End Property
		Public Overrides ReadOnly Property IsReadOnly As Boolean
			Get
				Return True
			End Get
		End Property
		Public Overrides Function GetValue(component As Object) As Object
			Return CType(component, ViewRecord)(fIndex)
		End Function
		Public Overrides Sub SetValue(component As Object, value As Object)
			Throw New NotSupportedException("XPView rows are read-only.")
		End Sub
		Public Overrides Function CanResetValue(component As Object) As Boolean
			Return False
		End Function
		Public Overrides Sub ResetValue(component As Object)
			Throw New NotSupportedException("XPView rows are read-only.")
		End Sub
		Public Overrides Function ShouldSerializeValue(component As Object) As Boolean
			Return False
		End Function
	End Class
End Namespace
