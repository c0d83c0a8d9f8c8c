Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Each row is a job: whom it is for, who does it, how it is confirmed and billed, and what it
	''' costs. Cost and sell totals combine stored figures (the action totals and the materials sell
	''' total) with sums taken live from the Materials and Expenses collections. GetSummaryText
	''' turns the main fields into plain text.
	''' </summary>
	<Persistent("tblJob")>
	Public Class Job
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>A new job is logged now (the form shows CallDate as "Logged").</summary>
		Public Overrides Sub AfterConstruction()
			' The base runs first so its defaults are in place before CallDate is set. XPO calls
			' AfterConstruction only for objects created in code, not for rows it loads, so a
			' loaded job keeps its stored CallDate. Created is not set here.
			MyBase.AfterConstruction()
			' Uses local clock time, not UTC.
			CallDate = DateTime.Now
		End Sub
		''' <summary>
		''' Collection end of Job-Actions. Its contents do not feed ActionsTotalCostPrice or
		''' ActionsTotalSellPrice anywhere in this class.
		''' </summary>
		<Association("Job-Actions")>
		Public ReadOnly Property Actions As XPCollection(Of Action)
			Get
				Return GetCollection(Of Action)(NameOf(Actions))
			End Get
		End Property
		''' <summary>
		''' Stored, not summed from Actions, unlike the expense totals; nothing in this class
		''' updates it when Actions change.
		''' </summary>
		Private fActionsTotalCostPrice As Decimal
		Public Property ActionsTotalCostPrice As Decimal
			Get
				Return fActionsTotalCostPrice
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(ActionsTotalCostPrice), fActionsTotalCostPrice, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property ActionsTotalGrossProfit As Decimal
			Get
				Return ActionsTotalSellPrice - ActionsTotalCostPrice
			End Get
		End Property
		Private fActionsTotalSellPrice As Decimal
		''' <summary>
		''' Stored like ActionsTotalCostPrice; both enter the job totals as the stored numbers.
		''' </summary>
		Public Property ActionsTotalSellPrice As Decimal
			Get
				Return fActionsTotalSellPrice
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(ActionsTotalSellPrice), fActionsTotalSellPrice, value)
			End Set
		End Property
		Private fBillFromDealer As Dealer
		''' <summary>
		''' A third Dealer reference alongside Dealer and Location; the three are set independently.
		''' </summary>
		Public Property BillFromDealer As Dealer
			Get
				Return fBillFromDealer
			End Get
			Set(value As Dealer)
				SetPropertyValue(NameOf(BillFromDealer), fBillFromDealer, value)
			End Set
		End Property
		Private fBillTo As Entity
		''' <summary>
		''' BillTo and Client are separate Entity references, and setting one does not touch the
		''' other.
		''' </summary>
		Public Property BillTo As Entity
			Get
				Return fBillTo
			End Get
			Set(value As Entity)
				SetPropertyValue(NameOf(BillTo), fBillTo, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property BillToAccountStatusTitle As String
			Get
				Return BillTo?.AccountStatus?.Title
			End Get
		End Property
		Private fCallDate As DateTime
		''' <summary>
		''' AfterConstruction fills this in for new jobs.
		''' </summary>
		Public Property CallDate As DateTime
			Get
				Return fCallDate
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(CallDate), fCallDate, value)
			End Set
		End Property
		Private fCallout_Charge As Decimal
		''' <summary>
		''' The charge and rate fields (Callout, Hour, Minimum, TelAssist, Travel, TravelKM) are
		''' stored as entered; none of them enters TotalSellPrice or TotalCostPrice.
		''' </summary>
		Public Property Callout_Charge As Decimal
			Get
				Return fCallout_Charge
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(Callout_Charge), fCallout_Charge, value)
			End Set
		End Property
		Private fCategory As JobCategory
		Public Property Category As JobCategory
			Get
				Return fCategory
			End Get
			Set(value As JobCategory)
				SetPropertyValue(NameOf(Category), fCategory, value)
			End Set
		End Property
		Private fClient As Entity
		Public Property Client As Entity
			Get
				Return fClient
			End Get
			Set(value As Entity)
				SetPropertyValue(NameOf(Client), fClient, value)
			End Set
		End Property
		Private fClient2AltPhone As String
		Public Property Client2AltPhone As String
			Get
				Return fClient2AltPhone
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Client2AltPhone), fClient2AltPhone, value)
			End Set
		End Property
		Private fClient2Contact As String
		Public Property Client2Contact As String
			Get
				Return fClient2Contact
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Client2Contact), fClient2Contact, value)
			End Set
		End Property
		Private fClient2Email As String
		Public Property Client2Email As String
			Get
				Return fClient2Email
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Client2Email), fClient2Email, value)
			End Set
		End Property
		Private fClient2Fax As String
		Public Property Client2Fax As String
			Get
				Return fClient2Fax
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Client2Fax), fClient2Fax, value)
			End Set
		End Property
		Private fClient2Phone As String
		Public Property Client2Phone As String
			Get
				Return fClient2Phone
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Client2Phone), fClient2Phone, value)
			End Set
		End Property
		Private fClientAltPhone As String
		Public Property ClientAltPhone As String
			Get
				Return fClientAltPhone
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ClientAltPhone), fClientAltPhone, value)
			End Set
		End Property
		Private fClientContact As String
		Public Property ClientContact As String
			Get
				Return fClientContact
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ClientContact), fClientContact, value)
			End Set
		End Property
		Private fClientEmail As String
		Public Property ClientEmail As String
			Get
				Return fClientEmail
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ClientEmail), fClientEmail, value)
			End Set
		End Property
		Private fClientFax As String
		Public Property ClientFax As String
			Get
				Return fClientFax
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ClientFax), fClientFax, value)
			End Set
		End Property
		Private fClientPhone As String
		Public Property ClientPhone As String
			Get
				Return fClientPhone
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ClientPhone), fClientPhone, value)
			End Set
		End Property
		Private fClientReference As String
		''' <summary>
		''' Appears in the summary text only when it is not blank.
		''' </summary>
		Public Property ClientReference As String
			Get
				Return fClientReference
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ClientReference), fClientReference, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property ClientTradingName As String
			Get
				Return Client?.TradingName
			End Get
		End Property
		Private fCompletedDate As DateTime
		''' <summary>
		''' This property cannot be Nothing, so an unset completion date is DateTime.MinValue;
		''' CurrentETA is the one nullable date.
		''' </summary>
		Public Property CompletedDate As DateTime
			Get
				Return fCompletedDate
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(CompletedDate), fCompletedDate, value)
			End Set
		End Property
		Private fConfirmed As Boolean
		''' <summary>
		''' The ConfirmedBy setter also writes this, so it can change without being assigned
		''' directly.
		''' </summary>
		Public Property Confirmed As Boolean
			Get
				Return fConfirmed
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(Confirmed), fConfirmed, value)
			End Set
		End Property
		Private fConfirmedBy As User
		''' <summary>
		''' Assigning a different user makes Confirmed True, and assigning Nothing makes it False;
		''' for example, clearing ConfirmedBy unconfirms the job. The rule is skipped while XPO is
		''' loading (IsLoading), so saved values stay as stored. Assigning the same user again
		''' leaves Confirmed as it is, and ConfirmedOn and ConfirmedWith are never touched here.
		''' </summary>
		Public Property ConfirmedBy As User
			Get
				Return fConfirmedBy
			End Get
			Set(value As User)
				' Confirmed is set first: the job form reads it when ConfirmedBy changes.
				If Not IsLoading AndAlso fConfirmedBy IsNot value Then Confirmed = value IsNot Nothing
				SetPropertyValue(NameOf(ConfirmedBy), fConfirmedBy, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property ConfirmedByFullName As String
			Get
				' Nothing when ConfirmedBy is not set.
				Return ConfirmedBy?.Fullname
			End Get
		End Property
		Private fConfirmedOn As DateTime
		Public Property ConfirmedOn As DateTime
			Get
				Return fConfirmedOn
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(ConfirmedOn), fConfirmedOn, value)
			End Set
		End Property
		Private fConfirmedWith As String
		Public Property ConfirmedWith As String
			Get
				Return fConfirmedWith
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ConfirmedWith), fConfirmedWith, value)
			End Set
		End Property
		Private fCreated As DateTime
		Public Property Created As DateTime
			Get
				Return fCreated
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(Created), fCreated, value)
			End Set
		End Property
		Private fCurrentETA As DateTime?
		''' <summary>
		''' Nullable: Nothing means no ETA, whereas the other dates use DateTime.MinValue for no
		''' date.
		''' </summary>
		Public Property CurrentETA As DateTime?
			Get
				Return fCurrentETA
			End Get
			Set(value As DateTime?)
				SetPropertyValue(NameOf(CurrentETA), fCurrentETA, value)
			End Set
		End Property
		Private fDealer As Dealer
		''' <summary>
		''' Dealer, Location and BillFromDealer are three separate Dealer references.
		''' </summary>
		Public Property Dealer As Dealer
			Get
				Return fDealer
			End Get
			Set(value As Dealer)
				SetPropertyValue(NameOf(Dealer), fDealer, value)
			End Set
		End Property
		''' <summary>
		''' Collection end of Job-Expenses; the three expense totals read it on every access.
		''' </summary>
		<Association("Job-Expenses")>
		Public ReadOnly Property Expenses As XPCollection(Of JobExpense)
			Get
				Return GetCollection(Of JobExpense)(NameOf(Expenses))
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property ExpensesTotalCostPrice As Decimal
			Get
				' Summed from each JobExpense's TotalCostPrice on every read, which loads the
				' collection if it is not loaded yet. An empty collection gives 0, and the result
				' is never stored.
				Return Expenses.Sum(Function(x) x.TotalCostPrice)
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property ExpensesTotalGrossProfit As Decimal
			Get
				' Both operands are live sums; for example, sell 80 and cost 60 give 20.
				Return ExpensesTotalSellPrice - ExpensesTotalCostPrice
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property ExpensesTotalSellPrice As Decimal
			Get
				' The same live sum, taken over each expense's TotalSellPrice.
				Return Expenses.Sum(Function(x) x.TotalSellPrice)
			End Get
		End Property
		Private fFixedTravel As Boolean
		Public Property FixedTravel As Boolean
			Get
				Return fFixedTravel
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(FixedTravel), fFixedTravel, value)
			End Set
		End Property
		Private fHour_Charge As Decimal
		Public Property Hour_Charge As Decimal
			Get
				Return fHour_Charge
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(Hour_Charge), fHour_Charge, value)
			End Set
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
		<NonPersistent>
		Public ReadOnly Property IsMasterJob As Boolean
			Get
				Return MasterJob Is Nothing AndAlso Sale IsNot Nothing
			End Get
		End Property
		Private fLocation As Dealer
		''' <summary>
		''' Location is a Dealer, not an address.
		''' </summary>
		Public Property Location As Dealer
			Get
				Return fLocation
			End Get
			Set(value As Dealer)
				SetPropertyValue(NameOf(Location), fLocation, value)
			End Set
		End Property
		Private fLoggedBy As String
		''' <summary>
		''' A plain string, not a User reference, so it keeps whatever name was written into it.
		''' </summary>
		Public Property LoggedBy As String
			Get
				Return fLoggedBy
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(LoggedBy), fLoggedBy, value)
			End Set
		End Property
		Private fMasterJob As Job
		''' <summary>
		''' A self-reference with no association, so a job has no collection of the jobs that point
		''' at it; IsMasterJob reads this reference.
		''' </summary>
		Public Property MasterJob As Job
			Get
				Return fMasterJob
			End Get
			Set(value As Job)
				SetPropertyValue(NameOf(MasterJob), fMasterJob, value)
			End Set
		End Property
		''' <summary>
		''' Collection end of Job-Materials; only MaterialsTotalCostPrice sums it live.
		''' </summary>
		<Association("Job-Materials")>
		Public ReadOnly Property Materials As XPCollection(Of Material)
			Get
				Return GetCollection(Of Material)(NameOf(Materials))
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property MaterialsTotalCostPrice As Decimal
			Get
				' Live sum over Materials' TotalCostPrice, taken on every read; an empty
				' collection gives 0.
				Return Materials.Sum(Function(m) m.TotalCostPrice)
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property MaterialsTotalGrossProfit As Decimal
			Get
				' Mixes a live cost with the stored sell total; for example, a stored sell of 200
				' with materials costing 80 and 40 gives 80.
				Return MaterialsTotalSellPrice - MaterialsTotalCostPrice
			End Get
		End Property
		Private fMaterialsTotalSellPrice As Decimal
		''' <summary>
		''' Stored, unlike MaterialsTotalCostPrice, so it does not follow changes to Materials on
		''' its own.
		''' </summary>
		Public Property MaterialsTotalSellPrice As Decimal
			Get
				Return fMaterialsTotalSellPrice
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(MaterialsTotalSellPrice), fMaterialsTotalSellPrice, value)
			End Set
		End Property
		Private fMinimum_Charge As Decimal
		Public Property Minimum_Charge As Decimal
			Get
				Return fMinimum_Charge
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(Minimum_Charge), fMinimum_Charge, value)
			End Set
		End Property
		<Association("Job-Notes")>
		Public ReadOnly Property Notes As XPCollection(Of Note)
			Get
				Return GetCollection(Of Note)(NameOf(Notes))
			End Get
		End Property
		Private fQuotedPrice As Decimal
		''' <summary>
		''' Stored apart from the computed totals; TotalSellPrice does not use it.
		''' </summary>
		Public Property QuotedPrice As Decimal
			Get
				Return fQuotedPrice
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(QuotedPrice), fQuotedPrice, value)
			End Set
		End Property
		Private fRequiredBy As DateTime
		''' <summary>
		''' DateTime.MinValue stands for no date; GetSummaryText prints the Required by line only
		''' for later values.
		''' </summary>
		Public Property RequiredBy As DateTime
			Get
				Return fRequiredBy
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(RequiredBy), fRequiredBy, value)
			End Set
		End Property
		Private fSale As Sale
		''' <summary>
		''' A plain reference with no association; IsMasterJob, SalePersonName and SaleTotalPrice
		''' all read through it.
		''' </summary>
		Public Property Sale As Sale
			Get
				Return fSale
			End Get
			Set(value As Sale)
				SetPropertyValue(NameOf(Sale), fSale, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property SalePersonName As String
			Get
				' Each ?. step yields Nothing if the sale, its primary dealer assignment or that
				' assignment's sales person is missing.
				Return Sale?.PrimaryDealerAssignment?.SalePerson?.Fullname
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property SaleTotalPrice As Decimal
			Get
				' Gives 0 when no Sale is set or the sale has no value, so the property always
				' yields a number.
				Return If(Sale?.EstimatedSalePriceContractValue, 0D)
			End Get
		End Property
		Private fSLA As JobSLA
		''' <summary>
		''' The criteria operand for this reference nests JobSLA's own fields.
		''' </summary>
		Public Property SLA As JobSLA
			Get
				Return fSLA
			End Get
			Set(value As JobSLA)
				SetPropertyValue(NameOf(SLA), fSLA, value)
			End Set
		End Property
		Private fSpecialRate As Boolean
		Public Property SpecialRate As Boolean
			Get
				Return fSpecialRate
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(SpecialRate), fSpecialRate, value)
			End Set
		End Property
		Private fStatus As JobStatus
		''' <summary>
		''' GetSummaryText uses its Title in the heading; Nothing leaves that part blank.
		''' </summary>
		Public Property Status As JobStatus
			Get
				Return fStatus
			End Get
			Set(value As JobStatus)
				SetPropertyValue(NameOf(Status), fStatus, value)
			End Set
		End Property
		Private fTechnicianAssigned As User
		''' <summary>
		''' Its Fullname forms the Technician line of the summary; Nothing omits that line.
		''' </summary>
		Public Property TechnicianAssigned As User
			Get
				Return fTechnicianAssigned
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(TechnicianAssigned), fTechnicianAssigned, value)
			End Set
		End Property
		Private fTelAssist_Charge As Decimal
		Public Property TelAssist_Charge As Decimal
			Get
				Return fTelAssist_Charge
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(TelAssist_Charge), fTelAssist_Charge, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property TotalCostPrice As Decimal
			Get
				' Stored action cost plus the live materials and expense sums; for example, 100 +
				' 120 + 60 = 280.
				Return ActionsTotalCostPrice + MaterialsTotalCostPrice + ExpensesTotalCostPrice
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property TotalGrossProfit As Decimal
			Get
				' With a sell total of 500 and the cost of 280 above, the profit is 220.
				Return TotalSellPrice - TotalCostPrice
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property TotalSellPrice As Decimal
			Get
				' Stored action and materials sell totals plus the live expense sum; for example,
				' 300 + 150 + 50 = 500. The *_Charge fields and QuotedPrice are not included.
				Return ActionsTotalSellPrice + MaterialsTotalSellPrice + ExpensesTotalSellPrice
			End Get
		End Property
		Private fTravel_Charge As Decimal
		Public Property Travel_Charge As Decimal
			Get
				Return fTravel_Charge
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(Travel_Charge), fTravel_Charge, value)
			End Set
		End Property
		Private fTravelKM_Charge As Decimal
		Public Property TravelKM_Charge As Decimal
			Get
				Return fTravelKM_Charge
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(TravelKM_Charge), fTravelKM_Charge, value)
			End Set
		End Property
		Private fVendor As Vendor
		''' <summary>
		''' The vendor contact fields below are kept on the job as plain strings, separate from this
		''' Vendor reference.
		''' </summary>
		Public Property Vendor As Vendor
			Get
				Return fVendor
			End Get
			Set(value As Vendor)
				SetPropertyValue(NameOf(Vendor), fVendor, value)
			End Set
		End Property
		Private fVendorContact As String
		Public Property VendorContact As String
			Get
				Return fVendorContact
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(VendorContact), fVendorContact, value)
			End Set
		End Property
		Private fVendorContactAltPhone As String
		Public Property VendorContactAltPhone As String
			Get
				Return fVendorContactAltPhone
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(VendorContactAltPhone), fVendorContactAltPhone, value)
			End Set
		End Property
		Private fVendorContactEmail As String
		Public Property VendorContactEmail As String
			Get
				Return fVendorContactEmail
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(VendorContactEmail), fVendorContactEmail, value)
			End Set
		End Property
		Private fVendorContactFax As String
		Public Property VendorContactFax As String
			Get
				Return fVendorContactFax
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(VendorContactFax), fVendorContactFax, value)
			End Set
		End Property
		Private fVendorContactPhone As String
		Public Property VendorContactPhone As String
			Get
				Return fVendorContactPhone
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(VendorContactPhone), fVendorContactPhone, value)
			End Set
		End Property
		''' <summary>
		''' The parts-sent and parts-arrived values are free text, not dates, so criteria compare
		''' them as strings.
		''' </summary>
		Private fVendorPartsArrived As String
		Public Property VendorPartsArrived As String
			Get
				Return fVendorPartsArrived
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(VendorPartsArrived), fVendorPartsArrived, value)
			End Set
		End Property
		Private fVendorPartsSent As String
		Public Property VendorPartsSent As String
			Get
				Return fVendorPartsSent
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(VendorPartsSent), fVendorPartsSent, value)
			End Set
		End Property
		Private fVendorPartsSentTo As String
		Public Property VendorPartsSentTo As String
			Get
				Return fVendorPartsSentTo
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(VendorPartsSentTo), fVendorPartsSentTo, value)
			End Set
		End Property
		Private fVendorReference As String
		Public Property VendorReference As String
			Get
				Return fVendorReference
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(VendorReference), fVendorReference, value)
			End Set
		End Property
		''' <summary>
		''' Collection end of Job-WorkItems; GetSummaryText lists one line for each item.
		''' </summary>
		<Association("Job-WorkItems")>
		Public ReadOnly Property WorkItems As XPCollection(Of JobItem)
			Get
				Return GetCollection(Of JobItem)(NameOf(WorkItems))
			End Get
		End Property
		''' <summary>Plain-text summary of the job (client, contact, dates, status and work items) for the clipboard and appointments.</summary>
		Public Function GetSummaryText() As String
			' Lines come in a fixed order: the heading first; then the client, contact,
			' required-by, technician and reference lines, each only when its data is present;
			' then one line per work item.
			Dim text As New Text.StringBuilder
			' A missing Category or Status prints as empty; for example, job 12 with status Open
			' and no category gives "Job #12:  - Open".
			text.AppendLine($"Job #{ID}: {Category?.Title} - {Status?.Title}")
			' Prints TradingName and Address as they stand; a Nothing Address leaves nothing after
			' the comma.
			If Client IsNot Nothing Then text.AppendLine($"Client: {Client.TradingName}, {Client.Address}")
			' A blank or whitespace-only contact skips the line. TrimEnd removes the trailing
			' spaces left by an empty phone or email, but an empty phone between the contact and
			' the email still leaves two spaces inside the line.
			If Not String.IsNullOrWhiteSpace(ClientContact) Then text.AppendLine($"Contact: {ClientContact} {ClientPhone} {ClientEmail}".TrimEnd())
			' Printed with the g format, which uses the current culture's short date and short
			' time.
			If RequiredBy > DateTime.MinValue Then text.AppendLine($"Required by: {RequiredBy:g}")
			If TechnicianAssigned IsNot Nothing Then text.AppendLine($"Technician: {TechnicianAssigned.Fullname}")
			If Not String.IsNullOrWhiteSpace(ClientReference) Then text.AppendLine($"Client reference: {ClientReference}")
			' Enumerating WorkItems loads the collection if it is not loaded yet.
			For Each item In WorkItems
				text.AppendLine($"- {item.Note}")
			Next
			' TrimEnd drops the newline left by the last AppendLine, so the text has no trailing
			' line break; a job with only the heading returns just that one line.
			Return text.ToString().TrimEnd()
		End Function
		''' <summary>
		''' Typed criteria operands for Job. Scalar properties return an OperandProperty and
		''' references return the target class's FieldsClass, so paths chain; for example,
		''' Job.Fields.Client gives Entity operands nested under Client.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			''' <summary>
			''' Actions, Materials and WorkItems are exposed as plain operands, not as nested
			''' FieldsClass objects.
			''' </summary>
			Public ReadOnly Property Actions As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Actions)))
				End Get
			End Property
			Public ReadOnly Property ActionsTotalCostPrice As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ActionsTotalCostPrice)))
				End Get
			End Property
			Public ReadOnly Property ActionsTotalGrossProfit As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ActionsTotalGrossProfit)))
				End Get
			End Property
			Public ReadOnly Property ActionsTotalSellPrice As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ActionsTotalSellPrice)))
				End Get
			End Property
			''' <summary>
			''' Each read returns a new nested FieldsClass prefixed with the path so far, so a
			''' Dealer field reached from here is addressed through BillFromDealer.
			''' </summary>
			Public ReadOnly Property BillFromDealer As Dealer.FieldsClass
				Get
					Return New Dealer.FieldsClass(GetNestedName(NameOf(BillFromDealer)))
				End Get
			End Property
			Public ReadOnly Property BillTo As Entity.FieldsClass
				Get
					Return New Entity.FieldsClass(GetNestedName(NameOf(BillTo)))
				End Get
			End Property
			Public ReadOnly Property BillToAccountStatusTitle As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(BillToAccountStatusTitle)))
				End Get
			End Property
			Public ReadOnly Property CallDate As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(CallDate)))
				End Get
			End Property
			Public ReadOnly Property Callout_Charge As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Callout_Charge)))
				End Get
			End Property
			Public ReadOnly Property Category As JobCategory.FieldsClass
				Get
					Return New JobCategory.FieldsClass(GetNestedName(NameOf(Category)))
				End Get
			End Property
			Public ReadOnly Property Client As Entity.FieldsClass
				Get
					Return New Entity.FieldsClass(GetNestedName(NameOf(Client)))
				End Get
			End Property
			Public ReadOnly Property Client2AltPhone As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Client2AltPhone)))
				End Get
			End Property
			Public ReadOnly Property Client2Contact As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Client2Contact)))
				End Get
			End Property
			Public ReadOnly Property Client2Email As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Client2Email)))
				End Get
			End Property
			Public ReadOnly Property Client2Fax As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Client2Fax)))
				End Get
			End Property
			Public ReadOnly Property Client2Phone As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Client2Phone)))
				End Get
			End Property
			Public ReadOnly Property ClientAltPhone As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ClientAltPhone)))
				End Get
			End Property
			Public ReadOnly Property ClientContact As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ClientContact)))
				End Get
			End Property
			Public ReadOnly Property ClientEmail As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ClientEmail)))
				End Get
			End Property
			Public ReadOnly Property ClientFax As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ClientFax)))
				End Get
			End Property
			Public ReadOnly Property ClientPhone As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ClientPhone)))
				End Get
			End Property
			Public ReadOnly Property ClientReference As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ClientReference)))
				End Get
			End Property
			Public ReadOnly Property ClientTradingName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ClientTradingName)))
				End Get
			End Property
			Public ReadOnly Property CompletedDate As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(CompletedDate)))
				End Get
			End Property
			Public ReadOnly Property Confirmed As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Confirmed)))
				End Get
			End Property
			''' <summary>
			''' ConfirmedBy and TechnicianAssigned both nest User operands, each under its own path.
			''' </summary>
			Public ReadOnly Property ConfirmedBy As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(ConfirmedBy)))
				End Get
			End Property
			Public ReadOnly Property ConfirmedByFullName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ConfirmedByFullName)))
				End Get
			End Property
			Public ReadOnly Property ConfirmedOn As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ConfirmedOn)))
				End Get
			End Property
			Public ReadOnly Property ConfirmedWith As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ConfirmedWith)))
				End Get
			End Property
			Public ReadOnly Property CurrentETA As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(CurrentETA)))
				End Get
			End Property
			Public ReadOnly Property Dealer As Dealer.FieldsClass
				Get
					Return New Dealer.FieldsClass(GetNestedName(NameOf(Dealer)))
				End Get
			End Property
			Public ReadOnly Property ExpensesTotalCostPrice As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ExpensesTotalCostPrice)))
				End Get
			End Property
			Public ReadOnly Property ExpensesTotalGrossProfit As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ExpensesTotalGrossProfit)))
				End Get
			End Property
			Public ReadOnly Property ExpensesTotalSellPrice As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ExpensesTotalSellPrice)))
				End Get
			End Property
			Public ReadOnly Property FixedTravel As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(FixedTravel)))
				End Get
			End Property
			Public ReadOnly Property Hour_Charge As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Hour_Charge)))
				End Get
			End Property
			Public ReadOnly Property InvoiceReference As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(InvoiceReference)))
				End Get
			End Property
			Public ReadOnly Property IsMasterJob As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsMasterJob)))
				End Get
			End Property
			Public ReadOnly Property LoggedBy As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(LoggedBy)))
				End Get
			End Property
			''' <summary>
			''' Returns Job's own FieldsClass, so criteria can follow MasterJob into its fields,
			''' such as MasterJob.Status.
			''' </summary>
			Public ReadOnly Property MasterJob As Job.FieldsClass
				Get
					Return New Job.FieldsClass(GetNestedName(NameOf(MasterJob)))
				End Get
			End Property
			Public ReadOnly Property Materials As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Materials)))
				End Get
			End Property
			Public ReadOnly Property MaterialsTotalCostPrice As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(MaterialsTotalCostPrice)))
				End Get
			End Property
			Public ReadOnly Property MaterialsTotalGrossProfit As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(MaterialsTotalGrossProfit)))
				End Get
			End Property
			Public ReadOnly Property MaterialsTotalSellPrice As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(MaterialsTotalSellPrice)))
				End Get
			End Property
			Public ReadOnly Property Minimum_Charge As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Minimum_Charge)))
				End Get
			End Property
			Public ReadOnly Property QuotedPrice As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(QuotedPrice)))
				End Get
			End Property
			Public ReadOnly Property RequiredBy As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(RequiredBy)))
				End Get
			End Property
			''' <summary>
			''' Sale's FieldsClass lets criteria reach the linked sale's properties through the Sale
			''' path.
			''' </summary>
			Public ReadOnly Property Sale As Sale.FieldsClass
				Get
					Return New Sale.FieldsClass(GetNestedName(NameOf(Sale)))
				End Get
			End Property
			Public ReadOnly Property SalePersonName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SalePersonName)))
				End Get
			End Property
			Public ReadOnly Property SaleTotalPrice As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SaleTotalPrice)))
				End Get
			End Property
			Public ReadOnly Property SLA As JobSLA.FieldsClass
				Get
					Return New JobSLA.FieldsClass(GetNestedName(NameOf(SLA)))
				End Get
			End Property
			Public ReadOnly Property SpecialRate As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SpecialRate)))
				End Get
			End Property
			Public ReadOnly Property Status As JobStatus.FieldsClass
				Get
					Return New JobStatus.FieldsClass(GetNestedName(NameOf(Status)))
				End Get
			End Property
			Public ReadOnly Property TechnicianAssigned As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(TechnicianAssigned)))
				End Get
			End Property
			Public ReadOnly Property TelAssist_Charge As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TelAssist_Charge)))
				End Get
			End Property
			Public ReadOnly Property TotalCostPrice As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalCostPrice)))
				End Get
			End Property
			Public ReadOnly Property TotalGrossProfit As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalGrossProfit)))
				End Get
			End Property
			Public ReadOnly Property TotalSellPrice As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalSellPrice)))
				End Get
			End Property
			Public ReadOnly Property Travel_Charge As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Travel_Charge)))
				End Get
			End Property
			Public ReadOnly Property TravelKM_Charge As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TravelKM_Charge)))
				End Get
			End Property
			Public ReadOnly Property Vendor As Vendor.FieldsClass
				Get
					Return New Vendor.FieldsClass(GetNestedName(NameOf(Vendor)))
				End Get
			End Property
			Public ReadOnly Property VendorContact As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(VendorContact)))
				End Get
			End Property
			Public ReadOnly Property VendorContactAltPhone As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(VendorContactAltPhone)))
				End Get
			End Property
			Public ReadOnly Property VendorContactEmail As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(VendorContactEmail)))
				End Get
			End Property
			Public ReadOnly Property VendorContactFax As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(VendorContactFax)))
				End Get
			End Property
			Public ReadOnly Property VendorContactPhone As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(VendorContactPhone)))
				End Get
			End Property
			Public ReadOnly Property VendorPartsArrived As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(VendorPartsArrived)))
				End Get
			End Property
			Public ReadOnly Property VendorPartsSent As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(VendorPartsSent)))
				End Get
			End Property
			Public ReadOnly Property VendorPartsSentTo As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(VendorPartsSentTo)))
				End Get
			End Property
			Public ReadOnly Property VendorReference As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(VendorReference)))
				End Get
			End Property
			Public ReadOnly Property WorkItems As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(WorkItems)))
				End Get
			End Property
		End Class
		Private Shared _fields As FieldsClass
		''' <summary>
		''' Shadows BaseObject.Fields, so Job.Fields returns this larger FieldsClass.
		''' </summary>
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				' Made on first read and kept in the shared field, so later callers get the same
				' instance.
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
