Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Stored in tblMobilePlanCommission. Each row holds an amount tied to one call spend and one
	''' term, under one owning plan.
	''' </summary>
	<Persistent("tblMobilePlanCommission")>
	Public Class MobilePlanCommission
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fAmount As Decimal
		Public Property Amount As Decimal
			Get
				Return fAmount
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(Amount), fAmount, value)
			End Set
		End Property
		''' <summary>
		''' A plain reference without an Association attribute. It is stored as a column, but
		''' MobilePlanCallSpend has no collection of commissions kept in step with it.
		''' </summary>
		Private fCallSpend As MobilePlanCallSpend
		Public Property CallSpend As MobilePlanCallSpend
			Get
				Return fCallSpend
			End Get
			Set(value As MobilePlanCallSpend)
				SetPropertyValue(NameOf(CallSpend), fCallSpend, value)
			End Set
		End Property
		Private fTerm As MobilePlanTerm
		''' <summary>
		''' Also a one-way reference with no association, so MobilePlanTerm has no list of the
		''' commissions that use it.
		''' </summary>
		Public Property Term As MobilePlanTerm
			Get
				Return fTerm
			End Get
			Set(value As MobilePlanTerm)
				SetPropertyValue(NameOf(Term), fTerm, value)
			End Set
		End Property
		Private fMobilePlan As MobilePlan
		''' <summary>
		''' The only association on this class. Setting it places the commission in
		''' MobilePlan.Commissions.
		''' </summary>
		<Association("MobilePlan-Commissions")>
		Public Property MobilePlan As MobilePlan
			Get
				Return fMobilePlan
			End Get
			Set(value As MobilePlan)
				SetPropertyValue(NameOf(MobilePlan), fMobilePlan, value)
			End Set
		End Property
		''' <summary>
		''' Offers Amount, CallSpend and Term but no MobilePlan operand. A criterion on the owning
		''' plan therefore has to name MobilePlan as a string.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property Amount As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Amount)))
				End Get
			End Property
			''' <summary>
			''' Prefixed with CallSpend, so for example Fields.CallSpend.Amount compares the linked
			''' call spend's amount.
			''' </summary>
			Public ReadOnly Property CallSpend As MobilePlanCallSpend.FieldsClass
				Get
					Return New MobilePlanCallSpend.FieldsClass(GetNestedName(NameOf(CallSpend)))
				End Get
			End Property
			Public ReadOnly Property Term As MobilePlanTerm.FieldsClass
				Get
					Return New MobilePlanTerm.FieldsClass(GetNestedName(NameOf(Term)))
				End Get
			End Property
		End Class
		Private Shared _fields As FieldsClass
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				' Lazily created and then shared.
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
