Imports System.Text.RegularExpressions
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports Belnorex.xUi

''' <summary>
''' Small modal input dialogs: text, memo, numbers, a date, a record of a type or an enum value.
''' Each returns Nothing when the user cancels.
''' </summary>
Public NotInheritable Class XtraInputBoxHelper

	Private Sub New()
	End Sub

	''' <summary>Builds the dialog around one editor; True on OK.</summary>
	Private Shared Function Ask(caption As String, prompt As String, editor As Control, Optional validate As Func(Of Boolean) = Nothing) As Boolean
		' The dialog grows with the editor. The client height is 110 plus the editor's height, and
		' the buttons sit at 66 plus that height. For the 120-pixel memo that gives a 230 client
		' height and buttons at 186, below the editor that starts at 56.
		Using dlg As New Form With {.Text = caption, .FormBorderStyle = FormBorderStyle.FixedDialog, .StartPosition = FormStartPosition.CenterParent,
			.MinimizeBox = False, .MaximizeBox = False, .ShowInTaskbar = False, .ClientSize = New Size(420, 110 + editor.Height)}
			' Anything between angle brackets is stripped from the prompt, so "Enter <b>name</b>"
			' shows as "Enter name". A Nothing prompt gives an empty label.
			Dim label As New Label With {.Text = Regex.Replace(If(prompt, ""), "<[^>]+>", ""), .Location = New Point(12, 12), .Size = New Size(396, 40)}
			editor.Location = New Point(12, 56)
			editor.Width = 396
			Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(252, 66 + editor.Height)}
			Dim cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Location = New Point(333, 66 + editor.Height)}
			dlg.Controls.AddRange(New Control() {label, editor, ok, cancel})
			' A multiline box needs Enter for new lines, so only other editors let Enter press OK.
			If Not (TypeOf editor Is TextBox AndAlso DirectCast(editor, TextBox).Multiline) Then dlg.AcceptButton = ok
			dlg.CancelButton = cancel
			' The check runs only when the form is closing with OK. A failed check warns and
			' cancels the close so the user can correct the value. Cancel and the close box skip
			' it.
			AddHandler dlg.FormClosing, Sub(s, e)
											If dlg.DialogResult = DialogResult.OK AndAlso validate IsNot Nothing AndAlso Not validate() Then
												MessageBox.Show(dlg, "Please enter a valid value.", caption, MessageBoxButtons.OK, MessageBoxIcon.Warning)
												e.Cancel = True
											End If
										End Sub
			' Once shown, focus moves to the next tab stop after the label, which is the editor.
			AddHandler dlg.Shown, Sub() dlg.SelectNextControl(label, True, True, True, False)
			' Centred on the asking window (the main window when no window is active).
			Return dlg.ShowDialog(AskingForm()) = DialogResult.OK
		End Using
	End Function

	Public Shared Function ShowText(caption As String, prompt As String, Optional defaultValue As String = "") As String
		Dim box As New TextBox With {.Text = defaultValue}
		' The text is returned as typed, untrimmed; cancel gives Nothing.
		Return If(Ask(caption, prompt, box), box.Text, Nothing)
	End Function

	Public Shared Function ShowMemo(caption As String, prompt As String, Optional defaultValue As String = "") As String
		' AcceptsReturn lets Enter insert a line in the multiline box instead of being taken by
		' the form.
		Dim box As New TextBox With {.Text = defaultValue, .Multiline = True, .Height = 120, .ScrollBars = ScrollBars.Vertical, .AcceptsReturn = True}
		Return If(Ask(caption, prompt, box), box.Text, Nothing)
	End Function

	Public Shared Function ShowInteger(caption As String, prompt As String, Optional defaultValue As Integer? = Nothing) As Integer?
		Dim box As New TextBox With {.Text = If(defaultValue.HasValue, defaultValue.Value.ToString, "")}
		Dim value As Integer
		' The check writes the parsed number into the captured local, so after OK the value from
		' the last passing check is returned. Surrounding spaces are ignored, so " 42 " gives 42,
		' while "4.2" fails and keeps the dialog open.
		If Not Ask(caption, prompt, box, Function() Integer.TryParse(box.Text.Trim, value)) Then Return Nothing
		Return value
	End Function

	Public Shared Function ShowDecimal(caption As String, prompt As String, Optional defaultValue As Decimal? = Nothing) As Decimal?
		Dim box As New TextBox With {.Text = If(defaultValue.HasValue, defaultValue.Value.ToString, "")}
		Dim value As Decimal
		' The text is parsed with the current culture's number format, so the decimal separator
		' follows the user's regional settings.
		If Not Ask(caption, prompt, box, Function() Decimal.TryParse(box.Text.Trim, value)) Then Return Nothing
		Return value
	End Function

	Public Shared Function ShowDateTime(caption As String, prompt As String, Optional defaultValue As Date? = Nothing) As Date?
		' The editor starts on the given date, or today when none is given, with the time part
		' dropped; the result is date-only too.
		Dim picker As New DevExpress.XtraEditors.DateEdit With {.EditValue = If(defaultValue, Date.Today).Date}
		' The check fails when the editor has been cleared and holds no Date.
		If Not Ask(caption, prompt, picker, Function() TypeOf picker.EditValue Is Date) Then Return Nothing
		Return picker.DateTime.Date
	End Function

	Private Shared Function AskingForm() As Form
		' The owner is the active form, or else the first open MDI container; the result is
		' Nothing when there is neither.
		Return If(Form.ActiveForm, Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.IsMdiContainer))
	End Function

	''' <summary>Picks one record of T (optionally filtered); without a session, in the asking form's session (a new one when it has none).</summary>
	Public Shared Function ShowLookup(Of T As Class)(caption As String, prompt As String, Optional defaultId As Integer? = Nothing, Optional session As Session = Nothing, Optional filter As CriteriaOperator = Nothing) As T
		Dim asking = AskingForm()
		' A session the caller passes wins. Otherwise the asking form's active MDI child, or the
		' form itself, lends its session when it is a BaseForm. Failing both, a new session is
		' created from the data module.
		If session Is Nothing Then session = If(TryCast(If(asking?.ActiveMdiChild, asking), BaseForm)?.Session, Data.DataModule.CreateSession())
		' The default is preselected when an item's Id equals defaultId; with no defaultId nothing
		' is preselected.
		Dim combo = PickerCombo(PickerItems(GetType(T), session, filter), Function(i) defaultId.HasValue AndAlso i.Id = defaultId.Value)
		If Not Ask(caption, prompt, combo, Function() combo.SelectedItem IsNot Nothing) Then Return Nothing
		Return DirectCast(DirectCast(combo.SelectedItem, PickerItem).Value, T)
	End Function

	''' <summary>Picks one value of the enum TEnum.</summary>
	Public Shared Function ShowLookupEnum(Of TEnum As Structure)(caption As String, prompt As String, Optional defaultValue As TEnum? = Nothing) As TEnum?
		' The default enum value is matched by Equals against each item's Value.
		Dim combo = PickerCombo(PickerItems(GetType(TEnum), Nothing, Nothing), Function(i) defaultValue.HasValue AndAlso i.Value.Equals(defaultValue.Value))
		If Not Ask(caption, prompt, combo, Function() combo.SelectedItem IsNot Nothing) Then Return Nothing
		Return DirectCast(DirectCast(combo.SelectedItem, PickerItem).Value, TEnum)
	End Function

	Private Shared Function PickerCombo(items As List(Of PickerItem), isDefault As Func(Of PickerItem, Boolean)) As ComboBox
		' The drop-down is editable with auto-complete from the listed items, so a user can type a
		' name instead of scrolling.
		Dim combo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDown, .AutoCompleteMode = AutoCompleteMode.SuggestAppend, .AutoCompleteSource = AutoCompleteSource.ListItems}
		combo.Items.AddRange(items.ToArray)
		' When no item matches the default, FirstOrDefault gives Nothing and the combo starts with
		' no selection.
		combo.SelectedItem = items.FirstOrDefault(isDefault)
		' Typed text that equals an item's Text, ignoring case, selects that item when the combo
		' validates. The OK check then sees a selection, while text that matches no item leaves it
		' empty and OK is refused.
		AddHandler combo.Validating, Sub()
										 If combo.SelectedItem Is Nothing Then combo.SelectedItem = items.FirstOrDefault(Function(i) String.Equals(i.Text, combo.Text, StringComparison.CurrentCultureIgnoreCase))
									 End Sub
		Return combo
	End Function

End Class
