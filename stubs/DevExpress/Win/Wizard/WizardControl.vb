' Stand-in for DevExpress XtraWizard (not served here): a wizard showing one page at a time under a
' title, with Back/Next/Finish/Cancel buttons that move between pages (SelectedPageChanging can cancel
' or redirect) and raise the click events.
Imports System.ComponentModel

Namespace DevExpress.XtraWizard
	Public Enum Direction
		Forward
		Backward
	End Enum
	Public Enum WizardStyle
		Wizard97
		WizardAero
	End Enum

	Public Class BaseWizardPage
		Inherits Panel
		Private fAllowNext As Boolean = True
		Private fAllowBack As Boolean = True
		Private fAllowFinish As Boolean = True
		Private fAllowCancel As Boolean = True

		Public Property DescriptionText As String = ""
		Public Property AllowNext As Boolean
			Get
				Return fAllowNext
			End Get
			Set(value As Boolean)
				fAllowNext = value
				Wizard?.UpdateButtons()
			End Set
		End Property
		Public Property AllowBack As Boolean
			Get
				Return fAllowBack
			End Get
			Set(value As Boolean)
				fAllowBack = value
				Wizard?.UpdateButtons()
			End Set
		End Property
		Public Property AllowFinish As Boolean
			Get
				Return fAllowFinish
			End Get
			Set(value As Boolean)
				fAllowFinish = value
				Wizard?.UpdateButtons()
			End Set
		End Property
		Public Property AllowCancel As Boolean
			Get
				Return fAllowCancel
			End Get
			Set(value As Boolean)
				fAllowCancel = value
				Wizard?.UpdateButtons()
			End Set
		End Property
		Public ReadOnly Property Wizard As WizardControl
			Get
				Return TryCast(Parent, WizardControl)
			End Get
		End Property
	End Class

	Public Class WizardPage
		Inherits BaseWizardPage
	End Class

	Public Class WelcomeWizardPage
		Inherits BaseWizardPage
		''' <summary>
		''' IntroductionText, ProceedText and FinishText are stored but never drawn, while
		''' DevExpress shows them on welcome and completion pages.
		''' </summary>
		Public Property IntroductionText As String = ""
		Public Property ProceedText As String = ""
	End Class

	Public Class CompletionWizardPage
		Inherits BaseWizardPage
		Public Sub New()
			AllowFinish = True
		End Sub
		Public Property FinishText As String = ""
		Public Property ProceedText As String = ""
	End Class

	Public Class WizardButton
		Friend ReadOnly Button As New Button With {.Width = 80, .Height = 26}
		Private fVisible As Boolean = True
		Public Sub New(text As String)
			Button.Text = text
		End Sub
		' An extra command button in owner's button row (the caller places it); clicks raise Click.
		Public Sub New(owner As WizardControl)
			owner.AddCommandButton(Me)
			AddHandler Button.Click, Sub() RaiseClick()
		End Sub
		Public Property Visible As Boolean
			Get
				Return fVisible
			End Get
			Set(value As Boolean)
				fVisible = value
				Button.Visible = value
			End Set
		End Property
		Public Property Location As Point
			Get
				Return Button.Location
			End Get
			Set(value As Point)
				Button.Location = value
			End Set
		End Property
		Public ReadOnly Property Size As Size
			Get
				Return Button.Size
			End Get
		End Property
		Public Property TabIndex As Integer
			Get
				Return Button.TabIndex
			End Get
			Set(value As Integer)
				Button.TabIndex = value
			End Set
		End Property
		Public Property ToolTip As String = ""
		Public Sub SetText(text As String)
			Button.Text = text
		End Sub
		Public Event Click As EventHandler
		Friend Sub RaiseClick()
			RaiseEvent Click(Me, EventArgs.Empty)
		End Sub
	End Class

	Public Class WizardPageChangingEventArgs
		Inherits CancelEventArgs
		Public Sub New(prevPage As BaseWizardPage, page As BaseWizardPage, direction As Direction)
			Me.PrevPage = prevPage
			Me.Page = page
			Me.Direction = direction
		End Sub
		Public ReadOnly Property PrevPage As BaseWizardPage
		Public Property Page As BaseWizardPage
		Public ReadOnly Property Direction As Direction
	End Class

	Public Class WizardPageChangedEventArgs
		Inherits EventArgs
		Public Sub New(prevPage As BaseWizardPage, page As BaseWizardPage, direction As Direction)
			Me.PrevPage = prevPage
			Me.Page = page
			Me.Direction = direction
		End Sub
		Public ReadOnly Property PrevPage As BaseWizardPage
		Public ReadOnly Property Page As BaseWizardPage
		Public ReadOnly Property Direction As Direction
	End Class

	Public Class WizardCommandButtonClickEventArgs
		Inherits EventArgs
		Public Sub New(page As BaseWizardPage)
			Me.Page = page
		End Sub
		Public ReadOnly Property Page As BaseWizardPage
		Public Property Handled As Boolean
	End Class

	Public Class CustomizeCommandButtonsEventArgs
		Inherits EventArgs
		Friend Sub New(w As WizardControl)
			Page = w.SelectedPage
			PrevButton = w.BackButton
			NextButton = w.NextButton
			FinishButton = w.FinishButton
			CancelButton = w.CancelButton
		End Sub
		Public ReadOnly Property Page As BaseWizardPage
		Public ReadOnly Property PrevButton As WizardButton
		Public ReadOnly Property NextButton As WizardButton
		Public ReadOnly Property FinishButton As WizardButton
		Public ReadOnly Property CancelButton As WizardButton
	End Class

	Public Delegate Sub WizardPageChangingEventHandler(sender As Object, e As WizardPageChangingEventArgs)
	Public Delegate Sub WizardPageChangedEventHandler(sender As Object, e As WizardPageChangedEventArgs)
	Public Delegate Sub WizardCommandButtonClickEventHandler(sender As Object, e As WizardCommandButtonClickEventArgs)
	Public Delegate Sub CustomizeCommandButtonsEventHandler(sender As Object, e As CustomizeCommandButtonsEventArgs)

	Public Class WizardPageCollection
		Inherits List(Of BaseWizardPage)
		Private ReadOnly fOwner As WizardControl
		Friend Sub New(owner As WizardControl)
			fOwner = owner
		End Sub
		Public Overloads Sub Add(page As BaseWizardPage)
			MyBase.Add(page)
			If page.Parent IsNot fOwner Then fOwner.Controls.Add(page)
			fOwner.OnPagesChanged()
		End Sub
		Public Overloads Sub AddRange(pages As IEnumerable(Of BaseWizardPage))
			For Each p In pages
				Add(p)
			Next
		End Sub
	End Class

	Public Class WizardControl
		Inherits UserControl
		Implements ISupportInitialize

		Private fSelected As BaseWizardPage
		Private ReadOnly fHeader As New Label With {.Dock = DockStyle.Top, .Height = 48, .Font = New Font(SystemFonts.DefaultFont.FontFamily, 12, FontStyle.Bold), .Padding = New Padding(8, 4, 8, 4), .BackColor = SystemColors.Window}
		Private ReadOnly fBottom As New Panel With {.Dock = DockStyle.Bottom, .Height = 40}
		Friend ReadOnly BackButton As New WizardButton("< Back")
		Friend ReadOnly NextButton As New WizardButton("Next >")
		Friend ReadOnly FinishButton As New WizardButton("Finish")
		Friend ReadOnly CancelButton As New WizardButton("Cancel")

		Public Sub New()
			Pages = New WizardPageCollection(Me)
			Controls.Add(fHeader)
			Controls.Add(fBottom)
			For Each b In {BackButton, NextButton, FinishButton, CancelButton}
				fBottom.Controls.Add(b.Button)
			Next
			AddHandler BackButton.Button.Click, Sub() OnBack()
			AddHandler NextButton.Button.Click, Sub() OnNext()
			AddHandler FinishButton.Button.Click, Sub() OnFinish()
			AddHandler CancelButton.Button.Click, Sub() OnCancel()
			AddHandler fBottom.Resize, Sub() UpdateButtons()
		End Sub

		Public ReadOnly Property Pages As WizardPageCollection
		''' <summary>
		''' WizardStyle and the three images are never read, so every page gets the same plain
		''' header and button row. DevExpress draws Wizard97 or Aero layouts that use these images.
		''' </summary>
		Public Property WizardStyle As WizardStyle
		Public Property HeaderImage As Image
		Public Property Image As Image
		Public Property TitleImage As Image
		''' <summary>
		''' Here UseAcceptButton and UseCancelButton only decide whether Finish and Cancel set the
		''' form's DialogResult and close a modeless form. The form's AcceptButton and CancelButton
		''' are never assigned, so Enter and Esc do not press them, unlike DevExpress.
		''' </summary>
		Public Property UseAcceptButton As Boolean = True
		Public Property UseCancelButton As Boolean = True
		Public Property FinishButtonText As String
			Get
				Return FinishButton.Button.Text
			End Get
			Set(value As String)
				FinishButton.SetText(value)
			End Set
		End Property
		Public Property NextText As String
			Get
				Return NextButton.Button.Text
			End Get
			Set(value As String)
				NextButton.SetText(value)
			End Set
		End Property

		Public Event SelectedPageChanging As WizardPageChangingEventHandler
		Public Event SelectedPageChanged As WizardPageChangedEventHandler
		Public Event NextClick As WizardCommandButtonClickEventHandler
		Public Event PrevClick As WizardCommandButtonClickEventHandler
		Public Event FinishClick As CancelEventHandler
		Public Event CancelClick As CancelEventHandler
		Public Event CustomizeCommandButtons As CustomizeCommandButtonsEventHandler

		Public Property SelectedPage As BaseWizardPage
			Get
				Return fSelected
			End Get
			Set(value As BaseWizardPage)
				GoTo1(value, If(Pages.IndexOf(value) >= Pages.IndexOf(fSelected), Direction.Forward, Direction.Backward), False)
			End Set
		End Property

		Public ReadOnly Property SelectedPageIndex As Integer
			Get
				Return Pages.IndexOf(fSelected)
			End Get
		End Property

		Private Function VisiblePage(from As Integer, stepBy As Integer) As BaseWizardPage
			Dim i = from + stepBy
			Do While i >= 0 AndAlso i < Pages.Count
				If Pages(i).Visible Then Return Pages(i)
				i += stepBy
			Loop
			Return Nothing
		End Function

		Private Sub GoTo1(page As BaseWizardPage, dir As Direction, raise As Boolean)
			If page Is Nothing OrElse page Is fSelected Then Return
			Dim prev = fSelected
			If raise OrElse prev IsNot Nothing Then
				Dim e As New WizardPageChangingEventArgs(prev, page, dir)
				RaiseEvent SelectedPageChanging(Me, e)
				If e.Cancel OrElse e.Page Is Nothing Then Return
				page = e.Page
			End If
			fSelected = page
			page.Dock = DockStyle.Fill
			page.BringToFront()
			UpdateButtons()
			RaiseEvent SelectedPageChanged(Me, New WizardPageChangedEventArgs(prev, page, dir))
		End Sub

		Public Sub SetNextPage()
			OnNext()
		End Sub

		Public Sub SetPreviousPage()
			OnBack()
		End Sub

		Private Sub OnNext()
			Dim e As New WizardCommandButtonClickEventArgs(fSelected)
			RaiseEvent NextClick(Me, e)
			If e.Handled Then Return
			GoTo1(VisiblePage(Pages.IndexOf(fSelected), 1), Direction.Forward, True)
		End Sub

		Private Sub OnBack()
			Dim e As New WizardCommandButtonClickEventArgs(fSelected)
			RaiseEvent PrevClick(Me, e)
			If e.Handled Then Return
			GoTo1(VisiblePage(Pages.IndexOf(fSelected), -1), Direction.Backward, True)
		End Sub

		Private Sub OnFinish()
			Dim e As New CancelEventArgs()
			RaiseEvent FinishClick(Me, e)
			Dim f = FindForm()
			If Not e.Cancel AndAlso UseAcceptButton AndAlso f IsNot Nothing AndAlso Not f.IsDisposed Then
				f.DialogResult = DialogResult.OK
				If Not f.Modal Then f.Close()
			End If
		End Sub

		Private Sub OnCancel()
			Dim e As New CancelEventArgs()
			RaiseEvent CancelClick(Me, e)
			Dim f = FindForm()
			If Not e.Cancel AndAlso UseCancelButton AndAlso f IsNot Nothing AndAlso Not f.IsDisposed Then
				f.DialogResult = DialogResult.Cancel
				If Not f.Modal Then f.Close()
			End If
		End Sub

		Friend Sub AddCommandButton(b As WizardButton)
			fBottom.Controls.Add(b.Button)
		End Sub

		Friend Sub OnPagesChanged()
			If fSelected Is Nothing AndAlso Pages.Count > 0 Then
				fSelected = Pages(0)
				fSelected.Dock = DockStyle.Fill
				fSelected.BringToFront()
			End If
			UpdateButtons()
		End Sub

		Friend Sub UpdateButtons()
			Dim p = fSelected
			For Each pg In Pages
				pg.Dock = DockStyle.Fill
			Next
			If p IsNot Nothing Then p.BringToFront()
			fHeader.Text = If(p Is Nothing, Text, p.Text & If(p.DescriptionText <> "", Environment.NewLine & p.DescriptionText, ""))
			Dim i = Pages.IndexOf(p)
			Dim last = p IsNot Nothing AndAlso (VisiblePage(i, 1) Is Nothing OrElse TypeOf p Is CompletionWizardPage)
			BackButton.Visible = True
			NextButton.Visible = Not last
			FinishButton.Visible = last
			CancelButton.Visible = True
			BackButton.Button.Enabled = p IsNot Nothing AndAlso p.AllowBack AndAlso i > 0
			NextButton.Button.Enabled = p IsNot Nothing AndAlso p.AllowNext
			FinishButton.Button.Enabled = p IsNot Nothing AndAlso p.AllowFinish
			CancelButton.Button.Enabled = p Is Nothing OrElse p.AllowCancel
			Dim x = fBottom.Width - 8
			For Each b In {CancelButton, FinishButton, NextButton, BackButton}
				x -= b.Size.Width + 6
				b.Location = New Point(x, 7)
			Next
			RaiseEvent CustomizeCommandButtons(Me, New CustomizeCommandButtonsEventArgs(Me))
			fHeader.SendToBack()
			fBottom.SendToBack()
		End Sub

		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
			UpdateButtons()
		End Sub
	End Class
End Namespace
