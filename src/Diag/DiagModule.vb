Imports System.Net
Imports System.Net.Sockets

Namespace Diag

	' What this computer is called on the network, for the client registration.
	Public Module DiagModule
		Public Function GetComputerUsername() As String
			Return Environment.UserName
		End Function

		' This machine's own (LAN) IPv4 address, or the loopback address when it has none.
		Public Function GetComputerIP(useProxy As Boolean) As String
			Try
				Dim address = Dns.GetHostAddresses(Dns.GetHostName()).FirstOrDefault(Function(a) a.AddressFamily = AddressFamily.InterNetwork AndAlso Not IPAddress.IsLoopback(a))
				If address IsNot Nothing Then Return address.ToString()
			Catch ex As Exception
				Trace.WriteLine("Host addresses not readable: " & ex.Message)
			End Try
			Return IPAddress.Loopback.ToString()
		End Function

		' The address the BMS server sees this computer at (GET http://<site Http>/ip); "" when no server answers.
		Public Function GetCurrentInternetIP(useProxy As Boolean, Optional refresh As Boolean = False, Optional flags As Integer = 0) As String
			Dim site = Communication.CommunicationModule.LastRemoteSite
			If site Is Nothing OrElse site.Http Is Nothing Then Return ""
			Try
				Using client As New WebClient()
					If Not useProxy Then client.Proxy = Nothing
					Return client.DownloadString($"http://{site.Http.Address}:{site.Http.Port}/ip").Trim()
				End Using
			Catch ex As Exception
				Trace.WriteLine("Public address lookup failed: " & ex.Message)
				Return ""
			End Try
		End Function
	End Module

End Namespace
