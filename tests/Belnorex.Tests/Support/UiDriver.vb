Imports System.Reflection

' Drives forms as a user does: pumps the message loop until something happens, answers the
' message boxes the program shows (keeping their texts for the test to check), and closes a modal
' form that is left unanswered for Patience, which fails the test when the driver is disposed.
Public Class UiDriver
	Implements IDisposable

	Public ReadOnly Messages As New List(Of String)
	' The answer to give a message box, from its text; OK/Yes unless the test says otherwise.
	Public Answer As Func(Of String, DialogResult) = Function(text) DialogResult.Yes
	Private ReadOnly Boxes As Answerer
	Private ReadOnly Answered As New HashSet(Of Form)
	Private Shared ReadOnly Patience As TimeSpan = TimeSpan.FromSeconds(30)
	Private ReadOnly Unanswered As New List(Of String)
	Private WithEvents Watchdog As New Timer With {.Interval = 200, .Enabled = True}
	Private Top As Form
	Private TopSince As Date

	Public Sub New()
		Boxes = New Answerer(Function(f) f.GetType().Name = "MessageBoxForm", AddressOf AnswerBox, every:=True)
	End Sub

	Private Sub AnswerBox(box As Form)
		Dim text = CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box))
		If Answered.Add(box) Then Messages.Add(text)
		Dim result = Answer(text)
		Dim buttons = CType(box.GetType().GetField("msgbox_buttons", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box), MessageBoxButtons)
		If result = DialogResult.Yes AndAlso buttons = MessageBoxButtons.OK Then result = DialogResult.OK
		box.DialogResult = result
	End Sub

	' The topmost modal form, when it has been so for Patience with no steps running on it, is closed.
	Private Sub Watchdog_Tick(sender As Object, e As EventArgs) Handles Watchdog.Tick
		Dim form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
		If form IsNot Top Then
			Top = form
			TopSince = Date.Now
		ElseIf form IsNot Nothing AndAlso Date.Now - TopSince > Patience AndAlso Not Answerer.Answering.Contains(form) Then
			Dim failure As Exception = Nothing
			Answerer.Failed.TryGetValue(form, failure)
			Unanswered.Add($"{form.GetType().Name} ""{form.Text}"" was left unanswered for {Patience.TotalSeconds} s and closed{If(failure Is Nothing, "", "; its answer failed: " & failure.ToString())}")
			form.Close()
			TopSince = Date.Now
		End If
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
		Boxes.Dispose()
		Watchdog.Dispose()
		Assert.True(Unanswered.Count = 0, String.Join(" | ", Unanswered.Concat(Messages)))
	End Sub
End Class
