Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Maps to the table tblDealerVendor. A record links a dealer to a manufacturer and holds
	''' certification, validation and experience details. Every setter goes through
	''' SetPropertyValue, so only real changes mark the object modified.
	''' </summary>
	<Persistent("tblDealerVendor")>
	Public Class DealerVendor
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fAccountRef As String
		Public Property AccountRef As String
			Get
				Return fAccountRef
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(AccountRef), fAccountRef, value)
			End Set
		End Property
		Private fCertificationReference As String
		Public Property CertificationReference As String
			Get
				Return fCertificationReference
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(CertificationReference), fCertificationReference, value)
			End Set
		End Property
		''' <summary>
		''' This is the many side of "Dealer-Vendors". Setting this reference is what puts the
		''' record into the dealer's matching collection, and XPO keeps both ends of the association
		''' in step.
		''' </summary>
		Private fDealer As Dealer
		<Association("Dealer-Vendors")>
		Public Property Dealer As Dealer
			Get
				Return fDealer
			End Get
			Set(value As Dealer)
				SetPropertyValue(NameOf(Dealer), fDealer, value)
			End Set
		End Property
		''' <summary>
		''' EffectiveDate and ExpiryDate are both non-nullable DateTime, so an unset date reads as
		''' DateTime.MinValue. Nothing in this class checks that ExpiryDate falls after
		''' EffectiveDate.
		''' </summary>
		Private fEffectiveDate As DateTime
		Public Property EffectiveDate As DateTime
			Get
				Return fEffectiveDate
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(EffectiveDate), fEffectiveDate, value)
			End Set
		End Property
		Private fExperienceComment As String
		Public Property ExperienceComment As String
			Get
				Return fExperienceComment
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ExperienceComment), fExperienceComment, value)
			End Set
		End Property
		''' <summary>
		''' No range is enforced, so any Integer can be stored. 0 is both the default and a level
		''' that can be stored deliberately.
		''' </summary>
		Private fExperienceLevel As Integer
		Public Property ExperienceLevel As Integer
			Get
				Return fExperienceLevel
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(ExperienceLevel), fExperienceLevel, value)
			End Set
		End Property
		Private fExpiryDate As DateTime
		Public Property ExpiryDate As DateTime
			Get
				Return fExpiryDate
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(ExpiryDate), fExpiryDate, value)
			End Set
		End Property
		''' <summary>
		''' IsCertified and IsValidated are independent flags. Setting either one does not change
		''' the other, CertificationReference or the dates.
		''' </summary>
		Private fIsCertified As Boolean
		Public Property IsCertified As Boolean
			Get
				Return fIsCertified
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsCertified), fIsCertified, value)
			End Set
		End Property
		Private fIsValidated As Boolean
		Public Property IsValidated As Boolean
			Get
				Return fIsValidated
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsValidated), fIsValidated, value)
			End Set
		End Property
		Private fManufacturer As DealerManufacturer
		Public Property Manufacturer As DealerManufacturer
			Get
				Return fManufacturer
			End Get
			Set(value As DealerManufacturer)
				SetPropertyValue(NameOf(Manufacturer), fManufacturer, value)
			End Set
		End Property
		''' <summary>
		''' A plain reference to a QuoteTool row. Like Manufacturer, it is a single link with no
		''' association collection.
		''' </summary>
		Private fPRITETRO As QuoteTool
		Public Property PRITETRO As QuoteTool
			Get
				Return fPRITETRO
			End Get
			Set(value As QuoteTool)
				SetPropertyValue(NameOf(PRITETRO), fPRITETRO, value)
			End Set
		End Property
		''' <summary>
		''' The explicit values fix each member's integer. Reordering the members still leaves
		''' Reseller at 0, Installer at 1 and Referrer at 2.
		''' </summary>
		Public Enum VendorTypeEnum
			Reseller = 0
			Installer = 1
			Referrer = 2
		End Enum
		''' <summary>
		''' Only the three reference properties get nested path builders. Each one prefixes the
		''' target class's paths, so paths from Fields.Manufacturer start with "Manufacturer".
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property Dealer As Dealer.FieldsClass
				Get
					Return New Dealer.FieldsClass(GetNestedName(NameOf(Dealer)))
				End Get
			End Property
			Public ReadOnly Property Manufacturer As DealerManufacturer.FieldsClass
				Get
					Return New DealerManufacturer.FieldsClass(GetNestedName(NameOf(Manufacturer)))
				End Get
			End Property
			Public ReadOnly Property PRITETRO As QuoteTool.FieldsClass
				Get
					Return New QuoteTool.FieldsClass(GetNestedName(NameOf(PRITETRO)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Built on first access and reused after that, the same lazy pattern the other persistent
		''' classes use.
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
