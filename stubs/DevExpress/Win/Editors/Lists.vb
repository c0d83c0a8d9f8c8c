' Stand-in for DevExpress list editors (not served here): ListBoxControl on ListBox and CheckedListBoxControl on
' CheckedListBox, listing Items or the rows of DataSource by DisplayMember (else by the fields of the first item
' template, on one line), plus their events.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors.Controls
	Public Class ListBoxItem
		Public Sub New()
		End Sub
		Public Sub New(value As Object)
			Me.Value = value
		End Sub
		Public Property Value As Object
		Public Property Description As String
		Public Overrides Function ToString() As String
			Return If(String.IsNullOrEmpty(Description), If(Value, "").ToString(), Description)
		End Function
	End Class

	Public Class ItemCheckEventArgs
		Inherits EventArgs
		Public Sub New(index As Integer, state As CheckState)
			Me.Index = index
			Me.State = state
		End Sub
		Public ReadOnly Property Index As Integer
		Public ReadOnly Property State As CheckState
	End Class
	Public Delegate Sub ItemCheckEventHandler(sender As Object, e As ItemCheckEventArgs)

	Public Class ItemCheckingEventArgs
		Inherits CancelEventArgs
		Public Sub New(index As Integer, newValue As CheckState, oldValue As CheckState)
			Me.Index = index
			Me.NewValue = newValue
			Me.OldValue = oldValue
		End Sub
		Public ReadOnly Property Index As Integer
		Public Property NewValue As CheckState
		Public ReadOnly Property OldValue As CheckState
	End Class
	Public Delegate Sub ItemCheckingEventHandler(sender As Object, e As ItemCheckingEventArgs)
End Namespace

Namespace DevExpress.XtraEditors.TableLayout
	Public Class TableRowDefinition
		Public Property Length As New TableDefinitionLength
		Public Property AutoHeight As Boolean
	End Class
	Public Class TableColumnDefinition
		Public Property Length As New TableDefinitionLength
	End Class
	Public Class TableDefinitionLength
		Public Property Value As Double
		Public Property Type As Integer
	End Class
	Public Class TemplatedItemElementAppearance
		Public ReadOnly Property Normal As New AppearanceObject
		Public ReadOnly Property Hovered As New AppearanceObject
		Public ReadOnly Property Selected As New AppearanceObject
	End Class
	Public Class TemplatedItemElementImageOptions
		Inherits ImageOptions
		Public Property ImageAlignment As TileItemContentAlignment
		Public Property ImageScaleMode As TileItemImageScaleMode
	End Class
	Public Class TemplatedItemElement
		Public Property FieldName As String = ""
		Public Property Text As String = ""
		Public Property TextAlignment As TileItemContentAlignment
		Public Property TextLocation As Point
		Public Property AnchorAlignment As AnchorAlignment
		Public Property RowIndex As Integer
		Public Property ColumnIndex As Integer
		Public ReadOnly Property Appearance As New TemplatedItemElementAppearance
		Public ReadOnly Property ImageOptions As New TemplatedItemElementImageOptions
	End Class
	Public Class ItemTemplateBase
		Public Property Name As String = ""
		Public ReadOnly Property Elements As New List(Of TemplatedItemElement)
		Public ReadOnly Property Rows As New List(Of TableRowDefinition)
		Public ReadOnly Property Columns As New List(Of TableColumnDefinition)
	End Class
End Namespace

Namespace DevExpress.XtraEditors
	Public Enum CheckMode
		[Default]
		Multiple
		[Single]
	End Enum

	Public Class ContextButtonOptions
		Public Property AllowGlyphSkinning As Boolean
		Public Property AllowHtmlText As Boolean
		Public Property AnimationType As ContextAnimationType
	End Class

	Public Class ListBoxDrawItemEventArgs
		Inherits EventArgs
		Public Sub New(item As Object, index As Integer, appearance As AppearanceObject, bounds As Rectangle, graphics As Graphics)
			Me.Item = item
			Me.Index = index
			Me.Appearance = appearance
			Me.Bounds = bounds
			Me.Graphics = graphics
		End Sub
		Public ReadOnly Property Item As Object
		Public ReadOnly Property Index As Integer
		Public ReadOnly Property Appearance As AppearanceObject
		Public ReadOnly Property Bounds As Rectangle
		Public ReadOnly Property Graphics As Graphics
		Public Property Handled As Boolean
	End Class
	Public Delegate Sub ListBoxDrawItemEventHandler(sender As Object, e As ListBoxDrawItemEventArgs)

	Public Class ListBoxControl
		Inherits ListBox
		Implements ISupportInitialize
		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub
		Private fDrawHandlers As Integer

		Public Sub New()
			IntegralHeight = False
		End Sub
		' A list that allows no selection can still be bound (WinForms would select its first row).
		Protected Overrides Sub OnDataSourceChanged(e As EventArgs)
			If SelectionMode <> SelectionMode.None Then
				MyBase.OnDataSourceChanged(e)
				Return
			End If
			SelectionMode = SelectionMode.One
			MyBase.OnDataSourceChanged(e)
			SelectionMode = SelectionMode.None
		End Sub
		' A right click raises MouseClick too, as in DevExpress (a WinForms list raises only MouseUp).
		Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
			MyBase.OnMouseUp(e)
			If e.Button = MouseButtons.Right Then OnMouseClick(e)
		End Sub
		Public ReadOnly Property Appearance As New AppearanceObject
		Public ReadOnly Property ContextButtonOptions As New ContextButtonOptions
		Public ReadOnly Property Templates As New List(Of TableLayout.ItemTemplateBase)
		Public Property StyleController As Object
		''' <summary>
		''' ToolTip, IncrementalSearch and HotTrackItems are only stored in this stub, while
		''' DevExpress shows the tooltip, searches items as the user types and highlights the item
		''' under the mouse.
		''' </summary>
		Public Property ToolTip As String = ""
		Public Property IncrementalSearch As Boolean
		Public Property HotTrackItems As Boolean

		' Sorts items added to Items (ascending only); a bound list shows its source's order.
		Private fSortOrder As SortOrder
		Public Property SortOrder As SortOrder
			Get
				Return fSortOrder
			End Get
			Set(value As SortOrder)
				fSortOrder = value
				' Descending still sorts ascending here, since Sorted has no direction, while
				' DevExpress sorts such a list in descending order.
				If DataSource Is Nothing Then Sorted = value <> SortOrder.None
			End Set
		End Property

		Public Function GetItem(index As Integer) As Object
			If index < 0 OrElse index >= Items.Count Then Return Nothing
			Return Items(index)
		End Function
		Public Function GetItemValue(index As Integer) As Object
			Return ListSource.GetValue(DataSource, GetItem(index), ValueMember)
		End Function
		Public ReadOnly Property ItemCount As Integer
			Get
				Return Items.Count
			End Get
		End Property
		Public Sub MakeItemVisible(index As Integer)
			If index >= 0 AndAlso index < Items.Count AndAlso (index < TopIndex OrElse index >= TopIndex + Math.Max(1, ClientSize.Height \ Math.Max(1, ItemHeight))) Then TopIndex = index
		End Sub
		Public Function FindItem(value As Object) As Integer
			For i = 0 To Items.Count - 1
				If ListSource.Same(Items(i), value) OrElse ListSource.Same(GetItemValue(i), value) Then Return i
			Next
			Return -1
		End Function

		' DrawItem lets handlers change an item's appearance; the list then draws it.
		Private fDrawItem As ListBoxDrawItemEventHandler
		Public Shadows Custom Event DrawItem As ListBoxDrawItemEventHandler
			AddHandler(value As ListBoxDrawItemEventHandler)
				fDrawItem = CType([Delegate].Combine(fDrawItem, value), ListBoxDrawItemEventHandler)
				' Owner drawing starts only once a handler is added, so Appearance changes nothing
				' on a list without DrawItem handlers, unlike DevExpress, which always applies it.
				DrawMode = DrawMode.OwnerDrawFixed
			End AddHandler
			RemoveHandler(value As ListBoxDrawItemEventHandler)
				fDrawItem = CType([Delegate].Remove(fDrawItem, value), ListBoxDrawItemEventHandler)
			End RemoveHandler
			RaiseEvent(sender As Object, e As ListBoxDrawItemEventArgs)
				fDrawItem?.Invoke(sender, e)
			End RaiseEvent
		End Event
		Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
			If e.Index < 0 OrElse e.Index >= Items.Count Then Return
			Dim ap As New AppearanceObject
			ap.Assign(Appearance)
			Dim item = Items(e.Index)
			RaiseEvent DrawItem(Me, New ListBoxDrawItemEventArgs(item, e.Index, ap, e.Bounds, e.Graphics))
			' Handled is ignored, so the item is drawn even when a handler sets it, whereas
			' DevExpress then skips its own painting.
			e.DrawBackground()
			Dim selected = (e.State And DrawItemState.Selected) <> 0
			' Only the appearance's ForeColor and Font are used, so a BackColor set by a handler
			' is not painted, unlike DevExpress.
			Dim fore = If(selected, SystemColors.HighlightText, If(ap.ForeColor.IsEmpty, ForeColor, ap.ForeColor))
			TextRenderer.DrawText(e.Graphics, GetItemText(item), If(ap.Options.UseFont, ap.Font, Font), e.Bounds, fore, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
			e.DrawFocusRectangle()
		End Sub
	End Class

	' Items are CheckedListBoxItems (from Items, or one per DataSource row with the ValueMember value as Value).
	Public Class CheckedListBoxControl
		Inherits CheckedListBox
		Implements ISupportInitialize
		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub
		Private fDataSource As Object
		Private fDisplayMember As String = ""
		Private fValueMember As String = ""
		Private fSyncing As Boolean

		Public Sub New()
			IntegralHeight = False
			CheckOnClick = True
			AddHandler Items.CollectionChanged, Sub() SyncItems()
		End Sub
		Public Shadows ReadOnly Property Items As New CheckedListBoxItemCollection
		''' <summary>
		''' Appearance, StyleController, IncrementalSearch and ToolTip are only stored in this stub
		''' and change neither drawing nor behaviour, unlike DevExpress.
		''' </summary>
		Public ReadOnly Property Appearance As New AppearanceObject
		Public ReadOnly Property Templates As New List(Of TableLayout.ItemTemplateBase)
		Public ReadOnly Property ContextButtonOptions As New ContextButtonOptions
		Public Property StyleController As Object
		Public Property CheckMode As CheckMode
		Public Property IncrementalSearch As Boolean
		Public Property ToolTip As String = ""

		Public Shadows Event ItemCheck As ItemCheckEventHandler
		Public Event ItemChecking As ItemCheckingEventHandler

		Public Shadows Property DataSource As Object
			Get
				Return fDataSource
			End Get
			Set(value As Object)
				' The same source again keeps the items and their checks, as DevExpress does.
				If value Is fDataSource Then Return
				fDataSource = value
				FillFromSource()
			End Set
		End Property
		Public Shadows Property DisplayMember As String
			Get
				Return fDisplayMember
			End Get
			Set(value As String)
				fDisplayMember = If(value, "")
				FillFromSource()
			End Set
		End Property
		Public Shadows Property ValueMember As String
			Get
				Return fValueMember
			End Get
			Set(value As String)
				fValueMember = If(value, "")
				FillFromSource()
			End Set
		End Property

		Private Sub FillFromSource()
			If fDataSource Is Nothing Then Return
			fSyncing = True
			Items.Clear()
			For Each r In ListSource.Rows(fDataSource)
				Dim text = If(fDisplayMember <> "", ListSource.GetValue(fDataSource, r, fDisplayMember), If(Templates.Count = 0, r,
					String.Join(" - ", Templates(0).Elements.OrderBy(Function(e) e.RowIndex).Select(Function(e) ListSource.GetValue(fDataSource, r, e.FieldName)).Where(Function(v) v IsNot Nothing AndAlso v.ToString() <> ""))))
				Items.Add(New CheckedListBoxItem(ListSource.GetValue(fDataSource, r, fValueMember), If(text, "").ToString()))
			Next
			fSyncing = False
			SyncItems()
		End Sub

		Private Sub SyncItems()
			If fSyncing Then Return
			fSyncing = True
			BeginUpdate()
			MyBase.Items.Clear()
			For Each i In Items
				MyBase.Items.Add(i, i.CheckState)
			Next
			EndUpdate()
			fSyncing = False
		End Sub

		Protected Overrides Sub OnItemCheck(ice As System.Windows.Forms.ItemCheckEventArgs)
			MyBase.OnItemCheck(ice)
			If fSyncing OrElse ice.Index < 0 OrElse ice.Index >= Items.Count Then Return
			Dim ce As New ItemCheckingEventArgs(ice.Index, ice.NewValue, ice.CurrentValue)
			RaiseEvent ItemChecking(Me, ce)
			If ce.Cancel Then
				ice.NewValue = ice.CurrentValue
				Return
			End If
			ice.NewValue = ce.NewValue
			fSyncing = True
			Items(ice.Index).CheckState = ce.NewValue
			fSyncing = False
			RaiseEvent ItemCheck(Me, New ItemCheckEventArgs(ice.Index, ce.NewValue))
		End Sub

		Public Shadows Sub SetItemChecked(index As Integer, value As Boolean)
			SetItemCheckState(index, If(value, CheckState.Checked, CheckState.Unchecked))
		End Sub
		Public Shadows Sub SetItemCheckState(index As Integer, value As CheckState)
			If index < 0 OrElse index >= Items.Count OrElse Items(index).CheckState = value Then Return
			MyBase.SetItemCheckState(index, value)
		End Sub
		Public Shadows Function GetItemChecked(index As Integer) As Boolean
			Return index >= 0 AndAlso index < Items.Count AndAlso Items(index).Checked
		End Function
		Public Sub CheckAll()
			For i = 0 To Items.Count - 1
				SetItemChecked(i, True)
			Next
		End Sub
		Public Sub UnCheckAll()
			For i = 0 To Items.Count - 1
				SetItemChecked(i, False)
			Next
		End Sub

		' The checked items' values (the rows themselves when there is no ValueMember).
		Public Shadows ReadOnly Property CheckedItems As List(Of Object)
			Get
				Return Items.Where(Function(i) i.Checked).Select(Function(i) i.Value).ToList()
			End Get
		End Property
		Public ReadOnly Property CheckedItemsCount As Integer
			Get
				Return Items.Where(Function(i) i.Checked).Count()
			End Get
		End Property
		Public ReadOnly Property ItemCount As Integer
			Get
				Return Items.Count
			End Get
		End Property
		Public Function GetItemValue(index As Integer) As Object
			Return If(index >= 0 AndAlso index < Items.Count, Items(index).Value, Nothing)
		End Function
		Public Function GetItem(index As Integer) As Object
			Return GetItemValue(index)
		End Function
		Public Function FindItem(value As Object) As Integer
			For i = 0 To Items.Count - 1
				If ListSource.Same(Items(i).Value, value) Then Return i
			Next
			Return -1
		End Function
		Public Sub MakeItemVisible(index As Integer)
			If index >= 0 AndAlso index < Items.Count Then TopIndex = index
		End Sub

		' Re-shows a changed item's check state.
		Protected Overrides Sub OnHandleCreated(e As EventArgs)
			MyBase.OnHandleCreated(e)
			SyncItems()
		End Sub
	End Class
End Namespace
