' Edits one dealer group: its name and description are bound to text boxes, and two grids list its
' dealer memberships and its users. Each time the form's item changes, both grids are cleared and
' then rebound to the group's collections. The add button offers a lookup of dealers and appends a
' new membership. Right-click menus remove the selected rows. Renaming the group refreshes the
' window title.
Imports DevExpress.Data.Filtering
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Namespace xWinClient
Public Class frmDealerGroup

    Public Sub New(ByVal ID As Object, Optional ByVal OpenActions As Belnorex.Actions.FormActionCollection = Nothing)
        MyBase.New(ID, OpenActions)

        InitializeComponent()
    End Sub

    Public Overrides Function DetailItemType() As Type
        Return GetType(DealerGroup)
    End Function

    Protected Overrides Function GetTitle() As String
        ' Falls back to the base title while no group is loaded.
        If DealerGroup IsNot Nothing Then
            Return DealerGroup.Name
        Else
            Return MyBase.GetTitle
        End If
    End Function

    Protected Overrides Sub SetupLookups()

    End Sub

    Protected Overrides Sub BindControls()
        'General Tab'
        Bind(txtTitle, DealerGroup.Fields.Name)
        Bind(txtDescription, DealerGroup.Fields.Description)
        colDealer.Bind(DealerGroupMembership.Fields.Dealer.TradingName)
        colDealerCode.Bind(DealerGroupMembership.Fields.Dealer.Code)

        colUser.Bind(User.Fields.Fullname)
        colUserDealer.Bind(User.Fields.Dealer.TradingName)
    End Sub

    ''' <summary>
    ''' Typed view of DetailItem; it is Nothing when no item is loaded, which GetTitle and the
    ''' change handler check for.
    ''' </summary>
    Public ReadOnly Property DealerGroup As DealerGroup
        Get
            Return DetailItem
        End Get
    End Property

    Private Sub frmDealerGroup_ItemChanged() Handles Me.ItemChanged
        ' Clearing both grids first stops them from keeping the previous group's rows when the new
        ' item is Nothing.
        grdDealer.DataSource = Nothing
        grdUser.DataSource = Nothing
        If DealerGroup IsNot Nothing Then
            ' Only the membership collection gets this flag; the user collection is left as it is.
            DealerGroup.DealerLinks.DeleteObjectOnRemove = True
            ' Uses the same nested dealer fields that the columns bind to in BindControls.
            DealerGroup.DealerLinks.EnsureDisplayable(DealerGroupMembership.Fields.Dealer.TradingName, DealerGroupMembership.Fields.Dealer.Code)
            grdDealer.DataSource = DealerGroup.DealerLinks
            DealerGroup.Users.EnsureDisplayable(User.Fields.Dealer.TradingName)
            grdUser.DataSource = DealerGroup.Users
        End If
    End Sub

    Private Sub grdvUser_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles grdvUser.PopupMenuShowing
        ' The menu is extended only for right-clicks on a data row while at least one row is
        ' selected.
        If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Row And e.HitInfo.InRow Then
            If grdvUser.GetSelectedRows.Length > 0 Then
                e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Delete", Sub() grdvUser_DeleteClick()))
            End If
        End If
    End Sub

    Private Sub grdvDealer_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles grdvDealer.PopupMenuShowing
        If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Row And e.HitInfo.InRow Then
            If grdvDealer.GetSelectedRows.Length > 0 Then
                e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Delete", Sub() grdvDealer_DeleteClick()))
            End If
        End If
    End Sub

    Private Sub frmDealerGroup_ItemPropertyChanged(sender As Object, e As DevExpress.Xpo.ObjectChangeEventArgs) Handles Me.ItemPropertyChanged
        ' Only a name change refreshes the title, since GetTitle reads only the name.
        If DealerGroup.Fields.Name.Is(e.PropertyName) Then
            UpdateTitle()
        End If
    End Sub

    Private Sub frmDealerGroup_ItemSaved() Handles Me.ItemSaved
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim Caption As String = "Add Dealer"
        Dim Text As String = $"Select dealer to add to Dealer Group {DealerGroup.Name}"

        ' The criterion is built from the group's current dealer ids, turned into operand values
        ' and negated. For ids 3 and 7, it is NOT ID In (3, 7).
        Dim Dealer As Dealer = XtraInputBoxHelper.ShowLookup(Of Dealer)(Caption, Text, Nothing, Session, DealerGroup.Fields.ID.In(DealerGroup.ToDealerGroupInfo.DealerIds.ConvertTo(Of Integer, OperandValue)(Function(i) i.ToOperandValue).ToArray).Not())
        If Dealer IsNot Nothing Then
            ' The link is created in the form's own Session and joined to the group through the
            ' collection. Nothing is saved here.
            Dim Link As New DealerGroupMembership(Session)
            Link.Dealer = Dealer
            DealerGroup.DealerLinks.Add(Link)
        End If
    End Sub

    Private Sub grdvUser_DeleteClick()
        ' The selected rows are copied to a list before any removal, because removing from the
        ' bound collection changes which object each later row handle points to.
        Dim list As New List(Of User)
        Dim selectedRows As Integer() = grdvUser.GetSelectedRows()
        For i As Integer = 0 To selectedRows.Length - 1
            Dim selectedRow As Integer = selectedRows(i)
            list.Add(DirectCast(grdvUser.GetRow(selectedRow), User))
        Next i
        For Each item In list
            DealerGroup.Users.Remove(item)
        Next
    End Sub

    Private Sub grdvDealer_DeleteClick()
        ' Uses the same copy-then-remove order as the user grid.
        Dim list As New List(Of DealerGroupMembership)
        Dim selectedRows As Integer() = grdvDealer.GetSelectedRows()
        For i As Integer = 0 To selectedRows.Length - 1
            Dim selectedRow As Integer = selectedRows(i)
            list.Add(DirectCast(grdvDealer.GetRow(selectedRow), DealerGroupMembership))
        Next i
        For Each item In list
            DealerGroup.DealerLinks.Remove(item)
        Next
    End Sub

End Class
End Namespace
