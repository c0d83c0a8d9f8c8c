' Stand-in for the BMS server's configuration: an XML file made with defaults at first start.
Public Class ServerSettings
	Public Property Address As String = "127.0.0.1"
	Public Property SettingsPort As Integer = 8443
	Public Property HttpPort As Integer = 8080
	Public Property LiteHttpPort As Integer = 8081
	Public Property Title As String = "BMS (local)"
	Public Property DbCode As String = "LOCAL"
	Public Property DataFolder As String = "data"
	Public Property CommunicationUser As String = "<COMMUNICATION_USER>"
	Public Property CommunicationPassword As String = "<COMMUNICATION_PASSWORD>"
	Public Property AutoAuthoriseClientHardware As Boolean = True
	Public Property ExpectedClientVersion As String = "1.0.0.0"
	Public Property ClientUpdateFile As String = "BmsSetup.exe"

	Public ReadOnly Property DatabaseFile As String
		Get
			Return Path.Combine(DataFolder, "bms.sqlite")
		End Get
	End Property
	Public ReadOnly Property FilesFolder As String
		Get
			Return Path.Combine(DataFolder, "files")
		End Get
	End Property
	Public ReadOnly Property LogFile As String
		Get
			Return Path.Combine(DataFolder, "server.log")
		End Get
	End Property
	Public ReadOnly Property PritetroFile As String
		Get
			Return Path.Combine(DataFolder, "pritetro.xml")
		End Get
	End Property
	Public ReadOnly Property CertificatePfx As String
		Get
			Return Path.Combine(DataFolder, "server-cert.pfx")
		End Get
	End Property
	Public ReadOnly Property CertificatePem As String
		Get
			Return Path.Combine(DataFolder, "server-cert.pem")
		End Get
	End Property

	Private Shared ReadOnly Names As String() = {"Address", "SettingsPort", "HttpPort", "LiteHttpPort", "Title", "DbCode", "DataFolder", "CommunicationUser", "CommunicationPassword", "AutoAuthoriseClientHardware", "ExpectedClientVersion", "ClientUpdateFile"}

	' Reads the file (missing entries keep their defaults), or writes the defaults when it is missing.
	Public Shared Function LoadOrCreate(file As String) As ServerSettings
		Dim s As New ServerSettings
		If IO.File.Exists(file) Then
			Dim root = XElement.Load(file)
			For Each n In Names
				Dim e = root.Element(n)
				If e IsNot Nothing Then CallByName(s, n, CallType.Let, e.Value)
			Next
		Else
			Directory.CreateDirectory(Path.GetDirectoryName(file))
			Dim root As New XElement("BmsServerSettings", Names.Select(Function(n) New XElement(n, CallByName(s, n, CallType.Get))))
			root.Save(file)
		End If
		s.DataFolder = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(file), s.DataFolder))
		Directory.CreateDirectory(s.DataFolder)
		Return s
	End Function
End Class
