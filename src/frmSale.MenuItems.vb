' Handlers behind the sale form's grid popup menu items, bar buttons and site lookup buttons. Grid
' handlers read the target row either from the GridHitInfo stored in the clicked menu item's Tag
' or from the PopupMenuShowingEventArgs captured when the menu opened. Edits go straight onto
' objects in the form's Session. The exception is the site editor, which works in a nested unit of
' work and commits only when its flyout returns OK. Input dialogs return Nothing on cancel, and
' every handler then leaves data untouched.
Imports DevExpress.Utils.Menu
Imports DevExpress.Xpo
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.Resources
Imports Belnorex.xUi

Partial Public Class frmSale
    Inherits BaseDetailForm

    ''' <summary>
    ''' Both values are asked for before anything is written, so cancelling either dialog leaves
    ''' every selected row unchanged. The selection check must pass before any dialog opens.
    ''' </summary>
    Private Sub gridVendorCommission_BatchUpdateBaseCommission(sender As Object, e As EventArgs)
        Dim ghi = CType(CType(sender, DXMenuItem).Tag, GridHitInfo)
        If Not gridVendorCommission_BatchUpdateCheckSelection(ghi) Then
            Exit Sub
        End If
        Dim rv = XtraInputBoxHelper.ShowDecimal("Update Vendor Base Commission", $"Enter new Vendor Base Commission to apply to {gridVendorCommission.Info.Selection.SelectedCount} rows", 0D)
        If rv IsNot Nothing Then
            ' The sale prompt defaults to the vendor value just entered, so typing 0.05 for vendor
            ' offers 0.05 here as well.
            Dim rs = XtraInputBoxHelper.ShowDecimal("Update Sale Base Commission", $"Enter new Sale Base Commission to apply to {gridVendorCommission.Info.Selection.SelectedCount} rows", rv.Value)
            If rs IsNot Nothing Then
                ' Walks the grid selection by index and casts each row. Every selected row is
                ' expected to be a VendorServiceCommission, otherwise the cast throws.
                For idx As Integer = 0 To gridVendorCommission.Info.Selection.SelectedCount - 1
                    Dim vsc = CType(gridVendorCommission.Info.Selection.GetSelectedRow(idx), VendorServiceCommission)
                    vsc.BaseSaleCommission = rs.Value
                    vsc.BaseVendorCommission = rv.Value
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the base commission update, but with one multiplier value that starts the
    ''' dialog at 0.
    ''' </summary>
    Private Sub gridVendorCommission_BatchUpdateVendorMultiplier(sender As Object, e As EventArgs)
        Dim ghi = CType(CType(sender, DXMenuItem).Tag, GridHitInfo)
        If Not gridVendorCommission_BatchUpdateCheckSelection(ghi) Then
            Exit Sub
        End If
        Dim rv = XtraInputBoxHelper.ShowDecimal("Update Vendor Multiplier", $"Enter new multiplier to apply to {gridVendorCommission.Info.Selection.SelectedCount} rows", 0D)
        If rv IsNot Nothing Then
            For idx As Integer = 0 To gridVendorCommission.Info.Selection.SelectedCount - 1
                Dim vsc = CType(gridVendorCommission.Info.Selection.GetSelectedRow(idx), VendorServiceCommission)
                vsc.VendorCommissionMultiplier = rv.Value
            Next
        End If
    End Sub

    Private Sub btnShowNonSubmittedFinancials_ItemClick(sender As Object, e As ItemClickEventArgs)
        Dim btn = CType(e.Item, BarCheckItem)
        ' Stores the toggle's state, then refreshes the view's data so the grid re-reads its rows
        ' with the new flag.
        ShowNonSubmittedFinancials = btn.Checked
        gridFinancials.GridView.RefreshData()
    End Sub

    ''' <summary>
    ''' The new assignment takes the share left over from a whole of 1. For example, existing 0.6
    ''' and 0.25 leave 0.15, while existing shares summing to 1.2 give -0.2, which is clamped to 0.
    ''' </summary>
    Private Sub btnReportingAssignment_ItemClick(sender As Object, e As ItemClickEventArgs)
        Dim ra As New SaleReportingAssignment(Session)
        Dim remaining As Decimal = 1
        remaining -= Sale.ReportingAssignments.Sum(Function(r) r.Percent)
        ra.Percent = If(remaining >= 0, remaining, 0D)
        Sale.ReportingAssignments.Add(ra)
    End Sub

    ''' <summary>
    ''' Contactable means active with at least one of Mobile or Phone non-empty. For example, an
    ''' active user with an empty Mobile but a set Phone returns True.
    ''' </summary>
    Private Shared Function IsContactableUser(u As User) As Boolean
        Return Not u.Inactive And Not (String.IsNullOrEmpty(u.Mobile) And String.IsNullOrEmpty(u.Phone))
    End Function

    Private Shared Function UserLastActivity(u As User) As Date
        Return u.LastActivityDate
    End Function

    Private Shared Function UserFullname(u As User) As String
        Return u.Fullname
    End Function

#Region "Sale Watchers"

    ''' <summary>
    ''' Asks the sale whether the session user is watching and sets the button caption and icon to
    ''' match.
    ''' </summary>
    Private Async Function UpdateSaleWatchStatus() As Task
        If (Await Sale.IsUserWatching(Session.UserId)) Then
            btnWatchSale.Show("Watching", Images.FavoriteSvg)
        Else
            btnWatchSale.Show("Watch Sale", Images.FavoriteAddSvg)
        End If
    End Function

    ''' <summary>
    ''' Toggles the watch, then re-queries through UpdateSaleWatchStatus instead of assuming the
    ''' outcome, so the button reflects the stored state.
    ''' </summary>
    Private Async Sub btnWatchSale_ItemClick(sender As Object, e As ItemClickEventArgs)
        If (Await Sale.IsUserWatching(Session.UserId)) Then
            Await Sale.RemoveUserWatching(Session.UserId)
        Else
            Await Sale.AddUserWatching(Session.UserId)
        End If
        Await UpdateSaleWatchStatus()
    End Sub

#End Region

    Private Sub btnShowCommissionColumns_ItemClick(btnShowCommission As BelnorexBarItem(Of BarCheckItem), o As Object, a As ItemClickEventArgs)
        ' RetainColumnOnHide is forced on while visibility changes and then restored to its
        ' previous setting. ToList snapshots the columns so changing visibility does not disturb
        ' the loop.
        Dim retain = gridFinancials.Info.RetainColumnOnHide
        gridFinancials.Info.RetainColumnOnHide = True
        For Each col As GridColumn In gridFinancials.GridView.Columns.ToList()
            ' Any column whose field name contains either substring follows the check state. The
            ' other columns are left as they are.
            If col.FieldName.Contains("RetainedEarning") Or col.FieldName.Contains("VendorCommission") Then
                col.Visible = btnShowCommission.Item.Checked
            End If
        Next
        gridFinancials.Info.RetainColumnOnHide = retain
    End Sub

    ''' <summary>
    ''' Button index 1 edits the selected site and index 2 adds a new one. The busy overlay is shown
    ''' first and hidden on every early exit and before the flyout opens.
    ''' </summary>
    Private Async Sub luQualSite_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        Dim luQualSite = CType(sender, LookUpEdit)
        Me.ShowBusyOverlay(False)
        If e.Button.Index = 1 Or e.Button.Index = 2 Then
            If luQualSite.EditValue Is Nothing Then
                XtraMessageBox.Show("No Site selected to edit")
                Me.HideBusyOverlay()
                Exit Sub
            End If
        End If
        ' This check runs for the Add button too, so adding also needs an Entity selected.
        Dim selectedSite = TryCast(luQualSite.EditValue, Entity)
        If selectedSite Is Nothing Then
            XtraMessageBox.Show("Unexpected value")
            Me.HideBusyOverlay()
            Exit Sub
        End If
        Dim saleClient = Sale?.Client
        If saleClient Is Nothing Then
            XtraMessageBox.Show("Unexpected sale client value")
            Me.HideBusyOverlay()
            Exit Sub
        End If

        ' Work happens in a nested unit of work so flyout edits reach the form's session only
        ' through CommitChanges. Cancel drops them, and the unit is disposed on both paths.
        Dim ns = Session.This.BeginNestedUnitOfWork()
        Dim siteToEdit As Entity = Nothing
        If e.Button.Index = 1 Then ' Edit
            siteToEdit = ns.GetNestedObject(selectedSite)
        ElseIf e.Button.Index = 2 Then ' Add
            siteToEdit = New Entity(ns)
            Dim parentClient = ns.GetNestedObject(saleClient)
            Dim trName = parentClient.TradingName
            ' Drops the last hyphen-separated segment and joins the rest with spaces. For example,
            ' "Acme - Sydney - HQ" becomes "Acme Sydney", and the site is named "Acme Sydney - New
            ' Site". A name without a hyphen is used whole, as in "Acme - New Site".
            If trName.Split("-"c).Length > 1 Then
                Dim splitName = trName.Split("-"c)
                trName = String.Empty
                For i As Integer = 0 To splitName.Length - 2
                    If Not String.IsNullOrEmpty(trName) Then
                        trName &= " "
                    End If
                    trName &= splitName(i).Trim
                Next
            End If
            With siteToEdit
                .Dealer = parentClient.Dealer
                ' The new site hangs from the client's own parent when it has one, otherwise from
                ' the client itself, so it is only one level deep.
                .ParentEntity = If(parentClient.ParentEntity Is Nothing, parentClient, parentClient.ParentEntity)
                .TradingName = trName & " - New Site"
                .LegalName = parentClient.LegalName
                .ACN = parentClient.ACN
                .ABN = parentClient.ABN
                .CIDN = parentClient.CIDN
                .Industry = parentClient.Industry
                .TelstraBusinessUnit = parentClient.TelstraBusinessUnit
                .CompanyType = parentClient.CompanyType
                .Contact1DisplayName = parentClient.Contact1DisplayName
                .Contact1FirstName = parentClient.Contact1FirstName
                .Contact1LastName = parentClient.Contact1LastName
                .Contact1Position = parentClient.Contact1Position
                .Contact1Phone = parentClient.Contact1Phone
                .Contact1AltPhone = parentClient.Contact1AltPhone
                .Contact1Email = parentClient.Contact1Email
            End With

        End If
        Me.HideBusyOverlay()
        ' The overlay is hidden before awaiting so the user can work in the flyout.
        Select Case Await BelnorexClientSimpleEdit.ShowFlyoutAsync(Me.FindForm, siteToEdit, "Edit Client", False, True, True, True, False, 0)
            Case DialogResult.OK
                ns.CommitChanges()
                UpdateSitesCollection()

                If e.Button.Index = 2 Then
                    ' AddNew - select newly created site
                    Dim createdSite As Entity = ns.GetParentObject(siteToEdit)
                    luQualSite.EditValue = createdSite
                End If
            Case Else
                ns.DropChanges()
        End Select
        ns.Dispose()
    End Sub

    Private Sub miReallocateSupplierPayment_Click(ByVal e As PopupMenuShowingEventArgs, ByVal obj As Object, ByVal arg As System.EventArgs)
        ' The default of -1 and the check for a value above 0 mean only a positive sale number
        ' proceeds. Among the confirmation answers, only Yes continues.
        Dim res = XtraInputBoxHelper.ShowInteger("Reallocate", "Enter sale number to allocate to", -1)
        If res IsNot Nothing AndAlso res > 0 Then
            Try
                Dim s = Session.GetObjectByKey(Of Sale)(res)
                If s IsNot Nothing Then
                    If XtraMessageBox.Show($"Do you wish to allocate to {vbCrLf}{vbCrLf}{s.DisplayName}", "Confirm Sale", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
                        Dim p As SupplierCommissionPayment = gridSupplierPayments.GridView.GetRow(e.HitInfo.RowHandle)
                        ' With DeleteObjectOnRemove off, removing the payment from this sale's
                        ' collection detaches it rather than deleting it, so it can be added to
                        ' the target sale. This sale's commission amounts are then recalculated.
                        CType(Sale.SupplierCommissionPayments, XPBaseCollection).DeleteObjectOnRemove = False
                        Sale.SupplierCommissionPayments.Remove(p)
                        s.SupplierCommissionPayments.Add(p)
                        Sale.UpdateCommissionAmounts()
                    End If
                End If
            Catch ex As Exception
                XtraMessageBox.Show($"An error occurred trying to reallocate{Environment.NewLine}{Environment.NewLine}{ex.ToFullMessage()}")
            End Try
        End If
    End Sub

    Private Sub miSetSupplierPaymentStatus_Click(ByVal e As PopupMenuShowingEventArgs, ByVal obj As Object, ByVal arg As System.EventArgs)
        ' Takes the row under the right-click and opens the status picker on its current status. A
        ' cancelled picker leaves the status unchanged.
        Dim p As SupplierCommissionPayment = gridSupplierPayments.GridView.GetRow(e.HitInfo.RowHandle)
        Dim result = XtraInputBoxHelper.ShowLookupEnum(Of SupplierCommissionPayment.PaymentStatusEnum)("Change Payment Status", "Select new payment status", p.Status)
        If result IsNot Nothing Then
            p.Status = result.Value
        End If
    End Sub

    Private Sub miAddSaleToProject_Click(ByVal projectForm As frmProject, ByVal menu As Object, ByVal arg As System.EventArgs)
        ' The sale is fetched by ID in the project form's own session, because the project's
        ' collection takes objects from that session rather than this form's Sale.
        projectForm.Project.Sales.Add(projectForm.Session.GetObjectByKey(Of Sale)(Sale.ID))
    End Sub

    ''' <summary>
    ''' Matches an open frmPritetroRDP by comparing its QuoteTool ID with the info record's ID. The
    ''' overload below compares it with a QuoteTool's ID instead.
    ''' </summary>
    Private Shared Function IsQuoteToolForm(f As frmPritetroRDP, info As QuoteToolInfo) As Boolean
        Return f.QuoteTool.ID = info.ID
    End Function

    Private Shared Function IsQuoteToolForm(f As frmPritetroRDP, tool As QuoteTool) As Boolean
        Return f.QuoteTool.ID = tool.ID
    End Function

    Private Sub miRemoveDealerAssignment_Click(ByVal e As PopupMenuShowingEventArgs, ByVal s As Object, ByVal a As System.EventArgs)
        Dim da = TryCast(gvDealerAssignment.GetRow(e.HitInfo.RowHandle), SaleDealerAssignment)
        If da IsNot Nothing Then
            ' Keeps at least one dealer assignment on the sale.
            If Sale.DealerAssignments.Count = 1 Then
                XtraMessageBox.Show("You cannot remove as this is the last assignment", "Cannot Remove", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Exit Sub
            End If
            ' The percent is shown with the p2 format, so 0.5 appears as 50.00 %. After deletion,
            ' each vendor service's commissions are recalculated.
            If XtraMessageBox.Show($"Are you sure you wish to remove this assignment{Environment.NewLine}{Environment.NewLine}Assigned to {da.Dealer.DisplayName} at {da.AssignmentPercent.ToString("p2")}", "Confirm Removal", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = DialogResult.Yes Then
                da.Delete(True)
                For Each vs As VendorService In Sale.VendorServices
                    vs.UpdateCommissions(False)
                Next
            End If
        End If
    End Sub

End Class
