Imports System.Text.RegularExpressions
Imports Belnorex.Data.Objects

Namespace Setting
	''' <summary>A user's UI settings, stored as JSON in User.SettingsData; a change is written back to the user.</summary>
	Public Class UserSetting
		''' <summary>
		''' Holds a user's two display flags, read from JSON text by pattern matching and written
		''' back as JSON to the owner after each property change.
		''' </summary>
		Private fOwner As User
		Private fShowHeader As Boolean = True
		Private fShowThumbnails As Boolean = True

		Public Property ShowHeader As Boolean
			Get
				Return fShowHeader
			End Get
			Set(value As Boolean)
				fShowHeader = value
				Store()
			End Set
		End Property

		Public Property ShowThumbnails As Boolean
			Get
				Return fShowThumbnails
			End Get
			Set(value As Boolean)
				fShowThumbnails = value
				Store()
			End Set
		End Property

		Public Shared Function FromJson(owner As User, json As String) As UserSetting
			Dim result As New UserSetting
			' Fields are set directly rather than through the properties, so loading does not call
			' Store.
			result.fShowHeader = ReadBoolean(json, NameOf(ShowHeader), True)
			result.fShowThumbnails = ReadBoolean(json, NameOf(ShowThumbnails), True)
			result.fOwner = owner
			Return result
		End Function

		Public Function ToJson() As String
			Return $"{{""ShowHeader"":{ShowHeader.ToString().ToLowerInvariant()},""ShowThumbnails"":{ShowThumbnails.ToString().ToLowerInvariant()}}}"
		End Function

		Private Shared Function ReadBoolean(json As String, name As String, defaultValue As Boolean) As Boolean
			' Matching ignores case, so "TRUE" counts. Null json, a missing key or a non-boolean
			' value such as "ShowHeader":1 gives the default.
			Dim m = Regex.Match(If(json, ""), """" & name & """\s*:\s*(true|false)", RegexOptions.IgnoreCase)
			Return If(m.Success, m.Groups(1).Value.ToLowerInvariant() = "true", defaultValue)
		End Function

		Private Sub Store()
			' Without an owner, changes stay in memory only.
			If fOwner IsNot Nothing Then fOwner.SettingsData = ToJson()
		End Sub
	End Class
End Namespace
