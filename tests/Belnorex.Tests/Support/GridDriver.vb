Imports System.Reflection
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Views.Grid

' Drives a grid as a user does with the mouse: right-clicks a row and picks from the menu it shows.
Public Module GridDriver
	' Right-clicks the row of rowHandle (focusing it first) and returns the menu the program built.
	Public Function RowMenu(view As GridView, rowHandle As Integer) As DXPopupMenu
		view.FocusedRowHandle = rowHandle
		Application.DoEvents()
		Dim presenter = AllControls(view.GridControl).OfType(Of DataGridView).First()
		Dim cell = presenter.CurrentCell
		presenter.FirstDisplayedScrollingRowIndex = cell.RowIndex
		Dim rect = presenter.GetCellDisplayRectangle(cell.ColumnIndex, cell.RowIndex, False)
		Dim menu As DXPopupMenu = Nothing
		Dim grab As PopupMenuShowingEventHandler = Sub(s, e)
													   menu = e.Menu
													   e.Allow = False
												   End Sub
		AddHandler view.PopupMenuShowing, grab
		Try
			GetType(Control).GetMethod("OnMouseUp", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(presenter,
				{New MouseEventArgs(MouseButtons.Right, 1, rect.X + 2, rect.Y + 2, 0)})
		Finally
			RemoveHandler view.PopupMenuShowing, grab
		End Try
		Return menu
	End Function

	' Double-clicks the row of rowHandle.
	Public Sub DoubleClickRow(view As GridView, rowHandle As Integer)
		view.FocusedRowHandle = rowHandle
		Application.DoEvents()
		Dim presenter = AllControls(view.GridControl).OfType(Of DataGridView).First()
		presenter.FirstDisplayedScrollingRowIndex = presenter.CurrentCell.RowIndex
		Dim rect = presenter.GetCellDisplayRectangle(presenter.CurrentCell.ColumnIndex, presenter.CurrentCell.RowIndex, False)
		GetType(Control).GetMethod("OnMouseDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(presenter,
			{New MouseEventArgs(MouseButtons.Left, 2, rect.X + 2, rect.Y + 2, 0)})
	End Sub

	' Clicks the item of that caption (a path "Sub > Item" opens the submenus on the way).
	Public Sub ClickItem(menu As DXPopupMenu, path As String)
		Dim items As IEnumerable(Of DXMenuItem) = menu.Items.Cast(Of DXMenuItem)
		Dim item As DXMenuItem = Nothing
		For Each caption In path.Split(">"c).Select(Function(p) p.Trim())
			item = items.FirstOrDefault(Function(i) i.Caption = caption)
			If item Is Nothing Then Throw New InvalidOperationException($"No menu item '{caption}' in: {String.Join(", ", items.Select(Function(i) i.Caption))}")
			Dim sub1 = TryCast(item, DXSubMenuItem)
			If sub1 IsNot Nothing Then
				GetType(DXSubMenuItem).GetMethod("OnBeforePopup", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(sub1, Nothing)
				items = sub1.Items.Cast(Of DXMenuItem)
			End If
		Next
		item.PerformClick()
	End Sub

	' Types text into a cell as a user does: clicks the cell, types (which opens its editor) and presses Enter (unless told not to).
	Public Sub TypeInto(view As GridView, rowHandle As Integer, field As String, text As String, Optional pressEnter As Boolean = True)
		view.FocusedRowHandle = rowHandle
		Application.DoEvents()
		Dim presenter = view.GridControl.Controls.OfType(Of DataGridView).First()
		Dim column = presenter.Columns.Cast(Of DataGridViewColumn).First(Function(c) CType(c.Tag, DevExpress.XtraGrid.Columns.GridColumn).FieldName = field)
		presenter.Focus()
		Dim index = view.GetVisibleIndex(rowHandle)
		presenter.FirstDisplayedScrollingRowIndex = index
		Dim rect = presenter.GetCellDisplayRectangle(column.Index, index, False)
		ClickAt(presenter, rect.X + rect.Width \ 2, rect.Y + rect.Height \ 2)
		Application.DoEvents()
		Assert.Equal(New Point(column.Index, index), presenter.CurrentCellAddress)
		' A click on the cell already current opens its editor (Mono).
		Assert.True(presenter.IsCurrentCellInEditMode OrElse presenter.BeginEdit(True), field & " takes no typing")
		presenter.EditingControl.Text = text
		If pressEnter Then Press(presenter, Keys.Enter)
		Application.DoEvents()
	End Sub

	' Clicks the grid at the point with the left button, as the mouse does.
	Public Sub ClickAt(presenter As DataGridView, x As Integer, y As Integer)
		Dim click As New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
		For Each handler In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
			GetType(Control).GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(presenter, {click})
		Next
	End Sub

	' Presses a key (Enter, Tab) in the grid, as the keyboard does.
	Public Sub Press(presenter As DataGridView, key As Keys)
		GetType(DataGridView).GetMethod("ProcessDialogKey", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(presenter, {key})
	End Sub

	' Clicks a link, such as a grid's "Click here to add a new row".
	Public Sub ClickLink(link As LinkLabel)
		GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
	End Sub

	' The row handle of the loaded row whose field has that value (-1 when none).
	Public Function RowOf(view As GridView, field As String, value As Object) As Integer
		For h = 0 To view.DataRowCount - 1
			If Equals(CStr(view.GetRowCellValue(h, field)), CStr(value)) Then Return h
		Next
		Return -1
	End Function

	Public Iterator Function AllControls(root As Control) As IEnumerable(Of Control)
		For Each c As Control In root.Controls
			Yield c
			For Each inner In AllControls(c)
				Yield inner
			Next
		Next
	End Function
End Module
