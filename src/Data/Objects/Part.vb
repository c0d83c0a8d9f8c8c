Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	<Persistent("tblPart")>
	Public Class Part
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' Collection end of "Part-Barcodes". Each PartBarcode points back through its Part
		''' property, so one part can have many barcodes.
		''' </summary>
		<Association("Part-Barcodes")>
		Public ReadOnly Property Barcodes As XPCollection(Of PartBarcode)
			Get
				Return GetCollection(Of PartBarcode)(NameOf(Barcodes))
			End Get
		End Property
		''' <summary>
		''' Paired with PartCategory.Parts under the same association name. With collections on both
		''' ends, XPO treats the relation as many-to-many, kept in an intermediate table.
		''' </summary>
		<Association("Part-Categories")>
		Public ReadOnly Property Categories As XPCollection(Of PartCategory)
			Get
				Return GetCollection(Of PartCategory)(NameOf(Categories))
			End Get
		End Property
		Private fCode As String
		Public Property Code As String
			Get
				Return fCode
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Code), fCode, value)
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
		''' Display text for the part. An obsolete part with Description "Widget" shows "Widget
		''' (obsolete)", and a current one shows Description unchanged. An obsolete part with no
		''' description shows just the suffix, because concatenating Nothing gives an empty string.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property DescriptionWithStatus As String
			Get
				Return If(Obsolete, Description & " (obsolete)", Description)
			End Get
		End Property
		Private fImportantNotes As String
		Public Property ImportantNotes As String
			Get
				Return fImportantNotes
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ImportantNotes), fImportantNotes, value)
			End Set
		End Property
		''' <summary>
		''' IsMobilePhone, IsMobilePhonePlanAvailable and IsMobilePrepaid are independent flags.
		''' Nothing in this class keeps them consistent with each other or with PhonePlans.
		''' </summary>
		Private fIsMobilePhone As Boolean
		Public Property IsMobilePhone As Boolean
			Get
				Return fIsMobilePhone
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsMobilePhone), fIsMobilePhone, value)
			End Set
		End Property
		Private fIsMobilePhonePlanAvailable As Boolean
		Public Property IsMobilePhonePlanAvailable As Boolean
			Get
				Return fIsMobilePhonePlanAvailable
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsMobilePhonePlanAvailable), fIsMobilePhonePlanAvailable, value)
			End Set
		End Property
		Private fIsMobilePrepaid As Boolean
		Public Property IsMobilePrepaid As Boolean
			Get
				Return fIsMobilePrepaid
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsMobilePrepaid), fIsMobilePrepaid, value)
			End Set
		End Property
		Private fIsTaxable As Boolean
		Public Property IsTaxable As Boolean
			Get
				Return fIsTaxable
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsTaxable), fIsTaxable, value)
			End Set
		End Property
		Private fMajorEquipment As Boolean
		Public Property MajorEquipment As Boolean
			Get
				Return fMajorEquipment
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(MajorEquipment), fMajorEquipment, value)
			End Set
		End Property
		''' <summary>
		''' DescriptionWithStatus reads Obsolete. ObsoleteByName, ObsoleteComment and ObsoleteOn are
		''' separate fields, and setting Obsolete does not fill them in.
		''' </summary>
		Private fObsolete As Boolean
		Public Property Obsolete As Boolean
			Get
				Return fObsolete
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(Obsolete), fObsolete, value)
			End Set
		End Property
		Private fObsoleteByName As String
		Public Property ObsoleteByName As String
			Get
				Return fObsoleteByName
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ObsoleteByName), fObsoleteByName, value)
			End Set
		End Property
		Private fObsoleteComment As String
		Public Property ObsoleteComment As String
			Get
				Return fObsoleteComment
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ObsoleteComment), fObsoleteComment, value)
			End Set
		End Property
		''' <summary>
		''' Non-nullable DateTime, so an unset value reads as DateTime.MinValue.
		''' </summary>
		Private fObsoleteOn As DateTime
		Public Property ObsoleteOn As DateTime
			Get
				Return fObsoleteOn
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(ObsoleteOn), fObsoleteOn, value)
			End Set
		End Property
		''' <summary>
		''' Collection end of "Part-PhonePlans". The matching reference is on
		''' MobilePlanPhoneAvailability.
		''' </summary>
		<Association("Part-PhonePlans")>
		Public ReadOnly Property PhonePlans As XPCollection(Of MobilePlanPhoneAvailability)
			Get
				Return GetCollection(Of MobilePlanPhoneAvailability)(NameOf(PhonePlans))
			End Get
		End Property
		''' <summary>
		''' Collection end of "Part-StockItems", paired with the StockItem member that carries the
		''' same association name.
		''' </summary>
		<Association("Part-StockItems")>
		Public ReadOnly Property StockItems As XPCollection(Of StockItem)
			Get
				Return GetCollection(Of StockItem)(NameOf(StockItems))
			End Get
		End Property
		''' <summary>
		''' Reference to the part that replaces this one. It has no association, so the replacing
		''' part has no collection listing the parts it supersedes.
		''' </summary>
		Private fSupercededBy As Part
		Public Property SupercededBy As Part
			Get
				Return fSupercededBy
			End Get
			Set(value As Part)
				SetPropertyValue(NameOf(SupercededBy), fSupercededBy, value)
			End Set
		End Property
		''' <summary>
		''' Code of the replacing part, or Nothing when SupercededBy is not set.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property SupercededByCode As String
			Get
				Return SupercededBy?.Code
			End Get
		End Property
		''' <summary>
		''' Description of the replacing part, or Nothing when SupercededBy is not set.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property SupercededByDescription As String
			Get
				Return SupercededBy?.Description
			End Get
		End Property
		''' <summary>
		''' Plain reference without an Association attribute, so Supplier gets no collection of
		''' parts from this member.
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
		''' The cost, recommended retail and sell prices are independent Decimal values. No relation
		''' between them is enforced here, and none of them depends on IsTaxable.
		''' </summary>
		Private fUnitCostPrice As Decimal
		Public Property UnitCostPrice As Decimal
			Get
				Return fUnitCostPrice
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(UnitCostPrice), fUnitCostPrice, value)
			End Set
		End Property
		Private fUnitRecommendedRetailPrice As Decimal
		Public Property UnitRecommendedRetailPrice As Decimal
			Get
				Return fUnitRecommendedRetailPrice
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(UnitRecommendedRetailPrice), fUnitRecommendedRetailPrice, value)
			End Set
		End Property
		Private fUnitSellPrice As Decimal
		Public Property UnitSellPrice As Decimal
			Get
				Return fUnitSellPrice
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(UnitSellPrice), fUnitSellPrice, value)
			End Set
		End Property
		''' <summary>
		''' Collection end of "SaleFeeCategory-Parts". The other end is on SaleFeeCategory.
		''' </summary>
		<Association("SaleFeeCategory-Parts")>
		Public ReadOnly Property FeeCategories As XPCollection(Of SaleFeeCategory)
			Get
				Return GetCollection(Of SaleFeeCategory)(NameOf(FeeCategories))
			End Get
		End Property
		''' <summary>
		''' Operands cover the stored properties plus the NonPersistent DescriptionWithStatus,
		''' SupercededByCode and SupercededByDescription. Barcodes, Categories and FeeCategories
		''' have no operand here.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property Code As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Code)))
				End Get
			End Property
			Public ReadOnly Property Description As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Description)))
				End Get
			End Property
			Public ReadOnly Property DescriptionWithStatus As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(DescriptionWithStatus)))
				End Get
			End Property
			Public ReadOnly Property ImportantNotes As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ImportantNotes)))
				End Get
			End Property
			Public ReadOnly Property IsMobilePhone As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsMobilePhone)))
				End Get
			End Property
			Public ReadOnly Property IsMobilePhonePlanAvailable As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsMobilePhonePlanAvailable)))
				End Get
			End Property
			Public ReadOnly Property IsMobilePrepaid As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsMobilePrepaid)))
				End Get
			End Property
			Public ReadOnly Property IsTaxable As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsTaxable)))
				End Get
			End Property
			Public ReadOnly Property MajorEquipment As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(MajorEquipment)))
				End Get
			End Property
			Public ReadOnly Property Obsolete As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Obsolete)))
				End Get
			End Property
			Public ReadOnly Property ObsoleteByName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ObsoleteByName)))
				End Get
			End Property
			Public ReadOnly Property ObsoleteComment As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ObsoleteComment)))
				End Get
			End Property
			Public ReadOnly Property ObsoleteOn As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ObsoleteOn)))
				End Get
			End Property
			''' <summary>
			''' Collection members get a plain OperandProperty rather than the items' FieldsClass,
			''' so they offer no typed access to the items' own members.
			''' </summary>
			Public ReadOnly Property PhonePlans As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PhonePlans)))
				End Get
			End Property
			Public ReadOnly Property StockItems As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(StockItems)))
				End Get
			End Property
			''' <summary>
			''' Returns Part.FieldsClass prefixed with "SupercededBy", so paths can reach the
			''' replacing part's Code and continue through its own SupercededBy.
			''' </summary>
			Public ReadOnly Property SupercededBy As Part.FieldsClass
				Get
					Return New Part.FieldsClass(GetNestedName(NameOf(SupercededBy)))
				End Get
			End Property
			Public ReadOnly Property SupercededByCode As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SupercededByCode)))
				End Get
			End Property
			Public ReadOnly Property SupercededByDescription As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SupercededByDescription)))
				End Get
			End Property
			''' <summary>
			''' Typed access to the supplier's members through Supplier.FieldsClass, prefixed with
			''' this member's path.
			''' </summary>
			Public ReadOnly Property Supplier As Supplier.FieldsClass
				Get
					Return New Supplier.FieldsClass(GetNestedName(NameOf(Supplier)))
				End Get
			End Property
			Public ReadOnly Property UnitCostPrice As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(UnitCostPrice)))
				End Get
			End Property
			Public ReadOnly Property UnitRecommendedRetailPrice As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(UnitRecommendedRetailPrice)))
				End Get
			End Property
			Public ReadOnly Property UnitSellPrice As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(UnitSellPrice)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Shared instance, made on the first read of Fields and reused afterwards.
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
