Namespace xWinClient
Partial Class frmDealer
    Inherits Belnorex.xUi.BaseDetailForm

End Class
End Namespace
