Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Stored in tblMobilePlan. Bonus options, call spends, commissions and terms attach to a plan
	''' through one-to-many associations, and categories through a many-to-many one.
	''' </summary>
	<Persistent("tblMobilePlan")>
	Public Class MobilePlan
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' Collection end of MobilePlan-BonusOptions. Setting MobilePlanBonusOption.Plan, the
		''' reference end, places that option in this collection.
		''' </summary>
		<Association("MobilePlan-BonusOptions")>
		Public ReadOnly Property BonusOptions As XPCollection(Of MobilePlanBonusOption)
			Get
				Return GetCollection(Of MobilePlanBonusOption)(NameOf(BonusOptions))
			End Get
		End Property
		''' <summary>
		''' Paired with MobilePlanCallSpend.Plan. Each call spend belongs to at most one plan.
		''' </summary>
		<Association("MobilePlan-CallSpends")>
		Public ReadOnly Property CallSpends As XPCollection(Of MobilePlanCallSpend)
			Get
				Return GetCollection(Of MobilePlanCallSpend)(NameOf(CallSpends))
			End Get
		End Property
		''' <summary>
		''' Paired with MobileContractCategory.Plans. Both ends are collections, so XPO keeps the
		''' links in a separate intermediate table rather than as a column on either side.
		''' </summary>
		<Association("MobilePlan-Categories")>
		Public ReadOnly Property Categories As XPCollection(Of MobileContractCategory)
			Get
				Return GetCollection(Of MobileContractCategory)(NameOf(Categories))
			End Get
		End Property
		''' <summary>
		''' Paired with MobilePlanCommission.MobilePlan. Only commissions whose reference points at
		''' this plan appear here.
		''' </summary>
		<Association("MobilePlan-Commissions")>
		Public ReadOnly Property Commissions As XPCollection(Of MobilePlanCommission)
			Get
				Return GetCollection(Of MobilePlanCommission)(NameOf(Commissions))
			End Get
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
		''' <summary>
		''' Holds the MobilePlanTerm objects linked under the MobilePlan-Terms association name.
		''' </summary>
		<Association("MobilePlan-Terms")>
		Public ReadOnly Property Terms As XPCollection(Of MobilePlanTerm)
			Get
				Return GetCollection(Of MobilePlanTerm)(NameOf(Terms))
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
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			''' <summary>
			''' Exposed as a plain operand, not a nested FieldsClass, so it names the collection
			''' itself. That suits collection criteria such as a count or an existence test.
			''' </summary>
			Public ReadOnly Property Categories As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Categories)))
				End Get
			End Property
			Public ReadOnly Property Inactive As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Inactive)))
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
				' Shared instance, created on first read.
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
