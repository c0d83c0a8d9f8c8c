Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Maps to the table tblDealerRCTI. A record ties one dealer and one payment run to its own
	''' payment collection. The three totals below are computed in memory from that collection and
	''' are never stored.
	''' </summary>
	<Persistent("tblDealerRCTI")>
	Public Class DealerRCTI
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fDateIssued As DateTime
		Public Property DateIssued As DateTime
			Get
				Return fDateIssued
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(DateIssued), fDateIssued, value)
			End Set
		End Property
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
		''' PaymentRun is a plain reference with no Association attribute. Setting it therefore adds
		''' this record to no collection on the run; it only stores the link.
		''' </summary>
		Private fPaymentRun As DealerPaymentRun
		Public Property PaymentRun As DealerPaymentRun
			Get
				Return fPaymentRun
			End Get
			Set(value As DealerPaymentRun)
				SetPropertyValue(NameOf(PaymentRun), fPaymentRun, value)
			End Set
		End Property
		''' <summary>
		''' This association is separate from DealerPaymentRun.Payments. A payment joins this record
		''' through the "DealerRCTI-Payments" name, so belonging to an RCTI and belonging to a run
		''' are tracked independently.
		''' </summary>
		<Association("DealerRCTI-Payments")>
		Public ReadOnly Property Payments As XPCollection(Of DealerPayment)
			Get
				Return GetCollection(Of DealerPayment)(NameOf(Payments))
			End Get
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
		''' Reading any total loads the whole Payments collection and sums one amount per payment.
		''' With no payments the result is 0. Example: payments of 100 and 50 ex GST give 150.
		''' NonPersistent means no column holds the value, so every read recomputes it.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property TotalAmountExGST As Decimal
			Get
				Return Payments.Sum(Function(p) p.AmountExGST)
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property TotalAmountGST As Decimal
			Get
				Return Payments.Sum(Function(p) p.AmountGST)
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property TotalAmountIncGST As Decimal
			Get
				Return Payments.Sum(Function(p) p.AmountIncGST)
			End Get
		End Property
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property DateIssued As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(DateIssued)))
				End Get
			End Property
			Public ReadOnly Property Dealer As Dealer.FieldsClass
				Get
					Return New Dealer.FieldsClass(GetNestedName(NameOf(Dealer)))
				End Get
			End Property
			''' <summary>
			''' Returns the run's own FieldsClass instead of an OperandProperty, so criteria can
			''' walk into the run's properties. For example, Fields.PaymentRun.IsProcessed names
			''' "PaymentRun.IsProcessed".
			''' </summary>
			Public ReadOnly Property PaymentRun As DealerPaymentRun.FieldsClass
				Get
					Return New DealerPaymentRun.FieldsClass(GetNestedName(NameOf(PaymentRun)))
				End Get
			End Property
			Public ReadOnly Property Payments As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Payments)))
				End Get
			End Property
			Public ReadOnly Property ReferenceNumber As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ReferenceNumber)))
				End Get
			End Property
			''' <summary>
			''' These name the non-persistent totals. Their path text is built the same way as the
			''' others, but the values exist only on loaded objects, because no column stores them.
			''' </summary>
			Public ReadOnly Property TotalAmountExGST As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalAmountExGST)))
				End Get
			End Property
			Public ReadOnly Property TotalAmountGST As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalAmountGST)))
				End Get
			End Property
			Public ReadOnly Property TotalAmountIncGST As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalAmountIncGST)))
				End Get
			End Property
		End Class
		Private Shared _fields As FieldsClass
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
