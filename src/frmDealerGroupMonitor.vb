' Defines the monitor grid for dealer groups. It shows each group's name and manager, plus counts
' of linked dealers and linked users, and adds a toolbar button that opens a new dealer group
' detail form.
Imports DevExpress.Data.Filtering
Imports Belnorex.Data.Objects
Imports Belnorex.Resources
Imports Belnorex.xUi
Imports Belnorex.xUtils
Imports DevExpress.XtraBars

Public Class frmDealerGroupMonitor
    Public Overrides Function MonitorType() As Type
        Return GetType(Belnorex.Data.Objects.DealerGroup)
    End Function

    Protected Overrides Sub SetupDefaultView()
        GridCustomisation.AddColumn(DealerGroup.Fields.Name, False, BindType.Default, Nothing)
        GridCustomisation.AddColumn(DealerGroup.Fields.Manager.Fullname, False, BindType.Default, Nothing)
        ' Counts the DealerGroupMembership rows whose DealerGroup matches the group's ID. The
        ' Linked Users column counts User rows in the same way.
        GridCustomisation.AddColumnJoin("Linked Dealers", GetType(DealerGroupMembership), DealerGroup.Fields.ID, DealerGroupMembership.Fields.DealerGroup, Aggregate.Count, Nothing)
        GridCustomisation.AddColumnJoin("Linked Users", GetType(User), DealerGroup.Fields.ID, User.Fields.DealerGroup, Aggregate.Count, Nothing)
    End Sub
    Private btnAddDealerGroup As BelnorexBarItem(Of BarButtonItem)
    Private Sub frmDealerGroupMonitor_Load(sender As Object, e As EventArgs) Handles Me.Load
        AddToolbarButton(btnAddDealerGroup)
        btnAddDealerGroup.Show("Add Dealer Group", Images.DealerAdd16)
        ' No object is passed, so a blank DealerGroup detail form opens.
        AddHandler btnAddDealerGroup.ItemClick, Sub(menu As Object, arg As ItemClickEventArgs)
                                                    DefaultFormHandler.Handler.OpenDetailForm(Of DealerGroup)()
                                                End Sub
    End Sub
End Class
