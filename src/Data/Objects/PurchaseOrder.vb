Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Maps PurchaseOrder to tblPurchaseOrder. An order keeps bill-to and ship-to dealer references
	''' next to flat text copies of address and contact details, plus a supplier, a payment type, a
	''' status and its materials.
	''' </summary>
	<Persistent("tblPurchaseOrder")>
	Public Class PurchaseOrder
		Inherits BaseObject
		''' <summary>
		''' XPO calls this constructor with the owning session when it creates or loads an order.
		''' </summary>
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' BillTo and the BillTo* text fields are stored independently: setting BillTo copies
		''' nothing into them, and editing them leaves the Dealer row untouched. Every setter here
		''' goes through SetPropertyValue, which is what marks the order as changed for saving.
		''' </summary>
		Private fBillTo As Dealer
		Public Property BillTo As Dealer
			Get
				Return fBillTo
			End Get
			Set(value As Dealer)
				SetPropertyValue(NameOf(BillTo), fBillTo, value)
			End Set
		End Property
		''' <summary>
		''' Stored as plain text, with no format check in this class; the same holds for the phone,
		''' fax, e-mail and postcode fields.
		''' </summary>
		Private fBillToABN As String
		Public Property BillToABN As String
			Get
				Return fBillToABN
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(BillToABN), fBillToABN, value)
			End Set
		End Property
		Private fBillToAddress1 As String
		Public Property BillToAddress1 As String
			Get
				Return fBillToAddress1
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(BillToAddress1), fBillToAddress1, value)
			End Set
		End Property
		Private fBillToAddress2 As String
		Public Property BillToAddress2 As String
			Get
				Return fBillToAddress2
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(BillToAddress2), fBillToAddress2, value)
			End Set
		End Property
		Private fBillToCompany As String
		Public Property BillToCompany As String
			Get
				Return fBillToCompany
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(BillToCompany), fBillToCompany, value)
			End Set
		End Property
		Private fBillToContact As String
		Public Property BillToContact As String
			Get
				Return fBillToContact
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(BillToContact), fBillToContact, value)
			End Set
		End Property
		Private fBillToEMail As String
		Public Property BillToEMail As String
			Get
				Return fBillToEMail
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(BillToEMail), fBillToEMail, value)
			End Set
		End Property
		Private fBillToFax As String
		Public Property BillToFax As String
			Get
				Return fBillToFax
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(BillToFax), fBillToFax, value)
			End Set
		End Property
		Private fBillToPhone As String
		Public Property BillToPhone As String
			Get
				Return fBillToPhone
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(BillToPhone), fBillToPhone, value)
			End Set
		End Property
		Private fBillToPostCode As String
		Public Property BillToPostCode As String
			Get
				Return fBillToPostCode
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(BillToPostCode), fBillToPostCode, value)
			End Set
		End Property
		Private fBillToState As String
		Public Property BillToState As String
			Get
				Return fBillToState
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(BillToState), fBillToState, value)
			End Set
		End Property
		Private fBillToSuburb As String
		Public Property BillToSuburb As String
			Get
				Return fBillToSuburb
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(BillToSuburb), fBillToSuburb, value)
			End Set
		End Property
		''' <summary>
		''' Free-text note kept alongside Status; nothing in this class derives or clears it.
		''' </summary>
		Private fEtaComment As String
		Public Property EtaComment As String
			Get
				Return fEtaComment
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(EtaComment), fEtaComment, value)
			End Set
		End Property
		''' <summary>
		''' XPO pairs this collection with the member on Material that carries
		''' "PurchaseOrder-Materials". Sale.Materials uses the separate name "Sale-Materials", so
		''' the two collections are kept through different links.
		''' </summary>
		<Association("PurchaseOrder-Materials")>
		Public ReadOnly Property Materials As XPCollection(Of Material)
			Get
				Return GetCollection(Of Material)(NameOf(Materials))
			End Get
		End Property
		''' <summary>
		''' A reference to a PurchaseOrderPaymentType row rather than an enum, so the set of payment
		''' types and their titles live in that table.
		''' </summary>
		Private fPaymentType As PurchaseOrderPaymentType
		Public Property PaymentType As PurchaseOrderPaymentType
			Get
				Return fPaymentType
			End Get
			Set(value As PurchaseOrderPaymentType)
				SetPropertyValue(NameOf(PaymentType), fPaymentType, value)
			End Set
		End Property
		''' <summary>
		''' ShipTo relates to the ShipTo* text fields the same way BillTo relates to its own:
		''' nothing is copied in either direction.
		''' </summary>
		Private fShipTo As Dealer
		Public Property ShipTo As Dealer
			Get
				Return fShipTo
			End Get
			Set(value As Dealer)
				SetPropertyValue(NameOf(ShipTo), fShipTo, value)
			End Set
		End Property
		Private fShipToAddress1 As String
		Public Property ShipToAddress1 As String
			Get
				Return fShipToAddress1
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ShipToAddress1), fShipToAddress1, value)
			End Set
		End Property
		Private fShipToAddress2 As String
		Public Property ShipToAddress2 As String
			Get
				Return fShipToAddress2
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ShipToAddress2), fShipToAddress2, value)
			End Set
		End Property
		Private fShipToCompany As String
		Public Property ShipToCompany As String
			Get
				Return fShipToCompany
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ShipToCompany), fShipToCompany, value)
			End Set
		End Property
		Private fShipToContact As String
		Public Property ShipToContact As String
			Get
				Return fShipToContact
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ShipToContact), fShipToContact, value)
			End Set
		End Property
		''' <summary>
		''' NonPersistent, so there is no column; the value is rebuilt from the ship-to fields on
		''' every read.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property ShipToFullAddress As String
			Get
				' Suburb, state and postcode are joined with spaces and trimmed, then every part
				' that is not blank is joined with ", ". With address 1 "1 Main St", no address 2,
				' suburb "Town", state "ST" and postcode "1000", the result is "1 Main St, Town ST
				' 1000". If suburb, state and postcode are all empty, the third part trims to ""
				' and is dropped; if everything is empty, the result is "". A missing state
				' between a set suburb and postcode leaves two spaces inside that part, because
				' Trim only cuts the ends.
				Return String.Join(", ", {ShipToAddress1, ShipToAddress2, $"{ShipToSuburb} {ShipToState} {ShipToPostCode}".Trim()}.Where(Function(s) Not String.IsNullOrWhiteSpace(s)))
			End Get
		End Property
		Private fShipToPhone As String
		Public Property ShipToPhone As String
			Get
				Return fShipToPhone
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ShipToPhone), fShipToPhone, value)
			End Set
		End Property
		Private fShipToPostCode As String
		Public Property ShipToPostCode As String
			Get
				Return fShipToPostCode
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ShipToPostCode), fShipToPostCode, value)
			End Set
		End Property
		Private fShipToState As String
		Public Property ShipToState As String
			Get
				Return fShipToState
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ShipToState), fShipToState, value)
			End Set
		End Property
		Private fShipToSuburb As String
		Public Property ShipToSuburb As String
			Get
				Return fShipToSuburb
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ShipToSuburb), fShipToSuburb, value)
			End Set
		End Property
		''' <summary>
		''' Points at a PurchaseOrderStatus row; whether an order counts as closed is read from that
		''' row's IsClosed, not stored on the order.
		''' </summary>
		Private fStatus As PurchaseOrderStatus
		Public Property Status As PurchaseOrderStatus
			Get
				Return fStatus
			End Get
			Set(value As PurchaseOrderStatus)
				SetPropertyValue(NameOf(Status), fStatus, value)
			End Set
		End Property
		''' <summary>
		''' The supplier the order is placed with; like the other references, it is Nothing until
		''' assigned.
		''' </summary>
		Private fSupplier As Supplier
		Public Property Supplier As Supplier
			Get
				Return fSupplier
			End Get
			Set(value As Supplier)
				SetPropertyValue(NameOf(Supplier), fSupplier, value)
			End Set
		End Property
		''' <summary>
		''' Criteria helpers. Plain values come back as OperandProperty, while the references
		''' BillTo, ShipTo, PaymentType, Status and Supplier come back as their type's FieldsClass.
		''' That lets a condition reach into them, as Fields.Status.IsClosed does.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			''' <summary>
			''' Root constructor, used by Fields; property names are used without a prefix.
			''' </summary>
			Public Sub New()
				MyBase.New()
			End Sub
			''' <summary>
			''' Nested constructor; the name passed in becomes the prefix of every path this
			''' instance builds.
			''' </summary>
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property BillTo As Dealer.FieldsClass
				Get
					Return New Dealer.FieldsClass(GetNestedName(NameOf(BillTo)))
				End Get
			End Property
			Public ReadOnly Property BillToABN As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(BillToABN)))
				End Get
			End Property
			Public ReadOnly Property BillToAddress1 As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(BillToAddress1)))
				End Get
			End Property
			Public ReadOnly Property BillToAddress2 As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(BillToAddress2)))
				End Get
			End Property
			Public ReadOnly Property BillToCompany As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(BillToCompany)))
				End Get
			End Property
			Public ReadOnly Property BillToContact As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(BillToContact)))
				End Get
			End Property
			Public ReadOnly Property BillToEMail As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(BillToEMail)))
				End Get
			End Property
			Public ReadOnly Property BillToFax As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(BillToFax)))
				End Get
			End Property
			Public ReadOnly Property BillToPhone As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(BillToPhone)))
				End Get
			End Property
			Public ReadOnly Property BillToPostCode As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(BillToPostCode)))
				End Get
			End Property
			Public ReadOnly Property BillToState As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(BillToState)))
				End Get
			End Property
			Public ReadOnly Property BillToSuburb As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(BillToSuburb)))
				End Get
			End Property
			Public ReadOnly Property EtaComment As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(EtaComment)))
				End Get
			End Property
			''' <summary>
			''' Materials is a collection, so this operand names the collection as a whole;
			''' conditions on its items are written as aggregates over it.
			''' </summary>
			Public ReadOnly Property Materials As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Materials)))
				End Get
			End Property
			''' <summary>
			''' PurchaseOrderPaymentType.FieldsClass declares no members of its own, so only what it
			''' inherits from BaseObject.FieldsClass is reachable along this path.
			''' </summary>
			Public ReadOnly Property PaymentType As PurchaseOrderPaymentType.FieldsClass
				Get
					Return New PurchaseOrderPaymentType.FieldsClass(GetNestedName(NameOf(PaymentType)))
				End Get
			End Property
			Public ReadOnly Property ShipTo As Dealer.FieldsClass
				Get
					Return New Dealer.FieldsClass(GetNestedName(NameOf(ShipTo)))
				End Get
			End Property
			Public ReadOnly Property ShipToAddress1 As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ShipToAddress1)))
				End Get
			End Property
			Public ReadOnly Property ShipToAddress2 As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ShipToAddress2)))
				End Get
			End Property
			Public ReadOnly Property ShipToCompany As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ShipToCompany)))
				End Get
			End Property
			Public ReadOnly Property ShipToContact As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ShipToContact)))
				End Get
			End Property
			''' <summary>
			''' ShipToFullAddress is NonPersistent, so this operand names a value with no column
			''' behind it.
			''' </summary>
			Public ReadOnly Property ShipToFullAddress As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ShipToFullAddress)))
				End Get
			End Property
			Public ReadOnly Property ShipToPhone As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ShipToPhone)))
				End Get
			End Property
			Public ReadOnly Property ShipToPostCode As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ShipToPostCode)))
				End Get
			End Property
			Public ReadOnly Property ShipToState As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ShipToState)))
				End Get
			End Property
			Public ReadOnly Property ShipToSuburb As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ShipToSuburb)))
				End Get
			End Property
			''' <summary>
			''' Leads to the IsClosed and Title operands of PurchaseOrderStatus.
			''' </summary>
			Public ReadOnly Property Status As PurchaseOrderStatus.FieldsClass
				Get
					Return New PurchaseOrderStatus.FieldsClass(GetNestedName(NameOf(Status)))
				End Get
			End Property
			Public ReadOnly Property Supplier As Supplier.FieldsClass
				Get
					Return New Supplier.FieldsClass(GetNestedName(NameOf(Supplier)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Shared by all orders; it is created on the first read of Fields and then reused.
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
