' Stand-in for DevExpress.LookAndFeel, DevExpress.Skins and WindowsFormsSettings (not served here): the chosen skin,
' palette and settings are kept (and StyleChanged raised); nothing is repainted.
Imports DevExpress.LookAndFeel

Namespace DevExpress.LookAndFeel
	Public Enum LookAndFeelStyle
		Flat
		UltraFlat
		Style3D
		Office2003
		Skin
	End Enum
	Public Enum ActiveLookAndFeelStyle
		Flat
		UltraFlat
		Style3D
		Office2003
		WindowsXP
		Skin
	End Enum
	' A skin named by a shared field; it reads as its skin name where a name is wanted.
	Public NotInheritable Class SkinStyle
		Private ReadOnly fName As String
		Private Sub New(name As String)
			fName = name
		End Sub
		Public Shared ReadOnly Bezier As New SkinStyle("The Bezier")
		Public Shared Widening Operator CType(skin As SkinStyle) As String
			Return skin.fName
		End Operator
		Public Overrides Function ToString() As String
			Return fName
		End Function
	End Class

	Public Class UserLookAndFeel
		Private fStyle As LookAndFeelStyle = LookAndFeelStyle.Skin
		Private fSkinName As String = "Office 2016 Colorful"
		Private fPalette As String = ""

		Public Shared ReadOnly Property [Default] As New UserLookAndFeel
		Public Event StyleChanged As EventHandler

		Public Property UseDefaultLookAndFeel As Boolean = True
		Public Property UseWindowsXPTheme As Boolean
		Public Property Style As LookAndFeelStyle
			Get
				Return If(UseDefaultLookAndFeel AndAlso Me IsNot [Default], [Default].Style, fStyle)
			End Get
			Set(value As LookAndFeelStyle)
				fStyle = value
				OnStyleChanged()
			End Set
		End Property
		Public Property SkinName As String
			Get
				Return If(UseDefaultLookAndFeel AndAlso Me IsNot [Default], [Default].SkinName, fSkinName)
			End Get
			Set(value As String)
				fSkinName = value
				OnStyleChanged()
			End Set
		End Property
		Public ReadOnly Property ActiveSkinName As String
			Get
				Return SkinName
			End Get
		End Property
		Public ReadOnly Property ActiveSvgPaletteName As String
			Get
				Return If(UseDefaultLookAndFeel AndAlso Me IsNot [Default], [Default].ActiveSvgPaletteName, fPalette)
			End Get
		End Property
		Public ReadOnly Property ActiveLookAndFeel As UserLookAndFeel
			Get
				Return If(UseDefaultLookAndFeel AndAlso Me IsNot [Default], [Default], Me)
			End Get
		End Property
		''' <summary>
		''' Ignores UseWindowsXPTheme, so WindowsXP never comes back here, whereas in DevExpress
		''' that property can make the active style WindowsXP.
		''' </summary>
		Public ReadOnly Property ActiveStyle As ActiveLookAndFeelStyle
			Get
				Select Case Style
					Case LookAndFeelStyle.Flat : Return ActiveLookAndFeelStyle.Flat
					Case LookAndFeelStyle.UltraFlat : Return ActiveLookAndFeelStyle.UltraFlat
					Case LookAndFeelStyle.Style3D : Return ActiveLookAndFeelStyle.Style3D
					Case LookAndFeelStyle.Office2003 : Return ActiveLookAndFeelStyle.Office2003
					Case Else : Return ActiveLookAndFeelStyle.Skin
				End Select
			End Get
		End Property

		Public Sub SetSkinStyle(skinName As String)
			SetSkinStyle(skinName, "")
		End Sub
		Public Sub SetSkinStyle(skinName As String, paletteName As String)
			fSkinName = skinName
			fPalette = If(paletteName, "")
			fStyle = LookAndFeelStyle.Skin
			UseDefaultLookAndFeel = False
			OnStyleChanged()
		End Sub
		Public Sub SetSkinStyle(skin As SkinStyle)
			SetSkinStyle(skin.ToString())
		End Sub
		Public Sub SetStyle3D()
			fStyle = LookAndFeelStyle.Style3D
			UseDefaultLookAndFeel = False
			OnStyleChanged()
		End Sub
		Public Sub SetFlatStyle()
			fStyle = LookAndFeelStyle.Flat
			UseDefaultLookAndFeel = False
			OnStyleChanged()
		End Sub
		Private Sub OnStyleChanged()
			RaiseEvent StyleChanged(Me, EventArgs.Empty)
		End Sub
	End Class

	Public Class DefaultLookAndFeel
		Inherits System.ComponentModel.Component
		Public ReadOnly Property LookAndFeel As UserLookAndFeel
			Get
				Return UserLookAndFeel.Default
			End Get
		End Property
	End Class
End Namespace

Namespace DevExpress.Skins
	Public Enum SkinCategory
		[Default]
		Office
		Bonus
		Theme
		Custom
	End Enum

	Public Class Skin
		Public Sub New(name As String)
			Me.Name = name
		End Sub
		Public ReadOnly Property Name As String
	End Class

	Public NotInheritable Class CommonSkins
		Public Shared Function GetSkin(provider As UserLookAndFeel) As Skin
			Return New Skin(provider.ActiveSkinName)
		End Function
	End Class

	Public NotInheritable Class SkinCollectionHelper
		' The skins that have SVG palettes (the "Default" category) are the vector skins.
		Public Shared Function GetSkinCategory(skinName As String) As SkinCategory
			Dim vector = {"Basic", "Bezier", "Office 2019 Colorful", "Office 2016 Colorful", "The Bezier", "Office 2019 Black", "Office 2019 White", "WXI"}
			Return If(vector.Contains(skinName, StringComparer.OrdinalIgnoreCase), SkinCategory.Default, SkinCategory.Office)
		End Function
	End Class

	Public NotInheritable Class SkinManager
		Public Shared Property AllowFormSkins As Boolean = True
		Public Shared Property AllowMdiFormSkins As Boolean = True
		Public Shared Sub EnableFormSkins()
			AllowFormSkins = True
		End Sub
		Public Shared Sub DisableFormSkins()
			AllowFormSkins = False
		End Sub
		''' <summary>
		''' Turns form skins on whatever the Windows version, whereas the DevExpress method leaves
		''' them off when running on Windows Vista.
		''' </summary>
		Public Shared Sub EnableFormSkinsIfNotVista()
			AllowFormSkins = True
		End Sub
		Public Shared Sub EnableMdiFormSkins()
			AllowMdiFormSkins = True
		End Sub
		Public Shared Sub DisableMdiFormSkins()
			AllowMdiFormSkins = False
		End Sub
	End Class
End Namespace

Namespace DevExpress.Utils.Svg
	' The colour set of a vector skin, kept by name.
	Public Class SvgPalette
		Public ReadOnly Property Colors As New Dictionary(Of String, Color)
	End Class

	Public NotInheritable Class SvgPaletteHelper
		Private Shared ReadOnly fPalettes As New Dictionary(Of String, SvgPalette)
		''' <summary>
		''' Each skin, palette and state key gets an empty palette, made on first request and kept
		''' for reuse, so Colors holds nothing unless a caller fills it; DevExpress returns the
		''' skin's own colours for that palette and state.
		''' </summary>
		Public Shared Function GetSvgPalette(provider As UserLookAndFeel, state As Drawing.ObjectState) As SvgPalette
			Dim key = provider.ActiveSkinName & "|" & provider.ActiveSvgPaletteName & "|" & state.ToString()
			If Not fPalettes.ContainsKey(key) Then fPalettes(key) = New SvgPalette()
			Return fPalettes(key)
		End Function
	End Class

	Public Class SvgElement
		Public Property StyleName As String = ""
	End Class
End Namespace

Namespace DevExpress.Utils.Drawing
	Public Enum ObjectState
		Normal = 0
		Hot = 1
		Pressed = 2
		Disabled = 4
		Selected = 8
	End Enum
End Namespace

Namespace DevExpress.Customization
	' Lets the user pick a palette for the current vector skin.
	Public Class SvgSkinPaletteSelector
		Inherits Form
		Private ReadOnly fList As New ListBox With {.Dock = DockStyle.Fill}
		Public Sub New(owner As Control)
			Text = "Palette"
			StartPosition = FormStartPosition.CenterParent
			ClientSize = New Size(240, 260)
			' Offers the same five fixed names whatever skin is active, where the DevExpress
			' selector lists the palettes that the current skin defines.
			fList.Items.AddRange({"Default", "Colorful", "Dark", "Light", "Blue"})
			fList.SelectedItem = If(UserLookAndFeel.Default.ActiveSvgPaletteName = "", "Default", UserLookAndFeel.Default.ActiveSvgPaletteName)
			Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Dock = DockStyle.Bottom}
			Controls.Add(fList)
			Controls.Add(ok)
			AcceptButton = ok
		End Sub
		Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
			MyBase.OnFormClosed(e)
			If DialogResult = DialogResult.OK AndAlso fList.SelectedItem IsNot Nothing Then
				Dim p = CStr(fList.SelectedItem)
				UserLookAndFeel.Default.SetSkinStyle(UserLookAndFeel.Default.ActiveSkinName, If(p = "Default", "", p))
			End If
		End Sub
	End Class
End Namespace

Namespace DevExpress.XtraEditors
	Public Enum AnimationMode
		[Default]
		EnableAll
		DisableAll
	End Enum
	Public Enum FilterCriteriaDisplayStyle
		[Default]
		Text
		Visual
	End Enum

	Public NotInheritable Class WindowsFormsSettings
		Public Shared Property AllowPixelScrolling As Utils.DefaultBoolean = Utils.DefaultBoolean.Default
		Public Shared Property AnimationMode As AnimationMode
		Public Shared Property FilterCriteriaDisplayStyle As FilterCriteriaDisplayStyle
		Public Shared Property FindPanelParserKind As Data.Filtering.FindPanelParserKind
		Public Shared Property DPIAware As Boolean
		Public Shared ReadOnly Property DefaultLookAndFeel As UserLookAndFeel
			Get
				Return UserLookAndFeel.Default
			End Get
		End Property
		Public Shared Sub SetDPIAware()
			DPIAware = True
		End Sub
		Public Shared Sub EnableFormSkins()
			Skins.SkinManager.EnableFormSkins()
		End Sub
	End Class
End Namespace
