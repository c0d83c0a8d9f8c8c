' Stand-in for DevExpress XtraBars items and links (not served here): each item keeps its caption,
' image, state and links, and builds the WinForms ToolStrip items that show it; a click raises
' ItemClick on the item and on its BarManager.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraBars
	Public Enum BarItemVisibility
		Always
		Never
		OnlyInCustomizing
		OnlyInRuntime
	End Enum
	Public Enum BarItemPaintStyle
		Standard
		Caption
		CaptionInMenu
		CaptionGlyph
	End Enum
	Public Enum BarButtonStyle
		[Default]
		Check
		DropDown
		CheckDropDown
	End Enum
	Public Enum BarItemLinkAlignment
		[Default]
		Left
		Right
	End Enum
	Public Enum BarLinkUserDefines
		None = 0
		Caption = 1
		Glyph = 2
		PaintStyle = 4
		Width = 8
		KeyTip = 16
	End Enum
	Public Enum MenuDrawMode
		[Default]
		LargeImagesText
		SmallImagesText
		LargeImagesTextDescription
	End Enum
	Public Enum AnimationType
		[Default]
		None
		Unfold
		Slide
		Fade
		System
	End Enum

	Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

	Public Class ItemClickEventArgs
		Inherits EventArgs
		Public Sub New(item As BarItem, link As BarItemLink)
			Me.Item = item
			Me.Link = link
		End Sub
		Public ReadOnly Property Item As BarItem
		Public ReadOnly Property Link As BarItemLink
	End Class

	Public Class BarShortcut
		Public Sub New(key As Keys)
			Me.Key = key
		End Sub
		Public Sub New(modifiers As Keys, key As Keys)
			Me.Key = modifiers Or key
		End Sub
		Public ReadOnly Property Key As Keys
	End Class

	Public Class BarItemImageOptions
		Inherits ImageOptions
	End Class

	Public Class BarManagerCategory
		Public Sub New()
		End Sub
		Public Sub New(name As String, guid As Guid)
			Me.Name = name
			Me.Guid = guid
		End Sub
		Public Property Name As String = ""
		Public Property Guid As Guid
	End Class

	' One appearance of an item in a bar, menu or sub-menu.
	Public Class BarItemLink
		Private fBeginGroup As Boolean
		Private fVisible As Boolean = True
		Friend Owner As BarLinksHolder

		Friend Sub New(item As BarItem)
			Me.Item = item
		End Sub
		Public ReadOnly Property Item As BarItem
		Public Property Caption As String
			Get
				Return If(String.IsNullOrEmpty(UserCaption), Item.Caption, UserCaption)
			End Get
			Set(value As String)
				UserCaption = value
				Item.Update()
			End Set
		End Property
		Public Property UserCaption As String
		Public Property PaintStyle As BarItemPaintStyle
		Public Property Width As Integer
		Public Property KeyTip As String = ""
		Public Property BeginGroup As Boolean
			Get
				Return fBeginGroup
			End Get
			Set(value As Boolean)
				fBeginGroup = value
				If Owner IsNot Nothing Then Owner.OnLinksChanged()
			End Set
		End Property
		Public Property Visible As Boolean
			Get
				Return fVisible
			End Get
			Set(value As Boolean)
				fVisible = value
				Item.Update()
			End Set
		End Property
		Public ReadOnly Property Enabled As Boolean
			Get
				Return Item.Enabled
			End Get
		End Property
	End Class

	' Something that holds links: a Bar, a BarSubItem, a PopupMenu.
	Public Interface BarLinksHolder
		ReadOnly Property ItemLinks As BarItemLinkCollection
		ReadOnly Property Manager As BarManager
		Sub OnLinksChanged()
	End Interface

	Public Class BarItemLinkCollection
		Inherits ObjectModel.Collection(Of BarItemLink)
		Private ReadOnly fOwner As BarLinksHolder
		Friend Sub New(owner As BarLinksHolder)
			fOwner = owner
		End Sub
		Protected Overrides Sub InsertItem(index As Integer, link As BarItemLink)
			MyBase.InsertItem(index, link)
			link.Owner = fOwner
			link.Item.Links.Add(link)
			fOwner.OnLinksChanged()
		End Sub
		Protected Overrides Sub RemoveItem(index As Integer)
			Me(index).Item.Links.Remove(Me(index))
			MyBase.RemoveItem(index)
			fOwner.OnLinksChanged()
		End Sub
		Protected Overrides Sub ClearItems()
			For Each l In Me
				l.Item.Links.Remove(l)
			Next
			MyBase.ClearItems()
			fOwner.OnLinksChanged()
		End Sub
		Public Function Add(item As BarItem) As BarItemLink
			Return Add(item, False)
		End Function
		Public Function Add(item As BarItem, beginGroup As Boolean) As BarItemLink
			Dim l As New BarItemLink(item)
			If item.Manager Is Nothing AndAlso fOwner.Manager IsNot Nothing Then fOwner.Manager.Items.Add(item)
			MyBase.Add(l)
			If beginGroup Then l.BeginGroup = True
			Return l
		End Function
		Public Overloads Function Insert(index As Integer, item As BarItem) As BarItemLink
			Dim l As New BarItemLink(item)
			If item.Manager Is Nothing AndAlso fOwner.Manager IsNot Nothing Then fOwner.Manager.Items.Add(item)
			MyBase.Insert(index, l)
			Return l
		End Function
	End Class

	' Designer storage of links: adding one adds the link to its holder.
	Public Class LinkPersistInfo
		Public Sub New()
		End Sub
		Public Sub New(item As BarItem)
			Me.Item = item
		End Sub
		Public Sub New(item As BarItem, beginGroup As Boolean)
			Me.Item = item
			Me.BeginGroup = beginGroup
		End Sub
		Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, paintStyle As BarItemPaintStyle)
			Me.Item = item
			Me.PaintStyle = paintStyle
		End Sub
		''' <summary>
		''' The userDefine flags are ignored in this stub, so the caption and width are always
		''' applied as given. The mostRecentlyUsed argument is also discarded.
		''' </summary>
		Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, caption As String, beginGroup As Boolean, visible As Boolean, mostRecentlyUsed As Boolean, width As Integer)
			Me.Item = item
			Me.UserCaption = caption
			Me.BeginGroup = beginGroup
			Me.Visible = visible
			Me.Width = width
		End Sub
		''' <summary>
		''' The glyph argument is dropped in this stub, so a link can never carry its own image.
		''' Every view takes its image from the item's ImageOptions instead.
		''' </summary>
		Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, caption As String, beginGroup As Boolean, visible As Boolean, mostRecentlyUsed As Boolean, width As Integer, glyph As Image, paintStyle As BarItemPaintStyle)
			Me.New(userDefine, item, caption, beginGroup, visible, mostRecentlyUsed, width)
			Me.PaintStyle = paintStyle
		End Sub
		Public Property Item As BarItem
		Public Property BeginGroup As Boolean
		Public Property Visible As Boolean = True
		Public Property UserCaption As String
		Public Property Width As Integer
		Public Property PaintStyle As BarItemPaintStyle
	End Class

	Public Class LinksInfo
		Inherits List(Of LinkPersistInfo)
		Private ReadOnly fOwner As BarLinksHolder
		Friend Sub New(owner As BarLinksHolder)
			fOwner = owner
		End Sub
		Public Overloads Sub Add(info As LinkPersistInfo)
			MyBase.Add(info)
			If info.Item Is Nothing Then Return
			Dim l = fOwner.ItemLinks.Add(info.Item, info.BeginGroup)
			l.UserCaption = info.UserCaption
			l.PaintStyle = info.PaintStyle
			l.Width = info.Width
			If Not info.Visible Then l.Visible = False
		End Sub
		Public Overloads Sub AddRange(infos As IEnumerable(Of LinkPersistInfo))
			For Each i In infos
				Add(i)
			Next
		End Sub
	End Class

	Public Class BarItem
		Inherits Component
		Private fCaption As String = ""
		Private fEnabled As Boolean = True
		Private fVisibility As BarItemVisibility
		Private fHint As String = ""
		Private fManager As BarManager
		Friend ReadOnly Views As New List(Of ToolStripItem)

		Public ReadOnly Property Links As New List(Of BarItemLink)
		Public ReadOnly Property ImageOptions As New BarItemImageOptions()
		Public Property Id As Integer
		Public Property Name As String = ""
		Public Property Tag As Object
		Public Property CategoryGuid As Guid
		Public Property Category As BarManagerCategory
		Public Property ItemShortcut As BarShortcut
		Public Property PaintStyle As BarItemPaintStyle
		Public Property Description As String = ""
		Public Property SuperTip As SuperToolTip
		Public Property Alignment As BarItemLinkAlignment
		Public Property Border As DevExpress.XtraEditors.Controls.BorderStyles
		Public Property Width As Integer
		Public Property AllowHtmlText As DefaultBoolean

		Public Property Manager As BarManager
			Get
				Return fManager
			End Get
			Set(value As BarManager)
				If value Is fManager Then Return
				fManager = value
				If value IsNot Nothing AndAlso Not value.Items.Contains(Me) Then value.Items.Add(Me)
			End Set
		End Property

		Public Property Caption As String
			Get
				Return fCaption
			End Get
			Set(value As String)
				fCaption = If(value, "")
				Update()
			End Set
		End Property

		Public Property Hint As String
			Get
				Return fHint
			End Get
			Set(value As String)
				fHint = If(value, "")
				Update()
			End Set
		End Property

		Public Property Enabled As Boolean
			Get
				Return fEnabled
			End Get
			Set(value As Boolean)
				fEnabled = value
				Update()
			End Set
		End Property

		Public Property Visibility As BarItemVisibility
			Get
				Return fVisibility
			End Get
			Set(value As BarItemVisibility)
				fVisibility = value
				Update()
			End Set
		End Property

		Public Property Glyph As Image
			Get
				Return ImageOptions.Image
			End Get
			Set(value As Image)
				ImageOptions.Image = value
				Update()
			End Set
		End Property

		Public Property LargeGlyph As Image
			Get
				Return ImageOptions.LargeImage
			End Get
			Set(value As Image)
				ImageOptions.LargeImage = value
			End Set
		End Property

		Public Property ImageIndex As Integer
			Get
				Return ImageOptions.ImageIndex
			End Get
			Set(value As Integer)
				ImageOptions.ImageIndex = value
				Update()
			End Set
		End Property

		Public ReadOnly Property IsVisible As Boolean
			Get
				Return fVisibility = BarItemVisibility.Always OrElse fVisibility = BarItemVisibility.OnlyInRuntime
			End Get
		End Property

		Public Event ItemClick As ItemClickEventHandler

		Public Sub PerformClick()
			OnClick(If(Links.FirstOrDefault(), New BarItemLink(Me)))
		End Sub

		Friend Overridable Sub OnClick(link As BarItemLink)
			If Not fEnabled Then Return
			Dim e As New ItemClickEventArgs(Me, link)
			RaiseEvent ItemClick(Me, e)
			If fManager IsNot Nothing Then fManager.RaiseItemClick(e)
		End Sub

		Public Sub Refresh()
			Update()
		End Sub

		' Refreshes the ToolStrip items that show this item.
		Friend Sub Update()
			Views.RemoveAll(Function(v) v.IsDisposed)
			For Each v In Views.ToList()
				UpdateView(v)
			Next
		End Sub

		Friend Overridable Sub UpdateView(v As ToolStripItem)
			Dim link = TryCast(v.Tag, BarItemLink)
			Dim inMenu = TypeOf v.Owner Is ToolStripDropDown OrElse TypeOf v.Owner Is MenuStrip
			v.Text = If(link Is Nothing, Caption, link.Caption)
			v.Enabled = fEnabled
			v.Visible = IsVisible AndAlso (link Is Nothing OrElse link.Visible)
			Dim img = ImageOptions.GetImage()
			Dim style = If(link IsNot Nothing AndAlso link.PaintStyle <> BarItemPaintStyle.Standard, link.PaintStyle, PaintStyle)
			v.Image = img
			If Not inMenu Then
				v.DisplayStyle = If(img Is Nothing OrElse style = BarItemPaintStyle.Caption OrElse style = BarItemPaintStyle.CaptionGlyph OrElse (style = BarItemPaintStyle.Standard AndAlso ImageOptions.Image Is Nothing), If(img Is Nothing, ToolStripItemDisplayStyle.Text, ToolStripItemDisplayStyle.ImageAndText), ToolStripItemDisplayStyle.Image)
			End If
			Dim tip = If(Hint <> "", Hint, If(SuperTip IsNot Nothing, SuperTip.ToString(), ""))
			v.ToolTipText = If(tip = "" OrElse tip = GetType(SuperToolTip).FullName, Caption, tip)
			v.Alignment = If(Alignment = BarItemLinkAlignment.Right, ToolStripItemAlignment.Right, ToolStripItemAlignment.Left)
			Dim mi = TryCast(v, ToolStripMenuItem)
			' Unlike DevExpress, where the BarManager handles an item's shortcut wherever the item
			' is placed, this stub registers the shortcut only on menu-item views, so it works
			' only while the item sits in a menu. Key combinations that WinForms rejects for
			' ShortcutKeys are silently dropped.
			If mi IsNot Nothing AndAlso ItemShortcut IsNot Nothing Then
				Try
					mi.ShortcutKeys = ItemShortcut.Key
				Catch ex As InvalidEnumArgumentException
				End Try
			End If
		End Sub

		' Builds the ToolStrip item that shows this item in a menu (inMenu) or on a tool bar.
		Friend Overridable Function CreateView(link As BarItemLink, inMenu As Boolean) As ToolStripItem
			Dim v As ToolStripItem = If(inMenu, New ToolStripMenuItem(), CType(New ToolStripButton(), ToolStripItem))
			AddHandler v.Click, Sub() OnClick(link)
			Return Track(v, link)
		End Function

		Friend Function Track(v As ToolStripItem, link As BarItemLink) As ToolStripItem
			v.Tag = link
			Views.Add(v)
			UpdateView(v)
			Return v
		End Function

		Protected Overrides Sub Dispose(disposing As Boolean)
			If disposing Then
				For Each l In Links.ToList()
					If l.Owner IsNot Nothing Then l.Owner.ItemLinks.Remove(l)
				Next
				If fManager IsNot Nothing Then fManager.Items.Remove(Me)
			End If
			MyBase.Dispose(disposing)
		End Sub
	End Class

	Public Class BarButtonItem
		Inherits BarItem
		Private fDown As Boolean

		Public Sub New()
		End Sub
		Public Sub New(manager As BarManager, caption As String)
			Me.Manager = manager
			Me.Caption = caption
		End Sub
		Public Sub New(manager As BarManager, caption As String, imageIndex As Integer)
			Me.New(manager, caption)
			Me.ImageIndex = imageIndex
		End Sub

		Public Property ButtonStyle As BarButtonStyle
		Public Property GroupIndex As Integer

		Public Property Down As Boolean
			Get
				Return fDown
			End Get
			Set(value As Boolean)
				If value = fDown Then Return
				fDown = value
				If value AndAlso GroupIndex <> 0 AndAlso Manager IsNot Nothing Then
					For Each other In Manager.Items.OfType(Of BarButtonItem)().Where(Function(b) b IsNot Me AndAlso b.GroupIndex = GroupIndex).ToList()
						other.Down = False
					Next
				End If
				Update()
				RaiseEvent DownChanged(Me, New ItemClickEventArgs(Me, Links.FirstOrDefault()))
			End Set
		End Property

		Public Event DownChanged As ItemClickEventHandler

		Friend Overrides Sub OnClick(link As BarItemLink)
			If Not Enabled Then Return
			' Unlike DevExpress, only the Check styles change anything in this stub: DropDown and
			' CheckDropDown show no drop-down arrow or menu, because the view built for the item
			' is still a plain button or menu item.
			If ButtonStyle = BarButtonStyle.Check OrElse ButtonStyle = BarButtonStyle.CheckDropDown Then
				If Not (fDown AndAlso GroupIndex <> 0) Then Down = Not fDown
			End If
			MyBase.OnClick(link)
		End Sub

		Friend Overrides Sub UpdateView(v As ToolStripItem)
			MyBase.UpdateView(v)
			If TypeOf v Is ToolStripButton Then DirectCast(v, ToolStripButton).Checked = fDown
			If TypeOf v Is ToolStripMenuItem Then DirectCast(v, ToolStripMenuItem).Checked = fDown
		End Sub
	End Class

	Public Class BarLargeButtonItem
		Inherits BarButtonItem
		Public Property ShowCaptionOnBar As Boolean = True
		Public Property LargeGlyphDisabled As Image
	End Class

	Public Class BarCheckItem
		Inherits BarItem
		Private fChecked As Boolean
		Public Sub New()
		End Sub
		Public Sub New(manager As BarManager, checked As Boolean)
			Me.Manager = manager
			fChecked = checked
		End Sub
		Public Property GroupIndex As Integer
		Public Property Checked As Boolean
			Get
				Return fChecked
			End Get
			Set(value As Boolean)
				If value = fChecked Then Return
				fChecked = value
				If value AndAlso GroupIndex <> 0 AndAlso Manager IsNot Nothing Then
					For Each other In Manager.Items.OfType(Of BarCheckItem)().Where(Function(b) b IsNot Me AndAlso b.GroupIndex = GroupIndex).ToList()
						other.Checked = False
					Next
				End If
				Update()
				RaiseEvent CheckedChanged(Me, New ItemClickEventArgs(Me, Links.FirstOrDefault()))
			End Set
		End Property
		Public Event CheckedChanged As ItemClickEventHandler
		Friend Overrides Sub OnClick(link As BarItemLink)
			If Not Enabled Then Return
			If Not (fChecked AndAlso GroupIndex <> 0) Then Checked = Not fChecked
			MyBase.OnClick(link)
		End Sub
		Friend Overrides Sub UpdateView(v As ToolStripItem)
			MyBase.UpdateView(v)
			If TypeOf v Is ToolStripButton Then DirectCast(v, ToolStripButton).Checked = fChecked
			If TypeOf v Is ToolStripMenuItem Then DirectCast(v, ToolStripMenuItem).Checked = fChecked
		End Sub
	End Class

	Public Class BarStaticItem
		Inherits BarItem
		Public Property TextAlignment As StringAlignment
		Public Property AutoSize As BarStaticItemSize = BarStaticItemSize.Content
		Friend Overrides Function CreateView(link As BarItemLink, inMenu As Boolean) As ToolStripItem
			Dim v As New ToolStripLabel()
			AddHandler v.Click, Sub() OnClick(link)
			Return Track(v, link)
		End Function
	End Class

	Public Enum BarStaticItemSize
		None
		Content
		Spring
	End Enum

	Public Class BarHeaderItem
		Inherits BarItem
		Public Property MultiColumn As DefaultBoolean
		Friend Overrides Function CreateView(link As BarItemLink, inMenu As Boolean) As ToolStripItem
			Dim v As New ToolStripLabel() With {.Font = New Font(SystemFonts.MenuFont, FontStyle.Bold), .ForeColor = SystemColors.GrayText}
			Return Track(v, link)
		End Function
	End Class

	Public Class BarSubItemOptionsMultiColumn
		Public Property ImageHorizontalAlignment As DevExpress.Utils.Drawing.ItemHorizontalAlignment
		Public Property ShowItemText As DefaultBoolean
		Public Property UseMaxItemWidth As DefaultBoolean
	End Class

	Public Class BarSubItem
		Inherits BarItem
		Implements BarLinksHolder
		Private ReadOnly fLinks As BarItemLinkCollection
		Private fUpdate As Integer

		Public Sub New()
			fLinks = New BarItemLinkCollection(Me)
			LinksPersistInfo = New LinksInfo(Me)
		End Sub
		Public Sub New(manager As BarManager, caption As String)
			Me.New()
			Me.Manager = manager
			Me.Caption = caption
		End Sub

		Public ReadOnly Property ItemLinks As BarItemLinkCollection Implements BarLinksHolder.ItemLinks
			Get
				Return fLinks
			End Get
		End Property
		Public ReadOnly Property LinksPersistInfo As LinksInfo
		Public Overloads ReadOnly Property Links As BarItemLinkCollection
			Get
				Return fLinks
			End Get
		End Property
		Private ReadOnly Property HolderManager As BarManager Implements BarLinksHolder.Manager
			Get
				Return Manager
			End Get
		End Property
		Public ReadOnly Property OptionsMultiColumn As New BarSubItemOptionsMultiColumn()
		Public Property MultiColumn As DefaultBoolean
		Public Property MenuDrawMode As MenuDrawMode

		Public Event Popup As EventHandler
		Public Event CloseUp As EventHandler
		Public Event GetItemData As EventHandler

		Public Function AddItem(item As BarItem) As BarItemLink
			Return fLinks.Add(item)
		End Function
		Public Sub AddItems(items As BarItem())
			BeginUpdate()
			For Each i In items
				fLinks.Add(i)
			Next
			EndUpdate()
		End Sub
		Public Sub ClearLinks()
			fLinks.Clear()
		End Sub
		Public Sub BeginUpdate()
			fUpdate += 1
		End Sub
		Public Sub EndUpdate()
			fUpdate = Math.Max(0, fUpdate - 1)
			If fUpdate = 0 Then OnLinksChanged()
		End Sub

		Friend Sub OnLinksChanged() Implements BarLinksHolder.OnLinksChanged
			If fUpdate > 0 Then Return
			Views.RemoveAll(Function(v) v.IsDisposed)
			For Each v In Views.OfType(Of ToolStripDropDownItem)()
				BarRenderer.FillItems(v.DropDownItems, fLinks, True)
			Next
		End Sub

		Friend Overrides Function CreateView(link As BarItemLink, inMenu As Boolean) As ToolStripItem
			Dim v As ToolStripDropDownItem = If(inMenu, New ToolStripMenuItem(), CType(New ToolStripDropDownButton(), ToolStripDropDownItem))
			BarRenderer.FillItems(v.DropDownItems, fLinks, True)
			AddHandler v.DropDownOpening, Sub()
				RaiseEvent GetItemData(Me, EventArgs.Empty)
				RaiseEvent Popup(Me, EventArgs.Empty)
				BarRenderer.FillItems(v.DropDownItems, fLinks, True)
			End Sub
			AddHandler v.DropDownClosed, Sub() RaiseEvent CloseUp(Me, EventArgs.Empty)
			Return Track(v, link)
		End Function

	End Class

	Public Class BarEditItem
		Inherits BarItem
		Private fEditValue As Object
		Private fEdit As DevExpress.XtraEditors.Repository.RepositoryItem

		Public Property EditHeight As Integer = -1

		Public Property Edit As DevExpress.XtraEditors.Repository.RepositoryItem
			Get
				Return fEdit
			End Get
			Set(value As DevExpress.XtraEditors.Repository.RepositoryItem)
				fEdit = value
				Update()
			End Set
		End Property

		Public Property EditValue As Object
			Get
				Return fEditValue
			End Get
			Set(value As Object)
				If Equals(value, fEditValue) Then Return
				fEditValue = value
				For Each h In Views.OfType(Of ToolStripControlHost)()
					Dim ed = TryCast(h.Control.Tag, DevExpress.XtraEditors.BaseEdit)
					If ed IsNot Nothing AndAlso Not Equals(ed.EditValue, value) Then ed.EditValue = value
				Next
				RaiseEvent EditValueChanged(Me, EventArgs.Empty)
			End Set
		End Property

		Public Event EditValueChanged As EventHandler

		Friend Overrides Function CreateView(link As BarItemLink, inMenu As Boolean) As ToolStripItem
			Dim panel As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False, .BackColor = Color.Transparent, .Margin = Padding.Empty}
			Dim label As New Label With {.AutoSize = True, .Anchor = AnchorStyles.Left, .Margin = New Padding(3, 6, 3, 0)}
			panel.Controls.Add(label)
			If fEdit IsNot Nothing Then
				Dim ed = fEdit.CreateEditor()
				ed.Width = If(Width > 0, Width, If(link IsNot Nothing AndAlso link.Width > 0, link.Width, 120))
				ed.EditValue = fEditValue
				AddHandler ed.EditValueChanged, Sub() EditValue = ed.EditValue
				AddHandler ed.KeyDown, Sub(s, e) If e.KeyCode = Keys.Enter Then EditValue = ed.EditValue
				panel.Controls.Add(ed)
				panel.Tag = ed
			End If
			Dim host As New ToolStripControlHost(panel) With {.AutoSize = True}
			Return Track(host, link)
		End Function

		Friend Overrides Sub UpdateView(v As ToolStripItem)
			MyBase.UpdateView(v)
			Dim h = TryCast(v, ToolStripControlHost)
			If h Is Nothing Then Return
			Dim label = h.Control.Controls.OfType(Of Label)().FirstOrDefault()
			If label IsNot Nothing Then label.Text = v.Text
			h.Control.Enabled = Enabled
		End Sub
	End Class

End Namespace
