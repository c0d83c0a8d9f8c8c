Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors

Namespace Extensions

	''' <summary>Right-click menu of a list box: selects the item under the mouse and shows items, plus
	''' "Delete" (removes the selected items from the list's data source) when allowDelete.</summary>
	Public Module PopupMenuHelper
		Public Sub ShowPopup(list As ListBoxControl, e As MouseEventArgs, allowDelete As Boolean, Optional items As DXMenuItem() = Nothing)
			Dim index = list.IndexFromPoint(e.Location)
			If index >= 0 AndAlso Not list.SelectedIndices.Contains(index) Then
				list.ClearSelected()
				list.SelectedIndex = index
			End If
			Dim menu As New DXPopupMenu
			If items IsNot Nothing Then menu.Items.AddRange(items)
			If allowDelete Then menu.Items.Add(New DXMenuItem("Delete", Sub() RemoveSelected(list)) With {.Enabled = list.SelectedItems.Count > 0, .BeginGroup = menu.Items.Count > 0})
			If menu.Items.Count > 0 Then menu.ShowPopup(list, e.Location)
		End Sub

		Private Sub RemoveSelected(list As ListBoxControl)
			Dim data = TryCast(list.DataSource, IList)
			If data Is Nothing Then Return
			For Each item In list.SelectedItems.Cast(Of Object).ToList()
				data.Remove(item)
			Next
			list.Refresh()
		End Sub
	End Module

End Namespace
