Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Rows are stored in tblAudit. The ID key, GUID and created/modified stamps come from
	''' BaseObject; only the three link members are added here.
	''' </summary>
	<Persistent("tblAudit")>
	Public Class Audit
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' LinkGuid, LinkID and LinkTable are plain values, not references. Nothing here checks
		''' that the linked row exists or that the three values agree.
		''' </summary>
		Private fLinkGuid As Guid
		Public Property LinkGuid As Guid
			Get
				Return fLinkGuid
			End Get
			Set(value As Guid)
				SetPropertyValue(NameOf(LinkGuid), fLinkGuid, value)
			End Set
		End Property
		Private fLinkID As Integer
		Public Property LinkID As Integer
			Get
				Return fLinkID
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(LinkID), fLinkID, value)
			End Set
		End Property
		Private fLinkTable As String
		Public Property LinkTable As String
			Get
				Return fLinkTable
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(LinkTable), fLinkTable, value)
			End Set
		End Property
		''' <summary>
		''' Criteria helpers. Fields.LinkID gives an operand named "LinkID" for XPO criteria,
		''' alongside the inherited operands.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property LinkGuid As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(LinkGuid)))
				End Get
			End Property
			Public ReadOnly Property LinkID As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(LinkID)))
				End Get
			End Property
			Public ReadOnly Property LinkTable As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(LinkTable)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Built on first read of Fields and then reused by every caller.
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
