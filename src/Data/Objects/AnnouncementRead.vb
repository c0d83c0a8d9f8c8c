Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Records that a user has read an announcement. Both are stored as raw IDs rather than object
	''' references, so there is no association to navigate and all matching is done on the numbers.
	''' </summary>
	<Persistent("tblAnnouncementRead")>
	Public Class AnnouncementRead
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fAnnouncementId As Integer
		Public Property AnnouncementId As Integer
			Get
				Return fAnnouncementId
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(AnnouncementId), fAnnouncementId, value)
			End Set
		End Property
		Private fUserId As Integer
		Public Property UserId As Integer
			Get
				Return fUserId
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(UserId), fUserId, value)
			End Set
		End Property
		''' <summary>
		''' Only UserId is exposed as an operand. AnnouncementId is not, so criteria on it must use
		''' the property name.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property UserId As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(UserId)))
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
