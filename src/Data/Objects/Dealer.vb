Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	' Lookups show the trading name (a sale's sales person list is filtered by the dealer lookup's text).
	<Persistent("tblDealer"), ComponentModel.DefaultProperty("TradingName")>
	Public Class Dealer
		Inherits BaseObject
		''' <summary>
		''' The session goes to BaseObject, which hooks change tracking. Every setter below uses
		''' SetPropertyValue, so any real change to a Dealer member is recorded in ChangedMembers
		''' and makes IsModified true until the next save.
		''' </summary>
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' ABN and ACN are kept as text exactly as entered. Nothing in this class checks their
		''' length or format, so any checking has to happen before assignment.
		''' </summary>
		Private fABN As String
		Public Property ABN As String
			Get
				Return fABN
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ABN), fABN, value)
			End Set
		End Property
		Private fAccountingName As String
		Public Property AccountingName As String
			Get
				Return fAccountingName
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(AccountingName), fAccountingName, value)
			End Set
		End Property
		''' <summary>
		''' AccountManager and the other User references (BusinessManager, PartnerSupportManager,
		''' the three Primary roles, SaleSolutionManager, TechnicalManager) have no Association
		''' attribute. They are one-way references, so a User object has no collection back to the
		''' dealers that point at it.
		''' </summary>
		Private fAccountManager As User
		Public Property AccountManager As User
			Get
				Return fAccountManager
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(AccountManager), fAccountManager, value)
			End Set
		End Property
		Private fACN As String
		Public Property ACN As String
			Get
				Return fACN
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ACN), fACN, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property Address As String
			Get
				' Joins the street parts and a "Suburb State PostCode" part with ", ", then drops
				' blank parts. Example: Address1 A, Address2 empty, Suburb S, State T, PostCode P
				' gives "A, S T P". With only State T and PostCode P, the inner part " T P" is
				' trimmed to "T P". When every part is blank the result is an empty string, not
				' Nothing. The postal members are not used.
				Return String.Join(", ", {Address1, Address2, $"{Suburb} {State} {PostCode}".Trim()}.Where(Function(s) Not String.IsNullOrWhiteSpace(s)))
			End Get
		End Property
		Private fAddress1 As String
		Public Property Address1 As String
			Get
				Return fAddress1
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Address1), fAddress1, value)
			End Set
		End Property
		Private fAddress2 As String
		Public Property Address2 As String
			Get
				Return fAddress2
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Address2), fAddress2, value)
			End Set
		End Property
		''' <summary>
		''' Associates and Users are both collections of User, but under different association
		''' names. XPO pairs each name with the matching reference on User, so the two are separate
		''' relations and a user can be in one, both or neither.
		''' </summary>
		<Association("Dealer-Associates")>
		Public ReadOnly Property Associates As XPCollection(Of User)
			Get
				Return GetCollection(Of User)(NameOf(Associates))
			End Get
		End Property
		''' <summary>
		''' Dated links from this dealer to band templates. CurrentTemplates filters them by today's
		''' date, and UpdateMultipliers uses the result to refresh the four band references below.
		''' </summary>
		<Association("Dealer-BandAssignments")>
		Public ReadOnly Property BandAssignments As XPCollection(Of DealerBandTemplateAssignment)
			Get
				Return GetCollection(Of DealerBandTemplateAssignment)(NameOf(BandAssignments))
			End Get
		End Property
		''' <summary>
		''' BandComplexData, BandFixed, BandMobility and BandTBS are the templates that
		''' GetMultiplier reads. They can be set directly. UpdateMultipliers only replaces one when
		''' a template for that group is in effect today.
		''' </summary>
		Private fBandComplexData As DealerBandTemplate
		Public Property BandComplexData As DealerBandTemplate
			Get
				Return fBandComplexData
			End Get
			Set(value As DealerBandTemplate)
				SetPropertyValue(NameOf(BandComplexData), fBandComplexData, value)
			End Set
		End Property
		Private fBandFixed As DealerBandTemplate
		Public Property BandFixed As DealerBandTemplate
			Get
				Return fBandFixed
			End Get
			Set(value As DealerBandTemplate)
				SetPropertyValue(NameOf(BandFixed), fBandFixed, value)
			End Set
		End Property
		Private fBandMobility As DealerBandTemplate
		Public Property BandMobility As DealerBandTemplate
			Get
				Return fBandMobility
			End Get
			Set(value As DealerBandTemplate)
				SetPropertyValue(NameOf(BandMobility), fBandMobility, value)
			End Set
		End Property
		Private fBandTBS As DealerBandTemplate
		Public Property BandTBS As DealerBandTemplate
			Get
				Return fBandTBS
			End Get
			Set(value As DealerBandTemplate)
				SetPropertyValue(NameOf(BandTBS), fBandTBS, value)
			End Set
		End Property
		''' <summary>
		''' The bank details are free text. BankBSB here is a string column, not a reference to a
		''' BankBSB record, so nothing ties the two together.
		''' </summary>
		Private fBankAccount As String
		Public Property BankAccount As String
			Get
				Return fBankAccount
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(BankAccount), fBankAccount, value)
			End Set
		End Property
		Private fBankAccountName As String
		Public Property BankAccountName As String
			Get
				Return fBankAccountName
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(BankAccountName), fBankAccountName, value)
			End Set
		End Property
		Private fBankBSB As String
		Public Property BankBSB As String
			Get
				Return fBankBSB
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(BankBSB), fBankBSB, value)
			End Set
		End Property
		Private fBankName As String
		Public Property BankName As String
			Get
				Return fBankName
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(BankName), fBankName, value)
			End Set
		End Property
		''' <summary>
		''' A reference to another Dealer record. Nothing here stops it from pointing back to this
		''' same dealer or forming a chain.
		''' </summary>
		Private fBillFromDealer As Dealer
		Public Property BillFromDealer As Dealer
			Get
				Return fBillFromDealer
			End Get
			Set(value As Dealer)
				SetPropertyValue(NameOf(BillFromDealer), fBillFromDealer, value)
			End Set
		End Property
		Private fBusinessManager As User
		Public Property BusinessManager As User
			Get
				Return fBusinessManager
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(BusinessManager), fBusinessManager, value)
			End Set
		End Property
		''' <summary>
		''' Category, Status and ReportingGroup are single references to other records. They are
		''' loaded from the store when first read and can each be Nothing.
		''' </summary>
		Private fCategory As DealerCategory
		Public Property Category As DealerCategory
			Get
				Return fCategory
			End Get
			Set(value As DealerCategory)
				SetPropertyValue(NameOf(Category), fCategory, value)
			End Set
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
		Private fComments As String
		Public Property Comments As String
			Get
				Return fComments
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Comments), fComments, value)
			End Set
		End Property
		''' <summary>
		''' XPO stores the enum as its integer value. A new dealer starts at 0, which is
		''' DealerPaymentStatusEnum.Active, until it is set.
		''' </summary>
		Private fCommissionPaymentStatus As Dealer.DealerPaymentStatusEnum
		Public Property CommissionPaymentStatus As Dealer.DealerPaymentStatusEnum
			Get
				Return fCommissionPaymentStatus
			End Get
			Set(value As Dealer.DealerPaymentStatusEnum)
				SetPropertyValue(NameOf(CommissionPaymentStatus), fCommissionPaymentStatus, value)
			End Set
		End Property
		''' <summary>
		''' A single contact slot made of five text members (name, phone, alternate phone, email,
		''' position). None of them is checked or required here.
		''' </summary>
		Private fContact1 As String
		Public Property Contact1 As String
			Get
				Return fContact1
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Contact1), fContact1, value)
			End Set
		End Property
		Private fContact1AltPhone As String
		Public Property Contact1AltPhone As String
			Get
				Return fContact1AltPhone
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Contact1AltPhone), fContact1AltPhone, value)
			End Set
		End Property
		Private fContact1Email As String
		Public Property Contact1Email As String
			Get
				Return fContact1Email
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Contact1Email), fContact1Email, value)
			End Set
		End Property
		Private fContact1Phone As String
		Public Property Contact1Phone As String
			Get
				Return fContact1Phone
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Contact1Phone), fContact1Phone, value)
			End Set
		End Property
		Private fContact1Position As String
		Public Property Contact1Position As String
			Get
				Return fContact1Position
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Contact1Position), fContact1Position, value)
			End Set
		End Property
		''' <summary>
		''' Membership rows linking this dealer to groups. ReportingGroup is a separate single
		''' reference, and nothing here requires it to be one of these memberships.
		''' </summary>
		<Association("Dealer-DealerGroups")>
		Public ReadOnly Property DealerGroups As XPCollection(Of DealerGroupMembership)
			Get
				Return GetCollection(Of DealerGroupMembership)(NameOf(DealerGroups))
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property DisplayName As String
			Get
				' Example: Code "D7" with TradingName T gives "D7 - T". An empty or Nothing Code
				' gives just T, and if TradingName is also Nothing the result is Nothing.
				Return If(String.IsNullOrEmpty(Code), TradingName, $"{Code} - {TradingName}")
			End Get
		End Property
		''' <summary>
		''' An optional reference to a geozone record. It is Nothing until assigned.
		''' </summary>
		Private fGeozone As TelstraGeozone
		Public Property Geozone As TelstraGeozone
			Get
				Return fGeozone
			End Get
			Set(value As TelstraGeozone)
				SetPropertyValue(NameOf(Geozone), fGeozone, value)
			End Set
		End Property
		Private fLegalName As String
		Public Property LegalName As String
			Get
				Return fLegalName
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(LegalName), fLegalName, value)
			End Set
		End Property
		''' <summary>
		''' SetPropertyValue compares arrays by reference. To record a change, assign a new array;
		''' changing bytes inside the current one raises no Changed event, so TrackChange does not
		''' see it.
		''' </summary>
		Private fLogo As Byte()
		Public Property Logo As Byte()
			Get
				Return fLogo
			End Get
			Set(value As Byte())
				SetPropertyValue(NameOf(Logo), fLogo, value)
			End Set
		End Property
		''' <summary>
		''' Notes belong to the dealer through the "Dealer-Notes" association. The collection is
		''' loaded when first read.
		''' </summary>
		<Association("Dealer-Notes")>
		Public ReadOnly Property Notes As XPCollection(Of Note)
			Get
				Return GetCollection(Of Note)(NameOf(Notes))
			End Get
		End Property
		Private fOfficeEmail As String
		Public Property OfficeEmail As String
			Get
				Return fOfficeEmail
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(OfficeEmail), fOfficeEmail, value)
			End Set
		End Property
		Private fOfficeFax As String
		Public Property OfficeFax As String
			Get
				Return fOfficeFax
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(OfficeFax), fOfficeFax, value)
			End Set
		End Property
		Private fOfficePhone As String
		Public Property OfficePhone As String
			Get
				Return fOfficePhone
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(OfficePhone), fOfficePhone, value)
			End Set
		End Property
		Private fOnlineServicesCode As String
		Public Property OnlineServicesCode As String
			Get
				Return fOnlineServicesCode
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(OnlineServicesCode), fOnlineServicesCode, value)
			End Set
		End Property
		''' <summary>
		''' The P2P members are set independently. Nothing in this class derives the status, the
		''' signer, the signing date or the agreed terms from one another.
		''' </summary>
		Private fP2PExperience As DealerP2PExperienceEnum
		Public Property P2PExperience As DealerP2PExperienceEnum
			Get
				Return fP2PExperience
			End Get
			Set(value As DealerP2PExperienceEnum)
				SetPropertyValue(NameOf(P2PExperience), fP2PExperience, value)
			End Set
		End Property
		Private fP2PSignedBy As String
		Public Property P2PSignedBy As String
			Get
				Return fP2PSignedBy
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(P2PSignedBy), fP2PSignedBy, value)
			End Set
		End Property
		''' <summary>
		''' Reads DateTime.MinValue when no signing date has been stored.
		''' </summary>
		Private fP2PSignedOn As DateTime
		Public Property P2PSignedOn As DateTime
			Get
				Return fP2PSignedOn
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(P2PSignedOn), fP2PSignedOn, value)
			End Set
		End Property
		Private fP2PStatus As DealerP2PStatusEnum
		Public Property P2PStatus As DealerP2PStatusEnum
			Get
				Return fP2PStatus
			End Get
			Set(value As DealerP2PStatusEnum)
				SetPropertyValue(NameOf(P2PStatus), fP2PStatus, value)
			End Set
		End Property
		Private fP2PStatusComment As String
		Public Property P2PStatusComment As String
			Get
				Return fP2PStatusComment
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(P2PStatusComment), fP2PStatusComment, value)
			End Set
		End Property
		''' <summary>
		''' A reference to the terms record that was agreed. It is Nothing until set.
		''' </summary>
		Private fP2PTermsAgreed As DealerP2PTerms
		Public Property P2PTermsAgreed As DealerP2PTerms
			Get
				Return fP2PTermsAgreed
			End Get
			Set(value As DealerP2PTerms)
				SetPropertyValue(NameOf(P2PTermsAgreed), fP2PTermsAgreed, value)
			End Set
		End Property
		Private fPartnerSupportManager As User
		Public Property PartnerSupportManager As User
			Get
				Return fPartnerSupportManager
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(PartnerSupportManager), fPartnerSupportManager, value)
			End Set
		End Property
		''' <summary>
		''' The postal address parts are kept apart from the street address. The computed Address
		''' never reads them.
		''' </summary>
		Private fPostalAddress1 As String
		Public Property PostalAddress1 As String
			Get
				Return fPostalAddress1
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(PostalAddress1), fPostalAddress1, value)
			End Set
		End Property
		Private fPostalAddress2 As String
		Public Property PostalAddress2 As String
			Get
				Return fPostalAddress2
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(PostalAddress2), fPostalAddress2, value)
			End Set
		End Property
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
		''' Street PostCode is read by the Address property together with Suburb and State.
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
		Private fPremiseCode As String
		Public Property PremiseCode As String
			Get
				Return fPremiseCode
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(PremiseCode), fPremiseCode, value)
			End Set
		End Property
		Private fPrimaryAccountsOfficer As User
		Public Property PrimaryAccountsOfficer As User
			Get
				Return fPrimaryAccountsOfficer
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(PrimaryAccountsOfficer), fPrimaryAccountsOfficer, value)
			End Set
		End Property
		Private fPrimaryDealerPrincipal As User
		Public Property PrimaryDealerPrincipal As User
			Get
				Return fPrimaryDealerPrincipal
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(PrimaryDealerPrincipal), fPrimaryDealerPrincipal, value)
			End Set
		End Property
		Private fPrimarySalesCoordinator As User
		Public Property PrimarySalesCoordinator As User
			Get
				Return fPrimarySalesCoordinator
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(PrimarySalesCoordinator), fPrimarySalesCoordinator, value)
			End Set
		End Property
		Private fPurchasingContact As String
		Public Property PurchasingContact As String
			Get
				Return fPurchasingContact
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(PurchasingContact), fPurchasingContact, value)
			End Set
		End Property
		Private fPurchasingEmail As String
		Public Property PurchasingEmail As String
			Get
				Return fPurchasingEmail
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(PurchasingEmail), fPurchasingEmail, value)
			End Set
		End Property
		Private fPurchasingFax As String
		Public Property PurchasingFax As String
			Get
				Return fPurchasingFax
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(PurchasingFax), fPurchasingFax, value)
			End Set
		End Property
		Private fPurchasingPhone As String
		Public Property PurchasingPhone As String
			Get
				Return fPurchasingPhone
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(PurchasingPhone), fPurchasingPhone, value)
			End Set
		End Property
		Private fPurchasingPosition As String
		Public Property PurchasingPosition As String
			Get
				Return fPurchasingPosition
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(PurchasingPosition), fPurchasingPosition, value)
			End Set
		End Property
		''' <summary>
		''' Stored as the enum's integer value. A new dealer starts at the enum's 0 member.
		''' </summary>
		Private fReferralPartnerStatus As DealerReferralStatusEnum
		Public Property ReferralPartnerStatus As DealerReferralStatusEnum
			Get
				Return fReferralPartnerStatus
			End Get
			Set(value As DealerReferralStatusEnum)
				SetPropertyValue(NameOf(ReferralPartnerStatus), fReferralPartnerStatus, value)
			End Set
		End Property
		''' <summary>
		''' A single group used for reporting. It is independent of the DealerGroups collection.
		''' </summary>
		Private fReportingGroup As DealerGroup
		Public Property ReportingGroup As DealerGroup
			Get
				Return fReportingGroup
			End Get
			Set(value As DealerGroup)
				SetPropertyValue(NameOf(ReportingGroup), fReportingGroup, value)
			End Set
		End Property
		Private fSaleSolutionManager As User
		Public Property SaleSolutionManager As User
			Get
				Return fSaleSolutionManager
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(SaleSolutionManager), fSaleSolutionManager, value)
			End Set
		End Property
		''' <summary>
		''' Street State is read by the Address property.
		''' </summary>
		Private fState As String
		Public Property State As String
			Get
				Return fState
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(State), fState, value)
			End Set
		End Property
		Private fStatus As DealerStatus
		Public Property Status As DealerStatus
			Get
				Return fStatus
			End Get
			Set(value As DealerStatus)
				SetPropertyValue(NameOf(Status), fStatus, value)
			End Set
		End Property
		''' <summary>
		''' The store contact set mirrors the Contact1 and Purchasing sets: five text members, none
		''' of them required.
		''' </summary>
		Private fStoreContact As String
		Public Property StoreContact As String
			Get
				Return fStoreContact
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(StoreContact), fStoreContact, value)
			End Set
		End Property
		Private fStoreEmail As String
		Public Property StoreEmail As String
			Get
				Return fStoreEmail
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(StoreEmail), fStoreEmail, value)
			End Set
		End Property
		Private fStoreFax As String
		Public Property StoreFax As String
			Get
				Return fStoreFax
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(StoreFax), fStoreFax, value)
			End Set
		End Property
		Private fStorePhone As String
		Public Property StorePhone As String
			Get
				Return fStorePhone
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(StorePhone), fStorePhone, value)
			End Set
		End Property
		Private fStorePosition As String
		Public Property StorePosition As String
			Get
				Return fStorePosition
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(StorePosition), fStorePosition, value)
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
		Private fTBSDealerCode As String
		Public Property TBSDealerCode As String
			Get
				Return fTBSDealerCode
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(TBSDealerCode), fTBSDealerCode, value)
			End Set
		End Property
		Private fTechnicalManager As User
		Public Property TechnicalManager As User
			Get
				Return fTechnicalManager
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(TechnicalManager), fTechnicalManager, value)
			End Set
		End Property
		''' <summary>
		''' This is the first of four expiry/status pairs. Each expiry reads DateTime.MinValue when
		''' unset. Nothing in this class compares an expiry with today or changes a status when one
		''' passes.
		''' </summary>
		Private fTelstraTDAExpiry As DateTime
		Public Property TelstraTDAExpiry As DateTime
			Get
				Return fTelstraTDAExpiry
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(TelstraTDAExpiry), fTelstraTDAExpiry, value)
			End Set
		End Property
		Private fTelstraTDAStatus As DealerTelstraStatusEnum
		Public Property TelstraTDAStatus As DealerTelstraStatusEnum
			Get
				Return fTelstraTDAStatus
			End Get
			Set(value As DealerTelstraStatusEnum)
				SetPropertyValue(NameOf(TelstraTDAStatus), fTelstraTDAStatus, value)
			End Set
		End Property
		Private fTelstraTNDAExpiry As DateTime
		Public Property TelstraTNDAExpiry As DateTime
			Get
				Return fTelstraTNDAExpiry
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(TelstraTNDAExpiry), fTelstraTNDAExpiry, value)
			End Set
		End Property
		Private fTelstraTNDAStatus As DealerTelstraStatusEnum
		Public Property TelstraTNDAStatus As DealerTelstraStatusEnum
			Get
				Return fTelstraTNDAStatus
			End Get
			Set(value As DealerTelstraStatusEnum)
				SetPropertyValue(NameOf(TelstraTNDAStatus), fTelstraTNDAStatus, value)
			End Set
		End Property
		Private fTelstraTPSAExpiry As DateTime
		Public Property TelstraTPSAExpiry As DateTime
			Get
				Return fTelstraTPSAExpiry
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(TelstraTPSAExpiry), fTelstraTPSAExpiry, value)
			End Set
		End Property
		Private fTelstraTPSAStatus As DealerTelstraStatusEnum
		Public Property TelstraTPSAStatus As DealerTelstraStatusEnum
			Get
				Return fTelstraTPSAStatus
			End Get
			Set(value As DealerTelstraStatusEnum)
				SetPropertyValue(NameOf(TelstraTPSAStatus), fTelstraTPSAStatus, value)
			End Set
		End Property
		Private fTelstraTPSNAExpiry As DateTime
		Public Property TelstraTPSNAExpiry As DateTime
			Get
				Return fTelstraTPSNAExpiry
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(TelstraTPSNAExpiry), fTelstraTPSNAExpiry, value)
			End Set
		End Property
		Private fTelstraTPSNAStatus As DealerTelstraStatusEnum
		Public Property TelstraTPSNAStatus As DealerTelstraStatusEnum
			Get
				Return fTelstraTPSNAStatus
			End Get
			Set(value As DealerTelstraStatusEnum)
				SetPropertyValue(NameOf(TelstraTPSNAStatus), fTelstraTPSNAStatus, value)
			End Set
		End Property
		''' <summary>
		''' Plain text code. Nothing here checks it for format or uniqueness.
		''' </summary>
		Private fTPSACode As String
		Public Property TPSACode As String
			Get
				Return fTPSACode
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(TPSACode), fTPSACode, value)
			End Set
		End Property
		''' <summary>
		''' DisplayName builds on this value, and the class-level DefaultProperty names it for
		''' lookups.
		''' </summary>
		Private fTradingName As String
		Public Property TradingName As String
			Get
				Return fTradingName
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(TradingName), fTradingName, value)
			End Set
		End Property
		<Association("Dealer-Users")>
		Public ReadOnly Property Users As XPCollection(Of User)
			Get
				Return GetCollection(Of User)(NameOf(Users))
			End Get
		End Property
		''' <summary>
		''' Vendor rows linked through the "Dealer-Vendors" association. The Vendors operand in
		''' FieldsClass is the only collection exposed for criteria.
		''' </summary>
		<Association("Dealer-Vendors")>
		Public ReadOnly Property Vendors As XPCollection(Of DealerVendor)
			Get
				Return GetCollection(Of DealerVendor)(NameOf(Vendors))
			End Get
		End Property
		''' <summary>
		''' Stored as the enum's integer value. A new dealer starts at the enum's 0 member.
		''' </summary>
		Private fVendorStatus As DealerVendorStatusEnum
		Public Property VendorStatus As DealerVendorStatusEnum
			Get
				Return fVendorStatus
			End Get
			Set(value As DealerVendorStatusEnum)
				SetPropertyValue(NameOf(VendorStatus), fVendorStatus, value)
			End Set
		End Property
		Private fWeatherCode As String
		Public Property WeatherCode As String
			Get
				Return fWeatherCode
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(WeatherCode), fWeatherCode, value)
			End Set
		End Property
		''' <summary>
		''' Stored as these integers, so renumbering a member would change the meaning of rows that
		''' are already saved.
		''' </summary>
		Public Enum DealerPaymentStatusEnum
			Active = 0
			Held = 1
			Stopped = 2
		End Enum

		''' <summary>Templates of the band assignments in effect today, by group.</summary>
		Private Function CurrentTemplates() As IEnumerable(Of DealerBandTemplate)
			' Keeps assignments with a template whose date range includes today, at both ends. An
			' empty EffectiveTill means the assignment has no end. The results are sorted newest
			' EffectiveFrom first but not grouped, so a caller that takes the first template of a
			' group gets the latest one that started. The query runs again each time the result is
			' enumerated.
			Return BandAssignments.Where(Function(a) a.Template IsNot Nothing AndAlso a.EffectiveFrom <= DateTime.Today AndAlso (Not a.EffectiveTill.HasValue OrElse a.EffectiveTill.Value >= DateTime.Today)).
				OrderByDescending(Function(a) a.EffectiveFrom).Select(Function(a) a.Template)
		End Function

		''' <summary>The dealer's multiplier for a band category title (1 when no band of the dealer names it).</summary>
		Public Function GetMultiplier(categoryTitle As String) As Decimal
			' Checks the bands in a fixed order (Fixed, Mobility, ComplexData, TBS) and skips any
			' that are Nothing. The first band that names the category wins. Example: if BandFixed
			' gives the category 1.2 and BandMobility gives it 1.5, the result is 1.2.
			For Each template In {BandFixed, BandMobility, BandComplexData, BandTBS}.Where(Function(t) t IsNot Nothing)
				' Titles are compared ignoring case, so "voice" matches "Voice". A Nothing
				' categoryTitle matches only a category whose Title is also Nothing. Assignments
				' with no BandCategory are skipped.
				Dim assignment = template.Assignments.FirstOrDefault(Function(a) a.BandCategory IsNot Nothing AndAlso String.Equals(a.BandCategory.Title, categoryTitle, StringComparison.OrdinalIgnoreCase))
				If assignment IsNot Nothing Then Return assignment.Multiplier
			Next
			' Also returned when every band is Nothing, so a dealer with no bands gets a
			' multiplier of 1.
			Return 1D
		End Function

		''' <summary>Sets the dealer's band templates from the assignments in effect today and re-prices the dealer's open sale commissions.</summary>
		Public Sub UpdateMultipliers()
			' Materialised once, so BandAssignments is filtered a single time for all four groups.
			Dim templates = CurrentTemplates().ToList()
			' The If keeps the current band when no template for the group is in effect today. A
			' lapsed assignment therefore leaves the old band in place instead of clearing it. The
			' same rule holds for the three lines below.
			BandFixed = If(templates.FirstOrDefault(Function(t) t.Group = DealerBandCategoryGroupEnum.Fixed), BandFixed)
			BandMobility = If(templates.FirstOrDefault(Function(t) t.Group = DealerBandCategoryGroupEnum.Mobility), BandMobility)
			BandComplexData = If(templates.FirstOrDefault(Function(t) t.Group = DealerBandCategoryGroupEnum.ComplexData), BandComplexData)
			BandTBS = If(templates.FirstOrDefault(Function(t) t.Group = DealerBandCategoryGroupEnum.TBS), BandTBS)
			' Selects SaleCommission rows whose Dealer is this object and whose AmountSubmitted is
			' exactly 0. Both BinaryOperators test for equality. ToList fixes the set before any
			' Reprice runs. The bands are assigned above before this loop, so anything Reprice
			' reads from this dealer already sees the new templates. Nothing here saves or
			' commits, so the caller must do that.
			For Each commission In New XPCollection(Of SaleCommission)(Session, CriteriaOperator.And(New BinaryOperator("Dealer", Me), New BinaryOperator(NameOf(SaleCommission.AmountSubmitted), 0D))).ToList()
				commission.Reprice()
			Next
		End Sub
		''' <summary>
		''' Criteria helpers for Dealer. They extend BaseObject.FieldsClass, so Dealer.Fields also
		''' offers ID, GUID, the created/modified stamps and the lock members.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property ABN As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ABN)))
				End Get
			End Property
			Public ReadOnly Property AccountingName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(AccountingName)))
				End Get
			End Property
			''' <summary>
			''' Returns a User.FieldsClass rooted at "AccountManager", so a path can continue into
			''' User's members. The other User-typed operands below work the same way.
			''' </summary>
			Public ReadOnly Property AccountManager As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(AccountManager)))
				End Get
			End Property
			Public ReadOnly Property ACN As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ACN)))
				End Get
			End Property
			''' <summary>
			''' Address is computed in code and not stored. A criterion built on this operand names
			''' a member that has no column.
			''' </summary>
			Public ReadOnly Property Address As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Address)))
				End Get
			End Property
			Public ReadOnly Property Address1 As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Address1)))
				End Get
			End Property
			Public ReadOnly Property Address2 As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Address2)))
				End Get
			End Property
			''' <summary>
			''' Each band operand returns a DealerBandTemplate.FieldsClass, so criteria can reach
			''' the template's own members through a path such as "BandFixed.&lt;member&gt;".
			''' </summary>
			Public ReadOnly Property BandComplexData As DealerBandTemplate.FieldsClass
				Get
					Return New DealerBandTemplate.FieldsClass(GetNestedName(NameOf(BandComplexData)))
				End Get
			End Property
			Public ReadOnly Property BandFixed As DealerBandTemplate.FieldsClass
				Get
					Return New DealerBandTemplate.FieldsClass(GetNestedName(NameOf(BandFixed)))
				End Get
			End Property
			Public ReadOnly Property BandMobility As DealerBandTemplate.FieldsClass
				Get
					Return New DealerBandTemplate.FieldsClass(GetNestedName(NameOf(BandMobility)))
				End Get
			End Property
			Public ReadOnly Property BandTBS As DealerBandTemplate.FieldsClass
				Get
					Return New DealerBandTemplate.FieldsClass(GetNestedName(NameOf(BandTBS)))
				End Get
			End Property
			Public ReadOnly Property BankAccount As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(BankAccount)))
				End Get
			End Property
			Public ReadOnly Property BankAccountName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(BankAccountName)))
				End Get
			End Property
			Public ReadOnly Property BankBSB As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(BankBSB)))
				End Get
			End Property
			Public ReadOnly Property BankName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(BankName)))
				End Get
			End Property
			''' <summary>
			''' Recursive. Fields.BillFromDealer.BillFromDealer.TradingName produces the path
			''' "BillFromDealer.BillFromDealer.TradingName", because GetNestedName adds each step. A
			''' new FieldsClass is built on every read.
			''' </summary>
			Public ReadOnly Property BillFromDealer As Dealer.FieldsClass
				Get
					Return New Dealer.FieldsClass(GetNestedName(NameOf(BillFromDealer)))
				End Get
			End Property
			Public ReadOnly Property BusinessManager As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(BusinessManager)))
				End Get
			End Property
			Public ReadOnly Property Category As DealerCategory.FieldsClass
				Get
					Return New DealerCategory.FieldsClass(GetNestedName(NameOf(Category)))
				End Get
			End Property
			Public ReadOnly Property Code As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Code)))
				End Get
			End Property
			Public ReadOnly Property Comments As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Comments)))
				End Get
			End Property
			''' <summary>
			''' Compare this operand with a DealerPaymentStatusEnum value (stored as 0, 1 or 2), not
			''' with the member's name as text.
			''' </summary>
			Public ReadOnly Property CommissionPaymentStatus As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(CommissionPaymentStatus)))
				End Get
			End Property
			''' <summary>
			''' Like Address, DisplayName is computed and not stored.
			''' </summary>
			Public ReadOnly Property DisplayName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(DisplayName)))
				End Get
			End Property
			Public ReadOnly Property LegalName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(LegalName)))
				End Get
			End Property
			''' <summary>
			''' Names the binary Logo column. It can be tested for null in criteria.
			''' </summary>
			Public ReadOnly Property Logo As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Logo)))
				End Get
			End Property
			Public ReadOnly Property OfficeEmail As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(OfficeEmail)))
				End Get
			End Property
			Public ReadOnly Property OfficeFax As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(OfficeFax)))
				End Get
			End Property
			Public ReadOnly Property OfficePhone As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(OfficePhone)))
				End Get
			End Property
			Public ReadOnly Property OnlineServicesCode As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(OnlineServicesCode)))
				End Get
			End Property
			Public ReadOnly Property P2PExperience As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(P2PExperience)))
				End Get
			End Property
			Public ReadOnly Property P2PSignedBy As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(P2PSignedBy)))
				End Get
			End Property
			Public ReadOnly Property P2PSignedOn As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(P2PSignedOn)))
				End Get
			End Property
			Public ReadOnly Property P2PStatus As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(P2PStatus)))
				End Get
			End Property
			Public ReadOnly Property P2PStatusComment As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(P2PStatusComment)))
				End Get
			End Property
			''' <summary>
			''' Returns DealerP2PTerms.FieldsClass, so criteria can follow the agreed-terms
			''' reference into its members.
			''' </summary>
			Public ReadOnly Property P2PTermsAgreed As DealerP2PTerms.FieldsClass
				Get
					Return New DealerP2PTerms.FieldsClass(GetNestedName(NameOf(P2PTermsAgreed)))
				End Get
			End Property
			Public ReadOnly Property PartnerSupportManager As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(PartnerSupportManager)))
				End Get
			End Property
			Public ReadOnly Property PostalAddress1 As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PostalAddress1)))
				End Get
			End Property
			Public ReadOnly Property PostalAddress2 As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PostalAddress2)))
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
			Public ReadOnly Property PremiseCode As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PremiseCode)))
				End Get
			End Property
			Public ReadOnly Property PrimaryAccountsOfficer As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(PrimaryAccountsOfficer)))
				End Get
			End Property
			Public ReadOnly Property PrimaryDealerPrincipal As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(PrimaryDealerPrincipal)))
				End Get
			End Property
			Public ReadOnly Property PrimarySalesCoordinator As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(PrimarySalesCoordinator)))
				End Get
			End Property
			Public ReadOnly Property PurchasingContact As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PurchasingContact)))
				End Get
			End Property
			Public ReadOnly Property PurchasingEmail As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PurchasingEmail)))
				End Get
			End Property
			Public ReadOnly Property PurchasingFax As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PurchasingFax)))
				End Get
			End Property
			Public ReadOnly Property PurchasingPhone As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PurchasingPhone)))
				End Get
			End Property
			Public ReadOnly Property PurchasingPosition As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PurchasingPosition)))
				End Get
			End Property
			Public ReadOnly Property ReferralPartnerStatus As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ReferralPartnerStatus)))
				End Get
			End Property
			''' <summary>
			''' Returns DealerGroup.FieldsClass for paths through ReportingGroup. The DealerGroups
			''' collection has no operand here.
			''' </summary>
			Public ReadOnly Property ReportingGroup As DealerGroup.FieldsClass
				Get
					Return New DealerGroup.FieldsClass(GetNestedName(NameOf(ReportingGroup)))
				End Get
			End Property
			Public ReadOnly Property SaleSolutionManager As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(SaleSolutionManager)))
				End Get
			End Property
			Public ReadOnly Property State As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(State)))
				End Get
			End Property
			''' <summary>
			''' Returns DealerStatus.FieldsClass, so criteria can follow the status reference into
			''' its members.
			''' </summary>
			Public ReadOnly Property Status As DealerStatus.FieldsClass
				Get
					Return New DealerStatus.FieldsClass(GetNestedName(NameOf(Status)))
				End Get
			End Property
			Public ReadOnly Property StoreContact As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(StoreContact)))
				End Get
			End Property
			Public ReadOnly Property StoreEmail As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(StoreEmail)))
				End Get
			End Property
			Public ReadOnly Property StoreFax As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(StoreFax)))
				End Get
			End Property
			Public ReadOnly Property StorePhone As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(StorePhone)))
				End Get
			End Property
			Public ReadOnly Property StorePosition As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(StorePosition)))
				End Get
			End Property
			Public ReadOnly Property Suburb As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Suburb)))
				End Get
			End Property
			Public ReadOnly Property TBSDealerCode As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TBSDealerCode)))
				End Get
			End Property
			Public ReadOnly Property TechnicalManager As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(TechnicalManager)))
				End Get
			End Property
			''' <summary>
			''' The four expiry operands name DateTime columns that hold DateTime.MinValue when
			''' unset. A range criterion on them will include unset rows if its lower bound allows
			''' that value.
			''' </summary>
			Public ReadOnly Property TelstraTDAExpiry As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TelstraTDAExpiry)))
				End Get
			End Property
			Public ReadOnly Property TelstraTDAStatus As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TelstraTDAStatus)))
				End Get
			End Property
			Public ReadOnly Property TelstraTNDAExpiry As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TelstraTNDAExpiry)))
				End Get
			End Property
			Public ReadOnly Property TelstraTNDAStatus As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TelstraTNDAStatus)))
				End Get
			End Property
			Public ReadOnly Property TelstraTPSAExpiry As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TelstraTPSAExpiry)))
				End Get
			End Property
			Public ReadOnly Property TelstraTPSAStatus As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TelstraTPSAStatus)))
				End Get
			End Property
			Public ReadOnly Property TelstraTPSNAExpiry As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TelstraTPSNAExpiry)))
				End Get
			End Property
			Public ReadOnly Property TelstraTPSNAStatus As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TelstraTPSNAStatus)))
				End Get
			End Property
			Public ReadOnly Property TPSACode As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TPSACode)))
				End Get
			End Property
			Public ReadOnly Property TradingName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TradingName)))
				End Get
			End Property
			''' <summary>
			''' The only collection exposed here. Associates, BandAssignments, DealerGroups, Notes
			''' and Users need their names given as strings in criteria.
			''' </summary>
			Public ReadOnly Property Vendors As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Vendors)))
				End Get
			End Property
			Public ReadOnly Property VendorStatus As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(VendorStatus)))
				End Get
			End Property
			Public ReadOnly Property WeatherCode As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(WeatherCode)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Shadows BaseObject's Fields, so Dealer.Fields is typed as Dealer.FieldsClass. It is
		''' created on first read and the same instance is shared after that.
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
