Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Each instance is one row of tblSaleStatusNotification. It ties a Title, Message and Comment
	''' to one SaleStatus, together with reminder values, a group of To... flags and an explicit
	''' ToUsers list.
	''' </summary>
	<Persistent("tblSaleStatusNotification")>
	Public Class SaleStatusNotification
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' Comment and Message are separate free-text columns, and nothing in this class derives
		''' one from the other.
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
		''' IsInactive and IsObsolete are stored as separate flags, and this class does not act on
		''' either one.
		''' </summary>
		Private fIsInactive As Boolean
		Public Property IsInactive As Boolean
			Get
				Return fIsInactive
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsInactive), fIsInactive, value)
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
		Private fMessage As String
		Public Property Message As String
			Get
				Return fMessage
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Message), fMessage, value)
			End Set
		End Property
		''' <summary>
		''' This class keeps ReminderDays apart from SetReminder, so a day count may be stored while
		''' SetReminder is False.
		''' </summary>
		Private fReminderDays As Integer
		Public Property ReminderDays As Integer
			Get
				Return fReminderDays
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(ReminderDays), fReminderDays, value)
			End Set
		End Property
		Private fSendENS As Boolean
		Public Property SendENS As Boolean
			Get
				Return fSendENS
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(SendENS), fSendENS, value)
			End Set
		End Property
		Private fSetReminder As Boolean
		Public Property SetReminder As Boolean
			Get
				Return fSetReminder
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(SetReminder), fSetReminder, value)
			End Set
		End Property
		''' <summary>
		''' This is a plain reference with no Association. SaleStatus has no collection of its
		''' notifications, so finding them means querying on this property.
		''' </summary>
		Private fStatus As SaleStatus
		Public Property Status As SaleStatus
			Get
				Return fStatus
			End Get
			Set(value As SaleStatus)
				SetPropertyValue(NameOf(Status), fStatus, value)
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
		''' Each To... flag is stored independently, and any mix of them, including none, can be
		''' saved alongside ToUsers.
		''' </summary>
		Private fToDealerAccountsOfficer As Boolean
		Public Property ToDealerAccountsOfficer As Boolean
			Get
				Return fToDealerAccountsOfficer
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(ToDealerAccountsOfficer), fToDealerAccountsOfficer, value)
			End Set
		End Property
		Private fToDealerPrincipal As Boolean
		Public Property ToDealerPrincipal As Boolean
			Get
				Return fToDealerPrincipal
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(ToDealerPrincipal), fToDealerPrincipal, value)
			End Set
		End Property
		Private fToDealerSalesCoordinator As Boolean
		Public Property ToDealerSalesCoordinator As Boolean
			Get
				Return fToDealerSalesCoordinator
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(ToDealerSalesCoordinator), fToDealerSalesCoordinator, value)
			End Set
		End Property
		Private fToPartnerSupportAccounts As Boolean
		Public Property ToPartnerSupportAccounts As Boolean
			Get
				Return fToPartnerSupportAccounts
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(ToPartnerSupportAccounts), fToPartnerSupportAccounts, value)
			End Set
		End Property
		Private fToPartnerSupportManager As Boolean
		Public Property ToPartnerSupportManager As Boolean
			Get
				Return fToPartnerSupportManager
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(ToPartnerSupportManager), fToPartnerSupportManager, value)
			End Set
		End Property
		Private fToSalesPerson As Boolean
		Public Property ToSalesPerson As Boolean
			Get
				Return fToSalesPerson
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(ToSalesPerson), fToSalesPerson, value)
			End Set
		End Property
		''' <summary>
		''' This is one end of "SaleStatusNotification-ToUsers", whose matching end is declared on
		''' User under the same name. The collection has no setter, so users are added to it or
		''' removed from it rather than replaced as a whole.
		''' </summary>
		<Association("SaleStatusNotification-ToUsers")>
		Public ReadOnly Property ToUsers As XPCollection(Of User)
			Get
				Return GetCollection(Of User)(NameOf(ToUsers))
			End Get
		End Property
		''' <summary>
		''' This field set has no typed paths, so criteria on Status, the flags or ToUsers must name
		''' properties as strings.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
		End Class
		''' <summary>
		''' It is created once on first access and shared by all callers.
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
