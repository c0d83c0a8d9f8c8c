' Stand-in for DevExpress.XtraLayout.LayoutControl (not served here): a scrolling panel that keeps the controls where the
' designer placed them, shows each item's Text as a label beside its control, frames captioned groups, shows tab headers
' for tabbed groups (switching which page's controls show), hides items whose Visibility is Never, and stretches the
' controls that reach the right/bottom edge when the panel grows beyond its designed size.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports DevExpress.Utils
Imports DevExpress.XtraLayout.Utils

Namespace DevExpress.XtraLayout
	Public Class LayoutControlOptionsCustomizationForm
		Public Property DesignTimeCustomizationFormPositionAndSize As Rectangle
		Public Property ShowPropertyGrid As Boolean
		Public Property ShowLayoutTreeView As Boolean = True
	End Class
	Public Class LayoutControlOptionsView
		Public Property AlwaysScrollActiveControlIntoView As Boolean = True
		Public Property UseDefaultDragAndDropRendering As Boolean = True
		Public Property ShareLookAndFeelWithChildren As Boolean = True
	End Class
	Public Class LayoutControlOptionsFocus
		Public Property EnableAutoTabOrder As Boolean = True
		Public Property ActivateSelectedControlOnGotFocus As Boolean = True
	End Class
	Public Class LayoutControlAppearance
		Public ReadOnly Property Control As New AppearanceObject
		Public ReadOnly Property ControlFocused As New AppearanceObject
		Public ReadOnly Property ControlReadOnly As New AppearanceObject
		Public ReadOnly Property ControlDisabled As New AppearanceObject
		Public ReadOnly Property DisabledLayoutItem As New AppearanceObject
		Public ReadOnly Property DisabledLayoutGroupCaption As New AppearanceObject
	End Class
	Public Class LayoutFocusHelper
		Private ReadOnly fOwner As LayoutControl
		Friend Sub New(owner As LayoutControl)
			fOwner = owner
		End Sub
		Public Function FocusElement(control As Control, ensureVisible As Boolean) As Boolean
			Dim item = fOwner.GetItemByControl(control)
			If item IsNot Nothing Then Return FocusElement(item, ensureVisible)
			Return control IsNot Nothing AndAlso control.Focus()
		End Function
		' Shows the tab page holding the item and focuses its control.
		Public Function FocusElement(item As BaseLayoutItem, ensureVisible As Boolean) As Boolean
			Dim g = If(TryCast(item, LayoutControlGroup), item?.Parent)
			Dim child As BaseLayoutItem = item
			While child IsNot Nothing
				Dim page = TryCast(child, LayoutControlGroup)
				If page IsNot Nothing AndAlso page.TabOwner IsNot Nothing Then page.TabOwner.SelectedTabPage = page
				child = child.Parent
			End While
			' The ensureVisible argument is ignored in this stub, whereas DevExpress uses it to
			' decide whether to scroll the focused item into view.
			Dim lci = TryCast(item, LayoutControlItem)
			If lci?.Control Is Nothing Then Return False
			Dim be = TryCast(lci.Control, XtraEditors.BaseEdit)
			If be IsNot Nothing Then Return be.Focus()
			Return lci.Control.Focus()
		End Function
	End Class

	Public Class HiddenItemsCollection
		Inherits Collection(Of BaseLayoutItem)
		Public Sub AddRange(items As BaseLayoutItem())
			For Each i In items
				Add(i)
			Next
		End Sub
	End Class

	Public Class LayoutControl
		Inherits Panel
		Implements ISupportInitialize

		Private fRoot As LayoutControlGroup
		Private fInit As Integer
		Private fUpdate As Integer
		Private fDesignSize As Size
		Private ReadOnly fOriginal As New Dictionary(Of Control, Rectangle)
		Private ReadOnly fStretch As New Dictionary(Of Control, AnchorStyles)
		Private ReadOnly fApplied As New Dictionary(Of Control, Boolean)
		Private ReadOnly fLabels As New Dictionary(Of BaseLayoutItem, Label)
		Private ReadOnly fTabs As New Dictionary(Of TabbedControlGroup, TabControl)
		Private ReadOnly fHeaders As New Dictionary(Of LayoutControlGroup, FlowLayoutPanel)
		Private ReadOnly fFrames As New List(Of KeyValuePair(Of LayoutControlGroup, Rectangle))
		Private fRefreshing As Boolean

		Public Sub New()
			AutoScroll = True
			DoubleBuffered = True
			FocusHelper = New LayoutFocusHelper(Me)
			Root = New LayoutControlGroup With {.Name = "Root", .GroupBordersVisible = False, .TextVisible = False}
		End Sub

		Public Property Root As LayoutControlGroup
			Get
				Return fRoot
			End Get
			Set(value As LayoutControlGroup)
				If fRoot IsNot Nothing Then fRoot.fOwner = Nothing
				fRoot = value
				fDesignSize = Size.Empty
				fOriginal.Clear()
				fStretch.Clear()
				If value IsNot Nothing Then value.fOwner = Me
				RefreshLayout()
			End Set
		End Property
		Public ReadOnly Property HiddenItems As New HiddenItemsCollection
		Public Property AllowCustomization As Boolean = True
		Public Property AllowCustomizationMenu As Boolean = True
		''' <summary>
		''' OptionsCustomizationForm, OptionsView, OptionsFocus and Appearance are plain holders
		''' that this stub never reads, while in DevExpress settings such as EnableAutoTabOrder and
		''' AlwaysScrollActiveControlIntoView change tab order and scrolling.
		''' </summary>
		Public ReadOnly Property OptionsCustomizationForm As New LayoutControlOptionsCustomizationForm
		Public ReadOnly Property OptionsView As New LayoutControlOptionsView
		Public ReadOnly Property OptionsFocus As New LayoutControlOptionsFocus
		Public ReadOnly Property Appearance As New LayoutControlAppearance
		Public ReadOnly Property FocusHelper As LayoutFocusHelper
		Public ReadOnly Property LookAndFeel As New LookAndFeel.UserLookAndFeel

		Public ReadOnly Property Items As List(Of BaseLayoutItem)
			Get
				Dim l As New List(Of BaseLayoutItem)
				If fRoot IsNot Nothing Then
					l.Add(fRoot)
					l.AddRange(fRoot.AllItems())
				End If
				l.AddRange(HiddenItems)
				Return l
			End Get
		End Property

		Public Function GetItemByControl(control As Control) As LayoutControlItem
			Return Items.OfType(Of LayoutControlItem)().FirstOrDefault(Function(i) i.Control Is control)
		End Function

		Public Sub BeginUpdate()
			fUpdate += 1
		End Sub
		Public Sub EndUpdate()
			fUpdate = Math.Max(0, fUpdate - 1)
			RefreshLayout()
		End Sub
		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
			fInit += 1
		End Sub
		Friend ReadOnly Property IsInitializing As Boolean
			Get
				Return fInit > 0
			End Get
		End Property
		Public Sub EndInit() Implements ISupportInitialize.EndInit
			fInit = Math.Max(0, fInit - 1)
			RefreshLayout()
		End Sub

		' Brings the shown controls, labels, frames and tab headers in line with the items.
		Public Sub RefreshLayout()
			If fInit > 0 OrElse fUpdate > 0 OrElse fRoot Is Nothing OrElse fRefreshing Then Return
			If InvokeRequired Then
				BeginInvoke(New MethodInvoker(AddressOf RefreshLayout))
				Return
			End If
			fRefreshing = True
			Try
				SuspendLayout()
				CaptureDesign()
				ApplyStretch()
				ApplyItems(fRoot, True)
				For Each lci In HiddenItems.OfType(Of LayoutControlItem)()
					If lci.Control IsNot Nothing Then SetShown(lci.Control, False)
					UpdateLabel(lci, False)
				Next
				For Each g In HiddenItems.OfType(Of LayoutControlGroup)()
					ApplyItems(g, False)
				Next
				fFrames.Clear()
				Arrange(fRoot, True)
				ResumeLayout()
				Invalidate()
			Finally
				fRefreshing = False
			End Try
		End Sub

		Private Function ItemControls() As IEnumerable(Of Control)
			Return Items.OfType(Of LayoutControlItem)().Select(Function(i) i.Control).Where(Function(c) c IsNot Nothing AndAlso c.Parent Is Me)
		End Function

		' Records each control's designed bounds and which edges it follows when the panel grows.
		Private Sub CaptureDesign()
			If fDesignSize.IsEmpty Then fDesignSize = If(fRoot.Size.IsEmpty, ClientSize, fRoot.Size)
			If fRoot.Items.Count = 0 Then Return
			For Each lci In Items.OfType(Of LayoutControlItem)()
				Dim c = lci.Control
				If c Is Nothing Then Continue For
				If c.Parent Is Nothing Then Controls.Add(c)
				If c.Parent IsNot Me OrElse fOriginal.ContainsKey(c) Then Continue For
				' A designer that saved the layout scrolled (the root above or left of the top corner) placed the controls as scrolled.
				c.Location -= New Size(Math.Min(0, fRoot.Location.X), Math.Min(0, fRoot.Location.Y))
				' A control grown past the designed width (a button fitted to its caption) is pulled back inside.
				If c.Right > fDesignSize.Width AndAlso c.Left < fDesignSize.Width Then c.Left = Math.Max(0, fDesignSize.Width - c.Width)
				Dim b = c.Bounds
				fOriginal(c) = b
				Dim a As AnchorStyles = AnchorStyles.None
				' DevExpress sizes items from their size constraints, but this stub guesses from
				' the designed bounds instead. A control whose right edge lies within 24 px of the
				' designed width follows that edge. With a design width of 600, a control ending
				' at 580 widens by the panel's growth, while a button or an item with a custom
				' MaxSize width only moves right. A control 30 px high or less likewise moves down
				' instead of growing taller.
				Dim fixedWidth = TypeOf c Is ButtonBase OrElse (lci.SizeConstraintsType = SizeConstraintsType.Custom AndAlso lci.MaxSize.Width > 0)
				Dim fixedHeight = b.Height <= 30 OrElse (lci.SizeConstraintsType = SizeConstraintsType.Custom AndAlso lci.MaxSize.Height > 0)
				If b.Right >= fDesignSize.Width - 24 Then a = a Or If(fixedWidth, AnchorStyles.Right, AnchorStyles.Left Or AnchorStyles.Right)
				If b.Bottom >= fDesignSize.Height - 24 Then a = a Or If(fixedHeight, AnchorStyles.Bottom, AnchorStyles.Top Or AnchorStyles.Bottom)
				fStretch(c) = a
			Next
		End Sub

		Private Sub ApplyStretch()
			' Only growth is applied: a panel smaller than its designed size gives dx and dy of 0,
			' so controls keep their designed bounds and scrolling covers the rest. DevExpress
			' also shrinks items toward their minimum sizes. For example, a ClientSize width of
			' 700 against a design width of 600 gives dx = 100.
			Dim dx = Math.Max(0, ClientSize.Width - fDesignSize.Width)
			Dim dy = Math.Max(0, ClientSize.Height - fDesignSize.Height)
			For Each kv In fStretch
				If kv.Value = AnchorStyles.None Then Continue For
				Dim r = fOriginal(kv.Key)
				If (kv.Value And AnchorStyles.Right) <> 0 Then
					If (kv.Value And AnchorStyles.Left) <> 0 Then r.Width += dx Else r.X += dx
				End If
				If (kv.Value And AnchorStyles.Bottom) <> 0 Then
					If (kv.Value And AnchorStyles.Top) <> 0 Then r.Height += dy Else r.Y += dy
				End If
				r.Offset(AutoScrollPosition)
				If kv.Key.Bounds <> r Then kv.Key.Bounds = r
			Next
		End Sub

		Protected Overrides Sub OnSizeChanged(e As EventArgs)
			MyBase.OnSizeChanged(e)
			If fOriginal.Count > 0 Then RefreshLayout()
		End Sub
		' The form's font scaling leaves the designer's positions alone (stretching works from them, unscaled).
		Protected Overrides ReadOnly Property ScaleChildren As Boolean
			Get
				Return False
			End Get
		End Property
		Protected Overrides Sub OnHandleCreated(e As EventArgs)
			MyBase.OnHandleCreated(e)
			RefreshLayout()
		End Sub

		Private Shared Function Hidden(item As BaseLayoutItem) As Boolean
			Return item.IsHidden
		End Function

		' A collapsed group shows only its caption where a user can expand it again (its expand button or
		' a double-click on its caption); one that nothing can expand stays open.
		Private Shared Function Collapsed(group As LayoutControlGroup) As Boolean
			Return Not group.Expanded AndAlso (group.ExpandButtonVisible OrElse group.ExpandOnDoubleClick)
		End Function

		' Shows or hides each item's control and caption label.
		Private Sub ApplyItems(group As LayoutControlGroup, visible As Boolean)
			Dim contentVisible = visible AndAlso (Not Collapsed(group) OrElse group Is fRoot)
			For Each item In group.Items
				Dim v = contentVisible AndAlso Not Hidden(item)
				Dim lci = TryCast(item, LayoutControlItem)
				If lci IsNot Nothing Then
					If lci.Control IsNot Nothing Then SetShown(lci.Control, v AndAlso lci.ContentVisible)
					UpdateLabel(lci, v)
				ElseIf TypeOf item Is SimpleLabelItem Then
					UpdateLabel(item, v)
				End If
				Dim g = TryCast(item, LayoutControlGroup)
				If g IsNot Nothing Then ApplyItems(g, v)
				Dim t = TryCast(item, TabbedControlGroup)
				If t IsNot Nothing Then
					For Each p In t.TabPages
						ApplyItems(p, v AndAlso p Is t.SelectedTabPage AndAlso Not Hidden(p))
					Next
				End If
			Next
		End Sub

		' Hides a control the layout hides; shows it again only if the layout hid it.
		Private Sub SetShown(c As Control, shown As Boolean)
			Dim last As Boolean
			If fApplied.TryGetValue(c, last) AndAlso last = shown Then Return
			If Not fApplied.ContainsKey(c) AndAlso shown Then
				fApplied(c) = True
				Return
			End If
			fApplied(c) = shown
			c.Visible = shown
		End Sub

		Private Sub UpdateLabel(item As BaseLayoutItem, visible As Boolean)
			Dim lci = TryCast(item, LayoutControlItem)
			Dim show = visible AndAlso item.TextVisible AndAlso item.Text <> "" AndAlso (lci Is Nothing OrElse (lci.Control IsNot Nothing AndAlso lci.Control.Parent Is Me))
			Dim l As Label = Nothing
			If Not fLabels.TryGetValue(item, l) Then
				If Not show Then Return
				l = New Label With {.AutoSize = False, .BackColor = Color.Transparent, .TextAlign = ContentAlignment.TopLeft, .AutoEllipsis = True}
				fLabels(item) = l
				Controls.Add(l)
			End If
			l.Visible = show
			If Not show Then Return
			l.Text = HtmlText.Strip(item.Text)
			Dim ap = item.AppearanceItemCaption
			l.Font = If(ap.Options.UseFont, ap.Font, Font)
			l.ForeColor = If(ap.ForeColor.IsEmpty, ForeColor, ap.ForeColor)
			Dim measured = TextRenderer.MeasureText(l.Text, l.Font)
			Dim w = If(item.TextSize.Width > 0, Math.Max(item.TextSize.Width, If(lci Is Nothing, measured.Width, 0)), measured.Width)
			Dim h = Math.Max(measured.Height, item.TextSize.Height)
			If lci Is Nothing Then
				l.Bounds = New Rectangle(ItemOrigin(item) + New Size(2, 2), New Size(Math.Max(w, item.Width - 4), h))
				Return
			End If
			Dim cb = lci.Control.Bounds
			Dim gap = Math.Max(2, If(item.TextToControlDistance > 0, item.TextToControlDistance, 5))
			Dim where = item.TextLocation
			' A caption beside a control that the designer gave the item's whole width goes where the designer left room: above.
			If where <> Locations.Top AndAlso where <> Locations.Bottom AndAlso item.Width > 0 AndAlso item.Width - cb.Width < w AndAlso item.Height - cb.Height >= h Then where = Locations.Top
			Select Case where
				Case Locations.Top
					l.Bounds = New Rectangle(cb.Left, cb.Top - h - 2, Math.Max(w, cb.Width), h)
				Case Locations.Bottom
					l.Bounds = New Rectangle(cb.Left, cb.Bottom + 2, Math.Max(w, cb.Width), h)
				Case Locations.Right
					l.Bounds = New Rectangle(cb.Right + gap, cb.Top + Math.Max(0, Math.Min(3, (cb.Height - h) \ 2)), w, h)
				Case Else
					l.Bounds = New Rectangle(cb.Left - gap - w, cb.Top + Math.Max(0, Math.Min(3, (cb.Height - h) \ 2)), w, h)
			End Select
		End Sub

		' Where the item's own (0,0) lies, estimated from a sibling item whose control the designer placed.
		Private Function ItemOrigin(item As BaseLayoutItem) As Point
			Dim g = item.Parent
			If g Is Nothing Then Return Point.Empty
			Dim sib = g.Items.OfType(Of LayoutControlItem)().FirstOrDefault(Function(i) i.Control IsNot Nothing AndAlso i.Control.Parent Is Me)
			If sib Is Nothing Then Return item.Location
			Dim textLeft = sib.TextVisible AndAlso sib.Text <> "" AndAlso (sib.TextLocation = Locations.Default OrElse sib.TextLocation = Locations.Left)
			Dim textTop = sib.TextVisible AndAlso sib.Text <> "" AndAlso sib.TextLocation = Locations.Top
			Dim inner As New Size(2 + If(textLeft, sib.TextSize.Width + sib.TextToControlDistance, 0), 2 + If(textTop, sib.TextSize.Height + sib.TextToControlDistance, 0))
			Return sib.Control.Location - inner - New Size(sib.Location) + New Size(item.Location)
		End Function

		' Bounds of what a group shows (its controls and labels), or Empty.
		Private Function ContentBounds(group As LayoutControlGroup) As Rectangle
			Dim r = Rectangle.Empty
			For Each item In group.AllItems()
				Dim lci = TryCast(item, LayoutControlItem)
				If lci?.Control Is Nothing OrElse lci.Control.Parent IsNot Me Then Continue For
				r = If(r.IsEmpty, lci.Control.Bounds, Rectangle.Union(r, lci.Control.Bounds))
				Dim l As Label = Nothing
				If fLabels.TryGetValue(item, l) AndAlso l.Visible Then r = Rectangle.Union(r, l.Bounds)
			Next
			Return r
		End Function

		Private Const CaptionHeight As Integer = 22
		Private Const TabHeight As Integer = 24

		' Places frames of captioned groups, their header buttons and the tab headers of tabbed groups.
		Private Sub Arrange(group As LayoutControlGroup, visible As Boolean)
			For Each item In group.Items
				Dim v = visible AndAlso Not Hidden(item) AndAlso (Not Collapsed(group) OrElse group Is fRoot)
				Dim g = TryCast(item, LayoutControlGroup)
				If g IsNot Nothing Then
					Dim framed = g.GroupBordersVisible AndAlso v
					Dim content = ContentBounds(g)
					Dim frame = Rectangle.Empty
					If framed Then
						' A collapsed group shows its caption where the designer placed the group.
						If content.IsEmpty OrElse Collapsed(g) Then content = New Rectangle(ItemOrigin(g) + New Size(6, CaptionHeight + 4), New Size(Math.Max(20, If(content.IsEmpty, g.Width - 12, content.Width)), Math.Max(0, g.Height - CaptionHeight - 10)))
						frame = Rectangle.FromLTRB(content.Left - 6, content.Top - CaptionHeight - 4, content.Right + 6, content.Bottom + 6)
						' As wide as the designer made the group, so its caption and header buttons both fit.
						frame.Width = Math.Max(frame.Width, g.Width)
						If Collapsed(g) Then frame.Height = CaptionHeight
						' Kept unscrolled: drawn where the scrolled controls are.
						fFrames.Add(New KeyValuePair(Of LayoutControlGroup, Rectangle)(g, New Rectangle(frame.Location - New Size(AutoScrollPosition), frame.Size)))
					End If
					PlaceHeaderButtons(g, framed, frame)
					Arrange(g, v)
				End If
				Dim t = TryCast(item, TabbedControlGroup)
				If t IsNot Nothing Then
					PlaceTabs(t, v)
					For Each p In t.TabPages
						Arrange(p, v AndAlso p Is t.SelectedTabPage)
					Next
				End If
			Next
		End Sub

		Private Sub PlaceHeaderButtons(g As LayoutControlGroup, shown As Boolean, frame As Rectangle)
			Dim panel As FlowLayoutPanel = Nothing
			If g.CustomHeaderButtons.Count = 0 AndAlso Not g.ExpandButtonVisible Then Return
			If Not fHeaders.TryGetValue(g, panel) Then
				panel = New FlowLayoutPanel With {.FlowDirection = FlowDirection.RightToLeft, .WrapContents = False, .BackColor = Color.Transparent, .Height = CaptionHeight - 2}
				fHeaders(g) = panel
				Controls.Add(panel)
			End If
			panel.Visible = shown
			If Not shown Then Return
			XtraEditors.HeaderButtonsPanel.Fill(panel, g.CustomHeaderButtons, g)
			If g.ExpandButtonVisible Then
				Dim b As New Button With {.Text = If(g.Expanded, "-", "+"), .Width = 20, .Height = CaptionHeight - 4, .FlatStyle = FlatStyle.Flat, .Margin = New System.Windows.Forms.Padding(1)}
				AddHandler b.Click, Sub() g.Expanded = Not g.Expanded
				panel.Controls.Add(b)
			End If
			Dim w = Math.Min(frame.Width - 8, panel.Controls.Cast(Of Control)().Sum(Function(c) c.Width + 2) + 4)
			panel.Bounds = New Rectangle(frame.Right - w - 2, frame.Top + 1, Math.Max(0, w), CaptionHeight - 2)
			panel.BringToFront()
		End Sub

		Private Sub PlaceTabs(t As TabbedControlGroup, shown As Boolean)
			Dim tc As TabControl = Nothing
			If Not fTabs.TryGetValue(t, tc) Then
				tc = New TabControl With {.Height = TabHeight}
				fTabs(t) = tc
				Controls.Add(tc)
				AddHandler tc.SelectedIndexChanged, Sub()
														If fRefreshing OrElse tc.SelectedIndex < 0 Then Return
														Dim page = DirectCast(tc.SelectedTab.Tag, LayoutControlGroup)
														t.SelectedTabPage = page
														If t.SelectedTabPage IsNot page Then RefreshLayout()
													End Sub
			End If
			Dim pages = t.TabPages.Where(Function(p) Not Hidden(p)).ToList()
			tc.Visible = shown AndAlso pages.Count > 0 AndAlso t.ShowTabHeader <> DefaultBoolean.False
			If Not tc.Visible Then Return
			If tc.TabPages.Count <> pages.Count OrElse Enumerable.Range(0, pages.Count).Any(Function(i) tc.TabPages(i).Tag IsNot pages(i) OrElse tc.TabPages(i).Text <> pages(i).Text) Then
				tc.TabPages.Clear()
				For Each p In pages
					tc.TabPages.Add(New TabPage(HtmlText.Strip(p.Text)) With {.Tag = p})
				Next
			End If
			Dim sel = pages.IndexOf(t.SelectedTabPage)
			If sel >= 0 AndAlso tc.SelectedIndex <> sel Then tc.SelectedIndex = sel
			Dim content = Rectangle.Empty
			For Each p In t.TabPages
				Dim r = ContentBounds(p)
				If Not r.IsEmpty Then content = If(content.IsEmpty, r, Rectangle.Union(content, r))
			Next
			If content.IsEmpty Then content = New Rectangle(ItemOrigin(t) + New Size(4, TabHeight + 4), New Size(Math.Max(40, t.Width - 8), Math.Max(0, t.Height - TabHeight - 8)))
			tc.Bounds = New Rectangle(content.Left - 4, content.Top - TabHeight - 4, content.Width + 8, TabHeight)
			tc.SendToBack()
		End Sub

		Protected Overrides Sub OnPaint(e As PaintEventArgs)
			MyBase.OnPaint(e)
			For Each kv In fFrames
				Dim g = kv.Key
				Dim r = kv.Value
				r.Offset(AutoScrollPosition)
				Using p As New Pen(SystemColors.ControlDark)
					e.Graphics.DrawRectangle(p, r.X, r.Y, r.Width - 1, r.Height - 1)
				End Using
				Dim capRect As New Rectangle(r.X + 1, r.Y + 1, r.Width - 2, CaptionHeight - 2)
				Using b As New SolidBrush(If(g.AppearanceGroup.BackColor.IsEmpty, SystemColors.ControlLight, g.AppearanceGroup.BackColor))
					e.Graphics.FillRectangle(b, capRect)
				End Using
				If g.TextVisible Then
					Dim img = g.CaptionImageOptions.GetImage()
					Dim x = capRect.X + 4
					If img IsNot Nothing Then
						e.Graphics.DrawImage(img, x, capRect.Y + (capRect.Height - img.Height) \ 2)
						x += img.Width + 4
					End If
					Dim f = If(g.AppearanceGroup.Options.UseFont, g.AppearanceGroup.Font, BoldFonts.Bold(Font))
					TextRenderer.DrawText(e.Graphics, HtmlText.Strip(g.Text), f, New Rectangle(x, capRect.Y, capRect.Right - x, capRect.Height),
						If(g.AppearanceGroup.ForeColor.IsEmpty, ForeColor, g.AppearanceGroup.ForeColor), TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
				End If
			Next
		End Sub

		Protected Overrides Sub OnScroll(se As ScrollEventArgs)
			MyBase.OnScroll(se)
			Invalidate()
		End Sub

		Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
			MyBase.OnMouseDoubleClick(e)
			For Each kv In fFrames
				If kv.Key.ExpandOnDoubleClick AndAlso New Rectangle(kv.Value.Location + New Size(AutoScrollPosition), New Size(kv.Value.Width, CaptionHeight)).Contains(e.Location) Then
					kv.Key.Expanded = Not kv.Key.Expanded
					Return
				End If
			Next
		End Sub
	End Class
End Namespace
