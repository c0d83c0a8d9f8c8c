Imports System.ComponentModel
Imports System.Net.Sockets
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports Belnorex.Data.Objects
Imports Belnorex.xUi

''' <summary>Busy indicator: a moving bar with a caption while IsRunnning.</summary>
Public Class BelnorexLoading
	Inherits UserControl

	''' <summary>
	''' The marquee bar sits docked above the caption label and is shown only while IsRunnning is
	''' True.
	''' </summary>
	Private ReadOnly bar As New ProgressBar With {.Style = ProgressBarStyle.Marquee, .MarqueeAnimationSpeed = 30, .Dock = DockStyle.Top, .Height = 12}
	Private ReadOnly lbl As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.TopCenter}
	Private fRunning As Boolean

	Public Sub New()
		' The label is added before the bar. Docking lays out later-added controls first, so the
		' bar takes the top and the Fill label gets the rest.
		Controls.Add(lbl)
		Controls.Add(bar)
		' Going through the setter hides the control at run time from the start, while it stays
		' visible in the designer.
		IsRunnning = False
	End Sub

	<Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
	Public Overrides Property Text As String
		Get
			Return lbl.Text
		End Get
		Set(value As String)
			lbl.Text = value
		End Set
	End Property

	Public Property ImageSize As Integer = 32

	Public Property IsRunnning As Boolean
		Get
			Return fRunning
		End Get
		Set(value As Boolean)
			fRunning = value
			bar.Style = If(value, ProgressBarStyle.Marquee, ProgressBarStyle.Blocks)
			bar.Visible = value
			' Outside the designer the control is visible only while running. BringToFront then
			' lifts it above the siblings it covers.
			Visible = value OrElse DesignMode
			If value Then BringToFront()
		End Set
	End Property

	Public Sub Start()
		' Start and Stop can be called from any thread. Off the UI thread they re-post themselves
		' and return at once, so the state changes later, asynchronously.
		If InvokeRequired Then BeginInvoke(New MethodInvoker(AddressOf Start)) : Return
		IsRunnning = True
	End Sub

	Public Sub [Stop]()
		If InvokeRequired Then BeginInvoke(New MethodInvoker(AddressOf [Stop])) : Return
		IsRunnning = False
	End Sub
End Class

Namespace xUi

	''' <summary>Wizard of the new-sale form; SetNextPage moves on to the next page.</summary>
	Public Class BelnorexWizardControl
		Inherits DevExpress.XtraWizard.WizardControl

		''' <summary>
		''' Simply forwards to the wizard's FinishButtonText.
		''' </summary>
		Public Property FinishText As String
			Get
				Return FinishButtonText
			End Get
			Set(value As String)
				FinishButtonText = value
			End Set
		End Property

		''' <summary>Shows or hides the Back button (the wizard's own back-button setting).</summary>
		Public Property ShowBackButton As Boolean = True

		''' <summary>
		''' ShowBackButton is applied each time the wizard customizes its buttons, so a change shows
		''' at the next button refresh.
		''' </summary>
		Private Sub BelnorexWizardControl_CustomizeCommandButtons(sender As Object, e As DevExpress.XtraWizard.CustomizeCommandButtonsEventArgs) Handles Me.CustomizeCommandButtons
			e.PrevButton.Visible = ShowBackButton
		End Sub

		Public Sub SetNextPage()
			' IndexOf returns -1 when no page is selected, and then nothing happens. On the last
			' page it also does nothing; for example, with 3 pages, index 2 stays selected.
			Dim i = Pages.IndexOf(SelectedPage)
			If i >= 0 AndAlso i < Pages.Count - 1 Then SelectedPage = Pages(i + 1)
		End Sub
	End Class

	''' <summary>Reminders (notes with a due reminder) of a user, or of everyone with ShowUserManager.</summary>
	Public Class BelnorexGridNoteMonitor
		Inherits BelnorexRecordGrid

		''' <summary>
		''' This session is replaced on every refresh and disposed with the control.
		''' </summary>
		Private fSession As Session

		''' <summary>
		''' Raised after every refresh with the number of rows loaded, or 0 when loading failed.
		''' </summary>
		Public Event ReminderCountChanged(newCount As Integer)

		Public Sub New()
			btnAdd.Visible = False
			Dim refresh As New ToolStripButton("Refresh")
			AddHandler refresh.Click, Sub() RefreshMyReminderCount()
			Toolbar.Items.Add(refresh)
		End Sub

		''' <summary>The user whose reminders are listed (-1 = everybody).</summary>
		Public Property UserID As Integer
		Public Property ShowUserManager As Boolean
		<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
		Public Property ReminderDataView As Object

		Protected Overrides ReadOnly Property AllowAdd As Boolean
			Get
				Return False
			End Get
		End Property

		Protected Overrides ReadOnly Property AllowDeleteRecords As Boolean
			Get
				Return False
			End Get
		End Property

		Protected Overrides ReadOnly Property PreferredColumns As String()
			Get
				Return {"ReminderDue", "ReminderFor", "ReminderAction", "Notes", "NoteBy", "CreatedOn"}
			End Get
		End Property

		''' <summary>Reloads the open reminders on the UI thread (a poll calls from a timer's thread) and
		''' raises ReminderCountChanged with their number.</summary>
		Public Sub RefreshMyReminderCount()
			' Marshals through the top-level control when there is one. InvokeRequired is checked
			' only once its handle exists; before that the reload runs on the calling thread.
			Dim ui = If(TopLevelControl, Me)
			If ui.IsHandleCreated AndAlso ui.InvokeRequired Then ui.BeginInvoke(New MethodInvoker(AddressOf RefreshMyReminderCount)) : Return
			' Each refresh loads into a brand-new session after disposing the previous one.
			If fSession IsNot Nothing Then fSession.Dispose()
			fSession = Data.DataModule.CreateSession()
			' A reminder counts as open when ReminderDue is set and ReminderDoneOn is empty.
			Dim criteria = CriteriaOperator.And(New NotOperator(New NullOperator("ReminderDue")), New NullOperator("ReminderDoneOn"))
			' Traced values: UserID 5 lists only user 5's reminders. UserID -1 with
			' ShowUserManager lists everyone's. UserID -1 without ShowUserManager filters on
			' ReminderFor.ID = -1.
			If UserID > 0 OrElse Not ShowUserManager Then criteria = CriteriaOperator.And(criteria, New BinaryOperator("ReminderFor.ID", UserID))
			Try
				Collection = LoadObjects(fSession, GetType(Note), criteria)
			Catch ex As Exception
				Collection = Nothing
			End Try
			RaiseEvent ReminderCountChanged(If(Collection Is Nothing, 0, DirectCast(Collection, ICollection).Count))
		End Sub

		Protected Overrides Sub OnLoad(e As EventArgs)
			MyBase.OnLoad(e)
			' Loads on opening only if UserID was set beforehand. Otherwise the owner calls
			' RefreshMyReminderCount, as UserPortalReminderWidget.LoadWidget does after setting
			' UserID.
			If Not DesignMode AndAlso UserID <> 0 Then RefreshMyReminderCount()
		End Sub

		''' <summary>Opens the reminder's record.</summary>
		Protected Overrides Sub OpenRecord(record As Object)
			' The reminder is opened by its note's id.
			xUtils.ReminderUiHelper.OpenReminder(DefaultFormHandler.Handler, xUtils.ReminderUiHelper.OpenReminderArgs.FromNoteId(GetId(record)))
		End Sub

		Protected Overrides Sub Dispose(disposing As Boolean)
			If disposing Then fSession?.Dispose()
			MyBase.Dispose(disposing)
		End Sub
	End Class

	''' <summary>Permission editor of a user role: one line "Path=Value" per right (UserRole.Permissions).</summary>
	Public Class BelnorexRoleEditor
		Inherits UserControl

		''' <summary>
		''' AllowUserToAddRows provides the blank new-row line; WriteBack skips that line.
		''' </summary>
		Private ReadOnly grid As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = True, .RowHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
		Private fRole As Object
		''' <summary>
		''' Set while CurrentRole fills the grid, so the CellValueChanged and UserAddedRow handlers
		''' do not write the role's own text back while it loads.
		''' </summary>
		Private fLoading As Boolean

		Public Sub New()
			grid.Columns.Add("Path", "Right")
			grid.Columns.Add("Value", "Value")
			Controls.Add(grid)
			AddHandler grid.CellValueChanged, Sub() If Not fLoading Then WriteBack()
			AddHandler grid.UserDeletedRow, Sub() If Not fLoading Then WriteBack()
			AddHandler grid.UserAddedRow, Sub() If Not fLoading Then WriteBack()
		End Sub

		Public Property IsReadOnly As Boolean
			Get
				Return grid.ReadOnly
			End Get
			Set(value As Boolean)
				grid.ReadOnly = value
				' Read-only mode also removes the blank new-row line.
				grid.AllowUserToAddRows = Not value
			End Set
		End Property

		<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
		Public Property CurrentRole As Object
			Get
				Return fRole
			End Get
			Set(value As Object)
				fRole = value
				fLoading = True
				grid.Rows.Clear()
				' Permissions is read by property name, so any role object with such a property
				' works. A Nothing role gives an empty grid.
				Dim text = If(value Is Nothing, "", DisplayText(GetPathValue(value, "Permissions")))
				' Lines split on CR or LF with empty entries dropped, so CRLF and LF text parse
				' alike. For example, "Jobs.Edit = 1" becomes Right "Jobs.Edit" and Value "1". A
				' line with no '=', or starting with '=', adds no row.
				For Each line In text.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
					Dim i = line.IndexOf("="c)
					If i > 0 Then grid.Rows.Add(line.Substring(0, i).Trim, line.Substring(i + 1).Trim)
				Next
				fLoading = False
			End Set
		End Property

		Private Sub WriteBack()
			' Nothing is written for a missing role or in read-only mode.
			If fRole Is Nothing OrElse grid.ReadOnly Then Return
			' Rows with no Right are skipped. A Value cell holding Nothing is written as "1", so
			' Right "Jobs.Delete" with no value becomes "Jobs.Delete=1".
			Dim lines = grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow AndAlso r.Cells(0).Value IsNot Nothing).
				Select(Function(r) $"{r.Cells(0).Value}={If(r.Cells(1).Value, "1")}")
			' The whole Permissions text is rebuilt after each edit, row add or row delete, and
			' assigned late-bound to the role.
			CallByName(fRole, "Permissions", CallType.Let, String.Join(Environment.NewLine, lines))
		End Sub
	End Class

End Namespace

''' <summary>Rich text editor panel; everything goes through Edit.</summary>
Public Class BelnorexRichEdit
	Inherits UserControl

	Public Sub New()
		Edit = New DevExpress.XtraRichEdit.RichEditControl With {.Dock = DockStyle.Fill}
		Controls.Add(Edit)
	End Sub

	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public ReadOnly Property Edit As DevExpress.XtraRichEdit.RichEditControl
End Class

''' <summary>Pivot view of the sale monitor: a pivot grid over the monitor's rows, and a chart of it.</summary>
Public Class BelnorexPivotGrid
	Inherits UserControl

	Public Sub New()
		PivotGrid = New DevExpress.XtraPivotGrid.PivotGridControl With {.Dock = DockStyle.Fill}
		' The chart's DataSource is the pivot grid, so the chart plots the pivot's cells and
		' follows its layout.
		Chart = New DevExpress.XtraCharts.ChartControl With {.Dock = DockStyle.Bottom, .Height = 220, .DataSource = PivotGrid}
		Controls.Add(PivotGrid)
		' The chart is added last and docks first, at the bottom. The splitter sits just above it
		' and the pivot fills the rest.
		Controls.Add(New Splitter With {.Dock = DockStyle.Bottom})
		Controls.Add(Chart)
	End Sub

	Public Property IsReadOnly As Boolean
	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public ReadOnly Property PivotGrid As DevExpress.XtraPivotGrid.PivotGridControl
	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public ReadOnly Property Chart As DevExpress.XtraCharts.ChartControl

	''' <summary>The monitor's column model; the pivot shows the same rows as its grid.</summary>
	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property GridCustomisation As GridCustomisationHelper
		Get
			Return fCustomisation
		End Get
		Set(value As GridCustomisationHelper)
			fCustomisation = value
			If value?.View?.GridControl IsNot Nothing Then
				' The pivot follows every reload of the monitor grid, because each new DataSource
				' is copied across as well as the current one.
				AddHandler value.View.GridControl.DataSourceChanged, Sub() PivotGrid.DataSource = value.View.GridControl.DataSource
				PivotGrid.DataSource = value.View.GridControl.DataSource
			End If
		End Set
	End Property
	Private fCustomisation As GridCustomisationHelper
End Class

''' <summary>
''' Connection test of a BMS server (frmServerWizard): resolves the host, opens the Http and
''' LiteHttp ports of Settings and fetches the site settings page, logging each step.
''' </summary>
Public Class RemoteServerDiagControl
	Inherits DevExpress.XtraEditors.XtraUserControl

	Private ReadOnly log As New ListBox With {.Dock = DockStyle.Fill, .IntegralHeight = False}

	Public Sub New()
		Controls.Add(log)
	End Sub

	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property Settings As Object
	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property ProxySettings As Object

	Private Sub Report(text As String)
		' Report can be called from any thread: off the UI thread it re-posts itself and returns.
		If InvokeRequired Then BeginInvoke(New Action(Of String)(AddressOf Report), text) : Return
		log.Items.Add(text)
		' Scrolls so the newest line stays in view.
		log.TopIndex = log.Items.Count - 1
	End Sub

	''' <summary>
	''' As an Async Sub this returns to the caller at the first Await; results keep arriving in the
	''' log.
	''' </summary>
	Public Async Sub StartTest()
		log.Items.Clear()
		If Settings Is Nothing Then
			Report("No server settings to test.")
			Return
		End If
		For Each endpoint In {"Http", "LiteHttp"}
			Dim address As String = Nothing, port As Integer
			Try
				' Reads Settings.Http or Settings.LiteHttp and then its Address and Port,
				' late-bound. A missing property or a failed conversion reports "not configured"
				' and moves on to the next endpoint.
				Dim ep = CallByName(Settings, endpoint, CallType.Get)
				address = CStr(CallByName(ep, "Address", CallType.Get))
				port = CInt(CallByName(ep, "Port", CallType.Get))
			Catch ex As Exception
				Report($"{endpoint}: not configured")
				Continue For
			End Try
			Try
				Using client As New TcpClient
					Dim connect = client.ConnectAsync(address, port)
					' Waits at most 5000 ms. WhenAny does not rethrow the connect's error, so a
					' refused connection also reports "no answer"; the Catch below only sees
					' exceptions thrown outside that wait.
					If Await Task.WhenAny(connect, Task.Delay(5000)) Is connect AndAlso client.Connected Then
						Report($"{endpoint} {address}:{port}: connected")
					Else
						Report($"{endpoint} {address}:{port}: no answer")
					End If
				End Using
			Catch ex As Exception
				Report($"{endpoint} {address}:{port}: {ex.Message}")
			End Try
		Next
		Report("Test finished.")
	End Sub
End Class

''' <summary>Notes of one record in their own session (frmJobMonitor's side panel); Save commits them.</summary>
Public Class BelnorexItemNoteViewer
	Inherits UserControl

	''' <summary>
	''' The notes grid raises RecordsChanged on edits, which sets fDirty.
	''' </summary>
	Private ReadOnly notes As New BelnorexGridNoteList With {.Dock = DockStyle.Fill}
	Private ReadOnly bar As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden}
	Private fSession As UnitOfWork
	Private fDirty As Boolean

	Public Event CloseViewer As EventHandler

	Public Sub New()
		Dim saveButton As New ToolStripButton("Save")
		Dim closeButton As New ToolStripButton("Close")
		bar.Items.AddRange(New ToolStripItem() {saveButton, closeButton})
		AddHandler saveButton.Click, Sub() Save()
		AddHandler closeButton.Click, Sub() RaiseEvent CloseViewer(Me, EventArgs.Empty)
		Controls.Add(notes)
		Controls.Add(bar)
		AddHandler notes.RecordsChanged, Sub() fDirty = True
	End Sub

	''' <summary>Loads the record of type T with the id and shows its Notes.</summary>
	Public Sub LoadData(Of T)(id As Integer)
		' Disposing the previous session drops any uncommitted note changes of the previously
		' shown record.
		fSession?.Dispose()
		fSession = Data.DataModule.CreateSession()
		Dim record = LoadObjects(fSession, GetType(T), New BinaryOperator("ID", id)).Cast(Of Object).FirstOrDefault
		' The Notes collection belongs to fSession, so Save's commit stores the edits made in the
		' grid.
		notes.Collection = GetPathValue(record, "Notes")
	End Sub

	''' <summary>True when there are unsaved note changes.</summary>
	Public ReadOnly Property InTransaction As Boolean
		Get
			' Changes count as unsaved only while a session exists.
			Return fSession IsNot Nothing AndAlso fDirty
		End Get
	End Property

	Public Sub Save()
		' With no session nothing is committed, but the flag is still cleared.
		fSession?.CommitChanges()
		fDirty = False
	End Sub

	Protected Overrides Sub Dispose(disposing As Boolean)
		If disposing Then fSession?.Dispose()
		MyBase.Dispose(disposing)
	End Sub
End Class

''' <summary>BelnorexGridVendorServiceProduct.AddProduct: the product chosen, and any more chosen with it.</summary>
Public Class AddProductEventArgs
	Inherits EventArgs
	Public Sub New(productId As Integer, batchProductIds As Integer())
		Me.ProductID = productId
		Me.BatchProductIds = batchProductIds
	End Sub
	Public ReadOnly Property ProductID As Integer
	Public ReadOnly Property BatchProductIds As Integer()
End Class

''' <summary>Vendor service product catalogue: lists products (Filter), Add passes the chosen ones on.</summary>
Public Class BelnorexGridVendorServiceProduct
	Inherits BelnorexRecordGrid

	Public Enum ProductFilterEnum
		All
		Active
		Inactive
	End Enum

	Private ReadOnly btnChoose As New ToolStripButton("Add to descriptor")
	Private ReadOnly btnClose As New ToolStripButton("Close")
	Private fSession As Session

	Public Event CloseButtonClick As EventHandler
	Public Event AddProduct(sender As Object, e As AddProductEventArgs)

	Public Sub New()
		Table.MultiSelect = True
		Toolbar.Items.Add(btnChoose)
		Toolbar.Items.Add(btnClose)
		AddHandler btnClose.Click, Sub() RaiseEvent CloseButtonClick(Me, EventArgs.Empty)
		AddHandler btnChoose.Click, Sub()
										' Each selected row's Tag is turned into an id, and ids of
										' 0 or less are dropped. For example, selected ids 12, 0
										' and 7 give ProductID 12 and BatchProductIds {7}.
										Dim ids = Table.SelectedRows.Cast(Of DataGridViewRow).Select(Function(r) GetId(r.Tag)).Where(Function(i) i > 0).ToArray
										' No event is raised when no selected row has a usable id.
										If ids.Length > 0 Then RaiseEvent AddProduct(Me, New AddProductEventArgs(ids(0), ids.Skip(1).ToArray))
									End Sub
	End Sub

	Public Property Filter As ProductFilterEnum
	Public Property HideAdd As Boolean
	''' <summary>Shows the "Add to descriptor" button (choosing products for a descriptor).</summary>
	Public Property SelectProductMode As Boolean

	Protected Overrides ReadOnly Property AllowDeleteRecords As Boolean
		Get
		Return False
		End Get
	End Property

	Protected Overrides ReadOnly Property PreferredColumns As String()
		Get
			Return {"Code", "CommissionCode", "Title", "Group", "Category", "CommissionRateGroup", "IsActive"}
		End Get
	End Property

	Protected Overrides ReadOnly Property AllowAdd As Boolean
		Get
			Return Not HideAdd
		End Get
	End Property

	Protected Overrides Sub OnLoad(e As EventArgs)
		MyBase.OnLoad(e)
		' SelectProductMode is read once, on load.
		btnChoose.Visible = SelectProductMode
		UpdateButtons()
		' A Collection assigned before loading is kept; the catalogue is read only when none was
		' given.
		If DesignMode OrElse Collection IsNot Nothing Then Return
		fSession = Data.DataModule.CreateSession()
		Dim criteria As CriteriaOperator = Nothing
		' The filter applies only if VendorServiceProduct has IsActive: Active matches IsActive =
		' True and Inactive matches False.
		If Filter <> ProductFilterEnum.All AndAlso GetType(VendorServiceProduct).GetProperty("IsActive") IsNot Nothing Then criteria = New BinaryOperator("IsActive", Filter = ProductFilterEnum.Active)
		Collection = LoadObjects(fSession, GetType(VendorServiceProduct), criteria)
	End Sub

	''' <summary>Opens the catalogue in its own window.</summary>
	Public Shared Sub ShowProductCatalog()
		Dim f As New Form With {.Text = "Vendor Service Product Catalogue", .Size = New Size(900, 600), .StartPosition = FormStartPosition.CenterScreen}
		Dim grid As New BelnorexGridVendorServiceProduct With {.Dock = DockStyle.Fill, .HideAdd = True}
		AddHandler grid.CloseButtonClick, Sub() f.Close()
		f.Controls.Add(grid)
		' The window is modeless. Closing it disposes the grid, which disposes its session.
		f.Show()
	End Sub

	Protected Overrides Sub Dispose(disposing As Boolean)
		If disposing Then fSession?.Dispose()
		MyBase.Dispose(disposing)
	End Sub
End Class

''' <summary>
''' Business-register (ABN) search results for a new client. The register is not reachable here, so
''' the lookup is answered locally: the BMS's own clients whose ABN, ACN or names match.
''' Choosing a row fills the ABN/ACN/LegalName/TradingName editors.
''' </summary>
Public Class BelnorexGridABR
	Inherits BelnorexRecordGrid

	Private ReadOnly txtFind As New ToolStripTextBox With {.Width = 200}
	Private fSession As Session

	Public Sub New()
		btnEdit.Text = "Use"
		Dim find As New ToolStripButton("Search")
		' The search box and its button go at the front of the toolbar, before the base grid's
		' buttons.
		Toolbar.Items.Insert(0, txtFind)
		Toolbar.Items.Insert(1, find)
		AddHandler find.Click, Sub() Search(txtFind.Text)
		AddHandler txtFind.KeyDown, Sub(s, e) If e.KeyCode = Keys.Enter Then Search(txtFind.Text)
	End Sub

	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property ABN As DevExpress.XtraEditors.BaseEdit
	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property ACN As DevExpress.XtraEditors.BaseEdit
	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property LegalName As DevExpress.XtraEditors.BaseEdit
	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property TradingName As DevExpress.XtraEditors.BaseEdit

	Protected Overrides ReadOnly Property AllowAdd As Boolean
		Get
			Return False
		End Get
	End Property

	Protected Overrides ReadOnly Property AllowDeleteRecords As Boolean
		Get
		Return False
		End Get
	End Property

	Protected Overrides ReadOnly Property PreferredColumns As String()
		Get
			Return {"ABN", "ACN", "LegalName", "TradingName", "State", "PostCode"}
		End Get
	End Property

	''' <summary>Lists the registered businesses matching the text (ABN/ACN digits or a name).</summary>
	Public Sub Search(text As String)
		' Nothing becomes an empty string. The trimmed text is written back to the box, and empty
		' text ends the search with the current rows left as they are.
		text = If(text, "").Trim
		txtFind.Text = text
		If text = "" Then Return
		If fSession Is Nothing Then fSession = Data.DataModule.CreateSession()
		' Only the digits are kept, so "12 345 678" becomes "12345678".
		Dim digits = New String(text.Where(AddressOf Char.IsDigit).ToArray)
		Dim ops As New List(Of CriteriaOperator)
		For Each f In {"LegalName", "TradingName"}
			ops.Add(New FunctionOperator(FunctionOperatorType.Contains, New OperandProperty(f), New OperandValue(text)))
		Next
		' Number matching needs at least 6 digits, so text like "Unit 12" searches names only.
		' Each number field is used only if Entity has that property.
		If digits.Length >= 6 Then
			For Each f In {"ABN", "ACN"}
				If GetType(Entity).GetProperty(f) IsNot Nothing Then ops.Add(New FunctionOperator(FunctionOperatorType.Contains, New OperandProperty(f), New OperandValue(digits)))
			Next
		End If
		' Any single condition matching is enough, so names and numbers are searched together.
		Collection = LoadObjects(fSession, GetType(Entity), CriteriaOperator.Or(ops))
	End Sub

	Public Event BusinessChosen As EventHandler

	''' <summary>Fills the editors from the chosen business.</summary>
	Protected Overrides Sub OpenRecord(record As Object)
		' Each editor is optional and skipped when Nothing. Values are written as display text.
		For Each pair In {Tuple.Create(ABN, "ABN"), Tuple.Create(ACN, "ACN"), Tuple.Create(LegalName, "LegalName"), Tuple.Create(TradingName, "TradingName")}
			If pair.Item1 IsNot Nothing Then pair.Item1.EditValue = DisplayText(GetPathValue(record, pair.Item2))
		Next
		' Raised only after the editors have been filled.
		RaiseEvent BusinessChosen(Me, EventArgs.Empty)
	End Sub

	Protected Overrides Sub Dispose(disposing As Boolean)
		If disposing Then fSession?.Dispose()
		MyBase.Dispose(disposing)
	End Sub
End Class
