' Stand-in for DevExpress.XtraEditors.Controls (not served here): editor buttons, event args and enums.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports DevExpress.Utils

Namespace DevExpress.XtraEditors
	Public Enum ImageLocation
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
	End Enum
End Namespace

Namespace DevExpress.XtraEditors.Controls
	Public Enum ButtonPredefines
		Ellipsis
		[Default]
		Combo
		Glyph
		Clear
		OpenText
		Delete
		Repository
		OK
		Plus
		Minus
		Close
		DropDown
		Up
		Search
		SpinUp
		SpinDown
	End Enum

	Public Enum TextEditStyles
		Standard
		DisableTextEditor
		HideTextEditor
	End Enum

	Public Enum BorderStyles
		[Default]
		NoBorder
		Simple
		Flat
		HotFlat
		UltraFlat
		Style3D
		Office2003
	End Enum

	Public Enum EditValueChangedFiringMode
		[Default]
		Buffered
	End Enum

	Public Enum PictureSizeMode
		Clip
		Stretch
		Zoom
		StretchHorizontal
		StretchVertical
		Squeeze
	End Enum

	Public Enum PictureStoreMode
		[Default]
		[Object]
		Image
		ByteArray
	End Enum

	Public Enum CheckStyles
		Standard
		Radio
		Style1
		Style16
	End Enum

	Public Enum ProgressViewStyle
		Broken
		Solid
	End Enum

	Public Enum ShowDropDown
		SingleClick
		DoubleClick
		Never
	End Enum

	Public Enum CameraMenuItemVisibility
		Auto
		Always
		Never
	End Enum

	Public Enum PopupCloseMode
		Normal
		Cancel
		Immediate
		CloseUpKey
		ButtonClick
	End Enum

	Public Class EditorButtonImageOptions
		Inherits ImageOptions
		Public Property Location As ImageLocation
	End Class

	Public Class EditorButton
		Private fVisible As Boolean = True
		Private fEnabled As Boolean = True
		Private fCaption As String = ""

		Public Sub New()
			Me.New(ButtonPredefines.Ellipsis)
		End Sub
		Public Sub New(kind As ButtonPredefines)
			Me.Kind = kind
		End Sub
		Public Sub New(kind As ButtonPredefines, caption As String)
			Me.New(kind)
			fCaption = caption
		End Sub
		''' <summary>
		''' This overload copies only Image, SvgImage and SvgImageSize from imageOptions and drops
		''' appearanceHovered, appearancePressed, appearanceDisabled and toolTipAnchor. DevExpress
		''' keeps these on the button.
		''' </summary>
		Public Sub New(kind As ButtonPredefines, caption As String, width As Integer, enabled As Boolean, visible As Boolean, isLeft As Boolean,
					   imageOptions As ImageOptions, shortcut As KeyShortcut, appearance As AppearanceObject, appearanceHovered As AppearanceObject,
					   appearancePressed As AppearanceObject, appearanceDisabled As AppearanceObject, toolTip As String, tag As Object,
					   superTip As SuperToolTip, toolTipAnchor As ToolTipAnchor)
			Me.New(kind, caption)
			Me.Width = width : fEnabled = enabled : fVisible = visible : Me.IsLeft = isLeft
			If imageOptions IsNot Nothing Then
				Me.ImageOptions.Image = imageOptions.Image
				Me.ImageOptions.SvgImage = imageOptions.SvgImage
				Me.ImageOptions.SvgImageSize = imageOptions.SvgImageSize
			End If
			Me.Shortcut = shortcut : Me.ToolTip = toolTip : Me.Tag = tag : Me.SuperTip = superTip
			Me.Appearance.Assign(appearance)
		End Sub
		Public Sub New(kind As ButtonPredefines, caption As String, width As Integer, enabled As Boolean, visible As Boolean, isLeft As Boolean,
					   imageLocation As ImageLocation, image As Image, shortcut As KeyShortcut, appearance As AppearanceObject,
					   toolTip As String, tag As Object, superTip As SuperToolTip, enableImageTransparency As Boolean)
			' enableImageTransparency is ignored here. The DevExpress button stores it.
			Me.New(kind, caption, width, enabled, visible, isLeft, New ImageOptions With {.Image = image}, shortcut, appearance, Nothing, Nothing, Nothing, toolTip, tag, superTip, ToolTipAnchor.Default)
			ImageOptions.Location = imageLocation
		End Sub
		Public Sub New(kind As ButtonPredefines, caption As String, width As Integer, enabled As Boolean, visible As Boolean, isLeft As Boolean,
					   imageLocation As ImageLocation, image As Image, shortcut As KeyShortcut, appearance As AppearanceObject, appearanceHovered As AppearanceObject,
					   appearancePressed As AppearanceObject, appearanceDisabled As AppearanceObject, toolTip As String, tag As Object, superTip As SuperToolTip,
					   enableImageTransparency As Boolean)
			' This overload passes on neither appearanceHovered, appearancePressed nor
			' appearanceDisabled, so these states take no styling here, unlike DevExpress.
			Me.New(kind, caption, width, enabled, visible, isLeft, imageLocation, image, shortcut, appearance, toolTip, tag, superTip, enableImageTransparency)
		End Sub

		Friend Collection As EditorButtonCollection
		Public Event Changed As EventHandler

		Private Sub OnChanged()
			RaiseEvent Changed(Me, EventArgs.Empty)
			Collection?.OnChanged()
		End Sub

		Public Property Kind As ButtonPredefines
		Public Property Width As Integer = -1
		Public Property IsLeft As Boolean
		Public Property Tag As Object
		Public Property ToolTip As String = ""
		Public Property SuperTip As SuperToolTip
		Public Property Shortcut As KeyShortcut
		Public ReadOnly Property ImageOptions As New EditorButtonImageOptions
		Public ReadOnly Property Appearance As New AppearanceObject
		Public Property Image As Image
			Get
				Return ImageOptions.Image
			End Get
			Set(value As Image)
				ImageOptions.Image = value
				OnChanged()
			End Set
		End Property
		Public Property Caption As String
			Get
				Return fCaption
			End Get
			Set(value As String)
				fCaption = value
				OnChanged()
			End Set
		End Property
		Public Property Visible As Boolean
			Get
				Return fVisible
			End Get
			Set(value As Boolean)
				If fVisible = value Then Return
				fVisible = value
				OnChanged()
			End Set
		End Property
		Public Property Enabled As Boolean
			Get
				Return fEnabled
			End Get
			Set(value As Boolean)
				If fEnabled = value Then Return
				fEnabled = value
				OnChanged()
			End Set
		End Property
		Public ReadOnly Property Index As Integer
			Get
				Return If(Collection Is Nothing, -1, Collection.IndexOf(Me))
			End Get
		End Property

		' The text a plain button shows for this kind.
		Public Function DisplayCaption() As String
			' This method exists only in this stub. DevExpress paints a glyph for each predefined
			' kind, while this method returns the caption when one is set, otherwise a text mark
			' for the kind. A Glyph button gives "*" only while it has no image.
			If Not String.IsNullOrEmpty(fCaption) Then Return fCaption
			Select Case Kind
				Case ButtonPredefines.Combo, ButtonPredefines.DropDown, ButtonPredefines.SpinDown : Return "v"
				Case ButtonPredefines.Up, ButtonPredefines.SpinUp : Return "^"
				Case ButtonPredefines.Clear, ButtonPredefines.Close, ButtonPredefines.Delete : Return "×"
				Case ButtonPredefines.OK : Return "OK"
				Case ButtonPredefines.Plus : Return "+"
				Case ButtonPredefines.Minus : Return "-"
				Case ButtonPredefines.Search : Return "?"
				Case ButtonPredefines.Glyph : Return If(ImageOptions.GetImage() Is Nothing, "*", "")
				Case Else : Return "..."
			End Select
		End Function
	End Class

	Public Class EditorButtonCollection
		Inherits Collection(Of EditorButton)
		Public Event CollectionChanged As EventHandler

		Friend Sub OnChanged()
			RaiseEvent CollectionChanged(Me, EventArgs.Empty)
		End Sub
		Public Sub AddRange(buttons As EditorButton())
			For Each b In buttons
				Add(b)
			Next
		End Sub
		Public Overloads Function Add(kind As ButtonPredefines) As EditorButton
			Dim b As New EditorButton(kind)
			Add(b)
			Return b
		End Function
		Public ReadOnly Property VisibleCount As Integer
			Get
				Return Enumerable.Count(Me, Function(b) b.Visible)
			End Get
		End Property
		Protected Overrides Sub InsertItem(index As Integer, item As EditorButton)
			MyBase.InsertItem(index, item)
			item.Collection = Me
			OnChanged()
		End Sub
		Protected Overrides Sub SetItem(index As Integer, item As EditorButton)
			MyBase.SetItem(index, item)
			item.Collection = Me
			OnChanged()
		End Sub
		Protected Overrides Sub RemoveItem(index As Integer)
			Me(index).Collection = Nothing
			MyBase.RemoveItem(index)
			OnChanged()
		End Sub
		Protected Overrides Sub ClearItems()
			For Each b In Me
				b.Collection = Nothing
			Next
			MyBase.ClearItems()
			OnChanged()
		End Sub
		Public Sub Assign(source As EditorButtonCollection)
			Clear()
			If source IsNot Nothing Then AddRange(source.ToArray())
		End Sub
	End Class

	Public Class ButtonPressedEventArgs
		Inherits EventArgs
		Public Sub New(button As EditorButton)
			Me.Button = button
		End Sub
		Public ReadOnly Property Button As EditorButton
	End Class
	Public Delegate Sub ButtonPressedEventHandler(sender As Object, e As ButtonPressedEventArgs)

	Public Class CustomDisplayTextEventArgs
		Inherits EventArgs
		Public Sub New(value As Object, displayText As String)
			Me.Value = value
			Me.DisplayText = displayText
		End Sub
		Public ReadOnly Property Value As Object
		Public Property DisplayText As String
	End Class
	Public Delegate Sub CustomDisplayTextEventHandler(sender As Object, e As CustomDisplayTextEventArgs)

	Public Class ChangingEventArgs
		Inherits CancelEventArgs
		Public Sub New(oldValue As Object, newValue As Object)
			Me.OldValue = oldValue
			Me.NewValue = newValue
		End Sub
		Public ReadOnly Property OldValue As Object
		Public Property NewValue As Object
	End Class
	Public Delegate Sub ChangingEventHandler(sender As Object, e As ChangingEventArgs)

	Public Class ConvertEditValueEventArgs
		Inherits EventArgs
		Public Sub New(value As Object)
			Me.Value = value
		End Sub
		Public Property Value As Object
		Public Property Handled As Boolean
	End Class
	Public Delegate Sub ConvertEditValueEventHandler(sender As Object, e As ConvertEditValueEventArgs)

	Public Class OpenLinkEventArgs
		Inherits EventArgs
		Public Sub New(editValue As Object)
			Me.EditValue = editValue
		End Sub
		Public Property EditValue As Object
		Public Property Handled As Boolean
	End Class
	Public Delegate Sub OpenLinkEventHandler(sender As Object, e As OpenLinkEventArgs)

	Public Class ClosedEventArgs
		Inherits EventArgs
		Public Sub New(closeMode As PopupCloseMode)
			Me.CloseMode = closeMode
		End Sub
		Public ReadOnly Property CloseMode As PopupCloseMode
	End Class
	Public Delegate Sub ClosedEventHandler(sender As Object, e As ClosedEventArgs)
End Namespace
