Imports System.Reflection

Namespace xUi

	''' <summary>
	''' Edits the writable plain and reference properties of one record in a small dialog; used by the
	''' record grids to add and change rows. Values are written back only on OK.
	''' </summary>
	Friend Class RecordEditDialog
		Inherits Form

		''' <summary>
		''' The record being edited. It is written only in FormClosing after OK, so cancelling
		''' leaves it as it was.
		''' </summary>
		Private ReadOnly fRecord As Object
		''' <summary>
		''' Pairs each property with its editor. FormClosing walks it to write the values back, and
		''' the form height is taken from these editors.
		''' </summary>
		Private ReadOnly fEditors As New Dictionary(Of PropertyInfo, Control)

		Private Sub New(record As Object, title As String, properties As IEnumerable(Of PropertyInfo))
			fRecord = record
			Text = title
			FormBorderStyle = FormBorderStyle.FixedDialog
			StartPosition = FormStartPosition.CenterParent
			MinimizeBox = False
			MaximizeBox = False
			' Labels get a fixed 140 pixels and editors take the rest. Each property adds a label
			' and then its editor, which together fill one row.
			Dim table As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .AutoScroll = True, .Padding = New Padding(8)}
			table.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 140))
			table.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
			Dim session = SessionOf(record)
			For Each p In properties
				Dim editor = CreateEditor(p, p.GetValue(record, Nothing), session)
				fEditors(p) = editor
				table.Controls.Add(New Label With {.Text = SplitWords(p.Name), .AutoSize = True, .Anchor = AnchorStyles.Left})
				table.Controls.Add(editor)
			Next
			Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .Height = 36}
			Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
			Dim cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
			' With right-to-left flow the first control added sits rightmost, so Cancel ends up to
			' the right of OK.
			buttons.Controls.Add(cancel)
			buttons.Controls.Add(ok)
			AcceptButton = ok
			CancelButton = cancel
			Controls.Add(table)
			Controls.Add(buttons)
			' Height is 60 plus each editor's height and 8 pixels, capped at 600 with the table
			' scrolling beyond that. Five single-line text boxes of 22 give 60 + 5 × 30 = 210.
			ClientSize = New Size(460, Math.Min(600, 60 + fEditors.Values.Sum(Function(c) c.Height + 8)))
		End Sub

		Private Shared Function CreateEditor(p As PropertyInfo, value As Object, session As DevExpress.Xpo.Session) As Control
			' Nullable types are unwrapped so a Boolean? or Date? property gets the same editor as
			' its plain type.
			Dim t = If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType)
			If t Is GetType(Boolean) Then Return New CheckBox With {.Checked = CBool(If(value, False))}
			If t Is GetType(Date) Then
				Dim d As New DateTimePicker With {.ShowCheckBox = True, .Format = DateTimePickerFormat.Custom, .CustomFormat = "dd/MM/yyyy HH:mm", .Width = 200}
				' Nothing or Date.MinValue shows as an unticked picker, meaning no date.
				If value IsNot Nothing AndAlso CDate(value) <> Date.MinValue Then d.Value = CDate(value) Else d.Checked = False
				Return d
			End If
			If t.IsEnum OrElse IsRecord(t) Then
				Dim combo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 280}
				' Records get a leading blank item with no value so a reference can be cleared;
				' enums get none.
				If Not t.IsEnum Then combo.Items.Add(New PickerItem(0, "", Nothing))
				For Each item In PickerItems(t, session, Nothing)
					combo.Items.Add(item)
					' Enums are matched by value and records by id through GetId, so a different
					' instance with the same id is still selected.
					If (t.IsEnum AndAlso Equals(item.Value, value)) OrElse (value IsNot Nothing AndAlso item.Id = GetId(value) AndAlso Not t.IsEnum) Then combo.SelectedItem = item
				Next
				' With no match the first item is chosen, which for a record is the blank entry.
				If combo.SelectedIndex < 0 AndAlso combo.Items.Count > 0 Then combo.SelectedIndex = 0
				Return combo
			End If
			' Strings whose property name contains Note, Comment or Description get an 80-pixel
			' multi-line box with a scroll bar; other values get a single 22-pixel line.
			Dim multi = t Is GetType(String) AndAlso (p.Name.Contains("Note") OrElse p.Name.Contains("Comment") OrElse p.Name.Contains("Description"))
			Return New TextBox With {.Text = If(value Is Nothing, "", Convert.ToString(value)), .Width = 280, .Multiline = multi, .Height = If(multi, 80, 22), .ScrollBars = If(multi, ScrollBars.Vertical, ScrollBars.None)}
		End Function

		Private Function ReadEditor(p As PropertyInfo, editor As Control) As Object
			Dim t = If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType)
			If TypeOf editor Is CheckBox Then Return DirectCast(editor, CheckBox).Checked
			If TypeOf editor Is DateTimePicker Then
				Dim d = DirectCast(editor, DateTimePicker)
				If d.Checked Then Return d.Value
				' An unticked picker gives Date.MinValue for a plain Date property and Nothing for
				' a Date? one.
				Return If(p.PropertyType Is t, CObj(Date.MinValue), Nothing)
			End If
			If TypeOf editor Is ComboBox Then Return TryCast(DirectCast(editor, ComboBox).SelectedItem, PickerItem)?.Value
			Dim s = editor.Text.Trim
			' Strings are returned as typed, untrimmed; only other types use the trimmed text.
			If t Is GetType(String) Then Return editor.Text
			' Blank text gives the type's default, such as 0 for Integer, or Nothing for a
			' nullable property.
			If s = "" Then Return If(p.PropertyType Is t, Activator.CreateInstance(t), Nothing)
			' Text that does not convert, such as abc into Integer, throws here and is caught in
			' FormClosing.
			Return Convert.ChangeType(s, t)
		End Function

		Private Sub RecordEditDialog_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
			If DialogResult <> DialogResult.OK Then Return
			Try
				' Values are written in dictionary order; if one fails, those written before it
				' stay on the record.
				For Each pair In fEditors
					pair.Key.SetValue(fRecord, ReadEditor(pair.Key, pair.Value), Nothing)
				Next
			Catch ex As Exception
				MessageBox.Show(Me, "Please check the values entered: " & ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
				' Cancelling the close keeps the dialog open so the entry can be corrected and OK
				' pressed again.
				e.Cancel = True
			End Try
		End Sub

		''' <summary>Shows the editor for the record's writable properties; True when the user pressed OK.</summary>
		Public Shared Function Edit(owner As IWin32Window, record As Object, title As String, Optional properties As IEnumerable(Of PropertyInfo) = Nothing) As Boolean
			' By default every property RecordProperties lists that has a public setter is
			' offered.
			If properties Is Nothing Then properties = RecordProperties(record.GetType).Where(Function(p) p.CanWrite AndAlso p.GetSetMethod IsNot Nothing)
			Using dlg As New RecordEditDialog(record, title, properties)
				Return dlg.ShowDialog(owner) = DialogResult.OK
			End Using
		End Function

	End Class

End Namespace
