''' <summary>
''' Checks that the client-settings exception names the server in its message and keeps the given
''' cause as its inner exception.
''' </summary>
Public Class StartupTests
	<Fact>
	Public Sub ClientSettingUnavailableNamesTheServer()
		Dim inner As New Exception("down")
		Dim ex As New Belnorex.ClientSettingUnavailableException("localhost:1", inner)
		Assert.Equal("Client Settings were unavailable from localhost:1", ex.Message)
		Assert.Same(inner, ex.InnerException)
	End Sub
End Class
