' Stand-in for DevExpress XtraEditors forms and containers (not served here): XtraForm, XtraUserControl, XtraMessageBox,
' XtraInputBox, XtraDialog, LabelControl, SimpleButton, DropDownButton, PanelControl, GroupControl, SeparatorControl,
' XtraScrollableControl, SplitContainerControl, SplitterControl, SidePanel, each on the nearest WinForms control.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors
	Public Enum LabelAutoSizeMode
		[Default]
		None
		Horizontal
		Vertical
		Both
	End Enum
	Public Enum ImageAlignToText
		None
		LeftTop
		LeftCenter
		LeftBottom
		RightTop
		RightCenter
		RightBottom
		TopLeft
		TopCenter
		TopRight
		BottomLeft
		BottomCenter
		BottomRight
	End Enum
	Public Enum LineLocation
		[Default]
		Top
		Center
		Bottom
		Left
		Right
	End Enum
	Public Enum DropDownArrowStyle
		[Default]
		Show
		SplitButton
		Hide
	End Enum
	Public Enum SplitPanelVisibility
		Both
		Panel1
		Panel2
	End Enum
	Public Enum SplitFixedPanel
		None
		Panel1
		Panel2
	End Enum
	Public Enum MessageBeepSound
		None
		Asterisk
		Beep
		Exclamation
		Hand
		Information
		Question
		[Stop]
		Warning
	End Enum

	Public Class FormIconOptions
		Public Property Icon As Icon
		Public Property Image As Image
		Public Property SvgImage As Utils.Svg.SvgImage
		Public Property ShowIcon As Boolean = True
	End Class

	Public Class XtraForm
		Inherits Form
		Public Sub New()
			AddHandler IconOptions.Changed, Sub() If IconOptions.Icon IsNot Nothing Then Icon = IconOptions.Icon
		End Sub
		Public ReadOnly Property IconOptions As New XtraFormIconOptions
		Public ReadOnly Property LookAndFeel As New LookAndFeel.UserLookAndFeel
		Public ReadOnly Property Appearance As New AppearanceObject
		Public Property AllowFormSkin As Boolean = True
		Public Property ShowMdiChildCaptionInParentTitle As Boolean
		Public Property FormBorderEffect As Integer
		Public Property HtmlText As String
		Protected Overrides Sub OnLoad(e As EventArgs)
			Appearance.ApplyTo(Me)
			MyBase.OnLoad(e)
		End Sub
	End Class

	Public Class XtraFormIconOptions
		Inherits FormIconOptions
		Private fIcon As Icon
		Public Event Changed As EventHandler
		Public Shadows Property Icon As Icon
			Get
				Return fIcon
			End Get
			Set(value As Icon)
				fIcon = value
				RaiseEvent Changed(Me, EventArgs.Empty)
			End Set
		End Property
	End Class

	Public Class XtraUserControl
		Inherits UserControl
		Public ReadOnly Property LookAndFeel As New LookAndFeel.UserLookAndFeel
		Public ReadOnly Property Appearance As New AppearanceObject
		Protected Overrides Sub OnLoad(e As EventArgs)
			Appearance.ApplyTo(Me)
			MyBase.OnLoad(e)
		End Sub
	End Class

	Public Class XtraMessageBoxArgs
		Public Sub New()
		End Sub
		Public Sub New(owner As IWin32Window, text As String, caption As String, buttons As DialogResult(), icon As Icon, defaultButtonIndex As Integer)
			Me.Owner = owner : Me.Text = text : Me.Caption = caption : Me.Buttons = buttons : Me.Icon = icon : Me.DefaultButtonIndex = defaultButtonIndex
		End Sub
		Public Property Owner As IWin32Window
		Public Property Text As String = ""
		Public Property Caption As String = ""
		Public Property Buttons As DialogResult() = {DialogResult.OK}
		Public Property Icon As Icon
		Public Property DefaultButtonIndex As Integer
		Public Property MessageBeepSound As MessageBeepSound
		Public Property AllowHtmlText As DefaultBoolean = DefaultBoolean.Default
		Public Property AutoCloseOptions As Object
	End Class

	Public NotInheritable Class XtraMessageBox
		''' <summary>
		''' Neither flag is read here, and every Show strips tags from the text. DevExpress shows
		''' tags as literal text when HTML is off and formats them when it is on.
		''' </summary>
		Public Shared Property AllowHtmlText As Boolean
		Public Shared Property SmartTextWrap As Boolean

		Public Shared Function Show(text As String) As DialogResult
			Return MessageBox.Show(Plain(text))
		End Function
		Public Shared Function Show(text As String, caption As String) As DialogResult
			Return MessageBox.Show(Plain(text), caption)
		End Function
		Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons) As DialogResult
			Return MessageBox.Show(Plain(text), caption, buttons)
		End Function
		Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
			Return MessageBox.Show(Plain(text), caption, buttons, icon)
		End Function
		Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon, defaultButton As MessageBoxDefaultButton) As DialogResult
			Return MessageBox.Show(Plain(text), caption, buttons, icon, defaultButton)
		End Function
		''' <summary>
		''' The allowHtmlText argument is ignored here. The text is stripped of tags as in the other
		''' overloads, unlike DevExpress, which formats it as HTML when the argument is True.
		''' </summary>
		Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon, allowHtmlText As DefaultBoolean) As DialogResult
			Return MessageBox.Show(Plain(text), caption, buttons, icon)
		End Function
		Public Shared Function Show(owner As IWin32Window, text As String) As DialogResult
			Return MessageBox.Show(owner, Plain(text))
		End Function
		Public Shared Function Show(owner As IWin32Window, text As String, caption As String) As DialogResult
			Return MessageBox.Show(owner, Plain(text), caption)
		End Function
		Public Shared Function Show(owner As IWin32Window, text As String, caption As String, buttons As MessageBoxButtons) As DialogResult
			Return MessageBox.Show(owner, Plain(text), caption, buttons)
		End Function
		Public Shared Function Show(owner As IWin32Window, text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
			Return MessageBox.Show(owner, Plain(text), caption, buttons, icon)
		End Function
		Public Shared Function Show(owner As IWin32Window, text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon, defaultButton As MessageBoxDefaultButton) As DialogResult
			Return MessageBox.Show(owner, Plain(text), caption, buttons, icon, defaultButton)
		End Function

		' A message box with the buttons the args list, the args' default button focused.
		Public Shared Function Show(args As XtraMessageBoxArgs) As DialogResult
			' Only Caption, Icon, Text, Buttons, DefaultButtonIndex and Owner are used.
			' AutoCloseOptions and MessageBeepSound are ignored, unlike DevExpress, which can
			' close the box on its own after a delay and play the chosen sound. The button
			' captions are the enum names, such as "OK" and "Yes".
			Using f As New Form With {.Text = args.Caption, .FormBorderStyle = FormBorderStyle.FixedDialog, .MinimizeBox = False, .MaximizeBox = False,
				.StartPosition = FormStartPosition.CenterParent, .ShowInTaskbar = False, .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .Padding = New Padding(12)}
				Dim table As New TableLayoutPanel With {.AutoSize = True, .ColumnCount = 2, .RowCount = 2, .Dock = DockStyle.Fill}
				If args.Icon IsNot Nothing Then table.Controls.Add(New PictureBox With {.Image = args.Icon.ToBitmap(), .SizeMode = PictureBoxSizeMode.AutoSize}, 0, 0)
				table.Controls.Add(New Label With {.Text = Plain(args.Text), .AutoSize = True, .MaximumSize = New Size(500, 0), .Margin = New Padding(8)}, 1, 0)
				Dim row As New FlowLayoutPanel With {.AutoSize = True, .FlowDirection = FlowDirection.RightToLeft, .Dock = DockStyle.Fill}
				Dim buttons = If(args.Buttons, {DialogResult.OK})
				For i = buttons.Length - 1 To 0 Step -1
					Dim b As New Button With {.Text = buttons(i).ToString(), .DialogResult = buttons(i)}
					row.Controls.Add(b)
					If i = args.DefaultButtonIndex Then f.AcceptButton = b
				Next
				table.Controls.Add(row, 0, 1)
				table.SetColumnSpan(row, 2)
				f.Controls.Add(table)
				Return f.ShowDialog(args.Owner)
			End Using
		End Function

		Private Shared Function Plain(text As String) As String
			Return HtmlText.Strip(text)
		End Function
	End Class

	Public NotInheritable Class XtraInputBox
		Public Shared Function Show(prompt As String, title As String, defaultResponse As String) As String
			Return Show(Nothing, prompt, title, defaultResponse)
		End Function
		' Asks for a line of text; returns "" when cancelled.
		Public Shared Function Show(owner As IWin32Window, prompt As String, title As String, defaultResponse As String) As String
			Using f As New Form With {.Text = title, .FormBorderStyle = FormBorderStyle.FixedDialog, .MinimizeBox = False, .MaximizeBox = False,
				.StartPosition = FormStartPosition.CenterParent, .ShowInTaskbar = False, .ClientSize = New Size(380, 140)}
				Dim l As New Label With {.Text = prompt, .Location = New Point(12, 10), .Size = New Size(356, 60)}
				Dim t As New TextBox With {.Text = defaultResponse, .Location = New Point(12, 74), .Width = 356}
				Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(212, 106)}
				Dim cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Location = New Point(293, 106)}
				f.Controls.AddRange({l, t, ok, cancel})
				f.AcceptButton = ok
				f.CancelButton = cancel
				Return If(f.ShowDialog(owner) = DialogResult.OK, t.Text, "")
			End Using
		End Function
	End Class

	Public NotInheritable Class XtraDialog
		' Shows a control in a dialog with the given buttons.
		Public Shared Function Show(content As Control, caption As String, buttons As MessageBoxButtons) As DialogResult
			Return Show(Nothing, content, caption, buttons)
		End Function
		Public Shared Function Show(owner As IWin32Window, content As Control, caption As String, buttons As MessageBoxButtons) As DialogResult
			Dim results As DialogResult()
			Select Case buttons
				Case MessageBoxButtons.OKCancel : results = {DialogResult.OK, DialogResult.Cancel}
				Case MessageBoxButtons.YesNo : results = {DialogResult.Yes, DialogResult.No}
				Case MessageBoxButtons.YesNoCancel : results = {DialogResult.Yes, DialogResult.No, DialogResult.Cancel}
				Case MessageBoxButtons.RetryCancel : results = {DialogResult.Retry, DialogResult.Cancel}
				Case MessageBoxButtons.AbortRetryIgnore : results = {DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore}
				Case Else : results = {DialogResult.OK}
			End Select
			Dim oldParent = content.Parent
			Dim oldDock = content.Dock
			Using f As New Form With {.Text = caption, .StartPosition = FormStartPosition.CenterParent, .ShowInTaskbar = False, .MinimizeBox = False,
				.ClientSize = New Size(Math.Max(300, content.Width), Math.Max(100, content.Height) + 40)}
				Dim row As New FlowLayoutPanel With {.FlowDirection = FlowDirection.RightToLeft, .Dock = DockStyle.Bottom, .Height = 36}
				For i = results.Length - 1 To 0 Step -1
					row.Controls.Add(New Button With {.Text = results(i).ToString(), .DialogResult = results(i)})
				Next
				content.Dock = DockStyle.Fill
				f.Controls.Add(content)
				f.Controls.Add(row)
				Try
					Return f.ShowDialog(owner)
				Finally
					f.Controls.Remove(content)
					content.Dock = oldDock
					If oldParent IsNot Nothing Then oldParent.Controls.Add(content)
				End Try
			End Using
		End Function
	End Class

	Public Class LabelControlAppearanceObject
		Inherits AppearanceObject
	End Class

	Public Class LabelControlImageOptions
		Inherits ImageOptions
		Public Property Alignment As ContentAlignment = ContentAlignment.MiddleLeft
	End Class

	Public Class LabelControl
		Inherits Label
		Private fText As String = ""
		Private fAllowHtml As Boolean
		Private fAutoSizeMode As LabelAutoSizeMode

		Public Sub New()
			AutoSize = True
			AddHandler Appearance.Changed, Sub() ApplyAppearance()
			AddHandler ImageOptions.Changed, Sub()
												Image = ImageOptions.GetImage()
												ImageAlign = ImageOptions.Alignment
											End Sub
		End Sub

		Public ReadOnly Property Appearance As New LabelControlAppearanceObject
		Public ReadOnly Property ImageOptions As New LabelControlImageOptions
		Public Property StyleController As Object
		Public Property SuperTip As SuperToolTip
		Public Property ToolTip As String = ""
		''' <summary>
		''' LineVisible and LineLocation are stored but never drawn. The DevExpress label draws a
		''' line beside its text when LineVisible is set.
		''' </summary>
		Public Property LineVisible As Boolean
		Public Property LineLocation As LineLocation
		Public Property ImageAlignToText As ImageAlignToText
		Public Property IndentBetweenImageAndText As Integer
		Public Shadows Property BorderStyle As BorderStyles
			Get
				Return If(MyBase.BorderStyle = Windows.Forms.BorderStyle.None, BorderStyles.NoBorder, BorderStyles.Simple)
			End Get
			Set(value As BorderStyles)
				MyBase.BorderStyle = If(value = BorderStyles.NoBorder OrElse value = BorderStyles.Default, Windows.Forms.BorderStyle.None, Windows.Forms.BorderStyle.FixedSingle)
			End Set
		End Property

		Public Event HyperlinkClick As HyperlinkClickEventHandler

		Public Property AllowHtmlString As Boolean
			Get
				Return fAllowHtml
			End Get
			Set(value As Boolean)
				fAllowHtml = value
				ShowText()
			End Set
		End Property

		' Text keeps what the caller set; the label shows it with simple HTML tags removed when AllowHtmlString.
		' With AllowHtmlString the label shows (and Text then returns) the text with simple HTML tags removed.
		Protected Overrides Sub OnTextChanged(e As EventArgs)
			If Not fStripping Then fText = MyBase.Text
			ShowText()
			MyBase.OnTextChanged(e)
		End Sub
		Private fStripping As Boolean
		Private Sub ShowText()
			Dim shown = If(fAllowHtml, HtmlText.Strip(fText), fText)
			If MyBase.Text <> shown Then
				fStripping = True
				MyBase.Text = shown
				fStripping = False
			End If
			FitHeight()
		End Sub

		Public Property AutoSizeMode As LabelAutoSizeMode
			Get
				Return fAutoSizeMode
			End Get
			Set(value As LabelAutoSizeMode)
				fAutoSizeMode = value
				AutoSize = value = LabelAutoSizeMode.Default OrElse value = LabelAutoSizeMode.Horizontal OrElse value = LabelAutoSizeMode.Both
				FitHeight()
			End Set
		End Property
		Private Sub FitHeight()
			If fAutoSizeMode <> LabelAutoSizeMode.Vertical OrElse Width <= 0 Then Return
			Dim h = GetPreferredSize(New Size(Width, 0)).Height
			If h > 0 AndAlso h <> Height Then Height = h
		End Sub
		Protected Overrides Sub OnSizeChanged(e As EventArgs)
			MyBase.OnSizeChanged(e)
			FitHeight()
		End Sub
		Protected Overrides Sub OnHandleCreated(e As EventArgs)
			MyBase.OnHandleCreated(e)
			ApplyAppearance()
		End Sub
		Private Sub ApplyAppearance()
			Appearance.ApplyTo(Me)
			Dim h = Appearance.TextOptions.HAlignment
			Dim v = Appearance.TextOptions.VAlignment
			Dim col = If(h = HorzAlignment.Center, 1, If(h = HorzAlignment.Far, 2, 0))
			Dim row = If(v = VertAlignment.Center, 1, If(v = VertAlignment.Bottom, 2, 0))
			TextAlign = CType(CInt(2 ^ (row * 4 + col)), ContentAlignment)
			FitHeight()
		End Sub

		' Raises HyperlinkClick for an <href> in the text when it is clicked.
		Protected Overrides Sub OnClick(e As EventArgs)
			MyBase.OnClick(e)
			If Not fAllowHtml Then Return
			Dim m = System.Text.RegularExpressions.Regex.Match(fText, "<href\s*=\s*['""]?([^'"">]*)['""]?\s*>(.*?)</href>", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
			If m.Success Then
				RaiseEvent HyperlinkClick(Me, New HyperlinkClickEventArgs With {.Link = m.Groups(1).Value, .Text = m.Groups(2).Value})
			ElseIf TypeOf Me Is HyperlinkLabelControl Then
				' A hyperlink label without <href> tags is one link as a whole.
				RaiseEvent HyperlinkClick(Me, New HyperlinkClickEventArgs With {.Link = fText, .Text = fText})
			End If
		End Sub
	End Class

	Public Class HyperlinkLabelControl
		Inherits LabelControl
		Public Sub New()
			ForeColor = Color.Blue
			Cursor = Cursors.Hand
			AllowHtmlString = True
		End Sub
	End Class

	Public Class SimpleButton
		Inherits Button
		Public Sub New()
			AddHandler ImageOptions.Changed, Sub() ApplyImage()
			AddHandler Appearance.Changed, Sub() Appearance.ApplyTo(Me)
		End Sub
		Public ReadOnly Property ImageOptions As New SimpleButtonImageOptions
		Public ReadOnly Property Appearance As New AppearanceObject
		Public ReadOnly Property AppearanceHovered As New AppearanceObject
		Public ReadOnly Property AppearancePressed As New AppearanceObject
		Public Property StyleController As Object
		Public Property SuperTip As SuperToolTip
		Public Property ToolTip As String = ""
		Public Property AutoWidthInLayoutControl As Boolean
		''' <summary>
		''' AllowFocus is only stored, so the button still takes focus when it is False. DevExpress
		''' keeps such a button from receiving focus.
		''' </summary>
		Public Property AllowFocus As Boolean = True
		Public Property PaintStyle As Integer
		' As on .NET, the Click handlers run before the modal form takes the button's DialogResult
		' (Mono's Button would close the form first, raising FormClosing before Click).
		Protected Overrides Sub OnClick(e As EventArgs)
			Dim result = DialogResult
			If result = System.Windows.Forms.DialogResult.None Then
				MyBase.OnClick(e)
				Return
			End If
			DialogResult = System.Windows.Forms.DialogResult.None
			Try
				MyBase.OnClick(e)
			Finally
				DialogResult = result
			End Try
			Dim form = FindForm()
			If form IsNot Nothing AndAlso Not form.IsDisposed AndAlso form.Visible Then form.DialogResult = result
		End Sub
		Public Property ButtonStyle As BorderStyles
		Public Shadows Property Image As Image
			Get
				Return ImageOptions.Image
			End Get
			Set(value As Image)
				ImageOptions.Image = value
			End Set
		End Property
		Private Sub ApplyImage()
			MyBase.Image = ImageOptions.GetImage()
			Select Case ImageOptions.Location
				Case ImageLocation.MiddleCenter : ImageAlign = ContentAlignment.MiddleCenter : TextImageRelation = TextImageRelation.Overlay
				Case ImageLocation.MiddleRight : TextImageRelation = TextImageRelation.TextBeforeImage
				Case Else : TextImageRelation = If(String.IsNullOrEmpty(Text), TextImageRelation.Overlay, TextImageRelation.ImageBeforeText)
			End Select
		End Sub
		Protected Overrides Sub OnHandleCreated(e As EventArgs)
			MyBase.OnHandleCreated(e)
			ApplyImage()
			Appearance.ApplyTo(Me)
			If AutoWidthInLayoutControl Then Width = Math.Max(Width, GetPreferredSize(Size.Empty).Width)
		End Sub
		' Wide enough for its caption and image.
		Protected Overrides Sub SetBoundsCore(x As Integer, y As Integer, width As Integer, height As Integer, specified As BoundsSpecified)
			If AutoWidthInLayoutControl Then width = Math.Max(width, GetPreferredSize(Size.Empty).Width)
			MyBase.SetBoundsCore(x, y, width, height, specified)
		End Sub
	End Class

	Public Class SimpleButtonImageOptions
		Inherits ImageOptions
		Public Property Location As ImageLocation
		Public Property ImageToTextAlignment As Integer
		Public Property ImageToTextIndent As Integer
		Public Property ImageList As Object
	End Class

	' A button whose arrow shows its DropDownControl (a popup menu with ShowPopup(Point)).
	Public Class DropDownButton
		Inherits SimpleButton
		Public Property DropDownControl As Object
		Public Property DropDownArrowStyle As DropDownArrowStyle
		Public Property MenuManager As Object
		Public Event ArrowButtonClick As EventHandler
		Public Sub New()
			TextImageRelation = TextImageRelation.TextBeforeImage
		End Sub
		Public Overrides Property Text As String
			Get
				Return MyBase.Text
			End Get
			Set(value As String)
				MyBase.Text = value
			End Set
		End Property
		Protected Overrides Sub OnClick(e As EventArgs)
			If DropDownArrowStyle <> DropDownArrowStyle.SplitButton Then
				ShowDropDown()
			Else
				MyBase.OnClick(e)
			End If
		End Sub
		Public Sub ShowDropDown()
			RaiseEvent ArrowButtonClick(Me, EventArgs.Empty)
			Dim menu = DropDownControl
			If menu Is Nothing Then Return
			Dim pt = PointToScreen(New Point(0, Height))
			Dim cms = TryCast(menu, ContextMenuStrip)
			If cms IsNot Nothing Then
				cms.Show(pt)
			ElseIf TypeOf menu Is Utils.Menu.DXPopupMenu Then
				DirectCast(menu, Utils.Menu.DXPopupMenu).ShowPopup(Me, New Point(0, Height))
			Else
				menu.ShowPopup(pt)
			End If
		End Sub
	End Class

	Public Class CheckButton
		Inherits SimpleButton
		Private fChecked As Boolean
		Public Event CheckedChanged As EventHandler
		''' <summary>
		''' GroupIndex is stored but not used. Each CheckButton toggles on its own, whereas in
		''' DevExpress, checking one button of a group unchecks the others that share its
		''' GroupIndex.
		''' </summary>
		Public Property GroupIndex As Integer = -1
		Public Property Checked As Boolean
			Get
				Return fChecked
			End Get
			Set(value As Boolean)
				If fChecked = value Then Return
				fChecked = value
				FlatStyle = If(value, FlatStyle.Flat, FlatStyle.Standard)
				RaiseEvent CheckedChanged(Me, EventArgs.Empty)
			End Set
		End Property
		Protected Overrides Sub OnClick(e As EventArgs)
			Checked = Not Checked
			MyBase.OnClick(e)
		End Sub
	End Class

	Public Class PanelControl
		Inherits Panel
		Implements ISupportInitialize
		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub
		Public Sub New()
			MyBase.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
			AddHandler Appearance.Changed, Sub() Appearance.ApplyTo(Me)
		End Sub
		Public ReadOnly Property Appearance As New AppearanceObject
		Public ReadOnly Property LookAndFeel As New LookAndFeel.UserLookAndFeel
		Public Property ContentImage As Image
		Public Property ContentImageAlignment As ContentAlignment
		Public Shadows Property BorderStyle As BorderStyles
			Get
				Return If(MyBase.BorderStyle = Windows.Forms.BorderStyle.None, BorderStyles.NoBorder, BorderStyles.Default)
			End Get
			Set(value As BorderStyles)
				MyBase.BorderStyle = If(value = BorderStyles.NoBorder, Windows.Forms.BorderStyle.None, Windows.Forms.BorderStyle.FixedSingle)
			End Set
		End Property
	End Class

	' A panel with a caption bar above its contents and optional header buttons.
	Public Class GroupControl
		Inherits PanelControl
		Private fShowCaption As Boolean = True
		Private ReadOnly fHeader As New FlowLayoutPanel With {.FlowDirection = FlowDirection.RightToLeft, .Height = 22, .Dock = DockStyle.Top, .WrapContents = False, .Padding = Padding.Empty}

		Public Sub New()
			Controls.Add(fHeader)
			AddHandler AppearanceCaption.Changed, Sub() fHeader.Invalidate()
			AddHandler fHeader.Paint, AddressOf PaintHeader
			AddHandler CustomHeaderButtons.CollectionChanged, Sub() HeaderButtonsPanel.Fill(fHeader, CustomHeaderButtons, Me)
		End Sub
		Public ReadOnly Property AppearanceCaption As New AppearanceObject
		Public ReadOnly Property CustomHeaderButtons As New ButtonsPanelControl.HeaderButtonCollection
		''' <summary>
		''' The location is stored but not applied. The header flows right to left, so buttons
		''' always sit at the right of the caption bar, whereas DevExpress places them where this
		''' property says.
		''' </summary>
		Public Property CustomHeaderButtonsLocation As GroupElementLocation
		Public Property GroupStyle As GroupStyle
		Public Property CaptionLocation As Locations
		Public Property ShowCaption As Boolean
			Get
				Return fShowCaption
			End Get
			Set(value As Boolean)
				fShowCaption = value
				fHeader.Visible = value
			End Set
		End Property
		Public Overrides Property Text As String
			Get
				Return MyBase.Text
			End Get
			Set(value As String)
				MyBase.Text = value
				fHeader.Invalidate()
			End Set
		End Property

		Public Event CustomButtonClick As XtraBars.Docking2010.BaseButtonEventHandler
		Public Event CustomButtonChecked As XtraBars.Docking2010.BaseButtonEventHandler
		Public Event CustomButtonUnchecked As XtraBars.Docking2010.BaseButtonEventHandler
		Friend Sub RaiseHeaderButton(button As ButtonPanel.IBaseButton, kind As Integer)
			Dim e As New XtraBars.Docking2010.BaseButtonEventArgs(button)
			Select Case kind
				Case 0 : RaiseEvent CustomButtonClick(Me, e)
				Case 1 : RaiseEvent CustomButtonChecked(Me, e)
				Case Else : RaiseEvent CustomButtonUnchecked(Me, e)
			End Select
		End Sub

		Private Sub PaintHeader(sender As Object, e As PaintEventArgs)
			e.Graphics.Clear(If(AppearanceCaption.BackColor.IsEmpty, SystemColors.ControlLight, AppearanceCaption.BackColor))
			TextRenderer.DrawText(e.Graphics, Text, If(AppearanceCaption.Options.UseFont, AppearanceCaption.Font, BoldFonts.Bold(Font)),
				New Rectangle(4, 0, fHeader.Width - 8, fHeader.Height), If(AppearanceCaption.ForeColor.IsEmpty, ForeColor, AppearanceCaption.ForeColor),
				TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
		End Sub

		Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
			MyBase.OnControlAdded(e)
			If e.Control IsNot fHeader Then fHeader.SendToBack()
		End Sub
		Public Overrides ReadOnly Property DisplayRectangle As Rectangle
			Get
				Dim r = MyBase.DisplayRectangle
				If Not fShowCaption Then Return r
				Return New Rectangle(r.X, r.Y + fHeader.Height, r.Width, Math.Max(0, r.Height - fHeader.Height))
			End Get
		End Property
	End Class

	Public Class SeparatorControl
		Inherits Control
		Public Property LineOrientation As Orientation = Orientation.Horizontal
		Public Property LineColor As Color = SystemColors.ControlDark
		Public Property LineThickness As Integer = 1
		Protected Overrides ReadOnly Property DefaultSize As Size
			Get
				Return New Size(100, 20)
			End Get
		End Property
		Protected Overrides Sub OnPaint(e As PaintEventArgs)
			MyBase.OnPaint(e)
			Using p As New Pen(LineColor, LineThickness)
				If LineOrientation = Orientation.Horizontal Then
					e.Graphics.DrawLine(p, 0, Height \ 2, Width, Height \ 2)
				Else
					e.Graphics.DrawLine(p, Width \ 2, 0, Width \ 2, Height)
				End If
			End Using
		End Sub
	End Class

	Public Class XtraScrollableControl
		Inherits ScrollableControl
		Public Sub New()
			AutoScroll = True
		End Sub
		Public ReadOnly Property Appearance As New AppearanceObject
		Public ReadOnly Property LookAndFeel As New LookAndFeel.UserLookAndFeel
		Public Property AlwaysScrollActiveControlIntoView As Boolean = True
	End Class

	Public Class SplitGroupPanel
		Inherits PanelControl
		Public Sub New()
			MyBase.BorderStyle = BorderStyles.NoBorder
		End Sub
		Public Property ShowCaption As Boolean
		Public Property MinSize As Integer
			Get
				' The value lives only on the enclosing SplitContainer. Before the panel is placed
				' in one, a set value is dropped and the getter returns 0, while the DevExpress
				' panel keeps its own MinSize.
				Dim owner = TryCast(Parent?.Parent, SplitContainer)
				If owner Is Nothing Then Return 0
				Return If(owner.Panel1 Is Parent, owner.Panel1MinSize, owner.Panel2MinSize)
			End Get
			Set(value As Integer)
				Dim owner = TryCast(Parent?.Parent, SplitContainer)
				If owner Is Nothing Then Return
				If owner.Panel1 Is Parent Then owner.Panel1MinSize = value Else owner.Panel2MinSize = value
			End Set
		End Property
	End Class

	' Two panels with a splitter between (a SplitContainer whose halves each hold a SplitGroupPanel).
	Public Class SplitContainerControl
		Inherits SplitContainer
		Implements ISupportInitialize
		Public Shadows Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub
		Public Shadows Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub
		Private fVisibility As SplitPanelVisibility
		Private fFixed As SplitFixedPanel

		Public Sub New()
			MyBase.Panel1.Controls.Add(Panel1)
			MyBase.Panel2.Controls.Add(Panel2)
			Panel1.Dock = DockStyle.Fill
			Panel2.Dock = DockStyle.Fill
			Orientation = Orientation.Vertical
		End Sub
		Public Shadows ReadOnly Property Panel1 As New SplitGroupPanel
		Public Shadows ReadOnly Property Panel2 As New SplitGroupPanel
		Public ReadOnly Property Appearance As New AppearanceObject
		Public Property ShowSplitGlyph As DefaultBoolean
		Public Property CollapsePanel As SplitCollapsePanel

		' Horizontal (the default) puts the panels side by side.
		Public Property Horizontal As Boolean
			Get
				Return Orientation = Orientation.Vertical
			End Get
			Set(value As Boolean)
				Orientation = If(value, Orientation.Vertical, Orientation.Horizontal)
			End Set
		End Property
		Public Property SplitterPosition As Integer
			Get
				Return If(fFixed = SplitFixedPanel.Panel2, If(Horizontal, Width, Height) - SplitterDistance - SplitterWidth, SplitterDistance)
			End Get
			Set(value As Integer)
				Try
					SplitterDistance = Math.Max(0, If(fFixed = SplitFixedPanel.Panel2, If(Horizontal, Width, Height) - value - SplitterWidth, value))
				Catch ex As Exception
				End Try
			End Set
		End Property
		Public Shadows Property FixedPanel As SplitFixedPanel
			Get
				Return fFixed
			End Get
			Set(value As SplitFixedPanel)
				fFixed = value
				MyBase.FixedPanel = CType(CInt(value), FixedPanel)
			End Set
		End Property
		Public Property PanelVisibility As SplitPanelVisibility
			Get
				Return fVisibility
			End Get
			Set(value As SplitPanelVisibility)
				fVisibility = value
				Panel1Collapsed = value = SplitPanelVisibility.Panel2
				Panel2Collapsed = value = SplitPanelVisibility.Panel1
			End Set
		End Property
		Public Property Collapsed As Boolean
			Get
				Return Panel1Collapsed OrElse Panel2Collapsed
			End Get
			Set(value As Boolean)
				If CollapsePanel = SplitCollapsePanel.Panel2 Then Panel2Collapsed = value Else Panel1Collapsed = value
			End Set
		End Property
		Public Shadows Property BorderStyle As BorderStyles
			Get
				Return If(MyBase.BorderStyle = Windows.Forms.BorderStyle.None, BorderStyles.NoBorder, BorderStyles.Default)
			End Get
			Set(value As BorderStyles)
				MyBase.BorderStyle = If(value = BorderStyles.NoBorder, Windows.Forms.BorderStyle.None, Windows.Forms.BorderStyle.FixedSingle)
			End Set
		End Property
		Public Overrides Property Text As String = ""
	End Class

	Public Enum SplitCollapsePanel
		None
		Panel1
		Panel2
	End Enum

	Public Class SplitterControl
		Inherits Splitter
		Public ReadOnly Property Appearance As New AppearanceObject
	End Class

	Public Class SidePanel
		Inherits Panel
		Public ReadOnly Property Appearance As New AppearanceObject
		''' <summary>
		''' AllowResize is only stored, so the user cannot drag the panel's edge here. The
		''' DevExpress SidePanel offers that sizing edge when AllowResize is True.
		''' </summary>
		Public Property AllowResize As Boolean = True
	End Class
End Namespace

Namespace DevExpress.Utils
	Public Class HyperlinkClickEventArgs
		Inherits EventArgs
		Public Property Link As String = ""
		Public Property Text As String = ""
		Public Property MouseArgs As MouseEventArgs
	End Class
	Public Delegate Sub HyperlinkClickEventHandler(sender As Object, e As HyperlinkClickEventArgs)
End Namespace
