Imports System.Runtime.CompilerServices
Imports Belnorex.Security

Namespace Extensions

	''' <summary>Rights of a given user.</summary>
	Public Module DataExtensions
		<Extension>
		Public Function Allowed(item As SecurityItem, userId As Integer) As Boolean
			Return item.Allowed(userId)
		End Function
	End Module

	''' <summary>Rights of the logged-in user.</summary>
	Public Module CommunicationExtensionModule
		<Extension>
		Public Function Allowed(item As SecurityItem) As Boolean
			Return item.Allowed(SecuritySystem.CurrentUserId())
		End Function

		<Extension>
		Public Function Value(item As SecurityFilterItem) As Integer
			Return item.Value(SecuritySystem.CurrentUserId())
		End Function
	End Module

End Namespace

''' <summary>
''' The unqualified Allowed(item[, userId]) of the forms: a root-namespace module is found before the
''' imported Extensions modules, which both declare Allowed.
''' </summary>
Public Module SecurityHelperModule
	Public Function Allowed(item As SecurityItem, Optional userId As Integer = -1) As Boolean
		Return item.Allowed(userId)
	End Function
End Module
