' Stand-in for DevExpress.XtraEditors.Mask (not served here): mask settings; numeric and date masks decide how typed text is parsed.
Namespace DevExpress.XtraEditors.Mask
	''' <summary>
	''' Assign in this stub copies only the mask type, edit mask, display-format flag, BeepOnError
	''' and ShowPlaceHolders, so SaveLiteral, IgnoreMaskBlank, PlaceHolder and AutoComplete keep
	''' their old values, unlike DevExpress, which copies every mask setting.
	''' </summary>
	Public Enum MaskType
		None
		DateTime
		DateTimeAdvancingCaret
		Numeric
		RegEx
		Regular
		Simple
		Custom
		TimeSpan
	End Enum

	Public Enum AutoCompleteType
		[Default]
		None
		Strong
		Optimistic
	End Enum

	Public Class MaskProperties
		Private fMaskType As MaskType
		Private fEditMask As String = ""
		Private fUseMaskAsDisplayFormat As Boolean
		Public Event Changed As EventHandler

		Public Property MaskType As MaskType
			Get
				Return fMaskType
			End Get
			Set(value As MaskType)
				fMaskType = value
				RaiseEvent Changed(Me, EventArgs.Empty)
			End Set
		End Property
		Public Property EditMask As String
			Get
				Return fEditMask
			End Get
			Set(value As String)
				fEditMask = If(value, "")
				RaiseEvent Changed(Me, EventArgs.Empty)
			End Set
		End Property
		Public Property UseMaskAsDisplayFormat As Boolean
			Get
				Return fUseMaskAsDisplayFormat
			End Get
			Set(value As Boolean)
				fUseMaskAsDisplayFormat = value
				RaiseEvent Changed(Me, EventArgs.Empty)
			End Set
		End Property
		Public Property BeepOnError As Boolean
		Public Property ShowPlaceHolders As Boolean = True
		Public Property SaveLiteral As Boolean = True
		Public Property IgnoreMaskBlank As Boolean = True
		Public Property PlaceHolder As Char = "_"c
		Public Property AutoComplete As AutoCompleteType

		Public Sub Assign(source As MaskProperties)
			If source Is Nothing Then Return
			fMaskType = source.MaskType : fEditMask = source.EditMask : fUseMaskAsDisplayFormat = source.UseMaskAsDisplayFormat
			BeepOnError = source.BeepOnError : ShowPlaceHolders = source.ShowPlaceHolders
			RaiseEvent Changed(Me, EventArgs.Empty)
		End Sub

		Public ReadOnly Property IsNumeric As Boolean
			Get
				Return fMaskType = MaskType.Numeric
			End Get
		End Property
		Public ReadOnly Property IsDateTime As Boolean
			Get
				Return fMaskType = MaskType.DateTime OrElse fMaskType = MaskType.DateTimeAdvancingCaret
			End Get
		End Property
	End Class
End Namespace
