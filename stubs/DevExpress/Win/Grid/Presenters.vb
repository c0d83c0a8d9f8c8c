' Stand-in for DevExpress XtraGrid painting and input (not served here): a virtual-mode DataGridView
' shows a GridView's rows and raises the view's events from real input; cards show a LayoutView.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Namespace DevExpress.XtraGrid.Internal
	Friend Interface IViewPresenter
		Sub RefreshView()
		Sub SyncFocus()
	End Interface

	Friend Class GridViewPresenter
		Inherits DataGridView
		Implements IViewPresenter

		Private ReadOnly fView As GridView
		Private fSyncing As Boolean
		Private fSignature As String
		Private fColumn As Integer = -1

		Public Sub New(view As GridView)
			fView = view
			VirtualMode = True
			AllowUserToAddRows = False
			AllowUserToDeleteRows = False
			AllowUserToResizeRows = False
			AllowUserToOrderColumns = True
			BackgroundColor = SystemColors.Window
			BorderStyle = BorderStyle.None
			ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
			RowHeadersWidth = 24
			EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
			DoubleBuffered = True
			' A row committed in any way (here or by the form) is no longer an edited row.
			AddHandler fView.RowUpdated, Sub(s, e) fEditedRow = GridControl.InvalidRowHandle
		End Sub

		Public Sub RefreshView() Implements IViewPresenter.RefreshView
			fSyncing = True
			Try
				Dim cols = fView.VisibleColumnsOrdered
				Dim sig = String.Join("|", cols.Select(Function(c) c.GetHashCode() & ":" & c.GetCaption() & ":" & c.Width & ":" & IsCheck(c)))
				If sig <> fSignature Then
					fSignature = sig
					Columns.Clear()
					For Each c In cols
						Dim dc As DataGridViewColumn = If(IsCheck(c), New DataGridViewCheckBoxColumn(), New DataGridViewTextBoxColumn())
						dc.HeaderText = If(c.OptionsColumn.ShowCaption, c.GetCaption(), "")
						dc.Width = Math.Max(20, c.Width)
						dc.Tag = c
						dc.SortMode = DataGridViewColumnSortMode.Programmatic
						dc.ToolTipText = If(c.ToolTip, "")
						' Only left fixing is shown: a column fixed to the right scrolls with the
						' others here, whereas DevExpress keeps it pinned at the grid's right
						' edge.
						dc.Frozen = c.Fixed = FixedStyle.Left
						' A frozen column keeps its width: the others fill the grid (Mono refuses Fill over a frozen column).
						If c.Fixed = FixedStyle.Left Then dc.DisplayIndex = 0 : dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
						Columns.Add(dc)
					Next
					' Mono's grid keeps the first column it was scrolled to across new columns (and fails to paint when
					' there are fewer now): it is scrolled back to the first.
					HorizontalScrollBar.Value = 0
					OnResize(EventArgs.Empty)
				End If
				For Each dc As DataGridViewColumn In Columns
					Dim c = DirectCast(dc.Tag, GridColumn)
					dc.ReadOnly = Not CanEdit(c)
					dc.HeaderCell.SortGlyphDirection = If(c.SortOrder = DevExpress.Data.ColumnSortOrder.Ascending, SortOrder.Ascending, If(c.SortOrder = DevExpress.Data.ColumnSortOrder.Descending, SortOrder.Descending, SortOrder.None))
				Next
				AutoSizeColumnsMode = If(fView.OptionsView.ColumnAutoWidth, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
				If Not fView.OptionsView.ColumnAutoWidth AndAlso fView.AutoFillColumn IsNot Nothing Then
					For Each dc As DataGridViewColumn In Columns
						If dc.Tag Is fView.AutoFillColumn Then dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
					Next
				End If
				RowHeadersVisible = fView.OptionsView.ShowIndicator
				ColumnHeadersVisible = fView.OptionsView.ShowColumnHeaders
				MultiSelect = fView.OptionsSelection.MultiSelect
				SelectionMode = If(fView.FocusRectStyle = DrawFocusRectStyle.CellFocus AndAlso fView.OptionsBehavior.Editable, DataGridViewSelectionMode.CellSelect, DataGridViewSelectionMode.FullRowSelect)
				[ReadOnly] = Not fView.OptionsBehavior.Editable OrElse fView.OptionsBehavior.ReadOnly
				If fView.RowHeight > 0 Then RowTemplate.Height = fView.RowHeight
				fColumn = If(CurrentCell Is Nothing, -1, CurrentCell.ColumnIndex)
				If IsCurrentCellInEditMode Then EndEdit()
				' The rows are made again only when their number changes, so the cell the user is in stays current.
				If RowCount <> fView.RowCount Then
					RowCount = 0
					RowCount = fView.RowCount
				End If
				Invalidate()
			Finally
				fSyncing = False
			End Try
			SyncFocus()
		End Sub

		Protected Overrides Sub OnPaint(e As PaintEventArgs)
			fView.GridControl?.RefreshIfPending()
			MyBase.OnPaint(e)
		End Sub

		Private Function IsCheck(c As GridColumn) As Boolean
			If TypeOf c.ColumnEdit Is DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit Then Return True
			If c.ColumnEdit IsNot Nothing Then Return False
			Dim t = c.ColumnType
			Return t Is GetType(Boolean) OrElse t Is GetType(Boolean?)
		End Function

		' A column that takes no focus is not edited, nor is a bound column of a list that takes no edits (an XPView, a read-only
		' server-mode source).
		Private Function CanEdit(c As GridColumn) As Boolean
			Return fView.OptionsBehavior.Editable AndAlso Not fView.OptionsBehavior.ReadOnly AndAlso c.OptionsColumn.AllowEdit AndAlso Not c.OptionsColumn.ReadOnly AndAlso c.OptionsColumn.AllowFocus AndAlso
				(c.UnboundType <> DevExpress.Data.UnboundColumnType.Bound OrElse If(ListData.BindingListOf(fView.GridControl?.DataSource, fView.GridControl?.DataMember)?.AllowEdit, True))
		End Function

		Public Sub SyncFocus() Implements IViewPresenter.SyncFocus
			If fSyncing Then Return
			fSyncing = True
			Try
				Dim i = fView.GetVisibleIndex(fView.FocusedRowHandle)
				If i >= 0 AndAlso i < RowCount AndAlso ColumnCount > 0 Then
					Dim col = If(CurrentCell IsNot Nothing, CurrentCell.ColumnIndex, If(fColumn >= 0 AndAlso fColumn < ColumnCount, fColumn, FirstDisplayedColumn()))
					If CurrentCell Is Nothing OrElse CurrentCell.RowIndex <> i Then CurrentCell = Rows(i).Cells(col)
				End If
				Dim sel = fView.GetSelectedRows()
				If MultiSelect Then
					For Each r As DataGridViewRow In SelectedRows
						If Not sel.Contains(HandleAt(r.Index)) Then r.Selected = False
					Next
					For Each h In sel
						Dim vi = fView.GetVisibleIndex(h)
						If vi >= 0 AndAlso vi < RowCount Then Rows(vi).Selected = True
					Next
				End If
			Finally
				fSyncing = False
			End Try
		End Sub

		Private Function FirstDisplayedColumn() As Integer
			For Each c As DataGridViewColumn In Columns
				If c.Visible Then Return c.Index
			Next
			Return 0
		End Function

		Friend Function HandleAt(rowIndex As Integer) As Integer
			Dim d = fView.DisplayRows
			Return If(rowIndex >= 0 AndAlso rowIndex < d.Count, d(rowIndex), GridControl.InvalidRowHandle)
		End Function

		Private Function ColumnAt(index As Integer) As GridColumn
			Return If(index >= 0 AndAlso index < Columns.Count, DirectCast(Columns(index).Tag, GridColumn), Nothing)
		End Function

		Friend Function CalcHitInfo(pt As Point) As GridHitInfo
			Dim ht = HitTest(pt.X, pt.Y)
			Dim r As New GridHitInfo With {.View = fView, .HitPoint = pt}
			Select Case ht.Type
				Case DataGridViewHitTestType.Cell
					r.HitTest = GridHitTest.RowCell
					r.RowHandle = HandleAt(ht.RowIndex)
					r.Column = ColumnAt(ht.ColumnIndex)
				Case DataGridViewHitTestType.RowHeader
					r.HitTest = GridHitTest.RowIndicator
					r.RowHandle = HandleAt(ht.RowIndex)
				Case DataGridViewHitTestType.ColumnHeader
					r.HitTest = GridHitTest.Column
					r.Column = ColumnAt(ht.ColumnIndex)
				Case Else
					r.HitTest = If(RowCount = 0 OrElse pt.Y > 0, GridHitTest.EmptyRow, GridHitTest.None)
			End Select
			Return r
		End Function

		Protected Overrides Sub OnCellValueNeeded(e As DataGridViewCellValueEventArgs)
			Dim h = HandleAt(e.RowIndex)
			Dim c = ColumnAt(e.ColumnIndex)
			' A row gone before the grid is refreshed (removed from its own cell's click) has no value.
			If c Is Nothing OrElse h = GridControl.InvalidRowHandle Then Return
			If h < 0 AndAlso Not fView.IsNewItemRow(h) Then
				e.Value = If(e.ColumnIndex = FirstDisplayedColumn(), fView.GetGroupRowText(h), Nothing)
				Return
			End If
			Dim v = fView.GetRowCellValue(h, c)
			If TypeOf Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then
				e.Value = v IsNot Nothing AndAlso Not TypeOf v Is String AndAlso CBool(v)
			Else
				Dim edit = fView.GetCellEdit(h, c, False)
				If edit IsNot c.ColumnEdit AndAlso edit IsNot Nothing Then
					e.Value = edit.GetDisplayText(v)
				Else
					e.Value = fView.GetDisplayText(h, c, v)
				End If
			End If
		End Sub

		Protected Overrides Sub OnCellValuePushed(e As DataGridViewCellValueEventArgs)
			Dim h = HandleAt(e.RowIndex)
			Dim c = ColumnAt(e.ColumnIndex)
			If c Is Nothing OrElse (h < 0 AndAlso Not fView.IsNewItemRow(h)) Then Return
			Dim v As Object
			' A lookup cell takes the text of one of its rows and keeps that row's value; other text leaves the cell as it was.
			Dim lookup = TryCast(fView.GetCellEdit(h, c, True), DevExpress.XtraEditors.Repository.RepositoryItemLookUpEditBase)
			If lookup IsNot Nothing AndAlso TypeOf e.Value Is String Then
				Dim text = DirectCast(e.Value, String)
				Dim row = lookup.GetRows().Cast(Of Object)().FirstOrDefault(Function(r) String.Equals(lookup.GetRowText(r), text, StringComparison.CurrentCultureIgnoreCase))
				If row Is Nothing AndAlso text <> "" Then Return
				v = If(row Is Nothing, Nothing, ListData.ConvertTo(lookup.GetRowValue(row), c.ColumnType))
			Else
				v = ListData.ConvertTo(e.Value, c.ColumnType)
			End If
			fView.RaiseCellValueChanging(h, c, v)
			fView.SetRowCellValue(h, c, v)
			fEditedRow = h
		End Sub

		Private fEditedRow As Integer = GridControl.InvalidRowHandle

		' Moving the current cell off an edited row validates it (ValidateRow) and reports it updated (RowUpdated);
		' an invalid row keeps the current cell. Mono's grid raises no RowValidating, so this is done as the cell moves.
		Protected Overrides Function SetCurrentCellAddressCore(columnIndex As Integer, rowIndex As Integer, setAnchorCellAddress As Boolean, validateCurrentCell As Boolean, throughMouseClick As Boolean) As Boolean
			If Not fSyncing AndAlso CurrentCell IsNot Nothing AndAlso rowIndex <> CurrentCell.RowIndex Then
				If IsCurrentCellInEditMode AndAlso Not EndEdit() Then Return False
				If fEditedRow <> GridControl.InvalidRowHandle AndAlso HandleAt(CurrentCell.RowIndex) = fEditedRow AndAlso Not fView.UpdateCurrentRow() Then Return False
			End If
			Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
		End Function

		Protected Overrides Sub OnCellBeginEdit(e As DataGridViewCellCancelEventArgs)
			Dim h = HandleAt(e.RowIndex)
			If (h < 0 AndAlso Not fView.IsNewItemRow(h)) OrElse Not CanEdit(ColumnAt(e.ColumnIndex)) OrElse Not fView.RaiseShowingEditor() Then
				e.Cancel = True
				Return
			End If
			fView.GetCellEdit(h, ColumnAt(e.ColumnIndex), True)
			MyBase.OnCellBeginEdit(e)
		End Sub

		Protected Overrides Sub OnEditingControlShowing(e As DataGridViewEditingControlShowingEventArgs)
			MyBase.OnEditingControlShowing(e)
			Dim h = HandleAt(CurrentCell.RowIndex)
			Dim c = ColumnAt(CurrentCell.ColumnIndex)
			' Every cell except a check box is edited in the grid's plain text box, including a
			' lookup cell, which gets no drop-down, whereas DevExpress opens the column's own
			' editor in the cell.
			Dim tb = TryCast(e.Control, TextBox)
			If tb IsNot Nothing AndAlso c IsNot Nothing Then
				Dim v = fView.GetRowCellValue(h, c)
				Dim lookup = TryCast(fView.GetCellEdit(h, c, True), DevExpress.XtraEditors.Repository.RepositoryItemLookUpEditBase)
				tb.Text = If(lookup IsNot Nothing, lookup.GetDisplayText(v), If(v Is Nothing, "", v.ToString()))
			End If
			fView.RaiseShownEditor()
		End Sub

		Protected Overrides Sub OnCurrentCellDirtyStateChanged(e As EventArgs)
			MyBase.OnCurrentCellDirtyStateChanged(e)
			If IsCurrentCellDirty AndAlso TypeOf CurrentCell Is DataGridViewCheckBoxCell Then CommitEdit(DataGridViewDataErrorContexts.Commit)
		End Sub

		' A click on a check box writes its tick at once, as the check editor of DevExpress does.
		Protected Overrides Sub OnCellContentClick(e As DataGridViewCellEventArgs)
			MyBase.OnCellContentClick(e)
			If IsCurrentCellInEditMode AndAlso TypeOf CurrentCell Is DataGridViewCheckBoxCell Then CommitEdit(DataGridViewDataErrorContexts.Commit)
		End Sub

		Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
			MyBase.OnCellFormatting(e)
			Dim h = HandleAt(e.RowIndex)
			If h < 0 AndAlso Not fView.IsNewItemRow(h) Then
				e.CellStyle.BackColor = SystemColors.Control
				e.CellStyle.Font = BoldFonts.Bold(Font)
				Return
			End If
			Dim c = ColumnAt(e.ColumnIndex)
			Apply(e.CellStyle, c.AppearanceCell)
			Apply(e.CellStyle, fView.RaiseRowStyle(h))
			Apply(e.CellStyle, fView.RaiseRowCellStyle(h, c, fView.GetRowCellValue(h, c)))
		End Sub

		Private Shared Sub Apply(style As DataGridViewCellStyle, a As AppearanceObject)
			If a.BackColor <> Color.Empty Then
				style.BackColor = a.BackColor
				style.SelectionBackColor = ControlPaint.Dark(a.BackColor, 0.1F)
			End If
			If a.ForeColor <> Color.Empty Then
				style.ForeColor = a.ForeColor
				style.SelectionForeColor = a.ForeColor
			End If
			If a.Font IsNot Nothing AndAlso a.Options.UseFont Then style.Font = a.Font
		End Sub

		Protected Overrides Sub OnCellPainting(e As DataGridViewCellPaintingEventArgs)
			MyBase.OnCellPainting(e)
			If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
			Dim h = HandleAt(e.RowIndex)
			If h < 0 AndAlso Not fView.IsNewItemRow(h) Then
				' A group row: its text spans the whole row.
				e.PaintBackground(e.ClipBounds, False)
				If e.ColumnIndex = FirstDisplayedColumn() Then
					Dim g = fView.GetGroup(h)
					Dim r = GetRowDisplayRectangle(e.RowIndex, False)
					Dim text = If(fView.GetRowExpanded(h), "- ", "+ ") & fView.GetGroupRowText(h)
					TextRenderer.DrawText(e.Graphics, text, BoldFonts.Bold(Font), New Rectangle(e.CellBounds.X + g.Level * 12, r.Y, r.Right - e.CellBounds.X, r.Height), ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
				End If
				e.Handled = True
				Return
			End If
			Dim c = ColumnAt(e.ColumnIndex)
			Using cache As New DevExpress.Utils.Drawing.GraphicsCache(e.Graphics)
				Dim a As New AppearanceObject()
				a.BackColor = e.CellStyle.BackColor
				a.ForeColor = e.CellStyle.ForeColor
				Dim args As New RowCellCustomDrawEventArgs(cache, e.CellBounds, a, h, c, fView.GetRowCellValue(h, c), If(e.FormattedValue, "").ToString())
				If fView.RaiseCustomDrawCell(args) Then e.Handled = True
			End Using
			' A button cell shows its first button in its last 22 pixels, where a click presses it (OnCellMouseClick).
			Dim edit = TryCast(c.ColumnEdit, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit)
			' Any further buttons of the editor are neither drawn nor clickable here, while
			' DevExpress shows each of them.
			If e.Handled OrElse h < 0 OrElse edit Is Nothing OrElse edit.Buttons.Count = 0 Then Return
			Dim button As New Rectangle(e.CellBounds.Right - 22, e.CellBounds.Y, 22, e.CellBounds.Height - 1)
			Dim side = Math.Min(16, button.Height - 4)
			e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
			ButtonRenderer.DrawButton(e.Graphics, button, edit.Buttons(0).DisplayCaption(), Font, edit.Buttons(0).ImageOptions.GetImage(),
				New Rectangle(button.X + (button.Width - side) \ 2, button.Y + (button.Height - side) \ 2, side, side), False, VisualStyles.PushButtonState.Normal)
			e.Handled = True
		End Sub

		Protected Overrides Sub OnCurrentCellChanged(e As EventArgs)
			MyBase.OnCurrentCellChanged(e)
			If fSyncing OrElse CurrentCell Is Nothing Then Return
			Dim prev = fView.FocusedColumn
			fView.FocusedColumn = ColumnAt(CurrentCell.ColumnIndex)
			If prev IsNot fView.FocusedColumn Then fView.RaiseFocusedColumnChanged(prev, fView.FocusedColumn)
			fSyncing = True
			Try
				fView.FocusedRowHandle = HandleAt(CurrentCell.RowIndex)
			Finally
				fSyncing = False
			End Try
		End Sub

		Protected Overrides Sub OnSelectionChanged(e As EventArgs)
			MyBase.OnSelectionChanged(e)
			If fSyncing OrElse Not fView.OptionsSelection.MultiSelect Then Return
			fSyncing = True
			Try
				Dim idx As New List(Of Integer)
				If SelectionMode = DataGridViewSelectionMode.FullRowSelect Then
					For Each r As DataGridViewRow In SelectedRows
						idx.Add(r.Index)
					Next
				Else
					For Each c As DataGridViewCell In SelectedCells
						If Not idx.Contains(c.RowIndex) Then idx.Add(c.RowIndex)
					Next
				End If
				fView.SetSelection(idx.OrderBy(Function(i) i).Select(Function(i) HandleAt(i)))
			Finally
				fSyncing = False
			End Try
		End Sub

		Protected Overrides Sub OnColumnHeaderMouseClick(e As DataGridViewCellMouseEventArgs)
			MyBase.OnColumnHeaderMouseClick(e)
			Dim c = ColumnAt(e.ColumnIndex)
			If e.Button <> MouseButtons.Left OrElse c Is Nothing OrElse c.OptionsColumn.AllowSort = DefaultBoolean.False OrElse Not fView.OptionsCustomization.AllowSort Then Return
			Dim order = If(c.SortOrder = DevExpress.Data.ColumnSortOrder.Ascending, DevExpress.Data.ColumnSortOrder.Descending, DevExpress.Data.ColumnSortOrder.Ascending)
			' Only Shift alone keeps the other sorted columns, and a Ctrl click sorts the column
			' as a plain click does, whereas DevExpress clears the column's sorting on a Ctrl
			' click.
			Dim keep = If(ModifierKeys = Keys.Shift, fView.SortInfo.Where(Function(s) s.Column IsNot c).ToList(), New List(Of GridColumnSortInfo))
			keep.Add(New GridColumnSortInfo(c, order))
			fView.SortInfo.ClearAndAddRange(keep.ToArray())
		End Sub

		Protected Overrides Sub OnColumnWidthChanged(e As DataGridViewColumnEventArgs)
			MyBase.OnColumnWidthChanged(e)
			If fSyncing OrElse AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill Then Return
			Dim c = ColumnAt(e.Column.Index)
			If c IsNot Nothing Then c.Width = e.Column.Width
		End Sub

		Protected Overrides Sub OnCellMouseClick(e As DataGridViewCellMouseEventArgs)
			MyBase.OnCellMouseClick(e)
			If e.RowIndex < 0 Then Return
			Dim h = HandleAt(e.RowIndex)
			Dim c = ColumnAt(e.ColumnIndex)
			Dim pt = GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Location + New Size(e.X, e.Y)
			Dim me1 As New MouseEventArgs(e.Button, e.Clicks, pt.X, pt.Y, e.Delta)
			If h >= 0 AndAlso c IsNot Nothing Then fView.RaiseRowCellClick(New RowCellClickEventArgs(me1, h, c, fView.GetRowCellValue(h, c)))
			fView.RaiseRowClick(New RowClickEventArgs(me1, h))
			Dim edit = If(c Is Nothing OrElse h < 0, Nothing, TryCast(c.ColumnEdit, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit))
			If edit IsNot Nothing AndAlso e.Button = MouseButtons.Left AndAlso edit.Buttons.Count > 0 AndAlso e.X > GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Width - 22 Then
				' The click goes to a throwaway editor made for it and taken off ActiveEditor
				' right after, so a value the handler gives that editor is not written back to the
				' cell, unlike DevExpress, where the in-place editor's value reaches the cell.
				Dim editor = edit.CreateEditor()
				editor.EditValue = fView.GetRowCellValue(h, c)
				fView.ActiveEditor = editor
				edit.RaiseButtonClick(editor, New DevExpress.XtraEditors.Controls.ButtonPressedEventArgs(edit.Buttons(0)))
				fView.ActiveEditor = Nothing
			End If
		End Sub

		Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
			If e.Button = MouseButtons.Right Then
				Dim ht = HitTest(e.X, e.Y)
				If ht.RowIndex >= 0 AndAlso ht.ColumnIndex >= 0 AndAlso Not Rows(ht.RowIndex).Selected Then CurrentCell = Rows(ht.RowIndex).Cells(ht.ColumnIndex)
			End If
			MyBase.OnMouseDown(e)
			fView.RaiseMouseDown(e)
			If fView.GridControl IsNot Nothing Then fView.GridControl.RaiseControlMouseDown(Translate(e))
		End Sub

		Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
			MyBase.OnMouseUp(e)
			fView.RaiseMouseUp(e)
			Dim grid = fView.GridControl
			If grid IsNot Nothing Then grid.RaiseControlMouseUp(Translate(e))
			If e.Button <> MouseButtons.Right Then Return
			Dim hi = CalcHitInfo(e.Location)
			Dim type = If(hi.InRow, GridMenuType.Row, If(hi.InColumn, GridMenuType.Column, GridMenuType.User))
			Dim args As New PopupMenuShowingEventArgs(type, New DevExpress.XtraGrid.Menu.GridViewMenu(fView), hi, e.Location)
			fView.RaisePopupMenuShowing(args)
			If args.Allow AndAlso args.Menu IsNot Nothing Then args.Menu.ShowPopup(Me, e.Location)
		End Sub

		Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
			MyBase.OnMouseClick(e)
			fView.RaiseClick(e)
			If fView.GridControl IsNot Nothing Then
				fView.GridControl.RaiseControlClick(e)
				fView.GridControl.RaiseControlMouseClick(Translate(e))
			End If
		End Sub

		Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
			MyBase.OnMouseDoubleClick(e)
			Dim ht = HitTest(e.X, e.Y)
			If ht.RowIndex >= 0 AndAlso HandleAt(ht.RowIndex) < 0 Then
				' Group rows open and close only on a double click here, whereas DevExpress also
				' toggles a group on a single click of its expand button.
				fView.ToggleGroup(HandleAt(ht.RowIndex))
				Return
			End If
			' the second click of a double-click reaches RowCellClick with Clicks = 2, as in DevExpress
			Dim c = ColumnAt(ht.ColumnIndex)
			If ht.RowIndex >= 0 AndAlso c IsNot Nothing Then fView.RaiseRowCellClick(New RowCellClickEventArgs(e, HandleAt(ht.RowIndex), c, fView.GetRowCellValue(HandleAt(ht.RowIndex), c)))
			fView.RaiseDoubleClick(e)
			If fView.GridControl IsNot Nothing Then
				fView.GridControl.RaiseControlDoubleClick(e)
				fView.GridControl.RaiseControlMouseDoubleClick(Translate(e))
			End If
		End Sub

		Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
			MyBase.OnKeyDown(e)
			fView.RaiseKeyDown(e)
			If fView.GridControl IsNot Nothing Then fView.GridControl.RaiseControlKeyDown(e)
		End Sub

		Protected Overrides Sub OnDataError(displayErrorDialogIfNoHandler As Boolean, e As DataGridViewDataErrorEventArgs)
			e.ThrowException = False
		End Sub

		Private Function Translate(e As MouseEventArgs) As MouseEventArgs
			Dim grid = fView.GridControl
			Dim p = grid.PointToClient(PointToScreen(e.Location))
			Return New MouseEventArgs(e.Button, e.Clicks, p.X, p.Y, e.Delta)
		End Function
	End Class

	' A LayoutView: one card per row, each field at the template card's place.
	Friend Class CardPresenter
		Inherits FlowLayoutPanel
		Implements IViewPresenter

		Private ReadOnly fView As Views.Layout.LayoutView
		Private ReadOnly fCards As New List(Of Panel)

		Public Sub New(view As Views.Layout.LayoutView)
			fView = view
			AutoScroll = True
			BackColor = SystemColors.Window
		End Sub

		Public Sub RefreshView() Implements IViewPresenter.RefreshView
			SuspendLayout()
			For Each c In fCards
				c.Dispose()
			Next
			fCards.Clear()
			Controls.Clear()
			' SingleRecord and Carousel fall to the same left-to-right wrapping flow as MultiRow,
			' so their cards are laid out side by side, whereas DevExpress shows one record at a
			' time or a carousel in those modes.
			FlowDirection = If(fView.OptionsView.ViewMode = Views.Layout.LayoutViewMode.Column OrElse fView.OptionsView.ViewMode = Views.Layout.LayoutViewMode.MultiColumn, FlowDirection.TopDown, FlowDirection.LeftToRight)
			WrapContents = fView.OptionsView.ViewMode <> Views.Layout.LayoutViewMode.Column AndAlso fView.OptionsView.ViewMode <> Views.Layout.LayoutViewMode.Row
			' At most the first 500 rows get cards, whereas DevExpress's LayoutView reaches every
			' row by scrolling.
			For i = 0 To Math.Min(fView.RowCount, 500) - 1
				Dim h = fView.GetVisibleRowHandle(i)
				Dim card = CreateCard(h)
				card.Margin = New Padding(fView.CardHorzInterval, fView.CardVertInterval, fView.CardHorzInterval, fView.CardVertInterval)
				fCards.Add(card)
				Controls.Add(card)
			Next
			ResumeLayout()
			SyncFocus()
		End Sub

		Private Function CreateCard(h As Integer) As Panel
			Dim card As New Panel With {.Tag = h, .BorderStyle = BorderStyle.FixedSingle}
			Dim y = 2
			Dim right = fView.CardMinSize.Width
			' The fields the template card places show whether or not their columns are made Visible.
			For Each c In fView.Columns.Where(Function(x) x.Visible OrElse TryCast(x, LayoutViewColumn)?.LayoutViewField IsNot Nothing).ToList()
				Dim field = TryCast(c, LayoutViewColumn)?.LayoutViewField
				Dim bounds = If(field IsNot Nothing AndAlso field.Size.Width > 0, New Rectangle(field.Location, field.Size), New Rectangle(2, y, Math.Max(120, fView.CardMinSize.Width - 4), 20))
				y = Math.Max(y, bounds.Bottom + 2)
				right = Math.Max(right, bounds.Right + 2)
				Dim v = fView.GetRowCellValue(h, c)
				Dim img = TryCast(v, Image)
				If img Is Nothing AndAlso TypeOf v Is Byte() Then
					Try
						img = Image.FromStream(New IO.MemoryStream(DirectCast(v, Byte())))
					Catch ex As ArgumentException
					End Try
				End If
				Dim ctl As Control
				If img IsNot Nothing Then
					ctl = New PictureBox With {.Image = img, .SizeMode = PictureBoxSizeMode.Zoom}
				Else
					Dim text = fView.GetDisplayText(h, c, v)
					If field Is Nothing OrElse field.TextVisible Then text = c.GetCaption() & ": " & text
					' A field is a label or picture box that cannot be edited, whereas
					' DevExpress's cards hold in-place editors for their fields.
					ctl = New Label With {.Text = text, .AutoEllipsis = True}
				End If
				ctl.Bounds = bounds
				AddHandler ctl.MouseClick, Sub(s, e) OnCardClick(card, e)
				AddHandler ctl.MouseDoubleClick, Sub(s, e) OnCardDoubleClick(DirectCast(s, Control), e)
				card.Controls.Add(ctl)
			Next
			card.Size = New Size(right, Math.Max(y, fView.CardMinSize.Height))
			AddHandler card.MouseClick, Sub(s, e) OnCardClick(card, e)
			AddHandler card.MouseDoubleClick, Sub(s, e) OnCardDoubleClick(card, e)
			Return card
		End Function

		Private Sub OnCardClick(card As Panel, e As MouseEventArgs)
			fView.FocusedRowHandle = CInt(card.Tag)
			fView.RaiseClick(e)
		End Sub

		Private Sub OnCardDoubleClick(source As Control, e As MouseEventArgs)
			Dim grid = fView.GridControl
			Dim p = grid.PointToClient(source.PointToScreen(e.Location))
			fView.RaiseDoubleClick(e)
			grid.RaiseControlDoubleClick(e)
			grid.RaiseControlMouseDoubleClick(New MouseEventArgs(e.Button, e.Clicks, p.X, p.Y, e.Delta))
		End Sub

		Friend Function RowAt(pt As Point) As Integer
			For Each c In fCards
				If c.Bounds.Contains(pt) Then Return CInt(c.Tag)
			Next
			Return GridControl.InvalidRowHandle
		End Function

		Public Sub SyncFocus() Implements IViewPresenter.SyncFocus
			For Each c In fCards
				c.BackColor = If(CInt(c.Tag) = fView.FocusedRowHandle, SystemColors.GradientInactiveCaption, SystemColors.Window)
			Next
		End Sub
	End Class
End Namespace
