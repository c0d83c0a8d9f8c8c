Imports System.IO
Imports Belnorex.Communication
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports DevExpress.XtraBars

' A1, A3, A5-A7: the start form's other ways; B1-B20: frmMain's own jobs and the menu items it joins.
<Collection("server")>
Public Class MainWindowTests
	''' <summary>
	''' Fixture shared with LoginTests through the "server" collection.
	''' </summary>
	Private ReadOnly Server As BmsServerFixture

	Public Sub New(server As BmsServerFixture)
		Me.Server = server
	End Sub

	' Closes frmMain, answering Yes to its question.
	Private Shared Sub CloseMain(ui As UiDriver, main As frmMain)
		' Any question frmMain asks while closing is answered Yes, so the close goes ahead.
		ui.Answer = Function(text) DialogResult.Yes
		main.Close()
		' Either disposal or hiding counts as closed; the result is not asserted.
		ui.WaitFor(Function() main.IsDisposed OrElse Not main.Visible, 5)
		' ?. skips the dispose when no client exists.
		CurrentBmsClient?.Dispose()
	End Sub

	''' <summary>
	''' Polls Application.OpenForms for the most recently opened form of type T; the lambda stores
	''' it in found, so the caller gets the same form WaitFor saw. If none opens, the test fails
	''' with the messages shown so far.
	''' </summary>
	Private Shared Function Opened(Of T As Form)(ui As UiDriver) As T
		Dim found As T = Nothing
		Assert.True(ui.WaitFor(Function()
								   found = Application.OpenForms.OfType(Of T)().LastOrDefault()
								   Return found IsNot Nothing
							   End Function), String.Join(" | ", ui.Messages))
		Return found
	End Function

	' Clicks an item through its link in a menu of frmMain.
	Private Shared Sub ClickIn(menu As BarSubItem, item As BarItem)
		' Checks the item is linked in that menu before clicking, so each test also proves where
		' the item sits and not only that it works.
		Assert.Contains(menu.ItemLinks.Cast(Of BarItemLink)(), Function(l) l.Item Is item)
		item.PerformClick()
	End Sub

	' A mouse click on a control (also in the auto-hidden tools panel, where PerformClick does nothing).
	Private Shared Sub ClickOn(c As Control)
		' Calls the protected Control.OnClick through reflection, which raises Click without the
		' control needing to be shown or reachable by the mouse.
		GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
	End Sub

	' Types text into a menu box's editor and presses Enter, as in the menu.
	Private Shared Sub EnterIn(item As BarEditItem, text As String)
		' CreateEditor builds a fresh editor from the item's repository settings; the text goes
		' into that editor, then Enter is sent through the protected OnKeyDown.
		Dim editor = item.Edit.CreateEditor()
		editor.EditValue = text
		GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(editor, {New KeyEventArgs(Keys.Enter)})
	End Sub

	<Fact>
	Public Sub A1_ALaunchLinkWithNoOtherCopyIsKeptAndDebugIsRead()
		Program.OpenArgs = {"pririvel://sale/7", "/debug"}
		' Cleared first, so the assertion below passes only if constructing the startup manager
		' reads the link from OpenArgs.
		Program.UrlToProcess = String.Empty
		Try
			' The link and "/debug" are read while the manager is constructed.
			Program.Startup = New Startup.StartupManager()
			Assert.Equal("pririvel://sale/7", Program.UrlToProcess)
			Assert.True(Program.IsDebugging)
		Finally
			' Resets the globals even on failure, so later tests start neither in debug nor with a
			' pending link.
			Program.IsDebugging = False
			Program.UrlToProcess = String.Empty
			Program.OpenArgs = New String() {}
		End Try
	End Sub

	<Fact>
	Public Sub A5_ATokenFromTheServerResetsThePassword()
		Server.Login()
		' Six hex characters of a new GUID make the username unique, so repeated runs against the
		' same database do not clash.
		Dim name = "reset" & Guid.NewGuid().ToString("N").Substring(0, 6)
		' The user is inserted directly with a known password; the login below deliberately uses
		' another one.
		CurrentBmsClient.DataStore.ExecuteNonQuery("INSERT INTO tblUser (Username, Password, Fullname, AllowLogin, Inactive, EmailAddress) VALUES (@p0, 'Old-pass-77', 'Reset Test', 1, 0, 'reset@example.test')",
			New Dictionary(Of String, Object) From {{"@p0", name}})
		Using ui As New UiDriver, form = LoginTests.StartForm(ui)
			Dim login = LoginTests.Find(Of ctlLogin)(form)
			Server.TypeLogin(login, name, "forgotten")
			Assert.True(ui.WaitFor(Function() ui.Messages.Count > 0))
			' Uses EndsWith because the refusal text has a prefix before this part.
			Assert.EndsWith("please check your credentials and try again", ui.Messages(0))
			' Clicking the label switches the start form to its forgotten-password page.
			ClickOn(login.HyperlinkLabelControl1)
			Dim page = LoginTests.Find(Of ctlForgotPassword)(form)
			Assert.NotNull(page)
			' The page is expected to carry over the username typed on the login page.
			Assert.Equal(name, page.txtUsername.EditValue)
			page.btnSendToken.PerformClick()
			Assert.True(ui.WaitFor(Function() ui.Messages.Any(Function(m) m.StartsWith("Auth token succesfully sent via Email"))), String.Join(" | ", ui.Messages))
			' Reads the token from the server's log: the digits after "token for '<name>': ". The
			' name goes into the pattern unescaped, which works because "reset" plus hex
			' characters holds no regex metacharacters.
			Dim token = Text.RegularExpressions.Regex.Match(File.ReadAllText(Path.Combine(Server.Folder, "data", "server.log")), "token for '" & name & "': (\d+)").Groups(1).Value
			page.txtToken.EditValue = token
			page.txtPassword.EditValue = "New-pass-88"
			' The confirmation differs on purpose; the refusal is asserted without waiting, so it
			' must appear during the click itself.
			page.txtConfirmPassword.EditValue = "New-pass-89"
			page.btnResetPassword.PerformClick()
			Assert.Contains("The passwords you entered do not match", ui.Messages)
			page.txtConfirmPassword.EditValue = "New-pass-88"
			page.btnResetPassword.PerformClick()
			Assert.True(ui.WaitFor(Function() ui.Messages.Contains("Password changed successfully")), String.Join(" | ", ui.Messages))
			' After the change the start form is expected to return to the login page, where the
			' new password must connect.
			Assert.True(ui.WaitFor(Function() LoginTests.Find(Of ctlLogin)(form) IsNot Nothing))
			Server.TypeLogin(LoginTests.Find(Of ctlLogin)(form), name, "New-pass-88")
			Assert.True(ui.WaitFor(Function() form.IsConnected), String.Join(" | ", ui.Messages))
		End Using
	End Sub

	<Fact>
	Public Sub A7_CancelOnTheLoginPageEndsTheStart()
		Using ui As New UiDriver, form = LoginTests.StartForm(ui)
			' Cancel on the login page must end the start without a connection.
			LoginTests.Find(Of ctlLogin)(form).btnCancel.PerformClick()
			Assert.True(ui.WaitFor(Function() form.IsCancelled))
			Assert.False(form.IsConnected)
		End Using
	End Sub

	<Fact>
	Public Sub B1_LogoutAsksThenClosesForANewLogin()
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			' Cleared first, so the final check proves the logout set ReRun.
			Program.ReRun = False
			' No to the exit question must leave frmMain open.
			ui.Answer = Function(text) DialogResult.No
			main.mnuExit.PerformClick()
			Assert.Contains("Are you sure you wish to close BMS?", ui.Messages)
			Assert.True(main.Visible)
			' Two untouched sales, a client and a partner open; the client and the partner changed: each form holding changes is asked about once.
			Dim forms As New List(Of Form)
			Using s = DataModule.CreateSession()
				' Two untouched sales, a new client and a new partner, committed together so every
				' record has an ID for its detail form.
				Dim records As New List(Of BaseObject) From {New Sale(s), New Sale(s), New Entity(s) With {.TradingName = "B1 client"}, New Dealer(s) With {.TradingName = "B1 partner"}}
				s.CommitChanges()
				For Each r In records
					forms.Add(xUi.DefaultFormHandler.Handler.OpenDetailForm(r.GetType(), r.ID, Nothing))
					' Waits for each form as it opens; forms.Last() is the form just added.
					Assert.True(ui.WaitFor(Function() forms.Last().Visible))
				Next
			End Using
			' Editing the client and the partner makes only forms 2 and 3 hold changes.
			CType(forms(2), xWinClient.frmClient).LegalNameEdit.EditValue = "B1 changed"
			CType(forms(3), xWinClient.frmDealer).TradingNameEdit.EditValue = "B1 changed"
			' Clears earlier messages so the count below sees only the logout's questions.
			ui.Messages.Clear()
			' No to each save question, Yes to everything else, so the logout goes ahead and the
			' edits are thrown away.
			ui.Answer = Function(text) If(text = "Do you wish to save your changes?", DialogResult.No, DialogResult.Yes)
			ClickIn(main.mnuMenu, main.mnuLogout)
			Assert.True(ui.WaitFor(Function() main.IsDisposed OrElse Not main.Visible))
			' Exactly two save questions: one for each changed form, none for the untouched sales.
			Assert.Equal(2, ui.Messages.Where(Function(m) m = "Do you wish to save your changes?").Count())
			Assert.True(forms.All(Function(f) f.IsDisposed))
			Assert.True(Program.ReRun)
			Program.ReRun = False
			' The logout closes frmMain but the test still disposes the global client itself.
			CurrentBmsClient.Dispose()
		End Using
	End Sub

	<Fact>
	Public Sub B2_ClearCacheAsksThenRebuildsTheMenus()
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			ui.Answer = Function(text) DialogResult.Yes
			ClickIn(main.mnuOptions, main.mnuClearCache)
			' EndsWith because text comes before the question.
			Assert.Contains(ui.Messages, Function(m) m.EndsWith("Are you sure you wish to clear the cache?"))
			' After the menus are rebuilt, the user label must still end with "(SU)".
			Assert.EndsWith("(SU)", main.CurrentUserLabel.Caption)
			CloseMain(ui, main)
		End Using
	End Sub

	<Fact>
	Public Sub B8_MyDetailsOpenOnTheCurrentUser()
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			ClickIn(main.mnuMenu, main.mnuUserCurrentOpen)
			Dim form = Opened(Of frmUser)(ui)
			' The opened user form must hold the logged-in fixture user.
			Assert.Equal(Server.UserId, form.User.ID)
			CloseMain(ui, main)
		End Using
	End Sub

	<Fact>
	Public Sub B13_ReminderManagerOpens()
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			Dim noteId As Integer
			Using s = DataModule.CreateSession()
				' Unique names keep this client and partner apart from records left by other runs.
				Dim sale As New Sale(s) With {.Client = New Entity(s) With {.TradingName = UiDriver.Unique("B13"), .Dealer = New Dealer(s) With {.TradingName = UiDriver.Unique("B13")}}}
				' A plain note is saved and committed before the reminder note, so selecting the
				' reminder below is not simply the first note.
				sale.Notes.Add(New Note(s) With {.Notes = "B13 first"})
				sale.Save()
				s.CommitChanges()
				' Due now and assigned to the fixture user, so the reminder manager lists it.
				Dim note As New Note(s) With {.Notes = "B13", .ReminderDue = Date.Now, .ReminderFor = s.GetObjectByKey(Of User)(Server.UserId)}
				sale.Notes.Add(note)
				s.CommitChanges()
				noteId = note.ID
			End Using
			ClickIn(main.mnuMenu, main.mnuReminderManager)
			Dim reminders = Opened(Of frmReminderManager)(ui).GridNoteReminders1
			Dim table = AllControls(reminders).OfType(Of DataGridView).Single()
			Dim row As DataGridViewRow = Nothing
			Assert.True(ui.WaitFor(Function()
									   ' Each row's Tag holds its Note; polls until the new note's
									   ' row is loaded.
									   row = table.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) CType(r.Tag, Note).ID = noteId)
									   Return row IsNot Nothing
								   End Function))
			' Making a cell current selects that row for the Edit button.
			table.CurrentCell = row.Cells(0)
			AllControls(reminders).OfType(Of ToolStrip).Single().Items.Cast(Of ToolStripItem).Single(Function(i) i.Text = "Edit").PerformClick()
			' A sale's reminder opens the sale on its notes tab, the note selected.
			Dim form = Opened(Of frmSale)(ui)
			Assert.True(ui.WaitFor(Function() form.Sale IsNot Nothing))
			Assert.Equal(form.tabNotesSale.Name, form.tabgroupMain.SelectedTabPage.Name)
			Assert.Equal(noteId, CType(form.GridSaleNotes.SelectedRecord, Note).ID)
			CloseMain(ui, main)
		End Using
	End Sub

	<Fact>
	Public Sub B16_RemoteSupportFallsBackToItsMessage()
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			ClickIn(main.mnuHelp, main.BarButtonItem5)
			' Opening the web link fails here, and the item falls back to showing a message that
			' starts with the link.
			Assert.Contains(ui.Messages, Function(m) m.StartsWith("Unable to start default web client to run: https://get.teamviewer.com/examplesupport"))
			' No mail program here: the item's mailto start is what fails.
			Assert.Throws(Of ComponentModel.Win32Exception)(Sub() ClickIn(main.mnuHelp, main.mnuRequestSupport))
			CloseMain(ui, main)
		End Using
	End Sub

	' The user's own dealer is checked, and no other partner.
	<Fact>
	Public Sub B19_MyDealerHealthChecksTheUsersDealerAlone()
		Server.Login()
		Dim name = UiDriver.Unique("Own dealer")
		' Sets the user's dealer, or clears it when title is Nothing, commits, then clears the
		' security system's user cache after the change.
		Dim setDealer = Sub(title As String)
							Using s = DataModule.CreateSession()
								s.GetObjectByKey(Of User)(Server.UserId).Dealer = If(title Is Nothing, Nothing, New Dealer(s) With {.TradingName = title})
								s.CommitChanges()
							End Using
							Security.SecuritySystem.ClearUserCache()
						End Sub
		' A dealer with a unique name, so every row can be matched to it by name.
		setDealer(name)
		Try
			Using ui As New UiDriver
				Dim main = Server.OpenMain(ui)
				ClickIn(main.mnuMenu, main.BarButtonItem8)
				Dim grid = AllControls(Opened(Of frmDealerHealth)(ui)).OfType(Of DataGridView).Single()
				Assert.True(ui.WaitFor(Function() grid.Rows.Count > 0, 10))
				' Every row's first cell must be this dealer's name; any other partner's row
				' fails.
				Assert.All(grid.Rows.Cast(Of DataGridViewRow), Sub(r) Assert.Equal(name, CStr(r.Cells(0).Value)))
				CloseMain(ui, main)
			End Using
		Finally
			' CloseMain disposed the client, so the fixture logs in again before setDealer opens a
			' data session.
			Server.Login()
			setDealer(Nothing)
		End Try
	End Sub

	<Fact>
	Public Sub B20_PartnerHubOpens()
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			main.btnPartnerHub.PerformClick()
			Opened(Of frmUserPortal)(ui)
			CloseMain(ui, main)
		End Using
	End Sub

	<Fact>
	Public Sub B3_SaleNumberOpensTheSale()
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			Dim id As Integer
			Using s = DataModule.CreateSession()
				' A GUID in the client's name keeps the sale unique across runs.
				Dim sale As New Sale(s) With {.Client = New Entity(s) With {.TradingName = "B3 " & Guid.NewGuid().ToString("N")}}
				sale.Save()
				s.CommitChanges()
				id = sale.ID
			End Using
			' EnterIn bypasses the menu, so the menu placement is checked separately here.
			Assert.Contains(main.mnuSales.ItemLinks.Cast(Of BarItemLink)(), Function(l) l.Item Is main.mnuSaleOpen)
			' "S1" is not a number and must be refused before any lookup.
			EnterIn(main.mnuSaleOpen, "S1")
			Assert.Contains("Invalid Sale File number, please re-enter", ui.Messages)
			' A number with no sale behind it gets its own message.
			EnterIn(main.mnuSaleOpen, "999999")
			Assert.Contains(ui.Messages, Function(m) m.StartsWith("Sale 999999 does not seem to exist"))
			EnterIn(main.mnuSaleOpen, CStr(id))
			Dim form = Opened(Of frmSale)(ui)
			Assert.True(ui.WaitFor(Function() form.Sale IsNot Nothing))
			Assert.Equal(id, form.Sale.ID)
			CloseMain(ui, main)
		End Using
	End Sub

	<Fact>
	Public Sub B4_JobNumberOpensTheJob()
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			Dim id As Integer
			Using s = DataModule.CreateSession()
				' The client name is made unique with a GUID, as in B3.
				Dim job As New Job(s) With {.Client = New Entity(s) With {.TradingName = "B4 " & Guid.NewGuid().ToString("N")}, .ClientContact = "Kim"}
				job.Save()
				s.CommitChanges()
				id = job.ID
			End Using
			' "J1" is not a number and must be refused.
			EnterIn(main.mnuJobOpen, "J1")
			Assert.Contains("Invalid Job number, please re-enter", ui.Messages)
			EnterIn(main.mnuJobOpen, CStr(id))
			Dim form = Opened(Of frmJob)(ui)
			Assert.True(ui.WaitFor(Function() form.Job IsNot Nothing))
			Assert.Equal(id, form.Job.ID)
			CloseMain(ui, main)
		End Using
	End Sub

	<Fact>
	Public Sub B9_MapShows()
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			main.btnMap.PerformClick()
			' The map button must show the form held in MapForm.
			Assert.True(ui.WaitFor(Function() main.MapForm.Visible))
			CloseMain(ui, main)
		End Using
	End Sub

	<Fact>
	Public Sub B10_B11_ToolsPanelListsLinksAndOpensItsSettings()
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			Dim title = "B10 " & Guid.NewGuid().ToString("N")
			Using s = DataModule.CreateSession()
				' A link tool with a unique title, so the panel's list can be searched for it.
				Call New QuoteTool(s) With {.Title = title, .FileName = "https://tools.example/", .ToolType = QuoteTool.ToolTypeEnum.ToolLink}.Save()
				s.CommitChanges()
			End Using
			' Finds a header button of the tools panel by its caption; First throws when no button
			' has that caption.
			Dim header = Function(caption As String) AllControls(main.pnlTools).OfType(Of Button)().First(Function(b) b.Text = caption)
			' ClickOn is used because the panel is auto-hidden at this point.
			ClickOn(header("Refresh"))
			' The refreshed data source must hold the new tool before the panel is even shown.
			Assert.Contains(CType(main.gcTools.DataSource, IEnumerable).Cast(Of QuoteTool)(), Function(t) t.Title = title)
			' Slides the panel out so its cards are created and can be searched for labels.
			main.pnlTools.ShowSliding()
			Assert.True(ui.WaitFor(Function() AllControls(main.gcTools).OfType(Of Label)().Any(Function(l) l.Text = title)), "no card shows the tool's title")
			ClickOn(header("Settings"))
			Opened(Of frmAdminTools)(ui)
			CloseMain(ui, main)
		End Using
	End Sub

	<Fact>
	Public Sub B12_MyRemindersCountShowsInThePanel()
		' Logs in first so the reminders can be saved before frmMain opens.
		Server.Login()
		Dim remind = Sub()
						 Using s = DataModule.CreateSession()
							 Call New Note(s) With {.Notes = "B12", .ReminderDue = Date.Now, .ReminderFor = s.GetObjectByKey(Of User)(Server.UserId)}.Save()
							 s.CommitChanges()
						 End Using
					 End Sub
		' Three reminders due now, so the panel's count is at least three.
		remind() : remind() : remind()
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			' Index 14 is the first character after "My Reminders (", which is 14 characters long;
			' the wait ends once a digit stands there.
			Assert.True(ui.WaitFor(Function() main.ReminderPanel.Text.StartsWith("My Reminders (") AndAlso Char.IsDigit(main.ReminderPanel.Text(14))), main.ReminderPanel.Text)
			' For "My Reminders (7)", Substring(14) gives "7)", and trimming ")" leaves 7.
			Dim count = CInt(main.ReminderPanel.Text.Substring(14).TrimEnd(")"c))
			' frmMain's poll timer, made to poll now: a poll that finds the same number re-arms it.
			Dim timer = CType(GetType(frmMain).GetProperty("ReminderTimer", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(main), Timers.Timer)
			' A 100 ms interval makes the timer fire almost at once instead of waiting for the
			' regular poll.
			timer.Interval = 100
			' A poll that finds the same count is expected to set the interval back to five
			' minutes and keep the timer enabled.
			Assert.True(ui.WaitFor(Function() timer.Enabled AndAlso timer.Interval = TimeSpan.FromMinutes(5).TotalMilliseconds))
			remind()
			' Shortens the interval again so the poll that sees the new reminder runs at once.
			timer.Interval = 100
			Assert.True(ui.WaitFor(Function() main.ReminderPanel.Text = $"My Reminders ({count + 1})"), main.ReminderPanel.Text)
			' The callback grid must list as many rows as the panel's count.
			Assert.Equal(count + 1, main.GridCallbackManager1.Controls.OfType(Of DataGridView).Single().Rows.Count)
			CloseMain(ui, main)
		End Using
	End Sub

	' Each display option is saved and holds after a restart: the settings are read again from the file
	' (and the user's row), the appearance is loaded as each run does, and a new frmMain shows them.
	<Fact>
	Public Sub B14_DisplayOptionsAreSavedAndHoldAfterARestart()
		' The client settings file that the display options are saved to and read back from.
		Dim file = Path.Combine(Paths.DataPathsModule.GetBaseStoragePath(), "pririVel.settingdata")
		' An item counts as hidden when its link in barMain is not visible; First throws if
		' barMain has no link to it.
		Dim hidden = Function(main As frmMain, item As BarItem) Not main.barMain.ItemLinks.First(Function(l) l.Item Is item).Visible
		' Opens the sale and waits until its title no longer ends with "loading...", so the
		' finished title is returned.
		Dim saleTitle = Function(ui As UiDriver, id As Integer)
							xUi.DefaultFormHandler.Handler.OpenDetailForm(Of Sale)(id, Nothing)
							Dim form = Opened(Of frmSale)(ui)
							Assert.True(ui.WaitFor(Function() form.Sale IsNot Nothing AndAlso Not form.Text.EndsWith("loading...")))
							Return form.Text
						End Function
		Dim saleId As Integer
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			main.btnFontLarge.Down = True
			Assert.False(main.btnFontNormal.Down)
			' The file already holds font size 1 right after pressing Large, so the choice is
			' saved at once.
			Assert.Equal(1, Core.Setting.XmlClientSettingStore.Load(file).Client.FontSize)
			main.btnFontLarge.Down = False
			' Releasing the pressed font button leaves it down: one of the two always stays
			' pressed.
			Assert.True(main.btnFontLarge.Down)
			main.btnFontNormal.Down = True
			' Pressing Normal releases Large.
			Assert.False(main.btnFontLarge.Down)
			Using s = DataModule.CreateSession()
				Dim dealer As New Dealer(s) With {.TradingName = UiDriver.Unique("B14")}
				Dim sale As New Sale(s) With {.Client = New Entity(s) With {.TradingName = dealer.TradingName, .Dealer = dealer}, .Status = New SaleStatus(s) With {.Title = dealer.TradingName}}
				' The sale gets a client, a status and an assigned dealer, so its detail form can
				' open it.
				sale.AssignDealer(dealer, Nothing)
				s.CommitChanges()
				saleId = sale.ID
			End Using
			' With full titles the sale form's title begins "Sale ".
			Assert.StartsWith("Sale ", saleTitle(ui, saleId))
			main.mnuTabUseShortTitles.PerformClick()
			' The already open sale form switches to the short "SF " title as soon as the option
			' is pressed.
			Assert.StartsWith("SF ", Opened(Of frmSale)(ui).Text)
			main.mnuFormHideHeaders.PerformClick()
			main.mnuHideMenuMap.PerformClick()
			main.mnuHideMenuInventory.PerformClick()
			' The skin item is found by its caption in the skin menu.
			main.SkinMenu.ItemLinks.First(Function(l) l.Item.Caption = "The Bezier").Item.PerformClick()
			CloseMain(ui, main)
		End Using
		' Reads the settings back from the file and loads the appearance as startup does, so the
		' second frmMain sees only what was saved to disk.
		Program.Settings = Core.Setting.XmlClientSettingStore.Load(file)
		Startup.StartupManager.LoadAppearanceSettings()
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			Try
				Assert.Equal("The Bezier", DevExpress.LookAndFeel.UserLookAndFeel.Default.ActiveSkinName)
				Assert.True(main.mnuTabUseShortTitles.Down)
				Assert.StartsWith("SF ", saleTitle(ui, saleId))
				Assert.True(main.mnuFormHideHeaders.Checked)
				Assert.False(xUi.BaseForm.ShowHeader)
				' Only the two chosen items are hidden; Reports stays visible.
				Assert.True(hidden(main, main.btnMap) AndAlso hidden(main, main.mnuInventory))
				Assert.False(hidden(main, main.mnuReports))
			Finally
				' Puts every changed option back and saves, so later tests start with the usual
				' display.
				For Each item In {main.mnuTabUseShortTitles, main.mnuHideMenuMap, main.mnuHideMenuInventory}
					item.Down = False
				Next
				main.mnuFormHideHeaders.Checked = False
				DevExpress.LookAndFeel.UserLookAndFeel.Default.SetSkinStyle("Office 2016 Colorful")
				Program.Settings.Save()
				CloseMain(ui, main)
			End Try
		End Using
	End Sub

	<Fact>
	Public Sub B18_ProductCatalogShows()
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			ClickIn(main.mnuSales, main.BarButtonItem7)
			Assert.True(ui.WaitFor(Function() Application.OpenForms.Cast(Of Form).Any(Function(f) f.Text = "Vendor Service Product Catalogue")))
			CloseMain(ui, main)
		End Using
	End Sub

	' A3: a second server that expects a newer client; No cancels the login, Yes downloads its installer.
	<Fact>
	Public Sub A3_ANewerServerVersionOffersTheUpdateAndDownloadsIt()
		Dim folder = Path.Combine(Server.Folder, "a3")
		' Each listener bound to port 0 is given a free port by the system; the ports are read and
		' the listeners stopped so the second server can bind to them.
		Dim listeners = Enumerable.Range(0, 3).Select(Function(i) New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)).ToList()
		listeners.ForEach(Sub(l) l.Start())
		Dim ports = listeners.Select(Function(l) CType(l.LocalEndpoint, Net.IPEndPoint).Port).ToList()
		listeners.ForEach(Sub(l) l.Stop())
		Dim httpPort = ports(0)
		Directory.CreateDirectory(Path.Combine(folder, "data", "updates"))
		' The fake installer holds this run's HTTP port, so the file copied to the temp folder
		' below can be told apart from copies left by earlier runs.
		File.WriteAllText(Path.Combine(folder, "data", "updates", "BmsSetup.exe"), "not a program " & httpPort)
		Call New XElement("BmsServerSettings", New XElement("HttpPort", httpPort), New XElement("SettingsPort", ports(1)), New XElement("LiteHttpPort", ports(2)),
			New XElement("DataFolder", Path.Combine(folder, "data")), New XElement("ExpectedClientVersion", "99.1.0.0")).Save(Path.Combine(folder, "server.xml"))
		' The server program is found by walking four folders up from the test assembly's folder.
		Dim exe = Path.Combine(Path.GetDirectoryName(GetType(BmsServerFixture).Assembly.Location), "..", "..", "..", "..", "stubs", "BmsServer", "bin", "Debug", "BmsServer.exe")
		Using other = Process.Start(New ProcessStartInfo("mono", $"""{exe}"" --settings ""{Path.Combine(folder, "server.xml")}""") With {.UseShellExecute = False})
			Try
				Dim site = New Core.Setting.MemoryRemoteSiteSetting With {.Title = "A3", .DbCode = "A3", .Http = New Core.Setting.RemoteEndpointSetting With {.Address = "127.0.0.1", .Port = httpPort},
					.LiteHttp = New Core.Setting.RemoteEndpointSetting With {.Address = "127.0.0.1", .Port = ports(2)}}
				Using ui As New UiDriver, form = LoginTests.StartForm(ui)
					' Waits until the second server accepts connections before logging in.
					Assert.True(ui.WaitFor(Function() PortOpen(httpPort)))
					ui.Answer = Function(text) DialogResult.No
					' Points the login at the second server; the Finally block clears it again.
					Program.LocalRemoteHost = site
					Server.TypeLogin(LoginTests.Find(Of ctlLogin)(form), BmsServerFixture.UserName, "x", "debug")
					Assert.True(ui.WaitFor(Function() form.IsCancelled), String.Join(" | ", ui.Messages))
					' The update offer must be the only message shown before the start cancels.
					Assert.StartsWith("New version (99.1", ui.Messages.Single())
				End Using
				Using ui As New UiDriver, form = LoginTests.StartForm(ui)
					Program.LocalRemoteHost = site
					Server.TypeLogin(LoginTests.Find(Of ctlLogin)(form), BmsServerFixture.UserName, "x", "debug")
					' The downloaded installer is no program here: starting it fails, and the login ends.
					Assert.True(ui.WaitFor(Function() form.IsCancelled), String.Join(" | ", ui.Messages))
					' The second message is checked; the first is the update offer.
					Assert.StartsWith("Cannot connect to BMS Server", ui.Messages(1))
					' The downloaded copy must exist in the temp folder as a *.tmp.exe file, under
					' 100 bytes, holding exactly this run's fake installer text.
					Assert.Contains(Directory.GetFiles(Path.GetTempPath(), "*.tmp.exe"), Function(f) New FileInfo(f).Length < 100 AndAlso File.ReadAllText(f) = "not a program " & httpPort)
				End Using
			Finally
				Program.LocalRemoteHost = Nothing
				' The second server is stopped only if it is still running.
				If Not other.HasExited Then other.Kill()
			End Try
		End Using
	End Sub

	Private Shared Function PortOpen(port As Integer) As Boolean
		' A connection that succeeds means something listens on the port; a SocketException means
		' nothing does.
		Try
			Using c As New Net.Sockets.TcpClient("127.0.0.1", port)
				Return True
			End Using
		Catch ex As Net.Sockets.SocketException
			Return False
		End Try
	End Function

	' Picks the row of the record with the given ID in a search dialog and presses OK.
	Private Shared Sub PickRow(f As frmSelectRecord, id As Integer)
		Dim grid = AllControls(f).OfType(Of DataGridView).Single()
		' The first column holds the record ID; Single throws unless exactly one row has that ID.
		grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells(0).Value) = id).Cells(0)
		' The OK button is found by its text.
		AllControls(f).OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
	End Sub

	<Fact>
	Public Sub B5_PartnerSearchTextOpensTheChosenPartner()
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			' A shared code prefix makes the search match exactly these two partners.
			Dim code = "B5" & Guid.NewGuid().ToString("N").Substring(0, 6)
			Dim ids As New List(Of Integer)
			Using s = DataModule.CreateSession()
				For Each n In {"North", "South"}
					Dim d As New Dealer(s) With {.Code = code & n, .TradingName = code & " " & n}
					d.Save()
					s.CommitChanges()
					ids.Add(d.ID)
				Next
			End Using
			Assert.Contains(main.mnuDealers.ItemLinks.Cast(Of BarItemLink)(), Function(l) l.Item Is main.mnuDealerOpen)
			' The first dialog is closed without a choice, so no partner form may open.
			Using cancel = New WhenShown(Of frmSelectDealer)(Sub(f) f.Close())
				EnterIn(main.mnuDealerOpen, code)
				cancel.Check()
			End Using
			Assert.Empty(Application.OpenForms.OfType(Of xWinClient.frmDealer)())
			Using pick = New WhenShown(Of frmSelectDealer)(Sub(f)
															   ' Both partners must be listed before the second one
															   ' is picked.
															   Assert.Equal(2, AllControls(f).OfType(Of DataGridView).Single().Rows.Count)
															   PickRow(f, ids(1))
														   End Sub)
				EnterIn(main.mnuDealerOpen, code)
				pick.Check()
			End Using
			Dim form = Opened(Of xWinClient.frmDealer)(ui)
			Assert.True(ui.WaitFor(Function() form.Dealer IsNot Nothing))
			' The opened form must hold the picked partner, not the first match.
			Assert.Equal(ids(1), form.Dealer.ID)
			CloseMain(ui, main)
		End Using
	End Sub

	<Fact>
	Public Sub B6_ClientSearchDialogOpensTheChosenClient()
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			Dim name = "B6 " & Guid.NewGuid().ToString("N").Substring(0, 6)
			Dim ids As New List(Of Integer)
			Using s = DataModule.CreateSession()
				For Each n In {"Bakery", "Garage"}
					Dim c As New Entity(s) With {.TradingName = name & " " & n}
					c.Save()
					s.CommitChanges()
					ids.Add(c.ID)
				Next
			End Using
			Using pick = New WhenShown(Of frmSelectClient)(Sub(f)
															   ' Sets the search text and runs the search inside
															   ' the dialog, then picks the first client.
															   f.SearchText = name
															   f.RunSearch()
															   PickRow(f, ids(0))
														   End Sub)
				ClickIn(main.mnuClient, main.mnuClientOpen)
				pick.Check()
			End Using
			Dim form = Opened(Of xWinClient.frmClient)(ui)
			Assert.True(ui.WaitFor(Function() form.Client IsNot Nothing))
			Assert.Equal(ids(0), form.Client.ID)
			CloseMain(ui, main)
		End Using
	End Sub

	<Fact>
	Public Sub B7_RecentItemsReopenTheRecordsIChanged()
		' Logs in so the records can be made before frmMain opens and builds its recent lists.
		Server.Login()
		Dim tag = "B7 " & Guid.NewGuid().ToString("N").Substring(0, 6)
		Dim sale As Sale, dealer As Dealer
		Using s = DataModule.CreateSession()
			sale = New Sale(s) With {.Client = New Entity(s) With {.TradingName = tag}}
			dealer = New Dealer(s) With {.Code = tag, .TradingName = tag}
			sale.Save()
			dealer.Save()
			s.CommitChanges()
		End Using
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			' Finds a recent item whose caption starts with the ID and a space, so ID 42 matches
			' "42 ..." but not "420 ...".
			Dim recent = Function(menu As BarSubItem, id As Integer) menu.ItemLinks.Cast(Of BarItemLink).Select(Function(l) l.Item).FirstOrDefault(Function(i) i.Caption.StartsWith(id & " "))
			Assert.True(ui.WaitFor(Function() recent(main.mnuSales, sale.ID) IsNot Nothing AndAlso recent(main.mnuDealers, dealer.ID) IsNot Nothing AndAlso recent(main.mnuClient, sale.Client.ID) IsNot Nothing))
			' The recent sales item is expected to be shown.
			Assert.Equal(BarItemVisibility.Always, main.mnuSaleRecent.Visibility)
			recent(main.mnuSales, sale.ID).PerformClick()
			Dim saleForm = Opened(Of frmSale)(ui)
			Assert.True(ui.WaitFor(Function() saleForm.Sale IsNot Nothing AndAlso saleForm.Sale.ID = sale.ID))
			recent(main.mnuDealers, dealer.ID).PerformClick()
			Dim dealerForm = Opened(Of xWinClient.frmDealer)(ui)
			Assert.True(ui.WaitFor(Function() dealerForm.Dealer IsNot Nothing AndAlso dealerForm.Dealer.ID = dealer.ID))
			recent(main.mnuClient, sale.Client.ID).PerformClick()
			Dim clientForm = Opened(Of xWinClient.frmClient)(ui)
			Assert.True(ui.WaitFor(Function() clientForm.Client IsNot Nothing AndAlso clientForm.Client.ID = sale.Client.ID))
			CloseMain(ui, main)
		End Using
	End Sub

	<Fact>
	Public Sub B15_CompressWritesTheCompressedCopyOrSaysItFailed()
		Dim folder = Path.Combine(Server.Folder, "b15")
		Directory.CreateDirectory(folder)
		Dim good = Path.Combine(folder, "quote.pdf"), bad = Path.Combine(folder, "broken.pdf")
		' Sets a fallback font resolver only if none is set yet, since the PDF pages below draw
		' text.
		If PdfSharp.Fonts.GlobalFontSettings.FontResolver Is Nothing Then PdfSharp.Fonts.GlobalFontSettings.FontResolver = New PdfSharp.Snippets.Font.FailsafeFontResolver()
		Using doc As New PdfSharp.Pdf.PdfDocument()
			' Writing uncompressed makes the file large, so the compressed copy must come out
			' smaller.
			doc.Options.NoCompression = True
			' Three pages, each with a rectangle and 40 text lines; the compressed copy must keep
			' all three.
			For i = 1 To 3
				Using g = PdfSharp.Drawing.XGraphics.FromPdfPage(doc.AddPage())
					g.DrawRectangle(PdfSharp.Drawing.XBrushes.SteelBlue, 40, 40 * i, 200, 100)
					For l = 1 To 40
						g.DrawString("Quote line " & l & " of page " & i, New PdfSharp.Drawing.XFont("Arial", 10), PdfSharp.Drawing.XBrushes.Black, 40, 160 + 14 * l)
					Next
				End Using
			Next
			doc.Save(good)
		End Using
		File.WriteAllText(bad, "not a pdf")
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			' The chooser hands this file to the open-file dialog only while it is in scope, so
			' the click happens inside the Using.
			Using chooser As New FileChooser(good)
				ClickIn(main.mnuMenu, main.btnCompress)
			End Using
			' The compressed copy is expected beside the source, named with "_compressed".
			Dim result = Path.Combine(folder, "quote_compressed.pdf")
			Assert.True(ui.WaitFor(Function() File.Exists(result) AndAlso New FileInfo(result).Length > 0), String.Join(" | ", ui.Messages))
			' Opening may fail while the file is still being written, so failures are retried
			' until three pages are read.
			Assert.True(ui.WaitFor(Function()
									   Try
										   Return PdfSharp.Pdf.IO.PdfReader.Open(result, PdfSharp.Pdf.IO.PdfDocumentOpenMode.ReadOnly).PageCount = 3
									   Catch ex As Exception
										   Return False
									   End Try
								   End Function))
			Assert.True(New FileInfo(result).Length < New FileInfo(good).Length, New FileInfo(good).Length & " -> " & New FileInfo(result).Length)
			' A text file named .pdf must make the compression fail with its message.
			Using chooser As New FileChooser(bad)
				ClickIn(main.mnuMenu, main.btnCompress)
			End Using
			Assert.True(ui.WaitFor(Function() ui.Messages.Any(Function(m) m.StartsWith("Error occurred, could not compress"))), String.Join(" | ", ui.Messages))
			CloseMain(ui, main)
		End Using
	End Sub

	<Fact>
	Public Sub B17_MyPartnersPricingToolOpensItsSession()
		Server.Login()
		Dim title = "B17 " & Guid.NewGuid().ToString("N").Substring(0, 6)
		' Keeps the user's current dealer so the Finally block can restore it.
		Dim previous As Integer?
		Using s = DataModule.CreateSession()
			Dim me1 = s.GetObjectByKey(Of User)(Server.UserId)
			previous = me1.Dealer?.ID
			Dim dealer As New Dealer(s) With {.Code = title, .TradingName = title}
			' A database tool belonging to the user's new dealer must appear in the menu.
			Call New DealerVendor(s) With {.Dealer = dealer, .PRITETRO = New QuoteTool(s) With {.Title = title, .FileName = "tool.xlsm", .ToolType = QuoteTool.ToolTypeEnum.Database}}.Save()
			' A tool belonging to another dealer must not appear.
			Call New DealerVendor(s) With {.Dealer = New Dealer(s) With {.Code = title & "x", .TradingName = title & " other"}, .PRITETRO = New QuoteTool(s) With {.Title = title & " not mine", .FileName = "other.xlsm"}}.Save()
			me1.Dealer = dealer
			me1.Save()
			Dim setting = s.GetSetting()
			' The pricing tool settings are filled so opening the tool can go ahead.
			setting.TBSPricingToolServer = "tbs.localhost"
			setting.TBSPricingToolServerDomain = "TBS"
			setting.TBSPricingToolImportFolder = "import"
			setting.TBSPricingToolShellPath = "C:\TBS\shell.exe"
			s.CommitChanges()
		End Using
		Try
			Using ui As New UiDriver
				Dim main = Server.OpenMain(ui)
				Dim item = Function(caption As String) main.mnuPRITETRO.ItemLinks.Cast(Of BarItemLink).Select(Function(l) l.Item).FirstOrDefault(Function(i) i.Caption = caption)
				' The menu is filled later, so the test waits for both the dealer's tool and the
				' item for other dealers.
				Assert.True(ui.WaitFor(Function() item(title) IsNot Nothing AndAlso item("Open another dealer tool") IsNot Nothing))
				Assert.Null(item(title & " not mine"))
				Assert.Contains(main.mnuSales.ItemLinks.Cast(Of BarItemLink)(), Function(l) l.Item Is main.mnuPRITETRO)
				item(title).PerformClick()
				Dim form = Opened(Of frmPritetroRDP)(ui)
				Assert.True(ui.WaitFor(Function() form.Visible), String.Join(" | ", ui.Messages))
				Assert.Equal(title, form.QuoteTool.Title)
				CloseMain(ui, main)
			End Using
		Finally
			' CloseMain disposed the client, so the fixture logs in again before restoring the
			' user's dealer.
			Server.Login()
			Using s = DataModule.CreateSession()
				Dim me1 = s.GetObjectByKey(Of User)(Server.UserId)
				' Restores the earlier dealer, or none if the user had none.
				me1.Dealer = If(previous.HasValue, s.GetObjectByKey(Of Dealer)(previous.Value), Nothing)
				me1.Save()
				s.CommitChanges()
			End Using
		End Try
	End Sub

	' frmMain's menu items, each clicked in its menu, open their forms.
	<Theory>
	<InlineData("mnuSales", "mnuSaleMobileMonitor", GetType(frmSaleMobileMonitor))>
	<InlineData("mnuSales", "BarButtonItem6", GetType(frmCallPlanMonitor))>
	<InlineData("mnuSales", "BarButtonItem22", GetType(frmSaleDynamicReport))>
	<InlineData("mnuAccount", "btnAgreementReconciliation", GetType(frmAgreementReconciliation))>
	<InlineData("mnuAccount", "btnMobileReconciliation", GetType(frmMobileReconciliation))>
	<InlineData("mnuMenu", "BarButtonItem34", GetType(frmMyStatistics))>
	<InlineData("BarSubItem2", "BarButtonItem17", GetType(xWinClient.frmAnnouncement))>
	<InlineData("mnuInventory", "BarButtonItem4", GetType(frmPurchaseMonitor))>
	Public Sub MenuItemOpensItsForm(menu As String, item As String, form As Type)
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			' Reads a menu or item by property name through reflection, public or not, so each
			' case can name its members as strings.
			Dim member = Function(name As String) GetType(frmMain).GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(main)
			ClickIn(CType(member(menu), BarSubItem), CType(member(item), BarItem))
			Assert.True(ui.WaitFor(Function() Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType() Is form)), String.Join(" | ", ui.Messages))
			CloseMain(ui, main)
		End Using
	End Sub

	<Fact>
	Public Sub MyStatisticsChartsTheUsersSoldAndLostSales()
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			Dim userId As Integer
			Using s = DataModule.CreateSession()
				' A new user, so the charts count only the three sales made here.
				Dim user As New User(s) With {.Username = "stats" & Guid.NewGuid().ToString("N"), .Fullname = "Stats User"}
				' One sold and closed status, one closed but not sold, and one open status, each
				' given one sale.
				For Each status In {New SaleStatus(s) With {.Title = "Stats won", .IsSold = True, .IsClosed = True}, New SaleStatus(s) With {.Title = "Stats lost", .IsClosed = True}, New SaleStatus(s) With {.Title = "Stats open"}}
					Call New Sale(s) With {.SaleDate = Date.Today, .Status = status, .CreatedBy = user}.Save()
				Next
				s.CommitChanges()
				userId = user.ID
			End Using
			ClickIn(main.mnuMenu, main.BarButtonItem34)
			Dim form = Opened(Of frmMyStatistics)(ui)
			' Selects the new user and runs the report.
			form.luUser.EditValue = userId
			form.SimpleButton1.PerformClick()
			For Each name In {"Sold", "Lost"}
				Dim view = CType(form.ChartControl1.Series("Sale" & name).DataSource, DevExpress.Xpo.XPView)
				' Each series' view is summed over the column named like the series, so Sold and
				' Lost must each total 1; the open sale counts in neither.
				Assert.Equal(1, view.Cast(Of DevExpress.Xpo.ViewRecord)().Sum(Function(r) CInt(r(name))))
			Next
			CloseMain(ui, main)
		End Using
	End Sub

	<Fact>
	Public Sub PurchaseOrderNumberOpensTheOrder()
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			Dim id As Integer
			Using s = DataModule.CreateSession()
				' An empty purchase order is enough to get an ID to open.
				Dim po As New PurchaseOrder(s)
				po.Save()
				s.CommitChanges()
				id = po.ID
			End Using
			Assert.Contains(main.mnuInventory.ItemLinks.Cast(Of BarItemLink)(), Function(l) l.Item Is main.mnuPurchaseOrderOpen)
			' "P1" is not a number and must be refused.
			EnterIn(main.mnuPurchaseOrderOpen, "P1")
			Assert.Contains("Invalid Purchase Order number, please re-enter", ui.Messages)
			EnterIn(main.mnuPurchaseOrderOpen, "999999")
			Assert.Contains(ui.Messages, Function(m) m.StartsWith("Purchase Order 999999 does not seem to exist"))
			EnterIn(main.mnuPurchaseOrderOpen, CStr(id))
			Dim form = Opened(Of xWinClient.frmPurchase)(ui)
			Assert.True(ui.WaitFor(Function() form.Purchase IsNot Nothing))
			Assert.Equal(id, form.Purchase.ID)
			CloseMain(ui, main)
		End Using
	End Sub
End Class
