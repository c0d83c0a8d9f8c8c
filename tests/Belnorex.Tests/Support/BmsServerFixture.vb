Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports Belnorex.Communication
Imports Belnorex.Core.Setting
Imports Belnorex.Core.Licensing

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Starts the BMS server stand-in on free loopback ports, with one user who may log in, for the
' tests of one collection; the client's own files go to a folder of the fixture's.
Public Class BmsServerFixture
	Implements IDisposable

	Public Const UserName As String = "admin"
	Public Const Password As String = "Secret-123"
	Public ReadOnly Folder As String
	Public ReadOnly SettingsPort As Integer
	Public ReadOnly HttpPort As Integer
	Public ReadOnly UserId As Integer
	Private ReadOnly Server As Process

	Public Sub New()
		' Under Mono a server call on the UI thread needs a free pool thread, while the main windows'
		' background tasks hold pool threads waiting on the UI thread (Control.Invoke); on a busy machine
		' Mono adds no thread beyond its minimum (one a CPU) and the call waits out its 100 s time-out.
		Threading.ThreadPool.SetMinThreads(50, 50)
		Folder = Path.Combine(Path.GetTempPath(), "bmstest-" & Guid.NewGuid().ToString("N"))
		Directory.CreateDirectory(Folder)
		Environment.SetEnvironmentVariable("BELNOREX_DATA", Path.Combine(Folder, "client"))
		SettingsPort = FreePort()
		HttpPort = FreePort()
		Dim settings As New XElement("BmsServerSettings",
			New XElement("SettingsPort", SettingsPort), New XElement("HttpPort", HttpPort), New XElement("LiteHttpPort", FreePort()),
			New XElement("DataFolder", Path.Combine(Folder, "data")), New XElement("AutoAuthoriseClientHardware", True))
		settings.Save(SettingsFile)
		Using addUser = Process.Start(ServerStart("--add-user " & UserName & " " & Password & " Admin"))
			Dim output = addUser.StandardOutput.ReadToEnd()
			addUser.WaitForExit()
			If addUser.ExitCode <> 0 Then Throw New InvalidOperationException("BmsServer --add-user failed")
			UserId = CInt(Text.RegularExpressions.Regex.Match(output, "\(ID (\d+)\)").Groups(1).Value)
		End Using
		' cert-sync replaces the user's store, so the system's authorities go in with the server's certificate.
		Dim trusted = Path.Combine(Folder, "trusted.pem")
		File.WriteAllText(trusted, File.ReadAllText("/etc/ssl/certs/ca-certificates.crt") & File.ReadAllText(Path.Combine(Folder, "data", "server-cert.pem")))
		Using trust = Process.Start(New ProcessStartInfo("cert-sync", "--quiet --user " & trusted) With {.UseShellExecute = False})
			trust.WaitForExit()
		End Using
		Server = Process.Start(ServerStart(String.Empty))
		Server.BeginOutputReadLine()
		For i = 1 To 100
			Try
				Using client As New WebClient
					client.DownloadString($"http://127.0.0.1:{HttpPort}/ip")
				End Using
				Exit For
			Catch ex As WebException
				Threading.Thread.Sleep(100)
			End Try
		Next
	End Sub

	Private ReadOnly Property SettingsFile As String
		Get
			Return Path.Combine(Folder, "server.xml")
		End Get
	End Property

	' The server address as a user types it.
	Public ReadOnly Property ServerText As String
		Get
			Return "localhost:" & SettingsPort
		End Get
	End Property

	Public Function Site() As MemoryRemoteSiteSetting
		Return New MemoryRemoteSiteSetting With {.Title = "Test", .DbCode = "TEST",
			.Http = New RemoteEndpointSetting With {.Address = "127.0.0.1", .Port = HttpPort},
			.LiteHttp = New RemoteEndpointSetting With {.Address = "127.0.0.1", .Port = HttpPort}}
	End Function

	' Registers this computer for the user (the server authorises it at once).
	Public Sub RegisterComputer()
		Call New BmsClient(Site()).RegisterClient(LicenseHelper.GetHardwareKey(), Environment.UserName, Environment.UserName, "127.0.0.1", "Test", "", UserName, Password, 0)
		' Authorised as an administrator does on the user hardware page, should a test's settings
		' hold new computers back.
		Using db As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Path.Combine(Folder, "data", "bms.sqlite"))
			db.Open()
			Using command = db.CreateCommand()
				command.CommandText = "UPDATE tblUserHardware SET IsAuthorised = 1 WHERE IFNULL(IsAccessDenied, 0) = 0"
				command.ExecuteNonQuery()
			End Using
		End Using
	End Sub

	' Logs in as the program does after the login page.
	Public Function Login() As BmsClient
		RegisterComputer()
		CurrentBmsClient = New BmsClient(Site(), UserName, Password, Nothing)
		Return CurrentBmsClient
	End Function

	' Types the user's name and password (and this server, unless another is given) and logs in.
	Public Sub TypeLogin(page As ctlLogin, username As String, password As String, Optional serverText As String = Nothing)
		page.txtServer.EditValue = If(serverText, Me.ServerText)
		page.txtUsername.EditValue = username
		page.txtPassword.EditValue = password
		page.btnLogin.PerformClick()
	End Sub

	' Logs in through frmStart and shows the main window, as Program.RunBMS does.
	Public Function ShowMain(ui As UiDriver) As frmMain
		RegisterComputer()
		Program.OpenForms.Clear()
		Using start = LoginTests.StartForm(ui)
			TypeLogin(LoginTests.Find(Of ctlLogin)(start), UserName, Password)
			Assert.True(ui.WaitFor(Function() start.IsConnected), String.Join(" | ", ui.Messages))
		End Using
		Program.MainForm = New frmMain()
		Program.MainForm.Show()
		Assert.True(ui.WaitFor(Function() Program.MainForm.Visible))
		Return Program.MainForm
	End Function

	' Logs in (unless told not to) as the program does after the login page, and shows the main window.
	Public Function OpenMain(ui As UiDriver, Optional login As Boolean = True) As frmMain
		If login Then Me.Login()
		Program.OpenArgs = New String() {}
		If Program.Startup Is Nothing Then Program.Startup = New Startup.StartupManager()
		Program.SetCurrentServerSetting(Site())
		Program.OpenForms.Clear()
		xUi.DefaultFormHandler.Handler.RecentItemHandlers.Clear()
		Program.MainForm = New frmMain()
		Program.MainForm.Show()
		Assert.True(ui.WaitFor(Function() Program.MainForm.Visible))
		Return Program.MainForm
	End Function

	' Makes the server forget every registered computer.
	Public Sub ForgetComputers()
		RegisterComputer()
		Using client = New BmsClient(Site(), UserName, Password, Nothing)
			client.DataStore.ExecuteNonQuery("DELETE FROM tblUserHardware", Nothing)
		End Using
	End Sub

	Private Function ServerStart(arguments As String) As ProcessStartInfo
		Dim root = Path.GetDirectoryName(GetType(BmsServerFixture).Assembly.Location)
		Do Until Directory.Exists(Path.Combine(root, "stubs"))
			root = Path.GetDirectoryName(root.TrimEnd(Path.DirectorySeparatorChar))
		Loop
		Dim exe = Path.Combine(root, "stubs", "BmsServer", "bin", "Debug", "BmsServer.exe")
		Return New ProcessStartInfo("mono", $"""{exe}"" --settings ""{SettingsFile}"" {arguments}") With {.UseShellExecute = False, .RedirectStandardOutput = True}
	End Function

	Private Shared Function FreePort() As Integer
		Dim listener As New TcpListener(IPAddress.Loopback, 0)
		listener.Start()
		Dim port = CType(listener.LocalEndpoint, IPEndPoint).Port
		listener.Stop()
		Return port
	End Function

	Public Sub Dispose() Implements IDisposable.Dispose
		CurrentBmsClient?.Dispose()
		CurrentBmsClient = Nothing
		If Not Server.HasExited Then Server.Kill()
		Server.Dispose()
		Try
			Directory.Delete(Folder, True)
		Catch ex As IOException
		End Try
	End Sub
End Class

<CollectionDefinition("server")>
Public Class ServerCollection
	Implements ICollectionFixture(Of BmsServerFixture)
End Class
