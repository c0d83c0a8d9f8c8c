Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Rows form a tree through the self-referencing Parent and Details pair.
	''' </summary>
	<Persistent("tblInterestLevel")>
	Public Class InterestLevel
		Inherits BaseObject
		Implements ITreeListItem
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' Details and Parent carry the same association name, so XPO keeps the two in step:
		''' setting a level's Parent puts that level into the parent's Details.
		''' </summary>
		<Association("InterestLevel-Details")>
		Public ReadOnly Property Details As XPCollection(Of InterestLevel)
			Get
				Return GetCollection(Of InterestLevel)(NameOf(Details))
			End Get
		End Property
		Private fParent As InterestLevel
		<Association("InterestLevel-Details")>
		Public Property Parent As InterestLevel
			Get
				Return fParent
			End Get
			Set(value As InterestLevel)
				SetPropertyValue(NameOf(Parent), fParent, value)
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
		''' These members are private, so callers reach TreeID, TreeParentID and TreeText only
		''' through ITreeListItem.
		''' </summary>
		Private ReadOnly Property TreeID As Integer Implements ITreeListItem.TreeID
			Get
				Return ID
			End Get
		End Property
		Private ReadOnly Property TreeParentID As Integer Implements ITreeListItem.TreeParentID
			Get
				' A root level has no Parent and reports 0 as its tree parent ID.
				Return If(Parent?.ID, 0)
			End Get
		End Property
		Private ReadOnly Property TreeText As String Implements ITreeListItem.TreeText
			Get
				Return Title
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
		End Class
		Private Shared _fields As FieldsClass
		''' <summary>
		''' Shadows BaseObject.Fields and builds this type's FieldsClass on first read; it adds no
		''' operands of its own.
		''' </summary>
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
