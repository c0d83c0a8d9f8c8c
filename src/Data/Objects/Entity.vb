Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Maps to the table tblEntity. An Entity is a company record that can also serve as a site of
	''' another Entity through the ParentEntity and Sites pair. It meets IActivitiesObject by
	''' exposing its Activities collection. Stored values go through SetPropertyValue, and each
	''' NonPersistent property is recomputed from stored ones on every read.
	''' </summary>
	<Persistent("tblEntity")>
	Public Class Entity
		Inherits BaseObject
		Implements IActivitiesObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' ABN, ACN and CIDN are free text. This class applies no format or length check to them.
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
		''' <summary>
		''' A plain reference to a User. AccountManagerFullname reads through it.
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
		''' <summary>
		''' The null-conditional operator returns Nothing instead of throwing when AccountManager is
		''' unset.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property AccountManagerFullname As String
			Get
				Return AccountManager?.Fullname
			End Get
		End Property
		Private fAccountStatus As EntityAccountStatus
		Public Property AccountStatus As EntityAccountStatus
			Get
				Return fAccountStatus
			End Get
			Set(value As EntityAccountStatus)
				SetPropertyValue(NameOf(AccountStatus), fAccountStatus, value)
			End Set
		End Property
		''' <summary>
		''' Follows the same pattern: Nothing when AccountStatus is unset, otherwise that row's
		''' Title.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property AccountStatusTitle As String
			Get
				Return AccountStatus?.Title
			End Get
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
		''' <summary>
		''' This is the Entity end of "Entity-Activities". The Implements clause makes this same
		''' collection the one that IActivitiesObject callers see, so activities reached through the
		''' interface are the ones tied to this entity.
		''' </summary>
		<Association("Entity-Activities")>
		Public ReadOnly Property Activities As XPCollection(Of UserActivity) Implements IActivitiesObject.Activities
			Get
				Return GetCollection(Of UserActivity)(NameOf(Activities))
			End Get
		End Property
		''' <summary>
		''' Joins Street, Street2 and a "Suburb State PostCode" part with ", " and drops blank
		''' parts. Example: Street "1 High St", Street2 Nothing, Suburb "Newtown", State "NSW",
		''' PostCode "2042" gives "1 High St, Newtown NSW 2042". Trim removes only outer spaces, so
		''' with State missing the last part is "Newtown  2042", with two inner spaces. If suburb,
		''' state and postcode are all blank, that part trims to "" and is dropped. An entity with
		''' no address at all yields "".
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property Address As String
			Get
				Return String.Join(", ", {Street, Street2, $"{Suburb} {State} {PostCode}".Trim()}.Where(Function(s) Not String.IsNullOrWhiteSpace(s)))
			End Get
		End Property
		''' <summary>
		''' AEEmail is stored apart from MainEmail and the contact emails, and no NoSPAM flag covers
		''' it.
		''' </summary>
		Private fAEEmail As String
		Public Property AEEmail As String
			Get
				Return fAEEmail
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(AEEmail), fAEEmail, value)
			End Set
		End Property
		''' <summary>
		''' AlertNote is stored text only. Nothing in this class shows or checks it.
		''' </summary>
		Private fAlertNote As String
		Public Property AlertNote As String
			Get
				Return fAlertNote
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(AlertNote), fAlertNote, value)
			End Set
		End Property
		''' <summary>
		''' The Entity end of "Entity-Assets". Like every collection here, it loads on first access.
		''' </summary>
		<Association("Entity-Assets")>
		Public ReadOnly Property Assets As XPCollection(Of EntityAsset)
			Get
				Return GetCollection(Of EntityAsset)(NameOf(Assets))
			End Get
		End Property
		Private fCIDN As String
		Public Property CIDN As String
			Get
				Return fCIDN
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(CIDN), fCIDN, value)
			End Set
		End Property
		''' <summary>
		''' Comments is a single text column, separate from the Notes and SiteNotes collections.
		''' </summary>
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
		''' CompanyType, Industry, Sector, AccountStatus and the other lookup properties are
		''' references to rows. Each may be Nothing, since no setter checks its value.
		''' </summary>
		Private fCompanyType As EntityCompanyType
		Public Property CompanyType As EntityCompanyType
			Get
				Return fCompanyType
			End Get
			Set(value As EntityCompanyType)
				SetPropertyValue(NameOf(CompanyType), fCompanyType, value)
			End Set
		End Property
		''' <summary>
		''' Contact 1's details are stored in separate columns. Contact1FullName, further down,
		''' reads and writes only the first-name and last-name pair.
		''' </summary>
		Private fContact1AltPhone As String
		Public Property Contact1AltPhone As String
			Get
				Return fContact1AltPhone
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Contact1AltPhone), fContact1AltPhone, value)
			End Set
		End Property
		''' <summary>
		''' DisplayName is stored on its own. Changing the first or last name does not update it.
		''' </summary>
		Private fContact1DisplayName As String
		Public Property Contact1DisplayName As String
			Get
				Return fContact1DisplayName
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Contact1DisplayName), fContact1DisplayName, value)
			End Set
		End Property
		''' <summary>
		''' Each contact email, phone, alt phone and fax has a matching NoSPAM Boolean. The flag and
		''' the value are set independently.
		''' </summary>
		Private fContact1Email As String
		Public Property Contact1Email As String
			Get
				Return fContact1Email
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Contact1Email), fContact1Email, value)
			End Set
		End Property
		Private fContact1Fax As String
		Public Property Contact1Fax As String
			Get
				Return fContact1Fax
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Contact1Fax), fContact1Fax, value)
			End Set
		End Property
		''' <summary>
		''' Contact1FirstName is written directly here and also by the Contact1FullName setter. A
		''' direct write leaves Contact1LastName unchanged.
		''' </summary>
		Private fContact1FirstName As String
		Public Property Contact1FirstName As String
			Get
				Return fContact1FirstName
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Contact1FirstName), fContact1FirstName, value)
			End Set
		End Property
		''' <summary>First and last name; a name set here is split at its first space.</summary>
		<NonPersistent>
		Public Property Contact1FullName As String
			Get
				' Example: first name "Mary" with last name Nothing gives "Mary", because Trim
				' removes the trailing space. Both names Nothing gives "".
				Return ($"{Contact1FirstName} {Contact1LastName}").Trim()
			End Get
			Set(value As String)
				' Treats Nothing as "", then splits into at most two pieces at spaces. "Mary Anne
				' Smith" gives first name "Mary" and last name "Anne Smith". "Cher" gives a last
				' name of Nothing. Blank input gives no pieces, so both names become Nothing.
				Dim parts = If(value, "").Trim().Split(New Char() {" "c}, 2, StringSplitOptions.RemoveEmptyEntries)
				' Assigns through the public properties, not the fields, so SetPropertyValue runs
				' and the session tracks each change.
				Contact1FirstName = If(parts.Length > 0, parts(0), Nothing)
				' This Trim removes any spaces left at the start of the second piece when the
				' input had several spaces after the first name.
				Contact1LastName = If(parts.Length > 1, parts(1).Trim(), Nothing)
			End Set
		End Property
		''' <summary>
		''' Like the first name, Contact1LastName can be set directly or through Contact1FullName. A
		''' direct write leaves Contact1FirstName as it was.
		''' </summary>
		Private fContact1LastName As String
		Public Property Contact1LastName As String
			Get
				Return fContact1LastName
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Contact1LastName), fContact1LastName, value)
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
		''' Contact 2 has the same columns as Contact 1 but no combined full-name property.
		''' </summary>
		Private fContact2AltPhone As String
		Public Property Contact2AltPhone As String
			Get
				Return fContact2AltPhone
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Contact2AltPhone), fContact2AltPhone, value)
			End Set
		End Property
		Private fContact2DisplayName As String
		Public Property Contact2DisplayName As String
			Get
				Return fContact2DisplayName
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Contact2DisplayName), fContact2DisplayName, value)
			End Set
		End Property
		Private fContact2Email As String
		Public Property Contact2Email As String
			Get
				Return fContact2Email
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Contact2Email), fContact2Email, value)
			End Set
		End Property
		Private fContact2Fax As String
		Public Property Contact2Fax As String
			Get
				Return fContact2Fax
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Contact2Fax), fContact2Fax, value)
			End Set
		End Property
		Private fContact2FirstName As String
		Public Property Contact2FirstName As String
			Get
				Return fContact2FirstName
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Contact2FirstName), fContact2FirstName, value)
			End Set
		End Property
		Private fContact2LastName As String
		Public Property Contact2LastName As String
			Get
				Return fContact2LastName
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Contact2LastName), fContact2LastName, value)
			End Set
		End Property
		Private fContact2Phone As String
		Public Property Contact2Phone As String
			Get
				Return fContact2Phone
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Contact2Phone), fContact2Phone, value)
			End Set
		End Property
		Private fContact2Position As String
		Public Property Contact2Position As String
			Get
				Return fContact2Position
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Contact2Position), fContact2Position, value)
			End Set
		End Property
		''' <summary>
		''' Contact 3 follows the same layout as Contact 2, including its own NoSPAM flags.
		''' </summary>
		Private fContact3AltPhone As String
		Public Property Contact3AltPhone As String
			Get
				Return fContact3AltPhone
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Contact3AltPhone), fContact3AltPhone, value)
			End Set
		End Property
		Private fContact3DisplayName As String
		Public Property Contact3DisplayName As String
			Get
				Return fContact3DisplayName
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Contact3DisplayName), fContact3DisplayName, value)
			End Set
		End Property
		Private fContact3Email As String
		Public Property Contact3Email As String
			Get
				Return fContact3Email
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Contact3Email), fContact3Email, value)
			End Set
		End Property
		Private fContact3Fax As String
		Public Property Contact3Fax As String
			Get
				Return fContact3Fax
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Contact3Fax), fContact3Fax, value)
			End Set
		End Property
		Private fContact3FirstName As String
		Public Property Contact3FirstName As String
			Get
				Return fContact3FirstName
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Contact3FirstName), fContact3FirstName, value)
			End Set
		End Property
		Private fContact3LastName As String
		Public Property Contact3LastName As String
			Get
				Return fContact3LastName
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Contact3LastName), fContact3LastName, value)
			End Set
		End Property
		Private fContact3Phone As String
		Public Property Contact3Phone As String
			Get
				Return fContact3Phone
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Contact3Phone), fContact3Phone, value)
			End Set
		End Property
		Private fContact3Position As String
		Public Property Contact3Position As String
			Get
				Return fContact3Position
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Contact3Position), fContact3Position, value)
			End Set
		End Property
		''' <summary>
		''' Country is stored separately and is not part of Address.
		''' </summary>
		Private fCountry As String
		Public Property Country As String
			Get
				Return fCountry
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Country), fCountry, value)
			End Set
		End Property
		''' <summary>
		''' A plain reference to a Dealer with no association collection. DealerTradingName reads
		''' through it.
		''' </summary>
		Private fDealer As Dealer
		Public Property Dealer As Dealer
			Get
				Return fDealer
			End Get
			Set(value As Dealer)
				SetPropertyValue(NameOf(Dealer), fDealer, value)
			End Set
		End Property
		''' <summary>
		''' Returns Nothing when no dealer is set.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property DealerTradingName As String
			Get
				Return Dealer?.TradingName
			End Get
		End Property
		Private fDisplayName As String
		Public Property DisplayName As String
			Get
				Return fDisplayName
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(DisplayName), fDisplayName, value)
			End Set
		End Property
		Private fElteraBusinessUnit As EntityElteraBusinessUnit
		Public Property ElteraBusinessUnit As EntityElteraBusinessUnit
			Get
				Return fElteraBusinessUnit
			End Get
			Set(value As EntityElteraBusinessUnit)
				SetPropertyValue(NameOf(ElteraBusinessUnit), fElteraBusinessUnit, value)
			End Set
		End Property
		''' <summary>
		''' Integer columns default to 0, so an unrecorded employee count looks the same as a count
		''' of zero. YearEstablished behaves the same way.
		''' </summary>
		Private fEmployees As Integer
		Public Property Employees As Integer
			Get
				Return fEmployees
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(Employees), fEmployees, value)
			End Set
		End Property
		''' <summary>
		''' ImportId and IsAuditingAsync carry the ImportFieldExcluded attribute, and TradingName
		''' carries ImportFieldRequired. These attributes add no behaviour inside this class.
		''' </summary>
		Private fImportId As Long
		<Global.Belnorex.Attributes.ImportFieldExcluded>
		Public Property ImportId As Long
			Get
				Return fImportId
			End Get
			Set(value As Long)
				SetPropertyValue(NameOf(ImportId), fImportId, value)
			End Set
		End Property
		Private fIndustry As EntityIndustry
		Public Property Industry As EntityIndustry
			Get
				Return fIndustry
			End Get
			Set(value As EntityIndustry)
				SetPropertyValue(NameOf(Industry), fIndustry, value)
			End Set
		End Property
		''' <summary>
		''' Returns Nothing when Industry is unset.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property IndustryTitle As String
			Get
				Return Industry?.Title
			End Get
		End Property
		''' <summary>
		''' The Entity end of "Entity-InterestLevels", loaded on first access.
		''' </summary>
		<Association("Entity-InterestLevels")>
		Public ReadOnly Property InterestLevels As XPCollection(Of EntityInterestLevel)
			Get
				Return GetCollection(Of EntityInterestLevel)(NameOf(InterestLevels))
			End Get
		End Property
		''' <summary>
		''' A stored Boolean that defaults to False. Nothing in this class reads it.
		''' </summary>
		Private fIsAuditingAsync As Boolean
		<Global.Belnorex.Attributes.ImportFieldExcluded>
		Public Property IsAuditingAsync As Boolean
			Get
				Return fIsAuditingAsync
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsAuditingAsync), fIsAuditingAsync, value)
			End Set
		End Property
		''' <summary>
		''' IsHeadSite is a stored flag set by callers. It is not derived from Sites or
		''' ParentEntity, so an entity with sites can still have IsHeadSite False.
		''' </summary>
		Private fIsHeadSite As Boolean
		Public Property IsHeadSite As Boolean
			Get
				Return fIsHeadSite
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsHeadSite), fIsHeadSite, value)
			End Set
		End Property
		''' <summary>
		''' Depends only on ParentEntity: it becomes True as soon as a parent is assigned, whatever
		''' IsHeadSite holds.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property IsSite As Boolean
			Get
				Return ParentEntity IsNot Nothing
			End Get
		End Property
		''' <summary>
		''' LegalName is separate from TradingName and DisplayName. GetErrorText checks only
		''' TradingName.
		''' </summary>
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
		''' MainEmail, MainFax and MainPhone are the entity-level channels. Each has its own NoSPAM
		''' flag below.
		''' </summary>
		Private fMainEmail As String
		Public Property MainEmail As String
			Get
				Return fMainEmail
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(MainEmail), fMainEmail, value)
			End Set
		End Property
		Private fMainFax As String
		Public Property MainFax As String
			Get
				Return fMainFax
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(MainFax), fMainFax, value)
			End Set
		End Property
		Private fMainPhone As String
		Public Property MainPhone As String
			Get
				Return fMainPhone
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(MainPhone), fMainPhone, value)
			End Set
		End Property
		' <Field>NoSPAM: the client asked not to be contacted through that channel (frmClient's contact buttons).
		Private fMainPhoneNoSPAM As Boolean
		Public Property MainPhoneNoSPAM As Boolean
			Get
				Return fMainPhoneNoSPAM
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(MainPhoneNoSPAM), fMainPhoneNoSPAM, value)
			End Set
		End Property
		''' <summary>
		''' Every NoSPAM flag is its own Boolean that defaults to False. Setting one does not clear
		''' or change the matching email, phone or fax value.
		''' </summary>
		Private fMainEmailNoSPAM As Boolean
		Public Property MainEmailNoSPAM As Boolean
			Get
				Return fMainEmailNoSPAM
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(MainEmailNoSPAM), fMainEmailNoSPAM, value)
			End Set
		End Property
		Private fMainFaxNoSPAM As Boolean
		Public Property MainFaxNoSPAM As Boolean
			Get
				Return fMainFaxNoSPAM
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(MainFaxNoSPAM), fMainFaxNoSPAM, value)
			End Set
		End Property
		''' <summary>
		''' The contact-level flags follow the same pattern for each of the three contacts' phone,
		''' alt phone, email and fax. Position and display name have no flag.
		''' </summary>
		Private fContact1PhoneNoSPAM As Boolean
		Public Property Contact1PhoneNoSPAM As Boolean
			Get
				Return fContact1PhoneNoSPAM
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(Contact1PhoneNoSPAM), fContact1PhoneNoSPAM, value)
			End Set
		End Property
		Private fContact1AltPhoneNoSPAM As Boolean
		Public Property Contact1AltPhoneNoSPAM As Boolean
			Get
				Return fContact1AltPhoneNoSPAM
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(Contact1AltPhoneNoSPAM), fContact1AltPhoneNoSPAM, value)
			End Set
		End Property
		Private fContact1EmailNoSPAM As Boolean
		Public Property Contact1EmailNoSPAM As Boolean
			Get
				Return fContact1EmailNoSPAM
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(Contact1EmailNoSPAM), fContact1EmailNoSPAM, value)
			End Set
		End Property
		Private fContact1FaxNoSPAM As Boolean
		Public Property Contact1FaxNoSPAM As Boolean
			Get
				Return fContact1FaxNoSPAM
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(Contact1FaxNoSPAM), fContact1FaxNoSPAM, value)
			End Set
		End Property
		Private fContact2PhoneNoSPAM As Boolean
		Public Property Contact2PhoneNoSPAM As Boolean
			Get
				Return fContact2PhoneNoSPAM
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(Contact2PhoneNoSPAM), fContact2PhoneNoSPAM, value)
			End Set
		End Property
		Private fContact2AltPhoneNoSPAM As Boolean
		Public Property Contact2AltPhoneNoSPAM As Boolean
			Get
				Return fContact2AltPhoneNoSPAM
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(Contact2AltPhoneNoSPAM), fContact2AltPhoneNoSPAM, value)
			End Set
		End Property
		Private fContact2EmailNoSPAM As Boolean
		Public Property Contact2EmailNoSPAM As Boolean
			Get
				Return fContact2EmailNoSPAM
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(Contact2EmailNoSPAM), fContact2EmailNoSPAM, value)
			End Set
		End Property
		Private fContact2FaxNoSPAM As Boolean
		Public Property Contact2FaxNoSPAM As Boolean
			Get
				Return fContact2FaxNoSPAM
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(Contact2FaxNoSPAM), fContact2FaxNoSPAM, value)
			End Set
		End Property
		Private fContact3PhoneNoSPAM As Boolean
		Public Property Contact3PhoneNoSPAM As Boolean
			Get
				Return fContact3PhoneNoSPAM
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(Contact3PhoneNoSPAM), fContact3PhoneNoSPAM, value)
			End Set
		End Property
		Private fContact3AltPhoneNoSPAM As Boolean
		Public Property Contact3AltPhoneNoSPAM As Boolean
			Get
				Return fContact3AltPhoneNoSPAM
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(Contact3AltPhoneNoSPAM), fContact3AltPhoneNoSPAM, value)
			End Set
		End Property
		Private fContact3EmailNoSPAM As Boolean
		Public Property Contact3EmailNoSPAM As Boolean
			Get
				Return fContact3EmailNoSPAM
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(Contact3EmailNoSPAM), fContact3EmailNoSPAM, value)
			End Set
		End Property
		Private fContact3FaxNoSPAM As Boolean
		Public Property Contact3FaxNoSPAM As Boolean
			Get
				Return fContact3FaxNoSPAM
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(Contact3FaxNoSPAM), fContact3FaxNoSPAM, value)
			End Set
		End Property
		''' <summary>
		''' The Entity end of "Entity-Notes", separate from SiteNotes.
		''' </summary>
		<Association("Entity-Notes")>
		Public ReadOnly Property Notes As XPCollection(Of Note)
			Get
				Return GetCollection(Of Note)(NameOf(Notes))
			End Get
		End Property
		''' <summary>
		''' A self-reference forming the many side of "Entity-Sites", paired with Sites below.
		''' Assigning a parent adds this entity to the parent's Sites and makes IsSite True. Setting
		''' it back to Nothing removes it again and makes IsSite False.
		''' </summary>
		Private fParentEntity As Entity
		<Association("Entity-Sites")>
		Public Property ParentEntity As Entity
			Get
				Return fParentEntity
			End Get
			Set(value As Entity)
				SetPropertyValue(NameOf(ParentEntity), fParentEntity, value)
			End Set
		End Property
		''' <summary>
		''' The postal address is stored apart from the street address, and Address does not use it.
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
		''' PostCode is text, so leading zeros are kept and no numeric range applies.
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
		''' References is a plain text column, not an association.
		''' </summary>
		Private fReferences As String
		Public Property References As String
			Get
				Return fReferences
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(References), fReferences, value)
			End Set
		End Property
		''' <summary>
		''' The Entity end of "Entity-RemoteAccess".
		''' </summary>
		<Association("Entity-RemoteAccess")>
		Public ReadOnly Property RemoteAccess As XPCollection(Of EntityRemoteAccess)
			Get
				Return GetCollection(Of EntityRemoteAccess)(NameOf(RemoteAccess))
			End Get
		End Property
		Private fSector As EntitySector
		Public Property Sector As EntitySector
			Get
				Return fSector
			End Get
			Set(value As EntitySector)
				SetPropertyValue(NameOf(Sector), fSector, value)
			End Set
		End Property
		''' <summary>
		''' This second sector lookup is independent of Sector. SectorTitle reads only Sector.
		''' </summary>
		Private fSectorEltera As EntitySectorEltera
		Public Property SectorEltera As EntitySectorEltera
			Get
				Return fSectorEltera
			End Get
			Set(value As EntitySectorEltera)
				SetPropertyValue(NameOf(SectorEltera), fSectorEltera, value)
			End Set
		End Property
		''' <summary>
		''' Returns Nothing when Sector is unset and does not fall back to the other sector lookup.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property SectorTitle As String
			Get
				Return Sector?.Title
			End Get
		End Property
		''' <summary>
		''' The Entity end of "Entity-SiteNotes", kept separate from the Notes collection.
		''' </summary>
		<Association("Entity-SiteNotes")>
		Public ReadOnly Property SiteNotes As XPCollection(Of EntitySiteNote)
			Get
				Return GetCollection(Of EntitySiteNote)(NameOf(SiteNotes))
			End Get
		End Property
		''' <summary>
		''' The collection end of the self-association "Entity-Sites". It holds every entity whose
		''' ParentEntity is this one.
		''' </summary>
		<Association("Entity-Sites")>
		Public ReadOnly Property Sites As XPCollection(Of Entity)
			Get
				Return GetCollection(Of Entity)(NameOf(Sites))
			End Get
		End Property
		''' <summary>
		''' Reading the count loads the whole Sites collection. The result is 0 when there are no
		''' sites.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property SitesCount As Integer
			Get
				Return Sites.Count
			End Get
		End Property
		''' <summary>
		''' State is the street-address state as text and feeds the last part of Address.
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
		''' <summary>
		''' Street and Street2 each become their own comma-separated part of Address when not blank.
		''' </summary>
		Private fStreet As String
		Public Property Street As String
			Get
				Return fStreet
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Street), fStreet, value)
			End Set
		End Property
		Private fStreet2 As String
		Public Property Street2 As String
			Get
				Return fStreet2
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Street2), fStreet2, value)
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
		''' Stored as free text, unlike the business-unit lookup reference above.
		''' </summary>
		Private fTelstraBusinessUnit As String
		Public Property TelstraBusinessUnit As String
			Get
				Return fTelstraBusinessUnit
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(TelstraBusinessUnit), fTelstraBusinessUnit, value)
			End Set
		End Property
		''' <summary>
		''' TradingName is the only property GetErrorText checks.
		''' </summary>
		Private fTradingName As String
		<Global.Belnorex.Attributes.ImportFieldRequired>
		Public Property TradingName As String
			Get
				Return fTradingName
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(TradingName), fTradingName, value)
			End Set
		End Property
		''' <summary>
		''' A reference to a Vendor row, stored separately from the Dealer reference.
		''' </summary>
		Private fVendorLegacy As Vendor
		Public Property VendorLegacy As Vendor
			Get
				Return fVendorLegacy
			End Get
			Set(value As Vendor)
				SetPropertyValue(NameOf(VendorLegacy), fVendorLegacy, value)
			End Set
		End Property
		''' <summary>
		''' Website is stored as given, with no URL check.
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
		Private fYearEstablished As Integer
		Public Property YearEstablished As Integer
			Get
				Return fYearEstablished
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(YearEstablished), fYearEstablished, value)
			End Set
		End Property
		''' <summary>
		''' Overrides BaseObject's hook. It returns the message when TradingName is Nothing, empty
		''' or only whitespace, and String.Empty otherwise. Example: TradingName "  " returns "A
		''' trading name is required."
		''' </summary>
		Protected Overrides Function GetErrorText() As String
			Return If(String.IsNullOrWhiteSpace(TradingName), "A trading name is required.", String.Empty)
		End Function
		''' <summary>
		''' The criteria path builder for Entity. Reference properties return the target's
		''' FieldsClass so that paths chain: Fields.ParentEntity.TradingName names
		''' "ParentEntity.TradingName", and Fields.ParentEntity.ParentEntity climbs two levels.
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
			''' <summary>
			''' Returns User's FieldsClass prefixed with "AccountManager", so criteria can reach the
			''' manager's own properties.
			''' </summary>
			Public ReadOnly Property AccountManager As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(AccountManager)))
				End Get
			End Property
			''' <summary>
			''' Non-persistent properties such as this one get paths too. The path is just the
			''' property name, and its value exists only on loaded objects, because no column holds
			''' it.
			''' </summary>
			Public ReadOnly Property AccountManagerFullname As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(AccountManagerFullname)))
				End Get
			End Property
			Public ReadOnly Property AccountStatus As EntityAccountStatus.FieldsClass
				Get
					Return New EntityAccountStatus.FieldsClass(GetNestedName(NameOf(AccountStatus)))
				End Get
			End Property
			Public ReadOnly Property AccountStatusTitle As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(AccountStatusTitle)))
				End Get
			End Property
			Public ReadOnly Property ACN As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ACN)))
				End Get
			End Property
			Public ReadOnly Property Address As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Address)))
				End Get
			End Property
			Public ReadOnly Property AlertNote As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(AlertNote)))
				End Get
			End Property
			''' <summary>
			''' Collections are exposed as one OperandProperty rather than a nested FieldsClass.
			''' They serve as the operand of collection criteria and are not walked into.
			''' </summary>
			Public ReadOnly Property Assets As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Assets)))
				End Get
			End Property
			Public ReadOnly Property CIDN As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(CIDN)))
				End Get
			End Property
			Public ReadOnly Property Comments As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Comments)))
				End Get
			End Property
			Public ReadOnly Property Contact1AltPhone As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Contact1AltPhone)))
				End Get
			End Property
			Public ReadOnly Property Contact1DisplayName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Contact1DisplayName)))
				End Get
			End Property
			Public ReadOnly Property Contact1Email As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Contact1Email)))
				End Get
			End Property
			Public ReadOnly Property Contact1Fax As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Contact1Fax)))
				End Get
			End Property
			Public ReadOnly Property Contact1FirstName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Contact1FirstName)))
				End Get
			End Property
			''' <summary>
			''' Names the combined contact name, which has no column of its own.
			''' </summary>
			Public ReadOnly Property Contact1FullName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Contact1FullName)))
				End Get
			End Property
			Public ReadOnly Property Contact1LastName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Contact1LastName)))
				End Get
			End Property
			Public ReadOnly Property Contact1Phone As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Contact1Phone)))
				End Get
			End Property
			Public ReadOnly Property Contact1Position As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Contact1Position)))
				End Get
			End Property
			Public ReadOnly Property Contact2AltPhone As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Contact2AltPhone)))
				End Get
			End Property
			Public ReadOnly Property Contact2DisplayName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Contact2DisplayName)))
				End Get
			End Property
			Public ReadOnly Property Contact2Email As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Contact2Email)))
				End Get
			End Property
			Public ReadOnly Property Contact2Fax As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Contact2Fax)))
				End Get
			End Property
			Public ReadOnly Property Contact2FirstName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Contact2FirstName)))
				End Get
			End Property
			Public ReadOnly Property Contact2LastName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Contact2LastName)))
				End Get
			End Property
			Public ReadOnly Property Contact2Phone As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Contact2Phone)))
				End Get
			End Property
			Public ReadOnly Property Contact2Position As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Contact2Position)))
				End Get
			End Property
			Public ReadOnly Property Contact3AltPhone As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Contact3AltPhone)))
				End Get
			End Property
			Public ReadOnly Property Contact3DisplayName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Contact3DisplayName)))
				End Get
			End Property
			Public ReadOnly Property Contact3Email As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Contact3Email)))
				End Get
			End Property
			Public ReadOnly Property Contact3Fax As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Contact3Fax)))
				End Get
			End Property
			Public ReadOnly Property Contact3FirstName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Contact3FirstName)))
				End Get
			End Property
			Public ReadOnly Property Contact3LastName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Contact3LastName)))
				End Get
			End Property
			Public ReadOnly Property Contact3Phone As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Contact3Phone)))
				End Get
			End Property
			Public ReadOnly Property Contact3Position As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Contact3Position)))
				End Get
			End Property
			Public ReadOnly Property Country As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Country)))
				End Get
			End Property
			Public ReadOnly Property Dealer As Dealer.FieldsClass
				Get
					Return New Dealer.FieldsClass(GetNestedName(NameOf(Dealer)))
				End Get
			End Property
			Public ReadOnly Property DealerTradingName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(DealerTradingName)))
				End Get
			End Property
			Public ReadOnly Property DisplayName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(DisplayName)))
				End Get
			End Property
			Public ReadOnly Property Employees As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Employees)))
				End Get
			End Property
			''' <summary>
			''' ImportId still gets a path; the ImportFieldExcluded attribute does not change path
			''' building.
			''' </summary>
			Public ReadOnly Property ImportId As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ImportId)))
				End Get
			End Property
			Public ReadOnly Property Industry As EntityIndustry.FieldsClass
				Get
					Return New EntityIndustry.FieldsClass(GetNestedName(NameOf(Industry)))
				End Get
			End Property
			Public ReadOnly Property IndustryTitle As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IndustryTitle)))
				End Get
			End Property
			Public ReadOnly Property InterestLevels As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(InterestLevels)))
				End Get
			End Property
			Public ReadOnly Property IsHeadSite As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsHeadSite)))
				End Get
			End Property
			''' <summary>
			''' Names the computed IsSite. On a loaded object it reflects only whether ParentEntity
			''' is set.
			''' </summary>
			Public ReadOnly Property IsSite As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsSite)))
				End Get
			End Property
			Public ReadOnly Property LegalName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(LegalName)))
				End Get
			End Property
			Public ReadOnly Property MainEmail As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(MainEmail)))
				End Get
			End Property
			Public ReadOnly Property MainFax As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(MainFax)))
				End Get
			End Property
			Public ReadOnly Property MainPhone As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(MainPhone)))
				End Get
			End Property
			Public ReadOnly Property Notes As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Notes)))
				End Get
			End Property
			''' <summary>
			''' Returns Entity's own FieldsClass, so the same builder repeats for the parent and its
			''' parents in turn.
			''' </summary>
			Public ReadOnly Property ParentEntity As Entity.FieldsClass
				Get
					Return New Entity.FieldsClass(GetNestedName(NameOf(ParentEntity)))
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
			Public ReadOnly Property References As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(References)))
				End Get
			End Property
			Public ReadOnly Property Sector As EntitySector.FieldsClass
				Get
					Return New EntitySector.FieldsClass(GetNestedName(NameOf(Sector)))
				End Get
			End Property
			Public ReadOnly Property SectorTitle As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SectorTitle)))
				End Get
			End Property
			''' <summary>
			''' Names the computed SitesCount, which has no column and is counted from the loaded
			''' collection.
			''' </summary>
			Public ReadOnly Property SitesCount As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SitesCount)))
				End Get
			End Property
			Public ReadOnly Property State As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(State)))
				End Get
			End Property
			Public ReadOnly Property Street As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Street)))
				End Get
			End Property
			Public ReadOnly Property Street2 As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Street2)))
				End Get
			End Property
			Public ReadOnly Property Suburb As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Suburb)))
				End Get
			End Property
			Public ReadOnly Property TradingName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TradingName)))
				End Get
			End Property
			Public ReadOnly Property VendorLegacy As Vendor.FieldsClass
				Get
					Return New Vendor.FieldsClass(GetNestedName(NameOf(VendorLegacy)))
				End Get
			End Property
			Public ReadOnly Property Website As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Website)))
				End Get
			End Property
			Public ReadOnly Property YearEstablished As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(YearEstablished)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Built once, on the first read, with no prefix, and reused after that. The nested
		''' builders that reference properties return are new instances on every access.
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
