' Answers what the program shows modally while a test's own code waits for it: the next open/save
' file dialog (Mono's own dialog form) with a path, or the first form of a type with the test's steps.
Public Class FileChooser
	Implements IDisposable

	Private ReadOnly Path As String
	Private WithEvents Watcher As New Timer With {.Interval = 50, .Enabled = True}

	Public Sub New(path As String)
		Me.Path = path
	End Sub

	Private Sub Watcher_Tick(sender As Object, e As EventArgs) Handles Watcher.Tick
		Dim dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "DialogForm" AndAlso f.Visible)
		If dialog Is Nothing Then Return
		Watcher.Stop()
		Dim all = AllControls(dialog).ToList()
		all.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = Path
		all.OfType(Of Button).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		Watcher.Dispose()
	End Sub
End Class

' Runs the steps once on the first shown form of type T; a failure closes the form and is rethrown by Check.
Public Class WhenShown(Of T As Form)
	Implements IDisposable

	Private ReadOnly Steps As Action(Of T)
	Private WithEvents Watcher As New Timer With {.Interval = 50, .Enabled = True}
	Private Failure As Exception
	Public Ran As Boolean

	Public Sub New(steps As Action(Of T))
		Me.Steps = steps
	End Sub

	Private Sub Watcher_Tick(sender As Object, e As EventArgs) Handles Watcher.Tick
		Dim form = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible)
		If form Is Nothing Then Return
		Watcher.Stop()
		Try
			Steps(form)
		Catch ex As Exception
			Failure = ex
			form.Close()
		End Try
		Ran = True
	End Sub

	Public Sub Check()
		If Failure IsNot Nothing Then Throw New Exception("The steps on " & GetType(T).Name & " failed", Failure)
		Assert.True(Ran, GetType(T).Name & " was not shown")
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		Watcher.Dispose()
	End Sub
End Class
