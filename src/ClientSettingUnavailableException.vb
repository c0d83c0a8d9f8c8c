''' <summary>
''' Signals that client settings were unavailable from a server address, keeping the causing
''' exception as the inner exception.
''' </summary>
Public Class ClientSettingUnavailableException
    Inherits Exception

    Public Sub New(serverAddress As String, innerEx As Exception)
        MyBase.New(String.Format("{0} {1}", "Client Settings were unavailable from", serverAddress), innerEx)
    End Sub
End Class
