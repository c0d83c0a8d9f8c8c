Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Each instance is a row of tblVendorServiceProduct, so SQL written against this data must use
	''' that table name rather than the class name.
	''' </summary>
	<Persistent("tblVendorServiceProduct")>
	Public Class VendorServiceProduct
		Inherits BaseObject
		''' <summary>
		''' XPO creates and loads objects through this constructor, so each product belongs to the
		''' session passed in and is saved through it.
		''' </summary>
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' Every property below follows one pattern: a private field holds the value, and the
		''' setter goes through SetPropertyValue. That call assigns the field and raises the change
		''' notification that marks the object as modified, so writing the field directly would
		''' bypass change tracking and saving.
		''' </summary>
		Private fAllowMultiplePerOrderLine As Boolean
		Public Property AllowMultiplePerOrderLine As Boolean
			Get
				Return fAllowMultiplePerOrderLine
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(AllowMultiplePerOrderLine), fAllowMultiplePerOrderLine, value)
			End Set
		End Property
		''' <summary>
		''' Stored independently of MonthlyRetailRevenue; nothing in this class derives one from the
		''' other, so code that changes one must set the other itself.
		''' </summary>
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
		''' Points at another row of the same table. With no Association there is no reverse
		''' collection, and nothing here stops a product naming itself or forming a loop, so code
		''' that walks BaseProduct chains needs its own stop rule.
		''' </summary>
		Private fBaseProduct As VendorServiceProduct
		Public Property BaseProduct As VendorServiceProduct
			Get
				Return fBaseProduct
			End Get
			Set(value As VendorServiceProduct)
				SetPropertyValue(NameOf(BaseProduct), fBaseProduct, value)
			End Set
		End Property
		Private fCategory As String
		Public Property Category As String
			Get
				Return fCategory
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Category), fCategory, value)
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
		''' CommissionCode and CommissionRateGroup are plain strings with no link to the Commissions
		''' collection below.
		''' </summary>
		Private fCommissionCode As String
		Public Property CommissionCode As String
			Get
				Return fCommissionCode
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(CommissionCode), fCommissionCode, value)
			End Set
		End Property
		Private fCommissionRateGroup As String
		Public Property CommissionRateGroup As String
			Get
				Return fCommissionRateGroup
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(CommissionRateGroup), fCommissionRateGroup, value)
			End Set
		End Property
		''' <summary>
		''' The association name must match the attribute on the other end in
		''' VendorServiceCommission, which is how XPO pairs the two sides. The collection is read
		''' lazily through GetCollection, and items are added and removed through it rather than by
		''' replacing it.
		''' </summary>
		<Association("VendorServiceProduct-Commissions")>
		Public ReadOnly Property Commissions As XPCollection(Of VendorServiceCommission)
			Get
				Return GetCollection(Of VendorServiceCommission)(NameOf(Commissions))
			End Get
		End Property
		''' <summary>
		''' Not stored; reading it loads the whole Commissions collection, so the first read costs a
		''' query per product.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property CommissionsCount As Integer
			Get
				Return Commissions.Count
			End Get
		End Property
		''' <summary>
		''' Data1 to Data5 are untyped string slots; VendorServiceProductDescriptor carries
		''' Data1Title to Data5Title beside them.
		''' </summary>
		Private fData1 As String
		Public Property Data1 As String
			Get
				Return fData1
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Data1), fData1, value)
			End Set
		End Property
		Private fData2 As String
		Public Property Data2 As String
			Get
				Return fData2
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Data2), fData2, value)
			End Set
		End Property
		Private fData3 As String
		Public Property Data3 As String
			Get
				Return fData3
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Data3), fData3, value)
			End Set
		End Property
		Private fData4 As String
		Public Property Data4 As String
			Get
				Return fData4
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Data4), fData4, value)
			End Set
		End Property
		Private fData5 As String
		Public Property Data5 As String
			Get
				Return fData5
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Data5), fData5, value)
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
		''' Paired with Products on VendorServiceProductDescriptor by the shared association name,
		''' so setting this reference also moves the product into the new descriptor's Products
		''' collection and out of the old one.
		''' </summary>
		Private fDescriptor As VendorServiceProductDescriptor
		<Association("VendorServiceProductDescriptor-Products")>
		Public Property Descriptor As VendorServiceProductDescriptor
			Get
				Return fDescriptor
			End Get
			Set(value As VendorServiceProductDescriptor)
				SetPropertyValue(NameOf(Descriptor), fDescriptor, value)
			End Set
		End Property
		''' <summary>
		''' EffectiveFrom and EffectiveTill are non-nullable, so an unset date reads as
		''' DateTime.MinValue rather than Nothing, and nothing checks that From precedes Till.
		''' </summary>
		Private fEffectiveFrom As DateTime
		Public Property EffectiveFrom As DateTime
			Get
				Return fEffectiveFrom
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(EffectiveFrom), fEffectiveFrom, value)
			End Set
		End Property
		Private fEffectiveTill As DateTime
		Public Property EffectiveTill As DateTime
			Get
				Return fEffectiveTill
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(EffectiveTill), fEffectiveTill, value)
			End Set
		End Property
		Private fGroup As String
		Public Property Group As String
			Get
				Return fGroup
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Group), fGroup, value)
			End Set
		End Property
		Private fImportRef As String
		Public Property ImportRef As String
			Get
				Return fImportRef
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ImportRef), fImportRef, value)
			End Set
		End Property
		''' <summary>
		''' The Is flags below are independent booleans; setting one clears none of the others.
		''' </summary>
		Private fIsAlias As Boolean
		Public Property IsAlias As Boolean
			Get
				Return fIsAlias
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsAlias), fIsAlias, value)
			End Set
		End Property
		Private fIsAro As Boolean
		Public Property IsAro As Boolean
			Get
				Return fIsAro
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsAro), fIsAro, value)
			End Set
		End Property
		Private fIsCustom As Boolean
		Public Property IsCustom As Boolean
			Get
				Return fIsCustom
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsCustom), fIsCustom, value)
			End Set
		End Property
		Private fIsDevice As Boolean
		Public Property IsDevice As Boolean
			Get
				Return fIsDevice
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsDevice), fIsDevice, value)
			End Set
		End Property
		Private fIsInstallation As Boolean
		Public Property IsInstallation As Boolean
			Get
				Return fIsInstallation
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsInstallation), fIsInstallation, value)
			End Set
		End Property
		Private fIsMro As Boolean
		Public Property IsMro As Boolean
			Get
				Return fIsMro
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsMro), fIsMro, value)
			End Set
		End Property
		''' <summary>
		''' IsObsolete and ObsoleteOn are separate values, so marking a product obsolete does not
		''' stamp ObsoleteOn.
		''' </summary>
		Private fIsObsolete As Boolean
		Public Property IsObsolete As Boolean
			Get
				Return fIsObsolete
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsObsolete), fIsObsolete, value)
			End Set
		End Property
		''' <summary>
		''' No uniqueness is enforced here for LookupCode or ProductCode.
		''' </summary>
		Private fLookupCode As String
		Public Property LookupCode As String
			Get
				Return fLookupCode
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(LookupCode), fLookupCode, value)
			End Set
		End Property
		Private fMonthlyRetailRevenue As Decimal
		Public Property MonthlyRetailRevenue As Decimal
			Get
				Return fMonthlyRetailRevenue
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(MonthlyRetailRevenue), fMonthlyRetailRevenue, value)
			End Set
		End Property
		Private fObsoleteOn As DateTime
		Public Property ObsoleteOn As DateTime
			Get
				Return fObsoleteOn
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(ObsoleteOn), fObsoleteOn, value)
			End Set
		End Property
		Private fProductCode As String
		Public Property ProductCode As String
			Get
				Return fProductCode
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ProductCode), fProductCode, value)
			End Set
		End Property
		Private fProductType As String
		Public Property ProductType As String
			Get
				Return fProductType
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ProductType), fProductType, value)
			End Set
		End Property
		''' <summary>
		''' A bare integer rather than an object reference, so XPO keeps no link or association for
		''' it.
		''' </summary>
		Private fSaleCategoryId As Integer
		Public Property SaleCategoryId As Integer
			Get
				Return fSaleCategoryId
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(SaleCategoryId), fSaleCategoryId, value)
			End Set
		End Property
		''' <summary>
		''' The same enum type is stored on VendorServiceProductDescriptor, but nothing keeps the
		''' product's value equal to its descriptor's.
		''' </summary>
		Private fServiceType As VendorServiceTypeEnum
		Public Property ServiceType As VendorServiceTypeEnum
			Get
				Return fServiceType
			End Get
			Set(value As VendorServiceTypeEnum)
				SetPropertyValue(NameOf(ServiceType), fServiceType, value)
			End Set
		End Property
		''' <summary>
		''' Paired with a Products collection on Supplier through the "Supplier-Products"
		''' association name.
		''' </summary>
		Private fSupplier As Supplier
		<Association("Supplier-Products")>
		Public Property Supplier As Supplier
			Get
				Return fSupplier
			End Get
			Set(value As Supplier)
				SetPropertyValue(NameOf(Supplier), fSupplier, value)
			End Set
		End Property
		''' <summary>
		''' An integer that reads 0 when unset.
		''' </summary>
		Private fTerm As Integer
		Public Property Term As Integer
			Get
				Return fTerm
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(Term), fTerm, value)
			End Set
		End Property
		Private fTitle As String
		Public Property Title As String
			Get
				Return fTitle
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Title), fTitle, value)
			End Set
		End Property
		''' <summary>
		''' Summed afresh on each read from the commissions. An empty collection gives 0, and two
		''' commissions of 10.50 and 4.50 give 15.00.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property TotalBaseSaleCommission As Decimal
			Get
				Return Commissions.Sum(Function(c) c.TotalBaseSaleCommission)
			End Get
		End Property
		''' <summary>
		''' Follows the same summing rule over each commission's TotalBaseVendorCommission.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property TotalBaseVendorCommission As Decimal
			Get
				Return Commissions.Sum(Function(c) c.TotalBaseVendorCommission)
			End Get
		End Property
		''' <summary>
		''' Typed property paths for building criteria, such as Fields.ProductCode compared with a
		''' value. Only the properties listed here have an accessor, so a filter on any other
		''' property has to name it as a string.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			''' <summary>
			''' The name passed here goes to the base FieldsClass, and GetNestedName puts it before
			''' each member name, so another class's FieldsClass can reach these members through a
			''' reference.
			''' </summary>
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property Category As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Category)))
				End Get
			End Property
			Public ReadOnly Property CommissionCode As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(CommissionCode)))
				End Get
			End Property
			Public ReadOnly Property CommissionRateGroup As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(CommissionRateGroup)))
				End Get
			End Property
			Public ReadOnly Property Commissions As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Commissions)))
				End Get
			End Property
			Public ReadOnly Property Data1 As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Data1)))
				End Get
			End Property
			Public ReadOnly Property Data2 As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Data2)))
				End Get
			End Property
			Public ReadOnly Property Data3 As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Data3)))
				End Get
			End Property
			Public ReadOnly Property Data4 As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Data4)))
				End Get
			End Property
			Public ReadOnly Property Data5 As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Data5)))
				End Get
			End Property
			Public ReadOnly Property Description As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Description)))
				End Get
			End Property
			Public ReadOnly Property Group As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Group)))
				End Get
			End Property
			Public ReadOnly Property ImportRef As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ImportRef)))
				End Get
			End Property
			Public ReadOnly Property IsObsolete As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsObsolete)))
				End Get
			End Property
			Public ReadOnly Property LookupCode As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(LookupCode)))
				End Get
			End Property
			Public ReadOnly Property ObsoleteOn As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ObsoleteOn)))
				End Get
			End Property
			Public ReadOnly Property ProductCode As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ProductCode)))
				End Get
			End Property
			Public ReadOnly Property Term As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Term)))
				End Get
			End Property
			Public ReadOnly Property Title As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Title)))
				End Get
			End Property
			Public ReadOnly Property TotalBaseSaleCommission As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalBaseSaleCommission)))
				End Get
			End Property
			Public ReadOnly Property TotalBaseVendorCommission As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalBaseVendorCommission)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Created on the first read of Fields and reused afterwards; Shadows hides the base
		''' class's Fields, so VendorServiceProduct.Fields returns this FieldsClass.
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
