' Declares a class that has no members of its own in this file.
Imports DevExpress.Utils

Public Class frmDealerNew

End Class
