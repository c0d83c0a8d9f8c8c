Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Stored in tblMobilePlanBonusOption. Each option carries a title and description and belongs
	''' to one plan through Plan.
	''' </summary>
	<Persistent("tblMobilePlanBonusOption")>
	Public Class MobilePlanBonusOption
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fDescription As String
		Public Property Description As String
			Get
				Return fDescription
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Description), fDescription, value)
			End Set
		End Property
		Private fPlan As MobilePlan
		''' <summary>
		''' Reference end of MobilePlan-BonusOptions. Assigning a plan adds this option to that
		''' plan's BonusOptions, and assigning Nothing detaches it from any plan.
		''' </summary>
		<Association("MobilePlan-BonusOptions")>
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
			Public ReadOnly Property Description As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Description)))
				End Get
			End Property
			''' <summary>
			''' Returns MobilePlan's FieldsClass with the prefix Plan. For example,
			''' Fields.Plan.Title names the owning plan's title, which lets a filter pick the
			''' options whose plan has a given title.
			''' </summary>
			Public ReadOnly Property Plan As MobilePlan.FieldsClass
				Get
					Return New MobilePlan.FieldsClass(GetNestedName(NameOf(Plan)))
				End Get
			End Property
			''' <summary>
			''' Unprefixed here, so this operand names the option's own Title, not the plan's.
			''' </summary>
			Public ReadOnly Property Title As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Title)))
				End Get
			End Property
		End Class
		Private Shared _fields As FieldsClass
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				' Built on first access and reused.
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
