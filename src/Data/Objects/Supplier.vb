Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Each Supplier is a row in tblSupplier. It keeps three address sets as separate string
	''' columns: street (AddressLine1/2, Suburb, State, PostCode), Postal* and Warehouse*. Beside
	''' them it holds four association collections and single references to a category, a status and
	''' a contact.
	''' </summary>
	<Persistent("tblSupplier")>
	Public Class Supplier
		Inherits BaseObject
		''' <summary>
		''' The object belongs to this Session. References and association collections read later
		''' are loaded through it.
		''' </summary>
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' Street address line. Like every plain property here, the setter goes through
		''' SetPropertyValue so that XPO tracks the change for the next save.
		''' </summary>
		Private fAddressLine1 As String
		Public Property AddressLine1 As String
			Get
				Return fAddressLine1
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(AddressLine1), fAddressLine1, value)
			End Set
		End Property
		Private fAddressLine2 As String
		Public Property AddressLine2 As String
			Get
				Return fAddressLine2
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(AddressLine2), fAddressLine2, value)
			End Set
		End Property
		''' <summary>
		''' XPO keeps this collection for the "Supplier-Bands" association. Adding a SupplierBand
		''' here sets that band's Supplier, and setting a band's Supplier adds the band here. The
		''' property is read-only, so change the members rather than replacing the collection.
		''' </summary>
		<Association("Supplier-Bands")>
		Public ReadOnly Property Bands As XPCollection(Of SupplierBand)
			Get
				Return GetCollection(Of SupplierBand)(NameOf(Bands))
			End Get
		End Property
		''' <summary>
		''' Reference to a persistent SupplierCategory row. It stays Nothing until assigned.
		''' </summary>
		Private fCategory As SupplierCategory
		Public Property Category As SupplierCategory
			Get
				Return fCategory
			End Get
			Set(value As SupplierCategory)
				SetPropertyValue(NameOf(Category), fCategory, value)
			End Set
		End Property
		''' <summary>
		''' Free-text comment, stored exactly as set.
		''' </summary>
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
		''' Company name as a plain string, separate from any category or status.
		''' </summary>
		Private fCompany As String
		Public Property Company As String
			Get
				Return fCompany
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Company), fCompany, value)
			End Set
		End Property
		''' <summary>
		''' A single SupplierContact reference that is not part of the Contacts association. Nothing
		''' in this class requires the referenced contact to be one of this supplier's Contacts.
		''' </summary>
		Private fContactBusinessDevelopment As SupplierContact
		Public Property ContactBusinessDevelopment As SupplierContact
			Get
				Return fContactBusinessDevelopment
			End Get
			Set(value As SupplierContact)
				SetPropertyValue(NameOf(ContactBusinessDevelopment), fContactBusinessDevelopment, value)
			End Set
		End Property
		''' <summary>
		''' Contacts linked through "Supplier-Contacts". XPO pairs this collection with the
		''' SupplierContact reference that carries the same association name.
		''' </summary>
		<Association("Supplier-Contacts")>
		Public ReadOnly Property Contacts As XPCollection(Of SupplierContact)
			Get
				Return GetCollection(Of SupplierContact)(NameOf(Contacts))
			End Get
		End Property
		''' <summary>
		''' Decimal that is 0 on a new supplier until it is assigned. This class enforces no range
		''' on it.
		''' </summary>
		Private fDefaultVendorCommissionMultiplier As Decimal
		Public Property DefaultVendorCommissionMultiplier As Decimal
			Get
				Return fDefaultVendorCommissionMultiplier
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(DefaultVendorCommissionMultiplier), fDefaultVendorCommissionMultiplier, value)
			End Set
		End Property
		''' <summary>
		''' Notes linked through "Supplier-Notes". The collection is fetched through the Session
		''' when it is first read.
		''' </summary>
		<Association("Supplier-Notes")>
		Public ReadOnly Property Notes As XPCollection(Of Note)
			Get
				Return GetCollection(Of Note)(NameOf(Notes))
			End Get
		End Property
		''' <summary>
		''' Free text kept as given. This class does not read or interpret it.
		''' </summary>
		Private fPartAlertNote As String
		Public Property PartAlertNote As String
			Get
				Return fPartAlertNote
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(PartAlertNote), fPartAlertNote, value)
			End Set
		End Property
		''' <summary>
		''' First line of the postal address set, which mirrors the street fields. Each postal
		''' property is an independent column, so filling one set does not copy anything into
		''' another.
		''' </summary>
		Private fPostalAddressLine1 As String
		Public Property PostalAddressLine1 As String
			Get
				Return fPostalAddressLine1
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(PostalAddressLine1), fPostalAddressLine1, value)
			End Set
		End Property
		Private fPostalAddressLine2 As String
		Public Property PostalAddressLine2 As String
			Get
				Return fPostalAddressLine2
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(PostalAddressLine2), fPostalAddressLine2, value)
			End Set
		End Property
		''' <summary>
		''' Postal postcode, kept as a string so that leading zeros and any format survive
		''' unchanged.
		''' </summary>
		Private fPostalPostCode As String
		Public Property PostalPostCode As String
			Get
				Return fPostalPostCode
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(PostalPostCode), fPostalPostCode, value)
			End Set
		End Property
		Private fPostalState As String
		Public Property PostalState As String
			Get
				Return fPostalState
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(PostalState), fPostalState, value)
			End Set
		End Property
		Private fPostalSuburb As String
		Public Property PostalSuburb As String
			Get
				Return fPostalSuburb
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(PostalSuburb), fPostalSuburb, value)
			End Set
		End Property
		''' <summary>
		''' Street postcode, kept as text like the postal and warehouse postcodes. No format is
		''' checked.
		''' </summary>
		Private fPostCode As String
		Public Property PostCode As String
			Get
				Return fPostCode
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(PostCode), fPostCode, value)
			End Set
		End Property
		''' <summary>
		''' Products linked through "Supplier-Products". Each VendorServiceProduct in it refers back
		''' to this supplier through the same association name.
		''' </summary>
		<Association("Supplier-Products")>
		Public ReadOnly Property Products As XPCollection(Of VendorServiceProduct)
			Get
				Return GetCollection(Of VendorServiceProduct)(NameOf(Products))
			End Get
		End Property
		Private fState As String
		Public Property State As String
			Get
				Return fState
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(State), fState, value)
			End Set
		End Property
		''' <summary>
		''' Status is a reference to a persistent SupplierStatus object rather than an enum. That is
		''' why FieldsClass exposes nested SupplierStatus fields for it.
		''' </summary>
		Private fStatus As SupplierStatus
		Public Property Status As SupplierStatus
			Get
				Return fStatus
			End Get
			Set(value As SupplierStatus)
				SetPropertyValue(NameOf(Status), fStatus, value)
			End Set
		End Property
		Private fSuburb As String
		Public Property Suburb As String
			Get
				Return fSuburb
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Suburb), fSuburb, value)
			End Set
		End Property
		''' <summary>
		''' Warehouse address set, held in its own columns apart from the street and postal sets.
		''' </summary>
		Private fWarehouseAddressLine1 As String
		Public Property WarehouseAddressLine1 As String
			Get
				Return fWarehouseAddressLine1
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(WarehouseAddressLine1), fWarehouseAddressLine1, value)
			End Set
		End Property
		Private fWarehouseAddressLine2 As String
		Public Property WarehouseAddressLine2 As String
			Get
				Return fWarehouseAddressLine2
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(WarehouseAddressLine2), fWarehouseAddressLine2, value)
			End Set
		End Property
		Private fWarehousePostCode As String
		Public Property WarehousePostCode As String
			Get
				Return fWarehousePostCode
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(WarehousePostCode), fWarehousePostCode, value)
			End Set
		End Property
		Private fWarehouseState As String
		Public Property WarehouseState As String
			Get
				Return fWarehouseState
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(WarehouseState), fWarehouseState, value)
			End Set
		End Property
		Private fWarehouseSuburb As String
		Public Property WarehouseSuburb As String
			Get
				Return fWarehouseSuburb
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(WarehouseSuburb), fWarehouseSuburb, value)
			End Set
		End Property
		''' <summary>
		''' Website, WebsiteUsername and WebsitePassword are three independent string columns, each
		''' stored exactly as assigned.
		''' </summary>
		Private fWebsite As String
		Public Property Website As String
			Get
				Return fWebsite
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Website), fWebsite, value)
			End Set
		End Property
		Private fWebsitePassword As String
		Public Property WebsitePassword As String
			Get
				Return fWebsitePassword
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(WebsitePassword), fWebsitePassword, value)
			End Set
		End Property
		Private fWebsiteUsername As String
		Public Property WebsiteUsername As String
			Get
				Return fWebsiteUsername
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(WebsiteUsername), fWebsiteUsername, value)
			End Set
		End Property
		''' <summary>
		''' Typed operand builder for writing criteria against Supplier. Plain members return an
		''' OperandProperty named through GetNestedName. Reference members return the referenced
		''' class's FieldsClass, built with the member name as its path, so Supplier.Fields.Category
		''' produces operands under "Category.".
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			''' <summary>
			''' Used when this class is reached through another object's reference. Every operand it
			''' then builds is prefixed with that property path.
			''' </summary>
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property AddressLine1 As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(AddressLine1)))
				End Get
			End Property
			Public ReadOnly Property AddressLine2 As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(AddressLine2)))
				End Get
			End Property
			''' <summary>
			''' Returns a nested builder so that criteria can reach members of the referenced
			''' category.
			''' </summary>
			Public ReadOnly Property Category As SupplierCategory.FieldsClass
				Get
					Return New SupplierCategory.FieldsClass(GetNestedName(NameOf(Category)))
				End Get
			End Property
			Public ReadOnly Property Comment As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Comment)))
				End Get
			End Property
			Public ReadOnly Property Company As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Company)))
				End Get
			End Property
			''' <summary>
			''' Nested SupplierContact operands for the single business-development contact, not for
			''' the Contacts collection.
			''' </summary>
			Public ReadOnly Property ContactBusinessDevelopment As SupplierContact.FieldsClass
				Get
					Return New SupplierContact.FieldsClass(GetNestedName(NameOf(ContactBusinessDevelopment)))
				End Get
			End Property
			Public ReadOnly Property DefaultVendorCommissionMultiplier As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(DefaultVendorCommissionMultiplier)))
				End Get
			End Property
			Public ReadOnly Property PartAlertNote As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PartAlertNote)))
				End Get
			End Property
			Public ReadOnly Property PostalAddressLine1 As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PostalAddressLine1)))
				End Get
			End Property
			Public ReadOnly Property PostalAddressLine2 As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PostalAddressLine2)))
				End Get
			End Property
			Public ReadOnly Property PostalPostCode As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PostalPostCode)))
				End Get
			End Property
			Public ReadOnly Property PostalState As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PostalState)))
				End Get
			End Property
			Public ReadOnly Property PostalSuburb As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PostalSuburb)))
				End Get
			End Property
			Public ReadOnly Property PostCode As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PostCode)))
				End Get
			End Property
			Public ReadOnly Property State As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(State)))
				End Get
			End Property
			''' <summary>
			''' Nested operands, because Status is a persistent object reference rather than a
			''' scalar value.
			''' </summary>
			Public ReadOnly Property Status As SupplierStatus.FieldsClass
				Get
					Return New SupplierStatus.FieldsClass(GetNestedName(NameOf(Status)))
				End Get
			End Property
			Public ReadOnly Property Suburb As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Suburb)))
				End Get
			End Property
			Public ReadOnly Property WarehouseAddressLine1 As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(WarehouseAddressLine1)))
				End Get
			End Property
			Public ReadOnly Property WarehouseAddressLine2 As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(WarehouseAddressLine2)))
				End Get
			End Property
			Public ReadOnly Property WarehousePostCode As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(WarehousePostCode)))
				End Get
			End Property
			Public ReadOnly Property WarehouseState As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(WarehouseState)))
				End Get
			End Property
			Public ReadOnly Property WarehouseSuburb As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(WarehouseSuburb)))
				End Get
			End Property
			Public ReadOnly Property Website As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Website)))
				End Get
			End Property
			Public ReadOnly Property WebsitePassword As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(WebsitePassword)))
				End Get
			End Property
			Public ReadOnly Property WebsiteUsername As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(WebsiteUsername)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Created lazily on the first read of Fields and shared afterwards. Each member read on it
		''' builds a new operand, so the shared instance itself holds no per-query state.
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
