' Stand-in for DevExpress.Utils panels (not served here): FlyoutPanel (a panel shown over its OwnerControl on ShowPopup,
' with an optional row of buttons), FlyoutPanelControl, TablePanel on TableLayoutPanel and StackPanel on FlowLayoutPanel.
Imports System.ComponentModel
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraEditors.ButtonPanel

Namespace DevExpress.Utils.Win
	Public Enum PopupToolWindowAnchor
		TopOrLeft
		Center
		Bottom
		Right
		Manual
	End Enum
	Public Enum PopupToolWindowAnimation
		Slide
		Fade
		None
	End Enum
End Namespace

Namespace DevExpress.Utils
	Public Enum FlyoutPanelButtonPanelLocation
		Top
		Bottom
	End Enum
	Public Enum BeakPanelBeakLocation
		[Default]
		Left
		Top
		Right
		Bottom
	End Enum

	''' <summary>
	''' AnchorType and Location are the only options ShowOver reads. CloseOnOuterClick,
	''' AnimationType, HorzIndent and VertIndent are stored but never used, so this panel neither
	''' slides nor fades and stays open on an outside click, unlike the DevExpress FlyoutPanel,
	''' which honors these options.
	''' </summary>
	Public Class FlyoutPanelOptions
		Public Property AnchorType As Win.PopupToolWindowAnchor
		Public Property AnimationType As Win.PopupToolWindowAnimation
		Public Property CloseOnOuterClick As Boolean
		Public Property Location As Point
		Public Property HorzIndent As Integer
		Public Property VertIndent As Integer
	End Class
	Public Class FlyoutPanelButtonOptions
		Public Property ShowButtonPanel As Boolean
		Public Property ButtonPanelLocation As FlyoutPanelButtonPanelLocation
		Public Property ButtonPanelHeight As Integer = 30
		Public Property AllowGlyphSkinning As Boolean
		Public ReadOnly Property Buttons As New XtraEditors.ButtonsPanelControl.HeaderButtonCollection
	End Class
	Public Class FlyoutPanelBeakPanelOptions
		Public Property BeakLocation As BeakPanelBeakLocation
		Public Property CloseOnOuterClick As Boolean
		Public Property BackColor As Color
	End Class

	Public Class PeekFormButton
		Inherits BaseButton
		Public Sub New()
		End Sub
		Public Sub New(caption As String, useCaption As Boolean, imageOptions As XtraEditors.ButtonsPanelControl.ButtonImageOptions, style As ButtonStyle,
					   toolTip As String, groupIndex As Integer, enabled As Boolean, superTip As SuperToolTip, useImage As Boolean, checked As Boolean,
					   visible As Boolean, tag As Object, visibleIndex As Integer, isSeparator As Boolean)
			MyBase.New(caption, checked, style, toolTip, enabled, superTip, visible, useCaption, tag, groupIndex)
			If imageOptions IsNot Nothing Then Me.ImageOptions = imageOptions
		End Sub
		Public Property ImageOptions As New XtraEditors.ButtonsPanelControl.ButtonImageOptions
		Public Overrides ReadOnly Property Image As Image
			Get
				Return ImageOptions.GetImage()
			End Get
		End Property
	End Class

	Public Class FlyoutPanelButtonClickEventArgs
		Inherits EventArgs
		Public Sub New(button As BaseButton)
			Me.Button = button
		End Sub
		Public ReadOnly Property Button As BaseButton
	End Class
	Public Delegate Sub FlyoutPanelButtonClickEventHandler(sender As Object, e As FlyoutPanelButtonClickEventArgs)
	Public Class FlyoutPanelEventArgs
		Inherits EventArgs
	End Class
	Public Delegate Sub FlyoutPanelEventHandler(sender As Object, e As FlyoutPanelEventArgs)

	' Hidden until ShowPopup/ShowBeakForm, then placed over (or beside) OwnerControl on its form.
	Public Class FlyoutPanel
		Inherits Panel
		Implements ISupportInitialize
		Private fButtonRow As FlowLayoutPanel

		Public Sub New()
			Visible = False
			BorderStyle = Windows.Forms.BorderStyle.FixedSingle
		End Sub
		Public Property OwnerControl As Control
		Public ReadOnly Property Options As New FlyoutPanelOptions
		Public ReadOnly Property OptionsButtonPanel As New FlyoutPanelButtonOptions
		Public ReadOnly Property OptionsBeakPanel As New FlyoutPanelBeakPanelOptions
		''' <summary>
		''' Nothing here applies this Appearance to the panel's colors or font, unlike DevExpress,
		''' which paints the panel from it.
		''' </summary>
		Public ReadOnly Property Appearance As New AppearanceObject

		Public Event ButtonClick As FlyoutPanelButtonClickEventHandler
		Public Event Shown As FlyoutPanelEventHandler
		Public Event Hidden As FlyoutPanelEventHandler
		Public Event Showing As FlyoutPanelEventHandler
		Public Event Hiding As FlyoutPanelEventHandler

		Public ReadOnly Property IsPopupOpen As Boolean
			Get
				Return Visible
			End Get
		End Property

		Public Sub ShowPopup()
			ShowOver(Options.AnchorType)
		End Sub
		Public Sub ShowBeakForm()
			' This stub draws no beak and ignores OptionsBeakPanel.BackColor and
			' CloseOnOuterClick. BeakLocation only picks the side: Bottom places the panel above
			' the owner, any other value places it below. DevExpress instead draws a beak that
			' points at the owner.
			ShowOver(If(OptionsBeakPanel.BeakLocation = BeakPanelBeakLocation.Bottom, Win.PopupToolWindowAnchor.TopOrLeft, Win.PopupToolWindowAnchor.Bottom))
		End Sub
		Public Sub HidePopup()
			If Not Visible Then Return
			RaiseEvent Hiding(Me, New FlyoutPanelEventArgs())
			Visible = False
			RaiseEvent Hidden(Me, New FlyoutPanelEventArgs())
		End Sub
		Public Sub HideBeakForm()
			HidePopup()
		End Sub

		Private Sub ShowOver(anchor As Win.PopupToolWindowAnchor)
			Dim owner = If(OwnerControl, Parent)
			Dim host As Control = If(owner?.FindForm(), CType(owner, Control))
			If host Is Nothing Then Return
			If Parent IsNot host Then host.Controls.Add(Me)
			BuildButtons()
			' A button row gets the size of its buttons, and the panel the size of its content.
			Dim content = Controls.Cast(Of Control)().SelectMany(Function(c) c.Controls.Cast(Of Control)())
			For Each row In content.OfType(Of FlowLayoutPanel)()
				Dim fit = row.GetPreferredSize(Size.Empty)
				row.Size = New Size(Math.Max(row.Width, fit.Width), Math.Max(row.Height, fit.Height))
			Next
			If content.Any() Then Size = New Size(Math.Max(Width, content.Max(Function(c) c.Right) + Width - ClientSize.Width + 4), Math.Max(Height, content.Max(Function(c) c.Bottom) + Height - ClientSize.Height + 4))
			RaiseEvent Showing(Me, New FlyoutPanelEventArgs())
			Dim r = host.RectangleToClient(owner.RectangleToScreen(owner.ClientRectangle))
			Dim p As Point
			Select Case anchor
				Case Win.PopupToolWindowAnchor.Center : p = New Point(r.Left + (r.Width - Width) \ 2, r.Top + (r.Height - Height) \ 2)
				Case Win.PopupToolWindowAnchor.Bottom : p = New Point(r.Left + (r.Width - Width) \ 2, r.Bottom)
				Case Win.PopupToolWindowAnchor.Right : p = New Point(r.Right - Width, r.Top)
				Case Win.PopupToolWindowAnchor.Manual : p = r.Location + New Size(Options.Location)
				Case Else : p = New Point(r.Left, r.Top - Height)
			End Select
			p.X = Math.Max(0, Math.Min(p.X, host.ClientSize.Width - Width))
			p.Y = Math.Max(0, Math.Min(p.Y, host.ClientSize.Height - Height))
			Location = p
			Visible = True
			BringToFront()
			RaiseEvent Shown(Me, New FlyoutPanelEventArgs())
		End Sub

		Private Sub BuildButtons()
			If fButtonRow IsNot Nothing Then
				fButtonRow.Dispose()
				fButtonRow = Nothing
			End If
			If Not OptionsButtonPanel.ShowButtonPanel OrElse OptionsButtonPanel.Buttons.Count = 0 Then Return
			fButtonRow = New FlowLayoutPanel With {.FlowDirection = FlowDirection.RightToLeft, .Height = OptionsButtonPanel.ButtonPanelHeight,
				.Dock = If(OptionsButtonPanel.ButtonPanelLocation = FlyoutPanelButtonPanelLocation.Top, DockStyle.Top, DockStyle.Bottom)}
			For Each b In OptionsButtonPanel.Buttons.Reverse()
				Dim bb = TryCast(b, BaseButton)
				If bb Is Nothing OrElse Not bb.Visible Then Continue For
				Dim btn As New Button With {.Text = If(bb.Properties.UseCaption, bb.Caption, ""), .Image = bb.Image, .AutoSize = True, .Enabled = bb.Enabled,
					.TextImageRelation = TextImageRelation.ImageBeforeText}
				AddHandler btn.Click, Sub() RaiseEvent ButtonClick(Me, New FlyoutPanelButtonClickEventArgs(bb))
				fButtonRow.Controls.Add(btn)
			Next
			Controls.Add(fButtonRow)
		End Sub

		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub
	End Class

	Public Class FlyoutPanelControl
		Inherits Panel
		Implements ISupportInitialize
		Public Property FlyoutPanel As FlyoutPanel
		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub
	End Class
End Namespace

Namespace DevExpress.Utils.Layout
	Public Enum TablePanelEntityStyle
		Relative
		Absolute
		AutoSize
	End Enum
	Public Enum StackPanelLayoutDirection
		LeftToRight
		RightToLeft
		TopDown
		BottomUp
	End Enum

	Public Class TablePanelColumn
		Public Sub New()
		End Sub
		Public Sub New(style As TablePanelEntityStyle, width As Single)
			Me.Style = style
			Me.Width = width
		End Sub
		Public Property Style As TablePanelEntityStyle
		Public Property Width As Single
		Public Property Visible As Boolean = True
	End Class
	Public Class TablePanelRow
		Public Sub New()
		End Sub
		Public Sub New(style As TablePanelEntityStyle, height As Single)
			Me.Style = style
			Me.Height = height
		End Sub
		Public Property Style As TablePanelEntityStyle
		Public Property Height As Single
		Public Property Visible As Boolean = True
	End Class

	Public Class TablePanelColumnCollection
		Inherits List(Of TablePanelColumn)
		Friend Owner As TablePanel
		''' <summary>
		''' Only this AddRange rebuilds the table styles. Columns added with the inherited Add, or
		''' edited later, reach the layout only at the next AddRange, while the DevExpress
		''' TablePanel updates on such changes.
		''' </summary>
		Public Overloads Sub AddRange(columns As TablePanelColumn())
			MyBase.AddRange(columns)
			Owner?.ApplyStyles()
		End Sub
	End Class
	Public Class TablePanelRowCollection
		Inherits List(Of TablePanelRow)
		Friend Owner As TablePanel
		Public Overloads Sub AddRange(rows As TablePanelRow())
			MyBase.AddRange(rows)
			Owner?.ApplyStyles()
		End Sub
	End Class

	Public Class TablePanel
		Inherits TableLayoutPanel
		Implements ISupportInitialize
		Public Sub New()
			Columns.Owner = Me
			Rows.Owner = Me
		End Sub
		Public ReadOnly Property Columns As New TablePanelColumnCollection
		Public ReadOnly Property Rows As New TablePanelRowCollection
		Public ReadOnly Property Appearance As New AppearanceObject
		Public Property UseSkinIndents As Boolean

		Private Shared Function SizeTypeOf(s As TablePanelEntityStyle) As SizeType
			Select Case s
				Case TablePanelEntityStyle.Absolute : Return SizeType.Absolute
				Case TablePanelEntityStyle.AutoSize : Return SizeType.AutoSize
				Case Else : Return SizeType.Percent
			End Select
		End Function
		''' <summary>
		''' The Visible flags of columns and rows are never read, so a hidden column or row still
		''' takes its share of the layout, whereas the DevExpress TablePanel collapses it.
		''' </summary>
		Friend Sub ApplyStyles()
			ColumnStyles.Clear()
			ColumnCount = Math.Max(1, Columns.Count)
			For Each c In Columns
				ColumnStyles.Add(New ColumnStyle(SizeTypeOf(c.Style), c.Width))
			Next
			RowStyles.Clear()
			RowCount = Math.Max(1, Rows.Count)
			For Each r In Rows
				RowStyles.Add(New RowStyle(SizeTypeOf(r.Style), r.Height))
			Next
		End Sub
		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub
	End Class

	Public Class StackPanel
		Inherits FlowLayoutPanel
		Implements ISupportInitialize
		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub
		Private fDirection As StackPanelLayoutDirection
		Public Sub New()
			WrapContents = False
		End Sub
		Public Property LayoutDirection As StackPanelLayoutDirection
			Get
				Return fDirection
			End Get
			Set(value As StackPanelLayoutDirection)
				fDirection = value
				FlowDirection = CType(CInt(value), FlowDirection)
			End Set
		End Property
	End Class
End Namespace
