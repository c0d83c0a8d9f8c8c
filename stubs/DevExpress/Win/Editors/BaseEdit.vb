' Stand-in for DevExpress.XtraEditors.BaseEdit/TextEdit/ButtonEdit (not served here): a plain control hosting a
' WinForms editor, with EditValue kept two-way with the shown text and the DevExpress editor events.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors
	<DefaultBindingProperty("EditValue"), DefaultEvent("EditValueChanged")>
	Public Class BaseEdit
		Inherits Panel
		Implements ISupportInitialize
		''' <summary>
		''' Empty in this stub, so initialization by the designer does nothing here, whereas
		''' DevExpress BaseEdit.BeginInit and EndInit pass the call on to Properties.BeginInit and
		''' EndInit; these bodies never set Properties.IsLoading, which the value-change events
		''' check before being raised.
		''' </summary>
		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub

		Private fProperties As RepositoryItem
		Private fEditValue As Object
		Protected ReadOnly InnerControl As Control
		Protected fUpdatingDisplay As Integer

		Public Sub New()
			SetStyle(ControlStyles.Selectable, False)
			InnerControl = CreateInnerControl()
			If InnerControl IsNot Nothing Then
				InnerControl.Dock = DockStyle.Fill
				Controls.Add(InnerControl)
				HookInner(InnerControl)
			End If
			' Mono leaves a binding removed from DataBindings listening to this editor and its record; it is
			' stilled, so an editor bound again writes only to its new record.
			AddHandler DataBindings.CollectionChanged, Sub(s, e)
														   Dim removed = TryCast(e.Element, Binding)
														   If e.Action <> CollectionChangeAction.Remove OrElse removed Is Nothing Then Return
														   removed.DataSourceUpdateMode = DataSourceUpdateMode.Never
														   removed.ControlUpdateMode = ControlUpdateMode.Never
													   End Sub
		End Sub

		Protected Overrides ReadOnly Property DefaultSize As Size
			Get
				Return New Size(100, 20)
			End Get
		End Property

		Protected Overridable Function CreateInnerControl() As Control
			Return Nothing
		End Function
		Protected Overridable Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItem()
		End Function

		' Forwards the hosted control's input events as this editor's own.
		Protected Sub HookInner(c As Control)
			AddHandler c.KeyDown, Sub(s, e) OnKeyDown(e)
			AddHandler c.KeyUp, Sub(s, e) OnKeyUp(e)
			AddHandler c.KeyPress, Sub(s, e) OnKeyPress(e)
			AddHandler c.PreviewKeyDown, Sub(s, e) OnPreviewKeyDown(e)
			AddHandler c.MouseDown, Sub(s, e) OnMouseDown(Translate(c, e))
			AddHandler c.MouseUp, Sub(s, e) OnMouseUp(Translate(c, e))
			AddHandler c.MouseMove, Sub(s, e) OnMouseMove(Translate(c, e))
			AddHandler c.MouseClick, Sub(s, e) OnMouseClick(Translate(c, e))
			AddHandler c.MouseDoubleClick, Sub(s, e) OnMouseDoubleClick(Translate(c, e))
			AddHandler c.Click, Sub(s, e) OnClick(e)
			AddHandler c.DoubleClick, Sub(s, e) OnDoubleClick(e)
			AddHandler c.GotFocus, Sub(s, e) OnGotFocus(e)
			AddHandler c.LostFocus, Sub(s, e) OnLostFocus(e)
		End Sub
		Private Function Translate(c As Control, e As MouseEventArgs) As MouseEventArgs
			Dim p = PointToClient(c.PointToScreen(e.Location))
			Return New MouseEventArgs(e.Button, e.Clicks, p.X, p.Y, e.Delta)
		End Function

		<DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
		Public ReadOnly Property Properties As RepositoryItem
			Get
				If fProperties Is Nothing Then SetProperties(CreateRepositoryItem())
				Return fProperties
			End Get
		End Property

		Friend Sub SetProperties(item As RepositoryItem)
			If fProperties IsNot Nothing Then RemoveHandler fProperties.PropertiesChanged, AddressOf PropertiesChangedHandler
			fProperties = item
			item.OwnerEdit = Me
			AddHandler item.PropertiesChanged, AddressOf PropertiesChangedHandler
			OnPropertiesChanged()
		End Sub
		Private Sub PropertiesChangedHandler(sender As Object, e As EventArgs)
			If InvokeRequired Then
				BeginInvoke(New MethodInvoker(AddressOf OnPropertiesChanged))
			Else
				OnPropertiesChanged()
			End If
		End Sub

		' Applies the Properties settings to the hosted control.
		Protected Overridable Sub OnPropertiesChanged()
			If InnerControl Is Nothing OrElse fProperties Is Nothing Then Return
			fProperties.Appearance.ApplyTo(InnerControl)
			If Not fProperties.Enabled Then InnerControl.Enabled = False
			UpdateDisplay()
		End Sub

		Protected Overrides Sub OnHandleCreated(e As EventArgs)
			MyBase.OnHandleCreated(e)
			OnPropertiesChanged()
		End Sub

		Public Event EditValueChanged As EventHandler
		Public Event EditValueChanging As ChangingEventHandler
		Public Event CustomDisplayText As CustomDisplayTextEventHandler
		Public Event ParseEditValue As ConvertEditValueEventHandler
		Public Event FormatEditValue As ConvertEditValueEventHandler
		Public Event Modified As EventHandler

		<Bindable(True), Browsable(True)>
		Public Overridable Property EditValue As Object
			Get
				Return fEditValue
			End Get
			Set(value As Object)
				SetEditValue(value, True)
			End Set
		End Property

		Public Property OldEditValue As Object
		Public Property IsModified As Boolean

		' Changes the value (raising EditValueChanging/Changed); refresh False when the value came from the shown text.
		Protected Function SetEditValue(value As Object, refresh As Boolean) As Boolean
			If Object.Equals(fEditValue, value) Then
				If refresh Then UpdateDisplay()
				Return True
			End If
			Dim ce As New ChangingEventArgs(fEditValue, value)
			OnEditValueChanging(ce)
			If ce.Cancel Then
				UpdateDisplay()
				Return False
			End If
			OldEditValue = fEditValue
			fEditValue = ce.NewValue
			If refresh Then UpdateDisplay()
			If Not refresh Then
				IsModified = True
				RaiseEvent Modified(Me, EventArgs.Empty)
			End If
			OnEditValueChanged()
			Return True
		End Function

		Protected Overridable Sub OnEditValueChanging(e As ChangingEventArgs)
			If Properties.IsLoading Then Return
			RaiseEvent EditValueChanging(Me, e)
			Properties.RaiseEditValueChanging(Me, e)
		End Sub
		Protected Overridable Sub OnEditValueChanged()
			If Properties.IsLoading Then Return
			RaiseEvent EditValueChanged(Me, EventArgs.Empty)
			Properties.RaiseEditValueChanged(Me, EventArgs.Empty)
		End Sub

		' Shows EditValue in the hosted control.
		Protected Overridable Sub UpdateDisplay()
		End Sub

		' Runs a display update without feeding the change back into EditValue.
		Protected Sub Display(action As Action)
			fUpdatingDisplay += 1
			Try
				action()
			Finally
				fUpdatingDisplay -= 1
			End Try
		End Sub

		' The text shown for EditValue (DisplayFormat, then CustomDisplayText on the editor and its Properties).
		Public Overridable Function GetDisplayText(value As Object) As String
			Dim text = Properties.GetDisplayText(value)
			Dim e As New CustomDisplayTextEventArgs(value, text)
			RaiseEvent CustomDisplayText(Me, e)
			Return e.DisplayText
		End Function

		' Converts typed text to a value: ParseEditValue handlers first, then the editor's own conversion.
		Protected Function ParseText(text As String) As Object
			Dim e As New ConvertEditValueEventArgs(text)
			RaiseEvent ParseEditValue(Me, e)
			Properties.RaiseParseEditValue(Me, e)
			If e.Handled OrElse Not Object.ReferenceEquals(e.Value, text) Then Return e.Value
			Return ConvertText(text)
		End Function
		Protected Overridable Function ConvertText(text As String) As Object
			Return text
		End Function

		Public Overrides Property Text As String
			Get
				If InnerControl IsNot Nothing Then Return InnerControl.Text
				Return MyBase.Text
			End Get
			Set(value As String)
				SetText(value)
			End Set
		End Property
		Protected Overridable Sub SetText(value As String)
			If InnerControl IsNot Nothing Then
				EditValue = ParseText(value)
			Else
				MyBase.Text = value
			End If
		End Sub

		Public Property [ReadOnly] As Boolean
			Get
				Return Properties.ReadOnly
			End Get
			Set(value As Boolean)
				Properties.ReadOnly = value
			End Set
		End Property

		''' <summary>
		''' These are only stored: nothing in this stub reads MenuManager, StyleController, ToolTip,
		''' ToolTipTitle, SuperTip or ToolTipController, so setting them changes nothing on screen,
		''' whereas DevExpress editors show their tooltips on hover and take appearance and border
		''' settings from an assigned StyleController.
		''' </summary>
		Public Property MenuManager As Object
		Public Property StyleController As Object
		Public Property ToolTip As String = ""
		Public Property ToolTipTitle As String = ""
		Public Property SuperTip As SuperToolTip
		Public Property AllowHtmlTextInToolTip As DefaultBoolean = DefaultBoolean.Default
		Public Property ToolTipController As ToolTipController
		Public Property ToolTipIconType As Integer
		Public Property EnterMoveNextControl As Boolean
		Public Property InplaceType As Integer
		Public Property AutoSizeInLayoutControl As Boolean

		Public Overridable ReadOnly Property EditorTypeName As String
			Get
				Return Properties.EditorTypeName
			End Get
		End Property

		Public ReadOnly Property BindingManager As EditorBindingManager
			Get
				Return New EditorBindingManager(DataBindings)
			End Get
		End Property

		Public Shadows Function Focus() As Boolean
			If InnerControl IsNot Nothing AndAlso InnerControl.CanFocus Then Return InnerControl.Focus()
			Return MyBase.Focus()
		End Function
		Public Shadows ReadOnly Property Focused As Boolean
			Get
				Return ContainsFocus
			End Get
		End Property
		Public Shadows ReadOnly Property EditorContainsFocus As Boolean
			Get
				Return ContainsFocus
			End Get
		End Property

		' Validates the editor and writes its value to the bound data.
		Public Function DoValidate() As Boolean
			Dim ce As New CancelEventArgs()
			OnValidating(ce)
			If ce.Cancel Then Return False
			For Each b As Binding In DataBindings
				b.WriteValue()
			Next
			OnValidated(EventArgs.Empty)
			Return True
		End Function

		Public Overridable Sub SelectAll()
		End Sub
		Public Overridable Sub Reset()
			EditValue = Nothing
		End Sub

		Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
			MyBase.OnKeyDown(e)
			Properties.RaiseKeyDown(Me, e)
			If Not e.Handled AndAlso EnterMoveNextControl AndAlso e.KeyCode = Keys.Enter AndAlso Parent IsNot Nothing Then
				Parent.SelectNextControl(Me, True, True, True, True)
				e.Handled = True
			End If
		End Sub
		Protected Overrides Sub OnKeyUp(e As KeyEventArgs)
			MyBase.OnKeyUp(e)
			Properties.RaiseKeyUp(Me, e)
		End Sub
		Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
			MyBase.OnKeyPress(e)
			Properties.RaiseKeyPress(Me, e)
		End Sub
		Protected Overrides Sub OnClick(e As EventArgs)
			MyBase.OnClick(e)
			Properties.RaiseClick(Me, e)
		End Sub
		Protected Overrides Sub OnDoubleClick(e As EventArgs)
			MyBase.OnDoubleClick(e)
			Properties.RaiseDoubleClick(Me, e)
		End Sub
		Protected Overrides Sub OnEnter(e As EventArgs)
			MyBase.OnEnter(e)
			Properties.RaiseEnter(Me, e)
		End Sub
		Protected Overrides Sub OnLeave(e As EventArgs)
			MyBase.OnLeave(e)
			Properties.RaiseLeave(Me, e)
			UpdateDisplay()
		End Sub
		Protected Overrides Sub OnValidating(e As CancelEventArgs)
			MyBase.OnValidating(e)
			Properties.RaiseValidating(Me, e)
		End Sub
		Protected Overrides Sub OnEnabledChanged(e As EventArgs)
			MyBase.OnEnabledChanged(e)
			OnPropertiesChanged()
		End Sub
		Protected Overrides Sub OnBackColorChanged(e As EventArgs)
			MyBase.OnBackColorChanged(e)
			' A text box can't take a (partly) transparent colour, e.g. one inherited from a transparent panel.
			If InnerControl IsNot Nothing AndAlso BackColor.A = 255 Then InnerControl.BackColor = BackColor
		End Sub
		Protected Overrides Sub OnForeColorChanged(e As EventArgs)
			MyBase.OnForeColorChanged(e)
			If InnerControl IsNot Nothing Then InnerControl.ForeColor = ForeColor
		End Sub
	End Class

	' What BaseEdit.BindingManager gives the callers: the editor's bindings.
	Public Class EditorBindingManager
		Public Sub New(bindings As ControlBindingsCollection)
			Me.Bindings = bindings
		End Sub
		Public ReadOnly Property Bindings As ControlBindingsCollection
	End Class

	Public Class TextEdit
		Inherits BaseEdit

		Protected Overrides Function CreateInnerControl() As Control
			Return New TextBox With {.BorderStyle = Windows.Forms.BorderStyle.FixedSingle}
		End Function
		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemTextEdit()
		End Function

		Public Sub New()
			Dim tb = TryCast(InnerControl, TextBoxBase)
			If tb IsNot Nothing Then AddHandler tb.TextChanged, AddressOf InnerTextChanged
		End Sub

		Public Shadows ReadOnly Property Properties As RepositoryItemTextEdit
			Get
				Return DirectCast(MyBase.Properties, RepositoryItemTextEdit)
			End Get
		End Property

		Protected ReadOnly Property TextBox As TextBox
			Get
				Return TryCast(InnerControl, TextBox)
			End Get
		End Property

		' The value read from the text being typed: shown as typed, not re-formatted, until the editor is left.
		Private fTypedValue As Object
		Private fTyping As Boolean

		Private Sub InnerTextChanged(sender As Object, e As EventArgs)
			If fUpdatingDisplay > 0 Then Return
			fTypedValue = ParseText(InnerControl.Text)
			fTyping = True
			SetEditValue(fTypedValue, False)
			OnTextChanged(EventArgs.Empty)
		End Sub

		Protected Overrides Sub OnLeave(e As EventArgs)
			fTyping = False
			MyBase.OnLeave(e)
		End Sub

		' Typed text becomes a number or date where the mask or the current value says so; empty such text is Nothing.
		Protected Overrides Function ConvertText(text As String) As Object
			Dim p = Properties
			Dim cur = EditValue
			Dim wantNumber = p.Mask.IsNumeric OrElse (cur IsNot Nothing AndAlso Not TypeOf cur Is String AndAlso Not TypeOf cur Is Boolean AndAlso IsNumeric(cur))
			Dim wantDate = p.Mask.IsDateTime OrElse TypeOf cur Is Date
			If wantNumber OrElse wantDate Then
				If String.IsNullOrWhiteSpace(text) Then Return Nothing
				If wantDate Then
					Dim d As Date
					If Not String.IsNullOrEmpty(p.Mask.EditMask) AndAlso Date.TryParseExact(text, p.Mask.EditMask, Globalization.CultureInfo.CurrentCulture, Globalization.DateTimeStyles.None, d) Then Return d
					If Date.TryParse(text, d) Then Return d
					Return cur
				End If
				Dim n As Decimal
				If Decimal.TryParse(text, Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, n) Then
					If cur IsNot Nothing AndAlso Not TypeOf cur Is Decimal Then
						Try
							Return Convert.ChangeType(n, cur.GetType())
						Catch ex As Exception
						End Try
					End If
					Return n
				End If
				Return cur
			End If
			Return text
		End Function

		Protected Overrides Sub UpdateDisplay()
			If InnerControl Is Nothing Then Return
			Dim v = EditValue
			If fTyping AndAlso Object.Equals(v, fTypedValue) Then Return
			Dim t As String
			If v Is Nothing OrElse TypeOf v Is DBNull Then
				t = If(ContainsFocus, "", GetDisplayText(v))
			ElseIf TypeOf v Is String AndAlso ContainsFocus Then
				t = CStr(v)
			Else
				t = GetDisplayText(v)
			End If
			If InnerControl.Text <> t Then Display(Sub() InnerControl.Text = t)
		End Sub

		Protected Overrides Sub OnPropertiesChanged()
			Dim tb = TryCast(InnerControl, TextBox)
			If tb Is Nothing OrElse Properties Is Nothing Then Return
			Dim p = Properties
			tb.ReadOnly = p.ReadOnly OrElse IsTextLocked()
			' A Properties.MaxLength of 0 gives the WinForms TextBox's 32767-character limit here,
			' while in DevExpress a MaxLength of 0 means the text length is not limited.
			tb.MaxLength = If(p.MaxLength > 0, p.MaxLength, 32767)
			If tb.UseSystemPasswordChar <> p.UseSystemPasswordChar Then tb.UseSystemPasswordChar = p.UseSystemPasswordChar
			If tb.PasswordChar <> p.PasswordChar Then tb.PasswordChar = p.PasswordChar
			If tb.CharacterCasing <> p.CharacterCasing Then tb.CharacterCasing = p.CharacterCasing
			tb.BorderStyle = If(p.BorderStyle = BorderStyles.NoBorder, Windows.Forms.BorderStyle.None, Windows.Forms.BorderStyle.FixedSingle)
			If p.Appearance.Options.UseTextOptions OrElse p.Appearance.TextOptions.HAlignment <> HorzAlignment.Default Then tb.TextAlign = p.Appearance.HAlignment
			MyBase.OnPropertiesChanged()
		End Sub
		Protected Overridable Function IsTextLocked() As Boolean
			Return False
		End Function

		Public Overrides Sub SelectAll()
			TryCast(InnerControl, TextBoxBase)?.SelectAll()
		End Sub
		Public Property SelectionStart As Integer
			Get
				Return If(TextBox Is Nothing, 0, TextBox.SelectionStart)
			End Get
			Set(value As Integer)
				If TextBox IsNot Nothing Then TextBox.SelectionStart = value
			End Set
		End Property
		Public Property SelectionLength As Integer
			Get
				Return If(TextBox Is Nothing, 0, TextBox.SelectionLength)
			End Get
			Set(value As Integer)
				If TextBox IsNot Nothing Then TextBox.SelectionLength = value
			End Set
		End Property
		Public Property SelectedText As String
			Get
				Return If(TextBox Is Nothing, "", TextBox.SelectedText)
			End Get
			Set(value As String)
				If TextBox IsNot Nothing Then TextBox.SelectedText = value
			End Set
		End Property
	End Class

	Public Class ButtonEdit
		Inherits TextEdit

		Private ReadOnly fButtonControls As New List(Of Control)

		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemButtonEdit()
		End Function
		Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
			Get
				Return DirectCast(MyBase.Properties, RepositoryItemButtonEdit)
			End Get
		End Property

		Public Event ButtonClick As ButtonPressedEventHandler
		Public Event ButtonPressed As ButtonPressedEventHandler

		Protected Overridable Sub OnButtonClick(e As ButtonPressedEventArgs)
			RaiseEvent ButtonClick(Me, e)
			Properties.RaiseButtonClick(Me, e)
		End Sub
		Protected Overridable Sub OnButtonPressed(e As ButtonPressedEventArgs)
			RaiseEvent ButtonPressed(Me, e)
			Properties.RaiseButtonPressed(Me, e)
		End Sub

		' Raises the button's click as if it were pressed.
		Public Sub PerformClick(button As EditorButton)
			If button Is Nothing Then Return
			OnButtonPressed(New ButtonPressedEventArgs(button))
			OnButtonClick(New ButtonPressedEventArgs(button))
		End Sub

		' Whether the button is drawn beside the text (a dropdown editor shows its own arrow for Combo buttons).
		Protected Overridable Function ShowsButton(b As EditorButton) As Boolean
			Return b.Visible
		End Function

		Protected Overrides Function IsTextLocked() As Boolean
			Return Properties.TextEditStyle <> TextEditStyles.Standard
		End Function

		Protected Overrides Sub OnPropertiesChanged()
			MyBase.OnPropertiesChanged()
			If fButtonControls Is Nothing OrElse Properties Is Nothing Then Return
			SuspendLayout()
			For Each c In fButtonControls
				Controls.Remove(c)
				c.Dispose()
			Next
			fButtonControls.Clear()
			For Each b In Properties.Buttons.Where(AddressOf ShowsButton).Reverse()
				Dim eb = b
				Dim img = b.ImageOptions.GetImage()
				Dim c As New Button With {.Text = b.DisplayCaption(), .Image = img, .Width = If(b.Width > 0, b.Width, 20),
					.Dock = If(b.IsLeft, DockStyle.Left, DockStyle.Right), .TabStop = False,
					.Enabled = b.Enabled AndAlso Enabled, .Tag = b, .Padding = Padding.Empty, .Margin = Padding.Empty,
					.Font = New Font(Font.FontFamily, 6.75F)}
				AddHandler c.MouseDown, Sub() OnButtonPressed(New ButtonPressedEventArgs(eb))
				AddHandler c.Click, Sub() OnButtonClick(New ButtonPressedEventArgs(eb))
				fButtonControls.Add(c)
				Controls.Add(c)
			Next
			ResumeLayout()
		End Sub

		Public Function GetViewInfo() As ViewInfo.ButtonEditViewInfo
			Return New ViewInfo.ButtonEditViewInfo(fButtonControls)
		End Function
	End Class

	Public Class MemoEdit
		Inherits TextEdit
		Protected Overrides Function CreateInnerControl() As Control
			Return New TextBox With {.Multiline = True, .AutoSize = False, .AcceptsReturn = True, .ScrollBars = ScrollBars.Vertical, .WordWrap = True, .BorderStyle = Windows.Forms.BorderStyle.FixedSingle}
		End Function
		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemMemoEdit()
		End Function
		Public Shadows ReadOnly Property Properties As RepositoryItemMemoEdit
			Get
				Return DirectCast(MyBase.Properties, RepositoryItemMemoEdit)
			End Get
		End Property
		Protected Overrides ReadOnly Property DefaultSize As Size
			Get
				Return New Size(100, 96)
			End Get
		End Property
		Protected Overrides Sub OnPropertiesChanged()
			MyBase.OnPropertiesChanged()
			Dim tb = TextBox
			If tb Is Nothing OrElse Properties Is Nothing Then Return
			tb.WordWrap = Properties.WordWrap
			tb.ScrollBars = Properties.ScrollBars
			tb.AcceptsTab = Properties.AcceptsTab
		End Sub
	End Class
End Namespace

Namespace DevExpress.XtraEditors.ViewInfo
	Public Class EditorButtonObjectInfoArgs
		Public Sub New(bounds As Rectangle)
			Me.Bounds = bounds
		End Sub
		Public ReadOnly Property Bounds As Rectangle
	End Class

	Public Class ButtonEditViewInfo
		Private ReadOnly fButtons As List(Of Control)
		Friend Sub New(buttons As List(Of Control))
			fButtons = buttons
		End Sub
		Public Function ButtonInfoByButton(button As EditorButton) As EditorButtonObjectInfoArgs
			Dim c = fButtons.FirstOrDefault(Function(b) b.Tag Is button)
			Return New EditorButtonObjectInfoArgs(If(c Is Nothing, Rectangle.Empty, c.Bounds))
		End Function
	End Class
End Namespace
