' Stand-in for DevExpress.Utils.Menu (not served here): menu items shown through a real ContextMenuStrip.
Namespace DevExpress.Utils.Menu
	Public Class DXMenuItemCollection
		Inherits List(Of DXMenuItem)
		Public Overloads Function Add(item As DXMenuItem) As Integer
			MyBase.Add(item)
			Return Count - 1
		End Function
	End Class

	Public Class DXMenuItem
		Private fClick As EventHandler

		Public Sub New()
			Me.New("")
		End Sub
		Public Sub New(caption As String)
			Me.Caption = caption
		End Sub
		Public Sub New(caption As String, click As EventHandler)
			Me.New(caption)
			If click IsNot Nothing Then AddHandler Me.Click, click
		End Sub
		Public Sub New(caption As String, click As EventHandler, image As Image)
			Me.New(caption, click)
			ImageOptions.Image = image
		End Sub
		Public Sub New(caption As String, click As EventHandler, image As Image, svgImage As Svg.SvgImage)
			Me.New(caption, click, image)
			ImageOptions.SvgImage = svgImage
		End Sub

		Public Property Caption As String
		Public Property Tag As Object
		Public Property Enabled As Boolean = True
		Public Property Visible As Boolean = True
		Public Property BeginGroup As Boolean
		''' <summary>
		''' The shortcut is only stored here: CreateToolStripItem never hands it to the
		''' ToolStripMenuItem, so no shortcut text appears beside the caption, which a DevExpress
		''' menu would show.
		''' </summary>
		Public Property Shortcut As Shortcut
		Public ReadOnly Property ImageOptions As New ImageOptions
		Public Property Image As Image
			Get
				Return ImageOptions.Image
			End Get
			Set(value As Image)
				ImageOptions.Image = value
			End Set
		End Property

		Public Event Click As EventHandler

		Public Function SetSvgImage(image As Svg.SvgImage) As DXMenuItem
			ImageOptions.SvgImage = image
			Return Me
		End Function

		Public Sub PerformClick()
			RaiseEvent Click(Me, EventArgs.Empty)
		End Sub

		' Builds the WinForms item that shows this entry.
		Friend Overridable Function CreateToolStripItem() As ToolStripItem
			' An item that has only an SvgImage gets the blank placeholder bitmap from
			' ImageOptions.GetImage, where DevExpress would draw the SVG glyph.
			Dim t As New ToolStripMenuItem(Caption, ImageOptions.GetImage()) With {.Enabled = Enabled, .Tag = Me}
			AddHandler t.Click, Sub() PerformClick()
			Return t
		End Function
	End Class

	Public Class DXMenuCheckItem
		Inherits DXMenuItem
		Public Sub New()
		End Sub
		Public Sub New(caption As String)
			MyBase.New(caption)
		End Sub
		Public Sub New(caption As String, check As Boolean)
			MyBase.New(caption)
			Checked = check
		End Sub
		Public Sub New(caption As String, check As Boolean, image As Image, checkedChanged As EventHandler)
			MyBase.New(caption, Nothing, image)
			Checked = check
			If checkedChanged IsNot Nothing Then AddHandler Me.CheckedChanged, checkedChanged
		End Sub
		Private fChecked As Boolean
		Public Property Checked As Boolean
			Get
				Return fChecked
			End Get
			Set(value As Boolean)
				If fChecked = value Then Return
				fChecked = value
				RaiseEvent CheckedChanged(Me, EventArgs.Empty)
			End Set
		End Property
		Public Event CheckedChanged As EventHandler
		Friend Overrides Function CreateToolStripItem() As ToolStripItem
			Dim t = DirectCast(MyBase.CreateToolStripItem(), ToolStripMenuItem)
			t.Checked = Checked
			AddHandler t.Click, Sub() Checked = Not Checked
			Return t
		End Function
	End Class

	Public Class DXSubMenuItem
		Inherits DXMenuItem
		Public Sub New()
		End Sub
		Public Sub New(caption As String)
			MyBase.New(caption)
		End Sub
		Public Sub New(caption As String, click As EventHandler)
			MyBase.New(caption, click)
		End Sub
		Public ReadOnly Property Items As New DXMenuItemCollection
		Public Event BeforePopup As EventHandler
		Protected Friend Sub OnBeforePopup()
			RaiseEvent BeforePopup(Me, EventArgs.Empty)
		End Sub

		Friend Shared Sub Fill(target As ToolStripItemCollection, items As IEnumerable(Of DXMenuItem))
			For Each i In items
				If Not i.Visible Then Continue For
				If i.BeginGroup AndAlso target.Count > 0 Then target.Add(New ToolStripSeparator())
				target.Add(i.CreateToolStripItem())
			Next
		End Sub

		Friend Overrides Function CreateToolStripItem() As ToolStripItem
			Dim t As New ToolStripMenuItem(Caption, ImageOptions.GetImage()) With {.Enabled = Enabled, .Tag = Me}
			t.DropDownItems.Add(New ToolStripMenuItem(""))
			' Mono raises DropDownOpening on hovering and again on clicking the item; BeforePopup comes once a menu shown.
			Dim opened = False
			AddHandler t.DropDownOpening, Sub()
											  If Not opened Then OnBeforePopup()
											  opened = True
											  t.DropDownItems.Clear()
											  Fill(t.DropDownItems, Items)
										  End Sub
			Return t
		End Function
	End Class

	Public Class DXPopupMenu
		Inherits DXSubMenuItem
		Public Sub New()
		End Sub
		Public Sub New(caption As String)
			MyBase.New(caption)
		End Sub

		' Shows the items as a context menu at a point of the control.
		Public Sub ShowPopup(control As Control, location As Point)
			OnBeforePopup()
			Dim strip As New ContextMenuStrip()
			Fill(strip.Items, Items)
			If strip.Items.Count = 0 Then
				strip.Dispose()
				Return
			End If
			AddHandler strip.Closed, Sub() control.BeginInvoke(New MethodInvoker(AddressOf strip.Dispose))
			strip.Show(control, location)
		End Sub
	End Class

	Public Class DXPopupStandardMenu
		Public Sub New(menu As DXPopupMenu)
			Me.Menu = menu
		End Sub
		Public ReadOnly Property Menu As DXPopupMenu
		Public Sub Show(control As Control, location As Point)
			Menu.ShowPopup(control, location)
		End Sub
	End Class
End Namespace
