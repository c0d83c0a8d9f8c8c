Namespace xUi

	''' <summary>A borderless window drawn from a bitmap (the splash screen), faded in and out through
	''' Opacity given as 0..255.</summary>
	Public Class frmAlphaBlending
		Inherits Form

		''' <summary>Raised with the bitmap SetBitmap is about to show, so a subclass can draw on it.</summary>
		Public Event OnDraw(ByRef bitmap As Bitmap)

		Private fDrawControls As Boolean = True

		Public Sub New()
			FormBorderStyle = FormBorderStyle.None
			StartPosition = FormStartPosition.CenterScreen
			ShowInTaskbar = False
			DoubleBuffered = True
		End Sub

		''' <summary>The opacity of the window, 0 (invisible) to 255 (opaque).</summary>
		Public Shadows Property Opacity As Integer
			Get
				Return CInt(Math.Round(MyBase.Opacity * 255))
			End Get
			Set(value As Integer)
				MyBase.Opacity = Math.Max(0, Math.Min(255, value)) / 255.0
			End Set
		End Property

		''' <summary>Whether the child controls are shown over the bitmap.</summary>
		Public Property DrawControls As Boolean
			Get
				Return fDrawControls
			End Get
			Set(value As Boolean)
				fDrawControls = value
				For Each c As Control In Controls
					c.Visible = value
				Next
			End Set
		End Property

		Public Property BackgroundImageStore As Image
			Get
				Return BackgroundImage
			End Get
			Set(value As Image)
				BackgroundImage = value
			End Set
		End Property

		Public Property BackgroundImageLayoutStore As ImageLayout
			Get
				Return BackgroundImageLayout
			End Get
			Set(value As ImageLayout)
				BackgroundImageLayout = value
			End Set
		End Property

		''' <summary>Shows image (a copy the OnDraw handlers may draw on) as the window, sized to it.</summary>
		Public Sub SetBitmap(image As Image)
			If image Is Nothing Then Return
			Dim bmp As New Bitmap(image)
			RaiseEvent OnDraw(bmp)
			ClientSize = bmp.Size
			BackgroundImage = bmp
			Invalidate()
		End Sub

	End Class

End Namespace
