' Stand-in for DevExpress.Utils image holders (not served here): ImageCollection, SvgImage (blank), image options.
Imports System.ComponentModel

Namespace DevExpress.Utils.Svg
	' An SVG image: the stand-in keeps the source bytes and renders a blank placeholder.
	<Serializable>
	Public Class SvgImage
		Implements ICloneable
		Private ReadOnly fData As Byte()

		Public Sub New()
			fData = New Byte() {}
		End Sub
		Public Sub New(stream As IO.Stream)
			Using ms As New IO.MemoryStream()
				stream.CopyTo(ms)
				fData = ms.ToArray()
			End Using
		End Sub

		Public Shared Function FromStream(stream As IO.Stream) As SvgImage
			Return New SvgImage(stream)
		End Function
		Public Shared Function FromFile(path As String) As SvgImage
			Using f = IO.File.OpenRead(path)
				Return New SvgImage(f)
			End Using
		End Function

		Public Property Width As Double = 16
		Public Property Height As Double = 16

		Public Function Render(palette As Object, Optional scale As Double = 1) As Image
			Return New Bitmap(CInt(Math.Max(1, Width * scale)), CInt(Math.Max(1, Height * scale)))
		End Function

		Public Function Clone() As Object Implements ICloneable.Clone
			Using ms As New IO.MemoryStream(fData)
				Return New SvgImage(ms) With {.Width = Width, .Height = Height}
			End Using
		End Function

		' A copy whose elements are recoloured by action: it sees each element (StyleName = its class) and puts
		' the values to change in the table ("Fill", "StyleName"; an empty StyleName removes the class).
		Public Function Clone(action As Action(Of SvgElement, Hashtable)) As SvgImage
			If fData.Length = 0 Then Return CType(Clone(), SvgImage)
			Dim doc = XDocument.Load(New IO.MemoryStream(fData))
			For Each el In doc.Descendants()
				Dim table As New Hashtable
				action(New SvgElement With {.StyleName = If(el.Attribute("class")?.Value, "")}, table)
				If table.ContainsKey("Fill") Then el.SetAttributeValue("fill", table("Fill"))
				If table.ContainsKey("StyleName") Then el.SetAttributeValue("class", If(String.IsNullOrEmpty(CStr(table("StyleName"))), Nothing, table("StyleName")))
			Next
			Dim ms As New IO.MemoryStream()
			doc.Save(ms)
			ms.Position = 0
			Return New SvgImage(ms) With {.Width = Width, .Height = Height}
		End Function
	End Class
End Namespace

Namespace DevExpress.Utils
	Public Class ImageOptions
		Private fImage As Image
		Private fSvgImage As Svg.SvgImage
		Private fSvgBitmap As Image
		Public Event Changed As EventHandler

		Public Property Image As Image
			Get
				Return fImage
			End Get
			Set(value As Image)
				fImage = value
				RaiseEvent Changed(Me, EventArgs.Empty)
			End Set
		End Property
		Public Property SvgImage As Svg.SvgImage
			Get
				Return fSvgImage
			End Get
			Set(value As Svg.SvgImage)
				' A designer image whose resource is missing arrives as Nothing: keep a blank placeholder.
				fSvgImage = If(value, New Svg.SvgImage())
				fSvgBitmap = Nothing
				RaiseEvent Changed(Me, EventArgs.Empty)
			End Set
		End Property
		Public Property SvgImageSize As Size
		Public Property ImageIndex As Integer = -1
		Public Property Images As Object
		Public Property LargeImage As Image
		Public Property LargeImageIndex As Integer = -1
		Public Property AllowGlyphSkinning As DefaultBoolean = DefaultBoolean.Default
		Public Property EnableTransparency As Boolean

		' The image to draw: the bitmap, else the image-list entry, else a blank placeholder for an SVG.
		Public Function GetImage() As Image
			If fImage IsNot Nothing Then Return fImage
			Dim ic = TryCast(Images, ImageCollection)
			If ic IsNot Nothing AndAlso ImageIndex >= 0 AndAlso ImageIndex < ic.Images.Count Then Return ic.Images(ImageIndex)
			If fSvgImage IsNot Nothing Then
				Dim s = If(SvgImageSize.IsEmpty, New Size(16, 16), SvgImageSize)
				If fSvgBitmap Is Nothing OrElse fSvgBitmap.Size <> s Then fSvgBitmap = New Bitmap(s.Width, s.Height)
				Return fSvgBitmap
			End If
			Return Nothing
		End Function
	End Class

	Public Class ImageCollectionImageOptions
		Inherits ImageOptions
	End Class

	' Holds designer image streams; the stand-in cannot decode them (the named images are blank placeholders).
	<Serializable>
	Public Class ImageCollectionStreamer
	End Class

	Public Class ImageCollectionImages
		Inherits List(Of Image)
		Private ReadOnly fKeys As New Dictionary(Of Integer, String)
		' The designer names its images; their stream can't be decoded here, so each is a blank placeholder.
		Public Sub SetKeyName(index As Integer, name As String)
			Do While Count <= index
				MyBase.Add(New Bitmap(16, 16))
			Loop
			fKeys(index) = name
		End Sub
		Public Overloads Function Add(image As Image, name As String) As Integer
			MyBase.Add(image)
			fKeys(Count - 1) = name
			Return Count - 1
		End Function
		Public Overloads Default ReadOnly Property Item(name As String) As Image
			Get
				For Each kv In fKeys
					If kv.Value = name AndAlso kv.Key < Count Then Return Me(kv.Key)
				Next
				Return Nothing
			End Get
		End Property
	End Class

	Public Class ImageCollection
		Inherits Component
		Implements ISupportInitialize
		Public Sub New()
		End Sub
		Public Sub New(container As IContainer)
			container?.Add(Me)
		End Sub
		Public ReadOnly Property Images As New ImageCollectionImages
		Public Property ImageStream As ImageCollectionStreamer
		Public Property ImageSize As New Size(16, 16)
		Public Sub AddImage(image As Image)
			Images.Add(image)
		End Sub
		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub
	End Class

	Public Class SvgImageCollection
		Inherits Component
		Implements ISupportInitialize
		Private ReadOnly fItems As New List(Of KeyValuePair(Of String, Svg.SvgImage))
		Public Sub New()
		End Sub
		Public Sub New(container As IContainer)
			container?.Add(Me)
		End Sub
		Public Sub Add(name As String, image As Svg.SvgImage)
			fItems.Add(New KeyValuePair(Of String, Svg.SvgImage)(name, image))
		End Sub
		Public Sub Add(name As String, resourceName As String)
			fItems.Add(New KeyValuePair(Of String, Svg.SvgImage)(name, New Svg.SvgImage()))
		End Sub
		Default Public ReadOnly Property Item(index As Integer) As Svg.SvgImage
			Get
				Return fItems(index).Value
			End Get
		End Property
		Default Public ReadOnly Property Item(name As String) As Svg.SvgImage
			Get
				Return fItems.FirstOrDefault(Function(kv) kv.Key = name).Value
			End Get
		End Property
		Public ReadOnly Property Count As Integer
			Get
				Return fItems.Count
			End Get
		End Property
		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub
	End Class
End Namespace
