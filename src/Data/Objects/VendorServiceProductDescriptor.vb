Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Rows of tblVendorServiceProductDescriptor; one descriptor can be shared by many products
	''' through Products.
	''' </summary>
	<Persistent("tblVendorServiceProductDescriptor")>
	Public Class VendorServiceProductDescriptor
		Inherits BaseObject
		''' <summary>
		''' XPO loads and creates objects through this session constructor.
		''' </summary>
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' Data1Title to Data5Title are free strings stored beside the Data1 to Data5 slots of each
		''' product, and nothing checks that a product fills a slot that has a title.
		''' </summary>
		Private fData1Title As String
		Public Property Data1Title As String
			Get
				Return fData1Title
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Data1Title), fData1Title, value)
			End Set
		End Property
		Private fData2Title As String
		Public Property Data2Title As String
			Get
				Return fData2Title
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Data2Title), fData2Title, value)
			End Set
		End Property
		Private fData3Title As String
		Public Property Data3Title As String
			Get
				Return fData3Title
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Data3Title), fData3Title, value)
			End Set
		End Property
		Private fData4Title As String
		Public Property Data4Title As String
			Get
				Return fData4Title
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Data4Title), fData4Title, value)
			End Set
		End Property
		Private fData5Title As String
		Public Property Data5Title As String
			Get
				Return fData5Title
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Data5Title), fData5Title, value)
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
		''' EndDate and StartDate are non-nullable, so unset values read as DateTime.MinValue, and
		''' nothing checks that StartDate comes first.
		''' </summary>
		Private fEndDate As DateTime
		Public Property EndDate As DateTime
			Get
				Return fEndDate
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(EndDate), fEndDate, value)
			End Set
		End Property
		Private fIsObsolete As Boolean
		Public Property IsObsolete As Boolean
			Get
				Return fIsObsolete
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsObsolete), fIsObsolete, value)
			End Set
		End Property
		Private fLookupCode As String
		Public Property LookupCode As String
			Get
				Return fLookupCode
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(LookupCode), fLookupCode, value)
			End Set
		End Property
		''' <summary>
		''' Stored as given with no range check, so a negative value or one above 100 is accepted.
		''' </summary>
		Private fPaymentWholePercent As Decimal
		Public Property PaymentWholePercent As Decimal
			Get
				Return fPaymentWholePercent
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(PaymentWholePercent), fPaymentWholePercent, value)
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
		''' <summary>
		''' This is the other end of the Descriptor reference on VendorServiceProduct: adding a
		''' product here sets that product's Descriptor, and the collection is loaded on first read.
		''' </summary>
		<Association("VendorServiceProductDescriptor-Products")>
		Public ReadOnly Property Products As XPCollection(Of VendorServiceProduct)
			Get
				Return GetCollection(Of VendorServiceProduct)(NameOf(Products))
			End Get
		End Property
		''' <summary>
		''' Independent of each product's own ServiceType.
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
		Private fStartDate As DateTime
		Public Property StartDate As DateTime
			Get
				Return fStartDate
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(StartDate), fStartDate, value)
			End Set
		End Property
		''' <summary>
		''' The values are fixed explicitly, so a stored number keeps its meaning if the members are
		''' reordered.
		''' </summary>
		Public Enum UiConfigEnum
			Standard = 0
			Mobile = 1
			Data = 2
		End Enum
		''' <summary>
		''' Exposes only ServiceType as a typed path; criteria on other properties must name them as
		''' strings.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property ServiceType As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ServiceType)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Built on first access and reused afterwards, hiding the base Fields.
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
