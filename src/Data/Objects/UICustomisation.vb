Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Maps to tblUICustomisation; each row pairs a titled block of Data with the User it belongs
	''' to and a StartupDefault flag.
	''' </summary>
	<Persistent("tblUICustomisation")>
	Public Class UICustomisation
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fData As String
		''' <summary>
		''' SizeAttribute.Unlimited maps Data to an unbounded text column, so long content is not
		''' cut to XPO's default string length.
		''' </summary>
		<Size(SizeAttribute.Unlimited)>
		Public Property Data As String
			Get
				Return fData
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Data), fData, value)
			End Set
		End Property
		''' <summary>
		''' Boolean, so false for new rows; nothing in this class limits how many records for one
		''' user carry it.
		''' </summary>
		Private fStartupDefault As Boolean
		Public Property StartupDefault As Boolean
			Get
				Return fStartupDefault
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(StartupDefault), fStartupDefault, value)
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
		''' A plain reference with no Association attribute, so User has no matching collection and
		''' assigning a user adds nothing on that side.
		''' </summary>
		Private fUser As User
		Public Property User As User
			Get
				Return fUser
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(User), fUser, value)
			End Set
		End Property
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
		End Class
		Private Shared _fields As FieldsClass
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
