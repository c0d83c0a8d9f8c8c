Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Stored in tblMobilePlanPhoneAvailability. Each row links a Part to a plan and a call spend,
	''' and adds a phone string.
	''' </summary>
	<Persistent("tblMobilePlanPhoneAvailability")>
	Public Class MobilePlanPhoneAvailability
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' Spelled Callspend here, unlike CallSpend on MobilePlanCommission. NameOf passes this
		''' exact spelling to SetPropertyValue and GetNestedName, so criteria must use it as
		''' written.
		''' </summary>
		Private fCallspend As MobilePlanCallSpend
		Public Property Callspend As MobilePlanCallSpend
			Get
				Return fCallspend
			End Get
			Set(value As MobilePlanCallSpend)
				SetPropertyValue(NameOf(Callspend), fCallspend, value)
			End Set
		End Property
		Private fPhone As String
		Public Property Phone As String
			Get
				Return fPhone
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Phone), fPhone, value)
			End Set
		End Property
		Private fPlan As MobilePlan
		''' <summary>
		''' Has no Association attribute. This row therefore appears in no MobilePlan collection and
		''' is reachable only from this side.
		''' </summary>
		Public Property Plan As MobilePlan
			Get
				Return fPlan
			End Get
			Set(value As MobilePlan)
				SetPropertyValue(NameOf(Plan), fPlan, value)
			End Set
		End Property
		Private fPart As Part
		''' <summary>
		''' Reference end of Part-PhonePlans. The Part type must declare a collection under the same
		''' association name for XPO to pair the two ends.
		''' </summary>
		<Association("Part-PhonePlans")>
		Public Property Part As Part
			Get
				Return fPart
			End Get
			Set(value As Part)
				SetPropertyValue(NameOf(Part), fPart, value)
			End Set
		End Property
		''' <summary>
		''' Offers no Part operand. Criteria on the part must name the Part property directly.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property Callspend As MobilePlanCallSpend.FieldsClass
				Get
					Return New MobilePlanCallSpend.FieldsClass(GetNestedName(NameOf(Callspend)))
				End Get
			End Property
			Public ReadOnly Property Phone As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Phone)))
				End Get
			End Property
			Public ReadOnly Property Plan As MobilePlan.FieldsClass
				Get
					Return New MobilePlan.FieldsClass(GetNestedName(NameOf(Plan)))
				End Get
			End Property
		End Class
		Private Shared _fields As FieldsClass
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				' Built on the first read of Fields and reused for every later read.
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
