' Stand-in for DevExpress XtraNavBar and the AccordionControl (not served here): groups shown as bold
' headers with their items as links below (a click on an item raises LinkClicked / ElementClick).
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraNavBar
	Public Enum SkinExplorerBarViewScrollStyle
		[Default]
		ScrollBar
		Buttons
	End Enum

	Public Class NavBarItem
		Inherits Component
		Public Property Caption As String = ""
		Public Property Name As String = ""
		Public Property Visible As Boolean = True
		Public Property Enabled As Boolean = True
		Public Property Tag As Object
		''' <summary>
		''' Hint and ImageOptions are only stored in this stub: the link labels show no tooltip and
		''' no image, unlike the DevExpress control.
		''' </summary>
		Public Property Hint As String = ""
		Public ReadOnly Property ImageOptions As New ImageOptions()
		Public Event LinkClicked As NavBarLinkEventHandler
		Friend Sub RaiseLinkClicked(e As NavBarLinkEventArgs)
			RaiseEvent LinkClicked(Me, e)
		End Sub
	End Class

	Public Class NavBarItemLink
		Public Sub New(item As NavBarItem)
			Me.Item = item
		End Sub
		Public ReadOnly Property Item As NavBarItem
		Public Property Group As NavBarGroup
		Public ReadOnly Property Caption As String
			Get
				Return Item.Caption
			End Get
		End Property
		Public ReadOnly Property Visible As Boolean
			Get
				Return Item.Visible
			End Get
		End Property
	End Class

	Public Class NavBarLinkEventArgs
		Inherits EventArgs
		Public Sub New(link As NavBarItemLink)
			Me.Link = link
		End Sub
		Public ReadOnly Property Link As NavBarItemLink
	End Class
	Public Delegate Sub NavBarLinkEventHandler(sender As Object, e As NavBarLinkEventArgs)

	Public Class NavItemLinkCollection
		Inherits List(Of NavBarItemLink)
		Public Sub SortByCaption()
			Sort(Function(a, b) String.Compare(a.Caption, b.Caption, StringComparison.CurrentCultureIgnoreCase))
		End Sub
	End Class

	Public Class NavBarGroup
		Inherits Component
		Private fVisible As Boolean = True
		Friend Owner As NavBarControl
		Public Sub New()
		End Sub
		Public Sub New(caption As String)
			Me.Caption = caption
		End Sub
		Public Property Caption As String = ""
		Public Property Name As String = ""
		Public Property Expanded As Boolean = True
		Public ReadOnly Property ItemLinks As New NavItemLinkCollection()
		Public Property Visible As Boolean
			Get
				Return fVisible
			End Get
			Set(value As Boolean)
				fVisible = value
				Owner?.Relayout()
			End Set
		End Property
		Public ReadOnly Property VisibleItemLinks As List(Of NavBarItemLink)
			Get
				Return ItemLinks.Where(Function(l) l.Visible).ToList()
			End Get
		End Property
		Public Function AddItem() As NavBarItemLink
			Dim item As New NavBarItem()
			Owner?.Items.Add(item)
			Return AddItem(item)
		End Function
		Public Function AddItem(item As NavBarItem) As NavBarItemLink
			Dim l As New NavBarItemLink(item) With {.Group = Me}
			ItemLinks.Add(l)
			Owner?.Relayout()
			Return l
		End Function
	End Class

	Public Class NavGroupCollection
		Inherits ObjectModel.Collection(Of NavBarGroup)
		Private ReadOnly fOwner As NavBarControl
		Friend Sub New(owner As NavBarControl)
			fOwner = owner
		End Sub
		Public Overloads Function Add() As NavBarGroup
			Dim g As New NavBarGroup()
			Add(g)
			Return g
		End Function
		Public Sub AddRange(groups As NavBarGroup())
			For Each g In groups
				Add(g)
			Next
		End Sub
		Public Sub Move(fromIndex As Integer, toIndex As Integer)
			Dim g = Me(fromIndex)
			MyBase.RemoveItem(fromIndex)
			MyBase.InsertItem(toIndex, g)
			fOwner.Relayout()
		End Sub
		Protected Overrides Sub InsertItem(index As Integer, item As NavBarGroup)
			MyBase.InsertItem(index, item)
			item.Owner = fOwner
			fOwner.Relayout()
		End Sub
	End Class

	Public Class NavBarOptionsNavPane
		Public Property ExpandedWidth As Integer
		Public Property ShowExpandButton As Boolean = True
	End Class

	Public Class NavBarControl
		Inherits FlowLayoutPanel
		Implements System.ComponentModel.ISupportInitialize
		''' <summary>
		''' Both ISupportInitialize methods are empty in this stub, unlike DevExpress, where
		''' BeginInit and EndInit bracket initialization and hold back updates; here each change
		''' schedules its own deferred rebuild.
		''' </summary>
		Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
		End Sub
		Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
		End Sub
		Private fRelayoutPending As Boolean

		Public Sub New()
			Groups = New NavGroupCollection(Me)
			FlowDirection = FlowDirection.TopDown
			WrapContents = False
			AutoScroll = True
			BackColor = SystemColors.Window
		End Sub

		Public ReadOnly Property Groups As NavGroupCollection
		Public ReadOnly Property Items As New List(Of NavBarItem)
		Public ReadOnly Property OptionsNavPane As New NavBarOptionsNavPane()
		Public Property ActiveGroup As NavBarGroup
		''' <summary>
		''' AllowSelectedLink, ContentButtonHint, the ExplorerBar settings, the scroll style and
		''' View are only stored; DoRelayout reads none of them, so unlike DevExpress they change
		''' nothing on screen.
		''' </summary>
		Public Property AllowSelectedLink As Boolean
		Public Property ContentButtonHint As String
		Public Property ExplorerBarGroupOuterIndent As Integer
		Public Property ExplorerBarShowGroupButtons As Boolean = True
		Public Property SkinExplorerBarViewScrollStyle As SkinExplorerBarViewScrollStyle
		Public Property View As Object

		Public Event LinkClicked As NavBarLinkEventHandler

		Friend Sub Relayout()
			If fRelayoutPending Then Return
			If Not IsHandleCreated Then
				fRelayoutPending = True
				Return
			End If
			fRelayoutPending = True
			BeginInvoke(New MethodInvoker(AddressOf DoRelayout))
		End Sub

		Protected Overrides Sub OnHandleCreated(e As EventArgs)
			MyBase.OnHandleCreated(e)
			DoRelayout()
		End Sub

		Private Sub DoRelayout()
			fRelayoutPending = False
			SuspendLayout()
			For Each c In Controls.Cast(Of Control)().ToList()
				c.Dispose()
			Next
			Dim w = Math.Max(60, ClientSize.Width - 24)
			For Each g In Groups.Where(Function(x) x.Visible)
				Dim group = g
				Dim header As New Label With {.Text = If(g.Expanded, "▾ ", "▸ ") & g.Caption, .Font = New Font(Font, FontStyle.Bold), .Width = w, .Height = 22, .BackColor = SystemColors.Control, .TextAlign = ContentAlignment.MiddleLeft}
				AddHandler header.Click, Sub()
					group.Expanded = Not group.Expanded
					Relayout()
				End Sub
				Controls.Add(header)
				If Not g.Expanded Then Continue For
				For Each l In g.VisibleItemLinks
					Dim link = l
					Dim ll As New LinkLabel With {.Text = l.Caption, .Width = w - 12, .Height = 20, .Margin = New Padding(15, 1, 3, 1), .Enabled = l.Item.Enabled}
					AddHandler ll.LinkClicked, Sub()
						Dim e As New NavBarLinkEventArgs(link)
						link.Item.RaiseLinkClicked(e)
						RaiseEvent LinkClicked(Me, e)
					End Sub
					Controls.Add(ll)
				Next
			Next
			ResumeLayout()
		End Sub
	End Class
End Namespace

Namespace DevExpress.XtraNavBar.ViewInfo
	Public Class SkinExplorerBarViewInfoRegistrator
	End Class
End Namespace

Namespace DevExpress.XtraBars.Navigation
	Public Enum ElementStyle
		Group
		Item
	End Enum
	Public Enum HeaderElementAlignment
		Left
		Right
	End Enum
	Public Enum AccordionControlState
		Normal
		Minimized
	End Enum
	Public Enum AccordionControlViewType
		Standard
		HamburgerMenu
	End Enum

	Public Class AccordionControlHeaderTemplate
		''' <summary>
		''' All four setters are empty in this stub, so the header layout never changes; in
		''' DevExpress they place the header's image, text, context buttons and header control.
		''' </summary>
		Public Sub SetImagePosition(index As Integer, alignment As HeaderElementAlignment)
		End Sub
		Public Sub SetTextPosition(index As Integer, alignment As HeaderElementAlignment)
		End Sub
		Public Sub SetContextButtonsPosition(index As Integer, alignment As HeaderElementAlignment)
		End Sub
		Public Sub SetHeaderControlPosition(index As Integer, alignment As HeaderElementAlignment)
		End Sub
	End Class

	Public Class AccordionControlElementCollection
		Inherits ObjectModel.Collection(Of AccordionControlElement)
		Private ReadOnly fOwnerElement As AccordionControlElement
		Friend Control As AccordionControl
		Friend Sub New(owner As AccordionControlElement)
			fOwnerElement = owner
		End Sub
		Public Sub AddRange(elements As AccordionControlElement())
			For Each e In elements
				Add(e)
			Next
		End Sub
		Protected Overrides Sub InsertItem(index As Integer, item As AccordionControlElement)
			MyBase.InsertItem(index, item)
			item.OwnerElement = If(Control Is Nothing, fOwnerElement, Nothing)
			Dim e = fOwnerElement
			Dim c = Control
			Do While c Is Nothing AndAlso e IsNot Nothing
				c = e.Elements.Control
				e = e.OwnerElement
			Loop
			c?.Relayout()
		End Sub
	End Class

	Public Class AccordionControlElement
		Inherits Component
		Public Sub New()
			Elements = New AccordionControlElementCollection(Me)
		End Sub
		Public Sub New(style As ElementStyle)
			Me.New()
			Me.Style = style
		End Sub
		Public Property Style As ElementStyle
		Public Property Text As String = ""
		Public Property Name As String = ""
		Public Property Tag As Object
		Public Property Expanded As Boolean
		Public Property Visible As Boolean = True
		Public Property OwnerElement As AccordionControlElement
		Public ReadOnly Property Elements As AccordionControlElementCollection
		Public ReadOnly Property ImageOptions As New ImageOptions()
		Public ReadOnly Property HeaderTemplate As New AccordionControlHeaderTemplate()
		Public Event Click As EventHandler
		Friend Sub RaiseClick()
			RaiseEvent Click(Me, EventArgs.Empty)
		End Sub
	End Class

	Public Class AccordionControlElementEventArgs
		Inherits EventArgs
		Public Sub New(element As AccordionControlElement)
			Me.Element = element
		End Sub
		Public ReadOnly Property Element As AccordionControlElement
	End Class

	Public Class ElementClickEventArgs
		Inherits AccordionControlElementEventArgs
		Public Sub New(element As AccordionControlElement)
			MyBase.New(element)
		End Sub
		''' <summary>
		''' Handled has no effect in this stub, because a group is already expanded or collapsed
		''' before ElementClick is raised; in DevExpress, setting it to True stops that default
		''' processing.
		''' </summary>
		Public Property Handled As Boolean
	End Class
	Public Delegate Sub ElementClickEventHandler(sender As Object, e As ElementClickEventArgs)

	Public Class AccordionOptionsMinimizing
		Public Property NormalWidth As Integer
		Public Property State As AccordionControlState
	End Class

	Public Class AccordionControl
		Inherits FlowLayoutPanel
		Implements ISupportInitialize
		Private ReadOnly fRoot As New AccordionControlElement()

		Public Sub New()
			fRoot.Elements.Control = Me
			FlowDirection = FlowDirection.TopDown
			WrapContents = False
			AutoScroll = True
			BackColor = SystemColors.Window
		End Sub

		Public ReadOnly Property Elements As AccordionControlElementCollection
			Get
				Return fRoot.Elements
			End Get
		End Property
		Public ReadOnly Property OptionsMinimizing As New AccordionOptionsMinimizing()
		''' <summary>
		''' The expand-button options, ViewType and OptionsMinimizing.State are not drawn: groups
		''' always show an arrow in their text, and no minimized or hamburger view exists here.
		''' </summary>
		Public Property ShowGroupExpandButtons As Boolean = True
		Public Property ShowItemExpandButtons As Boolean = True
		Public Property ViewType As AccordionControlViewType

		Public Event ElementClick As ElementClickEventHandler

		Friend Sub Relayout()
			SuspendLayout()
			For Each c In Controls.Cast(Of Control)().ToList()
				c.Dispose()
			Next
			If OptionsMinimizing.NormalWidth > 0 AndAlso Width < OptionsMinimizing.NormalWidth AndAlso OptionsMinimizing.State = AccordionControlState.Normal Then Width = OptionsMinimizing.NormalWidth
			AddElements(fRoot.Elements, 0)
			ResumeLayout()
		End Sub

		Private Sub AddElements(elements As IEnumerable(Of AccordionControlElement), level As Integer)
			For Each el In elements.Where(Function(x) x.Visible)
				Dim element = el
				Dim isGroup = el.Style = ElementStyle.Group
				Dim b As New Label With {.Text = If(isGroup, If(el.Expanded, "▾ ", "▸ "), "") & el.Text, .AutoSize = False, .Width = Math.Max(60, ClientSize.Width - 24 - level * 12), .Height = 22, .Margin = New Padding(3 + level * 12, 1, 3, 1), .TextAlign = ContentAlignment.MiddleLeft, .Cursor = Cursors.Hand}
				If isGroup Then b.Font = New Font(Font, FontStyle.Bold)
				AddHandler b.Click, Sub()
					If element.Style = ElementStyle.Group Then
						element.Expanded = Not element.Expanded
						Relayout()
					End If
					element.RaiseClick()
					RaiseEvent ElementClick(Me, New ElementClickEventArgs(element))
				End Sub
				Controls.Add(b)
				If isGroup AndAlso el.Expanded Then AddElements(el.Elements, level + 1)
			Next
		End Sub

		Protected Overrides Sub OnHandleCreated(e As EventArgs)
			MyBase.OnHandleCreated(e)
			Relayout()
		End Sub

		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
			Relayout()
		End Sub
	End Class
End Namespace
