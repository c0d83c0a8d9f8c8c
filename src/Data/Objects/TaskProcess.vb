Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Maps to tblTaskProcess. A record with IsTemplate set is stored in the same table as any
	''' other, and nothing in this class treats the two kinds differently.
	''' </summary>
	<Persistent("tblTaskProcess")>
	Public Class TaskProcess
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fDescription As String
		Public Property Description As String
			Get
				Return fDescription
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Description), fDescription, value)
			End Set
		End Property
		Private fIsTemplate As Boolean
		Public Property IsTemplate As Boolean
			Get
				Return fIsTemplate
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsTemplate), fIsTemplate, value)
			End Set
		End Property
		''' <summary>
		''' This is the many side of "TaskProcess-Items". It holds the items whose Process reference
		''' points here, and adding an item sets that reference. GetCollection does no sorting, so
		''' callers must order by OrderIndex themselves.
		''' </summary>
		<Association("TaskProcess-Items")>
		Public ReadOnly Property Items As XPCollection(Of TaskProcessItem)
			Get
				Return GetCollection(Of TaskProcessItem)(NameOf(Items))
			End Get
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
		''' Offers criteria operands for Description and Title; the nested constructor takes a
		''' property name so another class can reach these fields through a reference.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property Description As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Description)))
				End Get
			End Property
			Public ReadOnly Property Title As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Title)))
				End Get
			End Property
		End Class
		Private Shared _fields As FieldsClass
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				' The shared root instance is made on first use and has no prefix.
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
