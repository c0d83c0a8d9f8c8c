' Binds the shared detail form base to User records. The base class learns the item type from
' DetailItemType, and the User property returns the current DetailItem typed as a User.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls, DevExpress.XtraEditors, DevExpress.XtraEditors.Repository, DevExpress.XtraGrid
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraGrid.Views.Grid, DevExpress.Spreadsheet
Imports Belnorex.Data.D, Belnorex.Data.Objects, DevExpress.Xpo, Belnorex.Data.Extensions
Imports System.ComponentModel, Utils.Defaults
Imports DevExpress.Data.Filtering, DevExpress.Data.Linq.Helpers

Partial Public Class frmUser
    Inherits xUi.BaseDetailForm

    Public Overrides Function DetailItemType() As System.Type
        ' Inside Namespace Belnorex, Data.Objects resolves to Belnorex.Data.Objects.User, the same
        ' type the Imports bring in.
        Return GetType(Data.Objects.User)
    End Function

    Public ReadOnly Property User As Data.Objects.User
        Get
            ' The value comes straight from the base form's DetailItem, which is expected to match
            ' the type DetailItemType returns.
            Return DetailItem
        End Get
    End Property

End Class
