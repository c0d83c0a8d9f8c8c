Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Rows of this class live in tblSaleCommission. Each row holds the inputs of one commission
	''' line and the Amount that Reprice derives from them.
	''' </summary>
	<Persistent("tblSaleCommission")>
	Public Class SaleCommission
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' Reprice overwrites this on every call, so a value set by hand lasts only until the next
		''' Reprice.
		''' </summary>
		Private fAmount As Decimal
		Public Property Amount As Decimal
			Get
				Return fAmount
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(Amount), fAmount, value)
			End Set
		End Property
		''' <summary>
		''' AmountSubmitted and CommissionPercent are stored values that Reprice neither reads nor
		''' changes.
		''' </summary>
		Private fAmountSubmitted As Decimal
		Public Property AmountSubmitted As Decimal
			Get
				Return fAmountSubmitted
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(AmountSubmitted), fAmountSubmitted, value)
			End Set
		End Property
		''' <summary>
		''' The per-unit base that Reprice multiplies by Quantity, Multiplier and the assignment
		''' share.
		''' </summary>
		Private fBaseSaleCommission As Decimal
		Public Property BaseSaleCommission As Decimal
			Get
				Return fBaseSaleCommission
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(BaseSaleCommission), fBaseSaleCommission, value)
			End Set
		End Property
		Private fCommissionPercent As Decimal
		Public Property CommissionPercent As Decimal
			Get
				Return fCommissionPercent
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(CommissionPercent), fCommissionPercent, value)
			End Set
		End Property
		Private fCommissionType As PaymentTypeEnum
		Public Property CommissionType As PaymentTypeEnum
			Get
				Return fCommissionType
			End Get
			Set(value As PaymentTypeEnum)
				SetPropertyValue(NameOf(CommissionType), fCommissionType, value)
			End Set
		End Property
		''' <summary>
		''' A non-nullable DateTime, so an unset value reads as DateTime.MinValue rather than
		''' Nothing.
		''' </summary>
		Private fDateExpected As DateTime
		Public Property DateExpected As DateTime
			Get
				Return fDateExpected
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(DateExpected), fDateExpected, value)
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
		''' Reprice writes this before computing Amount; it is 1 whenever there is no Dealer.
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
		''' An integer factor in Reprice; zero makes Amount zero whatever the other inputs are.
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
		Private fSale As Sale
		''' <summary>
		''' Paired by name with a SaleCommissions collection on Sale.
		''' </summary>
		<Association("Sale-SaleCommissions")>
		Public Property Sale As Sale
			Get
				Return fSale
			End Get
			Set(value As Sale)
				SetPropertyValue(NameOf(Sale), fSale, value)
			End Set
		End Property
		''' <summary>
		''' Optional. When set, its AssignmentPercent scales Amount in Reprice; otherwise Reprice
		''' uses a factor of 1.
		''' </summary>
		Private fSaleDealerAssignment As SaleDealerAssignment
		Public Property SaleDealerAssignment As SaleDealerAssignment
			Get
				Return fSaleDealerAssignment
			End Get
			Set(value As SaleDealerAssignment)
				SetPropertyValue(NameOf(SaleDealerAssignment), fSaleDealerAssignment, value)
			End Set
		End Property
		''' <summary>
		''' Reprice reads VendorService.Product.Category through a null-conditional chain, so
		''' Nothing reaches GetMultiplier when VendorService or Product is unset.
		''' </summary>
		Private fVendorService As VendorService
		Public Property VendorService As VendorService
			Get
				Return fVendorService
			End Get
			Set(value As VendorService)
				SetPropertyValue(NameOf(VendorService), fVendorService, value)
			End Set
		End Property
		Private fVendorServiceCommission As VendorServiceCommission
		''' <summary>
		''' Paired by name with VendorServiceCommission.SaleCommissions; it is separate from
		''' VendorService, and Reprice does not read it.
		''' </summary>
		<Association("VendorServiceCommission-SaleCommissions")>
		Public Property VendorServiceCommission As VendorServiceCommission
			Get
				Return fVendorServiceCommission
			End Get
			Set(value As VendorServiceCommission)
				SetPropertyValue(NameOf(VendorServiceCommission), fVendorServiceCommission, value)
			End Set
		End Property
		''' <summary>Recalculates the multiplier (from the dealer's bands) and the amount of the commission.</summary>
		Public Sub Reprice()
			' Multiplier must be set first because the next line reads it. With no Dealer the
			' multiplier is 1 and no category lookup happens.
			Multiplier = If(Dealer Is Nothing, 1D, Dealer.GetMultiplier(VendorService?.Product?.Category))
			' Example: base 100, Quantity 3, Multiplier 1.5 and no assignment give 450.00; an
			' AssignmentPercent of 0.5 gives 225.00, since the percent is used as a plain factor.
			' Math.Round on Decimal rounds halves to even by default, so 12.345 becomes 12.34 and
			' 12.355 becomes 12.36.
			Amount = Math.Round(BaseSaleCommission * Quantity * Multiplier * If(SaleDealerAssignment Is Nothing, 1D, SaleDealerAssignment.AssignmentPercent), 2)
		End Sub
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property Amount As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Amount)))
				End Get
			End Property
			Public ReadOnly Property AmountSubmitted As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(AmountSubmitted)))
				End Get
			End Property
			Public ReadOnly Property BaseSaleCommission As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(BaseSaleCommission)))
				End Get
			End Property
			Public ReadOnly Property CommissionPercent As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(CommissionPercent)))
				End Get
			End Property
			Public ReadOnly Property CommissionType As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(CommissionType)))
				End Get
			End Property
			Public ReadOnly Property DateExpected As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(DateExpected)))
				End Get
			End Property
			''' <summary>
			''' Returns Dealer's fields so a criterion can filter on properties of the commission's
			''' dealer.
			''' </summary>
			Public ReadOnly Property Dealer As Dealer.FieldsClass
				Get
					Return New Dealer.FieldsClass(GetNestedName(NameOf(Dealer)))
				End Get
			End Property
			Public ReadOnly Property Description As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Description)))
				End Get
			End Property
			Public ReadOnly Property Multiplier As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Multiplier)))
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
			Public ReadOnly Property SaleDealerAssignment As SaleDealerAssignment.FieldsClass
				Get
					Return New SaleDealerAssignment.FieldsClass(GetNestedName(NameOf(SaleDealerAssignment)))
				End Get
			End Property
			Public ReadOnly Property VendorService As VendorService.FieldsClass
				Get
					Return New VendorService.FieldsClass(GetNestedName(NameOf(VendorService)))
				End Get
			End Property
			Public ReadOnly Property VendorServiceCommission As VendorServiceCommission.FieldsClass
				Get
					Return New VendorServiceCommission.FieldsClass(GetNestedName(NameOf(VendorServiceCommission)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Created on the first read of Fields and shared by every caller.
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
