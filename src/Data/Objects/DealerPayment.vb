Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Persisted to table tblDealerPayment. Only AmountExGST is stored as money, and the GST and
	''' GST-inclusive figures are derived from it each time they are read. Links to run, RCTI and
	''' sale go through associations, while Dealer and VendorServiceCommission are plain references.
	''' </summary>
	<Persistent("tblDealerPayment")>
	Public Class DealerPayment
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' Nothing in this class derives this amount from BaseAmount, CommissionPercent,
		''' DealPercent, Multiplier or Quantity. Each is stored exactly as set, so whoever writes
		''' them keeps them consistent.
		''' </summary>
		Private fAmountExGST As Decimal
		Public Property AmountExGST As Decimal
			Get
				Return fAmountExGST
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(AmountExGST), fAmountExGST, value)
			End Set
		End Property
		''' <summary>
		''' Computes 10 percent of the ex-GST amount and rounds it to two places with Math.Round's
		''' default banker's rounding. For example, 123.45 gives 12.345, which becomes 12.34, while
		''' 0.35 gives 0.035, which becomes 0.04. This property has no column in the table.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property AmountGST As Decimal
			Get
				Return Math.Round(AmountExGST * 0.1D, 2)
			End Get
		End Property
		''' <summary>
		''' Adds the rounded GST, so 123.45 gives 135.79. The inclusive figure always equals the sum
		''' of the two parts as shown.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property AmountIncGST As Decimal
			Get
				Return AmountExGST + AmountGST
			End Get
		End Property
		'''<summary>AmountExGST under the commission's name, which the payment run's Linked Commissions grid reads.</summary>
		<NonPersistent>
		Public ReadOnly Property AmountSubmitted As Decimal
			Get
				Return AmountExGST
			End Get
		End Property
		''' <summary>
		''' BaseAmount is stored as given. Nothing in this class computes it or reads it, apart from
		''' BaseSaleCommission.
		''' </summary>
		Private fBaseAmount As Decimal
		Public Property BaseAmount As Decimal
			Get
				Return fBaseAmount
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(BaseAmount), fBaseAmount, value)
			End Set
		End Property
		'''<summary>BaseAmount under the commission's name, for the Linked Commissions grid.</summary>
		<NonPersistent>
		Public ReadOnly Property BaseSaleCommission As Decimal
			Get
				Return BaseAmount
			End Get
		End Property
		''' <summary>
		''' CommissionPercent is stored as given. Nothing in this class applies it to any amount.
		''' </summary>
		Private fCommissionPercent As Decimal
		Public Property CommissionPercent As Decimal
			Get
				Return fCommissionPercent
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(CommissionPercent), fCommissionPercent, value)
			End Set
		End Property
		'''<summary>PaymentType under the commission's name, for the Linked Commissions grid.</summary>
		<NonPersistent>
		Public ReadOnly Property CommissionType As PaymentTypeEnum
			Get
				Return PaymentType
			End Get
		End Property
		''' <summary>
		''' DealPercent is stored as given. Nothing in this class applies it to any amount.
		''' </summary>
		Private fDealPercent As Decimal
		Public Property DealPercent As Decimal
			Get
				Return fDealPercent
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(DealPercent), fDealPercent, value)
			End Set
		End Property
		Private fDealer As Dealer
		'''<summary>The dealer paid: the ticked commission's dealer, whose RCTI takes the payment when the run is processed.</summary>
		Public Property Dealer As Dealer
			Get
				Return fDealer
			End Get
			Set(value As Dealer)
				' This is a plain reference with no Association attribute, so no collection on
				' Dealer is filled from this side.
				SetPropertyValue(NameOf(Dealer), fDealer, value)
			End Set
		End Property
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
		''' Held is stored apart from Status, which has its own Held value. Nothing in this class
		''' keeps the two in step.
		''' </summary>
		Private fHeld As Boolean
		Public Property Held As Boolean
			Get
				Return fHeld
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(Held), fHeld, value)
			End Set
		End Property
		''' <summary>
		''' This is not nullable, so a payment never held carries DateTime.MinValue.
		''' </summary>
		Private fHeldOn As DateTime
		Public Property HeldOn As DateTime
			Get
				Return fHeldOn
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(HeldOn), fHeldOn, value)
			End Set
		End Property
		''' <summary>
		''' HeldReason and HeldReasonInternal are two separate text columns. Nothing in this class
		''' sets or clears them when Held changes.
		''' </summary>
		Private fHeldReason As String
		Public Property HeldReason As String
			Get
				Return fHeldReason
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(HeldReason), fHeldReason, value)
			End Set
		End Property
		Private fHeldReasonInternal As String
		Public Property HeldReasonInternal As String
			Get
				Return fHeldReasonInternal
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(HeldReasonInternal), fHeldReasonInternal, value)
			End Set
		End Property
		''' <summary>
		''' Multiplier is stored as given. Nothing in this class applies it to any amount.
		''' </summary>
		Private fMultiplier As Decimal
		Public Property Multiplier As Decimal
			Get
				Return fMultiplier
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(Multiplier), fMultiplier, value)
			End Set
		End Property
		''' <summary>
		''' This is the reference end of association "DealerPaymentRun-Payments". Setting it puts
		''' the payment into that run's matching collection, and setting it to Nothing takes it out.
		''' </summary>
		Private fPaymentRun As DealerPaymentRun
		<Association("DealerPaymentRun-Payments")>
		Public Property PaymentRun As DealerPaymentRun
			Get
				Return fPaymentRun
			End Get
			Set(value As DealerPaymentRun)
				SetPropertyValue(NameOf(PaymentRun), fPaymentRun, value)
			End Set
		End Property
		Private fPaymentType As PaymentTypeEnum
		Public Property PaymentType As PaymentTypeEnum
			Get
				Return fPaymentType
			End Get
			Set(value As PaymentTypeEnum)
				SetPropertyValue(NameOf(PaymentType), fPaymentType, value)
			End Set
		End Property
		Private fProductDescription As String
		Public Property ProductDescription As String
			Get
				Return fProductDescription
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ProductDescription), fProductDescription, value)
			End Set
		End Property
		''' <summary>
		''' This is an integer count, stored as set and not used by any amount here.
		''' </summary>
		Private fQuantity As Integer
		Public Property Quantity As Integer
			Get
				Return fQuantity
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(Quantity), fQuantity, value)
			End Set
		End Property
		''' <summary>
		''' This is the reference end of association "DealerRCTI-Payments". Setting it adds the
		''' payment to that RCTI's matching collection.
		''' </summary>
		Private fRCTI As DealerRCTI
		<Association("DealerRCTI-Payments")>
		Public Property RCTI As DealerRCTI
			Get
				Return fRCTI
			End Get
			Set(value As DealerRCTI)
				SetPropertyValue(NameOf(RCTI), fRCTI, value)
			End Set
		End Property
		''' <summary>
		''' This is the reference end of association "Sale-DealerPayments". Setting it adds the
		''' payment to that sale's matching collection.
		''' </summary>
		Private fSale As Sale
		<Association("Sale-DealerPayments")>
		Public Property Sale As Sale
			Get
				Return fSale
			End Get
			Set(value As Sale)
				SetPropertyValue(NameOf(Sale), fSale, value)
			End Set
		End Property
		Private fStatus As DealerPayment.PaymentStatusEnum
		Public Property Status As DealerPayment.PaymentStatusEnum
			Get
				Return fStatus
			End Get
			Set(value As DealerPayment.PaymentStatusEnum)
				SetPropertyValue(NameOf(Status), fStatus, value)
			End Set
		End Property
		''' <summary>
		''' This is a plain reference with no Association attribute, so nothing on
		''' VendorServiceCommission lists payments from this side.
		''' </summary>
		Private fVendorServiceCommission As VendorServiceCommission
		'''<summary>The paid commission's vendor service commission, whose service's site the Linked Commissions grid shows.</summary>
		Public Property VendorServiceCommission As VendorServiceCommission
			Get
				Return fVendorServiceCommission
			End Get
			Set(value As VendorServiceCommission)
				SetPropertyValue(NameOf(VendorServiceCommission), fVendorServiceCommission, value)
			End Set
		End Property
		''' <summary>
		''' Each status has an explicit number. Those numbers are what existing rows refer to, so a
		''' new status needs a new number rather than a reused or shifted one.
		''' </summary>
		Public Enum PaymentStatusEnum
			Pending = 0
			Held = 1
			Approved = 2
			Invoiced = 3
			Paid = 4
		End Enum
		''' <summary>
		''' Operands for criteria on this class. AmountGST and AmountIncGST are included even though
		''' they have no column in tblDealerPayment.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property AmountExGST As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(AmountExGST)))
				End Get
			End Property
			Public ReadOnly Property AmountGST As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(AmountGST)))
				End Get
			End Property
			Public ReadOnly Property AmountIncGST As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(AmountIncGST)))
				End Get
			End Property
			Public ReadOnly Property BaseAmount As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(BaseAmount)))
				End Get
			End Property
			Public ReadOnly Property CommissionPercent As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(CommissionPercent)))
				End Get
			End Property
			Public ReadOnly Property DealPercent As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(DealPercent)))
				End Get
			End Property
			Public ReadOnly Property Description As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Description)))
				End Get
			End Property
			Public ReadOnly Property Held As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Held)))
				End Get
			End Property
			Public ReadOnly Property HeldOn As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(HeldOn)))
				End Get
			End Property
			Public ReadOnly Property HeldReason As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(HeldReason)))
				End Get
			End Property
			Public ReadOnly Property HeldReasonInternal As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(HeldReasonInternal)))
				End Get
			End Property
			Public ReadOnly Property Multiplier As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Multiplier)))
				End Get
			End Property
			''' <summary>
			''' Returns a nested FieldsClass, so criteria can filter payments by properties of their
			''' run.
			''' </summary>
			Public ReadOnly Property PaymentRun As DealerPaymentRun.FieldsClass
				Get
					Return New DealerPaymentRun.FieldsClass(GetNestedName(NameOf(PaymentRun)))
				End Get
			End Property
			Public ReadOnly Property PaymentType As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PaymentType)))
				End Get
			End Property
			Public ReadOnly Property ProductDescription As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ProductDescription)))
				End Get
			End Property
			Public ReadOnly Property Quantity As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Quantity)))
				End Get
			End Property
			''' <summary>
			''' Returns a nested FieldsClass, so criteria can reach the RCTI's properties.
			''' </summary>
			Public ReadOnly Property RCTI As DealerRCTI.FieldsClass
				Get
					Return New DealerRCTI.FieldsClass(GetNestedName(NameOf(RCTI)))
				End Get
			End Property
			''' <summary>
			''' Returns a nested FieldsClass, so criteria can reach the sale's properties.
			''' </summary>
			Public ReadOnly Property Sale As Sale.FieldsClass
				Get
					Return New Sale.FieldsClass(GetNestedName(NameOf(Sale)))
				End Get
			End Property
			Public ReadOnly Property Status As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Status)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Created on first use and then shared by every caller of Fields.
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
