Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Maps to table tblLeadSource. Rows form a tree through Parent, and the class exposes that
	''' tree through ITreeListItem.
	''' </summary>
	<Persistent("tblLeadSource")>
	Public Class LeadSource
		Inherits BaseObject
		Implements ITreeListItem
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' Details and Parent share the association "LeadSource-Details", which makes a
		''' self-reference. Details holds every LeadSource whose Parent is this one.
		''' </summary>
		<Association("LeadSource-Details")>
		Public ReadOnly Property Details As XPCollection(Of LeadSource)
			Get
				Return GetCollection(Of LeadSource)(NameOf(Details))
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property DisplayName As String
			Get
				' Only the direct parent's title is prefixed. "Web" under "Advertising" shows
				' "Advertising - Web", but a child "Search" under "Web" shows "Web - Search" and
				' drops "Advertising".
				Return If(Parent Is Nothing, Title, $"{Parent.Title} - {Title}")
			End Get
		End Property
		Private fParent As LeadSource
		<Association("LeadSource-Details")>
		Public Property Parent As LeadSource
			Get
				Return fParent
			End Get
			Set(value As LeadSource)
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
		''' These implementations are private, so they are reachable only through ITreeListItem.
		''' TreeID reuses the object's ID.
		''' </summary>
		Private ReadOnly Property TreeID As Integer Implements ITreeListItem.TreeID
			Get
				Return ID
			End Get
		End Property
		Private ReadOnly Property TreeParentID As Integer Implements ITreeListItem.TreeParentID
			Get
				' A root with no Parent reports 0, because ?. yields Nothing and If falls back.
				' This keeps the non-nullable Integer member filled.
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
			''' <summary>
			''' The operand names DisplayName, which is computed and not stored.
			''' </summary>
			Public ReadOnly Property DisplayName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(DisplayName)))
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
