Partial Class frmUser
    Inherits Belnorex.xUi.BaseDetailForm

End Class
