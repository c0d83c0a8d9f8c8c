Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Stored in tblMobilePlanCallSpend. Each row holds an amount, a title and an inactive flag for
	''' one plan, and commissions and phone availability rows refer to it.
	''' </summary>
	<Persistent("tblMobilePlanCallSpend")>
	Public Class MobilePlanCallSpend
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' Decimal keeps base-ten amounts such as 12.50 exact instead of rounding them to a binary
		''' fraction.
		''' </summary>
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
		''' Setting this flag neither deletes the row nor removes it from Plan.CallSpends. Excluding
		''' inactive rows is done by filtering on Fields.Inactive.
		''' </summary>
		Private fInactive As Boolean
		Public Property Inactive As Boolean
			Get
				Return fInactive
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(Inactive), fInactive, value)
			End Set
		End Property
		Private fPlan As MobilePlan
		''' <summary>
		''' Reference end of MobilePlan-CallSpends. Assigning a plan places this row in that plan's
		''' CallSpends collection.
		''' </summary>
		<Association("MobilePlan-CallSpends")>
		Public Property Plan As MobilePlan
			Get
				Return fPlan
			End Get
			Set(value As MobilePlan)
				SetPropertyValue(NameOf(Plan), fPlan, value)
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
			Public ReadOnly Property Inactive As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Inactive)))
				End Get
			End Property
			''' <summary>
			''' Nested plan fields give paths through the Plan reference, such as Plan.Inactive.
			''' </summary>
			Public ReadOnly Property Plan As MobilePlan.FieldsClass
				Get
					Return New MobilePlan.FieldsClass(GetNestedName(NameOf(Plan)))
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
				' Created on the first read of Fields, then reused.
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
