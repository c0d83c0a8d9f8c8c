Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Persisted to tblVendorService. Each row links to a Sale and a product and owns its
	''' VendorServiceCommission rows through Commissions. Its computed totals come from those rows
	''' and the SaleCommissions beneath them.
	''' </summary>
	<Persistent("tblVendorService")>
	Public Class VendorService
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fAnnualRetailRevenue As Decimal
		Public Property AnnualRetailRevenue As Decimal
			Get
				Return fAnnualRetailRevenue
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(AnnualRetailRevenue), fAnnualRetailRevenue, value)
			End Set
		End Property
		''' <summary>
		''' Like every DateTime here, an unset CancelledDate reads as DateTime.MinValue, not
		''' Nothing.
		''' </summary>
		Private fCancelledDate As DateTime
		Public Property CancelledDate As DateTime
			Get
				Return fCancelledDate
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(CancelledDate), fCancelledDate, value)
			End Set
		End Property
		Private fClaimReference As String
		Public Property ClaimReference As String
			Get
				Return fClaimReference
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ClaimReference), fClaimReference, value)
			End Set
		End Property
		''' <summary>
		''' Paired with VendorServiceCommission.VendorService by the shared association name. Adding
		''' a commission to this collection sets that reference on the commission.
		''' </summary>
		<Association("VendorService-Commissions")>
		Public ReadOnly Property Commissions As XPCollection(Of VendorServiceCommission)
			Get
				Return GetCollection(Of VendorServiceCommission)(NameOf(Commissions))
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
		Private fIsCompleted As Boolean
		Public Property IsCompleted As Boolean
			Get
				Return fIsCompleted
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsCompleted), fIsCompleted, value)
			End Set
		End Property
		Private fIsReadyForProcessing As Boolean
		Public Property IsReadyForProcessing As Boolean
			Get
				Return fIsReadyForProcessing
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsReadyForProcessing), fIsReadyForProcessing, value)
			End Set
		End Property
		Private fIsSubmitted As Boolean
		Public Property IsSubmitted As Boolean
			Get
				Return fIsSubmitted
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsSubmitted), fIsSubmitted, value)
			End Set
		End Property
		Private fIsSuperceded As Boolean
		Public Property IsSuperceded As Boolean
			Get
				Return fIsSuperceded
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsSuperceded), fIsSuperceded, value)
			End Set
		End Property
		Private fIsWithheld As Boolean
		Public Property IsWithheld As Boolean
			Get
				Return fIsWithheld
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsWithheld), fIsWithheld, value)
			End Set
		End Property
		Private fOnceOffRetailRevenue As Decimal
		Public Property OnceOffRetailRevenue As Decimal
			Get
				Return fOnceOffRetailRevenue
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(OnceOffRetailRevenue), fOnceOffRetailRevenue, value)
			End Set
		End Property
		Private fOrderLineNumber As String
		Public Property OrderLineNumber As String
			Get
				Return fOrderLineNumber
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(OrderLineNumber), fOrderLineNumber, value)
			End Set
		End Property
		Private fOrderNumber As String
		Public Property OrderNumber As String
			Get
				Return fOrderNumber
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(OrderNumber), fOrderNumber, value)
			End Set
		End Property
		''' <summary>
		''' Both Product and Sale must be set before UpdateCommissions is called. With either one
		''' missing, that method returns without doing anything.
		''' </summary>
		Private fProduct As VendorServiceProduct
		Public Property Product As VendorServiceProduct
			Get
				Return fProduct
			End Get
			Set(value As VendorServiceProduct)
				SetPropertyValue(NameOf(Product), fProduct, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property ProductTitle As String
			Get
				' Nothing when no product is set.
				Return Product?.Title
			End Get
		End Property
		''' <summary>
		''' DateTime.MinValue means no provisioning date. UpdateCommissions then schedules
		''' instalments from Sale.SaleDate instead.
		''' </summary>
		Private fProvisionedDate As DateTime
		Public Property ProvisionedDate As DateTime
			Get
				Return fProvisionedDate
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(ProvisionedDate), fProvisionedDate, value)
			End Set
		End Property
		''' <summary>
		''' Copied into every generated vendor and sale commission, and used as a factor in each
		''' vendor Amount.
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
		Private fReferenceNumber As String
		Public Property ReferenceNumber As String
			Get
				Return fReferenceNumber
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ReferenceNumber), fReferenceNumber, value)
			End Set
		End Property
		Private fSale As Sale
		<Association("Sale-VendorServices")>
		Public Property Sale As Sale
			Get
				Return fSale
			End Get
			Set(value As Sale)
				SetPropertyValue(NameOf(Sale), fSale, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property SaleId As Integer
			Get
				' 0 stands for no sale. Sale?.ID yields Nothing when Sale is unset, and If
				' substitutes 0.
				Return If(Sale?.ID, 0)
			End Get
		End Property
		Private fServiceNumber As String
		Public Property ServiceNumber As String
			Get
				Return fServiceNumber
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ServiceNumber), fServiceNumber, value)
			End Set
		End Property
		Private fSite As Entity
		Public Property Site As Entity
			Get
				Return fSite
			End Get
			Set(value As Entity)
				SetPropertyValue(NameOf(Site), fSite, value)
			End Set
		End Property
		Private fSubmissionDate As DateTime
		Public Property SubmissionDate As DateTime
			Get
				Return fSubmissionDate
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(SubmissionDate), fSubmissionDate, value)
			End Set
		End Property
		Private fSubmittedOn As DateTime
		Public Property SubmittedOn As DateTime
			Get
				Return fSubmittedOn
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(SubmittedOn), fSubmittedOn, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property TotalRetainedEarnings As Decimal
			Get
				' Derived on each read from the two computed totals. For example, vendor Amounts
				' of 100 and 50 with sale Amounts totalling 90 give 150 − 90 = 60. The result is
				' negative when the sale commissions exceed the vendor commissions.
				Return TotalVendorCommissions - TotalSaleCommissions
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property TotalRetainedEarningsPaid As Decimal
			Get
				' Unlike the other two retained figures, this one subtracts two stored properties.
				' It is only as current as whatever last wrote TotalVendorCommissionsPaid and
				' TotalSaleCommissionsPaid, and nothing in this class sets them.
				Return TotalVendorCommissionsPaid - TotalSaleCommissionsPaid
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property TotalRetainedEarningsSubmitted As Decimal
			Get
				Return TotalVendorCommissionsSubmitted - TotalSaleCommissionsSubmitted
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property TotalSaleCommissions As Decimal
			Get
				' Flattens every commission's SaleCommissions and sums their Amount. Each read
				' walks the collections again, and an empty set sums to 0.
				Return Commissions.SelectMany(Function(c) c.SaleCommissions).Sum(Function(c) c.Amount)
			End Get
		End Property
		''' <summary>
		''' Stored, not derived from the collections like the neighbouring totals.
		''' </summary>
		Private fTotalSaleCommissionsPaid As Decimal
		Public Property TotalSaleCommissionsPaid As Decimal
			Get
				Return fTotalSaleCommissionsPaid
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(TotalSaleCommissionsPaid), fTotalSaleCommissionsPaid, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property TotalSaleCommissionsSubmitted As Decimal
			Get
				' Same flattening as TotalSaleCommissions, summing AmountSubmitted instead.
				Return Commissions.SelectMany(Function(c) c.SaleCommissions).Sum(Function(c) c.AmountSubmitted)
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property TotalVendorCommissions As Decimal
			Get
				' Sums Amount over all commissions, both the kept submitted rows and any freshly
				' generated ones.
				Return Commissions.Sum(Function(c) c.Amount)
			End Get
		End Property
		Private fTotalVendorCommissionsPaid As Decimal
		Public Property TotalVendorCommissionsPaid As Decimal
			Get
				Return fTotalVendorCommissionsPaid
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(TotalVendorCommissionsPaid), fTotalVendorCommissionsPaid, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property TotalVendorCommissionsSubmitted As Decimal
			Get
				' Sums the submitted amounts. Rows with a nonzero AmountSubmitted are exactly the
				' ones UpdateCommissions leaves in place.
				Return Commissions.Sum(Function(c) c.AmountSubmitted)
			End Get
		End Property
		''' <summary>Rebuilds the service's commissions from its product's commission rows and spreads the sale share over the dealer assignments; commissions already submitted are kept.</summary>
		Public Sub UpdateCommissions(commit As Boolean)
			' Without a product there are no templates, and without a sale there is no fallback
			' date or dealer list. The method returns before deleting anything and never commits.
			If Product Is Nothing OrElse Sale Is Nothing Then Return
			' Only rows with nothing submitted are rebuilt. Any nonzero AmountSubmitted, including
			' a negative one, keeps the row and its sale commissions. ToList snapshots the rows
			' first because deleting them changes the live association collection being filtered.
			For Each existing In Commissions.Where(Function(c) c.AmountSubmitted = 0D).ToList()
				' Children are deleted before their parent, so no SaleCommission is left pointing
				' at a deleted vendor commission. ToList again shields the loop from the
				' collection shrinking.
				For Each sc In existing.SaleCommissions.ToList()
					sc.Delete()
				Next
				existing.Delete()
			Next
			' The product's commission rows with no VendorService act as templates, and inactive
			' templates produce nothing. Rows created here get their VendorService set by
			' Commissions.Add, so later runs do not treat them as templates.
			For Each template In Product.Commissions.Where(Function(c) Not c.Inactive AndAlso c.VendorService Is Nothing)
				' One instalment is created per CommissionCount, with a floor of one. A count of 0
				' or 1 gives only i = 0, while a count of 3 gives i = 0, 1, 2. The template's
				' TotalBaseVendorCommission uses the same floor, so the instalments' bases add up
				' to it.
				For i = 0 To Math.Max(template.CommissionCount, 1) - 1
					' The base date is ProvisionedDate unless it is MinValue, in which case it is
					' Sale.SaleDate. Instalment i falls CommissionFirstPaymentMonthDelay + i ×
					' CommissionMonthInterval months later, so a delay of 2 and an interval of 1
					' give offsets 2, 3 and 4 for three instalments. A zero template multiplier is
					' stored as 1 so Amount is not zeroed. CommissionCount and the interval fields
					' are not copied, so each generated row reads as a single instalment.
					Dim commission As New VendorServiceCommission(Session) With {
						.Product = Product, .Sale = Sale, .CommissionType = template.CommissionType, .Quantity = Quantity,
						.BaseSaleCommission = template.BaseSaleCommission, .BaseVendorCommission = template.BaseVendorCommission,
						.CommissionPercent = template.CommissionPercent, .VendorCommissionMultiplier = If(template.VendorCommissionMultiplier = 0D, 1D, template.VendorCommissionMultiplier),
						.DateExpected = If(ProvisionedDate = DateTime.MinValue, Sale.SaleDate, ProvisionedDate).AddMonths(template.CommissionFirstPaymentMonthDelay + i * template.CommissionMonthInterval)}
					' Rounding to cents uses Math.Round's default banker's rounding. A base of
					' 12.50 × quantity 3 × multiplier 1.5 = 56.25 stays as is, while a raw 10.005
					' becomes 10.00.
					commission.Amount = Math.Round(commission.BaseVendorCommission * Quantity * commission.VendorCommissionMultiplier, 2)
					' Adding sets the commission's VendorService to this service, which ties it to
					' this service's totals.
					Commissions.Add(commission)
					' One sale commission is created per dealer assignment on the sale, each dated
					' like its parent instalment. A sale with no assignments still gets the vendor
					' commission but no sale commissions.
					For Each assignment In Sale.DealerAssignments
						Dim sc As New SaleCommission(Session) With {.Sale = Sale, .VendorService = Me, .Dealer = assignment.Dealer, .SaleDealerAssignment = assignment,
							.CommissionType = template.CommissionType, .Quantity = Quantity, .BaseSaleCommission = template.BaseSaleCommission,
							.CommissionPercent = template.CommissionPercent, .DateExpected = commission.DateExpected, .Description = Product.Title}
						' Reprice runs only after the dealer, assignment, type, quantity, base and
						' percent have been copied in. Amount is not set in the initializer and is
						' left to Reprice.
						sc.Reprice()
						commission.SaleCommissions.Add(sc)
					Next
				Next
			Next
			' Commits only when asked, and only if the session is a UnitOfWork. With a plain
			' Session, or with commit False, the changes stay pending for the caller to save.
			If commit Then TryCast(Session, UnitOfWork)?.CommitChanges()
		End Sub

		''' <summary>Re-prices the open sale commissions of the service from the dealers' current bands.</summary>
		Public Sub UpdateMultiplier(commit As Boolean)
			' Reprices only sale commissions with nothing submitted, across every vendor
			' commission of the service, including kept submitted ones. ToList fixes the set
			' before Reprice runs. There is no Product or Sale guard here, and an empty
			' Commissions collection does nothing.
			For Each sc In Commissions.SelectMany(Function(c) c.SaleCommissions).Where(Function(c) c.AmountSubmitted = 0D).ToList()
				sc.Reprice()
			Next
			' Same commit rule as UpdateCommissions: only with commit True and a UnitOfWork
			' session.
			If commit Then TryCast(Session, UnitOfWork)?.CommitChanges()
		End Sub
		''' <summary>
		''' Typed criteria paths for this class. Product, Sale and Site return nested builders, so
		''' paths can continue through those references, while Commissions is a plain operand.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property AnnualRetailRevenue As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(AnnualRetailRevenue)))
				End Get
			End Property
			Public ReadOnly Property CancelledDate As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(CancelledDate)))
				End Get
			End Property
			Public ReadOnly Property ClaimReference As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ClaimReference)))
				End Get
			End Property
			Public ReadOnly Property Commissions As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Commissions)))
				End Get
			End Property
			Public ReadOnly Property IsCancelled As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsCancelled)))
				End Get
			End Property
			Public ReadOnly Property IsCompleted As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsCompleted)))
				End Get
			End Property
			Public ReadOnly Property IsReadyForProcessing As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsReadyForProcessing)))
				End Get
			End Property
			Public ReadOnly Property IsSubmitted As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsSubmitted)))
				End Get
			End Property
			Public ReadOnly Property IsSuperceded As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsSuperceded)))
				End Get
			End Property
			Public ReadOnly Property IsWithheld As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsWithheld)))
				End Get
			End Property
			Public ReadOnly Property OnceOffRetailRevenue As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(OnceOffRetailRevenue)))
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
			Public ReadOnly Property Product As VendorServiceProduct.FieldsClass
				Get
					Return New VendorServiceProduct.FieldsClass(GetNestedName(NameOf(Product)))
				End Get
			End Property
			''' <summary>
			''' ProductTitle, SaleId and the Total members name non-persistent properties, which
			''' have no column of their own.
			''' </summary>
			Public ReadOnly Property ProductTitle As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ProductTitle)))
				End Get
			End Property
			Public ReadOnly Property ProvisionedDate As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ProvisionedDate)))
				End Get
			End Property
			Public ReadOnly Property Quantity As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Quantity)))
				End Get
			End Property
			Public ReadOnly Property ReferenceNumber As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ReferenceNumber)))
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
			Public ReadOnly Property ServiceNumber As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ServiceNumber)))
				End Get
			End Property
			Public ReadOnly Property Site As Entity.FieldsClass
				Get
					Return New Entity.FieldsClass(GetNestedName(NameOf(Site)))
				End Get
			End Property
			Public ReadOnly Property SubmissionDate As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SubmissionDate)))
				End Get
			End Property
			Public ReadOnly Property SubmittedOn As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SubmittedOn)))
				End Get
			End Property
			Public ReadOnly Property TotalRetainedEarnings As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalRetainedEarnings)))
				End Get
			End Property
			Public ReadOnly Property TotalRetainedEarningsPaid As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalRetainedEarningsPaid)))
				End Get
			End Property
			Public ReadOnly Property TotalRetainedEarningsSubmitted As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalRetainedEarningsSubmitted)))
				End Get
			End Property
			Public ReadOnly Property TotalSaleCommissions As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalSaleCommissions)))
				End Get
			End Property
			Public ReadOnly Property TotalSaleCommissionsPaid As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalSaleCommissionsPaid)))
				End Get
			End Property
			Public ReadOnly Property TotalSaleCommissionsSubmitted As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalSaleCommissionsSubmitted)))
				End Get
			End Property
			Public ReadOnly Property TotalVendorCommissions As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalVendorCommissions)))
				End Get
			End Property
			Public ReadOnly Property TotalVendorCommissionsPaid As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalVendorCommissionsPaid)))
				End Get
			End Property
			Public ReadOnly Property TotalVendorCommissionsSubmitted As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalVendorCommissionsSubmitted)))
				End Get
			End Property
		End Class
		Private Shared _fields As FieldsClass
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				' Built on first access and shared afterwards. The root builder's operands are
				' bare property names.
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
