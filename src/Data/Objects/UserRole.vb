Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Mapped to tblUserRole; holds a title, a superuser flag, free-form permission text, an
	''' optional base role and many-to-many links to dealer groups and to other roles.
	''' </summary>
	<Persistent("tblUserRole")>
	Public Class UserRole
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' Many-to-many with DealerGroup; the name DealerGroup-RolesThatCanSetThis must match the
		''' Association on the DealerGroup end.
		''' </summary>
		<Association("DealerGroup-RolesThatCanSetThis")>
		Public ReadOnly Property AllowedToSetDealerGroups As XPCollection(Of DealerGroup)
			Get
				Return GetCollection(Of DealerGroup)(NameOf(AllowedToSetDealerGroups))
			End Get
		End Property
		''' <summary>
		''' This collection and RolesThatCanSetThis carry the same association name, which makes a
		''' many-to-many link from UserRole to itself. XPO keeps it in an intermediate table, so
		''' adding role B here makes this role appear in B's RolesThatCanSetThis.
		''' </summary>
		<Association("UserRole-AllowedToSetRoles")>
		Public ReadOnly Property AllowedToSetRoles As XPCollection(Of UserRole)
			Get
				Return GetCollection(Of UserRole)(NameOf(AllowedToSetRoles))
			End Get
		End Property
		Private fBaseRole As UserRole
		''' <summary>
		''' Has no Association attribute, so this is a plain one-way reference column with no
		''' collection on the referenced role.
		''' </summary>
		Public Property BaseRole As UserRole
			Get
				Return fBaseRole
			End Get
			Set(value As UserRole)
				SetPropertyValue(NameOf(BaseRole), fBaseRole, value)
			End Set
		End Property
		<Association("UserRole-AllowedToSetRoles")>
		Public ReadOnly Property RolesThatCanSetThis As XPCollection(Of UserRole)
			Get
				Return GetCollection(Of UserRole)(NameOf(RolesThatCanSetThis))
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
		Private fIsSuperUser As Boolean
		Public Property IsSuperUser As Boolean
			Get
				Return fIsSuperUser
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsSuperUser), fIsSuperUser, value)
			End Set
		End Property
		Private fPermissions As String
		''' <summary>
		''' Unlimited size maps to a column with no length limit, so long permission text is not cut
		''' by the schema.
		''' </summary>
		<Size(SizeAttribute.Unlimited)>
		Public Property Permissions As String
			Get
				Return fPermissions
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Permissions), fPermissions, value)
			End Set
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
			''' This is an operand over the collection itself, for use in collection criteria such
			''' as aggregates over RolesThatCanSetThis.
			''' </summary>
			Public ReadOnly Property RolesThatCanSetThis As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(RolesThatCanSetThis)))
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
				' Built once on first read; its paths start at UserRole.
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
