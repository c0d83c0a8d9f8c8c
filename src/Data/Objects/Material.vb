Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Maps to table tblMaterial. One material line carries quantities and cost, and it can hang
	''' off a Job, a MobileContract, a PurchaseOrder and a Sale at once, each through its own
	''' association.
	''' </summary>
	<Persistent("tblMaterial")>
	Public Class Material
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fComment As String
		Public Property Comment As String
			Get
				Return fComment
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Comment), fComment, value)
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
		Private fJob As Job
		''' <summary>
		''' Pairs through "Job-Materials" with the collection on Job, so setting Job also lists this
		''' material there.
		''' </summary>
		<Association("Job-Materials")>
		Public Property Job As Job
			Get
				Return fJob
			End Get
			Set(value As Job)
				SetPropertyValue(NameOf(Job), fJob, value)
			End Set
		End Property
		Private fMobileContract As MobileContract
		''' <summary>
		''' Pairs with MobileContract.Materials through "MobileContract-Materials". Assigning a
		''' contract here adds this material to that contract's Materials.
		''' </summary>
		<Association("MobileContract-Materials")>
		Public Property MobileContract As MobileContract
			Get
				Return fMobileContract
			End Get
			Set(value As MobileContract)
				SetPropertyValue(NameOf(MobileContract), fMobileContract, value)
			End Set
		End Property
		Private fMobileContractPhone As MobileContract
		''' <summary>
		''' This reference has no Association attribute, so it is one-way. A contract set only here
		''' does not list this material in its Materials collection.
		''' </summary>
		Public Property MobileContractPhone As MobileContract
			Get
				Return fMobileContractPhone
			End Get
			Set(value As MobileContract)
				SetPropertyValue(NameOf(MobileContractPhone), fMobileContractPhone, value)
			End Set
		End Property
		''' <summary>
		''' Part has no Association, so the part does not keep a collection of its materials.
		''' </summary>
		Private fPart As Part
		Public Property Part As Part
			Get
				Return fPart
			End Get
			Set(value As Part)
				SetPropertyValue(NameOf(Part), fPart, value)
			End Set
		End Property
		Private fPurchaseOrder As PurchaseOrder
		''' <summary>
		''' Pairs through "PurchaseOrder-Materials" with the collection on PurchaseOrder.
		''' </summary>
		<Association("PurchaseOrder-Materials")>
		Public Property PurchaseOrder As PurchaseOrder
			Get
				Return fPurchaseOrder
			End Get
			Set(value As PurchaseOrder)
				SetPropertyValue(NameOf(PurchaseOrder), fPurchaseOrder, value)
			End Set
		End Property
		Private fQuantity As Integer
		Public Property Quantity As Integer
			Get
				Return fQuantity
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(Quantity), fQuantity, value)
			End Set
		End Property
		Private fQuantityAllocated As Integer
		''' <summary>
		''' QuantityAllocated is stored, but the setters of QuantityArrived and QuantityStock
		''' overwrite it with their sum. A value set directly here lasts only until either of those
		''' two next changes.
		''' </summary>
		Public Property QuantityAllocated As Integer
			Get
				Return fQuantityAllocated
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(QuantityAllocated), fQuantityAllocated, value)
			End Set
		End Property
		Private fQuantityArrived As Integer
		Public Property QuantityArrived As Integer
			Get
				Return fQuantityArrived
			End Get
			Set(value As Integer)
				' SetPropertyValue returns True only when the value really changed, so writing the
				' same number does not recompute. IsLoading is true while XPO fills the object
				' from the database; skipping then keeps the stored QuantityAllocated and avoids
				' adding a QuantityStock that is not loaded yet. Example: stock 3 and arrived
				' going from 0 to 2 gives allocated 5.
				If SetPropertyValue(NameOf(QuantityArrived), fQuantityArrived, value) AndAlso Not IsLoading Then QuantityAllocated = QuantityStock + QuantityArrived
			End Set
		End Property
		Private fQuantityBackOrdered As Integer
		Public Property QuantityBackOrdered As Integer
			Get
				Return fQuantityBackOrdered
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(QuantityBackOrdered), fQuantityBackOrdered, value)
			End Set
		End Property
		Private fQuantityOrdered As Integer
		Public Property QuantityOrdered As Integer
			Get
				Return fQuantityOrdered
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(QuantityOrdered), fQuantityOrdered, value)
			End Set
		End Property
		Private fQuantityStock As Integer
		Public Property QuantityStock As Integer
			Get
				Return fQuantityStock
			End Get
			Set(value As Integer)
				' Does the same recompute from the other side. With arrived 2, stock going from 3
				' to 1 gives allocated 3.
				If SetPropertyValue(NameOf(QuantityStock), fQuantityStock, value) AndAlso Not IsLoading Then QuantityAllocated = QuantityStock + QuantityArrived
			End Set
		End Property
		Private fSale As Sale
		''' <summary>
		''' Pairs through "Sale-Materials" with the collection on Sale.
		''' </summary>
		<Association("Sale-Materials")>
		Public Property Sale As Sale
			Get
				Return fSale
			End Get
			Set(value As Sale)
				SetPropertyValue(NameOf(Sale), fSale, value)
			End Set
		End Property
		Private fTotalCostPrice As Decimal
		Public Property TotalCostPrice As Decimal
			Get
				Return fTotalCostPrice
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(TotalCostPrice), fTotalCostPrice, value)
			End Set
		End Property
		Private fVendor As Vendor
		''' <summary>
		''' Vendor is a plain reference with no association.
		''' </summary>
		Public Property Vendor As Vendor
			Get
				Return fVendor
			End Get
			Set(value As Vendor)
				SetPropertyValue(NameOf(Vendor), fVendor, value)
			End Set
		End Property
		''' <summary>
		''' Each reference property returns the referenced type's FieldsClass, built with
		''' GetNestedName, so a path such as Material.Fields.Job continues into Job's own operands.
		''' Each scalar property returns a single OperandProperty. QuantityStock has no operand
		''' here.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property Comment As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Comment)))
				End Get
			End Property
			Public ReadOnly Property Description As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Description)))
				End Get
			End Property
			Public ReadOnly Property Job As Job.FieldsClass
				Get
					Return New Job.FieldsClass(GetNestedName(NameOf(Job)))
				End Get
			End Property
			Public ReadOnly Property MobileContract As MobileContract.FieldsClass
				Get
					Return New MobileContract.FieldsClass(GetNestedName(NameOf(MobileContract)))
				End Get
			End Property
			''' <summary>
			''' Reuses MobileContract.FieldsClass under the MobileContractPhone name. Criteria
			''' through it follow the one-way reference, not the associated MobileContract.
			''' </summary>
			Public ReadOnly Property MobileContractPhone As MobileContract.FieldsClass
				Get
					Return New MobileContract.FieldsClass(GetNestedName(NameOf(MobileContractPhone)))
				End Get
			End Property
			Public ReadOnly Property Part As Part.FieldsClass
				Get
					Return New Part.FieldsClass(GetNestedName(NameOf(Part)))
				End Get
			End Property
			Public ReadOnly Property PurchaseOrder As PurchaseOrder.FieldsClass
				Get
					Return New PurchaseOrder.FieldsClass(GetNestedName(NameOf(PurchaseOrder)))
				End Get
			End Property
			Public ReadOnly Property Quantity As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Quantity)))
				End Get
			End Property
			Public ReadOnly Property QuantityAllocated As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(QuantityAllocated)))
				End Get
			End Property
			Public ReadOnly Property QuantityArrived As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(QuantityArrived)))
				End Get
			End Property
			Public ReadOnly Property QuantityBackOrdered As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(QuantityBackOrdered)))
				End Get
			End Property
			Public ReadOnly Property QuantityOrdered As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(QuantityOrdered)))
				End Get
			End Property
			Public ReadOnly Property Sale As Sale.FieldsClass
				Get
					Return New Sale.FieldsClass(GetNestedName(NameOf(Sale)))
				End Get
			End Property
			Public ReadOnly Property TotalCostPrice As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalCostPrice)))
				End Get
			End Property
			Public ReadOnly Property Vendor As Vendor.FieldsClass
				Get
					Return New Vendor.FieldsClass(GetNestedName(NameOf(Vendor)))
				End Get
			End Property
		End Class
		Private Shared _fields As FieldsClass
		''' <summary>
		''' Built on first read and cached in the shared _fields.
		''' </summary>
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
