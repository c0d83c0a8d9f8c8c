Namespace Core.Setting

	''' <summary>A BMS server on this machine: the first server of the client's list (Settings.RemoteHosts) whose Http
	''' address is a loopback address. The login's "debug" server text connects to its Site without asking for /settings.</summary>
	Public Class Server

		Public Sub New(site As IRemoteSiteSetting)
			Me.Site = site
		End Sub

		Public ReadOnly Property Site As IRemoteSiteSetting

		''' <summary>The local server among hosts, or Nothing when none is on this machine.</summary>
		Public Shared Function FindLocal(hosts As IEnumerable(Of XmlRemoteSiteSetting)) As Server
			Dim site = hosts?.FirstOrDefault(Function(h) IsLoopback(h.Http?.Address))
			Return If(site Is Nothing, Nothing, New Server(site))
		End Function

		Private Shared Function IsLoopback(address As String) As Boolean
			If String.IsNullOrEmpty(address) Then Return False
			If address.Equals("localhost", StringComparison.OrdinalIgnoreCase) Then Return True
			Dim ip As Net.IPAddress = Nothing
			Return Net.IPAddress.TryParse(address, ip) AndAlso Net.IPAddress.IsLoopback(ip)
		End Function

	End Class

End Namespace
