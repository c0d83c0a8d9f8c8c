' Stand-in for DevExpress.XtraRichEdit (not served here): RichEditControl on RichTextBox; RtfText/HtmlText/Text round-trip,
' the document's Title/Description travel in the RTF \info group; section headers, footers and page settings are kept.
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports DevExpress.XtraRichEdit.API.Native

Namespace DevExpress.Office
	Public Enum DocumentUnit
		Document
		Inch
		Millimeter
		Centimeter
		Point
	End Enum
End Namespace

Namespace DevExpress.Office.Utils
	' Conversions between DevExpress document units (1/300 inch), points, twips and centimetres.
	Public NotInheritable Class Units
		Public Shared Function DocumentsToCentimetersF(value As Single) As Single
			Return value / 300.0F * 2.54F
		End Function
		Public Shared Function PointsToDocumentsF(value As Single) As Single
			Return value * 300.0F / 72.0F
		End Function
		Public Shared Function TwipsToCentimetersF(value As Single) As Single
			Return value / 1440.0F * 2.54F
		End Function
		Public Shared Function CentimetersToDocumentsF(value As Single) As Single
			Return value / 2.54F * 300.0F
		End Function
	End Class
End Namespace

Namespace DevExpress.XtraRichEdit.Export
	<Flags>
	Public Enum DocumentPropertyNames
		None = 0
		Title = 1
		Subject = 2
		Keywords = 4
		Description = 8
		Author = 16
		All = 31
	End Enum
End Namespace

Namespace DevExpress.XtraRichEdit.API.Layout
	Public Enum LayoutType
		Page
		InlinePictureBox
		FloatingPicture
		PlainTextBox
	End Enum

	Public Class DocumentLayout
		' Layout elements are not computed by the stand-in.
		Public Function GetElement(position As DocumentPosition, type As LayoutType) As Object
			Return Nothing
		End Function
	End Class
End Namespace

Namespace DevExpress.XtraRichEdit.API.Native
	Public Enum ParagraphAlignment
		Left
		Right
		Center
		Justify
	End Enum
	Public Enum TabAlignmentType
		Left
		Center
		Right
		[Decimal]
	End Enum
	Public Enum TabLeaderType
		None
		Dots
		MiddleDots
		Hyphens
		Underline
		ThickLine
		EqualSign
	End Enum

	Public Class DocumentPosition
		Public Sub New(pos As Integer)
			Me.Position = pos
		End Sub
		Public ReadOnly Property Position As Integer
		Public Function ToInt() As Integer
			Return Position
		End Function
	End Class

	Public Class DocumentRange
		Public Sub New(start As Integer, length As Integer)
			Me.Start = New DocumentPosition(start)
			Me.End = New DocumentPosition(start + length)
			Me.Length = length
		End Sub
		Public ReadOnly Property Start As DocumentPosition
		Public ReadOnly Property [End] As DocumentPosition
		Public ReadOnly Property Length As Integer
	End Class

	Public Class ParagraphProperties
		Public Property Alignment As ParagraphAlignment?
		Public Property SpacingAfter As Single?
		Public Property SpacingBefore As Single?
		Public Property LeftIndent As Single?
	End Class

	Public Class TabInfo
		Public Property Leader As TabLeaderType
		Public Property Alignment As TabAlignmentType
		Public Property Position As Single
	End Class

	Public Class TabInfoCollection
		Inherits List(Of TabInfo)
	End Class

	Public Class Paragraph
		Friend Sub New(range As DocumentRange)
			Me.Range = range
		End Sub
		Public ReadOnly Property Range As DocumentRange
		Public ReadOnly Property Tabs As New TabInfoCollection
		Public Property Alignment As ParagraphAlignment
		''' <summary>
		''' The onlyOwnTabs argument is ignored, and tab stops, like Alignment, are only stored on
		''' this object; unlike DevExpress, nothing is applied to the RichTextBox text.
		''' </summary>
		Public Function BeginUpdateTabs(onlyOwnTabs As Boolean) As TabInfoCollection
			Dim t As New TabInfoCollection
			t.AddRange(Tabs)
			Return t
		End Function
		Public Sub EndUpdateTabs(tabs As TabInfoCollection)
			Me.Tabs.Clear()
			Me.Tabs.AddRange(tabs)
		End Sub
	End Class

	Public Class ParagraphCollection
		Implements IEnumerable(Of Paragraph)
		Private ReadOnly fOwner As SubDocument
		Private ReadOnly fKept As New Dictionary(Of Integer, Paragraph)
		Friend Sub New(owner As SubDocument)
			fOwner = owner
		End Sub
		Private Function Ranges() As List(Of DocumentRange)
			Dim text = fOwner.GetText()
			Dim l As New List(Of DocumentRange)
			Dim start = 0
			For i = 0 To text.Length - 1
				If text(i) = ControlChars.Lf Then
					l.Add(New DocumentRange(start, i - start))
					start = i + 1
				End If
			Next
			l.Add(New DocumentRange(start, text.Length - start))
			Return l
		End Function
		Default Public ReadOnly Property Item(index As Integer) As Paragraph
			Get
				Dim p As Paragraph = Nothing
				Dim r = Ranges()(index)
				If fKept.TryGetValue(r.Start.Position, p) Then Return p
				p = New Paragraph(r)
				fKept(r.Start.Position) = p
				Return p
			End Get
		End Property
		Public ReadOnly Property Count As Integer
			Get
				Return Ranges().Count
			End Get
		End Property
		' Adds an empty paragraph at the end.
		Public Function Append() As Paragraph
			fOwner.SetText(fOwner.GetText() & ControlChars.Lf)
			Return Item(Count - 1)
		End Function
		Public Function GetEnumerator() As IEnumerator(Of Paragraph) Implements IEnumerable(Of Paragraph).GetEnumerator
			Return Enumerable.Range(0, Count).Select(Function(i) Item(i)).GetEnumerator()
		End Function
		Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
			Return GetEnumerator()
		End Function
	End Class

	Public Class Field
		Friend Sub New(range As DocumentRange, code As String)
			Me.Range = range
			Me.Code = code
		End Sub
		Public ReadOnly Property Range As DocumentRange
		Public ReadOnly Property Code As String
		' Field results are not computed by the stand-in (as FieldCollection.Update): the code text stays.
		Public Sub Update()
		End Sub
	End Class

	Public Class FieldCollection
		Inherits List(Of Field)
		Private ReadOnly fOwner As SubDocument
		Friend Sub New(owner As SubDocument)
			fOwner = owner
		End Sub
		''' <summary>
		''' Field creation only records the range and its text as Code; the text itself is not
		''' turned into a field, whereas DevExpress makes the range a field with that text as its
		''' code.
		''' </summary>
		Public Function Create(range As DocumentRange) As Field
			Dim text = fOwner.GetText()
			Dim f As New Field(range, text.Substring(range.Start.Position, Math.Min(range.Length, text.Length - range.Start.Position)))
			Add(f)
			Return f
		End Function
		Public Function Create(start As DocumentPosition, code As String) As Field
			fOwner.InsertText(start, code)
			Return Create(New DocumentRange(start.Position, code.Length))
		End Function
		Public Sub Update()
		End Sub
	End Class

	Public Class DocumentImage
		Friend Sub New(range As DocumentRange, image As Image)
			Me.Range = range
			Me.Image = image
			' Size is always in centimetres at 96 dpi here, whatever Document.Unit is, while
			' DevExpress measures it in the document's unit.
			Size = New SizeF(image.Width / 96.0F * 2.54F, image.Height / 96.0F * 2.54F)
		End Sub
		Public ReadOnly Property Range As DocumentRange
		Public ReadOnly Property Image As Image
		Public Property Size As SizeF
		Public Property ScaleX As Single = 1
		Public Property ScaleY As Single = 1
	End Class

	Public Class DocumentImageCollection
		Inherits List(Of DocumentImage)
		Public Overloads Function Insert(pos As DocumentPosition, image As Image) As DocumentImage
			' The picture is only listed: it is never put into the control's text or shown, and
			' its one-character range is bookkeeping only.
			Dim i As New DocumentImage(New DocumentRange(pos.Position, 1), image)
			Add(i)
			Return i
		End Function
		''' <summary>
		''' Append records the image at position 0 in this stub, while DevExpress appends it at the
		''' end of the document.
		''' </summary>
		Public Function Append(image As Image) As DocumentImage
			Return Insert(New DocumentPosition(0), image)
		End Function
	End Class

	' A text part of a document (the body, a header or a footer) with its paragraphs, fields and images.
	Public Class SubDocument
		Private fText As String = ""
		Public Sub New()
			Paragraphs = New ParagraphCollection(Me)
			Fields = New FieldCollection(Me)
		End Sub
		Public ReadOnly Property Paragraphs As ParagraphCollection
		Public ReadOnly Property Fields As FieldCollection
		Public ReadOnly Property Images As New DocumentImageCollection
		Protected Friend Overridable Function GetText() As String
			Return fText
		End Function
		Protected Friend Overridable Sub SetText(value As String)
			fText = If(value, "")
		End Sub
		Public ReadOnly Property Range As DocumentRange
			Get
				Return New DocumentRange(0, GetText().Length)
			End Get
		End Property
		Public Function AppendText(text As String) As DocumentRange
			Dim start = GetText().Length
			SetText(GetText() & text)
			Return New DocumentRange(start, text.Length)
		End Function
		Public Function InsertText(pos As DocumentPosition, text As String) As DocumentRange
			Dim t = GetText()
			Dim p = Math.Max(0, Math.Min(pos.Position, t.Length))
			SetText(t.Insert(p, text))
			Return New DocumentRange(p, text.Length)
		End Function
		Public Sub Delete(range As DocumentRange)
			Dim t = GetText()
			Dim s = Math.Max(0, Math.Min(range.Start.Position, t.Length))
			SetText(t.Remove(s, Math.Min(range.Length, t.Length - s)))
			Fields.RemoveAll(Function(f) f.Range.Start.Position >= s AndAlso f.Range.Start.Position < s + range.Length)
			Images.RemoveAll(Function(i) i.Range.Start.Position >= s AndAlso i.Range.Start.Position < s + range.Length)
		End Sub
		Public Function BeginUpdateParagraphs(range As DocumentRange) As ParagraphProperties
			Return New ParagraphProperties()
		End Function
		''' <summary>
		''' EndUpdateParagraphs is empty in this stub, so the alignment, spacing and indent set on
		''' the returned ParagraphProperties are dropped; DevExpress applies them to the paragraphs
		''' in the range.
		''' </summary>
		Public Sub EndUpdateParagraphs(properties As ParagraphProperties)
		End Sub
		Public Function GetText(range As DocumentRange) As String
			Dim t = GetText()
			Dim s = Math.Max(0, Math.Min(range.Start.Position, t.Length))
			Return t.Substring(s, Math.Min(range.Length, t.Length - s))
		End Function
	End Class

	''' <summary>
	''' Margins and offsets are only stored; the RichTextBox ignores them, as it ignores the page
	''' size and the header and footer text.
	''' </summary>
	Public Class SectionMargins
		Public Property Left As Single
		Public Property Right As Single
		Public Property Top As Single
		Public Property Bottom As Single
		Public Property HeaderOffset As Single
		Public Property FooterOffset As Single
	End Class

	Public Class SectionPage
		Private ReadOnly fOwner As Document
		Friend Sub New(owner As Document)
			fOwner = owner
		End Sub
		Public Property PaperKind As System.Drawing.Printing.PaperKind = System.Drawing.Printing.PaperKind.A4
		Public Property Landscape As Boolean
		' Page width in the control's unit.
		Public ReadOnly Property Width As Single
			Get
				Return fOwner.FromCentimeters(If(Landscape, HeightCm(), WidthCm()))
			End Get
		End Property
		Public ReadOnly Property Height As Single
			Get
				Return fOwner.FromCentimeters(If(Landscape, WidthCm(), HeightCm()))
			End Get
		End Property
		Private Function WidthCm() As Single
			Select Case PaperKind
				Case System.Drawing.Printing.PaperKind.Letter, System.Drawing.Printing.PaperKind.Legal : Return 21.59F
				Case System.Drawing.Printing.PaperKind.A3 : Return 29.7F
				Case System.Drawing.Printing.PaperKind.A5 : Return 14.8F
				' Paper kinds other than Letter, Legal, A3 and A5 get A4 dimensions in this stub.
				Case Else : Return 21.0F
			End Select
		End Function
		Private Function HeightCm() As Single
			Select Case PaperKind
				Case System.Drawing.Printing.PaperKind.Letter : Return 27.94F
				Case System.Drawing.Printing.PaperKind.Legal : Return 35.56F
				Case System.Drawing.Printing.PaperKind.A3 : Return 42.0F
				Case System.Drawing.Printing.PaperKind.A5 : Return 21.0F
				Case Else : Return 29.7F
			End Select
		End Function
	End Class

	Public Class Section
		Friend Sub New(owner As Document)
			Page = New SectionPage(owner)
		End Sub
		Public ReadOnly Property Margins As New SectionMargins
		Public ReadOnly Property Page As SectionPage
		Public ReadOnly Property Header As New SubDocument
		Public ReadOnly Property Footer As New SubDocument
		Public Function BeginUpdateHeader() As SubDocument
			Return Header
		End Function
		Public Sub EndUpdateHeader(document As SubDocument)
		End Sub
		Public Function BeginUpdateFooter() As SubDocument
			Return Footer
		End Function
		Public Sub EndUpdateFooter(document As SubDocument)
		End Sub
	End Class

	Public Class DocumentCustomProperties
		Private ReadOnly fValues As New Dictionary(Of String, Object)
		Public ReadOnly Property Names As IList(Of String)
			Get
				Return fValues.Keys.ToList()
			End Get
		End Property
		Default Public Property Item(name As String) As Object
			Get
				Return If(fValues.ContainsKey(name), fValues(name), Nothing)
			End Get
			Set(value As Object)
				fValues(name) = value
			End Set
		End Property
	End Class

	Public Class DocumentProperties
		Public Property Title As String = ""
		Public Property Description As String = ""
		Public Property Subject As String = ""
		Public Property Keywords As String = ""
		Public Property Author As String = ""
		Public ReadOnly Property CustomProperties As New DocumentCustomProperties
	End Class

	' The body of a RichEditControl: its text is the control's text.
	Public Class Document
		Inherits SubDocument
		Private ReadOnly fOwner As RichEditControl
		Friend Sub New(owner As RichEditControl)
			fOwner = owner
			Sections = New List(Of Section) From {New Section(Me)}
		End Sub
		Public ReadOnly Property DocumentProperties As New DocumentProperties
		Public ReadOnly Property Sections As List(Of Section)
		Public Property Unit As Office.DocumentUnit
			Get
				Return fOwner.Unit
			End Get
			Set(value As Office.DocumentUnit)
				fOwner.Unit = value
			End Set
		End Property
		Protected Friend Overrides Function GetText() As String
			Return fOwner.PlainText.Replace(vbCrLf, vbLf)
		End Function
		Protected Friend Overrides Sub SetText(value As String)
			fOwner.PlainText = value
		End Sub
		Public Property Text As String
			Get
				Return fOwner.PlainText
			End Get
			Set(value As String)
				fOwner.PlainText = value
			End Set
		End Property
		Public Property RtfText As String
			Get
				Return fOwner.RtfText
			End Get
			Set(value As String)
				fOwner.RtfText = value
			End Set
		End Property
		Public Property HtmlText As String
			Get
				Return fOwner.HtmlText
			End Get
			Set(value As String)
				fOwner.HtmlText = value
			End Set
		End Property
		Public Function GetSection(pos As DocumentPosition) As Section
			' This stub always returns the first and only section, whatever the position, while
			' DevExpress returns the section that contains the position.
			Return Sections(0)
		End Function
		Public Sub BeginUpdate()
		End Sub
		Public Sub EndUpdate()
		End Sub
		Friend Function FromCentimeters(cm As Single) As Single
			Select Case Unit
				Case Office.DocumentUnit.Centimeter : Return cm
				Case Office.DocumentUnit.Millimeter : Return cm * 10
				Case Office.DocumentUnit.Inch : Return cm / 2.54F
				Case Office.DocumentUnit.Point : Return cm / 2.54F * 72
				Case Else : Return Office.Utils.Units.CentimetersToDocumentsF(cm)
			End Select
		End Function
	End Class
End Namespace

Namespace DevExpress.XtraRichEdit
	Public Enum RichEditViewType
		PrintLayout
		Draft
		Simple
	End Enum
	Public Enum DocumentLayoutUnit
		Document
		Twip
		Pixel
	End Enum

	Public Class HyperlinkOptions
		Public Property ModifierKeys As Keys = Keys.Control
	End Class
	Public Class RtfExportOptions
		''' <summary>
		''' ExportedDocumentProperties is ignored: the RtfText getter writes Title and Description
		''' whenever either is set, and never writes Subject, Keywords, Author or custom properties.
		''' In DevExpress this option chooses which properties are exported.
		''' </summary>
		Public Property ExportedDocumentProperties As Export.DocumentPropertyNames
	End Class
	Public Class ExportOptions
		Public ReadOnly Property Rtf As New RtfExportOptions
	End Class
	Public Class RichEditControlOptions
		Public ReadOnly Property Hyperlinks As New HyperlinkOptions
		Public ReadOnly Property Export As New ExportOptions
	End Class
	Public Class RichEditView
		Public Property Padding As Padding
	End Class
	Public Class RichEditViews
		Public ReadOnly Property SimpleView As New RichEditView
		Public ReadOnly Property PrintLayoutView As New RichEditView
		Public ReadOnly Property DraftView As New RichEditView
	End Class

	Public Class RichEditControl
		Inherits RichTextBox
		Private fLoading As Boolean

		Public Sub New()
			Document = New Document(Me)
			BorderStyle = BorderStyle.None
		End Sub
		Public ReadOnly Property Document As Document
		Public ReadOnly Property Options As New RichEditControlOptions
		Public ReadOnly Property Views As New RichEditViews
		Public ReadOnly Property DocumentLayout As New API.Layout.DocumentLayout
		''' <summary>
		''' ActiveViewType, LayoutUnit, Views, MenuManager and Options.Hyperlinks are only stored;
		''' the RichTextBox has a single view and ignores them.
		''' </summary>
		Public Property ActiveViewType As RichEditViewType
		Public Property LayoutUnit As DocumentLayoutUnit
		Public Property Unit As Office.DocumentUnit
		Public Property MenuManager As Object

		Public Event DocumentLoaded As EventHandler
		Public Event RtfTextChanged As EventHandler
		Public Event HtmlTextChanged As EventHandler
		Public Event ContentChanged As EventHandler

		Friend Property PlainText As String
			Get
				Return MyBase.Text
			End Get
			Set(value As String)
				MyBase.Text = If(value, "")
			End Set
		End Property

		' RTF of the content with the document's Title/Description in an \info group.
		Public Property RtfText As String
			Get
				Dim rtf = MyBase.Rtf
				Dim p = Document.DocumentProperties
				If p.Title = "" AndAlso p.Description = "" Then Return rtf
				Dim info = "{\info" & If(p.Title = "", "", "{\title " & RtfEscape(p.Title) & "}") & If(p.Description = "", "", "{\doccomm " & RtfEscape(p.Description) & "}") & "}"
				Dim m = Regex.Match(rtf, "\{\\fonttbl(?:[^{}]|\{[^{}]*\})*\}")
				Dim at = If(m.Success, m.Index + m.Length, Math.Max(0, rtf.IndexOf("\rtf1", StringComparison.Ordinal) + 5))
				Return rtf.Insert(at, info)
			End Get
			Set(value As String)
				LoadContent(Sub()
								Dim p = Document.DocumentProperties
								p.Title = "" : p.Description = ""
								Dim v = If(value, "")
								Dim info = Regex.Match(v, "\{\\info((?:[^{}]|\{[^{}]*\})*)\}")
								If info.Success Then
									p.Title = RtfUnescape(Regex.Match(info.Value, "\{\\title ([^}]*)\}").Groups(1).Value)
									p.Description = RtfUnescape(Regex.Match(info.Value, "\{\\doccomm ([^}]*)\}").Groups(1).Value)
									v = v.Remove(info.Index, info.Length)
								End If
								If v.TrimStart().StartsWith("{\rtf", StringComparison.Ordinal) Then
									MyBase.Rtf = v
								Else
									MyBase.Text = v
								End If
							End Sub)
			End Set
		End Property

		' Simple HTML of the text (paragraphs as <br>); set: the text of the HTML with its tags removed.
		Public Property HtmlText As String
			Get
				Dim enc = Net.WebUtility.HtmlEncode(MyBase.Text).Replace(vbLf, "<br>" & vbLf).Replace(vbCr, "")
				Return "<html><body>" & enc & "</body></html>"
			End Get
			Set(value As String)
				LoadContent(Sub()
								Dim s = If(value, "")
								s = Regex.Replace(s, "<(script|style|head)[^>]*>.*?</\1>", "", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
								s = Regex.Replace(s, "\s*\r?\n\s*", " ")
								s = Regex.Replace(s, "<(br|/p|/div|/li|/tr|/h[1-6])\s*/?>", vbLf, RegexOptions.IgnoreCase)
								s = Regex.Replace(s, "<[^>]+>", "")
								MyBase.Text = Net.WebUtility.HtmlDecode(s).Trim()
							End Sub)
			End Set
		End Property

		Private Sub LoadContent(load As Action)
			fLoading = True
			Try
				load()
			Finally
				fLoading = False
			End Try
			RaiseEvent DocumentLoaded(Me, EventArgs.Empty)
			RaiseEvent RtfTextChanged(Me, EventArgs.Empty)
			RaiseEvent HtmlTextChanged(Me, EventArgs.Empty)
		End Sub

		Protected Overrides Sub OnTextChanged(e As EventArgs)
			MyBase.OnTextChanged(e)
			If fLoading Then Return
			RaiseEvent ContentChanged(Me, EventArgs.Empty)
			RaiseEvent RtfTextChanged(Me, EventArgs.Empty)
			RaiseEvent HtmlTextChanged(Me, EventArgs.Empty)
		End Sub

		Private Shared Function RtfEscape(s As String) As String
			Dim sb As New Text.StringBuilder
			For Each c In s
				Select Case c
					Case "\"c, "{"c, "}"c : sb.Append("\"c).Append(c)
					Case Else
						If AscW(c) > 127 Then sb.Append("\u" & AscW(c).ToString() & "?") Else sb.Append(c)
				End Select
			Next
			Return sb.ToString()
		End Function
		Private Shared Function RtfUnescape(s As String) As String
			s = Regex.Replace(s, "\\u(-?\d+)\??", Function(m) ChrW(CInt(m.Groups(1).Value) And &HFFFF).ToString())
			Return Regex.Replace(s, "\\([\\{}])", "$1")
		End Function
	End Class
End Namespace
