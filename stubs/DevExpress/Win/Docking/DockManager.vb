' Stand-in for DevExpress XtraBars.Docking (not served here): a DockPanel is a panel with a caption
' bar docked to a side of the form showing its ControlContainer; an auto-hidden panel collapses into
' its AutoHideContainer as a tab button that shows it again; Hidden hides it.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraEditors.ButtonPanel

Namespace DevExpress.XtraBars.Docking
	Public Enum DockingStyle
		Float
		Top
		Bottom
		Left
		Right
		Fill
	End Enum
	Public Enum DockVisibility
		Visible
		Hidden
		AutoHide
		AutoHidden = AutoHide
	End Enum
	Public Enum DockingStatus
		Float
		Docked
		AutoHidden
	End Enum
	Public Enum AutoHiddenPanelShowMode
		[Default]
		MouseHover
		MouseClick
	End Enum

	Public Class DockPanelCancelEventArgs
		Inherits CancelEventArgs
		Public Sub New(panel As DockPanel)
			Me.Panel = panel
		End Sub
		Public ReadOnly Property Panel As DockPanel
	End Class
	Public Delegate Sub DockPanelCancelEventHandler(sender As Object, e As DockPanelCancelEventArgs)

	Public Class DockingOptions
		Public Property ShowCaptionImage As Boolean
		Public Property HideImmediatelyOnAutoHide As Boolean
		Public Property HidePanelsImmediately As Helpers.HidePanelsImmediatelyMode
		Public Property ShowCloseButton As Boolean = True
	End Class

	Public Class DockPanelOptions
		''' <summary>
		''' This stub never reads either option, and double-clicking the caption does nothing,
		''' whereas DevExpress floats the panel on a caption double-click when FloatOnDblClick is
		''' True.
		''' </summary>
		Public Property FloatOnDblClick As Boolean = True
		Public Property ShowCloseButton As Boolean = True
		Public Property ShowAutoHideButton As Boolean = True
		Public Property AllowFloating As Boolean = True
	End Class

	Public Class CustomHeaderButtonImageOptions
		Inherits ImageOptions
	End Class

	Public Class CustomHeaderButton
		Inherits BaseButton
		Public Sub New()
		End Sub
		Public Sub New(caption As String, checked As Boolean, imageOptions As CustomHeaderButtonImageOptions, style As ButtonStyle, toolTip As String, width As Integer, enabled As Boolean, superTip As SuperToolTip, visible As Boolean, isLeft As Boolean, useCaption As Boolean, appearance As AppearanceObject, tag As Object, groupIndex As Integer)
			MyBase.New(caption, checked, style, toolTip, enabled, superTip, visible, useCaption, tag, groupIndex)
			If imageOptions IsNot Nothing Then Me.ImageOptions = imageOptions
		End Sub
		Public Property ImageOptions As New CustomHeaderButtonImageOptions()
		Public Overrides ReadOnly Property Image As Image
			Get
				Return ImageOptions.GetImage()
			End Get
		End Property
	End Class

	Public Class CustomHeaderButtonCollection
		Inherits List(Of IButton)
		Friend Event CollectionChanged As EventHandler
		Public Overloads Sub AddRange(buttons As IEnumerable(Of IButton))
			MyBase.AddRange(buttons)
			RaiseEvent CollectionChanged(Me, EventArgs.Empty)
		End Sub
		Public Overloads Sub Add(b As IButton)
			MyBase.Add(b)
			RaiseEvent CollectionChanged(Me, EventArgs.Empty)
		End Sub
		' The button with that caption (Nothing if none), as DevExpress's caption indexer.
		Default Public Overloads ReadOnly Property Item(caption As String) As IButton
			Get
				Return Find(Function(b) b.Properties.Caption = caption)
			End Get
		End Property
	End Class

	Public Class ControlContainer
		Inherits Panel
	End Class

	' A strip at a side of the form holding a tab button per auto-hidden panel.
	Public Class AutoHideContainer
		Inherits Panel
		Public Sub New()
			Width = 22
		End Sub

		Friend Sub RefreshTabs()
			For Each b In Controls.OfType(Of Button)().ToList()
				b.Dispose()
			Next
			Dim y = 2
			For Each p In Controls.OfType(Of DockPanel)().Where(Function(x) x.Visibility = DockVisibility.AutoHide).ToList()
				Dim panel = p
				Dim b As New Button With {.Text = String.Join(Environment.NewLine, p.Text.ToCharArray().Select(Function(c) c.ToString())), .Location = New Point(0, y), .Width = Width - 2, .Font = New Font(Font.FontFamily, 7)}
				b.Height = Math.Max(40, TextRenderer.MeasureText(b.Text, b.Font).Height + 8)
				y += b.Height + 2
				AddHandler b.Click, Sub() panel.ToggleSlide()
				Controls.Add(b)
			Next
			Visible = Controls.OfType(Of DockPanel)().Any(Function(x) x.Visibility = DockVisibility.AutoHide)
		End Sub

		Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
			MyBase.OnControlAdded(e)
			If TypeOf e.Control Is DockPanel Then
				e.Control.Visible = False
				DirectCast(e.Control, DockPanel).HomeContainer = Me
				RefreshTabs()
			End If
		End Sub
	End Class

	Public Class DockPanel
		Inherits Panel

		Private fDock As DockingStyle = DockingStyle.Left
		Private fVisibility As DockVisibility = DockVisibility.Visible
		Private ReadOnly fHeader As New Panel With {.Dock = DockStyle.Top, .Height = 24, .BackColor = SystemColors.ActiveCaption}
		Private ReadOnly fCaption As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft, .ForeColor = SystemColors.ActiveCaptionText}
		Private ReadOnly fButtons As New FlowLayoutPanel With {.Dock = DockStyle.Right, .AutoSize = True, .WrapContents = False, .FlowDirection = FlowDirection.LeftToRight}
		Friend HomeContainer As AutoHideContainer
		Private fSlid As Boolean

		Public Sub New()
			fHeader.Controls.Add(fCaption)
			fHeader.Controls.Add(fButtons)
			Controls.Add(fHeader)
			AddHandler CustomHeaderButtons.CollectionChanged, Sub() BuildButtons()
			BuildButtons()
		End Sub
		Public Sub New(manager As DockManager, dock As DockingStyle)
			Me.New()
			Me.DockManager = manager
			Me.Dock = dock
		End Sub

		Public Property DockManager As DockManager
		Public Property ID As Guid
		Public Property OriginalSize As Size
		Public Property FloatSize As Size
		Public Property FloatLocation As Point
		Public Property SavedSizeFactor As Double
		Public Property SavedDock As DockingStyle
		Public Property SavedIndex As Integer
		Public Property SavedParent As DockPanel
		Public Property Index As Integer
		Public Property TabText As String = ""
		Public ReadOnly Property Options As New DockPanelOptions()
		Public ReadOnly Property ImageOptions As New ImageOptions()
		Public ReadOnly Property Appearance As New AppearanceObject()
		Public ReadOnly Property CustomHeaderButtons As New CustomHeaderButtonCollection()

		Public Property ImageIndex As Integer
			Get
				Return ImageOptions.ImageIndex
			End Get
			Set(value As Integer)
				ImageOptions.ImageIndex = value
			End Set
		End Property

		Public ReadOnly Property ControlContainer As ControlContainer
			Get
				Return Controls.OfType(Of ControlContainer)().FirstOrDefault()
			End Get
		End Property

		Public Overrides Property Text As String
			Get
				Return MyBase.Text
			End Get
			Set(value As String)
				MyBase.Text = value
				fCaption.Text = value
				If HomeContainer IsNot Nothing Then HomeContainer.RefreshTabs()
			End Set
		End Property

		Public Shadows Property Dock As DockingStyle
			Get
				Return fDock
			End Get
			Set(value As DockingStyle)
				fDock = value
				ApplyDock()
			End Set
		End Property

		''' <summary>
		''' Setting this has no effect in this stub, whereas in DevExpress it moves the panel into
		''' the DocumentManager as a tabbed document.
		''' </summary>
		Public Property DockedAsTabbedDocument As Boolean

		Public Property Visibility As DockVisibility
			Get
				Return fVisibility
			End Get
			Set(value As DockVisibility)
				If value = fVisibility Then Return
				fVisibility = value
				fSlid = False
				ApplyVisibility()
				RaiseEvent VisibilityChanged(Me, EventArgs.Empty)
			End Set
		End Property

		Public Event ClosingPanel As DockPanelCancelEventHandler
		Public Event ClosedPanel As EventHandler
		Public Event CustomButtonClick As ButtonEventHandler
		Public Event CustomButtonChecked As ButtonEventHandler
		Public Event CustomButtonUnchecked As ButtonEventHandler
		Public Event VisibilityChanged As EventHandler

		Private Sub ApplyDock()
			' Float only undocks the panel inside its current parent in this stub, whereas
			' DevExpress moves a floating panel into a separate floating window.
			MyBase.Dock = If(fDock = DockingStyle.Top, DockStyle.Top, If(fDock = DockingStyle.Bottom, DockStyle.Bottom, If(fDock = DockingStyle.Right, DockStyle.Right, If(fDock = DockingStyle.Fill, DockStyle.Fill, If(fDock = DockingStyle.Float, DockStyle.None, DockStyle.Left)))))
		End Sub

		Private Sub ApplyVisibility()
			Select Case fVisibility
				Case DockVisibility.Visible
					If HomeContainer IsNot Nothing AndAlso Parent Is HomeContainer AndAlso HomeContainer.Parent IsNot Nothing Then
						Dim host = HomeContainer.Parent
						host.Controls.Add(Me)
						host.Controls.SetChildIndex(Me, host.Controls.GetChildIndex(HomeContainer))
					End If
					Visible = True
				Case DockVisibility.Hidden
					Visible = False
				Case DockVisibility.AutoHide
					If HomeContainer IsNot Nothing AndAlso Parent IsNot HomeContainer Then HomeContainer.Controls.Add(Me)
					Visible = False
			End Select
			If HomeContainer IsNot Nothing Then HomeContainer.RefreshTabs()
		End Sub

		' An auto-hidden panel slides out over the form (and back) from its tab button.
		Friend Sub ToggleSlide()
			If HomeContainer Is Nothing OrElse HomeContainer.Parent Is Nothing Then Return
			fSlid = Not fSlid
			If fSlid Then
				Dim host = HomeContainer.Parent
				host.Controls.Add(Me)
				Visible = True
				BringToFront()
			Else
				HomeContainer.Controls.Add(Me)
			End If
		End Sub

		Public Sub HideImmediately()
			If fVisibility = DockVisibility.AutoHide AndAlso fSlid Then ToggleSlide()
		End Sub

		''' <summary>
		''' The panel hides at once in this stub, as HideImmediately does, with no slide animation
		''' and without reading AutoHideSpeed, unlike DevExpress, which animates it.
		''' </summary>
		Public Sub HideSliding()
			HideImmediately()
		End Sub

		Public Shadows Sub Show()
			Visibility = DockVisibility.Visible
		End Sub

		''' <summary>
		''' The panel appears at once in this stub with no sliding animation, unlike DevExpress.
		''' </summary>
		Public Sub ShowSliding()
			If fVisibility = DockVisibility.AutoHide AndAlso Not fSlid Then ToggleSlide()
		End Sub

		Public Sub Close()
			Dim e As New DockPanelCancelEventArgs(Me)
			RaiseEvent ClosingPanel(Me, e)
			If e.Cancel Then Return
			Visibility = DockVisibility.Hidden
			RaiseEvent ClosedPanel(Me, EventArgs.Empty)
		End Sub

		Private Sub BuildButtons()
			For Each c In fButtons.Controls.Cast(Of Control)().ToList()
				c.Dispose()
			Next
			For Each b In CustomHeaderButtons.OfType(Of BaseButton)()
				Dim btn = b
				Dim c As New Button With {.Text = If(b.Image Is Nothing, b.Properties.Caption, ""), .Image = b.Image, .AutoSize = True, .Height = 20, .FlatStyle = FlatStyle.Flat, .Visible = b.Properties.Visible, .Enabled = b.Properties.Enabled}
				AddHandler c.Click, Sub()
					If btn.Properties.Style = ButtonStyle.CheckButton Then
						btn.Properties.Checked = Not btn.Properties.Checked
						If btn.Properties.Checked Then
							RaiseEvent CustomButtonChecked(Me, New ButtonEventArgs(btn))
						Else
							RaiseEvent CustomButtonUnchecked(Me, New ButtonEventArgs(btn))
						End If
					End If
					RaiseEvent CustomButtonClick(Me, New ButtonEventArgs(btn))
				End Sub
				AddHandler b.Changed, Sub()
					c.Visible = btn.Properties.Visible
					c.Enabled = btn.Properties.Enabled
				End Sub
				fButtons.Controls.Add(c)
			Next
			' The auto-hide pin and close buttons are always added here, whatever
			' Options.ShowAutoHideButton and Options.ShowCloseButton hold, unlike DevExpress,
			' where setting either option to False removes that header button.
			Dim pin As New Button With {.Text = "_", .Width = 22, .Height = 20, .FlatStyle = FlatStyle.Flat}
			AddHandler pin.Click, Sub() Visibility = If(fVisibility = DockVisibility.AutoHide, DockVisibility.Visible, DockVisibility.AutoHide)
			fButtons.Controls.Add(pin)
			Dim close As New Button With {.Text = "x", .Width = 22, .Height = 20, .FlatStyle = FlatStyle.Flat}
			AddHandler close.Click, Sub() Me.Close()
			fButtons.Controls.Add(close)
		End Sub

		Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
			MyBase.OnControlAdded(e)
			If TypeOf e.Control Is ControlContainer Then
				e.Control.Dock = DockStyle.Fill
				e.Control.BringToFront()
			End If
		End Sub
	End Class

	Public Class DockPanelCollection
		Inherits List(Of DockPanel)
		Default Public Overloads ReadOnly Property Item(name As String) As DockPanel
			Get
				Return Me.FirstOrDefault(Function(p) p.Name = name)
			End Get
		End Property
	End Class

	Public Class DockManager
		Inherits Component
		Implements ISupportInitialize
		Private fForm As ContainerControl

		Public Sub New()
		End Sub
		Public Sub New(container As IContainer)
			If container IsNot Nothing Then container.Add(Me)
		End Sub
		Public Sub New(form As ContainerControl)
			fForm = form
		End Sub

		Public ReadOnly Property DockingOptions As New DockingOptions()
		Public ReadOnly Property RootPanels As New DockPanelCollection()
		Public ReadOnly Property HiddenPanels As New DockPanelCollection()
		Public ReadOnly Property AutoHideContainers As New List(Of AutoHideContainer)
		Public ReadOnly Property TopZIndexControls As New List(Of String)
		Public Property AutoHideSpeed As Integer
		Public Property Images As Object
		Public Property Controller As BarAndDockingController
		Public Property AutoHiddenPanelShowMode As AutoHiddenPanelShowMode
		Public Property MenuManager As Object

		Public Property Form As ContainerControl
			Get
				Return fForm
			End Get
			Set(value As ContainerControl)
				fForm = value
			End Set
		End Property

		' Every panel of the form, docked, hidden or auto-hidden.
		Public ReadOnly Property Panels As DockPanelCollection
			Get
				Dim all As New DockPanelCollection()
				If fForm IsNot Nothing Then Collect(fForm, all)
				For Each p In RootPanels.Concat(HiddenPanels)
					If Not all.Contains(p) Then all.Add(p)
				Next
				Return all
			End Get
		End Property

		Private Shared Sub Collect(c As Control, all As DockPanelCollection)
			For Each child As Control In c.Controls
				If TypeOf child Is DockPanel Then all.Add(DirectCast(child, DockPanel))
				If TypeOf child Is AutoHideContainer OrElse TypeOf child Is DockPanel Then Collect(child, all)
			Next
		End Sub

		Public Function AddPanel(dock As DockingStyle) As DockPanel
			Dim p As New DockPanel(Me, dock) With {.Width = 200, .Height = 200}
			p.Controls.Add(New ControlContainer())
			RootPanels.Add(p)
			If fForm IsNot Nothing Then
				fForm.Controls.Add(p)
				p.BringToFront()
			End If
			Return p
		End Function

		Public Sub RemovePanel(panel As DockPanel)
			RootPanels.Remove(panel)
			HiddenPanels.Remove(panel)
			If panel.Parent IsNot Nothing Then panel.Parent.Controls.Remove(panel)
			panel.Dispose()
		End Sub

		''' <summary>
		''' BeginUpdate and EndUpdate do nothing in this stub, so every change in between is laid
		''' out at once, whereas DevExpress holds back dock layout updates until the matching
		''' EndUpdate.
		''' </summary>
		Public Sub BeginUpdate()
		End Sub
		Public Sub EndUpdate()
		End Sub
		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
			For Each p In RootPanels
				p.DockManager = Me
			Next
			For Each p In HiddenPanels
				p.DockManager = Me
				p.Visibility = DockVisibility.Hidden
			Next
		End Sub
	End Class
End Namespace

Namespace DevExpress.XtraBars.Docking.Helpers
	Public Enum HidePanelsImmediatelyMode
		[Default]
		Always
		Never
	End Enum
End Namespace

Namespace DevExpress.XtraBars.Docking.Paint
	Public Class WindowPainter
		Public ReadOnly Property BorderSize As Size = New Size(1, 1)
		Public ReadOnly Property ApplicationBorderSize As Size = New Size(0, 0)
	End Class

	Public Class DockElementsPainter
		Public ReadOnly Property WindowPainter As New WindowPainter()
	End Class

	Public Class FloatDocumentFormPainter
	End Class

	Public Class FloatDocumentFormSkinPainter
		Inherits FloatDocumentFormPainter
		Public Sub New(provider As Object)
		End Sub
	End Class
End Namespace
