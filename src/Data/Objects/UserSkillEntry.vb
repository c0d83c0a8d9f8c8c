Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Stored in table tblUserSkillEntry. Every setter below goes through SetPropertyValue, which
	''' assigns the backing field and raises XPO change notification only when the value differs, so
	''' the object is marked modified for the next commit.
	''' </summary>
	<Persistent("tblUserSkillEntry")>
	Public Class UserSkillEntry
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fAcquiredOn As DateTime
		Public Property AcquiredOn As DateTime
			Get
				Return fAcquiredOn
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(AcquiredOn), fAcquiredOn, value)
			End Set
		End Property
		Private fComment As String
		Public Property Comment As String
			Get
				Return fComment
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Comment), fComment, value)
			End Set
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
		''' ExpiresOn is a plain DateTime, so an entry saved without an expiry holds
		''' DateTime.MinValue rather than Nothing. Criteria on expiry have to treat that value as
		''' unset.
		''' </summary>
		Private fExpiresOn As DateTime
		Public Property ExpiresOn As DateTime
			Get
				Return fExpiresOn
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(ExpiresOn), fExpiresOn, value)
			End Set
		End Property
		Private fInactive As Boolean
		Public Property Inactive As Boolean
			Get
				Return fInactive
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(Inactive), fInactive, value)
			End Set
		End Property
		Private fReference As String
		Public Property Reference As String
			Get
				Return fReference
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Reference), fReference, value)
			End Set
		End Property
		Private fSkill As UserSkill
		Public Property Skill As UserSkill
			Get
				Return fSkill
			End Get
			Set(value As UserSkill)
				SetPropertyValue(NameOf(Skill), fSkill, value)
			End Set
		End Property
		Private fUser As User
		''' <summary>
		''' The association name pairs this reference with the collection on User that carries the
		''' same name. XPO keeps both ends in step, so assigning User also places the entry in that
		''' user's collection.
		''' </summary>
		<Association("User-Skills")>
		Public Property User As User
			Get
				Return fUser
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(User), fUser, value)
			End Set
		End Property
		''' <summary>
		''' Typed criteria builder. Each member returns an operand named by this instance's path
		''' prefix plus the property name. Shadows hides the base FieldsClass, so
		''' UserSkillEntry.Fields returns this type.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property AcquiredOn As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(AcquiredOn)))
				End Get
			End Property
			Public ReadOnly Property Comment As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Comment)))
				End Get
			End Property
			Public ReadOnly Property Description As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Description)))
				End Get
			End Property
			Public ReadOnly Property ExpiresOn As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ExpiresOn)))
				End Get
			End Property
			Public ReadOnly Property Inactive As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Inactive)))
				End Get
			End Property
			Public ReadOnly Property Reference As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Reference)))
				End Get
			End Property
			''' <summary>
			''' Returns a nested builder seeded with the path to Skill. Fields.Skill followed by a
			''' member therefore yields a dotted path starting with Skill, usable in criteria across
			''' the reference.
			''' </summary>
			Public ReadOnly Property Skill As UserSkill.FieldsClass
				Get
					Return New UserSkill.FieldsClass(GetNestedName(NameOf(Skill)))
				End Get
			End Property
		End Class
		Private Shared _fields As FieldsClass
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				' The builder is created on first read and then reused. The root instance has no
				' prefix, so its operands are bare property names.
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
