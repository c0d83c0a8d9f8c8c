Imports System.Runtime.CompilerServices
Imports System.Text.RegularExpressions

Namespace Extensions

	Public Module DateExtensionModule

		''' <summary>The year the date's Australian financial year (July to June) starts in.</summary>
		<Extension>
		Public Function FinancialYear(value As Date) As Integer
			Return If(value.Month >= 7, value.Year, value.Year - 1)
		End Function

		''' <summary>"UserPortalSaleWidget" -> "User Portal Sale Widget"; "PRITETROTools" -> "PRITETRO Tools".</summary>
		Public Function SplitPascalCaseString(text As String) As String
			If String.IsNullOrEmpty(text) Then Return text
			Return Regex.Replace(text, "(?<=[a-z0-9])(?=[A-Z])|(?<=[A-Z])(?=[A-Z][a-z])", " ")
		End Function

	End Module

End Namespace
