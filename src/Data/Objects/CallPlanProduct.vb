Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' A catalogue record stored in tblCallPlanProduct. It has no references to other objects.
	''' </summary>
	<Persistent("tblCallPlanProduct")>
	Public Class CallPlanProduct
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
		''' <summary>
		''' Free text. Nothing here requires it to be unique.
		''' </summary>
		Private fImportRef As String
		Public Property ImportRef As String
			Get
				Return fImportRef
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ImportRef), fImportRef, value)
			End Set
		End Property
		Private fIsObsolete As Boolean
		Public Property IsObsolete As Boolean
			Get
				Return fIsObsolete
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsObsolete), fIsObsolete, value)
			End Set
		End Property
		''' <summary>
		''' Independent of IsObsolete. Nothing here sets one from the other, and it reads
		''' DateTime.MinValue when never set.
		''' </summary>
		Private fObsoleteOn As DateTime
		Public Property ObsoleteOn As DateTime
			Get
				Return fObsoleteOn
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(ObsoleteOn), fObsoleteOn, value)
			End Set
		End Property
		Private fPlanName As String
		Public Property PlanName As String
			Get
				Return fPlanName
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(PlanName), fPlanName, value)
			End Set
		End Property
		''' <summary>
		''' PlanPeriod, RepGrossProfit and TotalRevenue are Double here, while CallPlan holds its
		''' money values as Decimal. Copying Double to Decimal is a narrowing conversion in VB, so
		''' it needs an explicit conversion and may round.
		''' </summary>
		Private fPlanPeriod As Double
		Public Property PlanPeriod As Double
			Get
				Return fPlanPeriod
			End Get
			Set(value As Double)
				SetPropertyValue(NameOf(PlanPeriod), fPlanPeriod, value)
			End Set
		End Property
		''' <summary>
		''' PlanType and PlanName are free text with no fixed set of values enforced here.
		''' </summary>
		Private fPlanType As String
		Public Property PlanType As String
			Get
				Return fPlanType
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(PlanType), fPlanType, value)
			End Set
		End Property
		Private fRepGrossProfit As Double
		Public Property RepGrossProfit As Double
			Get
				Return fRepGrossProfit
			End Get
			Set(value As Double)
				SetPropertyValue(NameOf(RepGrossProfit), fRepGrossProfit, value)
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
		Private fTotalRevenue As Double
		Public Property TotalRevenue As Double
			Get
				Return fTotalRevenue
			End Get
			Set(value As Double)
				SetPropertyValue(NameOf(TotalRevenue), fTotalRevenue, value)
			End Set
		End Property
		''' <summary>
		''' Only Description and Title get typed operands beyond the inherited ones. Criteria on the
		''' other members must name them as strings.
		''' </summary>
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
			Public ReadOnly Property Title As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Title)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Shadows the inherited Fields. It is created on first read and shared after that.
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
