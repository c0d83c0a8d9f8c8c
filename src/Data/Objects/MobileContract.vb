Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Maps to table tblMobileContract. One row holds the phone, plan, accessory and payment
	''' figures for a contract. The NonPersistent properties below derive profits, balances and
	''' prices with 10 percent added, recomputing them on every read from the stored fields.
	''' </summary>
	<Persistent("tblMobileContract")>
	Public Class MobileContract
		Inherits BaseObject
		''' <summary>
		''' The object belongs to the session it is created in, and all of its references must come
		''' from that same session.
		''' </summary>
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fAccessoryGrossProfit As Decimal
		Public Property AccessoryGrossProfit As Decimal
			Get
				Return fAccessoryGrossProfit
			End Get
			Set(value As Decimal)
				' Stored as entered, with SetPropertyValue raising change notification. Nothing
				' here derives it from AccessorySellPriceEx, unlike PhoneGrossProfit, which is
				' computed.
				SetPropertyValue(NameOf(AccessoryGrossProfit), fAccessoryGrossProfit, value)
			End Set
		End Property
		Private fAccessorySellPriceEx As Decimal
		Public Property AccessorySellPriceEx As Decimal
			Get
				Return fAccessorySellPriceEx
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(AccessorySellPriceEx), fAccessorySellPriceEx, value)
			End Set
		End Property
		Private fBonusPayments As Decimal
		Public Property BonusPayments As Decimal
			Get
				Return fBonusPayments
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(BonusPayments), fBonusPayments, value)
			End Set
		End Property
		Private fCategory As MobileContractCategory
		''' <summary>
		''' Category is a plain reference with no association back to the contract.
		''' </summary>
		Public Property Category As MobileContractCategory
			Get
				Return fCategory
			End Get
			Set(value As MobileContractCategory)
				SetPropertyValue(NameOf(Category), fCategory, value)
			End Set
		End Property
		Private fClientReference As String
		Public Property ClientReference As String
			Get
				Return fClientReference
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ClientReference), fClientReference, value)
			End Set
		End Property
		Private fComments As String
		Public Property Comments As String
			Get
				Return fComments
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Comments), fComments, value)
			End Set
		End Property
		Private fContractDate As DateTime
		''' <summary>
		''' DateTime is not nullable here, so a contract whose date was never set holds
		''' DateTime.MinValue.
		''' </summary>
		Public Property ContractDate As DateTime
			Get
				Return fContractDate
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(ContractDate), fContractDate, value)
			End Set
		End Property
		Private fIsSimCardSupplied As Boolean
		Public Property IsSimCardSupplied As Boolean
			Get
				Return fIsSimCardSupplied
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsSimCardSupplied), fIsSimCardSupplied, value)
			End Set
		End Property
		''' <summary>
		''' This is the collection end of "MobileContract-Materials" and lists the materials whose
		''' MobileContract is this contract. A material that points here only through
		''' MobileContractPhone does not appear.
		''' </summary>
		<Association("MobileContract-Materials")>
		Public ReadOnly Property Materials As XPCollection(Of Material)
			Get
				Return GetCollection(Of Material)(NameOf(Materials))
			End Get
		End Property
		Private fMobileNumber As String
		Public Property MobileNumber As String
			Get
				Return fMobileNumber
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(MobileNumber), fMobileNumber, value)
			End Set
		End Property
		Private fMRORate As MobileMRORate
		''' <summary>
		''' MRORate and MROTerm are plain references; no calculation in this class reads them.
		''' </summary>
		Public Property MRORate As MobileMRORate
			Get
				Return fMRORate
			End Get
			Set(value As MobileMRORate)
				SetPropertyValue(NameOf(MRORate), fMRORate, value)
			End Set
		End Property
		Private fMROTerm As MobileMROTerm
		Public Property MROTerm As MobileMROTerm
			Get
				Return fMROTerm
			End Get
			Set(value As MobileMROTerm)
				SetPropertyValue(NameOf(MROTerm), fMROTerm, value)
			End Set
		End Property
		Private fOrderReference As String
		Public Property OrderReference As String
			Get
				Return fOrderReference
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(OrderReference), fOrderReference, value)
			End Set
		End Property
		''' <summary>
		''' This is the collection end of "MobileContract-Payments". TotalPayments sums it, but none
		''' of the stored payment totals below are fed from it.
		''' </summary>
		<Association("MobileContract-Payments")>
		Public ReadOnly Property Payments As XPCollection(Of MobileContractPayment)
			Get
				Return GetCollection(Of MobileContractPayment)(NameOf(Payments))
			End Get
		End Property
		Private fPhone As Part
		''' <summary>
		''' The phone is a Part. PhoneDescription reads through it, while cost and sell prices are
		''' stored on the contract itself.
		''' </summary>
		Public Property Phone As Part
			Get
				Return fPhone
			End Get
			Set(value As Part)
				SetPropertyValue(NameOf(Phone), fPhone, value)
			End Set
		End Property
		Private fPhoneCostPrice As Decimal
		Public Property PhoneCostPrice As Decimal
			Get
				Return fPhoneCostPrice
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(PhoneCostPrice), fPhoneCostPrice, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property PhoneDescription As String
			Get
				' Returns Nothing when no Phone is set, because ?. stops at a missing reference.
				Return Phone?.Description
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property PhoneGrossProfit As Decimal
			Get
				' Computed from the two stored prices: a sell price of 499.95 and a cost of 420.00
				' give 79.95. The result goes negative when the cost exceeds the sell price.
				Return PhoneSellPriceEx - PhoneCostPrice
			End Get
		End Property
		Private fPhoneSellPriceEx As Decimal
		Public Property PhoneSellPriceEx As Decimal
			Get
				Return fPhoneSellPriceEx
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(PhoneSellPriceEx), fPhoneSellPriceEx, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property PhoneSellPriceInc As Decimal
			Get
				' Adds 10 percent and rounds to cents. Math.Round on a Decimal rounds a midpoint
				' to the even digit, so 499.95 becomes 549.945 and then 549.94, not 549.95.
				Return Math.Round(PhoneSellPriceEx * 1.1D, 2)
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property PhoneSerialNumber As String
			Get
				' The serial number comes from the linked StockItem, not from Phone. It is Nothing
				' when no StockItem is set.
				Return StockItem?.SerialNumber
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property PhoneStockLocationTitle As String
			Get
				' Null propagation runs through two steps, so the result is Nothing if either
				' StockItem or its StockLocation is missing.
				Return StockItem?.StockLocation?.Title
			End Get
		End Property
		Private fPlan As MobilePlan
		''' <summary>
		''' Plan and the other plan references below are plain references that no calculation here
		''' reads.
		''' </summary>
		Public Property Plan As MobilePlan
			Get
				Return fPlan
			End Get
			Set(value As MobilePlan)
				SetPropertyValue(NameOf(Plan), fPlan, value)
			End Set
		End Property
		Private fPlanBonusOption As MobilePlanBonusOption
		Public Property PlanBonusOption As MobilePlanBonusOption
			Get
				Return fPlanBonusOption
			End Get
			Set(value As MobilePlanBonusOption)
				SetPropertyValue(NameOf(PlanBonusOption), fPlanBonusOption, value)
			End Set
		End Property
		Private fPlanCallSpend As MobilePlanCallSpend
		Public Property PlanCallSpend As MobilePlanCallSpend
			Get
				Return fPlanCallSpend
			End Get
			Set(value As MobilePlanCallSpend)
				SetPropertyValue(NameOf(PlanCallSpend), fPlanCallSpend, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property PlanGPBalance As Decimal
			Get
				' Gives what is still owed of the plan gross profit: 300 with 120 paid leaves 180.
				' The result goes negative when the payments exceed the profit.
				Return PlanGrossProfit - PlanGPPayments
			End Get
		End Property
		Private fPlanGPPayments As Decimal
		''' <summary>
		''' A stored running total that is set directly; it is not summed from Payments.
		''' </summary>
		Public Property PlanGPPayments As Decimal
			Get
				Return fPlanGPPayments
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(PlanGPPayments), fPlanGPPayments, value)
			End Set
		End Property
		Private fPlanGrossProfit As Decimal
		Public Property PlanGrossProfit As Decimal
			Get
				Return fPlanGrossProfit
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(PlanGrossProfit), fPlanGrossProfit, value)
			End Set
		End Property
		Private fPlanTerm As MobilePlanTerm
		Public Property PlanTerm As MobilePlanTerm
			Get
				Return fPlanTerm
			End Get
			Set(value As MobilePlanTerm)
				SetPropertyValue(NameOf(PlanTerm), fPlanTerm, value)
			End Set
		End Property
		Private fReimbursementAmount As Decimal
		Public Property ReimbursementAmount As Decimal
			Get
				Return fReimbursementAmount
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(ReimbursementAmount), fReimbursementAmount, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property ReimbursementBalance As Decimal
			Get
				' Works like PlanGPBalance: an amount of 50 with 20 paid leaves 30.
				Return ReimbursementAmount - ReimbursementPayments
			End Get
		End Property
		Private fReimbursementPayments As Decimal
		Public Property ReimbursementPayments As Decimal
			Get
				Return fReimbursementPayments
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(ReimbursementPayments), fReimbursementPayments, value)
			End Set
		End Property
		Private fSale As Sale
		<Association("Sale-MobileContracts")>
		Public Property Sale As Sale
			Get
				Return fSale
			End Get
			Set(value As Sale)
				SetPropertyValue(NameOf(Sale), fSale, value)
			End Set
		End Property
		Private fSimCard As String
		Public Property SimCard As String
			Get
				Return fSimCard
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(SimCard), fSimCard, value)
			End Set
		End Property
		Private fStockItem As StockItem
		Public Property StockItem As StockItem
			Get
				Return fStockItem
			End Get
			Set(value As StockItem)
				SetPropertyValue(NameOf(StockItem), fStockItem, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property TotalExpectedPayments As Decimal
			Get
				' Counts only the plan profit and the reimbursement as expected. BonusPayments and
				' UsagePayments are not part of this total or of the paid side.
				Return PlanGrossProfit + ReimbursementAmount
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property TotalExpectedPaymentsBalance As Integer
			Get
				' CInt rounds the Decimal difference to a whole number, with midpoints going to
				' the even value, and throws OverflowException outside the Integer range. Expected
				' 350.00 less paid 120.50 is 229.50, which gives 230, while 228.50 gives 228.
				Return CInt(TotalExpectedPayments - TotalExpectedPaymentsPaid)
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property TotalExpectedPaymentsPaid As Decimal
			Get
				' Built from the same two stored payment totals that match the two parts of
				' TotalExpectedPayments.
				Return PlanGPPayments + ReimbursementPayments
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property TotalGrossProfit As Decimal
			Get
				' Mixes the computed PhoneGrossProfit with the two stored profits, so it reflects
				' price edits at once but accessory and plan figures only when they are set.
				Return PhoneGrossProfit + AccessoryGrossProfit + PlanGrossProfit
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property TotalPayments As Decimal
			Get
				' Enumerating Payments loads the collection from the session if needed. With no
				' payments the sum is 0.
				Return Payments.Sum(Function(p) p.Amount)
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property TotalSellPriceEx As Decimal
			Get
				' Both parts are stored ex prices, so the result has no rounding.
				Return PhoneSellPriceEx + AccessorySellPriceEx
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property TotalSellPriceInc As Decimal
			Get
				' Rounds the sum once, so it can differ from adding separately rounded parts. A
				' phone at 0.05 and accessories at 0.05 give 0.11 here, but 0.06 plus 0.06 when
				' each is rounded alone.
				Return Math.Round(TotalSellPriceEx * 1.1D, 2)
			End Get
		End Property
		Private fUsagePayments As Decimal
		''' <summary>
		''' Stored as entered, and left out of every total in this class.
		''' </summary>
		Public Property UsagePayments As Decimal
			Get
				Return fUsagePayments
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(UsagePayments), fUsagePayments, value)
			End Set
		End Property
		''' <summary>
		''' Operands cover stored fields and the computed NonPersistent properties alike. References
		''' return nested FieldsClass instances, but the Materials collection is a single
		''' OperandProperty.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property AccessoryGrossProfit As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(AccessoryGrossProfit)))
				End Get
			End Property
			Public ReadOnly Property AccessorySellPriceEx As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(AccessorySellPriceEx)))
				End Get
			End Property
			Public ReadOnly Property BonusPayments As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(BonusPayments)))
				End Get
			End Property
			Public ReadOnly Property Category As MobileContractCategory.FieldsClass
				Get
					Return New MobileContractCategory.FieldsClass(GetNestedName(NameOf(Category)))
				End Get
			End Property
			Public ReadOnly Property ClientReference As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ClientReference)))
				End Get
			End Property
			Public ReadOnly Property Comments As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Comments)))
				End Get
			End Property
			Public ReadOnly Property ContractDate As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ContractDate)))
				End Get
			End Property
			Public ReadOnly Property IsSimCardSupplied As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsSimCardSupplied)))
				End Get
			End Property
			Public ReadOnly Property Materials As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Materials)))
				End Get
			End Property
			Public ReadOnly Property MobileNumber As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(MobileNumber)))
				End Get
			End Property
			Public ReadOnly Property MRORate As MobileMRORate.FieldsClass
				Get
					Return New MobileMRORate.FieldsClass(GetNestedName(NameOf(MRORate)))
				End Get
			End Property
			Public ReadOnly Property MROTerm As MobileMROTerm.FieldsClass
				Get
					Return New MobileMROTerm.FieldsClass(GetNestedName(NameOf(MROTerm)))
				End Get
			End Property
			Public ReadOnly Property OrderReference As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(OrderReference)))
				End Get
			End Property
			''' <summary>
			''' Phone is a Part, so the path continues into Part's operands under the name Phone.
			''' </summary>
			Public ReadOnly Property Phone As Part.FieldsClass
				Get
					Return New Part.FieldsClass(GetNestedName(NameOf(Phone)))
				End Get
			End Property
			Public ReadOnly Property PhoneCostPrice As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PhoneCostPrice)))
				End Get
			End Property
			Public ReadOnly Property PhoneDescription As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PhoneDescription)))
				End Get
			End Property
			Public ReadOnly Property PhoneGrossProfit As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PhoneGrossProfit)))
				End Get
			End Property
			Public ReadOnly Property PhoneSellPriceEx As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PhoneSellPriceEx)))
				End Get
			End Property
			Public ReadOnly Property PhoneSellPriceInc As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PhoneSellPriceInc)))
				End Get
			End Property
			Public ReadOnly Property PhoneSerialNumber As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PhoneSerialNumber)))
				End Get
			End Property
			Public ReadOnly Property PhoneStockLocationTitle As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PhoneStockLocationTitle)))
				End Get
			End Property
			Public ReadOnly Property Plan As MobilePlan.FieldsClass
				Get
					Return New MobilePlan.FieldsClass(GetNestedName(NameOf(Plan)))
				End Get
			End Property
			Public ReadOnly Property PlanBonusOption As MobilePlanBonusOption.FieldsClass
				Get
					Return New MobilePlanBonusOption.FieldsClass(GetNestedName(NameOf(PlanBonusOption)))
				End Get
			End Property
			Public ReadOnly Property PlanCallSpend As MobilePlanCallSpend.FieldsClass
				Get
					Return New MobilePlanCallSpend.FieldsClass(GetNestedName(NameOf(PlanCallSpend)))
				End Get
			End Property
			Public ReadOnly Property PlanGPBalance As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PlanGPBalance)))
				End Get
			End Property
			Public ReadOnly Property PlanGPPayments As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PlanGPPayments)))
				End Get
			End Property
			Public ReadOnly Property PlanGrossProfit As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PlanGrossProfit)))
				End Get
			End Property
			Public ReadOnly Property PlanTerm As MobilePlanTerm.FieldsClass
				Get
					Return New MobilePlanTerm.FieldsClass(GetNestedName(NameOf(PlanTerm)))
				End Get
			End Property
			Public ReadOnly Property ReimbursementAmount As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ReimbursementAmount)))
				End Get
			End Property
			Public ReadOnly Property ReimbursementBalance As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ReimbursementBalance)))
				End Get
			End Property
			Public ReadOnly Property ReimbursementPayments As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ReimbursementPayments)))
				End Get
			End Property
			Public ReadOnly Property Sale As Sale.FieldsClass
				Get
					Return New Sale.FieldsClass(GetNestedName(NameOf(Sale)))
				End Get
			End Property
			Public ReadOnly Property SimCard As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SimCard)))
				End Get
			End Property
			''' <summary>
			''' StockItem operands, rooted at "StockItem", are the stored path behind
			''' PhoneSerialNumber and PhoneStockLocationTitle.
			''' </summary>
			Public ReadOnly Property StockItem As StockItem.FieldsClass
				Get
					Return New StockItem.FieldsClass(GetNestedName(NameOf(StockItem)))
				End Get
			End Property
			Public ReadOnly Property TotalExpectedPayments As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalExpectedPayments)))
				End Get
			End Property
			Public ReadOnly Property TotalExpectedPaymentsBalance As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalExpectedPaymentsBalance)))
				End Get
			End Property
			Public ReadOnly Property TotalExpectedPaymentsPaid As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalExpectedPaymentsPaid)))
				End Get
			End Property
			Public ReadOnly Property TotalGrossProfit As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalGrossProfit)))
				End Get
			End Property
			Public ReadOnly Property TotalPayments As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalPayments)))
				End Get
			End Property
			Public ReadOnly Property TotalSellPriceEx As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalSellPriceEx)))
				End Get
			End Property
			Public ReadOnly Property TotalSellPriceInc As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalSellPriceInc)))
				End Get
			End Property
			Public ReadOnly Property UsagePayments As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(UsagePayments)))
				End Get
			End Property
		End Class
		Private Shared _fields As FieldsClass
		''' <summary>
		''' Built on first read and cached in the shared _fields.
		''' </summary>
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
