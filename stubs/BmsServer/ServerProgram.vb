' Stand-in for the BMS server (not served here): a console program that the client logs in to and
' whose SQLite file holds the BMS database (see README for the start and trust commands).
Imports System.Threading

Public Class ServerProgram
	Private Shared ReadOnly LogLock As New Object
	Public Shared Settings As ServerSettings

	Public Shared Function Main(args As String()) As Integer
		Dim settingsFile = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BmsServer.settings.xml")
		Dim addUser As String() = Nothing
		Dim i = 0
		While i < args.Length
			Select Case args(i)
				Case "--settings"
					i += 1
					settingsFile = Path.GetFullPath(args(i))
				Case "--add-user"
					addUser = args.Skip(i + 1).ToArray()
					i = args.Length
				Case Else
					Console.Error.WriteLine("Usage: BmsServer.exe [--settings FILE] [--add-user NAME PASSWORD [FULLNAME]]")
					Return 2
			End Select
			i += 1
		End While
		Settings = ServerSettings.LoadOrCreate(settingsFile)
		Directory.CreateDirectory(Settings.FilesFolder)
		ServerDatabase.Open(Settings.DatabaseFile)
		ServerDatabase.EnsureSchema()
		SiteSettingsListener.EnsureCertificate()
		If addUser IsNot Nothing Then
			If addUser.Length < 2 Then
				Console.Error.WriteLine("Usage: BmsServer.exe [--settings FILE] --add-user NAME PASSWORD [FULLNAME]")
				Return 2
			End If
			Dim id = ServerDatabase.AddUser(addUser(0), addUser(1), If(addUser.Length > 2, addUser(2), addUser(0)))
			Log($"User '{addUser(0)}' added (ID {id}) to {Settings.DatabaseFile}")
			Return 0
		End If
		SiteSettingsListener.Start()
		ApiListener.Start()
		Log($"BMS server stand-in {GetType(ServerProgram).Assembly.GetName().Version}: settings https://{Settings.Address}:{Settings.SettingsPort}/settings, Http {Settings.Address}:{Settings.HttpPort}, LiteHttp {Settings.Address}:{Settings.LiteHttpPort}, data {Settings.DataFolder}")
		Thread.Sleep(Timeout.Infinite)
		Return 0
	End Function

	Public Shared Sub Log(message As String)
		Dim line = $"{DateTime.Now:yyyy-MM-dd HH:mm:ss} {message}"
		SyncLock LogLock
			Console.WriteLine(line)
			If Settings IsNot Nothing Then File.AppendAllText(Settings.LogFile, line & Environment.NewLine)
		End SyncLock
	End Sub
End Class
