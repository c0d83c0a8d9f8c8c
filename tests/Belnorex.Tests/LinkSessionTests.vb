Imports System.IO
Imports Belnorex.Actions
Imports Belnorex.Communication
Imports Belnorex.Core.Setting
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.xUi
Imports Belnorex.xWinClient

' A1 and I1-I3: pririvel:// links, the TBS pricing tool session and error reports.
<Collection("server")>
Public Class LinkSessionTests
	''' <summary>
	''' Shared fixture of the "server" collection.
	''' </summary>
	Private ReadOnly Server As BmsServerFixture

	Public Sub New(server As BmsServerFixture)
		Me.Server = server
	End Sub

	' The running copy's link server, started and joined as Program.RunBMS does.
	Private Shared Sub StartRpcServer()
		' The handler is attached before Start, so no link can arrive while nothing handles it;
		' each test stops the server in Finally so the next test can start a new one.
		Program.RpcServer = New ClientRpcServer()
		AddHandler Program.RpcServer.ProcessUrl, AddressOf Program.RpcServer_ProcessUrl
		Program.RpcServer.Start()
	End Sub

	Private Shared Function NewClient() As Entity
		Using uow = DataModule.CreateSession()
			' The Guid suffix keeps the trading name unique; the client's ID stays usable after
			' its session is disposed.
			Dim client As New Entity(uow) With {.TradingName = "Link client " & Guid.NewGuid().ToString("N")}
			uow.CommitChanges()
			Return client
		End Using
	End Function

	<Fact>
	Public Sub A1_ASecondCopyHandsItsLinkToTheRunningCopyAndCloses()
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			StartRpcServer()
			Try
				Dim client = NewClient()
				' The second copy is this program's own assembly, started with the link as its
				' argument.
				Dim exe = GetType(frmMain).Assembly.Location
				Using second = Process.Start(New ProcessStartInfo("mono", $"""{exe}"" pririvel://bms/client/{client.ID}") With {.UseShellExecute = False})
					' The second copy must hand the link over and exit within the limit of 60.
					Assert.True(ui.WaitFor(Function() second.HasExited, 60), "the second copy did not close")
				End Using
				' The running copy must then have opened the client's form; the joined messages
				' are the failure text.
				Assert.True(ui.WaitFor(Function() Program.OpenForms.OfType(Of frmClient)().Any(Function(f) CInt(f.ID) = client.ID)), String.Join(" | ", ui.Messages))
			Finally
				' Stopped in Finally, so a failed assertion does not leave the server running for
				' the next test.
				Program.RpcServer.Stop()
			End Try
		End Using
	End Sub

	<Fact>
	Public Sub I1_ALinkOpensItsRecordFromTheCommandLineOrFromASecondCopy()
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim client = NewClient()
			' On the command line, with no copy running: this copy keeps the link and opens it once its main form shows.
			Program.OpenArgs = {$"pririvel://bms/client/{client.ID}"}
			' Building the startup manager reads OpenArgs and keeps the link in UrlToProcess, as
			' the assert shows.
			Program.Startup = New Startup.StartupManager()
			Assert.Equal($"pririvel://bms/client/{client.ID}", Program.UrlToProcess)
			' The handler is called directly, as the main form's showing would call it, and
			' UrlToProcess is then cleared so the link is not opened a second time.
			Program.RpcServer_ProcessUrl(Nothing, Program.UrlToProcess)
			Program.UrlToProcess = String.Empty
			Assert.True(ui.WaitFor(Function() Program.OpenForms.OfType(Of frmClient)().Any(Function(f) CInt(f.ID) = client.ID)))
			' From a second copy, to the running one.
			StartRpcServer()
			Try
				Dim dealerId As Integer
				Using uow = DataModule.CreateSession()
					Dim dealer As New Dealer(uow) With {.TradingName = "Link dealer " & Guid.NewGuid().ToString("N")}
					uow.CommitChanges()
					dealerId = dealer.ID
				End Using
				' Run on another thread so the UI thread stays free to open the form while WaitFor
				' polls; the upper-case scheme must be accepted too.
				Dim handed = Task.Run(Function() ClientRpcProxy.TryProcessUrl($"PRIRIVEL://bms/dealer/{dealerId}"))
				Assert.True(ui.WaitFor(Function() handed.IsCompleted) AndAlso handed.Result)
				Assert.True(ui.WaitFor(Function() Program.OpenForms.OfType(Of frmDealer)().Any(Function(f) CInt(f.ID) = dealerId)))
				' A link without a number is reported as an error, and the running copy goes on.
				handed = Task.Run(Function() ClientRpcProxy.TryProcessUrl("pririvel://bms/sale/x"))
				Assert.True(ui.WaitFor(Function() handed.IsCompleted))
				Assert.True(ui.WaitFor(Function() ui.Messages.Any(Function(m) m.StartsWith("An unexpected error occurred"))))
				' A link of another scheme is refused at once.
				Assert.False(ClientRpcProxy.TryProcessUrl("http://example/sale/1"))
			Finally
				Program.RpcServer.Stop()
			End Try
		End Using
	End Sub

	<Fact>
	Public Sub I2_TheToolSessionNeedsItsServerSettingsThenConnectsAndKeepsItsResolution()
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			' The short unique folder name also serves as the remote session's user name.
			Dim tool As New QuoteToolInfo With {.ID = 1, .Title = "TBS Tool", .FolderLocation = "tool" & Guid.NewGuid().ToString("N").Substring(0, 6)}
			Using uow = DataModule.CreateSession()
				Dim setting = uow.GetSetting()
				' The server setting is cleared so that the form refuses to open.
				setting.TBSPricingToolServer = Nothing
				uow.CommitChanges()
			End Using
			' Opens the tool's form with the tool and an empty action collection; it is reused for
			' each opening below.
			Dim open = Function() DefaultFormHandler.Handler.OpenForm(Of frmPritetroRDP)(True, Function(frm) True, , New Object() {tool, New FormActionCollection})
			open()
			' Without the server setting, the form reports the missing setting and closes.
			Assert.True(ui.WaitFor(Function() ui.Messages.Contains("BMS TBS Pricing Tool Server setting Is missing, please contact support")), String.Join(" | ", ui.Messages))
			Assert.True(ui.WaitFor(Function() Not Program.OpenForms.OfType(Of frmPritetroRDP)().Any(Function(f) f.Visible)), "still open")
			Using uow = DataModule.CreateSession()
				Dim setting = uow.GetSetting()
				setting.TBSPricingToolServer = "tbs.localhost"
				setting.TBSPricingToolServerDomain = "TBS"
				setting.TBSPricingToolImportFolder = "import"
				setting.TBSPricingToolShellPath = "C:\TBS\shell.exe"
				uow.CommitChanges()
			End Using
			' Cleared so that the next opening stores its first resolution without asking.
			Program.Settings.Client.RDPResolution = Nothing
			Dim form = open()
			Assert.True(ui.WaitFor(Function() form.Visible))
			Dim rdp = LoginTests.Find(Of AxMSTSCLib.AxMsRdpClient7NotSafeForScripting)(form)
			Assert.Equal(1S, rdp.Connected)
			Assert.Equal("tbs.localhost", rdp.Server)
			Assert.Equal("TBS", rdp.Domain)
			Assert.Equal(tool.FolderLocation, rdp.UserName)
			' The start program is the quoted shell path, followed by /OrderEnabled and the
			' fixture user's name.
			Assert.Equal($"""C:\TBS\shell.exe"" /OrderEnabled /user:{BmsServerFixture.UserName}", rdp.SecuredSettings.StartProgram)
			' The first resolution is kept silently; a change asks for a restart of the session.
			form.luResolution.EditValue = form.luResolution.Properties.DataSource(2)
			form.btnSetCurrent.PerformClick()
			Dim saved = Program.Settings.Client.RDPResolution
			' Resolutions are stored as "<width> x <height>".
			Assert.Matches("^\d+ x \d+$", saved)
			Assert.Contains("Preference saved, please close and reopen the TBS Pricing Tool to use this setting", ui.Messages)
			' Reloading the settings file checks that the choice was written to disk, not only
			' held in memory.
			Dim reloaded = XmlClientSettingStore.Load(Path.Combine(Paths.DataPathsModule.GetBaseStoragePath(), "pririVel.settingdata"))
			Assert.Equal(saved, reloaded.Client.RDPResolution)
			' Download Files from server lists the tool's folder on the server, each row drawn with its icon.
			Dim folder = Path.Combine(Server.Folder, "data", "files", "Pritetro", tool.FolderLocation)
			Directory.CreateDirectory(Path.Combine(folder, "Quotes"))
			File.WriteAllText(Path.Combine(folder, "prices.txt"), "prices")
			Dim listed As String() = Nothing
			' Acts once the browser lists both rows; drawing the grid to a bitmap makes every row
			' paint with its icon before the names are read and sorted.
			Using browser As New Answerer(Function(f) TypeOf f Is frmTSFileBrowser AndAlso DirectCast(f, frmTSFileBrowser).GridView1.DataRowCount = 2,
										  Sub(f)
											  Dim b = DirectCast(f, frmTSFileBrowser)
											  Dim grid = GridDriver.AllControls(b.GridControl1).OfType(Of DataGridView).First()
											  Using picture As New Bitmap(grid.Width, grid.Height)
												  grid.DrawToBitmap(picture, New Rectangle(Point.Empty, grid.Size))
											  End Using
											  listed = {0, 1}.Select(Function(h) CStr(b.GridView1.GetRowCellValue(h, b.colName))).OrderBy(Function(n) n).ToArray()
											  b.Close()
										  End Sub)
				form.SimpleButton1.PerformClick()
				browser.Check()
			End Using
			Assert.Equal({"prices.txt", "Quotes"}, listed)
			form.Close()
			' The session logs into the site's own server domain, and a long tool title is cut short on the label.
			Using uow = DataModule.CreateSession()
				' The domain setting is changed between openings, and the next session must log
				' into the new domain.
				uow.GetSetting().TBSPricingToolServerDomain = "PRICING"
				uow.CommitChanges()
			End Using
			tool.Title = "TBS Pricing Tool for Dealers"
			form = open()
			Assert.True(ui.WaitFor(Function() form.Visible))
			Assert.Equal("PRICING", LoginTests.Find(Of AxMSTSCLib.AxMsRdpClient7NotSafeForScripting)(form).Domain)
			' A long tool title is cut and ends with " ...".
			Assert.Equal("TBS Pricing Tool ...", form.ToolLabel.Text)
			' A dropped file that cannot be read is reported, not dropped silently.
			Dim missing = Path.Combine(Server.Folder, "missing-drop.txt")
			' A file path that does not exist is dropped on the remote control through its
			' Protected OnDragDrop, with file-drop data.
			GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(LoginTests.Find(Of AxMSTSCLib.AxMsRdpClient7NotSafeForScripting)(form),
				{New DragEventArgs(New DataObject(DataFormats.FileDrop, {missing}), 0, 20, 40, DragDropEffects.Copy, DragDropEffects.Copy)})
			Assert.True(ui.WaitFor(Function() ui.Messages.Any(Function(m) m.StartsWith("BMS could not upload the dropped file") AndAlso m.Contains("missing-drop.txt"))), String.Join(" | ", ui.Messages))
			form.Close()
		End Using
	End Sub

	<Fact>
	Public Sub I3_TheTestExceptionIsReportedWithTheUserAndUptime()
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Assert.True(ui.WaitFor(Function() main.mnuDoTestException.Visibility <> DevExpress.XtraBars.BarItemVisibility.Never))
			' PerformClick throws the test exception straight away, so it is caught and passed on
			' by hand.
			Dim thrown = Assert.Throws(Of Exception)(Sub() main.mnuDoTestException.PerformClick())
			' The message loop hands an error of a menu click to Application.OnThreadException.
			Application.OnThreadException(thrown)
			Assert.True(ui.WaitFor(Function() ui.Messages.Any(Function(m) m.Contains("This was a test exception"))), String.Join(" | ", ui.Messages))
			Dim message = ui.Messages.First(Function(m) m.Contains("This was a test exception"))
			Assert.StartsWith("An unexpected error occurred", message)
			' The report's path follows "saved to " (9 characters) in the message.
			Dim report = File.ReadAllText(message.Substring(message.IndexOf("saved to ") + 9).Trim())
			' The report names the fixture user by ID and name.
			Assert.Contains($"Current User: #{Server.UserId} - {BmsServerFixture.UserName}", report)
			Assert.Contains("Uptime: ", report)
		End Using
	End Sub
End Class
