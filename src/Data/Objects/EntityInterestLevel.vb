Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Stored in tblEntityInterestLevel. Each row ties one Entity to an interest level, dealer,
	''' lead source, product group, follow-up time and free-text comment.
	''' </summary>
	<Persistent("tblEntityInterestLevel")>
	Public Class EntityInterestLevel
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fClient As Entity
		''' <summary>
		''' The "Entity-InterestLevels" name must match the collection on the Entity side, since XPO
		''' links each row to its owning client by that name.
		''' </summary>
		<Association("Entity-InterestLevels")>
		Public Property Client As Entity
			Get
				Return fClient
			End Get
			Set(value As Entity)
				SetPropertyValue(NameOf(Client), fClient, value)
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
		Private fDealer As Dealer
		Public Property Dealer As Dealer
			Get
				Return fDealer
			End Get
			Set(value As Dealer)
				SetPropertyValue(NameOf(Dealer), fDealer, value)
			End Set
		End Property
		Private fFollowUpOn As DateTime
		''' <summary>
		''' DateTime is a value type, so an unset follow-up reads as DateTime.MinValue rather than
		''' Nothing.
		''' </summary>
		Public Property FollowUpOn As DateTime
			Get
				Return fFollowUpOn
			End Get
			Set(value As DateTime)
				' SetPropertyValue compares, assigns and raises the change notification, so the
				' follow-up date is saved on commit just like the references.
				SetPropertyValue(NameOf(FollowUpOn), fFollowUpOn, value)
			End Set
		End Property
		Private fInterestLevel As InterestLevel
		Public Property InterestLevel As InterestLevel
			Get
				Return fInterestLevel
			End Get
			Set(value As InterestLevel)
				SetPropertyValue(NameOf(InterestLevel), fInterestLevel, value)
			End Set
		End Property
		Private fLeadSource As LeadSource
		Public Property LeadSource As LeadSource
			Get
				Return fLeadSource
			End Get
			Set(value As LeadSource)
				SetPropertyValue(NameOf(LeadSource), fLeadSource, value)
			End Set
		End Property
		Private fProductGroup As ProductGroup
		Public Property ProductGroup As ProductGroup
			Get
				Return fProductGroup
			End Get
			Set(value As ProductGroup)
				SetPropertyValue(NameOf(ProductGroup), fProductGroup, value)
			End Set
		End Property
		''' <summary>
		''' Each reference property here returns the target class's FieldsClass, so a criteria path
		''' can continue into the referenced object's own members.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property Client As Entity.FieldsClass
				Get
					Return New Entity.FieldsClass(GetNestedName(NameOf(Client)))
				End Get
			End Property
			Public ReadOnly Property Dealer As Dealer.FieldsClass
				Get
					Return New Dealer.FieldsClass(GetNestedName(NameOf(Dealer)))
				End Get
			End Property
			Public ReadOnly Property FollowUpOn As OperandProperty
				Get
					' FollowUpOn is a plain value rather than a persistent object, so the path
					' ends here as an OperandProperty that criteria compare directly.
					Return New OperandProperty(GetNestedName(NameOf(FollowUpOn)))
				End Get
			End Property
			Public ReadOnly Property InterestLevel As InterestLevel.FieldsClass
				Get
					' GetNestedName yields "InterestLevel" at top level, or "X.InterestLevel" when
					' this FieldsClass was itself built with path "X".
					Return New InterestLevel.FieldsClass(GetNestedName(NameOf(InterestLevel)))
				End Get
			End Property
			Public ReadOnly Property LeadSource As LeadSource.FieldsClass
				Get
					Return New LeadSource.FieldsClass(GetNestedName(NameOf(LeadSource)))
				End Get
			End Property
			Public ReadOnly Property ProductGroup As ProductGroup.FieldsClass
				Get
					Return New ProductGroup.FieldsClass(GetNestedName(NameOf(ProductGroup)))
				End Get
			End Property
		End Class
		Private Shared _fields As FieldsClass
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				' Lazily creates the shared instance. Shadows hides BaseObject's Fields, so calls
				' made through this class get this typed set.
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
