Imports System.Reflection

' Drives forms as a user does: pumps the message loop until something happens, and answers the
' message boxes the program shows (keeping their texts for the test to check).
Public Class UiDriver
	Implements IDisposable

	Public ReadOnly Messages As New List(Of String)
	' The answer to give a message box, from its text; OK/Yes unless the test says otherwise.
	Public Answer As Func(Of String, DialogResult) = Function(text) DialogResult.Yes
	Private WithEvents Watcher As New Timer With {.Interval = 50, .Enabled = True}

	Private Sub Watcher_Tick(sender As Object, e As EventArgs) Handles Watcher.Tick
		For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
			Dim text = CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box))
			Messages.Add(text)
			Dim result = Answer(text)
			Dim buttons = CType(box.GetType().GetField("msgbox_buttons", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box), MessageBoxButtons)
			If result = DialogResult.Yes AndAlso buttons = MessageBoxButtons.OK Then result = DialogResult.OK
			box.DialogResult = result
		Next
	End Sub

	' Pumps messages until the condition holds; False when the time runs out first.
	Public Function WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 30) As Boolean
		Dim until = Date.Now.AddSeconds(seconds)
		Do Until condition()
			If Date.Now > until Then Return False
			Application.DoEvents()
			Threading.Thread.Sleep(20)
		Loop
		Return True
	End Function

	' Waits for a shown form of type T other than those given, and a second more while it loads.
	Public Function Shown(Of T As Form)(ParamArray except() As Form) As T
		Dim found As T = Nothing
		Assert.True(WaitFor(Function()
								found = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible AndAlso Not except.Contains(f))
								Return found IsNot Nothing
							End Function), String.Join(" | ", Messages))
		WaitFor(Function() False, 1)
		Return found
	End Function

	' Types the text into an editor key by key, each key inserted where the caret stands, as a keyboard does.
	Public Shared Sub TypeInto(editor As Control, text As String)
		Dim box = If(TryCast(editor, TextBox), editor.Controls.OfType(Of TextBox)().First())
		box.Focus()
		box.SelectAll()
		For Each key In text
			box.SelectedText = key
			Application.DoEvents()
		Next
	End Sub

	' Chooses, in a lookup or combo editor's drop-down, the entry that reads as text.
	Public Shared Sub Pick(edit As Control, text As String)
		Dim combo = edit.Controls.OfType(Of ComboBox).First()
		GetType(ComboBox).GetMethod("OnDropDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(combo, {EventArgs.Empty})
		Dim shown = combo.Items.Cast(Of Object).Select(Function(i) combo.GetItemText(i)).ToList()
		Assert.True(shown.Contains(text), $"No '{text}' in: {String.Join(", ", shown)}")
		combo.SelectedIndex = shown.IndexOf(text)
		GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(combo, {EventArgs.Empty})
	End Sub

	' A name no other test has used.
	Public Shared Function Unique(text As String) As String
		Return text & " " & Guid.NewGuid().ToString("N").Substring(0, 8)
	End Function

	Public Sub Dispose() Implements IDisposable.Dispose
		Watcher.Dispose()
	End Sub
End Class
