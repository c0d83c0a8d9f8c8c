Imports AxMSTSCLib

''' <summary>A desktop size offered for the remote session; Title "1280 x 1024" is what settings store.</summary>
Public Class RDPResolutionInfo
	Public ReadOnly Property Width As Integer
	Public ReadOnly Property Height As Integer
	Public ReadOnly Property Title As String

	Public Sub New(width As Integer, height As Integer)
		Me.Width = width
		Me.Height = height
		Title = $"{width} x {height}"
	End Sub

	''' <summary>Parses "W x H"; any other text keeps the title with no fixed size (fit to the window).</summary>
	Public Sub New(title As String)
		Me.Title = title
		Dim parts = If(title, "").ToLowerInvariant().Split("x"c)
		If parts.Length = 2 Then
			Integer.TryParse(parts(0).Trim(), _Width)
			Integer.TryParse(parts(1).Trim(), _Height)
		End If
	End Sub

	Public Overrides Function ToString() As String
		Return Title
	End Function
End Class

''' <summary>The PRITETRO remote desktop session window content, over the Remote Desktop ActiveX client.</summary>
Public MustInherit Class RDPClientBase
	Inherits Panel

	Private fClient As AxMsRdpClient7NotSafeForScripting

	Public Property Server As String
	Public Property Domain As String
	Public Property Username As String
	Public Property Password As String
	''' <summary>The program (and arguments) started in the session.</summary>
	Public Property RunOnConnect As String
	Public ReadOnly Property ResolutionsAvailable As New List(Of RDPResolutionInfo) From {
		New RDPResolutionInfo("Fit to window"), New RDPResolutionInfo(1024, 768), New RDPResolutionInfo(1280, 720),
		New RDPResolutionInfo(1280, 1024), New RDPResolutionInfo(1366, 768), New RDPResolutionInfo(1600, 900),
		New RDPResolutionInfo(1920, 1080)}
	Public Property Resolution As RDPResolutionInfo

	Protected Sub New()
		Resolution = ResolutionsAvailable(0)
	End Sub

	Protected MustOverride Function CreateClient() As AxMsRdpClient7NotSafeForScripting

	Public Sub Connect()
		If fClient Is Nothing Then
			fClient = CreateClient()
			fClient.Dock = DockStyle.Fill
			fClient.AllowDrop = AllowDrop
			' Drops land on the client control; they are raised on this control for its listeners.
			AddHandler fClient.DragEnter, Sub(s, e) OnDragEnter(e)
			AddHandler fClient.DragDrop, Sub(s, e) OnDragDrop(e)
			Controls.Add(fClient)
		End If
		fClient.Server = Server
		fClient.Domain = Domain
		fClient.UserName = Username
		fClient.AdvancedSettings.ClearTextPassword = Password
		fClient.SecuredSettings.StartProgram = RunOnConnect
		Dim fit = Resolution Is Nothing OrElse Resolution.Width <= 0
		fClient.DesktopWidth = If(fit, Width, Resolution.Width)
		fClient.DesktopHeight = If(fit, Height, Resolution.Height)
		fClient.AdvancedSettings.SmartSizing = Not fit
		fClient.Connect()
	End Sub
End Class

Public Class RDPClient7
	Inherits RDPClientBase
	Protected Overrides Function CreateClient() As AxMsRdpClient7NotSafeForScripting
		Return New AxMsRdpClient7NotSafeForScripting()
	End Function
End Class

Public Class RDPClient8
	Inherits RDPClientBase
	Protected Overrides Function CreateClient() As AxMsRdpClient7NotSafeForScripting
		Return New AxMsRdpClient8NotSafeForScripting()
	End Function
End Class
