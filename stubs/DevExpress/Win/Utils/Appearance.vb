' Stand-in for DevExpress.Utils appearance objects (not served here): values kept, applied to WinForms controls where they host text.
Namespace DevExpress.Utils
	Public Class TextOptions
		Public Property HAlignment As HorzAlignment
		Public Property VAlignment As VertAlignment
		Public Property WordWrap As WordWrap
		Public Property Trimming As Trimming
	End Class

	Public Class AppearanceOptions
		Public Property UseTextOptions As Boolean
		Public Property UseFont As Boolean
		Public Property UseBackColor As Boolean
		Public Property UseForeColor As Boolean
		Public Property UseImage As Boolean
		Public Property UseBorderColor As Boolean
		Public Property UseImageAlign As Boolean
	End Class

	Partial Public Class AppearanceObject
		Implements IDisposable
		Private fFont As Font
		Private fBackColor As Color = Color.Empty
		Private fForeColor As Color = Color.Empty
		Private fBackColor2 As Color = Color.Empty
		Private fBorderColor As Color = Color.Empty
		Private fImage As Image

		Public Event Changed As EventHandler

		Public Sub New()
		End Sub

		Public ReadOnly Property Options As New AppearanceOptions
		Public ReadOnly Property TextOptions As New TextOptions

		Private Shared fDefaultFont As Font
		Private Shared fDefaultMenuFont As Font
		' The font of every appearance that sets none (the program sets it at start).
		Public Shared Property DefaultFont As Font
			Get
				Return If(fDefaultFont, Control.DefaultFont)
			End Get
			Set(value As Font)
				fDefaultFont = value
			End Set
		End Property
		Public Shared Property DefaultMenuFont As Font
			Get
				Return If(fDefaultMenuFont, SystemFonts.MenuFont)
			End Get
			Set(value As Font)
				fDefaultMenuFont = value
			End Set
		End Property

		Public Property Font As Font
			Get
				Return If(fFont, DefaultFont)
			End Get
			Set(value As Font)
				fFont = value
				Options.UseFont = value IsNot Nothing
				OnChanged()
			End Set
		End Property
		Public Property BackColor As Color
			Get
				Return fBackColor
			End Get
			Set(value As Color)
				fBackColor = value
				Options.UseBackColor = Not value.IsEmpty
				OnChanged()
			End Set
		End Property
		Public Property BackColor2 As Color
			Get
				Return fBackColor2
			End Get
			Set(value As Color)
				fBackColor2 = value
				OnChanged()
			End Set
		End Property
		Public Property ForeColor As Color
			Get
				Return fForeColor
			End Get
			Set(value As Color)
				fForeColor = value
				Options.UseForeColor = Not value.IsEmpty
				OnChanged()
			End Set
		End Property
		Public Property BorderColor As Color
			Get
				Return fBorderColor
			End Get
			Set(value As Color)
				fBorderColor = value
				Options.UseBorderColor = Not value.IsEmpty
				OnChanged()
			End Set
		End Property
		Public Property Image As Image
			Get
				Return fImage
			End Get
			Set(value As Image)
				fImage = value
				Options.UseImage = value IsNot Nothing
				OnChanged()
			End Set
		End Property
		Public Property GradientMode As Drawing2D.LinearGradientMode
		Public Property ImageAlign As ContentAlignment

		' Font size relative to the default font.
		Public Property FontSizeDelta As Integer
			Get
				Return CInt(Math.Round(Font.Size - DefaultFont.Size))
			End Get
			Set(value As Integer)
				Dim b = If(fFont, DefaultFont)
				Font = New Font(b.FontFamily, DefaultFont.Size + value, b.Style)
			End Set
		End Property
		Public Property FontStyleDelta As FontStyle
			Get
				Return Font.Style
			End Get
			Set(value As FontStyle)
				Dim b = If(fFont, DefaultFont)
				Font = New Font(b, b.Style Or value)
			End Set
		End Property

		Public Function CalcTextSize(g As Graphics, text As String, width As Integer) As SizeF
			Return g.MeasureString(text, Font, width)
		End Function

		Public Function GetFont() As Font
			Return Font
		End Function
		''' <summary>
		''' The cache argument is ignored and each call makes a new SolidBrush that the caller then
		''' holds, whereas DevExpress takes the brush from the GraphicsCache.
		''' </summary>
		Public Function GetForeBrush(cache As Object) As Brush
			Return New SolidBrush(If(ForeColor.IsEmpty, SystemColors.ControlText, ForeColor))
		End Function

		''' <summary>
		''' Unlike DevExpress Assign, which copies the whole appearance, this copies neither
		''' GradientMode, ImageAlign nor the UseImage, UseBorderColor and UseImageAlign flags, so
		''' the target keeps its own values for those.
		''' </summary>
		Public Overridable Sub Assign(source As AppearanceObject)
			If source Is Nothing Then Return
			fFont = source.fFont : fBackColor = source.fBackColor : fForeColor = source.fForeColor
			fBackColor2 = source.fBackColor2 : fBorderColor = source.fBorderColor : fImage = source.fImage
			Options.UseFont = source.Options.UseFont : Options.UseBackColor = source.Options.UseBackColor
			Options.UseForeColor = source.Options.UseForeColor : Options.UseTextOptions = source.Options.UseTextOptions
			TextOptions.HAlignment = source.TextOptions.HAlignment : TextOptions.VAlignment = source.TextOptions.VAlignment
			TextOptions.WordWrap = source.TextOptions.WordWrap : TextOptions.Trimming = source.TextOptions.Trimming
			OnChanged()
		End Sub

		' Applies the kept values to a WinForms control.
		Public Sub ApplyTo(c As Control)
			If c Is Nothing Then Return
			If fFont IsNot Nothing Then c.Font = fFont
			If Not fBackColor.IsEmpty AndAlso Not fBackColor.A < 255 Then c.BackColor = fBackColor
			If Not fForeColor.IsEmpty Then c.ForeColor = fForeColor
		End Sub

		Public ReadOnly Property HAlignment As HorizontalAlignment
			Get
				Select Case TextOptions.HAlignment
					Case HorzAlignment.Center : Return HorizontalAlignment.Center
					Case HorzAlignment.Far : Return HorizontalAlignment.Right
					Case Else : Return HorizontalAlignment.Left
				End Select
			End Get
		End Property

		Protected Sub OnChanged()
			RaiseEvent Changed(Me, EventArgs.Empty)
		End Sub

		''' <summary>
		''' Only the font, back and fore colours and image are cleared; BackColor2, BorderColor, the
		''' text options and every Options flag keep their values, where DevExpress Reset restores
		''' all of them to defaults.
		''' </summary>
		Public Sub Reset()
			fFont = Nothing : fBackColor = Color.Empty : fForeColor = Color.Empty : fImage = Nothing
			OnChanged()
		End Sub

		Public Sub Dispose() Implements IDisposable.Dispose
		End Sub
	End Class

	Public Class AppearanceObjectEx
		Inherits AppearanceObject
	End Class

	Public Class SerializableAppearanceObject
		Inherits AppearanceObject
	End Class

	Partial Public Class AppearanceDefault
		Inherits AppearanceObject
	End Class
	' One bold copy of each font that painting asks for, rather than a new font at every paint.
	Friend Module BoldFonts
		Private ReadOnly Cache As New Dictionary(Of String, Font)
		Friend Function Bold(f As Font) As Font
			Dim key = f.Name & "|" & f.Size & "|" & f.Unit & "|" & f.Style
			SyncLock Cache
				Dim b As Font = Nothing
				If Not Cache.TryGetValue(key, b) Then
					b = New Font(f, f.Style Or FontStyle.Bold)
					Cache(key) = b
				End If
				Return b
			End SyncLock
		End Function
	End Module
End Namespace
