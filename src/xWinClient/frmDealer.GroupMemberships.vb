' Removes the dealer group memberships selected in the dealer grid from the current dealer's group
' collection.
Imports Belnorex.Data.Objects
Imports Belnorex.xUi

Namespace xWinClient
Partial Public Class frmDealer
    Inherits BaseDetailForm

#Region "Form Fields"



#End Region

#Region "Custom Methods"

    Private Sub DeleteSelectedDealerGroupMemberships()
        ' Every selected row is resolved to its object before anything is removed, so removals
        ' cannot change which objects the captured row indexes point to.
        Dim lSelectedDealerGroupMemberships = New List(Of DealerGroupMembership)
        Dim selectedRowIndexes = grdvDealer.GetSelectedRows()
        For Each rowIndex As Integer In selectedRowIndexes
            ' CType throws if a selected row holds any other type.
            lSelectedDealerGroupMemberships.Add(CType(grdvDealer.GetRow(rowIndex), DealerGroupMembership))
        Next
        For Each lDealerGroupMembership In lSelectedDealerGroupMemberships
            Dealer.DealerGroups.Remove(lDealerGroupMembership)
        Next
    End Sub

#End Region


End Class
End Namespace
