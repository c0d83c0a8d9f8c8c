Imports System.ComponentModel
Imports Belnorex.xUi

''' <summary>Notes of a record (Sale, Job, Client, Partner, User, Project, Supplier): lists, adds and edits them.</summary>
Public Class BelnorexGridNoteList
	Inherits BelnorexRecordGrid

	Protected Overrides ReadOnly Property PreferredColumns As String()
		Get
			Return {"CreatedOn", "NoteBy", "Category", "Notes", "ReminderDue", "ReminderFor", "ReminderAction"}
		End Get
	End Property

	Protected Overrides ReadOnly Property PreferredEditProperties As String()
		Get
			Return {"Category", "Notes", "InternalOnly", "ReminderDue", "ReminderFor", "ReminderAction"}
		End Get
	End Property

	Protected Overrides Function CreateRecord() As Object
		Dim note = MyBase.CreateRecord()
		' CurrentUserAs is passed as a callback rather than called here; like the Site callback in
		' BelnorexGridVendorServiceQualification, it is handed a Type and returns the value to
		' store.
		SetIfEmpty(note, "NoteBy", AddressOf CurrentUserAs)
		Return note
	End Function

	''' <summary>Selects the note (a Note or its id) in the list.</summary>
	Public Sub MakeNoteVisible(note As Object)
		' An Integer argument is taken as the note's id and no object is passed along; any other
		' argument is a note object, sent both as itself and through IdOf, so MakeRecordVisible
		' receives its id and the object.
		MakeRecordVisible(IdOf(note), If(TypeOf note Is Integer, Nothing, note))
	End Sub
End Class

''' <summary>Materials (parts) of a sale, job, mobile contract or purchase order.</summary>
Public Class BelnorexGridMaterial
	Inherits BelnorexRecordGrid

	Public Enum GridMaterialModeEnum
		Standard
		Job
		Purchase
	End Enum

	''' <summary>
	''' Chooses which column set PreferredColumns returns. It is read each time the property is
	''' asked, so the columns follow the Mode in force at that moment.
	''' </summary>
	Public Property Mode As GridMaterialModeEnum = GridMaterialModeEnum.Standard

	''' <summary>Optional factory for new materials; by default a new Material in the collection's session.</summary>
	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property NewMaterial As Func(Of Object)

	Protected Overrides ReadOnly Property PreferredColumns As String()
		Get
			' Purchase shows ordered, arrived and back-ordered quantities and cost. Job shows the
			' allocated quantity. Standard, and any other value, falls to Case Else with ordered
			' and arrived quantities.
			Select Case Mode
				Case GridMaterialModeEnum.Purchase
					Return {"Part", "Description", "QuantityOrdered", "QuantityArrived", "QuantityBackOrdered", "TotalCostPrice", "Comment"}
				Case GridMaterialModeEnum.Job
					Return {"Part", "Description", "Quantity", "QuantityAllocated", "PurchaseOrder", "Comment"}
				Case Else
					Return {"Part", "Description", "Quantity", "QuantityOrdered", "QuantityArrived", "PurchaseOrder", "Comment"}
			End Select
		End Get
	End Property

	Protected Overrides ReadOnly Property PreferredEditProperties As String()
		Get
			' Unlike the columns, the editable properties do not depend on Mode, so a Job grid can
			' still edit ordered and arrived quantities that it does not show.
			Return {"Part", "Description", "Quantity", "QuantityOrdered", "QuantityArrived", "QuantityBackOrdered", "Comment"}
		End Get
	End Property

	Protected Overrides Function CreateRecord() As Object
		' A supplied factory replaces the base record entirely; nothing the base CreateRecord
		' would set is applied to its result.
		If NewMaterial IsNot Nothing Then Return NewMaterial.Invoke()
		Return MyBase.CreateRecord()
	End Function
End Class

Namespace xUi
	''' <summary>Task values (ItemValue) of a sale, project or task template.</summary>
	Public Class BelnorexGridItemValue
		Inherits BelnorexRecordGrid
		Protected Overrides ReadOnly Property PreferredColumns As String()
			Get
				Return {"TaskType", "Value", "IsCompleted", "IsCompletedString", "CompletedOn", "Comment"}
			End Get
		End Property
	End Class
End Namespace

''' <summary>Actions (technician visits/work) of a job.</summary>
Public Class BelnorexGridAction
	Inherits BelnorexRecordGrid
	Protected Overrides ReadOnly Property PreferredColumns As String()
		Get
			Return {"ActionDate", "Technician", "Category", "Description", "Hours", "Comment"}
		End Get
	End Property
End Class

''' <summary>Expenses of a job.</summary>
Public Class BelnorexGridExpense
	Inherits BelnorexRecordGrid
	Protected Overrides ReadOnly Property PreferredColumns As String()
		Get
			Return {"Description", "Quantity", "CostPrice", "SellPrice", "Comment"}
		End Get
	End Property
End Class

''' <summary>Assets (installed products) of a client.</summary>
Public Class BelnorexGridAsset
	Inherits BelnorexRecordGrid
	Protected Overrides ReadOnly Property PreferredColumns As String()
		Get
			Return {"Product", "SerialNumber", "Description", "InstalledOn", "Comment"}
		End Get
	End Property
End Class

''' <summary>Site notes of a client.</summary>
Public Class BelnorexGridClientSiteNote
	Inherits BelnorexRecordGrid
	Protected Overrides ReadOnly Property PreferredColumns As String()
		Get
			Return {"CreatedOn", "Title", "Note", "Notes", "Comment"}
		End Get
	End Property
End Class

''' <summary>Remote-access details of a client.</summary>
Public Class BelnorexGridClientRemoteAccess
	Inherits BelnorexRecordGrid
	Protected Overrides ReadOnly Property PreferredColumns As String()
		Get
			Return {"Title", "Type", "Address", "Username", "Comment"}
		End Get
	End Property
End Class

''' <summary>Interest levels of a client (per product group, dealer, lead source).</summary>
Public Class BelnorexGridInterestLevels
	Inherits BelnorexRecordGrid
	Protected Overrides ReadOnly Property PreferredColumns As String()
		Get
			Return {"ProductGroup", "InterestLevel", "Dealer", "LeadSource", "FollowUpOn", "Comment"}
		End Get
	End Property
End Class

''' <summary>Contacts of a supplier.</summary>
Public Class BelnorexGridContact
	Inherits BelnorexRecordGrid
	Protected Overrides ReadOnly Property PreferredColumns As String()
		Get
			Return {"FullName", "Fullname", "Position", "PhoneNumber", "Mobile", "EmailAddress", "Comment"}
		End Get
	End Property
End Class

''' <summary>Call plans of a sale.</summary>
Public Class BelnorexGridCallPlan
	Inherits BelnorexRecordGrid

	Public Property AllowNew As Boolean = True
	Public Property AllowQuickEdit As Boolean = True
	Public Property LastPaymentDate As Date
	Public Property ReconciliationMode As Boolean
	Public Property ShowGrossProfit As Boolean = True
	Public Property ShowSoldOn As Boolean

	''' <summary>
	''' Adding is governed only by AllowNew, which defaults to True.
	''' </summary>
	Protected Overrides ReadOnly Property AllowAdd As Boolean
		Get
			Return AllowNew
		End Get
	End Property

	Protected Overrides ReadOnly Property PreferredColumns As String()
		Get
			Dim cols As New List(Of String) From {"Product", "ProductDescription", "OrderNumber", "StartDate", "EndDate", "InstallmentAmount", "InstallmentCount", "TotalAmount", "PaidUpTo", "IsCancelled"}
			' SignedOn goes in front of everything and the gross profit pair at the end, so with
			' both flags set the list holds 13 columns starting with SignedOn.
			If ShowSoldOn Then cols.Insert(0, "SignedOn")
			If ShowGrossProfit Then cols.AddRange({"RepGrossProfit", "TotalRepGrossProfit"})
			Return cols.ToArray
		End Get
	End Property

	Protected Overrides Function IncludeRecord(record As Object) As Boolean
		' The base filter runs first, so the payment check can only remove more rows, never bring
		' back one the base excluded.
		If Not MyBase.IncludeRecord(record) Then Return False
		' Outside reconciliation, or while LastPaymentDate still holds Date.MinValue (the default
		' of an unassigned Date), every row the base accepts is kept.
		If Not ReconciliationMode OrElse LastPaymentDate = Date.MinValue Then Return True
		Dim paid = GetPathValue(record, "PaidUpTo")
		' A plan whose PaidUpTo is not a Date, for example Nothing, is kept. A dated one is kept
		' only if strictly before LastPaymentDate, so a plan paid up to exactly that day is
		' dropped.
		Return Not TypeOf paid Is Date OrElse CDate(paid) < LastPaymentDate
	End Function

	''' <summary>A saved call plan opens in its own form (frmCallplan); quick edit is for one not yet saved.</summary>
	Protected Overrides Sub OpenRecord(record As Object)
		' An id above zero marks a saved plan; anything else, such as zero for a new one, goes to
		' the base OpenRecord.
		If GetId(record) > 0 Then
			DefaultFormHandler.Handler.OpenDetailForm(Of Data.Objects.CallPlan)(GetId(record))
		Else
			MyBase.OpenRecord(record)
		End If
	End Sub
End Class

''' <summary>Vendor services (ordered products/services) of a sale.</summary>
Public Class BelnorexGridVendorService
	Inherits BelnorexRecordGrid

	''' <summary>
	''' Backing field for ShowMobile; it is True by default, so the service number column shows
	''' unless turned off.
	''' </summary>
	Private fShowMobile As Boolean = True
	Public Property AllowNew As Boolean = True
	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property DealerCommissionView As Object
	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property DealerPaymentView As Object
	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property VendorCommissionView As Object
	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property VendorPaymentView As Object

	''' <summary>Shows the service number column (mobile services).</summary>
	Public Property ShowMobile As Boolean
		Get
			Return fShowMobile
		End Get
		Set(value As Boolean)
			fShowMobile = value
			' Collection is assigned to itself so that whatever its setter does on assignment runs
			' again with the new flag in place.
			Collection = Collection
		End Set
	End Property

	Protected Overrides ReadOnly Property AllowAdd As Boolean
		Get
			Return AllowNew
		End Get
	End Property

	Protected Overrides ReadOnly Property PreferredColumns As String()
		Get
			Dim cols As New List(Of String) From {"Site", "Product", "Quantity", "OrderNumber", "OrderLineNumber", "ReferenceNumber", "SubmissionDate", "ProvisionedDate", "IsSubmitted", "IsCompleted", "IsCancelled"}
			' ServiceNumber goes at index 2, after Site and Product and ahead of Quantity.
			If fShowMobile Then cols.Insert(2, "ServiceNumber")
			Return cols.ToArray
		End Get
	End Property
End Class

''' <summary>Qualifications of a sale's sites.</summary>
Public Class BelnorexGridVendorServiceQualification
	Inherits BelnorexRecordGrid

	''' <summary>The sale's sites; a new qualification starts on the first one.</summary>
	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property SiteCollection As Object

	Protected Overrides ReadOnly Property PreferredColumns As String()
		Get
			Return {"Site", "Category", "Status", "StatusLastChanged", "IsSubmitted", "SubmissionReference", "SubmittedOn", "IsCompleted", "CompletedOn"}
		End Get
	End Property

	Protected Overrides Function CreateRecord() As Object
		Dim q = MyBase.CreateRecord()
		' firstSite is Nothing when no SiteCollection is set or it is empty; otherwise it is the
		' first item in the collection's own order.
		Dim firstSite = If(SiteCollection Is Nothing, Nothing, DirectCast(SiteCollection, IEnumerable).Cast(Of Object).FirstOrDefault)
		' The callback returns firstSite only if it is an instance of the Type it is given, and
		' Nothing otherwise, so a site of the wrong type is not handed over for the qualification.
		If firstSite IsNot Nothing Then SetIfEmpty(q, "Site", Function(t) If(t.IsInstanceOfType(firstSite), firstSite, Nothing))
		Return q
	End Function
End Class

''' <summary>Mobile contracts of a sale; a saved contract opens in its own form.</summary>
Public Class BelnorexGridSaleMobileContract
	Inherits BelnorexRecordGrid

	Protected Overrides ReadOnly Property PreferredColumns As String()
		Get
			Return {"ContractDate", "MobileNumber", "Category", "Plan", "PlanTerm", "Phone", "PhoneSerialNumber", "TotalSellPriceInc", "TotalGrossProfit"}
		End Get
	End Property

	Protected Overrides Sub OpenRecord(record As Object)
		' Same split as for call plans: only a record with a positive id opens in its own form,
		' and a new one goes through the base OpenRecord.
		If GetId(record) > 0 Then
			DefaultFormHandler.Handler.OpenDetailForm(Of Data.Objects.MobileContract)(GetId(record))
		Else
			MyBase.OpenRecord(record)
		End If
	End Sub
End Class
