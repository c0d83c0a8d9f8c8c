Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Maps to table tblJobStatus. A status has a title, a sort order and an optional category.
	''' </summary>
	<Persistent("tblJobStatus")>
	Public Class JobStatus
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fCategory As JobStatusCategory
		''' <summary>
		''' Shares its association name with JobStatusCategory.Statuses. Setting Category adds this
		''' status to that category's Statuses collection, and changing it moves the status out.
		''' </summary>
		<Association("JobStatusCategory-Statuses")>
		Public Property Category As JobStatusCategory
			Get
				Return fCategory
			End Get
			Set(value As JobStatusCategory)
				SetPropertyValue(NameOf(Category), fCategory, value)
			End Set
		End Property
		''' <summary>
		''' Computed on every read and not stored. With no Category it returns just Title; otherwise
		''' a category "Open" and a title "Awaiting Parts" give "Open - Awaiting Parts".
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property DisplayName As String
			Get
				Return If(Category Is Nothing, Title, $"{Category.Title} - {Title}")
			End Get
		End Property
		''' <summary>
		''' Order is stored as given; nothing here keeps it unique or sequential.
		''' </summary>
		Private fOrder As Integer
		Public Property Order As Integer
			Get
				Return fOrder
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(Order), fOrder, value)
			End Set
		End Property
		Private fTitle As String
		Public Property Title As String
			Get
				Return fTitle
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Title), fTitle, value)
			End Set
		End Property
		''' <summary>
		''' Only Title gets a typed operand. Order, Category and DisplayName have none in this
		''' class.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property Title As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Title)))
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
