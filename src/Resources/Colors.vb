Namespace Resources

	''' <summary>Header colours of the record kinds.</summary>
	Public NotInheritable Class Colors

		''' <summary>
		''' Private, so the class cannot be instantiated; every member is shared and read through
		''' the class name.
		''' </summary>
		Private Sub New()
		End Sub

		''' <summary>
		''' Each colour is set once, when the class is first used; Color is a structure, so a reader
		''' gets its own copy and cannot alter the shared value.
		''' </summary>
		Public Shared ReadOnly Property General As Color = Color.FromArgb(96, 125, 139)
		Public Shared ReadOnly Property Account As Color = Color.FromArgb(0, 150, 136)
		Public Shared ReadOnly Property Client As Color = Color.FromArgb(33, 150, 243)
		Public Shared ReadOnly Property Dealer As Color = Color.FromArgb(244, 67, 54)
		Public Shared ReadOnly Property Job As Color = Color.FromArgb(255, 152, 0)
		Public Shared ReadOnly Property Project As Color = Color.FromArgb(103, 58, 183)
		Public Shared ReadOnly Property Sale As Color = Color.FromArgb(76, 175, 80)
		Public Shared ReadOnly Property Supplier As Color = Color.FromArgb(121, 85, 72)

	End Class

End Namespace
