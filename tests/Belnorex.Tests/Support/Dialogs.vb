' Answers what the program shows modally while a test's own code waits for it: runs the steps on the
' first shown form that matches (or on every one), and again each second while that form stays open,
' so that steps that came before the form was ready, or whose press did not take, are tried again; it
' stops once the form has closed. Check rethrows the last run's failure.
Public Class Answerer
	Implements IDisposable

	' The forms whose steps are running, and those whose last steps failed (for UiDriver's watchdog).
	Friend Shared ReadOnly Answering As New HashSet(Of Form)
	Friend Shared ReadOnly Failed As New Dictionary(Of Form, Exception)
	Private ReadOnly Match As Func(Of Form, Boolean)
	Private ReadOnly Steps As Action(Of Form)
	Private ReadOnly Every As Boolean
	Private WithEvents Watcher As New Timer With {.Interval = 50, .Enabled = True}
	Private Target As Form
	Private NextTry As Date
	Private Busy As Boolean
	Private Failure As Exception
	Public Ran As Boolean

	Public Sub New(match As Func(Of Form, Boolean), steps As Action(Of Form), Optional every As Boolean = False)
		Me.Match = match
		Me.Steps = steps
		Me.Every = every
	End Sub

	Private Sub Watcher_Tick(sender As Object, e As EventArgs) Handles Watcher.Tick
		If Busy Then Return
		If Target IsNot Nothing AndAlso Not Target.Visible Then
			Target = Nothing
			If Not Every Then Watcher.Stop()
			Return
		End If
		Dim form = If(Target, Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible AndAlso Match(f)))
		If form Is Nothing OrElse (form Is Target AndAlso Date.Now < NextTry) Then Return
		Target = form
		Busy = True
		Answering.Add(form)
		Try
			Steps(form)
			Failure = Nothing
			Failed.Remove(form)
		Catch ex As Exception
			Failure = ex
			Failed(form) = ex
		Finally
			Answering.Remove(form)
			Busy = False
		End Try
		Ran = True
		NextTry = Date.Now.AddSeconds(1)
	End Sub

	Public Sub Check()
		If Failure IsNot Nothing Then Throw New Exception("The steps on " & Target?.GetType().Name & " failed", Failure)
		Assert.True(Ran, "The form to answer was not shown")
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		Watcher.Dispose()
	End Sub
End Class

' Answers the next open/save file dialog (Mono's own dialog form) with a path, as a user types it and clicks Open/Save.
Public Class FileChooser
	Inherits Answerer

	' Mono's file dialog opens in the user's Desktop folder and refuses to save or open while that folder
	' is missing, as on a new machine (it says so in a message box and stays open); a user's machine has one.
	Shared Sub New()
		IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
	End Sub

	Public Sub New(path As String)
		MyBase.New(Function(f) f.GetType().Name = "DialogForm",
			Sub(dialog)
				Dim all = AllControls(dialog).ToList()
				all.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
				all.OfType(Of Button).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
			End Sub)
	End Sub
End Class

' Answers the first shown form of type T with the test's steps.
Public Class WhenShown(Of T As Form)
	Inherits Answerer

	Public Sub New(steps As Action(Of T))
		MyBase.New(Function(f) TypeOf f Is T, Sub(f) steps(CType(f, T)))
	End Sub
End Class
