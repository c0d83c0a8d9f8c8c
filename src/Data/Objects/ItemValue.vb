Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	<Persistent("tblItemValue")>
	Public Class ItemValue
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' TaskType has no association attribute, so the referenced ItemField keeps no collection
		''' of the values that point at it.
		''' </summary>
		Private fTaskType As ItemField
		Public Property TaskType As ItemField
			Get
				Return fTaskType
			End Get
			Set(value As ItemField)
				SetPropertyValue(NameOf(TaskType), fTaskType, value)
			End Set
		End Property
		''' <summary>
		''' Stored as a Decimal whatever ValueType the TaskType declares.
		''' </summary>
		Private fValue As Decimal
		Public Property Value As Decimal
			Get
				Return fValue
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(Value), fValue, value)
			End Set
		End Property
		Private fSale As Sale
		''' <summary>
		''' The association name pairs this reference with Sale's collection of the same name, so
		''' setting Sale adds the value to that collection. Sale and Project are separate
		''' references, and nothing here makes them exclusive.
		''' </summary>
		<Association("Sale-Tasks")>
		Public Property Sale As Sale
			Get
				Return fSale
			End Get
			Set(value As Sale)
				SetPropertyValue(NameOf(Sale), fSale, value)
			End Set
		End Property
		Private fProject As Project
		<Association("Project-Tasks")>
		Public Property Project As Project
			Get
				Return fProject
			End Get
			Set(value As Project)
				SetPropertyValue(NameOf(Project), fProject, value)
			End Set
		End Property
		Private fTemplate As ItemValueTemplate
		''' <summary>
		''' Pairs with ItemValueTemplate.Tasks: setting Template adds this value to that template's
		''' Tasks, and clearing it takes the value out.
		''' </summary>
		<Association("ItemValueTemplate-Tasks")>
		Public Property Template As ItemValueTemplate
			Get
				Return fTemplate
			End Get
			Set(value As ItemValueTemplate)
				SetPropertyValue(NameOf(Template), fTemplate, value)
			End Set
		End Property
		Private fIsCompleted As Boolean
		Public Property IsCompleted As Boolean
			Get
				Return fIsCompleted
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsCompleted), fIsCompleted, value)
			End Set
		End Property
		Public Enum ItemValueLinkTypeEnum
			''' <summary>
			''' None is 0, which is what ItemField.LinkType and ItemValueTemplate.LinkType read as
			''' when they are unset.
			''' </summary>
			None = 0
			Sale = 1
			Project = 2
		End Enum

		''' <summary>"1" when the task is completed, else "0" (sortable in criteria aggregates).</summary>
		<NonPersistent>
		Public ReadOnly Property IsCompletedString As String
			Get
				' Recomputed on every read. As text, "0" sorts before "1", so open tasks come
				' first in ascending order.
				Return If(IsCompleted, "1", "0")
			End Get
		End Property
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			''' <summary>
			''' Value is the only operand this FieldsClass adds to the base ones.
			''' </summary>
			Public ReadOnly Property Value As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Value)))
				End Get
			End Property
		End Class
		Private Shared _fields As FieldsClass
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
