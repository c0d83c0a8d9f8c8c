Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Mapped by XPO to tblUserHardware; holds identifying strings for a machine and account, plus
	''' the authorisation and access state tied to a User.
	''' </summary>
	<Persistent("tblUserHardware")>
	Public Class UserHardware
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fAuthorisedBy As User
		Public Property AuthorisedBy As User
			Get
				Return fAuthorisedBy
			End Get
			Set(value As User)
				' SetPropertyValue returns True only when the value actually changed, and
				' IsLoading is True while XPO fills the object from the database. The side effects
				' therefore run only on a real edit, never on load, which keeps the stored
				' AuthorisedOn from being overwritten with the load time.
				If SetPropertyValue(NameOf(AuthorisedBy), fAuthorisedBy, value) AndAlso Not IsLoading Then
					' Setting AuthorisedBy from a user to Nothing gives IsAuthorised = False and
					' still stamps AuthorisedOn. The date therefore records the last change, not
					' only the grant.
					IsAuthorised = value IsNot Nothing
					' Date.Now is local machine time, not UTC. Both assignments go through their
					' property setters, so they raise change notifications and are saved with the
					' object.
					AuthorisedOn = Date.Now
				End If
			End Set
		End Property
		Private fAuthorisedOn As DateTime
		Public Property AuthorisedOn As DateTime
			Get
				Return fAuthorisedOn
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(AuthorisedOn), fAuthorisedOn, value)
			End Set
		End Property
		Private fConnectedBy As User
		Public Property ConnectedBy As User
			Get
				Return fConnectedBy
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(ConnectedBy), fConnectedBy, value)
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
		Private fFullname As String
		Public Property Fullname As String
			Get
				Return fFullname
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Fullname), fFullname, value)
			End Set
		End Property
		Private fIPAddress As String
		Public Property IPAddress As String
			Get
				Return fIPAddress
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(IPAddress), fIPAddress, value)
			End Set
		End Property
		Private fIsAccessDenied As Boolean
		''' <summary>
		''' Stored separately from IsAuthorised; nothing in this class ties the two flags together.
		''' </summary>
		Public Property IsAccessDenied As Boolean
			Get
				Return fIsAccessDenied
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsAccessDenied), fIsAccessDenied, value)
			End Set
		End Property
		Private fIsAuthorised As Boolean
		''' <summary>
		''' The AuthorisedBy setter sets this automatically, but it can also be written directly, in
		''' which case AuthorisedBy and AuthorisedOn keep their current values.
		''' </summary>
		Public Property IsAuthorised As Boolean
			Get
				Return fIsAuthorised
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsAuthorised), fIsAuthorised, value)
			End Set
		End Property
		Private fWindowsComputerName As String
		Public Property WindowsComputerName As String
			Get
				Return fWindowsComputerName
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(WindowsComputerName), fWindowsComputerName, value)
			End Set
		End Property
		Private fWindowsUsername As String
		Public Property WindowsUsername As String
			Get
				Return fWindowsUsername
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(WindowsUsername), fWindowsUsername, value)
			End Set
		End Property
		Private fUser As User
		Public Property User As User
			Get
				Return fUser
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(User), fUser, value)
			End Set
		End Property
		Private fHardwareKey As String
		Public Property HardwareKey As String
			Get
				Return fHardwareKey
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(HardwareKey), fHardwareKey, value)
			End Set
		End Property
		''' <summary>
		''' Each member builds an operand whose path is prefixed with the name this instance was
		''' constructed with. For example, the path through AuthorisedBy leads into the referenced
		''' user's own properties.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			''' <summary>
			''' Typed as User.FieldsClass rather than OperandProperty, so criteria can reach into
			''' the referenced user's properties; ConnectedBy works the same way.
			''' </summary>
			Public ReadOnly Property AuthorisedBy As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(AuthorisedBy)))
				End Get
			End Property
			Public ReadOnly Property AuthorisedOn As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(AuthorisedOn)))
				End Get
			End Property
			Public ReadOnly Property ConnectedBy As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(ConnectedBy)))
				End Get
			End Property
			Public ReadOnly Property Description As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Description)))
				End Get
			End Property
			Public ReadOnly Property Fullname As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Fullname)))
				End Get
			End Property
			Public ReadOnly Property IPAddress As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IPAddress)))
				End Get
			End Property
			Public ReadOnly Property IsAccessDenied As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsAccessDenied)))
				End Get
			End Property
			Public ReadOnly Property IsAuthorised As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsAuthorised)))
				End Get
			End Property
			Public ReadOnly Property WindowsComputerName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(WindowsComputerName)))
				End Get
			End Property
			Public ReadOnly Property WindowsUsername As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(WindowsUsername)))
				End Get
			End Property
		End Class
		Private Shared _fields As FieldsClass
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				' Created on first read and reused afterwards, with no prefix, so its paths start
				' at UserHardware.
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
