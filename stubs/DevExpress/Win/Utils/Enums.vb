' Stand-in for DevExpress.Utils (not served here): enums and small value types the files use.
Namespace DevExpress.Utils
	Public Enum DefaultBoolean
		[True] = 0
		[False] = 1
		[Default] = 2
	End Enum
	Public Enum HorzAlignment
		[Default]
		Near
		Center
		Far
	End Enum
	Public Enum VertAlignment
		[Default]
		Top
		Center
		Bottom
	End Enum
	Public Enum WordWrap
		[Default]
		Wrap
		NoWrap
	End Enum
	Public Enum Trimming
		[Default]
		None
		Character
		Word
		EllipsisCharacter
		EllipsisWord
		EllipsisPath
	End Enum
	Public Enum FormatType
		None
		Numeric
		DateTime
		Custom
	End Enum
	Public Enum Locations
		[Default]
		Left
		Right
		Top
		Bottom
	End Enum
	Public Enum ToolTipAnchor
		[Default]
		Cursor
		[Object]
	End Enum
	Public Enum ToolTipType
		[Default]
		Standard
		SuperTip
		Flyout
	End Enum
	Public Enum GroupStyle
		[Default]
		Standard
		Light
		Title
		Card
	End Enum
	Public Enum GroupElementLocation
		[Default]
		BeforeText
		AfterText
	End Enum
	Public Enum AnchorAlignment
		[Default]
		Left
		Top
		Right
		Bottom
		TopLeft
		TopRight
		BottomLeft
		BottomRight
	End Enum
	Public Enum ContextAnimationType
		[Default]
		None
		OpacityAnimation
		OutAnimation
	End Enum

	Public Class FormatInfo
		Public Property FormatType As FormatType
		Public Property FormatString As String = ""
		Public Function GetDisplayText(value As Object) As String
			If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
			If FormatType <> FormatType.None AndAlso Not String.IsNullOrEmpty(FormatString) Then
				Dim f = If(FormatString.Contains("{"), FormatString, "{0:" & FormatString & "}")
				Try
					Return String.Format(f, value)
				Catch ex As FormatException
				End Try
			End If
			Return value.ToString()
		End Function
	End Class

	Public Class KeyShortcut
		Public Sub New(key As Keys)
			Me.Key = key
		End Sub
		Public ReadOnly Property Key As Keys
	End Class
End Namespace
