Namespace Communication

	''' <summary>
	''' The server sends the status by name. BmsClient acts only on SessionExpired, by marking
	''' itself disconnected.
	''' </summary>
	Public Class AuthenticateUserResult
		Public Enum AuthenticateUserStatusEnum
			Authenticated
			InvalidCredentials
			UserInactive
			LoginNotAllowed
			ComputerNotRegistered
			ComputerAccessDenied
			SessionExpired
		End Enum
	End Class

	' LoginController's names; frmLogin's are aliases of the same values.
	Public Enum RegisterClientResultEnum
		Unknown
		Registered_Authorised
		Registered_Unauthorised
		AlreadyRegistered_BadCredentials
		InvalidServerCredentials
		InvalidServerConfiguration
		CommunicationDenied
		''' <summary>
		''' Aliases share values, e.g. ClientRegistered equals Registered_Authorised (1). Parsing
		''' accepts either name, but ToString of a shared value may return either name, so compare
		''' values, not names.
		''' </summary>
		ClientSubmititionValidationFailed = Unknown
		ClientRegistered = Registered_Authorised
		ClientPendingAuthorisation = Registered_Unauthorised
		PasswordDenied = AlreadyRegistered_BadCredentials
		ClientRegistrationFailed = InvalidServerCredentials
		ClientNotTrusted = InvalidServerConfiguration
		HardwareKeyNotApprovedForServer = CommunicationDenied
	End Enum

	Public Enum SendUserAuthTokenResultEnum
		EmailSent
		SMSSent
		NotSent
		TechnicalIssues
		InvalidMobile
		BadUsername
		''' <summary>
		''' Each alias equals the member above it, from EmailSent (0) to BadUsername (5).
		''' </summary>
		SendEmail = EmailSent
		SendSMS = SMSSent
		NoContact = NotSent
		[Error] = TechnicalIssues
		InvalidMobileLongCodeNotSetup = InvalidMobile
		InvalidUsername = BadUsername
	End Enum

	Public Enum ResetPasswordResultEnum
		OK
		BadToken
		ExpiredToken
		InvalidUsername
		PasswordDoesNotMeetComplexity
		''' <summary>
		''' Aliases map onto values 0 to 4, so Success and OK compare equal.
		''' </summary>
		Success = OK
		InvalidToken = BadToken
		TokenExpired = ExpiredToken
		PasswordDenied = PasswordDoesNotMeetComplexity
	End Enum

	Public Class SendUserAuthTokenResultInfo
		Public Property Result As SendUserAuthTokenResultEnum
		' Where the token went (masked e-mail address or phone number).
		Public Property Message As String
	End Class

	Public Class ResetPasswordResultInfo
		Public Property Result As ResetPasswordResultEnum
		''' <summary>
		''' Keeps its default when the reply carried no Strength value.
		''' </summary>
		Public Property PasswordStrengthResult As Security.Authentication.PasswordStrengthResultEnum
	End Class

	Public Class ClientUpdateInfo
		' The version in CommonModule.GetVersionNumber's encoding.
		Public Property VersionNumber As Long
		Public Property BaseDownloadUrl As String
		Public Property FileName As String
	End Class

	Public Class LockObjectResult
		''' <summary>
		''' Both are Nothing when the server returned DBNull.
		''' </summary>
		Public Property LockedByUserId As Integer?
		Public Property LockedOn As Date?
	End Class

	Public Class EmailAddress
		''' <summary>
		''' DisplayName stays Nothing, so ToString gives the bare address.
		''' </summary>
		Public Sub New(address As String)
			Me.Address = address
		End Sub

		Public Sub New(displayName As String, address As String)
			Me.DisplayName = displayName
			Me.Address = address
		End Sub

		Public ReadOnly Property DisplayName As String
		Public ReadOnly Property Address As String

		Public Overrides Function ToString() As String
			' With a DisplayName of "Team" and an Address of "x", this gives "Team <x>". An empty
			' DisplayName gives "x".
			Return If(String.IsNullOrEmpty(DisplayName), Address, $"{DisplayName} <{Address}>")
		End Function
	End Class

	Public Class PritetroLookups
		''' <summary>
		''' The lists are created with the object, so GetLookups can add items without null checks.
		''' </summary>
		Public Property BusinessUnits As New List(Of KeyValuePair(Of Integer, String))
		Public Property CompanyTypes As New List(Of KeyValuePair(Of Integer, String))
		Public Property IndustrySectors As New List(Of KeyValuePair(Of Integer, String))
	End Class

	''' <summary>
	''' Implemented by BmsClient over the same POST channel as its other calls.
	''' </summary>
	Public Interface IBmsClientIo
		Function FileList(relativeFolder As String, Optional flags As Integer = 0) As IList(Of FolderFileInfo)
		Function FileExists(file As RemoteFileInfoBase, Optional flags As Integer = 0) As Boolean
		Sub DeleteFile(relativePath As String, Optional flags As Integer = 0)
		Function Upload(data As IO.Stream, file As RemoteFileInfoBase) As FileTransferBase
		Function Download(file As RemoteFileInfoBase) As FileTransferDownload
	End Interface

	Public Interface IBmsClientPritetro
		Sub UpdateSale(sale As Data.Objects.Sale, Optional flags As Integer = 0)
		Function SetDealerVendors(toolKey As String, vendors As IEnumerable, Optional flags As Integer = 0) As Boolean
		Function GetLookups(folderLocation As String, Optional flags As Integer = 0) As PritetroLookups
	End Interface

End Namespace

Namespace Communication.Services

	Public Interface IUserState
		''' <summary>
		''' BmsClient returns 0 for an anonymous session.
		''' </summary>
		ReadOnly Property CurrentUserID As Integer
	End Interface

	''' <summary>
	''' Parsed by name from the server's reply.
	''' </summary>
	Public Enum BroadcastResultEnum
		Broadcasted
		AlreadyBroadcasted
		BroadcastError
	End Enum

End Namespace

Namespace Communication.Exceptions

	''' <summary>
	''' Thrown by BmsClient when the server reports Kind "AuthFailure". Reason carries the parsed
	''' status.
	''' </summary>
	Public Class AuthFailureException
		Inherits Exception
		Public ReadOnly Property Reason As AuthenticateUserResult.AuthenticateUserStatusEnum

		Public Sub New(reason As AuthenticateUserResult.AuthenticateUserStatusEnum, message As String)
			MyBase.New(message)
			Me.Reason = reason
		End Sub
	End Class

End Namespace
