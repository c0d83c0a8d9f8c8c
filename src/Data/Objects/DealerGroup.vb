Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Persisted to table tblDealerGroup. Dealers belong to a group only through
	''' DealerGroupMembership rows, never through a direct reference.
	''' </summary>
	<Persistent("tblDealerGroup")>
	Public Class DealerGroup
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' Holds the membership rows that name this group. Each row's Dealer is a member, and
		''' ToDealerGroupInfo reads the dealer ids from here.
		''' </summary>
		<Association("DealerGroup-DealerLinks")>
		Public ReadOnly Property DealerLinks As XPCollection(Of DealerGroupMembership)
			Get
				Return GetCollection(Of DealerGroupMembership)(NameOf(DealerLinks))
			End Get
		End Property
		Private fDescription As String
		Public Property Description As String
			Get
				Return fDescription
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Description), fDescription, value)
			End Set
		End Property
		''' <summary>
		''' This is a plain reference with no Association attribute, so no collection on User lists
		''' the groups a user manages.
		''' </summary>
		Private fManager As User
		Public Property Manager As User
			Get
				Return fManager
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(Manager), fManager, value)
			End Set
		End Property
		Private fName As String
		Public Property Name As String
			Get
				Return fName
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Name), fName, value)
			End Set
		End Property
		''' <summary>
		''' Holds the UserRole objects linked through association "DealerGroup-RolesThatCanSetThis".
		''' It is read-only and loaded by XPO on first access.
		''' </summary>
		<Association("DealerGroup-RolesThatCanSetThis")>
		Public ReadOnly Property RolesThatCanSetThis As XPCollection(Of UserRole)
			Get
				Return GetCollection(Of UserRole)(NameOf(RolesThatCanSetThis))
			End Get
		End Property
		''' <summary>
		''' Holds the users linked through association "DealerGroup-Users". This is separate from
		''' the dealers reached via DealerLinks.
		''' </summary>
		<Association("DealerGroup-Users")>
		Public ReadOnly Property Users As XPCollection(Of User)
			Get
				Return GetCollection(Of User)(NameOf(Users))
			End Get
		End Property
		''' <summary>
		''' Builds a detached snapshot of ID, Name and member dealer ids, which loads the whole
		''' DealerLinks collection. Links whose Dealer is Nothing are skipped, so they cause no null
		''' error. Duplicates are kept: links to dealers 5, Nothing and 5 give the ids 5 and 5.
		''' </summary>
		Public Function ToDealerGroupInfo() As DealerGroupInfo
			Return New DealerGroupInfo With {.ID = ID, .Name = Name, .DealerIds = DealerLinks.Where(Function(l) l.Dealer IsNot Nothing).Select(Function(l) l.Dealer.ID).ToList()}
		End Function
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
			''' <summary>
			''' Returns a nested FieldsClass, so criteria can test the manager's own properties
			''' through Fields.Manager.
			''' </summary>
			Public ReadOnly Property Manager As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(Manager)))
				End Get
			End Property
			Public ReadOnly Property Name As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Name)))
				End Get
			End Property
			''' <summary>
			''' The collection is exposed as a plain operand for aggregate criteria.
			''' </summary>
			Public ReadOnly Property RolesThatCanSetThis As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(RolesThatCanSetThis)))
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
