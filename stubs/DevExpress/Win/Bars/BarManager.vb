' Stand-in for DevExpress XtraBars BarManager and bars (not served here): the main menu bar shows as a
' MenuStrip, tool bars and the status bar as ToolStrips, each in the form's BarDockControl for its
' side (or in a StandaloneBarDockControl); a PopupMenu shows as a ContextMenuStrip.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraBars
	Public Enum BarDockStyle
		None
		Left
		Top
		Right
		Bottom
		Standalone
	End Enum
	<Flags>
	Public Enum BarCanDockStyle
		None = 0
		Floating = 1
		Left = 2
		Top = 4
		Right = 8
		Bottom = 16
		Standalone = 32
		All = 63
	End Enum
	Public Enum BarMdiMenuMergeStyle
		[Default]
		Always
		WhenChildActivated
		OnlyWhenChildMaximized
		Never
	End Enum

	Friend Module BarRenderer
		' Fills a menu or tool bar with the ToolStrip items of the links.
		Public Sub FillItems(target As ToolStripItemCollection, links As BarItemLinkCollection, inMenu As Boolean)
			For Each old In target.Cast(Of ToolStripItem)().ToList()
				old.Dispose()
			Next
			target.Clear()
			For Each l In links
				If l.BeginGroup AndAlso target.Count > 0 Then
					target.Add(New ToolStripSeparator())
				End If
				target.Add(l.Item.CreateView(l, inMenu))
			Next
		End Sub
	End Module

	Public Class BarOptions
		Public Property UseWholeRow As Boolean
		Public Property AllowQuickCustomization As Boolean = True
		Public Property DrawDragBorder As Boolean = True
		Public Property DisableClose As Boolean
		Public Property DisableCustomization As Boolean
		Public Property MultiLine As Boolean
		Public Property DrawSizeGrip As Boolean
	End Class

	Public Class Bar
		Inherits Component
		Implements BarLinksHolder
		Private ReadOnly fLinks As BarItemLinkCollection
		Private fVisible As Boolean = True
		Private fManager As BarManager
		Friend Strip As ToolStrip

		Public Sub New()
			fLinks = New BarItemLinkCollection(Me)
			LinksPersistInfo = New LinksInfo(Me)
		End Sub
		Public Sub New(manager As BarManager)
			Me.New()
			Me.Manager = manager
		End Sub
		Public Sub New(manager As BarManager, name As String)
			Me.New(manager)
			BarName = name
			Text = name
		End Sub

		Public ReadOnly Property ItemLinks As BarItemLinkCollection Implements BarLinksHolder.ItemLinks
			Get
				Return fLinks
			End Get
		End Property
		Public ReadOnly Property LinksPersistInfo As LinksInfo
		Public ReadOnly Property OptionsBar As New BarOptions()
		Public Property BarName As String = ""
		Public Property Text As String = ""
		Public Property DockCol As Integer
		Public Property DockRow As Integer
		Public Property DockStyle As BarDockStyle = BarDockStyle.Top
		Public Property CanDockStyle As BarCanDockStyle = BarCanDockStyle.All
		Public Property FloatLocation As Point
		Private fStandalone As StandaloneBarDockControl
		' Set after New(manager) placed the bar (With {...}), it moves the bar's strip into that control.
		Public Property StandaloneBarDockControl As StandaloneBarDockControl
			Get
				Return fStandalone
			End Get
			Set(value As StandaloneBarDockControl)
				fStandalone = value
				fManager?.Rebuild()
			End Set
		End Property
		Public Property Offset As Integer

		Public Property Manager As BarManager Implements BarLinksHolder.Manager
			Get
				Return fManager
			End Get
			Set(value As BarManager)
				If value Is fManager Then Return
				fManager = value
				If value IsNot Nothing AndAlso Not value.Bars.Contains(Me) Then value.Bars.Add(Me)
			End Set
		End Property

		Public Property Visible As Boolean
			Get
				Return fVisible
			End Get
			Set(value As Boolean)
				fVisible = value
				If Strip IsNot Nothing Then Strip.Visible = value
			End Set
		End Property

		Public Function AddItem(item As BarItem) As BarItemLink
			Return fLinks.Add(item)
		End Function

		Public Sub AddItems(items As BarItem())
			For Each i In items
				fLinks.Add(i)
			Next
		End Sub

		Public Sub ClearLinks()
			fLinks.Clear()
		End Sub

		Friend Sub OnLinksChanged() Implements BarLinksHolder.OnLinksChanged
			If Strip IsNot Nothing Then BarRenderer.FillItems(Strip.Items, fLinks, TypeOf Strip Is MenuStrip)
		End Sub

		Protected Overrides Sub Dispose(disposing As Boolean)
			If disposing AndAlso fManager IsNot Nothing Then fManager.Bars.Remove(Me)
			MyBase.Dispose(disposing)
		End Sub
	End Class

	Public Class BarsCollection
		Inherits ObjectModel.Collection(Of Bar)
		Private ReadOnly fManager As BarManager
		Friend Sub New(manager As BarManager)
			fManager = manager
		End Sub
		Default Public Overloads ReadOnly Property Item(name As String) As Bar
			Get
				Return Me.FirstOrDefault(Function(b) b.BarName = name)
			End Get
		End Property
		Public Sub AddRange(bars As Bar())
			For Each b In bars
				Add(b)
			Next
		End Sub
		Protected Overrides Sub InsertItem(index As Integer, bar As Bar)
			MyBase.InsertItem(index, bar)
			bar.Manager = fManager
			fManager.Rebuild()
		End Sub
		Protected Overrides Sub RemoveItem(index As Integer)
			Dim b = Me(index)
			MyBase.RemoveItem(index)
			If b.Strip IsNot Nothing Then
				b.Strip.Dispose()
				b.Strip = Nothing
			End If
		End Sub
	End Class

	Public Class BarItems
		Inherits ObjectModel.Collection(Of BarItem)
		Private ReadOnly fManager As BarManager
		Friend Sub New(manager As BarManager)
			fManager = manager
		End Sub
		Public Sub AddRange(items As BarItem())
			For Each i In items
				Add(i)
			Next
		End Sub
		Protected Overrides Sub InsertItem(index As Integer, item As BarItem)
			MyBase.InsertItem(index, item)
			item.Manager = fManager
		End Sub
	End Class

	Public Class BarDockControls
		Inherits ObjectModel.Collection(Of BarDockControl)
		Private ReadOnly fManager As BarManager
		Friend Sub New(manager As BarManager)
			fManager = manager
		End Sub
		Protected Overrides Sub InsertItem(index As Integer, c As BarDockControl)
			MyBase.InsertItem(index, c)
			c.Manager = fManager
		End Sub
	End Class

	Public Class BarManager
		Inherits Component
		Implements ISupportInitialize

		Private fForm As Control
		Private fInit As Integer
		Private ReadOnly fPopups As New Dictionary(Of Control, PopupMenu)

		Public Sub New()
			Bars = New BarsCollection(Me)
			Items = New BarItems(Me)
			DockControls = New BarDockControls(Me)
		End Sub
		Public Sub New(container As IContainer)
			Me.New()
			If container IsNot Nothing Then container.Add(Me)
		End Sub

		Public ReadOnly Property Bars As BarsCollection
		Public ReadOnly Property Items As BarItems
		Public ReadOnly Property DockControls As BarDockControls
		Public ReadOnly Property Categories As New List(Of BarManagerCategory)
		Public ReadOnly Property RepositoryItems As New DevExpress.XtraEditors.Repository.RepositoryItemCollection()
		Public Property MainMenu As Bar
		Public Property StatusBar As Bar
		Public Property MaxItemId As Integer
		Public Property Controller As BarAndDockingController
		Public Property DockManager As Docking.DockManager
		''' <summary>
		''' Stored only: this stub never merges MDI child menus into the main menu, whatever the
		''' style.
		''' </summary>
		Public Property MdiMenuMergeStyle As BarMdiMenuMergeStyle
		Public Property ShowFullMenus As Boolean
		Public Property ShowScreenTipsInMenus As Boolean
		Public Property AllowCustomization As Boolean = True
		Public Property AllowQuickCustomization As Boolean = True
		Public Property Images As Object
		Public Property LargeImages As Object
		Public Property ToolTipController As Object

		Public Property Form As Control
			Get
				Return fForm
			End Get
			Set(value As Control)
				If fForm IsNot Nothing Then RemoveHandler fForm.HandleCreated, AddressOf OnFormHandleCreated
				fForm = value
				If value IsNot Nothing Then AddHandler value.HandleCreated, AddressOf OnFormHandleCreated
				Rebuild()
			End Set
		End Property

		Public Event ItemClick As ItemClickEventHandler

		Friend Sub RaiseItemClick(e As ItemClickEventArgs)
			RaiseEvent ItemClick(Me, e)
		End Sub

		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
			fInit += 1
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
			fInit = Math.Max(0, fInit - 1)
			Rebuild()
		End Sub
		Public Sub BeginUpdate()
			BeginInit()
		End Sub
		Public Sub EndUpdate()
			EndInit()
		End Sub

		Public Sub ForceInitialize()
			Rebuild()
		End Sub

		Public Sub CloseMenus()
			For Each b In Bars
				If b.Strip IsNot Nothing Then
					For Each i In b.Strip.Items.OfType(Of ToolStripDropDownItem)()
						i.HideDropDown()
					Next
				End If
			Next
		End Sub

		Public Sub SetPopupContextMenu(control As Control, menu As PopupMenu)
			If menu Is Nothing Then
				fPopups.Remove(control)
				RemoveHandler control.MouseUp, AddressOf OnPopupMouseUp
				Return
			End If
			If Not fPopups.ContainsKey(control) Then AddHandler control.MouseUp, AddressOf OnPopupMouseUp
			fPopups(control) = menu
		End Sub

		Public Function GetPopupContextMenu(control As Control) As PopupMenu
			Dim m As PopupMenu = Nothing
			fPopups.TryGetValue(control, m)
			Return m
		End Function

		Private Sub OnPopupMouseUp(sender As Object, e As MouseEventArgs)
			Dim c = DirectCast(sender, Control)
			If e.Button = MouseButtons.Right AndAlso fPopups.ContainsKey(c) Then fPopups(c).ShowPopup(c.PointToScreen(e.Location))
		End Sub

		Private Sub OnFormHandleCreated(sender As Object, e As EventArgs)
			Rebuild()
		End Sub

		' Puts every bar's strip into the dock control for its side.
		Friend Sub Rebuild()
			If fInit > 0 OrElse fForm Is Nothing Then Return
			' Unlike DevExpress, this stub ignores DockRow, DockCol and Offset. Strips in a dock
			' control are stacked in the order the bars appear in Bars.
			For Each b In Bars
				Dim host As Control = Nothing
				If b.DockStyle = BarDockStyle.Standalone OrElse b.StandaloneBarDockControl IsNot Nothing Then
					host = b.StandaloneBarDockControl
				Else
					host = DockControlFor(b.DockStyle)
				End If
				If host Is Nothing Then Continue For
				If b.Strip Is Nothing Then
					If b Is MainMenu Then
						b.Strip = New MenuStrip() With {.Dock = DockStyle.Top}
					Else
						b.Strip = New ToolStrip() With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Top}
						If b Is StatusBar Then b.Strip.RenderMode = ToolStripRenderMode.System
					End If
					b.Strip.Visible = b.Visible
					b.Strip.Text = b.Text
					b.OnLinksChanged()
				End If
				If b.Strip.Parent IsNot host Then
					host.Controls.Add(b.Strip)
					If TypeOf b.Strip Is MenuStrip AndAlso TypeOf fForm Is Form AndAlso DirectCast(fForm, Form).MainMenuStrip Is Nothing Then DirectCast(fForm, Form).MainMenuStrip = DirectCast(b.Strip, MenuStrip)
				End If
			Next
			For Each d In DockControls
				d.FitStrips()
			Next
			For Each s In fForm.Controls.OfType(Of StandaloneBarDockControl)()
				s.FitStrips()
			Next
		End Sub

		Private Function DockControlFor(style As BarDockStyle) As BarDockControl
			' BarDockStyle.None means a floating bar in DevExpress. This stub has no floating
			' bars, so None, like any other style that is not Bottom, Left or Right, is docked at
			' the top.
			Dim ds = If(style = BarDockStyle.Bottom, DockStyle.Bottom, If(style = BarDockStyle.Left, DockStyle.Left, If(style = BarDockStyle.Right, DockStyle.Right, DockStyle.Top)))
			Dim d = DockControls.FirstOrDefault(Function(x) x.Dock = ds)
			If d Is Nothing Then
				d = New BarDockControl With {.Dock = ds}
				DockControls.Add(d)
				fForm.Controls.Add(d)
			End If
			Return d
		End Function

		Protected Overrides Sub Dispose(disposing As Boolean)
			If disposing Then
				For Each b In Bars
					If b.Strip IsNot Nothing Then b.Strip.Dispose()
				Next
			End If
			MyBase.Dispose(disposing)
		End Sub
	End Class

	' The strip of one form side that holds the bars docked there.
	Public Class BarDockControl
		Inherits Panel
		Public Sub New()
			Height = 0
		End Sub
		Public Property Manager As BarManager

		Friend Sub FitStrips()
			Dim strips = Controls.OfType(Of ToolStrip)().Where(Function(s) s.Visible).ToList()
			Dim size = strips.Sum(Function(s) If(Dock = DockStyle.Left OrElse Dock = DockStyle.Right, s.Width, s.PreferredSize.Height))
			If Dock = DockStyle.Left OrElse Dock = DockStyle.Right Then
				Width = size
			Else
				Height = size
			End If
		End Sub

		Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
			MyBase.OnControlAdded(e)
			AddHandler e.Control.VisibleChanged, Sub() FitStrips()
			AddHandler e.Control.SizeChanged, Sub() FitStrips()
			FitStrips()
		End Sub
	End Class

	Public Class StandaloneBarDockControl
		Inherits BarDockControl
	End Class

	Public Class BarAndDockingControllerPropertiesBar
		Public Property LargeIcons As Boolean
		Public Property AllowLinkLighting As Boolean = True
		Public Property DefaultLargeGlyphSize As Size = New Size(32, 32)
		Public Property MenuAnimationType As AnimationType
		Public Property SubmenuHasShadow As Boolean = True
	End Class

	Public Class BarAndDockingControllerPropertiesDocking
		Public Property ViewStyle As Docking2010.Views.DockingViewStyle
	End Class

	Public Class BarAndDockingControllerAppearancesBar
		Public Property ItemsFont As Font
		Public ReadOnly Property MainMenu As New AppearanceObject()
	End Class

	Public Class BarAndDockingControllerAppearancesDocumentManager
		Public ReadOnly Property View As New AppearanceObject()
	End Class

	Public Class BarAndDockingController
		Inherits Component
		Implements ISupportInitialize
		Public Sub New()
		End Sub
		Public Sub New(container As IContainer)
			If container IsNot Nothing Then container.Add(Me)
		End Sub
		Public Shared ReadOnly Property [Default] As New BarAndDockingController()
		Public ReadOnly Property PropertiesBar As New BarAndDockingControllerPropertiesBar()
		Public ReadOnly Property PropertiesDocking As New BarAndDockingControllerPropertiesDocking()
		Public ReadOnly Property AppearancesBar As New BarAndDockingControllerAppearancesBar()
		Public ReadOnly Property AppearancesDocumentManager As New BarAndDockingControllerAppearancesDocumentManager()
		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub
	End Class

	Public Class PopupMenu
		Inherits Component
		Implements BarLinksHolder, ISupportInitialize
		Private ReadOnly fLinks As BarItemLinkCollection

		Public Sub New()
			fLinks = New BarItemLinkCollection(Me)
			LinksPersistInfo = New LinksInfo(Me)
		End Sub
		Public Sub New(container As IContainer)
			Me.New()
			If container IsNot Nothing Then container.Add(Me)
		End Sub
		Public Sub New(manager As BarManager)
			Me.New()
			Me.Manager = manager
		End Sub

		Public ReadOnly Property ItemLinks As BarItemLinkCollection Implements BarLinksHolder.ItemLinks
			Get
				Return fLinks
			End Get
		End Property
		Public ReadOnly Property LinksPersistInfo As LinksInfo
		Public Property Manager As BarManager Implements BarLinksHolder.Manager
		Public Property Name As String = ""
		Public Property MenuCaption As String = ""
		Public Property ShowCaption As Boolean

		Public Event BeforePopup As CancelEventHandler
		Public Event Popup As EventHandler
		Public Event CloseUp As EventHandler

		Public Function AddItem(item As BarItem) As BarItemLink
			Return fLinks.Add(item)
		End Function

		Public Sub AddItems(items As BarItem())
			For Each i In items
				fLinks.Add(i)
			Next
		End Sub

		Public Sub ClearLinks()
			fLinks.Clear()
		End Sub

		''' <summary>
		''' Empty in this stub, because a PopupMenu builds a fresh ContextMenuStrip from its links
		''' on each ShowPopup. Changes made while the menu is open are therefore not shown until it
		''' is next opened.
		''' </summary>
		Friend Sub OnLinksChanged() Implements BarLinksHolder.OnLinksChanged
		End Sub

		' The designer's BeginInit/EndInit pair: the menu needs no deferred setup.
		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub

		' Shows the menu at a screen point.
		Public Sub ShowPopup(screenPoint As Point)
			Dim e As New CancelEventArgs()
			RaiseEvent BeforePopup(Me, e)
			If e.Cancel Then Return
			Dim strip As New ContextMenuStrip()
			If ShowCaption AndAlso MenuCaption <> "" Then
				strip.Items.Add(New ToolStripLabel(MenuCaption) With {.Font = New Font(SystemFonts.MenuFont, FontStyle.Bold)})
				strip.Items.Add(New ToolStripSeparator())
			End If
			Dim holder As New ToolStripMenuItem()
			BarRenderer.FillItems(holder.DropDownItems, fLinks, True)
			strip.Items.AddRange(holder.DropDownItems.Cast(Of ToolStripItem)().ToArray())
			AddHandler strip.Closed, Sub()
				RaiseEvent CloseUp(Me, EventArgs.Empty)
				strip.BeginInvoke(New MethodInvoker(AddressOf strip.Dispose))
			End Sub
			RaiseEvent Popup(Me, EventArgs.Empty)
			strip.Show(screenPoint)
		End Sub

	End Class
End Namespace
