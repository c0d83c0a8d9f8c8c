Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Mapped by XPO to table tblUserActivity; each row links a free-form ActivityType string to an
	''' optional Sale and an optional Client.
	''' </summary>
	<Persistent("tblUserActivity")>
	Public Class UserActivity
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fActivityType As String
		Public Property ActivityType As String
			Get
				Return fActivityType
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ActivityType), fActivityType, value)
			End Set
		End Property
		Private fSale As Sale
		''' <summary>
		''' XPO pairs the two ends of an association by name, so Sale-Activities must equal the
		''' Association name on the collection end in Sale.
		''' </summary>
		<Association("Sale-Activities")>
		Public Property Sale As Sale
			Get
				Return fSale
			End Get
			Set(value As Sale)
				SetPropertyValue(NameOf(Sale), fSale, value)
			End Set
		End Property
		Private fClient As Entity
		''' <summary>
		''' Entity-Activities follows the same rule: its name must match the collection end declared
		''' in Entity.
		''' </summary>
		<Association("Entity-Activities")>
		Public Property Client As Entity
			Get
				Return fClient
			End Get
			Set(value As Entity)
				SetPropertyValue(NameOf(Client), fClient, value)
			End Set
		End Property
		''' <summary>
		''' As a Const, this value is copied into calling code at compile time, so changing it means
		''' rebuilding those callers.
		''' </summary>
		Public Const WatchActivity As String = "WatchingSale"
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property ActivityType As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ActivityType)))
				End Get
			End Property
			Public ReadOnly Property Sale As Sale.FieldsClass
				Get
					Return New Sale.FieldsClass(GetNestedName(NameOf(Sale)))
				End Get
			End Property
		End Class
		Private Shared _fields As FieldsClass
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				' Built on first read and reused afterwards; it has no path prefix, so its paths
				' start at UserActivity itself.
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
