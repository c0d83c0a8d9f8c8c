' Stand-in for DevExpress XtraBars helpers (not served here): the skin menu lists skin names whose click
' applies the skin through UserLookAndFeel; the menu animation switch is kept as a value.
Namespace DevExpress.XtraBars.Helpers
	Public Class SkinHelper
		Private Shared ReadOnly SkinNames As String() = {"DevExpress Style", "DevExpress Dark Style", "Office 2019 Colorful", "Office 2019 White", "Basic", "The Bezier", "Visual Studio 2013 Light", "Seven Classic"}

		Public Shared Sub InitSkinPopupMenu(menu As BarSubItem)
			menu.ClearLinks()
			For Each name In SkinNames
				Dim item As New BarCheckItem() With {.Caption = name}
				AddHandler item.ItemClick, Sub()
					DevExpress.LookAndFeel.UserLookAndFeel.Default.SetSkinStyle(name)
					For Each l In menu.ItemLinks
						Dim c = TryCast(l.Item, BarCheckItem)
						If c IsNot Nothing Then c.Checked = c Is item
					Next
				End Sub
				menu.AddItem(item)
			Next
		End Sub
	End Class
End Namespace

Namespace DevExpress.XtraBars.Controls
	Public Class Animator
		Public Shared Property AllowFadeAnimation As Boolean = True
	End Class
End Namespace
