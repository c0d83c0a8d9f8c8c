Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Persisted to tblVendorServiceCommission, and the same type plays two roles. Rows under a
	''' product with no VendorService are templates read by VendorService.UpdateCommissions. Rows
	''' linked to a VendorService are the scheduled instalments that method generates.
	''' </summary>
	<Persistent("tblVendorServiceCommission")>
	Public Class VendorServiceCommission
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' On generated rows this is Round(BaseVendorCommission × Quantity ×
		''' VendorCommissionMultiplier, 2). UpdateCommissions sets it once, and
		''' VendorService.TotalVendorCommissions sums it.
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
		''' A nonzero value marks the row as submitted, so UpdateCommissions keeps it instead of
		''' deleting and rebuilding it. VendorService.TotalVendorCommissionsSubmitted sums this
		''' field.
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
		''' Copied from the template into each generated row and into each of that row's sale
		''' commissions.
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
		Private fBaseSaleCommissionPerInterval As Decimal
		Public Property BaseSaleCommissionPerInterval As Decimal
			Get
				Return fBaseSaleCommissionPerInterval
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(BaseSaleCommissionPerInterval), fBaseSaleCommissionPerInterval, value)
			End Set
		End Property
		''' <summary>
		''' Per-instalment vendor base, multiplied by quantity and multiplier to give Amount.
		''' </summary>
		Private fBaseVendorCommission As Decimal
		Public Property BaseVendorCommission As Decimal
			Get
				Return fBaseVendorCommission
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(BaseVendorCommission), fBaseVendorCommission, value)
			End Set
		End Property
		Private fBaseVendorCommissionPerInterval As Decimal
		Public Property BaseVendorCommissionPerInterval As Decimal
			Get
				Return fBaseVendorCommissionPerInterval
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(BaseVendorCommissionPerInterval), fBaseVendorCommissionPerInterval, value)
			End Set
		End Property
		Private fComment As String
		Public Property Comment As String
			Get
				Return fComment
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Comment), fComment, value)
			End Set
		End Property
		''' <summary>
		''' On a template, the number of instalments UpdateCommissions generates, with values below
		''' 1 treated as 1.
		''' </summary>
		Private fCommissionCount As Integer
		Public Property CommissionCount As Integer
			Get
				Return fCommissionCount
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(CommissionCount), fCommissionCount, value)
			End Set
		End Property
		''' <summary>
		''' On a template, the number of months from the base date to the first instalment.
		''' </summary>
		Private fCommissionFirstPaymentMonthDelay As Integer
		Public Property CommissionFirstPaymentMonthDelay As Integer
			Get
				Return fCommissionFirstPaymentMonthDelay
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(CommissionFirstPaymentMonthDelay), fCommissionFirstPaymentMonthDelay, value)
			End Set
		End Property
		''' <summary>
		''' On a template, the number of months between consecutive instalments. A value of 0 puts
		''' every instalment on the same date.
		''' </summary>
		Private fCommissionMonthInterval As Integer
		Public Property CommissionMonthInterval As Integer
			Get
				Return fCommissionMonthInterval
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(CommissionMonthInterval), fCommissionMonthInterval, value)
			End Set
		End Property
		''' <summary>
		''' Copied unchanged from the template to the generated row and its sale commissions.
		''' Nothing in these classes applies it to the vendor Amount.
		''' </summary>
		Private fCommissionPercent As Decimal
		Public Property CommissionPercent As Decimal
			Get
				Return fCommissionPercent
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(CommissionPercent), fCommissionPercent, value)
			End Set
		End Property
		''' <summary>
		''' This is the type UpdateCommissions copies from the template. PaymentType below uses the
		''' same enum but is not set there.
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
		Private fDateExpected As DateTime
		Public Property DateExpected As DateTime
			Get
				Return fDateExpected
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(DateExpected), fDateExpected, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property HasMultipleCommissions As Boolean
			Get
				' True only for counts of 2 or more. Counts of 0 and 1 both mean a single
				' instalment, matching the floor of one used by the totals and by
				' UpdateCommissions.
				Return CommissionCount > 1
			End Get
		End Property
		Private fInactive As Boolean
		Public Property Inactive As Boolean
			Get
				Return fInactive
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(Inactive), fInactive, value)
			End Set
		End Property
		Private fIsHeld As Boolean
		Public Property IsHeld As Boolean
			Get
				Return fIsHeld
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsHeld), fIsHeld, value)
			End Set
		End Property
		Private fIsProcessed As Boolean
		Public Property IsProcessed As Boolean
			Get
				Return fIsProcessed
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsProcessed), fIsProcessed, value)
			End Set
		End Property
		Private fIsReceipted As Boolean
		Public Property IsReceipted As Boolean
			Get
				Return fIsReceipted
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsReceipted), fIsReceipted, value)
			End Set
		End Property
		Private fIsReversed As Boolean
		Public Property IsReversed As Boolean
			Get
				Return fIsReversed
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsReversed), fIsReversed, value)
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
		Private fPaymentType As PaymentTypeEnum
		Public Property PaymentType As PaymentTypeEnum
			Get
				Return fPaymentType
			End Get
			Set(value As PaymentTypeEnum)
				SetPropertyValue(NameOf(PaymentType), fPaymentType, value)
			End Set
		End Property
		Private fPricingVersion As String
		Public Property PricingVersion As String
			Get
				Return fPricingVersion
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(PricingVersion), fPricingVersion, value)
			End Set
		End Property
		Private fProduct As VendorServiceProduct
		''' <summary>
		''' Template rows and generated rows both carry a Product. Through this association they
		''' appear together in the product's Commissions collection, which UpdateCommissions filters
		''' by VendorService.
		''' </summary>
		<Association("VendorServiceProduct-Commissions")>
		Public Property Product As VendorServiceProduct
			Get
				Return fProduct
			End Get
			Set(value As VendorServiceProduct)
				SetPropertyValue(NameOf(Product), fProduct, value)
			End Set
		End Property
		''' <summary>
		''' On generated rows, copied from the owning service's Quantity at generation time.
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
		<Association("Sale-VendorCommissions")>
		Public Property Sale As Sale
			Get
				Return fSale
			End Get
			Set(value As Sale)
				SetPropertyValue(NameOf(Sale), fSale, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property TotalBaseSaleCommission As Decimal
			Get
				' Total across all instalments, with the same floor of one. A base of 25 with a
				' count of 4 gives 100, and a count of 0 gives 25.
				Return BaseSaleCommission * Math.Max(CommissionCount, 1)
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property TotalBaseVendorCommission As Decimal
			Get
				Return BaseVendorCommission * Math.Max(CommissionCount, 1)
			End Get
		End Property
		''' <summary>
		''' A stored 0 on a template is read as 1 when rows are generated, so only nonzero values
		''' scale Amount.
		''' </summary>
		Private fVendorCommissionMultiplier As Decimal
		Public Property VendorCommissionMultiplier As Decimal
			Get
				Return fVendorCommissionMultiplier
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(VendorCommissionMultiplier), fVendorCommissionMultiplier, value)
			End Set
		End Property
		Private fVendorService As VendorService
		''' <summary>
		''' When this is Nothing, the row counts as a template for its product. Once set, the row
		''' belongs to that service's Commissions collection.
		''' </summary>
		<Association("VendorService-Commissions")>
		Public Property VendorService As VendorService
			Get
				Return fVendorService
			End Get
			Set(value As VendorService)
				SetPropertyValue(NameOf(VendorService), fVendorService, value)
			End Set
		End Property
		''' <summary>
		''' The per-dealer shares of this instalment. UpdateCommissions deletes them before deleting
		''' the row itself.
		''' </summary>
		<Association("VendorServiceCommission-SaleCommissions")>
		Public ReadOnly Property SaleCommissions As XPCollection(Of SaleCommission)
			Get
				Return GetCollection(Of SaleCommission)(NameOf(SaleCommissions))
			End Get
		End Property
		''' <summary>
		''' Typed criteria builder. The Product, Sale and VendorService members nest into those
		''' types' builders, so a path such as VendorService.Sale can be extended member by member.
		''' </summary>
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
			Public ReadOnly Property BaseVendorCommission As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(BaseVendorCommission)))
				End Get
			End Property
			Public ReadOnly Property Comment As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Comment)))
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
			Public ReadOnly Property IsHeld As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsHeld)))
				End Get
			End Property
			Public ReadOnly Property IsProcessed As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsProcessed)))
				End Get
			End Property
			Public ReadOnly Property IsReceipted As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsReceipted)))
				End Get
			End Property
			Public ReadOnly Property IsReversed As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsReversed)))
				End Get
			End Property
			Public ReadOnly Property IsWithheld As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsWithheld)))
				End Get
			End Property
			Public ReadOnly Property Product As VendorServiceProduct.FieldsClass
				Get
					Return New VendorServiceProduct.FieldsClass(GetNestedName(NameOf(Product)))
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
			Public ReadOnly Property VendorCommissionMultiplier As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(VendorCommissionMultiplier)))
				End Get
			End Property
			Public ReadOnly Property VendorService As VendorService.FieldsClass
				Get
					Return New VendorService.FieldsClass(GetNestedName(NameOf(VendorService)))
				End Get
			End Property
		End Class
		Private Shared _fields As FieldsClass
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				' The root builder is created lazily and reused on every access.
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
