Imports DevExpress.Utils.Svg
Imports DevExpress.XtraBars
Imports Belnorex.Security

''' <summary>A toolbar item of type T with the link that shows it on a bar: Show / Hide, security and
''' click relay. Forms add it to their toolbar with AddToolbarButton / AddMainButton.</summary>
Public Class BelnorexBarItem(Of T As {BarItem, New})

	Public Event ItemClick As ItemClickEventHandler

	Private fItem As T

	Public Sub New()
		Me.New(New T())
	End Sub

	Public Sub New(item As T)
		If item Is Nothing Then item = New T()
		fItem = item
		AddHandler fItem.ItemClick, AddressOf OnItemClick
	End Sub

	''' <summary>The item itself, where a bar or menu takes a BarItem (mnuReports.AddItem(aItem)).</summary>
	Public Shared Widening Operator CType(value As BelnorexBarItem(Of T)) As BarItem
		Return value?.Item
	End Operator

	Public ReadOnly Property Item As T
		Get
			Return fItem
		End Get
	End Property

	''' <summary>The wrapped item, where a bar or menu takes a BarItem.</summary>
	Public Shared Widening Operator CType(value As BelnorexBarItem(Of T)) As T
		Return value?.Item
	End Operator

	''' <summary>The link showing Item on its bar or menu.</summary>
	Public Property BarLink As BarItemLink

	Public Property Enabled As Boolean
		Get
			Return fItem.Enabled
		End Get
		Set(value As Boolean)
			fItem.Enabled = value
		End Set
	End Property

	Public Property PaintStyle As BarItemPaintStyle
		Get
			Return fItem.PaintStyle
		End Get
		Set(value As BarItemPaintStyle)
			fItem.PaintStyle = value
		End Set
	End Property

	Public Property SuperTip As DevExpress.Utils.SuperToolTip
		Get
			Return fItem.SuperTip
		End Get
		Set(value As DevExpress.Utils.SuperToolTip)
			fItem.SuperTip = value
		End Set
	End Property

	''' <summary>Puts the item on bar (once).</summary>
	Friend Sub Attach(manager As BarManager, bar As Bar)
		If fItem.Manager Is Nothing Then fItem.Manager = manager
		If BarLink Is Nothing AndAlso bar IsNot Nothing Then BarLink = bar.AddItem(fItem)
	End Sub

	''' <summary>Shows the item with caption and an image (Image or SvgImage; a String becomes the hint).</summary>
	Public Sub Show(caption As String, Optional image As Object = Nothing)
		fItem.Caption = caption
		If TypeOf image Is SvgImage Then
			fItem.ImageOptions.SvgImage = CType(image, SvgImage)
			If PaintStyle = BarItemPaintStyle.Standard Then PaintStyle = BarItemPaintStyle.CaptionGlyph
		ElseIf TypeOf image Is Image Then
			fItem.ImageOptions.Image = CType(image, Image)
			If PaintStyle = BarItemPaintStyle.Standard Then PaintStyle = BarItemPaintStyle.CaptionGlyph
		ElseIf TypeOf image Is String Then
			fItem.Hint = CStr(image)
		End If
		Show()
	End Sub

	Public Sub Show()
		fItem.Visibility = BarItemVisibility.Always
		fItem.Links.ForEach(Sub(l) l.Visible = True)
	End Sub

	Public Sub Hide()
		If BarLink IsNot Nothing Then fItem.Links.ForEach(Sub(l) l.Visible = False) Else fItem.Visibility = BarItemVisibility.Never
	End Sub

	''' <summary>Hides the item unless the session's user has the right.</summary>
	Public Sub SetSecurity(right As SecurityItem, session As Data.BelnorexSession)
		If right IsNot Nothing AndAlso Not right.Allowed(session.UserId) Then Hide()
	End Sub

	Private Sub OnItemClick(sender As Object, e As ItemClickEventArgs)
		RaiseEvent ItemClick(sender, e)
	End Sub

End Class
