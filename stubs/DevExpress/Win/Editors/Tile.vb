' Stand-in for DevExpress tiles (not served here): TileControl shows its groups' tiles as buttons; a click raises ItemClick.
Imports DevExpress.Utils

Namespace DevExpress.XtraEditors
	Public Enum TileItemSize
		[Default]
		Small
		Medium
		Wide
		Large
	End Enum
	Public Enum TileItemContentAlignment
		[Default]
		TopLeft
		TopCenter
		TopRight
		MiddleLeft
		MiddleCenter
		MiddleRight
		BottomLeft
		BottomCenter
		BottomRight
		Manual
	End Enum
	Public Enum TileItemImageScaleMode
		[Default]
		NoScale
		Stretch
		ZoomInside
		ZoomOutside
		Squeeze
	End Enum
	Public Enum TileControlScrollMode
		[Default]
		None
		ScrollBar
		ScrollButtons
	End Enum

	Public Class TileAppearance
		Public ReadOnly Property Normal As New AppearanceObject
		Public ReadOnly Property Hovered As New AppearanceObject
		Public ReadOnly Property Selected As New AppearanceObject
		Public ReadOnly Property Pressed As New AppearanceObject
	End Class

	Public Class TileItemElementImageOptions
		Inherits ImageOptions
		Public Property ImageAlignment As TileItemContentAlignment
		Public Property ImageScaleMode As TileItemImageScaleMode
	End Class

	Public Class TileItemElement
		Public Property Text As String = ""
		Public Property TextAlignment As TileItemContentAlignment
		Public Property AnchorAlignment As AnchorAlignment
		Public Property AnchorElementIndex As Integer = -1
		Public ReadOnly Property Appearance As New TileAppearance
		Public ReadOnly Property ImageOptions As New TileItemElementImageOptions
	End Class

	Public Class TileItemEventArgs
		Inherits EventArgs
		Public Sub New(item As TileItem)
			Me.Item = item
		End Sub
		Public ReadOnly Property Item As TileItem
	End Class
	Public Delegate Sub TileItemClickEventHandler(sender As Object, e As TileItemEventArgs)

	Public Class TileItem
		Public Property Id As Integer
		Public Property Name As String = ""
		Public Property Tag As Object
		Public Property Text As String
			Get
				Return If(Elements.Count > 0, Elements(0).Text, "")
			End Get
			Set(value As String)
				If Elements.Count = 0 Then Elements.Add(New TileItemElement())
				Elements(0).Text = value
			End Set
		End Property
		Public Property ItemSize As TileItemSize
		Public Property Visible As Boolean = True
		Public Property Enabled As Boolean = True
		Public Property AllowGlyphSkinning As DefaultBoolean = DefaultBoolean.Default
		Public ReadOnly Property Elements As New List(Of TileItemElement)
		Public ReadOnly Property AppearanceItem As New TileAppearance
		Public Event ItemClick As TileItemClickEventHandler
		Friend Sub RaiseItemClick(e As TileItemEventArgs)
			RaiseEvent ItemClick(Me, e)
		End Sub
	End Class

	Public Class TileGroup
		Public Property Name As String = ""
		Public Property Text As String = ""
		Public Property Visible As Boolean = True
		Public ReadOnly Property Items As New List(Of TileItem)
	End Class

	' Tiles of each visible group, in rows under the group's caption; built when shown.
	Public Class TileControl
		Inherits FlowLayoutPanel
		Public Sub New()
			AutoScroll = True
			FlowDirection = FlowDirection.TopDown
			WrapContents = False
		End Sub
		Public ReadOnly Property Groups As New List(Of TileGroup)
		Public ReadOnly Property AppearanceItem As New TileAppearance
		Public ReadOnly Property AppearanceGroupText As New AppearanceObject
		Public ReadOnly Property AppearanceText As New AppearanceObject
		Public Property AllowDragTilesBetweenGroups As Boolean
		Public Property MaxId As Integer
		Public Property ShowGroupText As Boolean
		Public Property ItemSize As Integer = 120
		Public Property ScrollMode As TileControlScrollMode
		Public Property Orientation As Orientation
		Public Event ItemClick As TileItemClickEventHandler

		Protected Overrides Sub OnVisibleChanged(e As EventArgs)
			MyBase.OnVisibleChanged(e)
			If Visible Then Rebuild()
		End Sub

		' Lays the tiles out again from Groups.
		Public Sub Rebuild()
			SuspendLayout()
			For Each c In Controls.Cast(Of Control)().ToList()
				c.Dispose()
			Next
			Dim ap = AppearanceItem.Normal
			For Each g In Groups.Where(Function(x) x.Visible)
				If ShowGroupText AndAlso g.Text <> "" Then Controls.Add(New Label With {.Text = g.Text, .AutoSize = True, .Font = If(AppearanceGroupText.Options.UseFont, AppearanceGroupText.Font, Font)})
				Dim row As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = True, .MaximumSize = New Size(Math.Max(200, ClientSize.Width - 20), 0)}
				For Each item In g.Items.Where(Function(x) x.Visible)
					Dim t = item
					' Wide and Large tiles both get twice the width plus the 8-pixel gap but one
					' ItemSize of height, and Small is sized like Medium; in DevExpress a Large
					' tile is also twice as tall and a Small tile is half the size of a Medium
					' one.
					Dim w = If(t.ItemSize = TileItemSize.Wide OrElse t.ItemSize = TileItemSize.Large, ItemSize * 2 + 8, ItemSize)
					Dim b As New Button With {.Size = New Size(w, ItemSize), .Text = String.Join(vbCrLf, t.Elements.Select(Function(x) x.Text).Where(Function(x) x <> "")),
						.TextAlign = ContentAlignment.TopLeft, .FlatStyle = FlatStyle.Flat, .Enabled = t.Enabled, .Tag = t, .Margin = New Padding(4)}
					If Not ap.BackColor.IsEmpty Then b.BackColor = ap.BackColor
					If Not ap.ForeColor.IsEmpty Then b.ForeColor = ap.ForeColor
					If ap.Options.UseFont Then b.Font = ap.Font
					Dim img = t.Elements.Select(Function(x) x.ImageOptions.GetImage()).FirstOrDefault(Function(x) x IsNot Nothing)
					If img IsNot Nothing Then
						b.Image = img
						b.ImageAlign = ContentAlignment.BottomRight
					End If
					AddHandler b.Click, Sub()
											Dim args As New TileItemEventArgs(t)
											t.RaiseItemClick(args)
											RaiseEvent ItemClick(Me, args)
										End Sub
					row.Controls.Add(b)
				Next
				Controls.Add(row)
			Next
			ResumeLayout()
		End Sub
	End Class
End Namespace
