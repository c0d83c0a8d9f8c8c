' Stand-in for DevExpress XPO (not served here): mapping attributes, defaults, small types, event args.
Imports System.ComponentModel
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo.DB

Namespace DevExpress.Xpo
	''' <summary>On a class: its table name; on a member: its column name; on a read-only property: stored.</summary>
	<AttributeUsage(AttributeTargets.Class Or AttributeTargets.Property Or AttributeTargets.Field)>
	Public Class PersistentAttribute
		Inherits Attribute
		Public ReadOnly Property MapTo As String
		Public Sub New()
		End Sub
		Public Sub New(mapTo As String)
			Me.MapTo = mapTo
		End Sub
	End Class

	<AttributeUsage(AttributeTargets.Class Or AttributeTargets.Property Or AttributeTargets.Field, Inherited:=False)>
	Public Class NonPersistentAttribute
		Inherits Attribute
	End Class

	<AttributeUsage(AttributeTargets.Property Or AttributeTargets.Field)>
	Public Class KeyAttribute
		Inherits Attribute
		Public ReadOnly Property AutoGenerate As Boolean
		Public Sub New()
		End Sub
		Public Sub New(autoGenerate As Boolean)
			Me.AutoGenerate = autoGenerate
		End Sub
	End Class

	<AttributeUsage(AttributeTargets.Property Or AttributeTargets.Field)>
	Public Class AssociationAttribute
		Inherits Attribute
		Public ReadOnly Property Name As String
		Public ReadOnly Property ElementType As Type
		Public Sub New()
		End Sub
		Public Sub New(name As String)
			Me.Name = name
		End Sub
		Public Sub New(name As String, elementType As Type)
			Me.Name = name
			Me.ElementType = elementType
		End Sub
	End Class

	<AttributeUsage(AttributeTargets.Property Or AttributeTargets.Field)>
	Public Class AggregatedAttribute
		Inherits Attribute
	End Class

	<AttributeUsage(AttributeTargets.Property Or AttributeTargets.Field)>
	Public Class SizeAttribute
		Inherits Attribute
		Public Const Unlimited As Integer = -1
		Public ReadOnly Property Size As Integer
		Public Sub New(size As Integer)
			Me.Size = size
		End Sub
	End Class

	''' <summary>
	''' Only Unique is kept here. XPO's IndexedAttribute also has constructors that take additional
	''' field names for a multi-column index, and this stub has none of them.
	''' </summary>
	<AttributeUsage(AttributeTargets.Property Or AttributeTargets.Field)>
	Public Class IndexedAttribute
		Inherits Attribute
		Public Property Unique As Boolean
	End Class

	<AttributeUsage(AttributeTargets.Property Or AttributeTargets.Field)>
	Public Class DelayedAttribute
		Inherits Attribute
		Public Sub New()
		End Sub
		''' <summary>
		''' This stub drops the field name and keeps no FieldName property, unlike XPO's
		''' DelayedAttribute, which stores the name of the field that holds the delayed value.
		''' </summary>
		Public Sub New(fieldName As String)
		End Sub
	End Class

	Public Enum MapInheritanceType
		ParentTable
		OwnTable
	End Enum

	''' <summary>Every class of a hierarchy is stored in the root's table (with an ObjectType column).</summary>
	<AttributeUsage(AttributeTargets.Class)>
	Public Class MapInheritanceAttribute
		Inherits Attribute
		Public ReadOnly Property MapType As MapInheritanceType
		Public Sub New(mapType As MapInheritanceType)
			Me.MapType = mapType
		End Sub
	End Class

	Public Enum OptimisticLockingReadBehavior
		[Default]
		Ignore
		ReloadObject
		Mixed
		ThrowException
	End Enum

	Public Enum SortDirection
		None
		Ascending
		Descending
	End Enum

	Public NotInheritable Class XpoDefault
		Private Sub New()
		End Sub
		Public Shared Property DataLayer As IDataLayer
		Public Shared Property Session As Session
		Public Shared Property OptimisticLockingReadBehavior As OptimisticLockingReadBehavior = OptimisticLockingReadBehavior.Default
	End Class

	''' <summary>A row of the XPObjectType table: the class stored in a polymorphic table's ObjectType column.</summary>
	Public Class XPObjectType
		Public Property ID As Integer
		Public Property TypeName As String
		Public Property AssemblyName As String
		Public Overrides Function ToString() As String
			Return TypeName
		End Function

		Public Class FieldsClass
			Inherits PersistentBase.FieldsClass
			Public Sub New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property ID As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ID)))
				End Get
			End Property
			Public ReadOnly Property TypeName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TypeName)))
				End Get
			End Property
			Public ReadOnly Property AssemblyName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(AssemblyName)))
				End Get
			End Property
		End Class
	End Class

	Public Class SortProperty
		Public Property [Property] As CriteriaOperator
		Public Property Direction As SortingDirection
		Public Sub New()
		End Sub
		Public Sub New(propertyName As String, direction As SortingDirection)
			Me.New(CriteriaOperator.Parse(propertyName), direction)
		End Sub
		Public Sub New([property] As CriteriaOperator, direction As SortingDirection)
			Me.Property = [property]
			Me.Direction = direction
		End Sub
		Public ReadOnly Property PropertyName As String
			Get
				Dim op = TryCast([Property], OperandProperty)
				Return If(op IsNot Nothing, op.PropertyName, [Property]?.ToString())
			End Get
		End Property
	End Class

	''' <summary>Sort order of a collection or view; Changed lets the owner re-sort.</summary>
	Public Class SortingCollection
		Inherits ObjectModel.Collection(Of SortProperty)
		Friend Event Changed As EventHandler
		Public Sub New()
		End Sub
		Public Sub New(ParamArray sortProperties As SortProperty())
			AddRange(sortProperties)
		End Sub
		Public Sub AddRange(sortProperties As IEnumerable(Of SortProperty))
			If sortProperties Is Nothing Then Return
			For Each p In sortProperties
				If p IsNot Nothing Then Items.Add(p)
			Next
			RaiseEvent Changed(Me, EventArgs.Empty)
		End Sub
		Protected Overrides Sub InsertItem(index As Integer, item As SortProperty)
			MyBase.InsertItem(index, item)
			RaiseEvent Changed(Me, EventArgs.Empty)
		End Sub
		Protected Overrides Sub RemoveItem(index As Integer)
			MyBase.RemoveItem(index)
			RaiseEvent Changed(Me, EventArgs.Empty)
		End Sub
		Protected Overrides Sub SetItem(index As Integer, item As SortProperty)
			MyBase.SetItem(index, item)
			RaiseEvent Changed(Me, EventArgs.Empty)
		End Sub
		Protected Overrides Sub ClearItems()
			MyBase.ClearItems()
			RaiseEvent Changed(Me, EventArgs.Empty)
		End Sub

		''' <summary>Sorts objects (stable) by the sort properties, evaluated on each object.</summary>
		Friend Function Apply(Of T)(items As IEnumerable(Of T)) As List(Of T)
			Dim list = items.ToList()
			If Count = 0 Then Return list
			Dim keys = list.Select(Function(o) Me.Select(Function(sp) Data.Filtering.Helpers.ExpressionEvaluator.Eval(sp.Property, New Data.Filtering.Helpers.ExpressionEvaluator.EvalContext With {.Current = o})).ToArray()).ToList()
			Dim order = Enumerable.Range(0, list.Count).ToList()
			order.Sort(Function(x, y)
						   For i = 0 To Count - 1
							   Dim c = Data.Filtering.Helpers.ExpressionEvaluator.CompareValues(keys(x)(i), keys(y)(i))
							   If c <> 0 Then Return If(Me(i).Direction = SortingDirection.Descending, -c, c)
						   Next
						   Return x.CompareTo(y)
					   End Function)
			Return order.Select(Function(i) list(i)).ToList()
		End Function
	End Class

	Public Delegate Sub ObjectChangeEventHandler(sender As Object, e As ObjectChangeEventArgs)

	Public Class ObjectChangeEventArgs
		Inherits EventArgs
		Public Sub New(session As Session, theObject As Object, propertyName As String, oldValue As Object, newValue As Object)
			Me.Session = session
			Me.Object = theObject
			Me.PropertyName = propertyName
			Me.OldValue = oldValue
			Me.NewValue = newValue
		End Sub
		Public ReadOnly Property Session As Session
		Public ReadOnly Property [Object] As Object
		Public ReadOnly Property PropertyName As String
		Public ReadOnly Property OldValue As Object
		Public ReadOnly Property NewValue As Object
	End Class

	Public Delegate Sub SessionManipulationEventHandler(sender As Object, e As SessionManipulationEventArgs)

	Public Class SessionManipulationEventArgs
		Inherits EventArgs
		Public Sub New(session As Session)
			Me.Session = session
		End Sub
		Public ReadOnly Property Session As Session
	End Class

	Public Delegate Sub ObjectManipulationEventHandler(sender As Object, e As ObjectManipulationEventArgs)

	Public Class ObjectManipulationEventArgs
		Inherits SessionManipulationEventArgs
		Public Sub New(session As Session, theObject As Object)
			MyBase.New(session)
			Me.Object = theObject
		End Sub
		Public ReadOnly Property [Object] As Object
	End Class
End Namespace

Namespace DevExpress.Xpo.Helpers
	''' <summary>Called when an asynchronous load ends: the loaded collection(s), or the exception.</summary>
	Public Delegate Sub AsyncLoadObjectsCallback(result As ICollection(), ex As Exception)
End Namespace
