Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Maps the class to the tblMobileContractCategory table. Each Boolean flag below becomes its
	''' own column in that table.
	''' </summary>
	<Persistent("tblMobileContractCategory")>
	Public Class MobileContractCategory
		Inherits BaseObject
		''' <summary>
		''' XPO builds persistent objects through this session constructor. It binds a new or loaded
		''' category to the session that tracks its changes and saves it on commit.
		''' </summary>
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fInactive As Boolean
		Public Property Inactive As Boolean
			Get
				Return fInactive
			End Get
			Set(value As Boolean)
				' SetPropertyValue writes the backing field and raises the change notification
				' that marks the object modified, so the next commit saves the new value.
				' Assigning fInactive directly would skip that, and the change would not be saved.
				SetPropertyValue(NameOf(Inactive), fInactive, value)
			End Set
		End Property
		Private fIsMROAvailable As Boolean
		Public Property IsMROAvailable As Boolean
			Get
				Return fIsMROAvailable
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsMROAvailable), fIsMROAvailable, value)
			End Set
		End Property
		Private fIsPhoneAvailable As Boolean
		Public Property IsPhoneAvailable As Boolean
			Get
				Return fIsPhoneAvailable
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsPhoneAvailable), fIsPhoneAvailable, value)
			End Set
		End Property
		Private fIsPhonePlan As Boolean
		Public Property IsPhonePlan As Boolean
			Get
				Return fIsPhonePlan
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsPhonePlan), fIsPhonePlan, value)
			End Set
		End Property
		Private fIsPlanAvailable As Boolean
		Public Property IsPlanAvailable As Boolean
			Get
				Return fIsPlanAvailable
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsPlanAvailable), fIsPlanAvailable, value)
			End Set
		End Property
		Private fIsSimCardAvailable As Boolean
		Public Property IsSimCardAvailable As Boolean
			Get
				Return fIsSimCardAvailable
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsSimCardAvailable), fIsSimCardAvailable, value)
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
		''' MobilePlan.Categories uses the same association name. Because both ends are collections,
		''' XPO treats the link as many-to-many. Renaming only one side breaks the pairing.
		''' </summary>
		<Association("MobilePlan-Categories")>
		Public ReadOnly Property Plans As XPCollection(Of MobilePlan)
			Get
				' GetCollection returns the collection that the session keeps for this
				' association. The linked plans are loaded on first access, and objects added here
				' are linked when the session commits.
				Return GetCollection(Of MobilePlan)(NameOf(Plans))
			End Get
		End Property
		''' <summary>
		''' Shadows hides the base FieldsClass, so MobileContractCategory.Fields returns this type
		''' with its extra operands as well as the inherited ones.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			''' <summary>
			''' The prefix lets another FieldsClass reach this one through a reference. Each operand
			''' then names a path through that reference instead of a bare property.
			''' </summary>
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property Inactive As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Inactive)))
				End Get
			End Property
			Public ReadOnly Property IsMROAvailable As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsMROAvailable)))
				End Get
			End Property
			Public ReadOnly Property IsPhoneAvailable As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsPhoneAvailable)))
				End Get
			End Property
			Public ReadOnly Property IsPhonePlan As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsPhonePlan)))
				End Get
			End Property
			Public ReadOnly Property IsPlanAvailable As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsPlanAvailable)))
				End Get
			End Property
			Public ReadOnly Property IsSimCardAvailable As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsSimCardAvailable)))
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
				' The instance is created on the first read of Fields and reused for every later
				' read.
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
