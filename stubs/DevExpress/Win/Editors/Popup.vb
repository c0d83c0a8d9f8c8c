' Stand-in for DevExpress popup editors (not served here): PopupBaseEdit, LookUpEdit, ComboBoxEdit, ImageComboBoxEdit,
' CheckedComboBoxEdit and their repository items. List editors show a ComboBox or a dropdown list of their items.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors.Controls
	Public Class LookUpColumnInfo
		Public Sub New()
		End Sub
		Public Sub New(fieldName As String)
			Me.FieldName = fieldName
		End Sub
		Public Sub New(fieldName As String, caption As String)
			Me.FieldName = fieldName
			Me.Caption = caption
		End Sub
		Public Sub New(fieldName As String, caption As String, width As Integer)
			Me.New(fieldName, caption)
			Me.Width = width
		End Sub
		Public Sub New(fieldName As String, caption As String, width As Integer, formatType As FormatType, formatString As String, visible As Boolean,
					   alignment As HorzAlignment, sortOrder As DevExpress.Data.ColumnSortOrder, allowSort As DefaultBoolean)
			Me.New(fieldName, caption, width)
			Me.FormatType = formatType : Me.FormatString = formatString : Me.Visible = visible
			Me.Alignment = alignment : Me.SortOrder = sortOrder : Me.AllowSort = allowSort
		End Sub
		Public Property FieldName As String = ""
		Public Property Caption As String = ""
		Public Property Width As Integer = 20
		Public Property Visible As Boolean = True
		Public Property FormatType As FormatType
		Public Property FormatString As String = ""
		Public Property Alignment As HorzAlignment
		Public Property SortOrder As DevExpress.Data.ColumnSortOrder
		Public Property AllowSort As DefaultBoolean = DefaultBoolean.Default
	End Class

	Public Class LookUpColumnInfoCollection
		Inherits NotifyingCollection(Of LookUpColumnInfo)
		Public Overloads Sub AddRange(columns As LookUpColumnInfo())
			MyBase.AddRange(columns)
		End Sub
		Default Public Overloads ReadOnly Property Item(fieldName As String) As LookUpColumnInfo
			Get
				Return Me.FirstOrDefault(Function(c) c.FieldName = fieldName)
			End Get
		End Property
	End Class

	Public Class ImageComboBoxItem
		Public Sub New()
		End Sub
		Public Sub New(description As String, value As Object)
			Me.Description = description
			Me.Value = value
		End Sub
		Public Sub New(description As String, value As Object, imageIndex As Integer)
			Me.New(description, value)
			Me.ImageIndex = imageIndex
		End Sub
		Public Sub New(value As Object)
			Me.New(If(value, "").ToString(), value)
		End Sub
		Public Property Description As String = ""
		Public Property Value As Object
		Public Property ImageIndex As Integer = -1
		Public Overrides Function ToString() As String
			Return Description
		End Function
	End Class

	Public Class ImageComboBoxItemCollection
		Inherits NotifyingCollection(Of ImageComboBoxItem)
		Public Overloads Sub Add(description As String, value As Object, imageIndex As Integer)
			Add(New ImageComboBoxItem(description, value, imageIndex))
		End Sub
	End Class

	Public Class CheckedListBoxItem
		Inherits ListBoxItem
		Public Sub New()
		End Sub
		Public Sub New(value As Object)
			Me.Value = value
		End Sub
		Public Sub New(value As Object, description As String)
			Me.Value = value
			Me.Description = description
		End Sub
		Public Sub New(value As Object, description As String, checkState As CheckState)
			Me.New(value, description)
			Me.CheckState = checkState
		End Sub
		Public Sub New(value As Object, checkState As CheckState)
			Me.Value = value
			Me.CheckState = checkState
		End Sub
		Public Sub New(value As Object, isChecked As Boolean)
			Me.New(value, If(isChecked, CheckState.Checked, CheckState.Unchecked))
		End Sub
		Private fState As CheckState
		Friend Event StateChanged As EventHandler
		Public Property CheckState As CheckState
			Get
				Return fState
			End Get
			Set(value As CheckState)
				If fState = value Then Return
				fState = value
				RaiseEvent StateChanged(Me, EventArgs.Empty)
			End Set
		End Property
		Public Property Enabled As Boolean = True
		Public Property Tag As Object
		Public Property Checked As Boolean
			Get
				Return CheckState = CheckState.Checked
			End Get
			Set(value As Boolean)
				CheckState = If(value, CheckState.Checked, CheckState.Unchecked)
			End Set
		End Property
		Public Overrides Function ToString() As String
			Return If(String.IsNullOrEmpty(Description), If(Value, "").ToString(), Description)
		End Function
	End Class

	Public Class CheckedListBoxItemCollection
		Inherits NotifyingCollection(Of CheckedListBoxItem)
		Protected Overrides Sub InsertItem(index As Integer, item As CheckedListBoxItem)
			AddHandler item.StateChanged, Sub() OnCollectionChanged()
			MyBase.InsertItem(index, item)
		End Sub
		Public Overloads Function Add(value As Object) As CheckedListBoxItem
			Dim i = TryCast(value, CheckedListBoxItem)
			If i Is Nothing Then i = New CheckedListBoxItem(value)
			MyBase.Add(i)
			Return i
		End Function
		Public Overloads Function Add(value As Object, description As String) As CheckedListBoxItem
			Return Add(CObj(New CheckedListBoxItem(value, description)))
		End Function
		Public Overloads Function Add(value As Object, isChecked As Boolean) As CheckedListBoxItem
			Return Add(CObj(New CheckedListBoxItem(value, isChecked)))
		End Function
		Public Overloads Sub AddRange(items As CheckedListBoxItem())
			MyBase.AddRange(items)
		End Sub
	End Class
End Namespace

Namespace DevExpress.XtraEditors.Repository
	Public Class RepositoryItemLookUpEditBase
		Inherits RepositoryItemPopupBase
		Private fDataSource As Object
		Private fDisplayMember As String = ""
		Private fValueMember As String = ""
		Private fCache As Dictionary(Of Object, Object)
		Private fHooked As IBindingList

		Public Event DataSourceChanged As EventHandler

		Public Property DataSource As Object
			Get
				Return fDataSource
			End Get
			Set(value As Object)
				If fHooked IsNot Nothing Then RemoveHandler fHooked.ListChanged, AddressOf ListChangedHandler
				fDataSource = value
				fHooked = TryCast(value, IBindingList)
				If fHooked IsNot Nothing Then AddHandler fHooked.ListChanged, AddressOf ListChangedHandler
				SourceChanged()
				RaiseEvent DataSourceChanged(Me, EventArgs.Empty)
			End Set
		End Property
		Public Property DisplayMember As String
			Get
				Return fDisplayMember
			End Get
			Set(value As String)
				fDisplayMember = If(value, "")
				SourceChanged()
			End Set
		End Property
		Public Property ValueMember As String
			Get
				Return fValueMember
			End Get
			Set(value As String)
				fValueMember = If(value, "")
				SourceChanged()
			End Set
		End Property
		Public Property KeyMember As String = ""
		Public Property DropDownRows As Integer = 7
		Public Property PopupWidth As Integer
		Public Property ImmediatePopup As Boolean
		Public Property AutoComplete As Boolean = True

		Private Sub ListChangedHandler(sender As Object, e As ListChangedEventArgs)
			SourceChanged()
		End Sub
		Private Sub SourceChanged()
			fCache = Nothing
			OnPropertiesChanged()
		End Sub

		' The rows the data source lists.
		Public Function GetRows() As IList
			Return ListSource.Rows(DataSource)
		End Function
		Public Function GetRowValue(row As Object) As Object
			Return ListSource.GetValue(DataSource, row, ValueMember)
		End Function
		Public Function GetRowText(row As Object) As String
			Dim v = If(String.IsNullOrEmpty(DisplayMember), row, ListSource.GetValue(DataSource, row, DisplayMember))
			Return If(v Is Nothing, "", v.ToString())
		End Function

		' The row whose ValueMember value is the given key (or, for a record given, its ValueMember value), or Nothing.
		Public Function GetDataSourceRowByKeyValue(keyValue As Object) As Object
			If keyValue Is Nothing OrElse TypeOf keyValue Is DBNull Then Return Nothing
			If fCache Is Nothing Then
				Dim c As New Dictionary(Of Object, Object)
				For Each r In GetRows()
					Dim k = GetRowValue(r)
					If k IsNot Nothing AndAlso Not c.ContainsKey(k) Then c(k) = r
				Next
				fCache = c
			End If
			Dim row As Object = Nothing
			If fCache.TryGetValue(keyValue, row) Then Return row
			For Each kv In fCache
				If ListSource.Same(kv.Key, keyValue) Then Return kv.Value
			Next
			If TypeOf keyValue Is Xpo.PersistentBase AndAlso ValueMember <> "" AndAlso ValueMember <> "This" Then Return GetDataSourceRowByKeyValue(ListSource.GetValue(Nothing, keyValue, ValueMember))
			Return Nothing
		End Function

		Protected Overrides Function FormatValue(format As FormatInfo, editValue As Object) As String
			If editValue Is Nothing OrElse TypeOf editValue Is DBNull Then Return NullText
			Dim row = GetDataSourceRowByKeyValue(editValue)
			If row Is Nothing Then Return If(DataSource Is Nothing, editValue.ToString(), "")
			Return GetRowText(row)
		End Function

		Public Overrides Sub Assign(item As RepositoryItem)
			MyBase.Assign(item)
			Dim l = TryCast(item, RepositoryItemLookUpEditBase)
			If l Is Nothing Then Return
			fDisplayMember = l.DisplayMember : fValueMember = l.ValueMember : DataSource = l.DataSource
		End Sub
	End Class

	Public Class RepositoryItemLookUpEdit
		Inherits RepositoryItemLookUpEditBase
		Public Sub New()
			AddHandler Columns.CollectionChanged, Sub() OnPropertiesChanged()
		End Sub
		''' <summary>
		''' This stub only stores Columns, ShowHeader, ShowFooter, ShowLines and the search and sort
		''' settings, and its list shows each row's DisplayMember text, unlike DevExpress, which
		''' shows these columns in a grid in its dropdown.
		''' </summary>
		Public ReadOnly Property Columns As New LookUpColumnInfoCollection
		Public Property ShowHeader As Boolean = True
		Public Property ShowFooter As Boolean = True
		Public Property ShowLines As Boolean = True
		Public Property SearchMode As Integer
		Public Property AutoSearchColumnIndex As Integer
		Public Property SortColumnIndex As Integer
		Public Property BestFitMode As Integer
		Public Property HeaderClickMode As Integer
		Public Property CaseSensitiveSearch As Boolean
		Public Overrides ReadOnly Property EditorTypeName As String
			Get
				Return "LookUpEdit"
			End Get
		End Property
		Public Overrides Function CreateEditor() As BaseEdit
			Return Bind(New LookUpEdit())
		End Function
	End Class

	Public Class RepositoryItemComboBox
		Inherits RepositoryItemPopupBase
		Public Sub New()
			AddHandler Items.CollectionChanged, Sub() OnPropertiesChanged()
		End Sub
		Public ReadOnly Property Items As New ComboBoxItemCollection
		''' <summary>
		''' DropDownRows is only stored in this stub and never reaches the ComboBox, unlike
		''' DevExpress, where it sets how many rows the dropdown shows.
		''' </summary>
		Public Property DropDownRows As Integer = 7
		Public Property Sorted As Boolean
		Public Property CycleOnDblClick As Boolean = True
		Public Overrides ReadOnly Property EditorTypeName As String
			Get
				Return "ComboBoxEdit"
			End Get
		End Property
		Public Overrides Function CreateEditor() As BaseEdit
			Return Bind(New ComboBoxEdit())
		End Function
	End Class

	Public Class RepositoryItemImageComboBox
		Inherits RepositoryItemPopupBase
		Public Sub New()
			AddHandler Items.CollectionChanged, Sub() OnPropertiesChanged()
		End Sub
		Public ReadOnly Property Items As New ImageComboBoxItemCollection
		''' <summary>
		''' This stub only stores the image lists, and its list shows each item's Description
		''' without the image that ImageIndex picks, unlike DevExpress, which draws that image
		''' beside the text.
		''' </summary>
		Public Property SmallImages As Object
		Public Property LargeImages As Object
		Public Property DropDownRows As Integer = 7
		Protected Overrides Function FormatValue(format As FormatInfo, editValue As Object) As String
			Dim i = Items.FirstOrDefault(Function(x) ListSource.Same(x.Value, editValue))
			If i IsNot Nothing Then Return i.Description
			Return MyBase.FormatValue(format, editValue)
		End Function
		Public Overrides Function CreateEditor() As BaseEdit
			Return Bind(New ImageComboBoxEdit())
		End Function
	End Class

	Public Class RepositoryItemCheckedComboBoxEdit
		Inherits RepositoryItemPopupBase
		Public Sub New()
			AddHandler Items.CollectionChanged, Sub() OnPropertiesChanged()
		End Sub
		Public ReadOnly Property Items As New CheckedListBoxItemCollection
		Public Property SeparatorChar As Char = ","c
		Public Property SelectAllItemVisible As Boolean = True
		Public Property DataSource As Object
		Public Property DisplayMember As String = ""
		Public Property ValueMember As String = ""
		Public Property FlagsType As Type

		' Fills Items with the values of a flags enum.
		Public Sub SetFlags(enumType As Type)
			FlagsType = enumType
			Items.Clear()
			For Each v In [Enum].GetValues(enumType)
				If Convert.ToInt64(v) <> 0 Then Items.Add(New CheckedListBoxItem(v, v.ToString()))
			Next
		End Sub

		' The checked items' values joined by the separator (what CheckedComboBoxEdit keeps as EditValue).
		Public Function GetCheckedItems() As Object
			If FlagsType IsNot Nothing Then
				Dim n As Long = 0
				For Each i In Items.Where(Function(x) x.Checked)
					n = n Or Convert.ToInt64(i.Value)
				Next
				Return [Enum].ToObject(FlagsType, n)
			End If
			Return String.Join(SeparatorChar & " ", Items.Where(Function(x) x.Checked).Select(Function(x) Convert.ToString(x.Value)))
		End Function

		' Checks the items the value names (a flags enum value, or separated text).
		Friend Sub SetCheckedFrom(value As Object)
			If FlagsType IsNot Nothing AndAlso value IsNot Nothing AndAlso Not TypeOf value Is String AndAlso Not TypeOf value Is DBNull Then
				Dim n = Convert.ToInt64(value)
				For Each i In Items
					Dim f = Convert.ToInt64(i.Value)
					i.Checked = f <> 0 AndAlso (n And f) = f
				Next
				Return
			End If
			Dim parts = If(TypeOf value Is String, CStr(value), "").Split(SeparatorChar).Select(Function(s) s.Trim()).ToList()
			For Each i In Items
				i.Checked = parts.Contains(Convert.ToString(i.Value))
			Next
		End Sub

		Protected Overrides Function FormatValue(format As FormatInfo, editValue As Object) As String
			If editValue Is Nothing OrElse TypeOf editValue Is DBNull Then Return NullText
			If FlagsType IsNot Nothing AndAlso Not TypeOf editValue Is String Then
				Dim n = Convert.ToInt64(editValue)
				Return String.Join(SeparatorChar & " ", Items.Where(Function(i) Convert.ToInt64(i.Value) <> 0 AndAlso (n And Convert.ToInt64(i.Value)) = Convert.ToInt64(i.Value)).Select(Function(i) i.ToString()))
			End If
			Dim parts = editValue.ToString().Split(SeparatorChar).Select(Function(s) s.Trim())
			Return String.Join(SeparatorChar & " ", parts.Select(Function(p)
																	 Dim i = Items.FirstOrDefault(Function(x) Convert.ToString(x.Value) = p)
																	 Return If(i Is Nothing, p, i.ToString())
																 End Function))
		End Function
		Public Overrides Function CreateEditor() As BaseEdit
			Return Bind(New CheckedComboBoxEdit())
		End Function
	End Class
End Namespace

Namespace DevExpress.XtraEditors
	Public Class PopupBaseEdit
		Inherits ButtonEdit
		Private fDropDown As Form

		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemPopupBase()
		End Function
		Public Shadows ReadOnly Property Properties As RepositoryItemPopupBase
			Get
				Return DirectCast(MyBase.Properties, RepositoryItemPopupBase)
			End Get
		End Property

		Public Event QueryPopUp As CancelEventHandler
		Public Event BeforePopup As EventHandler
		Public Event Popup As EventHandler
		Public Event Closed As ClosedEventHandler

		' Raises QueryPopUp/BeforePopup/Popup; False when a handler cancels the popup.
		Protected Function RaiseOpening() As Boolean
			Dim ce As New CancelEventArgs(Properties.ReadOnly)
			RaiseEvent QueryPopUp(Me, ce)
			Properties.RaiseQueryPopUp(Me, ce)
			If ce.Cancel Then Return False
			RaiseEvent BeforePopup(Me, EventArgs.Empty)
			' Popup is raised here together with BeforePopup, before any dropdown is shown, unlike
			' DevExpress, which raises Popup only once the popup window is open.
			RaiseEvent Popup(Me, EventArgs.Empty)
			Properties.RaiseBeforePopup(Me, EventArgs.Empty)
			Return True
		End Function
		Protected Sub RaiseClosed(mode As PopupCloseMode)
			Dim e As New ClosedEventArgs(mode)
			RaiseEvent Closed(Me, e)
			Properties.RaiseClosed(Me, e)
		End Sub

		' The control the dropdown shows (text-based popup editors).
		Protected Overridable Function CreatePopupContent() As Control
			Return Nothing
		End Function
		Protected Overridable Sub OnPopupClosed(content As Control)
		End Sub

		Public Overridable ReadOnly Property IsPopupOpen As Boolean
			Get
				Return fDropDown IsNot Nothing AndAlso fDropDown.Visible
			End Get
		End Property

		' Shows the popup content in a borderless window under the editor; it closes when it loses focus.
		Public Overridable Sub ShowPopup()
			If IsPopupOpen OrElse Not RaiseOpening() Then Return
			Dim content = CreatePopupContent()
			If content Is Nothing Then Return
			Dim dd As New Form With {.FormBorderStyle = FormBorderStyle.None, .ShowInTaskbar = False, .StartPosition = FormStartPosition.Manual,
				.ClientSize = content.Size, .Location = PointToScreen(New Point(0, Height)), .TopMost = True}
			content.Dock = DockStyle.Fill
			dd.Controls.Add(content)
			fDropDown = dd
			Dim outside As New OutsideClick(Me, dd)
			Application.AddMessageFilter(outside)
			AddHandler dd.Deactivate, Sub() dd.Close()
			AddHandler dd.FormClosed, Sub()
										  Application.RemoveMessageFilter(outside)
										  OnPopupClosed(content)
										  RaiseClosed(PopupCloseMode.Normal)
										  If fDropDown Is dd Then fDropDown = Nothing
										  BeginInvoke(New MethodInvoker(AddressOf dd.Dispose))
									  End Sub
			dd.Show(FindForm())
		End Sub
		Public Overridable Sub ClosePopup()
			fDropDown?.Close()
		End Sub

		' Closes the dropdown at a mouse press outside it (a window manager may never deactivate it); the press goes
		' on to where it was aimed, except on the editor itself, where it only closes the dropdown.
		Private Class OutsideClick
			Implements IMessageFilter
			Private ReadOnly fEdit As PopupBaseEdit
			Private ReadOnly fDropDown As Form
			Public Sub New(edit As PopupBaseEdit, dropDown As Form)
				fEdit = edit
				fDropDown = dropDown
			End Sub
			Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
				' WM_LBUTTONDOWN, WM_RBUTTONDOWN, WM_MBUTTONDOWN, WM_NCLBUTTONDOWN
				If m.Msg <> &H201 AndAlso m.Msg <> &H204 AndAlso m.Msg <> &H207 AndAlso m.Msg <> &HA1 Then Return False
				Dim target = Control.FromChildHandle(m.HWnd)
				If target IsNot Nothing AndAlso (target Is fDropDown OrElse target.FindForm() Is fDropDown) Then Return False
				fDropDown.Close()
				Return target IsNot Nothing AndAlso (target Is fEdit OrElse fEdit.Contains(target))
			End Function
		End Class
		''' <summary>
		''' This stub closes the popup exactly as ClosePopup does, so Closed reports
		''' PopupCloseMode.Normal and a CheckedComboBoxEdit still applies the checks made in its
		''' list, unlike DevExpress, where cancelling reports PopupCloseMode.Cancel and discards the
		''' popup's changes.
		''' </summary>
		Public Sub CancelPopup()
			ClosePopup()
		End Sub

		Protected Overrides Sub OnButtonClick(e As ButtonPressedEventArgs)
			MyBase.OnButtonClick(e)
			' The button closes an open popup (where no window manager closes it on leaving).
			If e.Button.Kind = ButtonPredefines.Combo AndAlso e.Button.Index = Properties.ActionButtonIndex Then If IsPopupOpen Then ClosePopup() Else ShowPopup()
		End Sub
	End Class

	' A popup editor drawn as a ComboBox (its own arrow replaces the Combo button).
	Public Class ComboPopupEdit
		Inherits PopupBaseEdit

		Protected Overrides Function CreateInnerControl() As Control
			Return New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .IntegralHeight = False, .FlatStyle = FlatStyle.Flat}
		End Function

		Public Sub New()
			Dim cb = ComboBox
			AddHandler cb.DropDown, Sub()
										If Properties.ReadOnly OrElse Not RaiseOpening() Then BeginInvoke(New MethodInvoker(Sub() cb.DroppedDown = False))
									End Sub
			AddHandler cb.DropDownClosed, Sub() RaiseClosed(PopupCloseMode.Normal)
			AddHandler cb.SelectionChangeCommitted, Sub()
														If Properties.ReadOnly Then
															UpdateDisplay()
														Else
															SetEditValue(ValueAt(cb.SelectedIndex), False)
														End If
													End Sub
			AddHandler cb.TextUpdate, Sub()
										  If fUpdatingDisplay = 0 AndAlso Not Properties.ReadOnly Then SetEditValue(ParseText(cb.Text), False)
									  End Sub
		End Sub

		Protected ReadOnly Property ComboBox As ComboBox
			Get
				Return DirectCast(InnerControl, ComboBox)
			End Get
		End Property

		Protected Overrides Function ShowsButton(b As EditorButton) As Boolean
			Return b.Visible AndAlso b.Kind <> ButtonPredefines.Combo AndAlso b.Kind <> ButtonPredefines.DropDown
		End Function

		' The value the list entry at this index stands for.
		Protected Overridable Function ValueAt(index As Integer) As Object
			Return If(index < 0, Nothing, ComboBox.Items(index))
		End Function
		' The list entries (their ToString is shown).
		Protected Overridable Function ListEntries() As IEnumerable
			Return New Object() {}
		End Function
		' Index of the entry for a value, -1 if none.
		Protected Overridable Function IndexOfValue(value As Object) As Integer
			For i = 0 To ComboBox.Items.Count - 1
				If ListSource.Same(ValueAt(i), value) Then Return i
			Next
			Return -1
		End Function

		Private fListKey As Object
		Protected Sub RebuildList()
			Dim cb = ComboBox
			Display(Sub()
						cb.BeginUpdate()
						cb.Items.Clear()
						For Each o In ListEntries()
							cb.Items.Add(o)
						Next
						cb.EndUpdate()
					End Sub)
		End Sub

		Protected Overrides Sub OnPropertiesChanged()
			MyBase.OnPropertiesChanged()
			If Properties Is Nothing OrElse InnerControl Is Nothing Then Return
			ComboBox.DropDownStyle = If(IsTextLocked() OrElse Not AllowsTyping(), ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
			RebuildList()
			UpdateDisplay()
		End Sub
		Protected Overridable Function AllowsTyping() As Boolean
			Return False
		End Function

		Protected Overrides Sub UpdateDisplay()
			If InnerControl Is Nothing OrElse Properties Is Nothing Then Return
			Dim cb = ComboBox
			Display(Sub()
						Dim i = IndexOfValue(EditValue)
						If cb.SelectedIndex <> i Then cb.SelectedIndex = i
						If i < 0 AndAlso cb.DropDownStyle = ComboBoxStyle.DropDown Then cb.Text = GetDisplayText(EditValue)
					End Sub)
		End Sub

		Public Overrides ReadOnly Property IsPopupOpen As Boolean
			Get
				Return ComboBox.DroppedDown
			End Get
		End Property
		Public Overrides Sub ShowPopup()
			ComboBox.DroppedDown = True
		End Sub
		Public Overrides Sub ClosePopup()
			ComboBox.DroppedDown = False
		End Sub
	End Class

	' A lookup list entry: its row and shown text.
	Friend Class LookUpEntry
		Public Sub New(row As Object, text As String)
			Me.Row = row
			Me.Text = text
		End Sub
		Public ReadOnly Row As Object
		Public ReadOnly Text As String
		Public Overrides Function ToString() As String
			Return Text
		End Function
	End Class

	Public Class LookUpEditBase
		Inherits ComboPopupEdit
		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemLookUpEditBase()
		End Function
		Public Shadows ReadOnly Property Properties As RepositoryItemLookUpEditBase
			Get
				Return DirectCast(MyBase.Properties, RepositoryItemLookUpEditBase)
			End Get
		End Property

		' A first blank entry (NullText) stands for no value.
		Protected Overrides Function ListEntries() As IEnumerable
			' The blank first entry exists only in this stub's list, unlike DevExpress's
			' LookUpEdit, whose dropdown lists just the data source rows; ItemIndex therefore
			' subtracts one from the ComboBox index.
			Dim p = Properties
			Dim l As New List(Of Object) From {New LookUpEntry(Nothing, p.NullText)}
			For Each r In p.GetRows()
				l.Add(New LookUpEntry(r, p.GetRowText(r)))
			Next
			Return l
		End Function
		Protected Overrides Function ValueAt(index As Integer) As Object
			If index < 0 Then Return Nothing
			Dim e = DirectCast(ComboBox.Items(index), LookUpEntry)
			Return If(e.Row Is Nothing, Nothing, Properties.GetRowValue(e.Row))
		End Function
		Protected Overrides Function IndexOfValue(value As Object) As Integer
			If value Is Nothing OrElse TypeOf value Is DBNull Then Return If(ComboBox.Items.Count > 0, 0, -1)
			Return MyBase.IndexOfValue(value)
		End Function

		Public Function GetSelectedDataRow() As Object
			Return Properties.GetDataSourceRowByKeyValue(EditValue)
		End Function
		Public Property ItemIndex As Integer
			Get
				Return ComboBox.SelectedIndex - 1
			End Get
			Set(value As Integer)
				EditValue = ValueAt(value + 1)
			End Set
		End Property
	End Class

	Public Class LookUpEdit
		Inherits LookUpEditBase
		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemLookUpEdit()
		End Function
		Public Shadows ReadOnly Property Properties As RepositoryItemLookUpEdit
			Get
				Return DirectCast(MyBase.Properties, RepositoryItemLookUpEdit)
			End Get
		End Property
	End Class

	Public Class ComboBoxEdit
		Inherits ComboPopupEdit
		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemComboBox()
		End Function
		Public Shadows ReadOnly Property Properties As RepositoryItemComboBox
			Get
				Return DirectCast(MyBase.Properties, RepositoryItemComboBox)
			End Get
		End Property
		Protected Overrides Function ListEntries() As IEnumerable
			Return Properties.Items
		End Function
		Protected Overrides Function AllowsTyping() As Boolean
			Return True
		End Function

		Public Event SelectedIndexChanged As EventHandler
		Public Event SelectedValueChanged As EventHandler
		Protected Overrides Sub OnEditValueChanged()
			MyBase.OnEditValueChanged()
			RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
			RaiseEvent SelectedValueChanged(Me, EventArgs.Empty)
		End Sub

		Public Property SelectedIndex As Integer
			Get
				Return IndexOfValue(EditValue)
			End Get
			Set(value As Integer)
				EditValue = ValueAt(value)
			End Set
		End Property
		Public Property SelectedItem As Object
			Get
				Return EditValue
			End Get
			Set(value As Object)
				EditValue = value
			End Set
		End Property
	End Class

	Public Class ImageComboBoxEdit
		Inherits ComboPopupEdit
		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemImageComboBox()
		End Function
		Public Shadows ReadOnly Property Properties As RepositoryItemImageComboBox
			Get
				Return DirectCast(MyBase.Properties, RepositoryItemImageComboBox)
			End Get
		End Property
		Protected Overrides Function ListEntries() As IEnumerable
			Return Properties.Items
		End Function
		Protected Overrides Function ValueAt(index As Integer) As Object
			Return If(index < 0, Nothing, DirectCast(ComboBox.Items(index), ImageComboBoxItem).Value)
		End Function
		Public Property SelectedIndex As Integer
			Get
				Return IndexOfValue(EditValue)
			End Get
			Set(value As Integer)
				EditValue = ValueAt(value)
			End Set
		End Property
	End Class

	Public Class CheckedComboBoxEdit
		Inherits PopupBaseEdit
		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemCheckedComboBoxEdit()
		End Function
		Public Shadows ReadOnly Property Properties As RepositoryItemCheckedComboBoxEdit
			Get
				Return DirectCast(MyBase.Properties, RepositoryItemCheckedComboBoxEdit)
			End Get
		End Property
		Protected Overrides Function IsTextLocked() As Boolean
			Return True
		End Function
		Private fTakingChoice As Boolean
		Protected Overrides Sub UpdateDisplay()
			If Properties Is Nothing Then Return
			If Not fTakingChoice Then Properties.SetCheckedFrom(EditValue)
			MyBase.UpdateDisplay()
		End Sub
		Protected Overrides Function CreatePopupContent() As Control
			Dim list As New CheckedListBox With {.CheckOnClick = True, .Width = Math.Max(Width, 150), .BorderStyle = Windows.Forms.BorderStyle.None}
			list.Height = Math.Min(20, Math.Max(1, Properties.Items.Count)) * list.ItemHeight + 6
			For Each i In Properties.Items
				list.Items.Add(i, i.Checked)
			Next
			Return list
		End Function
		Protected Overrides Sub OnPopupClosed(content As Control)
			If Properties.ReadOnly Then Return
			Dim list = DirectCast(content, CheckedListBox)
			' The items take the list's checks without being reset from the value they replace.
			fTakingChoice = True
			Try
				For i = 0 To list.Items.Count - 1
					DirectCast(list.Items(i), CheckedListBoxItem).Checked = list.GetItemChecked(i)
				Next
			Finally
				fTakingChoice = False
			End Try
			Dim v = Properties.GetCheckedItems()
			EditValue = If(TypeOf v Is String AndAlso CStr(v) = "", Nothing, v)
		End Sub
		Public Sub SetEditValue(value As Object)
			EditValue = value
		End Sub
		Public Sub CheckAll()
			For Each i In Properties.Items
				i.Checked = True
			Next
			EditValue = Properties.GetCheckedItems()
		End Sub
	End Class
End Namespace
