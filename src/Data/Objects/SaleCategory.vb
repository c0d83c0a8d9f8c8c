Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Rows of this class live in table tblSaleCategory. Every setter below goes through
	''' SetPropertyValue so XPO tracks the change and raises property-change notifications, which a
	''' plain field write would skip.
	''' </summary>
	<Persistent("tblSaleCategory")>
	Public Class SaleCategory
		Inherits BaseObject
		''' <summary>
		''' XPO creates and loads instances through this session-bound constructor, and the session
		''' decides when changes are saved.
		''' </summary>
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' Stored as a reference to an Entity row; Nothing leaves the link empty.
		''' </summary>
		Private fBillingClient As Entity
		Public Property BillingClient As Entity
			Get
				Return fBillingClient
			End Get
			Set(value As Entity)
				SetPropertyValue(NameOf(BillingClient), fBillingClient, value)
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
		''' The Has and Is flags are plain stored booleans that nothing in this class reads, so
		''' whatever they control happens in code that queries them, often through Fields.
		''' </summary>
		Private fHasContract As Boolean
		Public Property HasContract As Boolean
			Get
				Return fHasContract
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(HasContract), fHasContract, value)
			End Set
		End Property
		Private fHasInstall As Boolean
		Public Property HasInstall As Boolean
			Get
				Return fHasInstall
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(HasInstall), fHasInstall, value)
			End Set
		End Property
		Private fHasInterestAsset As Boolean
		Public Property HasInterestAsset As Boolean
			Get
				Return fHasInterestAsset
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(HasInterestAsset), fHasInterestAsset, value)
			End Set
		End Property
		Private fHasMaterials As Boolean
		Public Property HasMaterials As Boolean
			Get
				Return fHasMaterials
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(HasMaterials), fHasMaterials, value)
			End Set
		End Property
		Private fHasMobile As Boolean
		Public Property HasMobile As Boolean
			Get
				Return fHasMobile
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(HasMobile), fHasMobile, value)
			End Set
		End Property
		Private fHasServiceContract As Boolean
		Public Property HasServiceContract As Boolean
			Get
				Return fHasServiceContract
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(HasServiceContract), fHasServiceContract, value)
			End Set
		End Property
		''' <summary>
		''' Inactive starts as False, so a new category counts as active until this is set.
		''' </summary>
		Private fInactive As Boolean
		Public Property Inactive As Boolean
			Get
				Return fInactive
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(Inactive), fInactive, value)
			End Set
		End Property
		Private fIsCommissionSale As Boolean
		Public Property IsCommissionSale As Boolean
			Get
				Return fIsCommissionSale
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsCommissionSale), fIsCommissionSale, value)
			End Set
		End Property
		Private fIsTBS As Boolean
		Public Property IsTBS As Boolean
			Get
				Return fIsTBS
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsTBS), fIsTBS, value)
			End Set
		End Property
		''' <summary>
		''' Both ends of "SaleCategory-SaleEngagementTypes" are collections, so XPO treats the link
		''' as many-to-many and keeps the pairs in an intermediate table. Adding an engagement type
		''' here also makes this category appear in that type's SaleCategories. The association name
		''' must match the other side exactly or the pairing breaks.
		''' </summary>
		<Association("SaleCategory-SaleEngagementTypes")>
		Public ReadOnly Property SaleEngagementTypes As XPCollection(Of SaleEngagementType)
			Get
				Return GetCollection(Of SaleEngagementType)(NameOf(SaleEngagementTypes))
			End Get
		End Property
		''' <summary>
		''' SaleJobCategory and SaleJobStatus are plain references with no association attribute, so
		''' the referenced types get no reverse collection.
		''' </summary>
		Private fSaleJobCategory As JobCategory
		Public Property SaleJobCategory As JobCategory
			Get
				Return fSaleJobCategory
			End Get
			Set(value As JobCategory)
				SetPropertyValue(NameOf(SaleJobCategory), fSaleJobCategory, value)
			End Set
		End Property
		Private fSaleJobStatus As JobStatus
		Public Property SaleJobStatus As JobStatus
			Get
				Return fSaleJobStatus
			End Get
			Set(value As JobStatus)
				SetPropertyValue(NameOf(SaleJobStatus), fSaleJobStatus, value)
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
		''' Paired by name with SaleCategoryWorkflow.Category; the collection holds each workflow
		''' whose Category points here, and adding one here sets that reference.
		''' </summary>
		<Association("SaleCategory-Workflows")>
		Public ReadOnly Property Workflows As XPCollection(Of SaleCategoryWorkflow)
			Get
				Return GetCollection(Of SaleCategoryWorkflow)(NameOf(Workflows))
			End Get
		End Property
		''' <summary>
		''' Typed builder for criteria operands; Shadows hides the base FieldsClass so
		''' SaleCategory.Fields offers these members along with the inherited ones.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			''' <summary>
			''' The name passed in is the path by which this instance was reached, and GetNestedName
			''' joins it to each member name, so a SaleCategory reached through
			''' SaleCategoryWorkflow.Fields.Category yields paths under Category.
			''' </summary>
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			''' <summary>
			''' Returns Entity's own fields class instead of a single operand, so a criterion can
			''' continue into the billing client's properties.
			''' </summary>
			Public ReadOnly Property BillingClient As Entity.FieldsClass
				Get
					Return New Entity.FieldsClass(GetNestedName(NameOf(BillingClient)))
				End Get
			End Property
			''' <summary>
			''' Each read builds a new OperandProperty; nothing here is cached per member.
			''' </summary>
			Public ReadOnly Property Description As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Description)))
				End Get
			End Property
			Public ReadOnly Property HasContract As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(HasContract)))
				End Get
			End Property
			Public ReadOnly Property HasInstall As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(HasInstall)))
				End Get
			End Property
			Public ReadOnly Property HasInterestAsset As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(HasInterestAsset)))
				End Get
			End Property
			Public ReadOnly Property HasMaterials As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(HasMaterials)))
				End Get
			End Property
			Public ReadOnly Property HasMobile As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(HasMobile)))
				End Get
			End Property
			Public ReadOnly Property HasServiceContract As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(HasServiceContract)))
				End Get
			End Property
			Public ReadOnly Property Inactive As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Inactive)))
				End Get
			End Property
			Public ReadOnly Property IsCommissionSale As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsCommissionSale)))
				End Get
			End Property
			Public ReadOnly Property IsTBS As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsTBS)))
				End Get
			End Property
			Public ReadOnly Property Title As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Title)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Shared by all callers and created on the first read of Fields, then reused. The root
		''' instance has no path prefix, so its paths start at SaleCategory itself.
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
