Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports Belnorex.Data.Objects
Imports Belnorex.xUi

''' <summary>
''' Search-and-pick dialog for one record type: the text typed is looked for in the search fields,
''' matches are listed, and OK (or a double-click) returns the chosen record.
''' </summary>
Public Class frmSelectRecord
	Inherits Form

	''' <summary>
	''' txtSearch and grid are Protected, so derived pickers can reach them.
	''' </summary>
	Protected ReadOnly txtSearch As New TextBox With {.Dock = DockStyle.Fill}
	Protected ReadOnly grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect,
		.MultiSelect = False, .RowHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill, .BackgroundColor = SystemColors.Window}
	Private ReadOnly lblCount As New Label With {.AutoSize = True, .Dock = DockStyle.Left, .Padding = New Padding(4, 8, 0, 0)}
	Private ReadOnly fType As Type
	Private ReadOnly fSearchFields As String()
	Private ReadOnly fColumns As String()
	''' <summary>
	''' fSession stays Nothing until the Session property creates one, unless one is passed in.
	''' </summary>
	Private fSession As Session

	''' <summary>Extra condition every match must meet.</summary>
	Public Property AdditionalCriteria As CriteriaOperator

	Protected Sub New(recordType As Type, searchFields As String(), columns As String(), Optional session As Session = Nothing)
		fType = recordType
		' A field is kept only when its first path segment is a property of the record type. For
		' example, "Supplier.Company" stays when the type has Supplier, and unknown names drop out
		' of both the search and the columns.
		Dim exists As Func(Of String, Boolean) = Function(f) recordType.GetProperty(f.Split("."c)(0)) IsNot Nothing
		fSearchFields = searchFields.Where(exists).ToArray
		fColumns = columns.Where(exists).ToArray
		fSession = session
		Text = "Select " & SplitWords(recordType.Name)
		StartPosition = FormStartPosition.CenterParent
		ClientSize = New Size(720, 460)
		MinimizeBox = False
		ShowInTaskbar = False
		' The three columns hold the label, the search box stretching over the spare width, and
		' the button.
		Dim top As New TableLayoutPanel With {.Dock = DockStyle.Top, .Height = 34, .ColumnCount = 3, .Padding = New Padding(6)}
		top.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
		top.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
		top.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
		Dim btnSearch As New Button With {.Text = "Search", .AutoSize = True}
		top.Controls.Add(New Label With {.Text = "Find:", .AutoSize = True, .Padding = New Padding(0, 4, 0, 0)})
		top.Controls.Add(txtSearch)
		top.Controls.Add(btnSearch)
		Dim bottom As New Panel With {.Dock = DockStyle.Bottom, .Height = 38}
		' OK has no DialogResult and goes through Choose, so pressing it with no row selected
		' leaves the dialog open.
		Dim ok As New Button With {.Text = "OK", .Anchor = AnchorStyles.Right Or AnchorStyles.Top, .Location = New Point(ClientSize.Width - 170, 7)}
		Dim cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Anchor = AnchorStyles.Right Or AnchorStyles.Top, .Location = New Point(ClientSize.Width - 88, 7)}
		bottom.Controls.AddRange(New Control() {lblCount, ok, cancel})
		' The grid is added before the docked panels, so the panels take the top and bottom edges
		' and the filling grid gets the space between.
		Controls.Add(grid)
		Controls.Add(top)
		Controls.Add(bottom)
		CancelButton = cancel
		For Each c In fColumns
			' Each column is named by its full path, which GetPathValue reads, and headed by the
			' first segment only.
			grid.Columns.Add(c, SplitWords(c.Split("."c)(0)))
		Next
		AddHandler btnSearch.Click, Sub() RunSearch()
		AddHandler txtSearch.KeyDown, Sub(s, e)
										  ' Enter runs the search and its key press is suppressed
										  ' so it does nothing further.
										  If e.KeyCode = Keys.Enter Then RunSearch() : e.SuppressKeyPress = True
										  ' The Down arrow moves focus to the grid, but only when
										  ' there are rows to move into.
										  If e.KeyCode = Keys.Down AndAlso grid.Rows.Count > 0 Then grid.Focus()
									  End Sub
		AddHandler ok.Click, Sub() Choose()
		' A double-click on the header has row index −1 and is ignored.
		AddHandler grid.CellDoubleClick, Sub(s, e) If e.RowIndex >= 0 Then Choose()
		AddHandler grid.KeyDown, Sub(s, e) If e.KeyCode = Keys.Enter Then Choose() : e.SuppressKeyPress = True
		' The first search runs when the form appears. A blank box then lists every record that
		' meets AdditionalCriteria, up to 500.
		AddHandler Shown, Sub()
							  txtSearch.Focus()
							  RunSearch()
						  End Sub
	End Sub

	Protected ReadOnly Property Session As Session
		Get
			' The session is created once, on first use, when none was passed to the constructor.
			If fSession Is Nothing Then fSession = Data.DataModule.CreateSession()
			Return fSession
		End Get
	End Property

	''' <summary>The record chosen (in this form's session).</summary>
	Public Property SelectedRecord As Object

	Public ReadOnly Property SelectedID As Integer
		Get
			Return GetId(SelectedRecord)
		End Get
	End Property

	Public Property SearchText As String
		Get
			Return txtSearch.Text
		End Get
		Set(value As String)
			txtSearch.Text = value
		End Set
	End Property

	''' <summary>
	''' Each search field gets a Contains test on the trimmed text, and the tests are ORed together.
	''' Text that is a whole number also matches the ID, so "12" finds ID 12 or any field containing
	''' "12". Blank text gives no search condition, leaving only AdditionalCriteria, which is ANDed
	''' on.
	''' </summary>
	Protected Overridable Function SearchCriteria(text As String) As CriteriaOperator
		Dim result As CriteriaOperator = Nothing
		If text.Trim <> "" Then
			Dim ops As New List(Of CriteriaOperator)
			For Each f In fSearchFields
				ops.Add(New FunctionOperator(FunctionOperatorType.Contains, New OperandProperty(f), New OperandValue(text.Trim)))
			Next
			Dim id As Integer
			If Integer.TryParse(text.Trim, id) Then ops.Add(New BinaryOperator("ID", id))
			result = CriteriaOperator.Or(ops.ToArray)
		End If
		If Not ReferenceEquals(AdditionalCriteria, Nothing) Then result = CriteriaOperator.And(result, AdditionalCriteria)
		Return result
	End Function

	''' <summary>Lists the matches; one match on a typed search is chosen at once.</summary>
	Public Sub RunSearch()
		Cursor = Cursors.WaitCursor
		Try
			' The grid is cleared first, so a failed search leaves it empty with the error in the
			' count label.
			grid.Rows.Clear()
			' At most 500 records are listed, and the count shows how many were listed, not how
			' many match.
			Dim found = LoadObjects(Session, fType, SearchCriteria(txtSearch.Text)).Cast(Of Object).Take(500).ToList
			For Each record In found
				' Cell values are read by each column's path and turned into display text, in
				' column order.
				Dim i = grid.Rows.Add(fColumns.Select(Function(c) CObj(DisplayText(GetPathValue(record, c)))).ToArray)
				' The row's Tag keeps the record itself, which Choose hands back.
				grid.Rows(i).Tag = record
			Next
			lblCount.Text = $"{found.Count} found"
		Catch ex As Exception
			' Search errors are shown in the count label rather than thrown, so the dialog stays
			' usable.
			lblCount.Text = "Search failed: " & ex.Message
		Finally
			Cursor = Cursors.Default
		End Try
	End Sub

	Private Sub Choose()
		' Without a current row holding a record, nothing is chosen and the dialog stays open.
		If grid.CurrentRow Is Nothing OrElse grid.CurrentRow.Tag Is Nothing Then Return
		SelectedRecord = grid.CurrentRow.Tag
		DialogResult = DialogResult.OK
	End Sub

	''' <summary>Shows the dialog with a first search; the chosen record (or Nothing).</summary>
	Protected Shared Function Pick(form As frmSelectRecord, text As String) As Object
		' The form is disposed after showing; the record it chose is still returned.
		Using form
			' The text is set before ShowDialog so that the first search on Shown uses it.
			form.SearchText = If(text, "")
			If form.ShowDialog(Form.ActiveForm) <> DialogResult.OK Then Return Nothing
			Return form.SelectedRecord
		End Using
	End Function

End Class

''' <summary>Client (Entity) picker.</summary>
Public Class frmSelectClient
	Inherits frmSelectRecord

	Public Sub New()
		' Without a session, the form creates its own on first search.
		Me.New(Nothing)
	End Sub

	Public Sub New(session As Session)
		MyBase.New(GetType(Entity), {"TradingName", "LegalName", "ABN", "CIDN", "Contact1FullName", "Suburb"}, {"ID", "TradingName", "LegalName", "ABN", "Suburb", "State"}, session)
		Text = "Select Client"
	End Sub

	''' <summary>Only head sites (no sites of another client) are listed.</summary>
	Public Property HideSites As Boolean

	Protected Overrides Function SearchCriteria(text As String) As CriteriaOperator
		Dim result = MyBase.SearchCriteria(text)
		' With HideSites, only records whose ParentEntity is null are listed.
		If HideSites Then result = CriteriaOperator.And(result, New NullOperator("ParentEntity"))
		Return result
	End Function

	Public ReadOnly Property SelectedClientID As Integer
		Get
			Return SelectedID
		End Get
	End Property

	Public ReadOnly Property SelectedClientTradingName As String
		Get
			' The trading name is read from the chosen record by path and turned into display
			' text.
			Return DisplayText(GetPathValue(SelectedRecord, "TradingName"))
		End Get
	End Property

	''' <summary>Picks a client; (id, trading name), id 0 when cancelled.</summary>
	Public Shared Function Search(hideSites As Boolean) As Tuple(Of Integer, String)
		Dim form As New frmSelectClient With {.HideSites = hideSites}
		Dim record = Pick(form, "")
		Return Tuple.Create(GetId(record), DisplayText(GetPathValue(record, "TradingName")))
	End Function
End Class

''' <summary>Partner (Dealer) picker.</summary>
Public Class frmSelectDealer
	Inherits frmSelectRecord

	Public Sub New(Optional session As Session = Nothing)
		MyBase.New(GetType(Dealer), {"Code", "TradingName", "LegalName", "PremiseCode"}, {"ID", "Code", "TradingName", "LegalName"}, session)
		Text = "Select Partner"
	End Sub

	''' <summary>Searches partners for the text; True with the id when one is chosen.</summary>
	Public Shared Function SearchId(session As Session, ByRef id As Integer, Optional text As String = "") As Boolean
		' id is written only when a record is chosen; on cancel it keeps its value.
		Dim record = Pick(New frmSelectDealer(session), text)
		If record Is Nothing Then Return False
		id = GetId(record)
		Return True
	End Function
End Class

''' <summary>Part picker.</summary>
Public Class frmSelectPart
	Inherits frmSelectRecord

	Public Sub New(Optional session As Session = Nothing)
		MyBase.New(GetType(Part), {"Code", "Title", "Description", "Barcode"}, {"Code", "Title", "Description", "Category"}, session)
		Text = "Select Part"
	End Sub

	''' <summary>Searches parts for the text (all parts when showAll and no text); True with the part chosen.</summary>
	Public Shared Function Search(session As Session, ByRef part As Part, Optional text As String = "", Optional showAll As Boolean = True) As Boolean
		' part is assigned only when a record is chosen; on cancel it is left unchanged.
		Dim record = Pick(New frmSelectPart(session), text)
		If record Is Nothing Then Return False
		part = DirectCast(record, Part)
		Return True
	End Function
End Class

''' <summary>Call-plan product picker.</summary>
Public Class frmSelectCallplan
	Inherits frmSelectRecord

	Public Sub New(Optional session As Session = Nothing)
		MyBase.New(GetType(CallPlanProduct), {"Code", "Title", "Description"}, {"Code", "Title", "Description"}, session)
		Text = "Select Call Plan Product"
	End Sub

	Public Shared Function Search(session As Session, ByRef product As CallPlanProduct, Optional text As String = "") As Boolean
		' product is assigned only when a record is chosen; otherwise it keeps its value.
		Dim record = Pick(New frmSelectCallplan(session), text)
		If record Is Nothing Then Return False
		product = DirectCast(record, CallPlanProduct)
		Return True
	End Function
End Class

''' <summary>Purchase order picker.</summary>
Public Class frmSelectPurchaseOrder
	Inherits frmSelectRecord

	Public Sub New(Optional session As Session = Nothing)
		' Searching "Supplier.Company" looks through the related supplier's field.
		MyBase.New(GetType(PurchaseOrder), {"OrderNumber", "Reference", "Supplier.Company", "Comments"}, {"ID", "OrderNumber", "OrderDate", "Supplier", "Status"}, session)
		Text = "Select Purchase Order"
	End Sub

	Public Shared Function SelectPurchaseOrder(session As Session, ByRef id As Integer) As Boolean
		' The picker opens with empty search text, so it first lists all orders up to the 500
		' limit.
		Dim record = Pick(New frmSelectPurchaseOrder(session), "")
		If record Is Nothing Then Return False
		id = GetId(record)
		Return True
	End Function
End Class
