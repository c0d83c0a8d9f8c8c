Namespace xWinClient
Partial Class frmDealer
    Inherits xUi.BaseDetailForm

End Class
End Namespace
