' Stand-in for the Microsoft Remote Desktop ActiveX client (AxMSTSCLib / mstscax, not served here and
' COM-only): a control that takes the connection settings and, on Connect, shows where it would
' connect instead of opening a session.
Namespace AxMSTSCLib

	Public Class AdvancedSettings
		Public Property ClearTextPassword As String
		Public Property SmartSizing As Boolean
	End Class

	Public Class SecuredSettings
		Public Property StartProgram As String
		Public Property WorkDir As String
	End Class

	Public Class AxMsRdpClient7NotSafeForScripting
		Inherits Control

		Public Property Server As String
		Public Property Domain As String
		Public Property UserName As String
		Public Property DesktopWidth As Integer
		Public Property DesktopHeight As Integer
		Public ReadOnly Property AdvancedSettings As New AdvancedSettings
		Public ReadOnly Property SecuredSettings As New SecuredSettings
		''' <summary>0 disconnected, 1 connected (as the ActiveX client reports it).</summary>
		Public ReadOnly Property Connected As Short

		Protected Overridable ReadOnly Property ClientVersion As String
			Get
				Return "7"
			End Get
		End Property

		Public Sub New()
			SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
			BackColor = Color.FromArgb(0, 48, 87)
			ForeColor = Color.White
		End Sub

		Public Sub Connect()
			' Connected becomes 1 at once in this stub, while the real ActiveX client reports 2
			' while the connection is being made and 1 only once the session is up.
			_Connected = 1
			Trace.WriteLine($"Remote Desktop stand-in: {Description()}")
			Invalidate()
		End Sub

		Public Sub Disconnect()
			_Connected = 0
			Invalidate()
		End Sub

		Private Function Description() As String
			Return $"Remote Desktop (client {ClientVersion}) would connect to {If(Server, "(no server)")} as {Domain}\{UserName}" &
				$" at {DesktopWidth} x {DesktopHeight} and run {If(SecuredSettings.StartProgram, "")}"
		End Function

		Protected Overrides Sub OnPaint(e As PaintEventArgs)
			MyBase.OnPaint(e)
			Dim text = If(Connected = 1, Description(), "Remote Desktop: not connected")
			TextRenderer.DrawText(e.Graphics, text, Font, ClientRectangle, ForeColor,
								  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak)
		End Sub
	End Class

	Public Class AxMsRdpClient8NotSafeForScripting
		Inherits AxMsRdpClient7NotSafeForScripting

		Protected Overrides ReadOnly Property ClientVersion As String
			Get
				Return "8"
			End Get
		End Property
	End Class

End Namespace
