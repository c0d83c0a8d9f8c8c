Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Persisted to the table named here. MapInheritance ParentTable tells XPO to keep this class's
	''' own properties in its base class's table, and the ObjectType operand in FieldsClass lets
	''' criteria filter on the stored class name.
	''' </summary>
	<Persistent("tblAgreement")>
	<MapInheritance(MapInheritanceType.ParentTable)>
	Public Class Agreement
		Inherits BaseObject
		''' <summary>
		''' XPO creates and loads instances through this session constructor. Every setter below
		''' goes through SetPropertyValue, so the session sees each change and saves it on commit.
		''' </summary>
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' Balance, TotalPayments, TotalPaymentCount, TotalAmountToDate and InstallmentEndDate are
		''' plain stored values. In the shown code only UpdatePaymentDetails recalculates them, so
		''' after payments change they keep their old values until that method runs.
		''' </summary>
		Private fBalance As Decimal
		Public Property Balance As Decimal
			Get
				Return fBalance
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(Balance), fBalance, value)
			End Set
		End Property
		Private fBillToClient As Entity
		Public Property BillToClient As Entity
			Get
				Return fBillToClient
			End Get
			Set(value As Entity)
				SetPropertyValue(NameOf(BillToClient), fBillToClient, value)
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
		Private fEndDate As DateTime
		Public Property EndDate As DateTime
			Get
				Return fEndDate
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(EndDate), fEndDate, value)
			End Set
		End Property
		''' <summary>
		''' InstallmentAmount, InstallmentCount and InstallmentFrequency drive the schedule in
		''' UpdatePaymentDetails. Frequency is the number of months between installments, and the
		''' schedule is used only when both the count and the frequency are above zero.
		''' </summary>
		Private fInstallmentAmount As Decimal
		Public Property InstallmentAmount As Decimal
			Get
				Return fInstallmentAmount
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(InstallmentAmount), fInstallmentAmount, value)
			End Set
		End Property
		Private fInstallmentCount As Integer
		Public Property InstallmentCount As Integer
			Get
				Return fInstallmentCount
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(InstallmentCount), fInstallmentCount, value)
			End Set
		End Property
		Private fInstallmentEndDate As DateTime
		Public Property InstallmentEndDate As DateTime
			Get
				Return fInstallmentEndDate
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(InstallmentEndDate), fInstallmentEndDate, value)
			End Set
		End Property
		Private fInstallmentFrequency As Integer
		Public Property InstallmentFrequency As Integer
			Get
				Return fInstallmentFrequency
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(InstallmentFrequency), fInstallmentFrequency, value)
			End Set
		End Property
		Private fNotes As String
		Public Property Notes As String
			Get
				Return fNotes
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Notes), fNotes, value)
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
		''' The association name must match the one on AgreementPayment.Agreement. XPO pairs the two
		''' ends by that name, so this collection holds the payments whose Agreement is this object.
		''' </summary>
		<Association("Agreement-Payments")>
		Public ReadOnly Property Payments As XPCollection(Of AgreementPayment)
			Get
				Return GetCollection(Of AgreementPayment)(NameOf(Payments))
			End Get
		End Property
		Private fPeriod As Integer
		Public Property Period As Integer
			Get
				Return fPeriod
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(Period), fPeriod, value)
			End Set
		End Property
		Private fProduct As CallPlanProduct
		Public Property Product As CallPlanProduct
			Get
				Return fProduct
			End Get
			Set(value As CallPlanProduct)
				SetPropertyValue(NameOf(Product), fProduct, value)
			End Set
		End Property
		Private fSale As Sale
		Public Property Sale As Sale
			Get
				Return fSale
			End Get
			Set(value As Sale)
				SetPropertyValue(NameOf(Sale), fSale, value)
			End Set
		End Property
		Private fSalePrice As Decimal
		Public Property SalePrice As Decimal
			Get
				Return fSalePrice
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(SalePrice), fSalePrice, value)
			End Set
		End Property
		Private fStartDate As DateTime
		Public Property StartDate As DateTime
			Get
				Return fStartDate
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(StartDate), fStartDate, value)
			End Set
		End Property
		Private fTotalAmount As Decimal
		Public Property TotalAmount As Decimal
			Get
				Return fTotalAmount
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(TotalAmount), fTotalAmount, value)
			End Set
		End Property
		Private fTotalAmountToDate As Decimal
		Public Property TotalAmountToDate As Decimal
			Get
				Return fTotalAmountToDate
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(TotalAmountToDate), fTotalAmountToDate, value)
			End Set
		End Property
		Private fTotalPaymentCount As Integer
		Public Property TotalPaymentCount As Integer
			Get
				Return fTotalPaymentCount
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(TotalPaymentCount), fTotalPaymentCount, value)
			End Set
		End Property
		Private fTotalPayments As Decimal
		Public Property TotalPayments As Decimal
			Get
				Return fTotalPayments
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(TotalPayments), fTotalPayments, value)
			End Set
		End Property
		''' <summary>
		''' When an installment schedule applies, UpfrontAmount is added once, in full, to
		''' TotalAmountToDate. It plays no part otherwise.
		''' </summary>
		Private fUpfrontAmount As Decimal
		Public Property UpfrontAmount As Decimal
			Get
				Return fUpfrontAmount
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(UpfrontAmount), fUpfrontAmount, value)
			End Set
		End Property
		''' <summary>Recalculates the payment totals from the payments received.</summary>
		Public Overridable Sub UpdatePaymentDetails()
			' Summing Amount enumerates the whole associated collection, which makes XPO load the
			' payments. An empty collection yields zero for both the sum and the count.
			TotalPayments = Payments.Sum(Function(p) p.Amount)
			TotalPaymentCount = Payments.Count
			' An unset StartDate holds DateTime's default, MinValue. That case, or a zero or
			' negative count or frequency, falls back to treating the whole TotalAmount as due.
			If InstallmentCount > 0 AndAlso InstallmentFrequency > 0 AndAlso StartDate > DateTime.MinValue Then
				' The end date lies one full period past the last installment. For example, 12
				' installments every 3 months end 36 months after StartDate, while the last
				' installment falls at 33 months.
				InstallmentEndDate = StartDate.AddMonths(InstallmentCount * InstallmentFrequency)
				' Counts the installments whose due date, StartDate plus i times the frequency in
				' months, is on or before today; the first falls on StartDate itself. Example:
				' count 12, frequency 1 and a StartDate three months and two days ago make i = 0
				' to 3 due, so due = 4. With UpfrontAmount 100 and InstallmentAmount 50,
				' TotalAmountToDate = 100 + 4 × 50 = 300.
				Dim due = Enumerable.Range(0, InstallmentCount).Count(Function(i) StartDate.AddMonths(i * InstallmentFrequency) <= DateTime.Today)
				TotalAmountToDate = UpfrontAmount + due * InstallmentAmount
			Else
				TotalAmountToDate = TotalAmount
			End If
			' Balance is measured against the whole TotalAmount, not TotalAmountToDate. It shows
			' what remains over the agreement's life, not what has fallen due so far.
			Balance = TotalAmount - TotalPayments
		End Sub

		''' <summary>
		''' Criteria helper for the XPObjectType reference. TypeName yields the dotted path
		''' ObjectType.TypeName, used for filtering agreements by their stored class.
		''' </summary>
		Public Class ObjectTypeFieldsClass
			Inherits PersistentBase.FieldsClass
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property TypeName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TypeName)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Shadows the base FieldsClass so that Agreement.Fields offers these typed operands. Each
		''' getter builds a fresh operand whose name is prefixed by this instance's path, so nested
		''' classes such as Client give paths that start with "Client.".
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			''' <summary>The stored class of the agreement (XPObjectType: TypeName).</summary>
			Public ReadOnly Property ObjectType As ObjectTypeFieldsClass
				Get
					Return New ObjectTypeFieldsClass(GetNestedName(NameOf(ObjectType)))
				End Get
			End Property
			Public ReadOnly Property Balance As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Balance)))
				End Get
			End Property
			Public ReadOnly Property BillToClient As Entity.FieldsClass
				Get
					Return New Entity.FieldsClass(GetNestedName(NameOf(BillToClient)))
				End Get
			End Property
			Public ReadOnly Property Client As Entity.FieldsClass
				Get
					Return New Entity.FieldsClass(GetNestedName(NameOf(Client)))
				End Get
			End Property
			Public ReadOnly Property EndDate As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(EndDate)))
				End Get
			End Property
			Public ReadOnly Property InstallmentAmount As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(InstallmentAmount)))
				End Get
			End Property
			Public ReadOnly Property InstallmentCount As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(InstallmentCount)))
				End Get
			End Property
			Public ReadOnly Property InstallmentEndDate As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(InstallmentEndDate)))
				End Get
			End Property
			Public ReadOnly Property InstallmentFrequency As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(InstallmentFrequency)))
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
			''' <summary>
			''' Payments is an OperandProperty rather than a nested class, so it serves collection
			''' criteria such as aggregates over the payments.
			''' </summary>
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
			Public ReadOnly Property Product As CallPlanProduct.FieldsClass
				Get
					Return New CallPlanProduct.FieldsClass(GetNestedName(NameOf(Product)))
				End Get
			End Property
			Public ReadOnly Property Sale As Sale.FieldsClass
				Get
					Return New Sale.FieldsClass(GetNestedName(NameOf(Sale)))
				End Get
			End Property
			Public ReadOnly Property SalePrice As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SalePrice)))
				End Get
			End Property
			Public ReadOnly Property StartDate As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(StartDate)))
				End Get
			End Property
			Public ReadOnly Property TotalAmount As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalAmount)))
				End Get
			End Property
			Public ReadOnly Property TotalAmountToDate As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalAmountToDate)))
				End Get
			End Property
			Public ReadOnly Property TotalPaymentCount As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalPaymentCount)))
				End Get
			End Property
			Public ReadOnly Property TotalPayments As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalPayments)))
				End Get
			End Property
			Public ReadOnly Property UpfrontAmount As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(UpfrontAmount)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Created on first read and then reused by every caller. It carries no prefix, so its
		''' operands name Agreement's own properties directly.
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
