Imports Belnorex.Communication

' A: the start form and its login pages, against the BMS server stand-in.
<Collection("server")>
Public Class LoginTests
	''' <summary>
	''' Fixture shared by every test class in the "server" collection; xUnit runs the tests of one
	''' collection one after another, so the global client and Program state these tests reset are
	''' never touched by two tests at once.
	''' </summary>
	Private ReadOnly Server As BmsServerFixture

	''' <summary>
	''' xUnit passes the collection's single fixture instance here.
	''' </summary>
	Public Sub New(server As BmsServerFixture)
		Me.Server = server
	End Sub

	' Shows frmStart as Program.RunBMS does and waits for its login page.
	Friend Shared Function StartForm(ui As UiDriver) As frmStart
		' Clears the global client, the command-line arguments and the startup manager so each
		' start begins like a fresh run, with nothing left from an earlier test.
		CurrentBmsClient = Nothing
		Program.OpenArgs = New String() {}
		Program.Startup = New Startup.StartupManager()
		Dim form As New frmStart()
		form.Show()
		' WaitFor polls until a visible login page exists anywhere in the form's control tree; a
		' false result fails the test here, not at a later Find.
		Assert.True(ui.WaitFor(Function() Find(Of ctlLogin)(form) IsNot Nothing))
		Return form
	End Function

	''' <summary>
	''' Depth-first search in Controls order: returns the first visible control of type T, otherwise
	''' searches that child's children, and returns Nothing when the whole tree has no match. A
	''' hidden T is skipped, but its children are still searched.
	''' </summary>
	Friend Shared Function Find(Of T As Control)(root As Control) As T
		For Each c As Control In root.Controls
			If TypeOf c Is T AndAlso c.Visible Then Return DirectCast(c, T)
			Dim inner = Find(Of T)(c)
			If inner IsNot Nothing Then Return inner
		Next
		Return Nothing
	End Function

	<Fact>
	Public Sub A2_LoginWithTheUsersPasswordConnects()
		Server.RegisterComputer()
		Using ui As New UiDriver, form = StartForm(ui)
			Server.TypeLogin(Find(Of ctlLogin)(form), BmsServerFixture.UserName, BmsServerFixture.Password)
			' The dialog texts joined with " | " become the failure message, so a refused login
			' shows why.
			Assert.True(ui.WaitFor(Function() form.IsConnected), String.Join(" | ", ui.Messages))
			Assert.True(CurrentBmsClient.IsConnected)
			Assert.Equal(Server.UserId, CurrentBmsClient.CurrentUserID)
			' frmLogin logs in from the same server text, reading that server's site settings.
			Program.SetCurrentServerSetting(Nothing)
			' Remembers how many messages exist, so the wait below ends on the first message this
			' login adds.
			Dim seen = ui.Messages.Count
			Using login As New frmLogin()
				login.Show()
				login.fLoginControl_PerformLogin(BmsServerFixture.UserName, BmsServerFixture.Password, Server.ServerText)
				Assert.True(ui.WaitFor(Function() ui.Messages.Count > seen))
				' When no setting is set, ?. yields Nothing, the comparison is Nothing, and
				' Assert.True fails on it.
				Assert.True(Program.CurrentServerSetting?.Http.Port = Server.HttpPort, String.Join(" | ", ui.Messages))
			End Using
		End Using
		' A start whose set-up fails (a file where the dictionary folder goes) reports the error and closes.
		Dim data = Environment.GetEnvironmentVariable("BELNOREX_DATA")
		Environment.SetEnvironmentVariable("BELNOREX_DATA", IO.Path.Combine(Server.Folder, "blocked"))
		IO.File.WriteAllText(IO.Path.Combine(Paths.GetBaseStoragePath(), "dictionary"), "")
		Try
			Using ui As New UiDriver
				CurrentBmsClient = Nothing
				Program.Startup = New Startup.StartupManager()
				Using start As New frmStart()
					start.Show()
					' A start that neither connects nor cancels fails here with the given text
					' once WaitFor gives up.
					Assert.True(ui.WaitFor(Function() start.IsCancelled), "the start hung")
					' Single also asserts that exactly one message was shown.
					Assert.StartsWith("An unexpected error occurred", ui.Messages.Single())
				End Using
			End Using
		Finally
			' Runs even when an assertion fails; if the variable was unset, data is Nothing and
			' setting Nothing removes it again.
			Environment.SetEnvironmentVariable("BELNOREX_DATA", data)
		End Try
	End Sub

	<Fact>
	Public Sub A2_WrongPasswordOrNoUsernameIsRefusedWithItsMessage()
		' Registers the computer first, so the login reaches the credential check and not the
		' registration page that A4 gets after ForgetComputers.
		Server.RegisterComputer()
		Using ui As New UiDriver, form = StartForm(ui)
			Dim page = Find(Of ctlLogin)(form)
			Server.TypeLogin(page, BmsServerFixture.UserName, "not-the-password")
			Assert.True(ui.WaitFor(Function() ui.Messages.Count > 0))
			' Index 0 is the first refusal; the second attempt below must add index 1.
			Assert.EndsWith(", please check your credentials and try again", ui.Messages(0))
			' The same page is reused; an empty username is refused with its own message.
			Server.TypeLogin(page, "", "x")
			Assert.True(ui.WaitFor(Function() ui.Messages.Count > 1))
			Assert.Equal("Please enter your username before proceeding", ui.Messages(1))
			' Neither attempt may leave the start connected.
			Assert.False(form.IsConnected)
		End Using
	End Sub

	<Fact>
	Public Sub A4_AnUnregisteredComputerRegistersThenLogsIn()
		' Logs in so a data session can change the site setting before the start form opens.
		Server.Login()
		Using session = Data.DataModule.CreateSession()
			' With automatic authorising on, registering is expected to end at once with the "has
			' been authorised" message checked below.
			session.GetSetting().AutoAuthoriseClientHardware = True
			session.CommitChanges()
		End Using
		' Forgets registered computers so this login is sent to the registration page.
		Server.ForgetComputers()
		Using ui As New UiDriver, form = StartForm(ui)
			Server.TypeLogin(Find(Of ctlLogin)(form), BmsServerFixture.UserName, BmsServerFixture.Password)
			Assert.True(ui.WaitFor(Function() Find(Of ctlLoginRegisterClient)(form) IsNot Nothing), String.Join(" | ", ui.Messages))
			Assert.Contains(ui.Messages, Function(m) m.StartsWith("This computer has not been registered"))
			Dim register = Find(Of ctlLoginRegisterClient)(form)
			register.txtName.EditValue = "Test Computer"
			' The register button is expected to enable only once a name is entered, so the test
			' waits before clicking.
			Assert.True(ui.WaitFor(Function() register.btnRegister.Enabled))
			register.btnRegister.PerformClick()
			' After registering, the start is expected to return to the login page for a normal
			' login.
			Assert.True(ui.WaitFor(Function() Find(Of ctlLogin)(form) IsNot Nothing))
			Assert.Contains(ui.Messages, Function(m) m.Contains("has been authorised"))
			Server.TypeLogin(Find(Of ctlLogin)(form), BmsServerFixture.UserName, BmsServerFixture.Password)
			Assert.True(ui.WaitFor(Function() form.IsConnected), String.Join(" | ", ui.Messages))
		End Using
	End Sub
End Class
