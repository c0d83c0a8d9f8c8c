' Stand-in for DevExpress.XtraTab (not served here): XtraTabControl/XtraTabPage on TabControl/TabPage.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraTab
	Public Class XtraTabPage
		Inherits TabPage
		Public Sub New()
		End Sub
		Public Sub New(text As String)
			MyBase.New(text)
		End Sub
		Public ReadOnly Property Appearance As New PageAppearance
		Public ReadOnly Property ImageOptions As New ImageOptions
		''' <summary>
		''' PageVisible is only stored here and never hides the page. In DevExpress, False removes
		''' the page's header from the strip.
		''' </summary>
		Public Property PageVisible As Boolean = True
		Public Property TabPageWidth As Integer
		Public Property Tooltip As String = ""
		Public Property SuperTip As SuperToolTip
	End Class

	Public Class PageAppearance
		Public ReadOnly Property Header As New AppearanceObject
		Public ReadOnly Property HeaderActive As New AppearanceObject
		Public ReadOnly Property PageClient As New AppearanceObject
	End Class

	Public Class TabPageChangedEventArgs
		Inherits EventArgs
		Public Sub New(prevPage As XtraTabPage, page As XtraTabPage)
			Me.PrevPage = prevPage
			Me.Page = page
		End Sub
		Public ReadOnly Property PrevPage As XtraTabPage
		Public ReadOnly Property Page As XtraTabPage
	End Class
	Public Delegate Sub TabPageChangedEventHandler(sender As Object, e As TabPageChangedEventArgs)

	Public Class XtraTabControl
		Inherits TabControl
		Implements ISupportInitialize
		Private fShowHeader As DefaultBoolean = DefaultBoolean.Default
		Private fPrev As XtraTabPage

		Public ReadOnly Property AppearancePage As New PageAppearance
		Public ReadOnly Property LookAndFeel As New LookAndFeel.UserLookAndFeel
		''' <summary>
		''' HeaderLocation and ClosePageButtonShowMode are plain integers here and are only stored.
		''' DevExpress uses enums for them, and they move the header or show close buttons.
		''' </summary>
		Public Property HeaderLocation As Integer
		Public Property ClosePageButtonShowMode As Integer
		Public Event SelectedPageChanged As TabPageChangedEventHandler

		Public Property SelectedTabPage As XtraTabPage
			Get
				Return TryCast(SelectedTab, XtraTabPage)
			End Get
			Set(value As XtraTabPage)
				SelectedTab = value
			End Set
		End Property
		Public Property SelectedTabPageIndex As Integer
			Get
				Return SelectedIndex
			End Get
			Set(value As Integer)
				SelectedIndex = value
			End Set
		End Property

		' Hiding the header leaves only the selected page's content showing.
		Public Property ShowTabHeader As DefaultBoolean
			Get
				Return fShowHeader
			End Get
			Set(value As DefaultBoolean)
				fShowHeader = value
				If value = DefaultBoolean.False Then
					Appearance = TabAppearance.FlatButtons
					ItemSize = New Size(0, 1)
					SizeMode = TabSizeMode.Fixed
				Else
					Appearance = TabAppearance.Normal
					SizeMode = TabSizeMode.Normal
					' Mono keeps a size once set: a hidden strip gets back a row of the font's height.
					If ItemSize.Height = 1 Then ItemSize = New Size(0, Font.Height + 10)
				End If
			End Set
		End Property

		Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
			MyBase.OnSelectedIndexChanged(e)
			Dim cur = SelectedTabPage
			RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs(fPrev, cur))
			fPrev = cur
		End Sub

		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub
	End Class
End Namespace
