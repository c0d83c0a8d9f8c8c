''' <summary>
''' An exception type with no message or inner exception; its only constructor just calls the base
''' Exception constructor.
''' </summary>
Public Class ClientUpgradeRequiredException : Inherits Exception
    Public Sub New()
        MyBase.New()
    End Sub

End Class
