' Stand-in for DevExpress.Utils tooltips (not served here): super tips are kept, ShowHint shows the text in a plain ToolTip.
Imports System.ComponentModel

Namespace DevExpress.Utils
	Public MustInherit Class BaseToolTipItem
		Public Property Text As String = ""
		Public Property AllowHtmlText As DefaultBoolean = DefaultBoolean.Default
		Public Property LeftIndent As Integer
		Public ReadOnly Property Appearance As New AppearanceObject
		Public ReadOnly Property ImageOptions As New ToolTipItemImageOptions
		Public Property Image As Image
			Get
				Return ImageOptions.Image
			End Get
			Set(value As Image)
				ImageOptions.Image = value
			End Set
		End Property
	End Class

	Public Class ToolTipItemImageOptions
		Inherits ImageOptions
	End Class

	Public Class ToolTipItem
		Inherits BaseToolTipItem
	End Class

	Public Class ToolTipTitleItem
		Inherits BaseToolTipItem
	End Class

	Public Class ToolTipSeparatorItem
		Inherits BaseToolTipItem
	End Class

	Public Class ToolTipItemCollection
		Inherits List(Of BaseToolTipItem)
		Public Overloads Function Add(item As BaseToolTipItem) As BaseToolTipItem
			MyBase.Add(item)
			Return item
		End Function
		Public Overloads Function Add(text As String) As ToolTipItem
			Dim i As New ToolTipItem With {.Text = text}
			MyBase.Add(i)
			Return i
		End Function
		Public Function AddSeparator() As ToolTipSeparatorItem
			Dim i As New ToolTipSeparatorItem
			MyBase.Add(i)
			Return i
		End Function
	End Class

	Public Class SuperToolTip
		Public ReadOnly Property Items As New ToolTipItemCollection
		Public Property AllowHtmlText As DefaultBoolean = DefaultBoolean.Default
		Public Property FixedTooltipWidth As Boolean
		Public Property MaxWidth As Integer

		''' <summary>
		''' The Footer from args is dropped and no separator is added, while the DevExpress Setup
		''' also adds the footer.
		''' </summary>
		Public Sub Setup(args As SuperToolTipSetupArgs)
			Items.Clear()
			AllowHtmlText = args.AllowHtmlText
			If Not String.IsNullOrEmpty(args.Title.Text) Then Items.Add(args.Title)
			If Not String.IsNullOrEmpty(args.Contents.Text) Then Items.Add(args.Contents)
		End Sub

		' The tip's text as plain lines, HTML tags removed.
		Public Function ToPlainText() As String
			Dim lines = Items.Where(Function(i) Not TypeOf i Is ToolTipSeparatorItem).Select(Function(i) HtmlText.Strip(i.Text))
			Return String.Join(Environment.NewLine, lines)
		End Function
	End Class

	Public Class SuperToolTipSetupArgs
		Public Property AllowHtmlText As DefaultBoolean = DefaultBoolean.Default
		Public Property Title As New ToolTipTitleItem
		Public Property Contents As New ToolTipItem
		Public Property Footer As New ToolTipTitleItem
	End Class

	Public Class ToolTipControllerShowEventArgs
		Inherits EventArgs
		Public Property SuperTip As SuperToolTip
		Public Property ToolTipType As ToolTipType
		Public Property ToolTip As String = ""
		Public Property Title As String = ""
	End Class

	Public Class ToolTipController
		Inherits Component
		Private fTip As ToolTip

		Public Sub New()
		End Sub
		Public Sub New(container As IContainer)
			container?.Add(Me)
		End Sub

		Public Property CloseOnClick As DefaultBoolean = DefaultBoolean.Default
		Public Property AutoPopDelay As Integer = 5000
		Public Property Rounded As Boolean
		Public Property ShowBeak As Boolean
		Public Property AllowHtmlText As Boolean
		Public Property ToolTipType As ToolTipType
		Public Property InitialDelay As Integer = 500

		''' <summary>
		''' Titles, images and HTML formatting are lost, because the text goes to the active form as
		''' a plain WinForms ToolTip, and the call does nothing when no form is active.
		''' InitialDelay, Rounded, ShowBeak and ToolTipType are never read, unlike the DevExpress
		''' controller, which renders the formatted tip.
		''' </summary>
		Public Sub ShowHint(args As ToolTipControllerShowEventArgs, screenLocation As Point)
			Dim text = If(args.SuperTip IsNot Nothing, args.SuperTip.ToPlainText(), HtmlText.Strip(args.ToolTip))
			Dim owner = Form.ActiveForm
			If owner Is Nothing OrElse String.IsNullOrEmpty(text) Then Return
			HideHint()
			fTip = New ToolTip()
			Dim p = owner.PointToClient(screenLocation)
			fTip.Show(text, owner, p, Math.Max(1, Math.Min(AutoPopDelay, 600000)))
		End Sub

		Public Sub HideHint()
			If fTip IsNot Nothing Then fTip.Dispose()
			fTip = Nothing
		End Sub

		Protected Overrides Sub Dispose(disposing As Boolean)
			HideHint()
			MyBase.Dispose(disposing)
		End Sub
	End Class

	Public Class DefaultToolTipController
		Inherits Component
		Public Sub New()
		End Sub
		Public Sub New(container As IContainer)
			container?.Add(Me)
		End Sub
		Public ReadOnly Property DefaultController As New ToolTipController
		Private ReadOnly fTips As New Dictionary(Of Control, SuperToolTip)
		Private ReadOnly fHtml As New Dictionary(Of Control, DefaultBoolean)
		''' <summary>
		''' The tip is only stored. Nothing here shows it when the pointer rests on the control, as
		''' the DevExpress component does.
		''' </summary>
		Public Sub SetSuperTip(c As Control, tip As SuperToolTip)
			fTips(c) = tip
		End Sub
		Public Function GetSuperTip(c As Control) As SuperToolTip
			Return If(fTips.ContainsKey(c), fTips(c), Nothing)
		End Function
		Public Sub SetAllowHtmlText(c As Control, value As DefaultBoolean)
			fHtml(c) = value
		End Sub
	End Class

	' Removes the simple HTML tags DevExpress controls render (b, i, u, br, color, size, href ...).
	Public NotInheritable Class HtmlText
		Public Shared Function Strip(text As String) As String
			If String.IsNullOrEmpty(text) Then Return If(text, "")
			Dim s = System.Text.RegularExpressions.Regex.Replace(text, "<br\s*/?>", vbCrLf, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
			s = System.Text.RegularExpressions.Regex.Replace(s, "</?[a-zA-Z/][^<>]*>", "")
			Return s.Replace("&lt;", "<").Replace("&gt;", ">").Replace("&amp;", "&").Replace("&nbsp;", " ")
		End Function
	End Class
End Namespace
