Namespace xUtils
	Public NotInheritable Class SplitStringHelper
		Private Sub New()
		End Sub

		''' <summary>
		''' Gives the same result as the extension module's SplitPascalCaseString, which does the
		''' work.
		''' </summary>
		Public Shared Function SplitPascalCaseString(text As String) As String
			Return Extensions.DateExtensionModule.SplitPascalCaseString(text)
		End Function
	End Class
End Namespace
