' Stand-in for DevExpress.XtraSplashScreen and DevExpress.XtraWaitForm (not served here): wait forms shown as a small
' top-most window on the UI thread (repainted on each update), and ProgressPanel as a caption with a moving bar.
Imports DevExpress.Utils

Namespace DevExpress.XtraWaitForm
	Public Class WaitForm
		Inherits XtraEditors.XtraForm
		Public Sub New()
			FormBorderStyle = FormBorderStyle.FixedToolWindow
			ControlBox = False
			ShowInTaskbar = False
			TopMost = True
			StartPosition = FormStartPosition.CenterScreen
		End Sub
		Public Overridable Sub SetCaption(caption As String)
			Text = caption
		End Sub
		Public Overridable Sub SetDescription(description As String)
		End Sub
		Public Overridable Sub ProcessCommand(cmd As [Enum], arg As Object)
		End Sub
	End Class

	Public Class ProgressPanel
		Inherits Panel
		Private ReadOnly fCaption As New Label With {.AutoSize = True, .Text = "Please Wait", .Font = New Font(Control.DefaultFont, FontStyle.Bold)}
		Private ReadOnly fDescription As New Label With {.AutoSize = True, .Text = "Loading ..."}
		Private ReadOnly fBar As New ProgressBar With {.Style = ProgressBarStyle.Marquee, .Height = 6, .Width = 160}
		Public Sub New()
			Controls.AddRange({fCaption, fDescription, fBar})
			AddHandler Appearance.Changed, Sub() If Not Appearance.BackColor.IsEmpty Then BackColor = Appearance.BackColor
		End Sub
		Public ReadOnly Property Appearance As New AppearanceObject
		''' <summary>
		''' AppearanceCaption, AppearanceDescription, BarAnimationElementThickness and
		''' WaitAnimationType are stored but never applied to the labels or the bar, and only
		''' Appearance.BackColor reaches the panel; in DevExpress these style the panel.
		''' </summary>
		Public ReadOnly Property AppearanceCaption As New AppearanceObject
		Public ReadOnly Property AppearanceDescription As New AppearanceObject
		Public Property BarAnimationElementThickness As Integer
		Public Property WaitAnimationType As Animation.WaitingAnimatorType
		Public Property ShowCaption As Boolean = True
		Public Property ShowDescription As Boolean = True
		Public Property Caption As String
			Get
				Return fCaption.Text
			End Get
			Set(value As String)
				fCaption.Text = value
			End Set
		End Property
		Public Property Description As String
			Get
				Return fDescription.Text
			End Get
			Set(value As String)
				fDescription.Text = value
			End Set
		End Property
		' Keeps the caption, description and bar centred.
		Protected Overrides Sub OnLayout(e As LayoutEventArgs)
			MyBase.OnLayout(e)
			fCaption.Visible = ShowCaption
			fDescription.Visible = ShowDescription
			Dim h = fCaption.Height + fDescription.Height + fBar.Height + 8
			Dim y = (ClientSize.Height - h) \ 2
			For Each c As Control In {fCaption, fDescription, fBar}
				c.Location = New Point((ClientSize.Width - c.Width) \ 2, y)
				y += c.Height + 4
			Next
		End Sub
	End Class
End Namespace

Namespace DevExpress.XtraSplashScreen
	Public Class SplashScreenManager
		Inherits System.ComponentModel.Component
		Private ReadOnly fParent As Form
		Private ReadOnly fFormType As Type
		Private fForm As Form

		Public Sub New()
		End Sub
		''' <summary>
		''' useFadeIn and useFadeOut are ignored, so the form appears and closes at once instead of
		''' fading in and out as in DevExpress.
		''' </summary>
		Public Sub New(parentForm As Form, splashFormType As Type, useFadeIn As Boolean, useFadeOut As Boolean)
			fParent = parentForm
			fFormType = splashFormType
		End Sub
		''' <summary>
		''' throwExceptionIfAlreadyOpened is dropped, so a second Show closes the form already open
		''' instead of throwing as DevExpress does when this is true.
		''' </summary>
		Public Sub New(parentForm As Form, splashFormType As Type, useFadeIn As Boolean, useFadeOut As Boolean, throwExceptionIfAlreadyOpened As Boolean)
			Me.New(parentForm, splashFormType, useFadeIn, useFadeOut)
		End Sub

		' The manager of the form that is showing (or the last one shown).
		Public Shared Property [Default] As SplashScreenManager
		''' <summary>
		''' Kept but never read, so closing is never delayed; in DevExpress this sets a delay in
		''' milliseconds before the form closes.
		''' </summary>
		Public Property ClosingDelay As Integer

		Public ReadOnly Property IsSplashFormVisible As Boolean
			Get
				Return fForm IsNot Nothing AndAlso Not fForm.IsDisposed
			End Get
		End Property

		Public Shared Sub ShowForm(formType As Type)
			ShowForm(Nothing, formType)
		End Sub
		Public Shared Sub ShowForm(parentForm As Form, formType As Type)
			Dim m As New SplashScreenManager(parentForm, formType, False, False)
			m.Show(DirectCast(Activator.CreateInstance(formType), Form))
		End Sub
		Public Shared Sub ShowForm(parentForm As Form, formType As Type, useFadeIn As Boolean, useFadeOut As Boolean)
			ShowForm(parentForm, formType)
		End Sub
		Public Shared Sub ShowDefaultWaitForm()
			ShowDefaultWaitForm("Please Wait", "Loading ...")
		End Sub
		Public Shared Sub ShowDefaultWaitForm(caption As String, description As String)
			Dim f As New DefaultWaitForm()
			Dim m As New SplashScreenManager(Nothing, GetType(DefaultWaitForm), False, False)
			m.Show(f)
			If caption IsNot Nothing Then f.SetCaption(caption)
			If description IsNot Nothing Then f.SetDescription(description)
		End Sub
		Public Shared Sub CloseForm()
			CloseForm(True)
		End Sub
		Public Shared Sub CloseForm(throwException As Boolean)
			If [Default] Is Nothing OrElse Not [Default].IsSplashFormVisible Then
				If throwException Then Throw New InvalidOperationException("Splash Form is not shown")
				Return
			End If
			[Default].CloseWaitForm()
		End Sub

		Public Sub ShowWaitForm()
			If IsSplashFormVisible Then Return
			Show(DirectCast(Activator.CreateInstance(If(fFormType, GetType(DefaultWaitForm))), Form))
		End Sub
		Public Sub CloseWaitForm()
			Dim f = fForm
			fForm = Nothing
			If f Is Nothing OrElse f.IsDisposed Then Return
			OnFormThread(f, Sub()
								f.Close()
								f.Dispose()
							End Sub)
		End Sub

		Public Sub SetWaitFormCaption(caption As String)
			Dim w = TryCast(fForm, XtraWaitForm.WaitForm)
			If w IsNot Nothing Then OnFormThread(w, Sub() w.SetCaption(caption))
		End Sub
		Public Sub SetWaitFormDescription(description As String)
			Dim w = TryCast(fForm, XtraWaitForm.WaitForm)
			If w IsNot Nothing Then OnFormThread(w, Sub() w.SetDescription(description))
		End Sub
		Public Sub SendCommand(cmd As [Enum], arg As Object)
			Dim w = TryCast(fForm, XtraWaitForm.WaitForm)
			If w IsNot Nothing Then OnFormThread(w, Sub() w.ProcessCommand(cmd, arg))
		End Sub

		Private Sub Show(f As Form)
			[Default]?.CloseWaitForm()
			fForm = f
			[Default] = Me
			Dim owner = If(fParent, Form.ActiveForm)
			If owner IsNot Nothing AndAlso Not owner.InvokeRequired Then
				f.StartPosition = FormStartPosition.Manual
				f.Location = New Point(owner.Left + (owner.Width - f.Width) \ 2, owner.Top + (owner.Height - f.Height) \ 2)
			End If
			f.Show()
			f.Refresh()
		End Sub

		' Runs on the wait form's thread and repaints it (callers may be busy on the UI thread).
		Private Shared Sub OnFormThread(f As Form, action As Action)
			If f.InvokeRequired Then
				f.BeginInvoke(action)
			Else
				action()
				If Not f.IsDisposed Then f.Refresh()
			End If
		End Sub
	End Class

	Public Class DefaultWaitForm
		Inherits XtraWaitForm.WaitForm
		Private ReadOnly fPanel As New XtraWaitForm.ProgressPanel With {.Dock = DockStyle.Fill}
		Public Sub New()
			ClientSize = New Size(260, 80)
			Controls.Add(fPanel)
		End Sub
		Public Overrides Sub SetCaption(caption As String)
			MyBase.SetCaption(caption)
			fPanel.Caption = caption
		End Sub
		Public Overrides Sub SetDescription(description As String)
			fPanel.Description = description
		End Sub
	End Class
End Namespace
