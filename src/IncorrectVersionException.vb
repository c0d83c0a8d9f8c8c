''' <summary>
''' Exception raised to report a version mismatch, carrying only a message.
''' </summary>
Public Class IncorrectVersionException
    Inherits Exception
    Sub New(ByVal Message As String)
        MyBase.New(Message)
    End Sub
End Class
