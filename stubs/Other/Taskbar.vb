' Stand-in for Microsoft.WindowsAPICodePack.Taskbar (Windows API Code Pack, not served here): the
' taskbar progress state the login screens set is kept, as there is no Windows taskbar to show it.
Namespace Microsoft.WindowsAPICodePack.Taskbar

	Public Enum TaskbarProgressBarState
		NoProgress = 0
		Indeterminate = 1
		Normal = 2
		[Error] = 4
		Paused = 8
	End Enum

	Public Class TaskbarManager
		Private Shared ReadOnly fInstance As New TaskbarManager()

		Public Shared ReadOnly Property IsPlatformSupported As Boolean = True

		Public Shared ReadOnly Property Instance As TaskbarManager
			Get
				Return fInstance
			End Get
		End Property

		Public ReadOnly Property ProgressState As TaskbarProgressBarState

		Public Sub SetProgressState(state As TaskbarProgressBarState)
			_ProgressState = state
		End Sub
	End Class

End Namespace
