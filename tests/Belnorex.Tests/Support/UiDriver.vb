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

	Public Sub Dispose() Implements IDisposable.Dispose
		Watcher.Dispose()
	End Sub
End Class
