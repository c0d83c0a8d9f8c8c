Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Maps to tblUser. One row holds a person's contact, employment, banking, login and role-flag
	''' data. Stored members write through SetPropertyValue so the session tracks each change; the
	''' NonPersistent members are computed from Fullname and Dealer on each read.
	''' </summary>
	<Persistent("tblUser")>
	Public Class User
		Inherits BaseObject
		''' <summary>
		''' Binds the object to the given session; that session is what GetErrorText later queries
		''' for duplicate usernames.
		''' </summary>
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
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
		''' Age is held as text, apart from DateOfBirth; nothing in this class derives one from the
		''' other or keeps them in step.
		''' </summary>
		Private fAge As String
		Public Property Age As String
			Get
				Return fAge
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Age), fAge, value)
			End Set
		End Property
		''' <summary>
		''' A Boolean field, so a new user starts with AllowLogin False until it is set.
		''' </summary>
		Private fAllowLogin As Boolean
		Public Property AllowLogin As Boolean
			Get
				Return fAllowLogin
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(AllowLogin), fAllowLogin, value)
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
		''' <summary>
		''' The banking fields are free text with no format checks here; GetErrorText does not look
		''' at them.
		''' </summary>
		Private fBankAccountNumber As String
		Public Property BankAccountNumber As String
			Get
				Return fBankAccountNumber
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(BankAccountNumber), fBankAccountNumber, value)
			End Set
		End Property
		Private fBankBsb As String
		Public Property BankBsb As String
			Get
				Return fBankBsb
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(BankBsb), fBankBsb, value)
			End Set
		End Property
		Private fBankCompany As String
		Public Property BankCompany As String
			Get
				Return fBankCompany
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(BankCompany), fBankCompany, value)
			End Set
		End Property
		''' <summary>
		''' DateTime here is not nullable, so a new user holds DateTime's default value in this and
		''' the other date fields until one is assigned.
		''' </summary>
		Private fDateOfBirth As DateTime
		Public Property DateOfBirth As DateTime
			Get
				Return fDateOfBirth
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(DateOfBirth), fDateOfBirth, value)
			End Set
		End Property
		Private fDealer As Dealer
		''' <summary>
		''' The name "Dealer-Users" must match the collection on Dealer; assigning a dealer lists
		''' this user there and also changes DisplayName.
		''' </summary>
		<Association("Dealer-Users")>
		Public Property Dealer As Dealer
			Get
				Return fDealer
			End Get
			Set(value As Dealer)
				SetPropertyValue(NameOf(Dealer), fDealer, value)
			End Set
		End Property
		Private fDealerGroup As DealerGroup
		''' <summary>
		''' Set on its own, apart from Dealer; this class does not check that the chosen dealer and
		''' dealer group agree.
		''' </summary>
		<Association("DealerGroup-Users")>
		Public Property DealerGroup As DealerGroup
			Get
				Return fDealerGroup
			End Get
			Set(value As DealerGroup)
				SetPropertyValue(NameOf(DealerGroup), fDealerGroup, value)
			End Set
		End Property
		''' <summary>
		''' Not stored; built on each read. With Fullname "F" and no dealer it returns "F"; with a
		''' dealer whose TradingName is "T" it returns "F (T)".
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property DisplayName As String
			Get
				Return If(Dealer Is Nothing, Fullname, $"{Fullname} ({Dealer.TradingName})")
			End Get
		End Property
		Private fEmailAddress As String
		Public Property EmailAddress As String
			Get
				Return fEmailAddress
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(EmailAddress), fEmailAddress, value)
			End Set
		End Property
		''' <summary>
		''' Used by ToBelnorexEmailAddress in place of EmailAddress only when that call asks for it
		''' and this value is not blank.
		''' </summary>
		Private fEmailAddressENS As String
		Public Property EmailAddressENS As String
			Get
				Return fEmailAddressENS
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(EmailAddressENS), fEmailAddressENS, value)
			End Set
		End Property
		Private fEmploymentStarted As DateTime
		Public Property EmploymentStarted As DateTime
			Get
				Return fEmploymentStarted
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(EmploymentStarted), fEmploymentStarted, value)
			End Set
		End Property
		Private fEmploymentTerminated As DateTime
		Public Property EmploymentTerminated As DateTime
			Get
				Return fEmploymentTerminated
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(EmploymentTerminated), fEmploymentTerminated, value)
			End Set
		End Property
		Private fFax As String
		Public Property Fax As String
			Get
				Return fFax
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Fax), fFax, value)
			End Set
		End Property
		''' <summary>
		''' A second read-only name for DisplayName, so both always return the same text.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property Full As String
			Get
				Return DisplayName
			End Get
		End Property
		''' <summary>
		''' Required by GetErrorText. It also feeds DisplayName, Title and the display name of the
		''' address built by ToBelnorexEmailAddress.
		''' </summary>
		Private fFullname As String
		Public Property Fullname As String
			Get
				Return fFullname
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Fullname), fFullname, value)
			End Set
		End Property
		Private fGender As String
		Public Property Gender As String
			Get
				Return fGender
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Gender), fGender, value)
			End Set
		End Property
		Private fGeneralNotes As String
		Public Property GeneralNotes As String
			Get
				Return fGeneralNotes
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(GeneralNotes), fGeneralNotes, value)
			End Set
		End Property
		''' <summary>
		''' Decimal keeps exact base-10 values, so for example 0.1 + 0.2 gives exactly 0.3.
		''' HourlyCharge and HourlyCost are not tied together by any rule here.
		''' </summary>
		Private fHourlyCharge As Decimal
		Public Property HourlyCharge As Decimal
			Get
				Return fHourlyCharge
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(HourlyCharge), fHourlyCharge, value)
			End Set
		End Property
		Private fHourlyCost As Decimal
		Public Property HourlyCost As Decimal
			Get
				Return fHourlyCost
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(HourlyCost), fHourlyCost, value)
			End Set
		End Property
		Private fIgnoreBroadcastAnnouncements As Boolean
		Public Property IgnoreBroadcastAnnouncements As Boolean
			Get
				Return fIgnoreBroadcastAnnouncements
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IgnoreBroadcastAnnouncements), fIgnoreBroadcastAnnouncements, value)
			End Set
		End Property
		''' <summary>
		''' Kept apart from AllowLogin; this class never sets one flag from the other.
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
		Private fInitials As String
		Public Property Initials As String
			Get
				Return fInitials
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Initials), fInitials, value)
			End Set
		End Property
		''' <summary>
		''' The role flags from here on are independent Booleans. Several may be true at once, and
		''' nothing here makes IsPrimaryAccountsOfficer imply IsAccountsOfficer.
		''' </summary>
		Private fIsAccountsOfficer As Boolean
		Public Property IsAccountsOfficer As Boolean
			Get
				Return fIsAccountsOfficer
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsAccountsOfficer), fIsAccountsOfficer, value)
			End Set
		End Property
		Private fIsBMSAdministrator As Boolean
		Public Property IsBMSAdministrator As Boolean
			Get
				Return fIsBMSAdministrator
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsBMSAdministrator), fIsBMSAdministrator, value)
			End Set
		End Property
		Private fIsDealerBmsAdministrator As Boolean
		Public Property IsDealerBmsAdministrator As Boolean
			Get
				Return fIsDealerBmsAdministrator
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsDealerBmsAdministrator), fIsDealerBmsAdministrator, value)
			End Set
		End Property
		Private fIsDealerPrincipal As Boolean
		Public Property IsDealerPrincipal As Boolean
			Get
				Return fIsDealerPrincipal
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsDealerPrincipal), fIsDealerPrincipal, value)
			End Set
		End Property
		Private fIsP2PCoordinator As Boolean
		Public Property IsP2PCoordinator As Boolean
			Get
				Return fIsP2PCoordinator
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsP2PCoordinator), fIsP2PCoordinator, value)
			End Set
		End Property
		Private fIsP2PSupervisor As Boolean
		Public Property IsP2PSupervisor As Boolean
			Get
				Return fIsP2PSupervisor
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsP2PSupervisor), fIsP2PSupervisor, value)
			End Set
		End Property
		Private fIsPrimaryAccountsOfficer As Boolean
		Public Property IsPrimaryAccountsOfficer As Boolean
			Get
				Return fIsPrimaryAccountsOfficer
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsPrimaryAccountsOfficer), fIsPrimaryAccountsOfficer, value)
			End Set
		End Property
		Private fIsSalesCoordinator As Boolean
		Public Property IsSalesCoordinator As Boolean
			Get
				Return fIsSalesCoordinator
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsSalesCoordinator), fIsSalesCoordinator, value)
			End Set
		End Property
		Private fIsSalesPerson As Boolean
		Public Property IsSalesPerson As Boolean
			Get
				Return fIsSalesPerson
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsSalesPerson), fIsSalesPerson, value)
			End Set
		End Property
		Private fIsTechnician As Boolean
		Public Property IsTechnician As Boolean
			Get
				Return fIsTechnician
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsTechnician), fIsTechnician, value)
			End Set
		End Property
		Private fLastActivityDate As DateTime
		Public Property LastActivityDate As DateTime
			Get
				Return fLastActivityDate
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(LastActivityDate), fLastActivityDate, value)
			End Set
		End Property
		Private fLastPasswordChangedDate As DateTime
		Public Property LastPasswordChangedDate As DateTime
			Get
				Return fLastPasswordChangedDate
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(LastPasswordChangedDate), fLastPasswordChangedDate, value)
			End Set
		End Property
		Private fMailingAddress1 As String
		Public Property MailingAddress1 As String
			Get
				Return fMailingAddress1
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(MailingAddress1), fMailingAddress1, value)
			End Set
		End Property
		Private fMailingAddress2 As String
		Public Property MailingAddress2 As String
			Get
				Return fMailingAddress2
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(MailingAddress2), fMailingAddress2, value)
			End Set
		End Property
		Private fMailingPostCode As String
		Public Property MailingPostCode As String
			Get
				Return fMailingPostCode
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(MailingPostCode), fMailingPostCode, value)
			End Set
		End Property
		Private fMailingState As String
		Public Property MailingState As String
			Get
				Return fMailingState
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(MailingState), fMailingState, value)
			End Set
		End Property
		Private fMailingSuburb As String
		Public Property MailingSuburb As String
			Get
				Return fMailingSuburb
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(MailingSuburb), fMailingSuburb, value)
			End Set
		End Property
		Private fMobile As String
		Public Property Mobile As String
			Get
				Return fMobile
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Mobile), fMobile, value)
			End Set
		End Property
		''' <summary>
		''' Holds the notes whose side of "User-Notes" points at this user. GetCollection gives the
		''' same collection object on each read of this user.
		''' </summary>
		<Association("User-Notes")>
		Public ReadOnly Property Notes As XPCollection(Of Note)
			Get
				Return GetCollection(Of Note)(NameOf(Notes))
			End Get
		End Property
		Private fPassword As String
		Public Property Password As String
			Get
				Return fPassword
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Password), fPassword, value)
			End Set
		End Property
		Private fPhone As String
		Public Property Phone As String
			Get
				Return fPhone
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Phone), fPhone, value)
			End Set
		End Property
		Private fPosition As String
		Public Property Position As String
			Get
				Return fPosition
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Position), fPosition, value)
			End Set
		End Property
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
		''' A plain reference with no Association, so UserRole has no collection of users;
		''' FieldsClass.Role still allows criteria over role members.
		''' </summary>
		Private fRole As UserRole
		Public Property Role As UserRole
			Get
				Return fRole
			End Get
			Set(value As UserRole)
				SetPropertyValue(NameOf(Role), fRole, value)
			End Set
		End Property
		Private fSettingsData As String
		''' <summary>
		''' Unbounded text that Settings reads the first time it is accessed.
		''' </summary>
		<Size(SizeAttribute.Unlimited)>
		Public Property SettingsData As String
			Get
				Return fSettingsData
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(SettingsData), fSettingsData, value)
			End Set
		End Property
		''' <summary>
		''' The entries linked through "User-Skills"; changes to this collection are saved when the
		''' session commits.
		''' </summary>
		<Association("User-Skills")>
		Public ReadOnly Property Skills As XPCollection(Of UserSkillEntry)
			Get
				Return GetCollection(Of UserSkillEntry)(NameOf(Skills))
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
		Private fSuburb As String
		Public Property Suburb As String
			Get
				Return fSuburb
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Suburb), fSuburb, value)
			End Set
		End Property
		Private fSuperannuationProvider As String
		Public Property SuperannuationProvider As String
			Get
				Return fSuperannuationProvider
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(SuperannuationProvider), fSuperannuationProvider, value)
			End Set
		End Property
		Private fSuperannuationReference As String
		Public Property SuperannuationReference As String
			Get
				Return fSuperannuationReference
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(SuperannuationReference), fSuperannuationReference, value)
			End Set
		End Property
		''' <summary>
		''' Supervises and SupervisedBy both use "User-Supervises" on collections of User, which XPO
		''' treats as a many-to-many self-relation. Adding B to A.Supervises makes A appear in
		''' B.SupervisedBy.
		''' </summary>
		<Association("User-Supervises")>
		Public ReadOnly Property Supervises As XPCollection(Of User)
			Get
				Return GetCollection(Of User)(NameOf(Supervises))
			End Get
		End Property
		Private fTaxNumber As String
		Public Property TaxNumber As String
			Get
				Return fTaxNumber
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(TaxNumber), fTaxNumber, value)
			End Set
		End Property
		''' <summary>
		''' Not stored; another read-only name for Fullname.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property Title As String
			Get
				Return Fullname
			End Get
		End Property
		''' <summary>
		''' GetErrorText requires it to be non-blank and not used by any other user.
		''' </summary>
		Private fUsername As String
		Public Property Username As String
			Get
				Return fUsername
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Username), fUsername, value)
			End Set
		End Property
		''' <summary>
		''' The user side of "Dealer-Associates"; it is a separate link from the single Dealer
		''' reference above.
		''' </summary>
		<Association("Dealer-Associates")>
		Public ReadOnly Property AssociateOfDealers As XPCollection(Of Dealer)
			Get
				Return GetCollection(Of Dealer)(NameOf(AssociateOfDealers))
			End Get
		End Property
		<Association("DealerCategory-Associates")>
		Public ReadOnly Property AssociateOfDealerCategories As XPCollection(Of DealerCategory)
			Get
				Return GetCollection(Of DealerCategory)(NameOf(AssociateOfDealerCategories))
			End Get
		End Property
		''' <summary>
		''' Lists the notifications that name this user among their recipients under
		''' "SaleStatusNotification-ToUsers".
		''' </summary>
		<Association("SaleStatusNotification-ToUsers")>
		Public ReadOnly Property NotifiedBySaleStatus As XPCollection(Of SaleStatusNotification)
			Get
				Return GetCollection(Of SaleStatusNotification)(NameOf(NotifiedBySaleStatus))
			End Get
		End Property
		''' <summary>
		''' The reverse view of Supervises; see the note on that collection.
		''' </summary>
		<Association("User-Supervises")>
		Public ReadOnly Property SupervisedBy As XPCollection(Of User)
			Get
				Return GetCollection(Of User)(NameOf(SupervisedBy))
			End Get
		End Property
		''' <summary>
		''' Stays Nothing until Settings is first read, then keeps the object built from
		''' SettingsData.
		''' </summary>
		Private fSettings As Global.Belnorex.Setting.UserSetting

		''' <summary>The user's UI settings; a change is stored in SettingsData.</summary>
		<NonPersistent>
		Public ReadOnly Property Settings As Global.Belnorex.Setting.UserSetting
			Get
				' Built only once. Later changes made straight to SettingsData are not re-read,
				' because this cached object is returned from then on. The user itself is passed
				' in with the stored text.
				If fSettings Is Nothing Then fSettings = Global.Belnorex.Setting.UserSetting.FromJson(Me, SettingsData)
				Return fSettings
			End Get
		End Property

		''' <summary>
		''' Builds an address with Fullname as the display part and a choice between the two stored
		''' addresses.
		''' </summary>
		Public Function ToBelnorexEmailAddress(useEnsAddress As Boolean) As Communication.EmailAddress
			' With useEnsAddress True and EmailAddressENS blank or whitespace, this falls back to
			' EmailAddress. With useEnsAddress False, EmailAddressENS is ignored.
			Dim address = If(useEnsAddress AndAlso Not String.IsNullOrWhiteSpace(EmailAddressENS), EmailAddressENS, EmailAddress)
			Return New Communication.EmailAddress(Fullname, address)
		End Function

		''' <summary>
		''' Collects every failed rule, not just the first, and returns them as one string. An empty
		''' string means no errors.
		''' </summary>
		Protected Overrides Function GetErrorText() As String
			Dim errors As New List(Of String)
			' Whitespace counts as missing, so a username of " " fails here and also skips the
			' uniqueness check below.
			If String.IsNullOrWhiteSpace(Username) Then errors.Add("A username is required.")
			If String.IsNullOrWhiteSpace(Fullname) Then errors.Add("A full name is required.")
			' A blank address passes because the field is optional. A non-blank one is only
			' checked for an "@", so "a@" is accepted.
			If Not String.IsNullOrWhiteSpace(EmailAddress) AndAlso Not EmailAddress.Contains("@") Then errors.Add("The e-mail address is not valid.")
			' Looks in this user's session for another user with the same Username. Leaving out
			' rows whose ID equals this one keeps an existing user from clashing with itself when
			' re-saved.
			If Not String.IsNullOrWhiteSpace(Username) AndAlso Session.FindObject(Of User)(CriteriaOperator.And(New BinaryOperator(NameOf(Username), Username), New BinaryOperator(NameOf(ID), ID, BinaryOperatorType.NotEqual))) IsNot Nothing Then
				errors.Add("The username is already in use.")
			End If
			' Messages are joined with line breaks in the order they were checked; with no entries
			' the result is an empty string.
			Return String.Join(Environment.NewLine, errors)
		End Function
		''' <summary>
		''' Shadows hides BaseObject.FieldsClass, so User.Fields gives operands for this class's
		''' properties while the base members are still inherited.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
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
			Public ReadOnly Property Age As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Age)))
				End Get
			End Property
			Public ReadOnly Property AllowLogin As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(AllowLogin)))
				End Get
			End Property
			Public ReadOnly Property BankAccountName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(BankAccountName)))
				End Get
			End Property
			Public ReadOnly Property BankAccountNumber As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(BankAccountNumber)))
				End Get
			End Property
			Public ReadOnly Property BankBsb As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(BankBsb)))
				End Get
			End Property
			Public ReadOnly Property BankCompany As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(BankCompany)))
				End Get
			End Property
			Public ReadOnly Property DateOfBirth As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(DateOfBirth)))
				End Get
			End Property
			''' <summary>
			''' Returns a Dealer fields object seeded with this property's nested name, so criteria
			''' can reach dealer properties through the user's Dealer reference.
			''' </summary>
			Public ReadOnly Property Dealer As Dealer.FieldsClass
				Get
					Return New Dealer.FieldsClass(GetNestedName(NameOf(Dealer)))
				End Get
			End Property
			Public ReadOnly Property DealerGroup As DealerGroup.FieldsClass
				Get
					Return New DealerGroup.FieldsClass(GetNestedName(NameOf(DealerGroup)))
				End Get
			End Property
			''' <summary>
			''' DisplayName is NonPersistent, so it maps to no column.
			''' </summary>
			Public ReadOnly Property DisplayName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(DisplayName)))
				End Get
			End Property
			Public ReadOnly Property EmailAddress As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(EmailAddress)))
				End Get
			End Property
			Public ReadOnly Property EmailAddressENS As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(EmailAddressENS)))
				End Get
			End Property
			Public ReadOnly Property EmploymentStarted As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(EmploymentStarted)))
				End Get
			End Property
			Public ReadOnly Property EmploymentTerminated As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(EmploymentTerminated)))
				End Get
			End Property
			Public ReadOnly Property Fax As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Fax)))
				End Get
			End Property
			Public ReadOnly Property Fullname As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Fullname)))
				End Get
			End Property
			Public ReadOnly Property Gender As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Gender)))
				End Get
			End Property
			Public ReadOnly Property GeneralNotes As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(GeneralNotes)))
				End Get
			End Property
			Public ReadOnly Property HourlyCharge As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(HourlyCharge)))
				End Get
			End Property
			Public ReadOnly Property HourlyCost As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(HourlyCost)))
				End Get
			End Property
			Public ReadOnly Property IgnoreBroadcastAnnouncements As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IgnoreBroadcastAnnouncements)))
				End Get
			End Property
			Public ReadOnly Property Inactive As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Inactive)))
				End Get
			End Property
			Public ReadOnly Property Initials As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Initials)))
				End Get
			End Property
			Public ReadOnly Property IsAccountsOfficer As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsAccountsOfficer)))
				End Get
			End Property
			Public ReadOnly Property IsDealerBmsAdministrator As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsDealerBmsAdministrator)))
				End Get
			End Property
			Public ReadOnly Property IsDealerPrincipal As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsDealerPrincipal)))
				End Get
			End Property
			Public ReadOnly Property IsP2PCoordinator As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsP2PCoordinator)))
				End Get
			End Property
			Public ReadOnly Property IsP2PSupervisor As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsP2PSupervisor)))
				End Get
			End Property
			Public ReadOnly Property IsPrimaryAccountsOfficer As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsPrimaryAccountsOfficer)))
				End Get
			End Property
			Public ReadOnly Property IsSalesCoordinator As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsSalesCoordinator)))
				End Get
			End Property
			Public ReadOnly Property IsSalesPerson As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsSalesPerson)))
				End Get
			End Property
			Public ReadOnly Property IsTechnician As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsTechnician)))
				End Get
			End Property
			Public ReadOnly Property LastActivityDate As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(LastActivityDate)))
				End Get
			End Property
			Public ReadOnly Property LastPasswordChangedDate As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(LastPasswordChangedDate)))
				End Get
			End Property
			Public ReadOnly Property MailingAddress1 As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(MailingAddress1)))
				End Get
			End Property
			Public ReadOnly Property MailingAddress2 As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(MailingAddress2)))
				End Get
			End Property
			Public ReadOnly Property MailingPostCode As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(MailingPostCode)))
				End Get
			End Property
			Public ReadOnly Property MailingState As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(MailingState)))
				End Get
			End Property
			Public ReadOnly Property MailingSuburb As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(MailingSuburb)))
				End Get
			End Property
			Public ReadOnly Property Mobile As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Mobile)))
				End Get
			End Property
			Public ReadOnly Property Phone As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Phone)))
				End Get
			End Property
			Public ReadOnly Property Position As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Position)))
				End Get
			End Property
			Public ReadOnly Property PostCode As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PostCode)))
				End Get
			End Property
			''' <summary>
			''' Role has no Association on this side, but the nested fields object still lets
			''' criteria follow the reference into UserRole.
			''' </summary>
			Public ReadOnly Property Role As UserRole.FieldsClass
				Get
					Return New UserRole.FieldsClass(GetNestedName(NameOf(Role)))
				End Get
			End Property
			Public ReadOnly Property State As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(State)))
				End Get
			End Property
			Public ReadOnly Property Suburb As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Suburb)))
				End Get
			End Property
			Public ReadOnly Property SuperannuationProvider As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SuperannuationProvider)))
				End Get
			End Property
			Public ReadOnly Property SuperannuationReference As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SuperannuationReference)))
				End Get
			End Property
			Public ReadOnly Property TaxNumber As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TaxNumber)))
				End Get
			End Property
			Public ReadOnly Property Username As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Username)))
				End Get
			End Property
		End Class
		Private Shared _fields As FieldsClass
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				' The shared root instance is made on the first read and reused for every later
				' one; each member of it returns a new operand on each call.
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
