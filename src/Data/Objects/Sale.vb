Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Maps Sale to tblSale and implements IActivitiesObject through the Activities collection.
	''' Besides stored columns, a sale carries many NonPersistent values that are computed on each
	''' read from related objects.
	''' </summary>
	<Persistent("tblSale")>
	Public Class Sale
		Inherits BaseObject
		Implements IActivitiesObject
		''' <summary>
		''' XPO calls this constructor with the owning session when it creates or loads a sale;
		''' AfterConstruction runs only for new objects, not loaded ones.
		''' </summary>
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>A new sale starts at the first status of the workflow (lowest Order).</summary>
		Public Overrides Sub AfterConstruction()
			' Base initialisation runs first, so the default Status is set on a fully constructed
			' object.
			MyBase.AfterConstruction()
			' Loads every SaleStatus in the session and sorts them in memory by Order; the stable
			' sort keeps the first loaded of any equal Orders. With statuses ordered 10, 20 and
			' 30, the one with 10 is picked. With no statuses, FirstOrDefault gives Nothing and
			' the sale starts without a Status.
			Status = New XPCollection(Of SaleStatus)(Session).OrderBy(Function(s) s.Order).FirstOrDefault()
		End Sub
		''' <summary>
		''' Implements IActivitiesObject.Activities; XPO pairs the collection with the UserActivity
		''' member that carries "Sale-Activities". The watch entries that AddUserWatching creates
		''' are UserActivity rows too, stored with their Sale set.
		''' </summary>
		<Association("Sale-Activities")>
		Public ReadOnly Property Activities As XPCollection(Of UserActivity) Implements IActivitiesObject.Activities
			Get
				Return GetCollection(Of UserActivity)(NameOf(Activities))
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property Age As Integer
			Get
				' Subtracts dates without their times, so the result is whole days whatever the
				' hour of SaleDate: a SaleDate ten days ago at 15:30 gives 10. A future SaleDate
				' gives a negative age. An unset SaleDate (DateTime.MinValue) gives the days since
				' year 1, several hundred thousand.
				Return CInt((DateTime.Today - SaleDate.Date).TotalDays)
			End Get
		End Property
		Private fApprovedBy As User
		Public Property ApprovedBy As User
			Get
				Return fApprovedBy
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(ApprovedBy), fApprovedBy, value)
			End Set
		End Property
		Private fApprovedOn As DateTime
		Public Property ApprovedOn As DateTime
			Get
				Return fApprovedOn
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(ApprovedOn), fApprovedOn, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property Attachments As XPCollection(Of Attachment)
			Get
				' Not an association: attachments are looked up through Attachment.LinkedTo by the
				' pair BelnorexObjectType.Sale and this sale's ID, on every read.
				Return Attachment.LinkedTo(Session, BelnorexObjectType.Sale, ID)
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property BillToAccountStatusTitle As String
			Get
				' Each ?. stops at Nothing, so the result is Nothing, not an exception, when there
				' is no bill-to client or it has no account status.
				Return ClientToBill?.AccountStatus?.Title
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property Callplans As XPCollection(Of CallPlan)
			Get
				' Built once on first read and kept in fCallplans. The criteria compares
				' CallPlan's "Sale" member with this object, and later reads return the same
				' collection without building a new query.
				If fCallplans Is Nothing Then fCallplans = New XPCollection(Of CallPlan)(Session, New BinaryOperator("Sale", Me))
				Return fCallplans
			End Get
		End Property
		Private fCategory As SaleCategory
		Public Property Category As SaleCategory
			Get
				Return fCategory
			End Get
			Set(value As SaleCategory)
				SetPropertyValue(NameOf(Category), fCategory, value)
			End Set
		End Property
		''' <summary>
		''' This and the other NonPersistent text helpers (ClientContactName, ClientContactPhone,
		''' ClientTradingName, DealerDisplayName, EngagementTypeTitle, FinanceTitle,
		''' InstallJobDescription) read through a reference with ?. and return Nothing when that
		''' reference is unset.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property CategoryTitle As String
			Get
				Return Category?.Title
			End Get
		End Property
		''' <summary>
		''' Client and ClientToBill are separate Entity references: DisplayName and the client
		''' helpers read Client, while BillToAccountStatusTitle reads ClientToBill.
		''' </summary>
		Private fClient As Entity
		Public Property Client As Entity
			Get
				Return fClient
			End Get
			Set(value As Entity)
				SetPropertyValue(NameOf(Client), fClient, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property ClientContactName As String
			Get
				Return Client?.Contact1DisplayName
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property ClientContactPhone As String
			Get
				Return Client?.Contact1Phone
			End Get
		End Property
		Private fClientToBill As Entity
		Public Property ClientToBill As Entity
			Get
				Return fClientToBill
			End Get
			Set(value As Entity)
				SetPropertyValue(NameOf(ClientToBill), fClientToBill, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property ClientTradingName As String
			Get
				Return Client?.TradingName
			End Get
		End Property
		Private fClosureExpectation As SaleClosureExpectationEnum
		Public Property ClosureExpectation As SaleClosureExpectationEnum
			Get
				Return fClosureExpectation
			End Get
			Set(value As SaleClosureExpectationEnum)
				SetPropertyValue(NameOf(ClosureExpectation), fClosureExpectation, value)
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
		''' <summary>
		''' Written by UpdateCommissionAmounts, which recomputes it from SaleCommissions, so a value
		''' set by hand is replaced on the next call.
		''' </summary>
		Private fCommissionPaymentStatus As Sale.SaleCommissionPaymentStatusEnum
		Public Property CommissionPaymentStatus As Sale.SaleCommissionPaymentStatusEnum
			Get
				Return fCommissionPaymentStatus
			End Get
			Set(value As Sale.SaleCommissionPaymentStatusEnum)
				SetPropertyValue(NameOf(CommissionPaymentStatus), fCommissionPaymentStatus, value)
			End Set
		End Property
		''' <summary>
		''' SetCompleted sets IsCompleted, CompletedBy and CompletedOn together; assigning them one
		''' by one can leave them out of step.
		''' </summary>
		Private fCompletedBy As User
		Public Property CompletedBy As User
			Get
				Return fCompletedBy
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(CompletedBy), fCompletedBy, value)
			End Set
		End Property
		Private fCompletedOn As DateTime
		Public Property CompletedOn As DateTime
			Get
				Return fCompletedOn
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(CompletedOn), fCompletedOn, value)
			End Set
		End Property
		Private fConfidenceLevel As SaleConfidenceLevelEnum
		Public Property ConfidenceLevel As SaleConfidenceLevelEnum
			Get
				Return fConfidenceLevel
			End Get
			Set(value As SaleConfidenceLevelEnum)
				SetPropertyValue(NameOf(ConfidenceLevel), fConfidenceLevel, value)
			End Set
		End Property
		Private fContractRepGrossProfit As Decimal
		Public Property ContractRepGrossProfit As Decimal
			Get
				Return fContractRepGrossProfit
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(ContractRepGrossProfit), fContractRepGrossProfit, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property Data As XPCollection(Of ItemValue)
			Get
				' Returns the very same collection as Tasks, so adding to or removing from Data
				' changes Tasks.
				Return Tasks
			End Get
		End Property
		''' <summary>
		''' AssignDealer also writes this on the first assignment, and OnSaving overwrites it from
		''' the primary dealer assignment. A value set directly therefore lasts only while no
		''' assignment with a dealer exists.
		''' </summary>
		Private fDealer As Dealer
		Public Property Dealer As Dealer
			Get
				Return fDealer
			End Get
			Set(value As Dealer)
				SetPropertyValue(NameOf(Dealer), fDealer, value)
			End Set
		End Property
		''' <summary>
		''' Holds every dealer assignment of the sale; PrimaryDealerAssignment, SalesPerson,
		''' AssignDealer and OnSaving all read it.
		''' </summary>
		<Association("Sale-DealerAssignments")>
		Public ReadOnly Property DealerAssignments As XPCollection(Of SaleDealerAssignment)
			Get
				Return GetCollection(Of SaleDealerAssignment)(NameOf(DealerAssignments))
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property DealerDisplayName As String
			Get
				Return Dealer?.DisplayName
			End Get
		End Property
		Private fDealerManager As User
		Public Property DealerManager As User
			Get
				Return fDealerManager
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(DealerManager), fDealerManager, value)
			End Set
		End Property
		<Association("Sale-DealerPayments")>
		Public ReadOnly Property DealerPayments As XPCollection(Of DealerPayment)
			Get
				Return GetCollection(Of DealerPayment)(NameOf(DealerPayments))
			End Get
		End Property
		Private fDealerStatusComment As String
		Public Property DealerStatusComment As String
			Get
				Return fDealerStatusComment
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(DealerStatusComment), fDealerStatusComment, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property DisplayName As String
			Get
				' With ID 42 and a client trading as Example, this gives "Sale #42 - Example";
				' without a client, the text ends in "Sale #42 - ".
				Return $"Sale #{ID} - {Client?.TradingName}"
			End Get
		End Property
		Private fEngagementType As SaleEngagementType
		Public Property EngagementType As SaleEngagementType
			Get
				Return fEngagementType
			End Get
			Set(value As SaleEngagementType)
				SetPropertyValue(NameOf(EngagementType), fEngagementType, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property EngagementTypeTitle As String
			Get
				Return EngagementType?.Title
			End Get
		End Property
		Private fEstimatedGrossProfitContractValue As Decimal
		Public Property EstimatedGrossProfitContractValue As Decimal
			Get
				Return fEstimatedGrossProfitContractValue
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(EstimatedGrossProfitContractValue), fEstimatedGrossProfitContractValue, value)
			End Set
		End Property
		''' <summary>
		''' The monthly and once-off estimates are stored as text, unlike the Decimal contract
		''' values, so any sum over them needs parsing first.
		''' </summary>
		Private fEstimatedGrossProfitMonthlyRecurring As String
		Public Property EstimatedGrossProfitMonthlyRecurring As String
			Get
				Return fEstimatedGrossProfitMonthlyRecurring
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(EstimatedGrossProfitMonthlyRecurring), fEstimatedGrossProfitMonthlyRecurring, value)
			End Set
		End Property
		Private fEstimatedGrossProfitOnceOff As String
		Public Property EstimatedGrossProfitOnceOff As String
			Get
				Return fEstimatedGrossProfitOnceOff
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(EstimatedGrossProfitOnceOff), fEstimatedGrossProfitOnceOff, value)
			End Set
		End Property
		Private fEstimatedSalePriceContractValue As Decimal
		Public Property EstimatedSalePriceContractValue As Decimal
			Get
				Return fEstimatedSalePriceContractValue
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(EstimatedSalePriceContractValue), fEstimatedSalePriceContractValue, value)
			End Set
		End Property
		Private fEstimatedSalePriceMonthlyRecurring As String
		Public Property EstimatedSalePriceMonthlyRecurring As String
			Get
				Return fEstimatedSalePriceMonthlyRecurring
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(EstimatedSalePriceMonthlyRecurring), fEstimatedSalePriceMonthlyRecurring, value)
			End Set
		End Property
		Private fEstimatedSalePriceOnceOff As String
		Public Property EstimatedSalePriceOnceOff As String
			Get
				Return fEstimatedSalePriceOnceOff
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(EstimatedSalePriceOnceOff), fEstimatedSalePriceOnceOff, value)
			End Set
		End Property
		Private fEstimatedSalePriceTerm As Integer
		Public Property EstimatedSalePriceTerm As Integer
			Get
				Return fEstimatedSalePriceTerm
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(EstimatedSalePriceTerm), fEstimatedSalePriceTerm, value)
			End Set
		End Property
		Private fFinalisedDate As DateTime
		Public Property FinalisedDate As DateTime
			Get
				Return fFinalisedDate
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(FinalisedDate), fFinalisedDate, value)
			End Set
		End Property
		Private fFinance As SaleFinance
		Public Property Finance As SaleFinance
			Get
				Return fFinance
			End Get
			Set(value As SaleFinance)
				SetPropertyValue(NameOf(Finance), fFinance, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property FinanceTitle As String
			Get
				Return Finance?.Title
			End Get
		End Property
		Private fInstallComments As String
		Public Property InstallComments As String
			Get
				Return fInstallComments
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(InstallComments), fInstallComments, value)
			End Set
		End Property
		''' <summary>
		''' The only nullable date in the class: Nothing means no install date, while the other
		''' DateTime fields fall back to DateTime.MinValue.
		''' </summary>
		Private fInstallDate As DateTime?
		Public Property InstallDate As DateTime?
			Get
				Return fInstallDate
			End Get
			Set(value As DateTime?)
				SetPropertyValue(NameOf(InstallDate), fInstallDate, value)
			End Set
		End Property
		Private fInstallJob As Job
		Public Property InstallJob As Job
			Get
				Return fInstallJob
			End Get
			Set(value As Job)
				SetPropertyValue(NameOf(InstallJob), fInstallJob, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property InstallJobDescription As String
			Get
				Return InstallJob?.GetSummaryText()
			End Get
		End Property
		Private fInvoiceReference As String
		Public Property InvoiceReference As String
			Get
				Return fInvoiceReference
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(InvoiceReference), fInvoiceReference, value)
			End Set
		End Property
		Private fIsApproved As Boolean
		Public Property IsApproved As Boolean
			Get
				Return fIsApproved
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsApproved), fIsApproved, value)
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
		<NonPersistent>
		Public ReadOnly Property IsReadOnly As Boolean
			Get
				' Archived or approved sales count as read only. Unlike Project.IsReadOnly,
				' completion alone does not make a sale read only, and SetApproved is what turns
				' approval on and off.
				Return IsRecordArchived OrElse IsApproved
			End Get
		End Property
		Private fLeadSource As LeadSource
		Public Property LeadSource As LeadSource
			Get
				Return fLeadSource
			End Get
			Set(value As LeadSource)
				SetPropertyValue(NameOf(LeadSource), fLeadSource, value)
			End Set
		End Property
		''' <summary>
		''' XPO pairs this with the Material member that carries "Sale-Materials";
		''' TotalMaterialsCostPrice sums over it.
		''' </summary>
		<Association("Sale-Materials")>
		Public ReadOnly Property Materials As XPCollection(Of Material)
			Get
				Return GetCollection(Of Material)(NameOf(Materials))
			End Get
		End Property
		Private fMaximReference As String
		Public Property MaximReference As String
			Get
				Return fMaximReference
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(MaximReference), fMaximReference, value)
			End Set
		End Property
		<Association("Sale-MobileContracts")>
		Public ReadOnly Property MobileContracts As XPCollection(Of MobileContract)
			Get
				Return GetCollection(Of MobileContract)(NameOf(MobileContracts))
			End Get
		End Property
		Private fMultiplierOverride As String
		Public Property MultiplierOverride As String
			Get
				Return fMultiplierOverride
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(MultiplierOverride), fMultiplierOverride, value)
			End Set
		End Property
		Private fNCPReference As String
		Public Property NCPReference As String
			Get
				Return fNCPReference
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(NCPReference), fNCPReference, value)
			End Set
		End Property
		<Association("Sale-Notes")>
		Public ReadOnly Property Notes As XPCollection(Of Note)
			Get
				Return GetCollection(Of Note)(NameOf(Notes))
			End Get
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
		Private fPONReference As String
		Public Property PONReference As String
			Get
				Return fPONReference
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(PONReference), fPONReference, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property PrimaryDealerAssignment As SaleDealerAssignment
			Get
				' Picks the first assignment with IsPrimary set, else the first in the collection,
				' else Nothing when there are none. With assignments A (not primary) and B
				' (primary), the result is B; with neither flagged, it is A.
				Return If(DealerAssignments.FirstOrDefault(Function(a) a.IsPrimary), DealerAssignments.FirstOrDefault())
			End Get
		End Property
		Private fPRITETROClientLink As PritetroClientLink
		Public Property PRITETROClientLink As PritetroClientLink
			Get
				Return fPRITETROClientLink
			End Get
			Set(value As PritetroClientLink)
				SetPropertyValue(NameOf(PRITETROClientLink), fPRITETROClientLink, value)
			End Set
		End Property
		Private fPRITETROSite As Integer
		Public Property PRITETROSite As Integer
			Get
				Return fPRITETROSite
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(PRITETROSite), fPRITETROSite, value)
			End Set
		End Property
		Private fProduct As Product
		Public Property Product As Product
			Get
				Return fProduct
			End Get
			Set(value As Product)
				SetPropertyValue(NameOf(Product), fProduct, value)
			End Set
		End Property
		Private fProductGroup As ProductGroup
		Public Property ProductGroup As ProductGroup
			Get
				Return fProductGroup
			End Get
			Set(value As ProductGroup)
				SetPropertyValue(NameOf(ProductGroup), fProductGroup, value)
			End Set
		End Property
		Private fProject As Project
		''' <summary>
		''' The attribute sits on the property and pairs it with Project.Sales, so assigning a
		''' project here lists the sale in that project's Sales.
		''' </summary>
		<Association("Project-Sales")>
		Public Property Project As Project
			Get
				Return fProject
			End Get
			Set(value As Project)
				SetPropertyValue(NameOf(Project), fProject, value)
			End Set
		End Property
		Private fProjectCoordinator As User
		Public Property ProjectCoordinator As User
			Get
				Return fProjectCoordinator
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(ProjectCoordinator), fProjectCoordinator, value)
			End Set
		End Property
		Private fProjectManager As User
		Public Property ProjectManager As User
			Get
				Return fProjectManager
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(ProjectManager), fProjectManager, value)
			End Set
		End Property
		Private fProvisionedDate As DateTime
		Public Property ProvisionedDate As DateTime
			Get
				Return fProvisionedDate
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(ProvisionedDate), fProvisionedDate, value)
			End Set
		End Property
		Private fReadyToOrderOn As DateTime
		Public Property ReadyToOrderOn As DateTime
			Get
				Return fReadyToOrderOn
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(ReadyToOrderOn), fReadyToOrderOn, value)
			End Set
		End Property
		<Association("Sale-ReportingAssignments")>
		Public ReadOnly Property ReportingAssignments As XPCollection(Of SaleReportingAssignment)
			Get
				Return GetCollection(Of SaleReportingAssignment)(NameOf(ReportingAssignments))
			End Get
		End Property
		<Association("Sale-SaleCommissions")>
		Public ReadOnly Property SaleCommissions As XPCollection(Of SaleCommission)
			Get
				Return GetCollection(Of SaleCommission)(NameOf(SaleCommissions))
			End Get
		End Property
		''' <summary>
		''' Age reads this date; an unset date is DateTime.MinValue.
		''' </summary>
		Private fSaleDate As DateTime
		Public Property SaleDate As DateTime
			Get
				Return fSaleDate
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(SaleDate), fSaleDate, value)
			End Set
		End Property
		Private fSaleReadyOn As DateTime
		Public Property SaleReadyOn As DateTime
			Get
				Return fSaleReadyOn
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(SaleReadyOn), fSaleReadyOn, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property SalesPerson As User
			Get
				' Not stored: it follows the primary dealer assignment's SalePerson and is Nothing
				' when the sale has no assignments.
				Return PrimaryDealerAssignment?.SalePerson
			End Get
		End Property
		Private fSolutionCurrentState As String
		Public Property SolutionCurrentState As String
			Get
				Return fSolutionCurrentState
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(SolutionCurrentState), fSolutionCurrentState, value)
			End Set
		End Property
		Private fSolutionProposed As String
		Public Property SolutionProposed As String
			Get
				Return fSolutionProposed
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(SolutionProposed), fSolutionProposed, value)
			End Set
		End Property
		Private fSolutionRisks As String
		Public Property SolutionRisks As String
			Get
				Return fSolutionRisks
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(SolutionRisks), fSolutionRisks, value)
			End Set
		End Property
		Private fStatus As SaleStatus
		''' <summary>
		''' A new sale gets the lowest-Order status from AfterConstruction; a loaded sale keeps the
		''' stored one.
		''' </summary>
		Public Property Status As SaleStatus
			Get
				Return fStatus
			End Get
			Set(value As SaleStatus)
				SetPropertyValue(NameOf(Status), fStatus, value)
			End Set
		End Property
		Private fStatusPayment As SalePaymentStatus
		Public Property StatusPayment As SalePaymentStatus
			Get
				Return fStatusPayment
			End Get
			Set(value As SalePaymentStatus)
				SetPropertyValue(NameOf(StatusPayment), fStatusPayment, value)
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
		<Association("Sale-SupplierCommissionPayments")>
		Public ReadOnly Property SupplierCommissionPayments As XPCollection(Of SupplierCommissionPayment)
			Get
				Return GetCollection(Of SupplierCommissionPayment)(NameOf(SupplierCommissionPayments))
			End Get
		End Property
		Private fSupportReference As String
		Public Property SupportReference As String
			Get
				Return fSupportReference
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(SupportReference), fSupportReference, value)
			End Set
		End Property
		<Association("Sale-Tasks")>
		Public ReadOnly Property Tasks As XPCollection(Of ItemValue)
			Get
				Return GetCollection(Of ItemValue)(NameOf(Tasks))
			End Get
		End Property
		Private fTechnicalManager As User
		Public Property TechnicalManager As User
			Get
				Return fTechnicalManager
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(TechnicalManager), fTechnicalManager, value)
			End Set
		End Property
		Private fTelemarketer As User
		Public Property Telemarketer As User
			Get
				Return fTelemarketer
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(Telemarketer), fTelemarketer, value)
			End Set
		End Property
		Private fTelemarketerManager As User
		Public Property TelemarketerManager As User
			Get
				Return fTelemarketerManager
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(TelemarketerManager), fTelemarketerManager, value)
			End Set
		End Property
		Private fTotalContractGrossProfit As Decimal
		Public Property TotalContractGrossProfit As Decimal
			Get
				Return fTotalContractGrossProfit
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(TotalContractGrossProfit), fTotalContractGrossProfit, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property TotalDealerPayments As Decimal
			Get
				' Sums AmountExGST over every dealer payment; with no payments, the sum is 0.
				Return DealerPayments.Sum(Function(p) p.AmountExGST)
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property TotalMaterialsCostPrice As Decimal
			Get
				' Sums each material's TotalCostPrice; with no materials, the sum is 0.
				Return Materials.Sum(Function(m) m.TotalCostPrice)
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property TotalMaterialsGrossProfit As Decimal
			Get
				' Stored sell price minus the live cost sum: a sell price of 1,000 with materials
				' costing 300 and 250 gives 1,000 − 550 = 450. The sell price is not derived from
				' Materials, so it changes only when it is set.
				Return TotalMaterialsSellPrice - TotalMaterialsCostPrice
			End Get
		End Property
		Private fTotalMaterialsSellPrice As Decimal
		Public Property TotalMaterialsSellPrice As Decimal
			Get
				Return fTotalMaterialsSellPrice
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(TotalMaterialsSellPrice), fTotalMaterialsSellPrice, value)
			End Set
		End Property
		Private fTotalRetailAnnualRevenueProposed As Decimal
		Public Property TotalRetailAnnualRevenueProposed As Decimal
			Get
				Return fTotalRetailAnnualRevenueProposed
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(TotalRetailAnnualRevenueProposed), fTotalRetailAnnualRevenueProposed, value)
			End Set
		End Property
		Private fTotalRetainedEarningsProposed As Decimal
		Public Property TotalRetainedEarningsProposed As Decimal
			Get
				Return fTotalRetainedEarningsProposed
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(TotalRetainedEarningsProposed), fTotalRetainedEarningsProposed, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property TotalSaleCommissionsSubmitted As Decimal
			Get
				' The same total that UpdateCommissionAmounts compares with the expected amount.
				Return SaleCommissions.Sum(Function(c) c.AmountSubmitted)
			End Get
		End Property
		Private fTRNReference As String
		Public Property TRNReference As String
			Get
				Return fTRNReference
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(TRNReference), fTRNReference, value)
			End Set
		End Property
		<Association("Sale-VendorCommissions")>
		Public ReadOnly Property VendorCommissions As XPCollection(Of VendorServiceCommission)
			Get
				Return GetCollection(Of VendorServiceCommission)(NameOf(VendorCommissions))
			End Get
		End Property
		<Association("Sale-VendorServiceQualifications")>
		Public ReadOnly Property VendorServiceQualifications As XPCollection(Of VendorServiceQualification)
			Get
				Return GetCollection(Of VendorServiceQualification)(NameOf(VendorServiceQualifications))
			End Get
		End Property
		<Association("Sale-VendorServices")>
		Public ReadOnly Property VendorServices As XPCollection(Of VendorService)
			Get
				Return GetCollection(Of VendorService)(NameOf(VendorServices))
			End Get
		End Property
		''' <summary>
		''' Cache behind Callplans. Being private, it is not mapped by XPO, so it starts empty for
		''' every loaded instance.
		''' </summary>
		Private fCallplans As XPCollection(Of CallPlan)

		''' <summary>
		''' Stored as the numbers 0 to 3, and a new sale starts at 0, NotPaid.
		''' UpdateCommissionAmounts only ever picks NotPaid, PartPaid or Paid, so a Held status is
		''' replaced by its next call.
		''' </summary>
		Public Enum SaleCommissionPaymentStatusEnum
			NotPaid = 0
			PartPaid = 1
			Paid = 2
			Held = 3
		End Enum

		''' <summary>Assigns a dealer (and sales person) to the sale; the first assignment becomes the primary one.</summary>
		Public Function AssignDealer(dealer As Dealer, salePerson As User, Optional percent As Decimal = 1D, Optional vendorServices As VendorService() = Nothing) As SaleDealerAssignment
			' The assignment is created in this sale's session so it can join DealerAssignments;
			' percent is 1 when not passed.
			Dim assignment As New SaleDealerAssignment(Session) With {.Dealer = dealer, .SalePerson = salePerson, .AssignmentPercent = percent}
			' Counted before the Add; checking afterwards would never see zero.
			Dim isFirst = DealerAssignments.Count = 0
			If isFirst Then
				' Only the first assignment gets these three flags here; later ones are added
				' without setting them.
				assignment.IsPrimary = True
				assignment.IsReferral = True
				assignment.IsAuthorised = True
				' Me. is needed because the parameter dealer hides the Dealer property. A Nothing
				' dealer also gives a Nothing DealerManager, since ?. stops there.
				Me.Dealer = dealer
				DealerManager = dealer?.PrimaryDealerPrincipal
			End If
			' Adding to the association collection also links the assignment back to this sale.
			DealerAssignments.Add(assignment)
			' A Nothing array is swapped for an empty one, so the loop then runs zero times. Only
			' the services passed in are updated, not the sale's own VendorServices, and they run
			' after the Add, so the new assignment is already in the collection.
			For Each vs In If(vendorServices, New VendorService() {})
				vs.UpdateCommissions(False)
			Next
			Return assignment
		End Function

		Public Sub SetCompleted(user As User)
			' Passing Nothing undoes completion, giving IsCompleted False, CompletedBy Nothing and
			' CompletedOn DateTime.MinValue; passing a user stamps the local time.
			IsCompleted = user IsNot Nothing
			CompletedBy = user
			CompletedOn = If(user Is Nothing, DateTime.MinValue, DateTime.Now)
		End Sub

		Public Sub SetApproved(user As User)
			' Same pattern as SetCompleted: approving makes IsReadOnly True, and passing Nothing
			' clears it again.
			IsApproved = user IsNot Nothing
			ApprovedBy = user
			ApprovedOn = If(user Is Nothing, DateTime.MinValue, DateTime.Now)
		End Sub

		''' <summary>Recalculates the commission figures of every vendor service and the paid state of the sale.</summary>
		Public Sub UpdateCommissionAmounts()
			' Each vendor service is recalculated first, before the commission totals are read.
			For Each vs In VendorServices
				vs.UpdateCommissions(False)
			Next
			Dim expected = SaleCommissions.Sum(Function(c) c.Amount)
			Dim submitted = SaleCommissions.Sum(Function(c) c.AmountSubmitted)
			' For an expected total of 500, submitted 0 or less gives NotPaid, 200 gives PartPaid,
			' and 500 or 600 gives Paid. With no commissions, both sums are 0 and the result is
			' NotPaid; with expected 0 and submitted 50, it is Paid.
			CommissionPaymentStatus = If(submitted <= 0D, SaleCommissionPaymentStatusEnum.NotPaid, If(submitted < expected, SaleCommissionPaymentStatusEnum.PartPaid, SaleCommissionPaymentStatusEnum.Paid))
		End Sub

		Private Function WatchActivities(uow As Session, userId As Integer) As XPCollection(Of UserActivity)
			' All three conditions must hold: the activity's sale ID equals this ID, its creator's
			' ID equals userId, and its type is UserActivity.WatchActivity. The collection belongs
			' to the session passed in, not to this sale's Session.
			Return New XPCollection(Of UserActivity)(uow, CriteriaOperator.And(New BinaryOperator("Sale.ID", ID), New BinaryOperator("CreatedBy.ID", userId), New BinaryOperator(NameOf(UserActivity.ActivityType), UserActivity.WatchActivity)))
		End Function

		''' <summary>Whether the user watches the sale: a stored "WatchingSale" activity of that user, read from the database.</summary>
		Public Function IsUserWatching(userId As Integer) As Task(Of Boolean)
			' A separate UnitOfWork over DataModule.DataLayer, so the answer reflects what is
			' stored in the database, not unsaved changes in this sale's session. Count loads the
			' rows before Using disposes the unit, and the Task is already complete when returned.
			Using uow As New UnitOfWork(DataModule.DataLayer)
				Return Task.FromResult(WatchActivities(uow, userId).Count > 0)
			End Using
		End Function

		Public Function AddUserWatching(userId As Integer) As Task
			Using uow As New UnitOfWork(DataModule.DataLayer)
				' Creates an entry only when none exists, so repeated calls leave one watch entry
				' per user.
				If WatchActivities(uow, userId).Count = 0 Then
					' The sale and the user are fetched again by key into uow, because XPO does
					' not let an object reference objects from another session. The sale must
					' already be saved for its ID to be found.
					Dim activity As New UserActivity(uow) With {.ActivityType = UserActivity.WatchActivity, .Sale = uow.GetObjectByKey(Of Sale)(ID), .CreatedBy = uow.GetObjectByKey(Of User)(userId)}
					activity.Save()
					' Without CommitChanges, the new activity would be discarded when the unit of
					' work is disposed.
					uow.CommitChanges()
				End If
			End Using
			' All the work is done synchronously, so an already finished Task is returned.
			Return Task.CompletedTask
		End Function

		Public Function RemoveUserWatching(userId As Integer) As Task
			Using uow As New UnitOfWork(DataModule.DataLayer)
				' ToList takes a snapshot first, so deleting does not change the collection being
				' looped over; with no entries, there is nothing to delete.
				For Each activity In WatchActivities(uow, userId).ToList()
					activity.Delete()
				Next
				' Commits even when nothing was deleted, in which case there is nothing to write.
				uow.CommitChanges()
			End Using
			Return Task.CompletedTask
		End Function

		Protected Overrides Sub OnSaving()
			MyBase.OnSaving()
			' On every save that is not a delete, Dealer is copied from the primary assignment's
			' dealer. If there is no assignment, or its dealer is Nothing, Dealer keeps its
			' current value.
			If Not IsDeleted AndAlso PrimaryDealerAssignment?.Dealer IsNot Nothing Then Dealer = PrimaryDealerAssignment.Dealer
		End Sub
		''' <summary>
		''' Criteria helpers. Several members, such as Age, DisplayName, PrimaryDealerAssignment and
		''' the Total values, name NonPersistent properties with no column behind them.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property Activities As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Activities)))
				End Get
			End Property
			''' <summary>
			''' Age is computed in memory from the local date, so this operand has no stored value
			''' to compare.
			''' </summary>
			Public ReadOnly Property Age As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Age)))
				End Get
			End Property
			Public ReadOnly Property ApprovedBy As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(ApprovedBy)))
				End Get
			End Property
			Public ReadOnly Property ApprovedOn As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ApprovedOn)))
				End Get
			End Property
			Public ReadOnly Property Attachments As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Attachments)))
				End Get
			End Property
			Public ReadOnly Property BillToAccountStatusTitle As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(BillToAccountStatusTitle)))
				End Get
			End Property
			Public ReadOnly Property Category As SaleCategory.FieldsClass
				Get
					Return New SaleCategory.FieldsClass(GetNestedName(NameOf(Category)))
				End Get
			End Property
			Public ReadOnly Property CategoryTitle As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(CategoryTitle)))
				End Get
			End Property
			Public ReadOnly Property Client As Entity.FieldsClass
				Get
					Return New Entity.FieldsClass(GetNestedName(NameOf(Client)))
				End Get
			End Property
			Public ReadOnly Property ClientContactName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ClientContactName)))
				End Get
			End Property
			Public ReadOnly Property ClientContactPhone As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ClientContactPhone)))
				End Get
			End Property
			Public ReadOnly Property ClientToBill As Entity.FieldsClass
				Get
					Return New Entity.FieldsClass(GetNestedName(NameOf(ClientToBill)))
				End Get
			End Property
			Public ReadOnly Property ClientTradingName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ClientTradingName)))
				End Get
			End Property
			Public ReadOnly Property ClosureExpectation As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ClosureExpectation)))
				End Get
			End Property
			Public ReadOnly Property Comments As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Comments)))
				End Get
			End Property
			Public ReadOnly Property CommissionPaymentStatus As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(CommissionPaymentStatus)))
				End Get
			End Property
			Public ReadOnly Property CompletedBy As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(CompletedBy)))
				End Get
			End Property
			Public ReadOnly Property CompletedOn As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(CompletedOn)))
				End Get
			End Property
			Public ReadOnly Property ConfidenceLevel As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ConfidenceLevel)))
				End Get
			End Property
			Public ReadOnly Property Dealer As Dealer.FieldsClass
				Get
					Return New Dealer.FieldsClass(GetNestedName(NameOf(Dealer)))
				End Get
			End Property
			Public ReadOnly Property DealerDisplayName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(DealerDisplayName)))
				End Get
			End Property
			Public ReadOnly Property DealerManager As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(DealerManager)))
				End Get
			End Property
			Public ReadOnly Property DealerStatusComment As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(DealerStatusComment)))
				End Get
			End Property
			Public ReadOnly Property DisplayName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(DisplayName)))
				End Get
			End Property
			Public ReadOnly Property EngagementTypeTitle As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(EngagementTypeTitle)))
				End Get
			End Property
			Public ReadOnly Property EstimatedGrossProfitContractValue As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(EstimatedGrossProfitContractValue)))
				End Get
			End Property
			Public ReadOnly Property EstimatedGrossProfitMonthlyRecurring As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(EstimatedGrossProfitMonthlyRecurring)))
				End Get
			End Property
			Public ReadOnly Property EstimatedGrossProfitOnceOff As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(EstimatedGrossProfitOnceOff)))
				End Get
			End Property
			Public ReadOnly Property EstimatedSalePriceContractValue As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(EstimatedSalePriceContractValue)))
				End Get
			End Property
			Public ReadOnly Property EstimatedSalePriceMonthlyRecurring As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(EstimatedSalePriceMonthlyRecurring)))
				End Get
			End Property
			Public ReadOnly Property EstimatedSalePriceOnceOff As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(EstimatedSalePriceOnceOff)))
				End Get
			End Property
			Public ReadOnly Property EstimatedSalePriceTerm As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(EstimatedSalePriceTerm)))
				End Get
			End Property
			Public ReadOnly Property FinalisedDate As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(FinalisedDate)))
				End Get
			End Property
			Public ReadOnly Property Finance As SaleFinance.FieldsClass
				Get
					Return New SaleFinance.FieldsClass(GetNestedName(NameOf(Finance)))
				End Get
			End Property
			Public ReadOnly Property FinanceTitle As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(FinanceTitle)))
				End Get
			End Property
			Public ReadOnly Property InstallComments As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(InstallComments)))
				End Get
			End Property
			Public ReadOnly Property InstallDate As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(InstallDate)))
				End Get
			End Property
			Public ReadOnly Property InstallJob As Job.FieldsClass
				Get
					Return New Job.FieldsClass(GetNestedName(NameOf(InstallJob)))
				End Get
			End Property
			Public ReadOnly Property InstallJobDescription As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(InstallJobDescription)))
				End Get
			End Property
			Public ReadOnly Property InvoiceReference As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(InvoiceReference)))
				End Get
			End Property
			Public ReadOnly Property IsApproved As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsApproved)))
				End Get
			End Property
			Public ReadOnly Property IsCompleted As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsCompleted)))
				End Get
			End Property
			Public ReadOnly Property LeadSource As LeadSource.FieldsClass
				Get
					Return New LeadSource.FieldsClass(GetNestedName(NameOf(LeadSource)))
				End Get
			End Property
			Public ReadOnly Property MaximReference As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(MaximReference)))
				End Get
			End Property
			Public ReadOnly Property MultiplierOverride As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(MultiplierOverride)))
				End Get
			End Property
			Public ReadOnly Property NCPReference As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(NCPReference)))
				End Get
			End Property
			Public ReadOnly Property Notes As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Notes)))
				End Get
			End Property
			Public ReadOnly Property OrderNumber As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(OrderNumber)))
				End Get
			End Property
			Public ReadOnly Property PONReference As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PONReference)))
				End Get
			End Property
			''' <summary>
			''' Lets a path continue into SaleDealerAssignment's fields, although
			''' PrimaryDealerAssignment itself is chosen in memory.
			''' </summary>
			Public ReadOnly Property PrimaryDealerAssignment As SaleDealerAssignment.FieldsClass
				Get
					Return New SaleDealerAssignment.FieldsClass(GetNestedName(NameOf(PrimaryDealerAssignment)))
				End Get
			End Property
			Public ReadOnly Property ProductGroup As ProductGroup.FieldsClass
				Get
					Return New ProductGroup.FieldsClass(GetNestedName(NameOf(ProductGroup)))
				End Get
			End Property
			''' <summary>
			''' Passes "Project" into Project's nested constructor, so a condition can reach a
			''' linked project's fields, such as its Title.
			''' </summary>
			Public ReadOnly Property Project As Project.FieldsClass
				Get
					Return New Project.FieldsClass(GetNestedName(NameOf(Project)))
				End Get
			End Property
			Public ReadOnly Property ProjectCoordinator As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(ProjectCoordinator)))
				End Get
			End Property
			Public ReadOnly Property ProjectManager As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(ProjectManager)))
				End Get
			End Property
			Public ReadOnly Property ProvisionedDate As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ProvisionedDate)))
				End Get
			End Property
			Public ReadOnly Property ReadyToOrderOn As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ReadyToOrderOn)))
				End Get
			End Property
			Public ReadOnly Property SaleDate As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SaleDate)))
				End Get
			End Property
			Public ReadOnly Property SaleReadyOn As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SaleReadyOn)))
				End Get
			End Property
			Public ReadOnly Property SolutionCurrentState As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SolutionCurrentState)))
				End Get
			End Property
			Public ReadOnly Property SolutionProposed As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SolutionProposed)))
				End Get
			End Property
			Public ReadOnly Property SolutionRisks As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SolutionRisks)))
				End Get
			End Property
			Public ReadOnly Property Status As SaleStatus.FieldsClass
				Get
					Return New SaleStatus.FieldsClass(GetNestedName(NameOf(Status)))
				End Get
			End Property
			Public ReadOnly Property StatusPayment As SalePaymentStatus.FieldsClass
				Get
					Return New SalePaymentStatus.FieldsClass(GetNestedName(NameOf(StatusPayment)))
				End Get
			End Property
			Public ReadOnly Property SubmissionDate As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SubmissionDate)))
				End Get
			End Property
			Public ReadOnly Property SupportReference As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SupportReference)))
				End Get
			End Property
			Public ReadOnly Property Tasks As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Tasks)))
				End Get
			End Property
			Public ReadOnly Property TechnicalManager As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(TechnicalManager)))
				End Get
			End Property
			Public ReadOnly Property Telemarketer As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(Telemarketer)))
				End Get
			End Property
			Public ReadOnly Property TelemarketerManager As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(TelemarketerManager)))
				End Get
			End Property
			Public ReadOnly Property TotalDealerPayments As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalDealerPayments)))
				End Get
			End Property
			Public ReadOnly Property TotalMaterialsCostPrice As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalMaterialsCostPrice)))
				End Get
			End Property
			Public ReadOnly Property TotalMaterialsGrossProfit As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalMaterialsGrossProfit)))
				End Get
			End Property
			Public ReadOnly Property TotalMaterialsSellPrice As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalMaterialsSellPrice)))
				End Get
			End Property
			Public ReadOnly Property TotalRetailAnnualRevenueProposed As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalRetailAnnualRevenueProposed)))
				End Get
			End Property
			Public ReadOnly Property TotalRetainedEarningsProposed As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalRetainedEarningsProposed)))
				End Get
			End Property
			Public ReadOnly Property TotalSaleCommissionsSubmitted As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalSaleCommissionsSubmitted)))
				End Get
			End Property
			Public ReadOnly Property TRNReference As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TRNReference)))
				End Get
			End Property
			''' <summary>
			''' VendorServices is a collection, so conditions on its items are written as aggregates
			''' over this operand.
			''' </summary>
			Public ReadOnly Property VendorServices As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(VendorServices)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Shared across all sales; it is created on the first read of Fields and then reused.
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
