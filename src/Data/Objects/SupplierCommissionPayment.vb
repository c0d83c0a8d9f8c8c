Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Stored in tblSupplierCommissionPayment. Each row is one commission line linked to an
	''' invoice, a sale, a product and a VendorServiceCommission. Its search methods use the row's
	''' order number, order line and service identifier to look up sales and vendor service
	''' commissions in the same Session.
	''' </summary>
	<Persistent("tblSupplierCommissionPayment")>
	Public Class SupplierCommissionPayment
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' AmountExGST is stored separately from CommissionPayable. Only CommissionPayable feeds
		''' the GST figures here and the totals on the invoice.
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
		''' Read through the linked Sale on each access and never stored. It is Nothing when there
		''' is no Sale or the Sale has no Dealer.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property AssignedDealer As Dealer
			Get
				Return Sale?.Dealer
			End Get
		End Property
		''' <summary>
		''' BaseAmount and BaseREM are stored as given. Nothing in this class computes
		''' CommissionPayable from them.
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
		Private fBaseREM As Decimal
		Public Property BaseREM As Decimal
			Get
				Return fBaseREM
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(BaseREM), fBaseREM, value)
			End Set
		End Property
		Private fBillingAccount As String
		Public Property BillingAccount As String
			Get
				Return fBillingAccount
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(BillingAccount), fBillingAccount, value)
			End Set
		End Property
		''' <summary>
		''' GST is a fixed 10% of CommissionPayable, rounded to two places with Math.Round's default
		''' to-even rule. A value of 12.25 gives 1.225, which rounds down to 1.22, while 12.35 gives
		''' 1.235, which rounds up to 1.24. A negative CommissionPayable yields negative GST.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property CommissionGST As Decimal
			Get
				Return Math.Round(CommissionPayable * 0.1D, 2)
			End Get
		End Property
		''' <summary>
		''' The ex-GST commission. SupplierCommissionInvoice.TotalPaymentsAmountExGST sums this
		''' value across the invoice's payments.
		''' </summary>
		Private fCommissionPayable As Decimal
		Public Property CommissionPayable As Decimal
			Get
				Return fCommissionPayable
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(CommissionPayable), fCommissionPayable, value)
			End Set
		End Property
		''' <summary>
		''' CommissionPayable plus the rounded GST, computed on read, so 12.25 becomes 12.25 + 1.22
		''' = 13.47. The invoice's inc-GST payment total sums these per-payment values.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property CommissionPayableIncGST As Decimal
			Get
				Return CommissionPayable + CommissionGST
			End Get
		End Property
		''' <summary>
		''' Typed with PaymentTypeEnum, not the nested PaymentStatusEnum used by Status.
		''' </summary>
		Private fCommissionType As PaymentTypeEnum
		Public Property CommissionType As PaymentTypeEnum
			Get
				Return fCommissionType
			End Get
			Set(value As PaymentTypeEnum)
				SetPropertyValue(NameOf(CommissionType), fCommissionType, value)
			End Set
		End Property
		Private fCustomerName As String
		Public Property CustomerName As String
			Get
				Return fCustomerName
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(CustomerName), fCustomerName, value)
			End Set
		End Property
		Private fDealerComment As String
		Public Property DealerComment As String
			Get
				Return fDealerComment
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(DealerComment), fDealerComment, value)
			End Set
		End Property
		''' <summary>
		''' Setting Invoice adds the payment to that invoice's Payments and removes it from the
		''' previous invoice. This changes the computed totals and the difference on both invoices.
		''' </summary>
		Private fInvoice As SupplierCommissionInvoice
		<Association("SupplierCommissionInvoice-Payments")>
		Public Property Invoice As SupplierCommissionInvoice
			Get
				Return fInvoice
			End Get
			Set(value As SupplierCommissionInvoice)
				SetPropertyValue(NameOf(Invoice), fInvoice, value)
			End Set
		End Property
		''' <summary>
		''' Stored independently. No property in this class multiplies by it.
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
		''' When this is Nothing or empty, SearchOrderForService matches on OrderNumber alone.
		''' </summary>
		Private fOrderLineNumber As String
		Public Property OrderLineNumber As String
			Get
				Return fOrderLineNumber
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(OrderLineNumber), fOrderLineNumber, value)
			End Set
		End Property
		''' <summary>
		''' OrderNumber is the value compared by SearchOrderForService and SearchOrderForSale.
		''' </summary>
		Private fOrderNumber As String
		Public Property OrderNumber As String
			Get
				Return fOrderNumber
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(OrderNumber), fOrderNumber, value)
			End Set
		End Property
		Private fPartNumber As String
		Public Property PartNumber As String
			Get
				Return fPartNumber
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(PartNumber), fPartNumber, value)
			End Set
		End Property
		Private fPaymentPercentage As Decimal
		Public Property PaymentPercentage As Decimal
			Get
				Return fPaymentPercentage
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(PaymentPercentage), fPaymentPercentage, value)
			End Set
		End Property
		Private fPlanElement As String
		Public Property PlanElement As String
			Get
				Return fPlanElement
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(PlanElement), fPlanElement, value)
			End Set
		End Property
		Private fPremiseCode As String
		Public Property PremiseCode As String
			Get
				Return fPremiseCode
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(PremiseCode), fPremiseCode, value)
			End Set
		End Property
		Private fProduct As VendorServiceProduct
		Public Property Product As VendorServiceProduct
			Get
				Return fProduct
			End Get
			Set(value As VendorServiceProduct)
				SetPropertyValue(NameOf(Product), fProduct, value)
			End Set
		End Property
		Private fProductCategory As String
		Public Property ProductCategory As String
			Get
				Return fProductCategory
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ProductCategory), fProductCategory, value)
			End Set
		End Property
		''' <summary>
		''' ProductDesc and ProductDescription are two separate columns. Setting one leaves the
		''' other unchanged.
		''' </summary>
		Private fProductDesc As String
		Public Property ProductDesc As String
			Get
				Return fProductDesc
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ProductDesc), fProductDesc, value)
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
		Private fProductFamilyDescription As String
		Public Property ProductFamilyDescription As String
			Get
				Return fProductFamilyDescription
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ProductFamilyDescription), fProductFamilyDescription, value)
			End Set
		End Property
		Private fProposedSaleFileNumber As String
		Public Property ProposedSaleFileNumber As String
			Get
				Return fProposedSaleFileNumber
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ProposedSaleFileNumber), fProposedSaleFileNumber, value)
			End Set
		End Property
		''' <summary>
		''' Nullable, so an unset date is stored as Nothing rather than DateTime.MinValue.
		''' SubmissionDate behaves the same way.
		''' </summary>
		Private fProvisionDate As DateTime?
		Public Property ProvisionDate As DateTime?
			Get
				Return fProvisionDate
			End Get
			Set(value As DateTime?)
				SetPropertyValue(NameOf(ProvisionDate), fProvisionDate, value)
			End Set
		End Property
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
		''' Sale is linked through "Sale-SupplierCommissionPayments", so setting it also updates the
		''' payment collection on the Sale side. AssignedDealer, SaleId and SalePrimaryDealer all
		''' follow this reference.
		''' </summary>
		Private fSale As Sale
		<Association("Sale-SupplierCommissionPayments")>
		Public Property Sale As Sale
			Get
				Return fSale
			End Get
			Set(value As Sale)
				SetPropertyValue(NameOf(Sale), fSale, value)
			End Set
		End Property
		''' <summary>
		''' Returns the linked sale's ID, or 0 when no Sale is set, so callers never receive
		''' Nothing.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property SaleId As Integer
			Get
				Return If(Sale?.ID, 0)
			End Get
		End Property
		''' <summary>
		''' The TradingName of the same dealer that AssignedDealer returns. It is Nothing when the
		''' Sale, the Dealer or the name is missing.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property SalePrimaryDealer As String
			Get
				Return Sale?.Dealer?.TradingName
			End Get
		End Property
		Private fSalesType As String
		Public Property SalesType As String
			Get
				Return fSalesType
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(SalesType), fSalesType, value)
			End Set
		End Property
		Private fSerialNumber As String
		Public Property SerialNumber As String
			Get
				Return fSerialNumber
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(SerialNumber), fSerialNumber, value)
			End Set
		End Property
		''' <summary>
		''' Both identifier searches compare this value with VendorService.ServiceNumber.
		''' </summary>
		Private fServiceIdentifier As String
		Public Property ServiceIdentifier As String
			Get
				Return fServiceIdentifier
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ServiceIdentifier), fServiceIdentifier, value)
			End Set
		End Property
		Private fStatus As SupplierCommissionPayment.PaymentStatusEnum
		Public Property Status As SupplierCommissionPayment.PaymentStatusEnum
			Get
				Return fStatus
			End Get
			Set(value As SupplierCommissionPayment.PaymentStatusEnum)
				SetPropertyValue(NameOf(Status), fStatus, value)
			End Set
		End Property
		Private fSubmissionDate As DateTime?
		Public Property SubmissionDate As DateTime?
			Get
				Return fSubmissionDate
			End Get
			Set(value As DateTime?)
				SetPropertyValue(NameOf(SubmissionDate), fSubmissionDate, value)
			End Set
		End Property
		Private fUniqueID As Integer
		Public Property UniqueID As Integer
			Get
				Return fUniqueID
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(UniqueID), fUniqueID, value)
			End Set
		End Property
		''' <summary>
		''' A plain reference with no association. SearchOrderForService and
		''' SearchIdentifiersForService return collections of this type.
		''' </summary>
		Private fVendorServiceCommission As VendorServiceCommission
		Public Property VendorServiceCommission As VendorServiceCommission
			Get
				Return fVendorServiceCommission
			End Get
			Set(value As VendorServiceCommission)
				SetPropertyValue(NameOf(VendorServiceCommission), fVendorServiceCommission, value)
			End Set
		End Property
		Private fVendorComments As String
		Public Property VendorComments As String
			Get
				Return fVendorComments
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(VendorComments), fVendorComments, value)
			End Set
		End Property
		''' <summary>
		''' Statuses are stored as their integer values, and a new payment starts at Unassigned (0).
		''' The values are spaced in tens, with DealerQueried at 31 beside InternalQueried at 30, so
		''' new codes can fit between them. Renumbering an existing member would change the meaning
		''' of rows already saved.
		''' </summary>
		Public Enum PaymentStatusEnum
			Unassigned = 0
			Assigned = 10
			ReadyToRelease = 20
			InternalQueried = 30
			DealerQueried = 31
			Withheld = 40
			Released = 50
			DirectPayment = 90
		End Enum

		''' <summary>
		''' Shared by every search method. It builds an XPCollection in this payment's Session with
		''' the given criteria and wraps it in an already-completed Task, so awaiting it adds no
		''' asynchrony. XPO loads the collection when it is first enumerated. The objects found live
		''' in the same Session, so they can be assigned directly to this payment's references.
		''' </summary>
		Private Function Search(Of T)(criteria As CriteriaOperator) As Task(Of XPCollection(Of T))
			Return Task.FromResult(New XPCollection(Of T)(Session, criteria))
		End Function

		''' <summary>Vendor service commissions of services with the payment's order (and order line).</summary>
		Public Function SearchOrderForService() As Task(Of XPCollection(Of VendorServiceCommission))
			' CriteriaOperator.And skips a Nothing operand. With OrderNumber "A100" and an empty
			' OrderLineNumber, every commission whose VendorService has order number A100 matches.
			' With OrderLineNumber "2", both values must match. The string paths here are not
			' checked at compile time.
			Return Search(Of VendorServiceCommission)(CriteriaOperator.And(New BinaryOperator("VendorService.OrderNumber", OrderNumber),
				If(String.IsNullOrEmpty(OrderLineNumber), Nothing, New BinaryOperator("VendorService.OrderLineNumber", OrderLineNumber))))
		End Function

		''' <summary>Vendor service commissions of services with the payment's service identifier.</summary>
		Public Function SearchIdentifiersForService() As Task(Of XPCollection(Of VendorServiceCommission))
			Return Search(Of VendorServiceCommission)(New BinaryOperator("VendorService.ServiceNumber", ServiceIdentifier))
		End Function

		''' <summary>
		''' Sales whose OrderNumber equals this payment's OrderNumber. NameOf only supplies the text
		''' "OrderNumber" for the criteria.
		''' </summary>
		Public Function SearchOrderForSale() As Task(Of XPCollection(Of Sale))
			Return Search(Of Sale)(New BinaryOperator(NameOf(Sale.OrderNumber), OrderNumber))
		End Function

		''' <summary>
		''' The ContainsOperator keeps a sale if at least one entry in its VendorServices has a
		''' ServiceNumber equal to ServiceIdentifier. Each sale is returned once, however many of
		''' its services match.
		''' </summary>
		Public Function SearchIdentifiersForSale() As Task(Of XPCollection(Of Sale))
			Return Search(Of Sale)(New ContainsOperator(NameOf(Sale.VendorServices), New BinaryOperator(NameOf(VendorService.ServiceNumber), ServiceIdentifier)))
		End Function

		''' <summary>Sales of clients whose trading or legal name contains clientName.</summary>
		Public Function SearchClientForSale(clientName As String) As Task(Of XPCollection(Of Sale))
			' The Or joins two Contains tests built through Sale.Fields, so they resolve to the
			' paths Client.TradingName and Client.LegalName. A client that matches on both names
			' still yields each sale only once.
			Return Search(Of Sale)(Sale.Fields.Client.TradingName.Contains(clientName) Or Sale.Fields.Client.LegalName.Contains(clientName))
		End Function
		''' <summary>
		''' Operand builders, including members for the derived values AssignedDealer,
		''' CommissionGST, CommissionPayableIncGST, SaleId and SalePrimaryDealer, none of which are
		''' table columns. Reference members return the target's FieldsClass under the member's
		''' path.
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
			Public ReadOnly Property AssignedDealer As Dealer.FieldsClass
				Get
					Return New Dealer.FieldsClass(GetNestedName(NameOf(AssignedDealer)))
				End Get
			End Property
			Public ReadOnly Property BaseAmount As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(BaseAmount)))
				End Get
			End Property
			Public ReadOnly Property BaseREM As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(BaseREM)))
				End Get
			End Property
			Public ReadOnly Property CommissionGST As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(CommissionGST)))
				End Get
			End Property
			Public ReadOnly Property CommissionPayable As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(CommissionPayable)))
				End Get
			End Property
			Public ReadOnly Property CommissionPayableIncGST As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(CommissionPayableIncGST)))
				End Get
			End Property
			Public ReadOnly Property CommissionType As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(CommissionType)))
				End Get
			End Property
			Public ReadOnly Property CustomerName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(CustomerName)))
				End Get
			End Property
			Public ReadOnly Property DealerComment As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(DealerComment)))
				End Get
			End Property
			Public ReadOnly Property Invoice As SupplierCommissionInvoice.FieldsClass
				Get
					Return New SupplierCommissionInvoice.FieldsClass(GetNestedName(NameOf(Invoice)))
				End Get
			End Property
			Public ReadOnly Property Multiplier As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Multiplier)))
				End Get
			End Property
			Public ReadOnly Property OrderLineNumber As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(OrderLineNumber)))
				End Get
			End Property
			Public ReadOnly Property OrderNumber As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(OrderNumber)))
				End Get
			End Property
			Public ReadOnly Property PartNumber As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PartNumber)))
				End Get
			End Property
			Public ReadOnly Property PaymentPercentage As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PaymentPercentage)))
				End Get
			End Property
			Public ReadOnly Property PlanElement As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PlanElement)))
				End Get
			End Property
			Public ReadOnly Property PremiseCode As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PremiseCode)))
				End Get
			End Property
			Public ReadOnly Property Product As VendorServiceProduct.FieldsClass
				Get
					Return New VendorServiceProduct.FieldsClass(GetNestedName(NameOf(Product)))
				End Get
			End Property
			Public ReadOnly Property ProductCategory As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ProductCategory)))
				End Get
			End Property
			Public ReadOnly Property ProductDesc As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ProductDesc)))
				End Get
			End Property
			Public ReadOnly Property ProductDescription As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ProductDescription)))
				End Get
			End Property
			Public ReadOnly Property ProductFamilyDescription As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ProductFamilyDescription)))
				End Get
			End Property
			Public ReadOnly Property ProposedSaleFileNumber As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ProposedSaleFileNumber)))
				End Get
			End Property
			Public ReadOnly Property ProvisionDate As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ProvisionDate)))
				End Get
			End Property
			Public ReadOnly Property Quantity As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Quantity)))
				End Get
			End Property
			Public ReadOnly Property Sale As Sale.FieldsClass
				Get
					Return New Sale.FieldsClass(GetNestedName(NameOf(Sale)))
				End Get
			End Property
			Public ReadOnly Property SaleId As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SaleId)))
				End Get
			End Property
			Public ReadOnly Property SalePrimaryDealer As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SalePrimaryDealer)))
				End Get
			End Property
			Public ReadOnly Property SalesType As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SalesType)))
				End Get
			End Property
			Public ReadOnly Property SerialNumber As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SerialNumber)))
				End Get
			End Property
			Public ReadOnly Property ServiceIdentifier As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ServiceIdentifier)))
				End Get
			End Property
			Public ReadOnly Property Status As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Status)))
				End Get
			End Property
			Public ReadOnly Property SubmissionDate As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SubmissionDate)))
				End Get
			End Property
			Public ReadOnly Property UniqueID As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(UniqueID)))
				End Get
			End Property
			Public ReadOnly Property VendorServiceCommission As VendorServiceCommission.FieldsClass
				Get
					Return New VendorServiceCommission.FieldsClass(GetNestedName(NameOf(VendorServiceCommission)))
				End Get
			End Property
			Public ReadOnly Property VendorComments As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(VendorComments)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Created on the first read of Fields and reused afterwards. Shadows hides
		''' BaseObject.Fields, so SupplierCommissionPayment.Fields returns this class's operands.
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
