Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Stored in the parent class's table rather than a table of its own. Client, Product, Sale and
	''' the installment values used below are inherited from Agreement.
	''' </summary>
	<MapInheritance(MapInheritanceType.ParentTable)>
	Public Class CallPlan
		Inherits Agreement
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' Returns Nothing when no Client is set. The value is not stored.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property ClientTradingName As String
			Get
				Return Client?.TradingName
			End Get
		End Property
		Private fIsCancelled As Boolean
		Public Property IsCancelled As Boolean
			Get
				Return fIsCancelled
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsCancelled), fIsCancelled, value)
			End Set
		End Property
		''' <summary>
		''' Set by UpdatePaymentDetails. It reads DateTime.MinValue until a call passes that
		''' method's guard.
		''' </summary>
		Private fPaidUpTo As DateTime
		Public Property PaidUpTo As DateTime
			Get
				Return fPaidUpTo
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(PaidUpTo), fPaidUpTo, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property ProductDescription As String
			Get
				Return Product?.Description
			End Get
		End Property
		''' <summary>
		''' RepGrossProfit and RepGrossProfitMultiplier are the inputs. TotalRepGrossProfit is
		''' recomputed from them by UpdatePaymentDetails.
		''' </summary>
		Private fRepGrossProfit As Decimal
		Public Property RepGrossProfit As Decimal
			Get
				Return fRepGrossProfit
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(RepGrossProfit), fRepGrossProfit, value)
			End Set
		End Property
		Private fRepGrossProfitMultiplier As Decimal
		Public Property RepGrossProfitMultiplier As Decimal
			Get
				Return fRepGrossProfitMultiplier
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(RepGrossProfitMultiplier), fRepGrossProfitMultiplier, value)
			End Set
		End Property
		''' <summary>
		''' Nothing when the plan has no Sale. Otherwise it is the sale's key, which is 0 while that
		''' sale is uncommitted.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property SaleId As Integer?
			Get
				Return Sale?.ID
			End Get
		End Property
		Private fSignedBy As String
		Public Property SignedBy As String
			Get
				Return fSignedBy
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(SignedBy), fSignedBy, value)
			End Set
		End Property
		Private fSignedOn As DateTime
		Public Property SignedOn As DateTime
			Get
				Return fSignedOn
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(SignedOn), fSignedOn, value)
			End Set
		End Property
		Private fTotalRepGrossProfit As Decimal
		Public Property TotalRepGrossProfit As Decimal
			Get
				Return fTotalRepGrossProfit
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(TotalRepGrossProfit), fTotalRepGrossProfit, value)
			End Set
		End Property
		Private fTotalRevenue As Decimal
		Public Property TotalRevenue As Decimal
			Get
				Return fTotalRevenue
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(TotalRevenue), fTotalRevenue, value)
			End Set
		End Property
		''' <summary>Payment totals of the call plan, including the date the payments cover.</summary>
		Public Overrides Sub UpdatePaymentDetails()
			MyBase.UpdatePaymentDetails()
			' The base update runs first. The guard is needed because a zero InstallmentAmount
			' would divide by zero and an unset StartDate gives no date to count from. When the
			' guard fails, PaidUpTo keeps its previous value.
			If InstallmentAmount > 0 AndAlso InstallmentFrequency > 0 AndAlso StartDate > DateTime.MinValue Then
				' Payments above the upfront amount are counted in whole installments, rounded
				' down. Example: TotalPayments 550, UpfrontAmount 150 and InstallmentAmount 100
				' give 4 paid installments. If payments are below the upfront amount, Max gives 0
				' and PaidUpTo equals StartDate.
				Dim paidInstallments = CInt(Math.Floor(Math.Max(0D, TotalPayments - UpfrontAmount) / InstallmentAmount))
				' Each installment moves the date forward InstallmentFrequency months, so 4
				' installments at 3 months give StartDate plus 12 months. AddMonths clamps to the
				' last day of the month, so 31 January plus one month lands at the end of
				' February.
				PaidUpTo = StartDate.AddMonths(paidInstallments * InstallmentFrequency)
			End If
			' Recomputed on every call, whatever the guard above decided. A multiplier of 0 counts
			' as 1: 200 with 0 gives 200, and 200 with 1.5 gives 300.
			TotalRepGrossProfit = RepGrossProfit * If(RepGrossProfitMultiplier = 0D, 1D, RepGrossProfitMultiplier)
		End Sub
		''' <summary>
		''' Extends Agreement's criteria helpers, so CallPlan.Fields names both the inherited
		''' members and the ones added here, including the members that are not stored.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits Agreement.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property ClientTradingName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ClientTradingName)))
				End Get
			End Property
			Public ReadOnly Property IsCancelled As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsCancelled)))
				End Get
			End Property
			Public ReadOnly Property PaidUpTo As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PaidUpTo)))
				End Get
			End Property
			Public ReadOnly Property ProductDescription As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ProductDescription)))
				End Get
			End Property
			Public ReadOnly Property RepGrossProfit As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(RepGrossProfit)))
				End Get
			End Property
			Public ReadOnly Property RepGrossProfitMultiplier As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(RepGrossProfitMultiplier)))
				End Get
			End Property
			Public ReadOnly Property SaleId As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SaleId)))
				End Get
			End Property
			Public ReadOnly Property SignedBy As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SignedBy)))
				End Get
			End Property
			Public ReadOnly Property SignedOn As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SignedOn)))
				End Get
			End Property
			Public ReadOnly Property TotalRepGrossProfit As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalRepGrossProfit)))
				End Get
			End Property
			Public ReadOnly Property TotalRevenue As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalRevenue)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Shadows the inherited Fields. It is created on first read and reused.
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
