Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Persisted to table tblDealerCategory. It holds a title, a management flag and the users
	''' linked to it.
	''' </summary>
	<Persistent("tblDealerCategory")>
	Public Class DealerCategory
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' This is the collection end of association "DealerCategory-Associates". XPO loads it on
		''' first access. Users are added or removed through it, because the property is read-only.
		''' </summary>
		<Association("DealerCategory-Associates")>
		Public ReadOnly Property Associates As XPCollection(Of User)
			Get
				Return GetCollection(Of User)(NameOf(Associates))
			End Get
		End Property
		''' <summary>
		''' IsManagement is a stored flag with no behaviour in this class.
		''' </summary>
		Private fIsManagement As Boolean
		Public Property IsManagement As Boolean
			Get
				Return fIsManagement
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsManagement), fIsManagement, value)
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
		''' Operand names for criteria on this class's stored properties.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property IsManagement As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsManagement)))
				End Get
			End Property
			Public ReadOnly Property Title As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Title)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Created on first use and then shared by every caller of Fields.
		''' </summary>
		Private Shared _fields As FieldsClass
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
