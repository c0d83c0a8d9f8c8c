Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Stored in tblSupplierCommissionInvoice. Persistent totals taken from the invoice sit beside
	''' non-persistent totals recomputed from the linked payments on every read, so the two can be
	''' compared.
	''' </summary>
	<Persistent("tblSupplierCommissionInvoice")>
	Public Class SupplierCommissionInvoice
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' ImportInProgress and ImportSucceeded are independent flags. Nothing in this class keeps
		''' them consistent with each other.
		''' </summary>
		Private fImportInProgress As Boolean
		Public Property ImportInProgress As Boolean
			Get
				Return fImportInProgress
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(ImportInProgress), fImportInProgress, value)
			End Set
		End Property
		Private fImportSucceeded As Boolean
		Public Property ImportSucceeded As Boolean
			Get
				Return fImportSucceeded
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(ImportSucceeded), fImportSucceeded, value)
			End Set
		End Property
		''' <summary>
		''' Reference to the Attachment that holds the invoice document. It is Nothing until
		''' assigned.
		''' </summary>
		Private fInvoiceAttachment As Attachment
		Public Property InvoiceAttachment As Attachment
			Get
				Return fInvoiceAttachment
			End Get
			Set(value As Attachment)
				SetPropertyValue(NameOf(InvoiceAttachment), fInvoiceAttachment, value)
			End Set
		End Property
		''' <summary>
		''' Payments linked through "SupplierCommissionInvoice-Payments". Setting a payment's
		''' Invoice adds the payment here. The computed totals below enumerate this collection,
		''' which loads it through the Session.
		''' </summary>
		<Association("SupplierCommissionInvoice-Payments")>
		Public ReadOnly Property Payments As XPCollection(Of SupplierCommissionPayment)
			Get
				Return GetCollection(Of SupplierCommissionPayment)(NameOf(Payments))
			End Get
		End Property
		''' <summary>
		''' Period is free text, not a date, so criteria on it compare strings.
		''' </summary>
		Private fPeriod As String
		Public Property Period As String
			Get
				Return fPeriod
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Period), fPeriod, value)
			End Set
		End Property
		Private fReceivedDate As DateTime
		Public Property ReceivedDate As DateTime
			Get
				Return fReceivedDate
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(ReceivedDate), fReceivedDate, value)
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
		''' <summary>
		''' The invoice total minus the sum of the payments, both ex GST. With TotalAmountExGST at
		''' 1000 and payments of 600 and 350, it returns 50. With no payments it returns the full
		''' total. A negative result means the payments exceed the invoice.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property TotalAmountDifferenceExGST As Decimal
			Get
				Return TotalAmountExGST - TotalPaymentsAmountExGST
			End Get
		End Property
		''' <summary>
		''' Amount ex GST as entered for the invoice, stored independently of TotalAmountIncGST.
		''' Nothing here derives one from the other.
		''' </summary>
		Private fTotalAmountExGST As Decimal
		Public Property TotalAmountExGST As Decimal
			Get
				Return fTotalAmountExGST
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(TotalAmountExGST), fTotalAmountExGST, value)
			End Set
		End Property
		Private fTotalAmountIncGST As Decimal
		Public Property TotalAmountIncGST As Decimal
			Get
				Return fTotalAmountIncGST
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(TotalAmountIncGST), fTotalAmountIncGST, value)
			End Set
		End Property
		''' <summary>
		''' Sums CommissionPayable over the payments, and Sum over an empty collection gives 0. The
		''' value is recomputed on each read and is not stored.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property TotalPaymentsAmountExGST As Decimal
			Get
				Return Payments.Sum(Function(p) p.CommissionPayable)
			End Get
		End Property
		''' <summary>
		''' Sums each payment's already-rounded amount including GST, so the result can differ from
		''' rounding GST on the combined total. Two payments of 0.05 each carry 0.00 GST apiece and
		''' total 0.10, whereas 10% of 0.10 would add 0.01.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property TotalPaymentsAmountIncGST As Decimal
			Get
				Return Payments.Sum(Function(p) p.CommissionPayableIncGST)
			End Get
		End Property
		''' <summary>
		''' Operand builders. Payments and the computed totals are exposed as plain OperandProperty
		''' members even though the computed totals are not table columns.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property Payments As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Payments)))
				End Get
			End Property
			Public ReadOnly Property Period As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Period)))
				End Get
			End Property
			Public ReadOnly Property ReceivedDate As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ReceivedDate)))
				End Get
			End Property
			Public ReadOnly Property ReferenceNumber As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ReferenceNumber)))
				End Get
			End Property
			Public ReadOnly Property TotalAmountDifferenceExGST As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalAmountDifferenceExGST)))
				End Get
			End Property
			Public ReadOnly Property TotalAmountExGST As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalAmountExGST)))
				End Get
			End Property
			Public ReadOnly Property TotalAmountIncGST As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalAmountIncGST)))
				End Get
			End Property
			Public ReadOnly Property TotalPaymentsAmountExGST As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalPaymentsAmountExGST)))
				End Get
			End Property
			Public ReadOnly Property TotalPaymentsAmountIncGST As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalPaymentsAmountIncGST)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Created lazily on the first read of Fields and reused afterwards.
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
