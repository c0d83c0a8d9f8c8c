Imports DevExpress.Utils.Svg

Namespace Resources

	''' <summary>The program's images. The artwork is not part of this tree, so each is a blank placeholder
	''' (a transparent bitmap, an empty SvgImage or a transparent icon) of the size its name gives.</summary>
	Public NotInheritable Class Images

		''' <summary>
		''' Private, so no instance can be made; every member is shared.
		''' </summary>
		Private Sub New()
		End Sub

		''' <summary>
		''' Builds a new square bitmap of size pixels on each call, 16 unless given: Info24 passes
		''' 24 and Material32 passes 32, giving 24x24 and 32x32. The Graphics is disposed here, but
		''' the bitmap goes to the caller, who then owns it.
		''' </summary>
		Private Shared Function Blank(Optional size As Integer = 16) As Bitmap
			' Format32bppArgb keeps an alpha channel; without one, the cleared pixels could not be
			' transparent.
			Dim bmp As New Bitmap(size, size, Imaging.PixelFormat.Format32bppArgb)
			Using g = Graphics.FromImage(bmp)
				' Sets every pixel to alpha 0 explicitly rather than relying on what a new bitmap
				' holds at first.
				g.Clear(Color.Transparent)
			End Using
			Return bmp
		End Function

		''' <summary>
		''' Returns a new empty SvgImage on each call, so no two properties share an instance, and
		''' one read is unaffected by what a caller does with another.
		''' </summary>
		Private Shared Function Svg() As SvgImage
			Return New SvgImage()
		End Function

		''' <summary>A transparent 16x16 icon, written as an .ico (one 32-bit BMP entry with an empty mask).</summary>
		Private Shared Function BlankIcon() As Icon
			' The directory entry stores width and height as single bytes, and CByte below throws
			' above 255.
			Const size As Integer = 16
			' pixelBytes = 16 * 16 * 4 = 1024, four bytes (BGRA) per pixel. maskBytes = 16 rows of
			' 4 bytes = 64, because each 1-bit mask row of 16 pixels is padded to a 32-bit
			' boundary; this holds for widths up to 32.
			Dim pixelBytes = size * size * 4, maskBytes = size * 4
			Using ms As New IO.MemoryStream, w As New IO.BinaryWriter(ms)
				' Icon directory: reserved 0, type 1 for an icon, and a count of one image.
				w.Write(CShort(0)) : w.Write(CShort(1)) : w.Write(CShort(1))
				' Directory entry: width and height 16, colour count 0 because there is no
				' palette, and a reserved 0.
				w.Write(CByte(size)) : w.Write(CByte(size)) : w.Write(CByte(0)) : w.Write(CByte(0))
				' Entry continued: 1 plane, 32 bits per pixel, the image length 40 + 1024 + 64 =
				' 1128, and its offset 22, which is the 6-byte directory plus this 16-byte entry.
				w.Write(CShort(1)) : w.Write(CShort(32)) : w.Write(40 + pixelBytes + maskBytes) : w.Write(22)
				' BITMAPINFOHEADER: its own size 40, width 16, height 32 because an icon bitmap
				' counts the colour rows and the mask rows together, 1 plane, 32 bits.
				w.Write(40) : w.Write(size) : w.Write(size * 2) : w.Write(CShort(1)) : w.Write(CShort(32))
				' No compression, an image size of 1088 (pixels plus mask), then zero resolution
				' and zero palette counts.
				w.Write(0) : w.Write(pixelBytes + maskBytes) : w.Write(0) : w.Write(0) : w.Write(0) : w.Write(0)
				' All-zero pixel bytes, so every pixel has alpha 0.
				w.Write(New Byte(pixelBytes - 1) {})
				' Every AND-mask bit is set, which marks each pixel as showing what lies behind
				' it.
				w.Write(Enumerable.Repeat(CByte(&HFF), maskBytes).ToArray())
				' Rewinds so the icon is read from the directory rather than from the end, where
				' writing left the position.
				ms.Position = 0
				' The Icon is built while the stream is still open; the writer and stream are
				' disposed only after the return value is taken.
				Return New Icon(ms)
			End Using
		End Function

#Region "Icons"
		''' <summary>
		''' Each get builds a new Icon, so two reads give different objects and comparing them by
		''' reference fails; the caller owns and disposes what it receives.
		''' </summary>
		Public Shared ReadOnly Property BMS_Icon As Icon
			Get
				Return BlankIcon()
			End Get
		End Property
		Public Shared ReadOnly Property belnoRexBMS_Demo As Icon
			Get
				Return BlankIcon()
			End Get
		End Property
		Public Shared ReadOnly Property belnoRexIconBug As Icon
			Get
				Return BlankIcon()
			End Get
		End Property
		Public Shared ReadOnly Property Gear As Icon
			Get
				Return BlankIcon()
			End Get
		End Property
#End Region

#Region "Bitmaps"
		''' <summary>
		''' Each bitmap getter calls Blank again, so every read allocates a fresh image that holds
		''' its resources until disposed; reading a property inside a loop allocates on every pass.
		''' </summary>
		Public Shared ReadOnly Property Account16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property AccountAdd16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property Add16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property Address16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property Agreement16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property AgreementMonitor16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property ArrowDown16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property ArrowLeft16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property Attachment16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property BMS_Icon_16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property belnoRexBMSDemo16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property belnoRexIconBug161 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property Calendar16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property ClientAdd16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property Contact16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property Copy16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property Dealer16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property DealerAdd16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property Delete16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property Export16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property Gear16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property Import16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property Important16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property Info16 As Image
			Get
				Return Blank()
			End Get
		End Property
		''' <summary>
		''' Passes 24 to get a 24x24 bitmap instead of the 16 default.
		''' </summary>
		Public Shared ReadOnly Property Info24 As Image
			Get
				Return Blank(24)
			End Get
		End Property
		Public Shared ReadOnly Property Lock16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property Map16 As Image
			Get
				Return Blank()
			End Get
		End Property
		''' <summary>
		''' Passes 32 for a 32x32 bitmap; MaterialAdd16 below stays at 16.
		''' </summary>
		Public Shared ReadOnly Property Material32 As Image
			Get
				Return Blank(32)
			End Get
		End Property
		Public Shared ReadOnly Property MaterialAdd16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property Mobile16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property Note16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property OkAll16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property Project16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property QuoteTool16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property Remove16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property Report16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property Service16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property Status16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property Task16 As Image
			Get
				Return Blank()
			End Get
		End Property
		Public Shared ReadOnly Property Test16 As Image
			Get
				Return Blank()
			End Get
		End Property
#End Region

#Region "Svg"
		''' <summary>
		''' Every SVG getter returns a new empty SvgImage from Svg, so each read is a separate
		''' object.
		''' </summary>
		Public Shared ReadOnly Property AccountsSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property AddSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property AnnouncementGeneralTypeSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property AnnouncementSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property AttachmentSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property BMSIcon As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property BraledorLogoSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property CancelSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property CopySvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property DealerPaymentSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property DocumentPDFSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property DocumentXLSXSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property ElteraLogoSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property EntitySvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property FavoriteAddSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property FavoriteSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property HealthSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property InterestLevelSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property LockSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property MobileSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property MultiplierSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property NBNTextLogoSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property OkSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property OverlayCircleSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property PartnerHubSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property RefreshSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property RemoveSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property SaleChartSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property SaleOpportunitySvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property SaleSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property SaveSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property TaskSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property TbsdLogoSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property Tbsdp2pSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property TelstraLogoSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property UserSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property VendorServiceQualificationSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property ReferencesSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property ReminderSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
		Public Shared ReadOnly Property VendorServiceSvg As SvgImage
			Get
				Return Svg()
			End Get
		End Property
#End Region

	End Class

	''' <summary>Marks drawn over an icon by SvgImage.AddOverlay.</summary>
	Public Enum OverlayTypeEnum
		''' <summary>
		''' Values follow declaration order from 0: Add is 0, Add_Thin 1, Add_Circle 2, and so on up
		''' to MessageRead 10. A value stored as a number changes meaning if members are reordered
		''' or inserted.
		''' </summary>
		Add
		Add_Thin
		Add_Circle
		Plus
		Find
		Open
		Remove
		NewElement
		Page
		''' <summary>
		''' Bracketed because Error is a Visual Basic keyword; its value is 9.
		''' </summary>
		[Error]
		MessageRead
	End Enum

End Namespace
