Imports System.ComponentModel
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.Xpo
Imports Belnorex.Data.Objects
Imports Belnorex.xUi

''' <summary>
''' Summary of a client (name, address, contact) with buttons to open it and, unless read-only, to
''' pick another client (in Session); ClientChanged tells the form.
''' </summary>
Public Class BelnorexClientView
	Inherits UserControl

	Private ReadOnly lblCaption As New Label With {.Dock = DockStyle.Left, .Width = 70, .TextAlign = ContentAlignment.TopLeft}
	Private ReadOnly lblName As New LinkLabel With {.Dock = DockStyle.Top, .Height = 20}
	Private ReadOnly lblDetails As New Label With {.Dock = DockStyle.Fill}
	Private ReadOnly btnChange As New Button With {.Text = "...", .Dock = DockStyle.Right, .Width = 28}
	Private fClient As Entity
	Private fReadOnly As Boolean
	Private fCollapsed As Boolean

	Public Event ClientChanged As EventHandler

	Public Sub New()
		' The body panel is added first and the caption last, because WinForms docks controls in
		' reverse order of addition. The caption therefore takes the left edge, the button the
		' right edge, and the body fills what remains; inside the body, lblName is added after
		' lblDetails so it docks to the top above the filled details.
		Dim body As New Panel With {.Dock = DockStyle.Fill}
		body.Controls.Add(lblDetails)
		body.Controls.Add(lblName)
		Controls.Add(body)
		Controls.Add(btnChange)
		Controls.Add(lblCaption)
		lblName.Font = AppearanceClientName.Font
		AddHandler lblName.LinkClicked, Sub()
											' Only a saved client (ID above 0) opens a detail
											' form; a new, unsaved client or no client makes the
											' link do nothing.
											If fClient IsNot Nothing AndAlso fClient.ID > 0 Then DefaultFormHandler.Handler.OpenDetailForm(Of Entity)(fClient.ID)
										End Sub
		AddHandler btnChange.Click, Sub() ChooseClient()
		' A Changed event that leaves Font as Nothing keeps the name's previous font instead of
		' clearing it.
		AddHandler AppearanceClientName.Changed, Sub() If AppearanceClientName.Font IsNot Nothing Then lblName.Font = AppearanceClientName.Font
	End Sub

	''' <summary>Look of the client's name.</summary>
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
	Public ReadOnly Property AppearanceClientName As New AppearanceObject

	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property Session As Session

	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property Client As Entity
		Get
			Return fClient
		End Get
		Set(value As Entity)
			' Assigning Client only redraws the labels and never raises ClientChanged; only
			' ChooseClient raises it, so code that sets Client itself is not notified back.
			fClient = value
			ShowClient()
		End Set
	End Property

	Public Property TextCaption As String
		Get
			Return lblCaption.Text
		End Get
		Set(value As String)
			lblCaption.Text = value
		End Set
	End Property

	''' <summary>Only the name is shown when True.</summary>
	Public Property Collapsed As Boolean
		Get
			Return fCollapsed
		End Get
		Set(value As Boolean)
			fCollapsed = value
			lblDetails.Visible = Not value
		End Set
	End Property

	Public Property IsReadOnly As Boolean
		Get
			Return fReadOnly
		End Get
		Set(value As Boolean)
			fReadOnly = value
			btnChange.Visible = Not value
		End Set
	End Property

	Private Sub ShowClient()
		' With no client the name shows a placeholder and the details are emptied, so text from an
		' earlier client cannot linger.
		If fClient Is Nothing Then
			lblName.Text = "(no client)"
			lblDetails.Text = ""
			Return
		End If
		lblName.Text = DisplayText(fClient)
		' Each path is read through GetPathValue and turned into text. Empty texts are dropped
		' (VB's string comparison also treats Nothing as ""), so a client with only Street and
		' Contact1Phone set shows exactly two lines and no blank ones.
		Dim lines = {"Street", "Suburb", "State", "PostCode", "Contact1FullName", "Contact1Phone", "Contact1Email"}.
			Select(Function(p) DisplayText(GetPathValue(fClient, p))).Where(Function(t) t <> "")
		lblDetails.Text = String.Join(Environment.NewLine, lines)
	End Sub

	Private Sub ChooseClient()
		' A cancelled dialog returns before Client changes and before ClientChanged is raised.
		Using f As New frmSelectClient(Session)
			If f.ShowDialog(FindForm()) <> DialogResult.OK Then Return
			' Without a Session the dialog's record is used as it is. With a Session the client is
			' loaded again by ID into that Session, so it belongs to the same session as the
			' form's other objects.
			Client = If(Session Is Nothing, DirectCast(f.SelectedRecord, Entity), Session.GetObjectByKey(Of Entity)(f.SelectedClientID))
		End Using
		' Raised after the dialog is disposed, and after the Client setter has already redrawn the
		' labels.
		RaiseEvent ClientChanged(Me, EventArgs.Empty)
	End Sub
End Class

''' <summary>Search box that lists matching clients; choosing one raises ClientSelected.</summary>
Public Class BelnorexClientSelect
	Inherits UserControl

	Private ReadOnly txtSearch As New TextBox With {.Dock = DockStyle.Top}
	Private ReadOnly lstResults As New ListBox With {.Dock = DockStyle.Fill, .IntegralHeight = False}
	Private fSession As Session

	Public Event ClientSelected(sender As Object, clientId As Integer)

	Public Sub New()
		' The list is added before the search box so that the box docks to the top and the list
		' fills the rest.
		Controls.Add(lstResults)
		Controls.Add(txtSearch)
		AddHandler txtSearch.KeyDown, Sub(s, e)
										  ' In this single-line If both statements belong to Then,
										  ' so only Enter runs the search. SuppressKeyPress keeps
										  ' that Enter from reaching the box.
										  If e.KeyCode = Keys.Enter Then RunSearch() : e.SuppressKeyPress = True
									  End Sub
		AddHandler lstResults.SelectedIndexChanged, Sub()
														Dim item = TryCast(lstResults.SelectedItem, PickerItem)
														' A cleared selection resets SelectedClientID to 0
														' but raises no ClientSelected; only a real item
														' raises it.
														SelectedClientID = If(item Is Nothing, 0, item.Id)
														If item IsNot Nothing Then RaiseEvent ClientSelected(Me, item.Id)
													End Sub
	End Sub

	Public Property SelectedClientID As Integer
	Public Property HideSites As Boolean
	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property AdditionalCriteria As CriteriaOperator

	''' <summary>Lists the clients whose names, ABN or suburb contain the text typed.</summary>
	Public Sub RunSearch()
		' The session is created on the first search and kept for later searches; Dispose closes
		' it.
		If fSession Is Nothing Then fSession = Data.DataModule.CreateSession()
		Dim text = txtSearch.Text.Trim
		Dim ops As New List(Of CriteriaOperator)
		For Each f In {"TradingName", "LegalName", "ABN", "Suburb"}
			ops.Add(New FunctionOperator(FunctionOperatorType.Contains, New OperandProperty(f), New OperandValue(text)))
		Next
		' CriteriaOperator.And leaves out Nothing operands. Empty text therefore adds no name
		' filter, and with no AdditionalCriteria and HideSites off the whole criteria is Nothing.
		' HideSites keeps only entities whose ParentEntity is null.
		Dim criteria = CriteriaOperator.And(If(text = "", Nothing, CriteriaOperator.Or(ops)), AdditionalCriteria, If(HideSites, New NullOperator("ParentEntity"), Nothing))
		lstResults.Items.Clear()
		' At most 300 matches are listed.
		lstResults.Items.AddRange(PickerItems(GetType(Entity), fSession, criteria).Take(300).ToArray)
	End Sub

	''' <summary>Shows the client picker searching for text; True with the chosen client's id.</summary>
	Public Shared Function Search(session As Session, ByRef id As Integer, Optional text As String = "") As Boolean
		' A Nothing search text is passed on as "".
		Using f As New frmSelectClient(session) With {.SearchText = If(text, "")}
			If f.ShowDialog(Form.ActiveForm) <> DialogResult.OK Then Return False
			' id is written only on OK; on Cancel the caller's value stays as it was.
			id = f.SelectedClientID
			Return True
		End Using
	End Function

	Protected Overrides Sub Dispose(disposing As Boolean)
		' Only the session RunSearch created is disposed here; a control that never searched has
		' none.
		If disposing Then fSession?.Dispose()
		MyBase.Dispose(disposing)
	End Sub
End Class

''' <summary>
''' Editor of a client's main details (names, ABN, contact, address and the optional lookups);
''' IsValidated is True when the required names are filled in.
''' </summary>
Public Class BelnorexClientSimpleEdit
	Inherits UserControl

	Private ReadOnly table As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .AutoScroll = True}
	Private ReadOnly lblTitle As New Label With {.Dock = DockStyle.Top, .Height = 24}
	Private fClient As Entity
	Private fValidated As Boolean

	Public Event ValidatedStateChanged As EventHandler

	Public Sub New()
		' The first column holds labels at a fixed 120 pixels, and the second column gives the
		' editors all the remaining width.
		table.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 120))
		table.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
		Controls.Add(table)
		Controls.Add(lblTitle)
		AddHandler AppearanceTitle.Changed, Sub() If AppearanceTitle.Font IsNot Nothing Then lblTitle.Font = AppearanceTitle.Font
	End Sub

	<DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
	Public ReadOnly Property AppearanceTitle As New AppearanceObject
	Public Property ShowTitle As Boolean = True
	Public Property ShowDealer As Boolean = True
	Public Property ShowBusinessUnit As Boolean
	Public Property ShowCompanyType As Boolean
	Public Property ShowIndustry As Boolean
	Public Property ShowPostal As Boolean = True

	<Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
	Public Overrides Property Text As String
		Get
			Return lblTitle.Text
		End Get
		Set(value As String)
			lblTitle.Text = value
		End Set
	End Property

	Public ReadOnly Property IsValidated As Boolean
		Get
			Return fValidated
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property Client As Entity
		Get
			Return fClient
		End Get
		Set(value As Entity)
			fClient = value
			BuildEditors()
		End Set
	End Property

	Private Function Fields() As List(Of String)
		Dim list As New List(Of String) From {"TradingName", "LegalName", "ABN", "Contact1FullName", "Contact1Phone", "Contact1Email", "Street", "Suburb", "State", "PostCode"}
		' With the defaults (ShowTitle, ShowDealer and ShowPostal on), the list is Title, the ten
		' base fields, the four postal fields and Dealer: 16 rows in this order.
		If ShowTitle Then list.Insert(0, "Title")
		If ShowPostal Then list.AddRange({"PostalAddress1", "PostalSuburb", "PostalState", "PostalPostCode"})
		If ShowDealer Then list.Add("Dealer")
		If ShowBusinessUnit Then list.Add("BusinessUnit")
		If ShowCompanyType Then list.Add("CompanyType")
		If ShowIndustry Then list.Add("Industry")
		Return list
	End Function

	Private Sub BuildEditors()
		table.SuspendLayout()
		table.Controls.Clear()
		' The table is rebuilt from scratch on each Client assignment, and then CheckValid
		' recomputes IsValidated. Assigning Nothing leaves an empty table and a False state.
		lblTitle.Visible = ShowTitle
		If fClient IsNot Nothing Then
			' Lookup lists are loaded from the client's own session.
			Dim session = SessionOf(fClient)
			For Each name As String In Fields()
				Dim p = fClient.GetType.GetProperty(name)
				' A listed field that the entity type lacks, or cannot write, gets no row at all.
				If p Is Nothing OrElse Not p.CanWrite Then Continue For
				Dim editor As Control
				If IsRecord(p.PropertyType) Then
					Dim combo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Dock = DockStyle.Fill}
					' The first entry is a blank item with Id 0, placed ahead of the loaded
					' records.
					combo.Items.Add(New PickerItem(0, "", Nothing))
					combo.Items.AddRange(PickerItems(p.PropertyType, session, Nothing).ToArray)
					' Copies are taken so that the handlers keep this field and this client. The
					' handlers would otherwise read the fClient field as it stands when they run,
					' after a later Client assignment.
					Dim prop = p, client = fClient
					' Shows the field's record now and again whenever the field is set, as the text boxes' bindings do.
					Dim showValue = Sub() combo.SelectedItem = combo.Items.Cast(Of PickerItem).FirstOrDefault(Function(i) i.Id = GetId(prop.GetValue(client, Nothing)))
					showValue()
					AddHandler client.PropertyChanged, Sub(s, e) If e.PropertyName = prop.Name Then showValue()
					' Choosing an entry writes that item's Value straight to the client's
					' property. Combos never call CheckValid, because validity depends only on
					' TradingName.
					AddHandler combo.SelectedIndexChanged, Sub() prop.SetValue(client, TryCast(combo.SelectedItem, PickerItem)?.Value, Nothing)
					editor = combo
				Else
					' Mono's binding connects only where the box finds a binding context when bound, so the box takes this
					' editor's; as that binding watches no PropertyChanged, the box reads its field again when that changes.
					Dim box As New TextBox With {.Dock = DockStyle.Fill, .BindingContext = BindingContext}
					' Formatting is on and Nothing displays as "". OnPropertyChanged writes every
					' keystroke to the client at once.
					Dim b = box.DataBindings.Add("Text", fClient, name, True, DataSourceUpdateMode.OnPropertyChanged, "")
					AddHandler fClient.PropertyChanged, Sub(s, e) If e.PropertyName = name Then b.ReadValue()
					' CheckValid reads TradingName from the client, not from the box.
					AddHandler box.TextChanged, Sub() CheckValid()
					editor = box
				End If
				' Label and editor are added in pairs, so the two columns fill row by row.
				table.Controls.Add(New Label With {.Text = SplitWords(name), .AutoSize = True, .Anchor = AnchorStyles.Left})
				table.Controls.Add(editor)
			Next
		End If
		table.ResumeLayout()
		CheckValid()
	End Sub

	Private Sub CheckValid()
		' Only a non-blank TradingName is required; the other fields may stay empty.
		Dim valid = fClient IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(DisplayText(GetPathValue(fClient, "TradingName")))
		' The event fires only when the state flips. Rebuilding with a valid client therefore
		' raises it once, from False to True, and again only when validity changes.
		If valid <> fValidated Then
			fValidated = valid
			RaiseEvent ValidatedStateChanged(Me, EventArgs.Empty)
		End If
	End Sub

	''' <summary>Edits the client in a dialog over the owner form; OK or Cancel.</summary>
	Public Shared Function ShowFlyoutAsync(owner As Form, client As Entity, caption As String, showTitle As Boolean, showDealer As Boolean, showBusinessUnit As Boolean,
										   showCompanyType As Boolean, showIndustry As Boolean, Optional tabIndex As Integer = 0) As Task(Of DialogResult)
		' ShowDialog blocks, so the returned Task is already complete. Cancel does not revert
		' values the bindings have already written to the client.
		Using dlg As New Form With {.Text = caption, .StartPosition = FormStartPosition.CenterParent, .Size = New Size(520, 560), .MinimizeBox = False, .ShowInTaskbar = False}
			Dim editor As New BelnorexClientSimpleEdit With {.Dock = DockStyle.Fill, .ShowTitle = showTitle, .ShowDealer = showDealer, .ShowBusinessUnit = showBusinessUnit,
				.ShowCompanyType = showCompanyType, .ShowIndustry = showIndustry, .Text = caption}
			Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .Height = 36}
			Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
			Dim cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
			' With right-to-left flow, Cancel, added first, sits at the far right, with OK to its
			' left.
			buttons.Controls.AddRange(New Control() {cancel, ok})
			' The editor is added before the buttons, so the button strip docks at the bottom and
			' the editor fills the rest.
			dlg.Controls.Add(editor)
			dlg.Controls.Add(buttons)
			dlg.CancelButton = cancel
			editor.Client = client
			' The initial state is read after Client is set, because that assignment may already
			' have raised ValidatedStateChanged before the handler below was attached.
			ok.Enabled = editor.IsValidated
			AddHandler editor.ValidatedStateChanged, Sub() ok.Enabled = editor.IsValidated
			Return Task.FromResult(dlg.ShowDialog(owner))
		End Using
	End Function
End Class

''' <summary>Jobs of a client; double-click opens the job.</summary>
Public Class BelnorexClientJob
	Inherits BelnorexRecordGrid

	Private fClient As Entity

	Public Sub New()
		btnAdd.Text = "New Job"
	End Sub

	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property Client As Entity
		Get
			Return fClient
		End Get
		Set(value As Entity)
			fClient = value
			' Jobs are queried in the client's own session by Client.ID. A Nothing or unsaved
			' client (ID 0 or less) leaves the grid with no collection.
			Collection = If(value Is Nothing OrElse value.ID <= 0, Nothing, New XPCollection(Of Job)(value.Session, New BinaryOperator("Client.ID", value.ID)))
		End Set
	End Property

	Protected Overrides ReadOnly Property PreferredColumns As String()
		Get
			Return {"ID", "CallDate", "Category", "Status", "Description", "Technician", "CompletedDate"}
		End Get
	End Property

	Protected Overrides Function CreateRecord() As Object
		' No record is returned here; the new job is made in a detail form opened with an action
		' carrying the client's ID.
		If fClient IsNot Nothing Then DefaultFormHandler.Handler.OpenDetailForm(Of Job)(New Actions.FormActionCollection(New Actions.ActionNewWithClient(fClient.ID)))
		Return Nothing
	End Function

	Protected Overrides Sub OpenRecord(record As Object)
		DefaultFormHandler.Handler.OpenDetailForm(Of Job)(GetId(record))
	End Sub

	Protected Overrides ReadOnly Property AllowDeleteRecords As Boolean
		Get
			Return False
		End Get
	End Property
End Class

''' <summary>Editor of one sale commission's main values.</summary>
Public Class BelnorexSaleCommissionSimpleEdit
	Inherits UserControl

	Private ReadOnly table As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .AutoScroll = True}
	Private ReadOnly lblTitle As New Label With {.Dock = DockStyle.Top, .Height = 24}
	Private fCommission As Object

	Public Sub New()
		table.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 130))
		table.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
		Controls.Add(table)
		Controls.Add(lblTitle)
		AddHandler AppearanceTitle.Changed, Sub() If AppearanceTitle.Font IsNot Nothing Then lblTitle.Font = AppearanceTitle.Font
	End Sub

	<DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
	Public ReadOnly Property AppearanceTitle As New AppearanceObject
	Public Property ShowTitle As Boolean = True

	<Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
	Public Overrides Property Text As String
		Get
			Return lblTitle.Text
		End Get
		Set(value As String)
			lblTitle.Text = value
		End Set
	End Property

	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property SaleCommission As Object
		Get
			Return fCommission
		End Get
		Set(value As Object)
			fCommission = value
			table.Controls.Clear()
			lblTitle.Visible = ShowTitle
			If value Is Nothing Then Return
			For Each name As String In {"CommissionType", "Dealer", "Description", "Quantity", "BaseSaleCommission", "CommissionPercent", "Multiplier", "AmountSubmitted", "DateExpected"}
				Dim p = value.GetType.GetProperty(name)
				If p Is Nothing Then Continue For
				' A box is read-only when the property cannot be written, refers to a record, or
				' is an enum.
				Dim box As New TextBox With {.Dock = DockStyle.Fill, .ReadOnly = Not p.CanWrite OrElse IsRecord(p.PropertyType) OrElse p.PropertyType.IsEnum}
				' Read-only values are shown once as text through DisplayText and do not follow
				' later changes. Editable ones are bound with OnValidation, so the value reaches
				' the object only when the box validates, not on each keystroke.
				If box.ReadOnly Then box.Text = DisplayText(p.GetValue(value, Nothing)) Else box.DataBindings.Add("Text", value, name, True, DataSourceUpdateMode.OnValidation, "")
				table.Controls.Add(New Label With {.Text = SplitWords(name), .AutoSize = True, .Anchor = AnchorStyles.Left})
				table.Controls.Add(box)
			Next
		End Set
	End Property
End Class
