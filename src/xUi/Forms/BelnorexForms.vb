Imports System.ComponentModel
Imports System.IO
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.Reports
Imports Belnorex.xUi

Namespace Mapping

	''' <summary>A point of the map: a titled address.</summary>
	Public Class BelnorexMapItemBase
		''' <summary>
		''' Plain strings; nothing here turns an address into coordinates.
		''' </summary>
		Public Property Title As String
		Public Property Address As String
	End Class

	''' <summary>A map point standing for a record (client, partner ...).</summary>
	Public Class BelnorexMapItemObjectBase
		Inherits BelnorexMapItemBase
		''' <summary>
		''' FindPosition identifies a point by this type together with the ID.
		''' </summary>
		Public Property ObjectType As Type
		Public Property ID As Integer
	End Class

	''' <summary>
	''' The map of the main window, shown plainly: the list of its points (records with their
	''' addresses); centring selects a point and a route is shown as "from → to". No map provider
	''' is reachable here, so nothing is geocoded.
	''' </summary>
	Public Class BelnorexMapControl
		Inherits UserControl

		''' <summary>
		''' The route label is a single bold line across the top.
		''' </summary>
		Private ReadOnly lblRoute As New Label With {.Dock = DockStyle.Top, .Height = 22, .Font = New Font(Control.DefaultFont, FontStyle.Bold)}
		Private ReadOnly list As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .HideSelection = False}
		''' <summary>
		''' Holds the same objects as the Tag of each list row, in the same order.
		''' </summary>
		Private ReadOnly fItems As New List(Of BelnorexMapItemObjectBase)

		Public Sub New()
			list.Columns.Add("Kind", 80)
			list.Columns.Add("Name", 220)
			list.Columns.Add("Address", 360)
			' Docking works from the last added control back, so the top label takes its strip
			' first and the list, added first, fills what remains.
			Controls.Add(list)
			Controls.Add(lblRoute)
			' A double click opens the detail form of a Dealer or Entity point; points of other
			' types do nothing.
			AddHandler list.DoubleClick, Sub()
											 Dim item = TryCast(list.SelectedItems.Cast(Of ListViewItem).FirstOrDefault?.Tag, BelnorexMapItemObjectBase)
											 If item Is Nothing Then Return
											 If item.ObjectType Is GetType(Dealer) Then DefaultFormHandler.Handler.OpenDetailForm(Of Dealer)(item.ID)
											 If item.ObjectType Is GetType(Entity) Then DefaultFormHandler.Handler.OpenDetailForm(Of Entity)(item.ID)
										 End Sub
		End Sub

		''' <summary>
		''' Exposes the same list that AddRecord fills.
		''' </summary>
		Public ReadOnly Property Items As IReadOnlyList(Of BelnorexMapItemObjectBase)
			Get
				Return fItems
			End Get
		End Property

		''' <summary>
		''' The type must match exactly, so a point for a subclass is not found by its base type.
		''' </summary>
		Public Function FindPosition(t As Type, id As Integer) As BelnorexMapItemObjectBase
			Return fItems.FirstOrDefault(Function(i) i.ObjectType Is t AndAlso i.ID = id)
		End Function

		''' <summary>The point of the record, added to the map when it is not on it yet.</summary>
		Public Function GetPosition(t As Type, id As Integer) As BelnorexMapItemObjectBase
			' Points already on the map are reused, and a key of 0 or less never causes a load.
			Dim found = FindPosition(t, id)
			If found IsNot Nothing OrElse id <= 0 Then Return found
			' The record is read and AddRecord runs inside the Using block, so its properties are
			' read while its session is still open.
			Using session = Data.DataModule.CreateSession()
				Dim record = LoadObjects(session, t, New BinaryOperator("ID", id)).Cast(Of Object).FirstOrDefault
				' A key with no record gives Nothing and adds no point.
				Return If(record Is Nothing, Nothing, AddRecord(record))
			End Using
		End Function

		''' <summary>
		''' Adding the same dealer twice keeps one point.
		''' </summary>
		Public Sub AddDealer(dealer As Dealer)
			If FindPosition(GetType(Dealer), dealer.ID) Is Nothing Then AddRecord(dealer)
		End Sub

		Private Function AddRecord(record As Object) As BelnorexMapItemObjectBase
			' Each candidate name is read if the record has it; missing or empty parts are
			' dropped, so Street "1 Main St", Suburb "Hill" and an Integer PostCode 3000 give "1
			' Main St, Hill, 3000".
			Dim parts = {"Street", "Address1", "AddressLine1", "Suburb", "State", "PostCode"}.Select(Function(p) DisplayText(GetPathValue(record, p))).Where(Function(s) s <> "")
			Dim item As New BelnorexMapItemObjectBase With {.ObjectType = record.GetType, .ID = GetId(record), .Title = DisplayText(record), .Address = String.Join(", ", parts)}
			fItems.Add(item)
			' The kind column shows the record type's name split into words.
			list.Items.Add(New ListViewItem({SplitWords(record.GetType.Name), item.Title, item.Address}) With {.Tag = item})
			Return item
		End Function

		''' <summary>Selects the point (zoom has no meaning in the plain list).</summary>
		Public Sub CenterPositionAndZoom(position As BelnorexMapItemBase, zoom As Integer)
			' Points are compared by reference; a position that is not in the list leaves nothing
			' selected.
			For Each li As ListViewItem In list.Items
				li.Selected = li.Tag Is position
				If li.Selected Then li.EnsureVisible()
			Next
		End Sub

		Public Sub SetRoute(fromPosition As BelnorexMapItemBase, toPosition As BelnorexMapItemBase, Optional center As Boolean = True)
			' A missing end, for example a record GetPosition could not find, shows a message
			' instead of a route.
			If fromPosition Is Nothing OrElse toPosition Is Nothing Then
				lblRoute.Text = "Route: a point has no position"
				Return
			End If
			lblRoute.Text = $"Route: {fromPosition.Title} ({fromPosition.Address}) → {toPosition.Title} ({toPosition.Address})"
			' Centring selects the destination, not the start.
			If center Then CenterPositionAndZoom(toPosition, 0)
		End Sub
	End Class

End Namespace

''' <summary>Map window of the main form.</summary>
Public Class frmMap
	Inherits Form

	''' <summary>
	''' The map control is created once here and exposed through Map.
	''' </summary>
	Public Sub New()
		Text = "Map"
		Map = New Mapping.BelnorexMapControl With {.Dock = DockStyle.Fill}
		Controls.Add(Map)
		Size = New Size(800, 500)
		' A user's close only hides the window, so the map and its points survive until it is
		' shown again; closes for other reasons, such as the application ending, go ahead.
		AddHandler FormClosing, Sub(s, e)
									If e.CloseReason = CloseReason.UserClosing Then
										e.Cancel = True
										Hide()
									End If
								End Sub
	End Sub

	Public ReadOnly Property Map As Mapping.BelnorexMapControl
End Class

''' <summary>Health checks of a partner (the user's own dealer when none is given): runs them and lists the results.</summary>
Public Class frmDealerHealth
	Inherits Form

	Private ReadOnly grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
	Private ReadOnly btnRun As New Button With {.Text = "Run health check", .Dock = DockStyle.Bottom, .Height = 30}

	''' <summary>
	''' Without an argument, the partner is the current user's dealer.
	''' </summary>
	Public Sub New()
		Me.New(Security.SecuritySystem.GetInfo(Data.DataModule.GetCurrentUserId(), False).DealerId)
	End Sub

	Public Sub New(dealerId As Integer)
		Me.DealerId = dealerId
		Text = "Partner Health"
		Size = New Size(700, 450)
		StartPosition = FormStartPosition.CenterParent
		grid.Columns.Add("Partner", "Partner")
		grid.Columns.Add("Check", "Check")
		grid.Columns.Add("Result", "Result")
		Controls.Add(grid)
		Controls.Add(btnRun)
		AddHandler btnRun.Click, Sub() RunChecks()
		' The automatic run tests the constructor argument, while RunChecks reads the DealerId
		' property.
		AddHandler Shown, Sub() If dealerId > 0 Then RunChecks()
	End Sub

	Public Property DealerId As Integer

	' Its own way to close, as the window may have no title bar.
	Private ReadOnly btnClose As New Button With {.Text = "Close", .Dock = DockStyle.Bottom, .Height = 30}
	''' <summary>
	''' Added at load after btnRun, and so docked first: Close sits at the very bottom with Run
	''' above it.
	''' </summary>
	Protected Overrides Sub OnLoad(e As EventArgs)
		Controls.Add(btnClose)
		AddHandler btnClose.Click, Sub() Close()
		' Escape closes the window.
		CancelButton = btnClose
		MyBase.OnLoad(e)
	End Sub

	''' <summary>
	''' Each run clears the grid, then lists one row per check of each matching partner.
	''' </summary>
	Private Sub RunChecks()
		Cursor = Cursors.WaitCursor
		grid.Rows.Clear()
		Try
			Using session = Data.DataModule.CreateSession()
				' The filter on ID gives at most one partner; no match leaves the grid empty.
				Dim dealers = LoadObjects(session, GetType(Dealer), New BinaryOperator("ID", DealerId)).Cast(Of Dealer).ToList
				For Each d In dealers
					' A failing partner gets one "Failed" row, and the other partners are still
					' checked.
					Try
						For Each check In DealerHealthCheck.PerformAndUpdate(d.ID).Items
							' A passed check shows "OK"; a failed one shows its message.
							grid.Rows.Add(DisplayText(d), check.Title, If(check.Success, "OK", check.Message))
						Next
					Catch ex As Exception
						grid.Rows.Add(DisplayText(d), "", "Failed: " & ex.Message)
					End Try
				Next
			End Using
		Finally
			Cursor = Cursors.Default
		End Try
	End Sub
End Class

''' <summary>
''' Report designer: lists the stored reports; a report is a list of one kind of record (title, record
''' type, filter, and one column a line as "Field.Path" or "Field.Path=Caption"), saved as a ReportInfo
''' row through ReportModule.Storage and previewed as the Reports menu shows it.
''' </summary>
Public Class frmReportDesigner
	Inherits Form

	''' <summary>
	''' One unit of work serves the whole window for loading and saving, and is disposed when the
	''' window closes.
	''' </summary>
	Private ReadOnly session As UnitOfWork = Data.DataModule.CreateSession()
	''' <summary>
	''' The stored report now shown, or Nothing for a new one; SaveReport passes it to Storage.Save.
	''' </summary>
	Private fInfo As ReportInfo
	Friend ReadOnly lstReports As New ListBox With {.Dock = DockStyle.Left, .Width = 200, .DisplayMember = "Title"}
	Friend ReadOnly txtTitle As New TextBox With {.Dock = DockStyle.Fill}
	''' <summary>
	''' Items are Type objects, so DisplayMember "Name" shows each type's short name.
	''' </summary>
	Friend ReadOnly cboType As New ComboBox With {.Dock = DockStyle.Fill, .DropDownStyle = ComboBoxStyle.DropDownList, .DisplayMember = "Name"}
	Friend ReadOnly txtFilter As New TextBox With {.Dock = DockStyle.Fill}
	Friend ReadOnly txtColumns As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ScrollBars = ScrollBars.Vertical}
	Friend ReadOnly btnNew As New Button With {.Text = "New Report", .AutoSize = True}
	Friend ReadOnly btnSave As New Button With {.Text = "Save", .AutoSize = True}
	Friend ReadOnly btnPreview As New Button With {.Text = "Preview", .AutoSize = True}

	Public Sub New()
		Text = "Report Designer"
		Size = New Size(800, 480)
		Dim table As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .RowCount = 4}
		table.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
		table.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
		' Casting the first editor to Control types the whole array of tuples, so every row can be
		' added the same way.
		For Each row In {("Title", CType(txtTitle, Control)), ("Record type", cboType), ("Filter", txtFilter), ("Columns", txtColumns)}
			table.Controls.Add(New Label With {.Text = row.Item1, .AutoSize = True})
			table.Controls.Add(row.Item2)
			' The Columns row takes the remaining height; the other rows size to their content.
			table.RowStyles.Add(New RowStyle(If(row.Item2 Is txtColumns, SizeType.Percent, SizeType.AutoSize), 100))
		Next
		Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .AutoSize = True}
		buttons.Controls.AddRange({btnNew, btnSave, btnPreview})
		' Added first, the table docks last and fills the space left by the buttons and the list.
		Controls.AddRange({table, buttons, lstReports})
		' Only non-abstract, persistent subclasses of BaseObject from BaseObject's own assembly
		' can be chosen, sorted by name.
		cboType.Items.AddRange(GetType(BaseObject).Assembly.GetTypes().Where(Function(t) t.IsSubclassOf(GetType(BaseObject)) AndAlso Not t.IsAbstract AndAlso
			Not t.IsDefined(GetType(NonPersistentAttribute), False)).OrderBy(Function(t) t.Name).ToArray())
		AddHandler lstReports.SelectedIndexChanged, Sub() ShowReport(TryCast(lstReports.SelectedItem, ReportInfo))
		' Clearing the selection makes the handler above show an empty report, which the next save
		' stores as a new one.
		AddHandler btnNew.Click, Sub() lstReports.ClearSelected()
		AddHandler btnSave.Click, Sub() SaveReport()
		' Preview builds from the editors without saving.
		AddHandler btnPreview.Click, Sub()
										 Dim report = BuildReport()
										 If report IsNot Nothing Then Call New DevExpress.XtraReports.UI.ReportPrintTool(report).ShowPreview()
									 End Sub
		AddHandler FormClosed, Sub() session.Dispose()
		LoadList()
	End Sub

	''' <summary>Refills the list and selects again the report shown before (the refill selects another one meanwhile).</summary>
	Private Sub LoadList()
		' Kept because setting DataSource selects an item and ShowReport overwrites fInfo.
		Dim shown = fInfo
		lstReports.DataSource = ReportModule.Storage.GetReports(session).ToList()
		' Selects the kept report again, which also shows it through ShowReport.
		lstReports.SelectedItem = shown
	End Sub

	Private Sub ShowReport(info As ReportInfo)
		fInfo = info
		' With no stored report an empty BmsReport clears all editors.
		Dim report = If(info Is Nothing, New BmsReport, ReportModule.Storage.Load(info))
		txtTitle.Text = report.DisplayName
		cboType.SelectedItem = report.DataType
		txtFilter.Text = report.FilterString
		' A column whose caption equals its field is written as the field alone, otherwise as
		' "Field=Caption", the form BuildReport reads back.
		txtColumns.Lines = report.Columns.Select(Function(c) If(c.Caption = c.Field, c.Field, c.Field & "=" & c.Caption)).ToArray()
	End Sub

	''' <summary>The report the editors describe; Nothing (after a message) when it is incomplete.</summary>
	Private Function BuildReport() As BmsReport
		' An incomplete report shows the message and returns Nothing, so neither save nor preview
		' goes on.
		If txtTitle.Text.Trim() = "" OrElse cboType.SelectedItem Is Nothing Then
			MessageBox.Show(Me, "A report needs a title and a record type.", Text)
			Return Nothing
		End If
		Try
			' Parsed only to catch a bad filter; the text itself is stored.
			CriteriaOperator.Parse(txtFilter.Text)
		Catch ex As Exception
			MessageBox.Show(Me, "The filter is not valid: " & ex.Message, Text)
			Return Nothing
		End Try
		' The type is kept by its full name.
		Dim report As New BmsReport With {.DisplayName = txtTitle.Text.Trim(), .DataTypeName = CType(cboType.SelectedItem, Type).FullName, .FilterString = txtFilter.Text.Trim()}
		' Blank lines add no column.
		For Each line In txtColumns.Lines.Where(Function(l) l.Trim() <> "")
			Dim parts = line.Split("="c)
			' The caption is the last part: "Client.Name" gets the caption "Client.Name",
			' "Client.Name=Client" gets "Client", and "A=B=C" gives field A with caption C.
			report.Columns.Add(New BmsReport.ReportColumn With {.Field = parts(0).Trim(), .Caption = parts.Last().Trim()})
		Next
		Return report
	End Function

	Private Sub SaveReport()
		Dim report = BuildReport()
		If report Is Nothing Then Return
		' The returned row becomes fInfo, so the next save passes it instead of Nothing.
		fInfo = ReportModule.Storage.Save(session, fInfo, report)
		LoadList()
	End Sub
End Class

''' <summary>Shows a PDF: the document is saved to a temporary file and opened with the system viewer.</summary>
Public Class frmPdfViewer
	Inherits Form

	Private ReadOnly fFile As String

	Public Sub New(pdf As Stream, Optional disposeStream As Boolean = True)
		Text = "PDF"
		Size = New Size(420, 140)
		' A new GUID in each name keeps two viewers from writing the same file.
		fFile = Path.Combine(Path.GetTempPath(), $"bms-{Guid.NewGuid:N}.pdf")
		Using target = File.Create(fFile)
			' Rewinding a seekable stream copies the whole document even when the caller left it
			' at its end.
			If pdf.CanSeek Then pdf.Position = 0
			pdf.CopyTo(target)
		End Using
		' With disposeStream False the caller keeps the stream and must dispose it.
		If disposeStream Then pdf.Dispose()
		Dim link As New LinkLabel With {.Dock = DockStyle.Fill, .Text = "Open " & fFile, .TextAlign = ContentAlignment.MiddleCenter}
		AddHandler link.LinkClicked, Sub() OpenFile()
		Controls.Add(link)
		' The file opens once when the window appears and again on each click of the link.
		AddHandler Shown, Sub() OpenFile()
	End Sub

	Private Sub OpenFile()
		Try
			' Shell execution opens the file with the application the system has for PDF files.
			Process.Start(New ProcessStartInfo(fFile) With {.UseShellExecute = True})
		Catch ex As Exception
			MessageBox.Show(Me, "No PDF viewer could be started: " & ex.Message, Text)
		End Try
	End Sub
End Class

''' <summary>Finds the sale's order in the PRITETRO pricing tool and links it (sale's PRITETRO fields).</summary>
Public Class frmPRITETROFind
	Inherits Form

	''' <summary>
	''' Both boxes dock to the top; later added top controls dock first and end up higher.
	''' </summary>
	Private ReadOnly txtSite As New TextBox With {.Dock = DockStyle.Top}
	Private ReadOnly txtLink As New TextBox With {.Dock = DockStyle.Top}
	Private ReadOnly fRecord As Object

	Public Sub New(server As Object, record As Object)
		fRecord = record
		Me.Server = server
		Text = "Link PRITETRO Order"
		Size = New Size(460, 200)
		StartPosition = FormStartPosition.CenterParent
		Dim ok As New Button With {.Text = "Link", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
		' Added in reverse of the shown order: the site label ends up at the top, then the site
		' box, the link label and the link box.
		Controls.Add(txtLink)
		Controls.Add(New Label With {.Text = "PRITETRO order / client link:", .Dock = DockStyle.Top})
		Controls.Add(txtSite)
		Controls.Add(New Label With {.Text = "PRITETRO site:", .Dock = DockStyle.Top})
		Controls.Add(ok)
		' The boxes start with the record's current values; a record without the property gives an
		' empty box.
		txtSite.Text = DisplayText(GetPathValue(record, "PRITETROSite"))
		txtLink.Text = DisplayText(GetPathValue(record, "PRITETROClientLink"))
		AddHandler ok.Click, Sub() Link()
	End Sub

	Public ReadOnly Property Server As Object

	''' <summary>Text members take the texts; a sale takes the order number as its site and a link to the
	''' PRITETRO tool (the quote tool) named in the second box.</summary>
	Private Sub Link()
		' Each value goes only to a writable property of that name; other properties are left
		' alone.
		For Each pair In {Tuple.Create("PRITETROSite", txtSite.Text), Tuple.Create("PRITETROClientLink", txtLink.Text)}
			Dim p = fRecord?.GetType.GetProperty(pair.Item1)
			If p Is Nothing OrElse Not p.CanWrite Then Continue For
			If p.PropertyType Is GetType(String) Then
				p.SetValue(fRecord, pair.Item2, Nothing)
			ElseIf p.PropertyType Is GetType(Integer) Then
				' Val reads the leading number, so "123abc" gives 123 and an empty box gives 0.
				p.SetValue(fRecord, CInt(Val(pair.Item2)), Nothing)
			ElseIf p.PropertyType Is GetType(PritetroClientLink) Then
				' This branch needs the record to be a BaseObject for its session.
				Dim session = DirectCast(fRecord, BaseObject).Session
				' The quote tool is looked up by its exact title, taken from the second box.
				Dim tool = session.FindObject(Of QuoteTool)(New BinaryOperator("Title", pair.Item2.Trim))
				' With no tool of that title the property keeps its value; the changes are not
				' committed here.
				If tool IsNot Nothing Then p.SetValue(fRecord, New PritetroClientLink(session) With {.QuoteTool = tool, .QuoteNumber = txtSite.Text.Trim}, Nothing)
			End If
		Next
	End Sub
End Class

''' <summary>Sends a note as an ENS e-mail to the users ticked (the note's SendNotification).</summary>
Public Class frmNoteNotifyUser
	Inherits Form

	Private ReadOnly fNote As Note
	''' <summary>
	''' One click ticks a user.
	''' </summary>
	Private ReadOnly lstUsers As New CheckedListBox With {.Dock = DockStyle.Fill, .CheckOnClick = True, .IntegralHeight = False}
	Private ReadOnly txtSubject As New TextBox With {.Dock = DockStyle.Top}
	Private ReadOnly txtMessage As New TextBox With {.Dock = DockStyle.Top, .Multiline = True, .Height = 70}
	Private ReadOnly chkInternal As New CheckBox With {.Text = "Internal only", .Dock = DockStyle.Bottom}
	Private ReadOnly chkReminder As New CheckBox With {.Text = "Set a reminder for the first recipient", .Dock = DockStyle.Bottom}

	Public Sub New(note As Note, recipients As IEnumerable(Of User), subject As String, message As String)
		fNote = note
		Text = "Send ENS"
		Size = New Size(480, 520)
		StartPosition = FormStartPosition.CenterParent
		Dim send As New Button With {.Text = "Send", .Dock = DockStyle.Bottom, .Height = 30}
		Controls.Add(lstUsers)
		Controls.Add(New Label With {.Text = "Recipients:", .Dock = DockStyle.Top})
		Controls.Add(txtMessage)
		Controls.Add(New Label With {.Text = "Message:", .Dock = DockStyle.Top})
		Controls.Add(txtSubject)
		Controls.Add(New Label With {.Text = "Subject:", .Dock = DockStyle.Top})
		' Bottom controls dock from the last added: Send lowest, the reminder box above it, then
		' Internal only.
		Controls.Add(chkInternal)
		Controls.Add(chkReminder)
		Controls.Add(send)
		txtSubject.Text = subject
		txtMessage.Text = message
		chkInternal.Checked = note.InternalOnly
		' Keys of the preselected recipients; no list preselects nobody.
		Dim chosen = If(recipients, Enumerable.Empty(Of User)).Select(Function(u) u.ID).ToList
		' All active users with an e-mail address from the note's session, sorted by full name;
		' those passed in start ticked.
		For Each u In LoadObjects(note.Session, GetType(User), Nothing).Cast(Of User).Where(Function(x) Not x.Inactive AndAlso Not String.IsNullOrEmpty(x.EmailAddress)).OrderBy(Function(x) x.Fullname)
			lstUsers.Items.Add(New PickerItem(u.ID, $"{u.Fullname} <{u.EmailAddress}>", u), chosen.Contains(u.ID))
		Next
		AddHandler send.Click, Sub() SendNote()
	End Sub

	Private Sub SendNote()
		' Ticked users come in list order, so users(0), who gets the reminder, is the first ticked
		' by name.
		Dim users = lstUsers.CheckedItems.Cast(Of PickerItem).Select(Function(i) DirectCast(i.Value, User)).ToList
		If users.Count = 0 Then
			MessageBox.Show(Me, "Please tick at least one recipient.", Text)
			Return
		End If
		Try
			' The note's own session is committed only after sending succeeds.
			fNote.SendNotification(users.Select(Function(u) u.ToBelnorexEmailAddress(False)).ToList, txtMessage.Text, txtSubject.Text, chkInternal.Checked, chkReminder.Checked, users(0))
			' Setting DialogResult closes a modal window with OK; on failure the message shows and
			' the window stays open.
			fNote.Session.CommitChanges()
			DialogResult = DialogResult.OK
		Catch ex As Exception
			MessageBox.Show(Me, "The ENS could not be sent: " & ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
End Class

Namespace xWinClient
	''' <summary>Business-register search for the client form: the chosen result fills the four editors.</summary>
	Public Class frmABRSearch
		Inherits Form

		Public Sub New(abn As DevExpress.XtraEditors.BaseEdit, acn As DevExpress.XtraEditors.BaseEdit, tradingName As DevExpress.XtraEditors.BaseEdit, legalName As DevExpress.XtraEditors.BaseEdit)
			Text = "ABN Search"
			Size = New Size(760, 420)
			StartPosition = FormStartPosition.CenterParent
			' The grid gets the four editors of the client form, which the chosen result fills.
			Dim grid As New BelnorexGridABR With {.Dock = DockStyle.Fill, .ABN = abn, .ACN = acn, .TradingName = tradingName, .LegalName = legalName}
			Controls.Add(grid)
			' The search starts once the window is shown, from the current values of the name
			' editors.
			AddHandler Shown, Sub() grid.Search(If(Convert.ToString(legalName?.EditValue), Convert.ToString(tradingName?.EditValue)))
			' The window closes as soon as a result is chosen.
			AddHandler grid.BusinessChosen, Sub() Close()
		End Sub
	End Class
End Namespace

''' <summary>Progress window: caption, text and a bar from minimum to maximum (UpdateValue moves it).</summary>
Public Class BelnorexProgressForm
	Inherits Form

	''' <summary>
	''' The bar's range is fixed in the constructor; UpdateValue moves it.
	''' </summary>
	Private ReadOnly bar As New ProgressBar With {.Dock = DockStyle.Bottom, .Height = 22}
	Private ReadOnly fAction As String

	Public Sub New(owner As Control, caption As String, text As String, action As String, minimum As Integer, maximum As Integer)
		Me.Text = caption
		fAction = action
		FormBorderStyle = FormBorderStyle.FixedDialog
		StartPosition = FormStartPosition.CenterParent
		ControlBox = False
		Size = New Size(420, 130)
		Controls.Add(New Label With {.Text = text, .Dock = DockStyle.Fill})
		Controls.Add(bar)
		bar.Minimum = minimum
		' A maximum below the minimum is raised to the minimum, so setting the bar never fails on
		' a reversed range.
		bar.Maximum = Math.Max(minimum, maximum)
		' Shown modeless while the caller keeps working; DoEvents paints it before that work
		' starts.
		Show(owner?.FindForm())
		Application.DoEvents()
	End Sub

	Public Sub UpdateValue(value As Integer)
		' The bar is clamped to its range, but the caption keeps the raw number: 150 with a
		' maximum of 100 fills the bar and reads "(150 of 100)".
		bar.Value = Math.Max(bar.Minimum, Math.Min(bar.Maximum, value))
		' DoEvents below lets the window repaint while the caller's loop runs on the UI thread.
		Text = $"{fAction} ({value} of {bar.Maximum})"
		Application.DoEvents()
	End Sub
End Class

''' <summary>"Please wait" window shown over the owner while a block runs (Using New BelnorexWaitForm(...)).</summary>
Public Class BelnorexWaitForm
	Inherits Form

	''' <summary>
	''' Shows itself at once; dispose it, for example with Using, to close it.
	''' </summary>
	Public Sub New(owner As Control, caption As String, Optional description As String = "")
		Text = caption
		FormBorderStyle = FormBorderStyle.FixedToolWindow
		StartPosition = FormStartPosition.CenterParent
		ControlBox = False
		ShowInTaskbar = False
		Size = New Size(320, 100)
		Controls.Add(New Label With {.Text = If(String.IsNullOrEmpty(description), caption & "...", description), .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter})
		Controls.Add(New ProgressBar With {.Dock = DockStyle.Bottom, .Style = ProgressBarStyle.Marquee, .Height = 14})
		Dim ownerForm = owner?.FindForm()
		' CenterParent does not apply to a modeless Show, so the window is centred on the owner by
		' hand.
		If ownerForm IsNot Nothing Then Location = New Point(ownerForm.Left + (ownerForm.Width - Width) \ 2, ownerForm.Top + (ownerForm.Height - Height) \ 2)
		' Manual keeps the computed location; with no owner form the default location is used.
		StartPosition = FormStartPosition.Manual
		Show(ownerForm)
		' The wait cursor lasts until Dispose sets it back.
		Cursor.Current = Cursors.WaitCursor
		Application.DoEvents()
	End Sub

	Protected Overrides Sub Dispose(disposing As Boolean)
		Cursor.Current = Cursors.Default
		MyBase.Dispose(disposing)
	End Sub
End Class

''' <summary>Wait form of the splash-screen manager with a progress bar driven by SendCommand.</summary>
Public Class frmWaitProgress
	Inherits DevExpress.XtraWaitForm.WaitForm

	''' <summary>
	''' Two names each for the maximum and the value, handled alike.
	''' </summary>
	Public Enum WaitFormCommand
		SetMaximum
		SetValue
		ProgressMaxSize
		ProgressValue
	End Enum

	Private ReadOnly bar As New ProgressBar With {.Dock = DockStyle.Bottom, .Height = 18}
	Private ReadOnly lbl As New Label With {.Dock = DockStyle.Fill, .Text = "Please wait...", .TextAlign = ContentAlignment.MiddleCenter}

	Public Sub New()
		Size = New Size(320, 90)
		Controls.Add(lbl)
		Controls.Add(bar)
	End Sub

	Public Overrides Sub SetCaption(caption As String)
		MyBase.SetCaption(caption)
		lbl.Text = caption
	End Sub

	Public Overrides Sub ProcessCommand(cmd As [Enum], arg As Object)
		MyBase.ProcessCommand(cmd, arg)
		Select Case CType(cmd, WaitFormCommand)
			Case WaitFormCommand.SetMaximum, WaitFormCommand.ProgressMaxSize
				' The maximum is at least 1.
				bar.Maximum = Math.Max(1, CInt(arg))
			Case WaitFormCommand.SetValue, WaitFormCommand.ProgressValue
				' The value is clamped to 0 up to the maximum, and the label shows it, for example
				' "3 of 10".
				bar.Value = Math.Max(0, Math.Min(bar.Maximum, CInt(arg)))
				lbl.Text = $"{bar.Value} of {bar.Maximum}"
		End Select
	End Sub
End Class

''' <summary>The main form's "please wait" form.</summary>
Public Class WaitForm1
	Inherits DevExpress.XtraWaitForm.WaitForm

	''' <summary>
	''' Replaced by each caption passed to SetCaption.
	''' </summary>
	Private ReadOnly lbl As New Label With {.Dock = DockStyle.Fill, .Text = "Loading...", .TextAlign = ContentAlignment.MiddleCenter}

	Public Sub New()
		Size = New Size(260, 70)
		Controls.Add(lbl)
	End Sub

	Public Overrides Sub SetCaption(caption As String)
		MyBase.SetCaption(caption)
		lbl.Text = caption
	End Sub
End Class
