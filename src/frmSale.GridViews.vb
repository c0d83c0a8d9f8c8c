' Sets up the sale form's grids and a few of its editors. Each LoadDefaultView handler builds one
' grid's columns, sort keys, summaries and, for the two commission grids, edit and delete rights
' from the current user's permissions. The CustomRowFilter handlers hide rows by vendor-service
' state or by dealer privacy. Other members keep the sites list in step with the sale's client,
' pull sale figures from Program.PritetroServer behind a wait form, open a linked remote form, and
' prefetch commission data when the item changes. Sale is a typed view of the base form's
' DetailItem, and every handler here reads the sale through it.
Imports DevExpress.Data, DevExpress.Data.Filtering, DevExpress.Docs, DevExpress.Office, DevExpress.Printing, DevExpress.Spreadsheet, DevExpress.Utils, DevExpress.Utils.Menu, DevExpress.XtraBars, DevExpress.XtraEditors, DevExpress.XtraEditors.Controls, DevExpress.XtraEditors.Repository, DevExpress.XtraGrid, DevExpress.XtraGrid.Columns, DevExpress.XtraGrid.Views.BandedGrid, DevExpress.XtraGrid.Views.Grid, DevExpress.XtraLayout
Imports DevExpress.Xpo
Imports DevExpress.XtraSplashScreen
Imports Belnorex.Controls
Imports Belnorex.Extensions
Imports Belnorex.Actions
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.Security
Imports Belnorex.xExtensions
Imports Belnorex.xUi
Imports Belnorex.xUtils
Imports Belnorex.Controls.Windows.Forms
Imports Belnorex.Controls.Windows.Forms.Extensions
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Base.Internal
Imports System.Collections.ObjectModel

Partial Public Class frmSale
    Inherits xUi.BaseDetailForm
    Implements IAttachmentCollectionProvider

    ''' <summary>
    ''' Columns appear in AddColumn call order. The Site and ServiceNumber columns are created but
    ''' start hidden.
    ''' </summary>
    Private Sub SetupSaleCommissionDefaultView(sender As Object, e As EventArgs) Handles gridSaleCommission.LoadDefaultView
        gridSaleCommission.Info.AddColumn(SaleCommission.Fields.CommissionType)
        gridSaleCommission.Info.AddColumn(SaleCommission.Fields.Dealer.DisplayName)
        gridSaleCommission.Info.AddColumn(SaleCommission.Fields.VendorService.Site.DisplayName).Visible = False
        gridSaleCommission.Info.AddColumn(SaleCommission.Fields.VendorService.ServiceNumber).Visible = False
        gridSaleCommission.Info.AddColumn(SaleCommission.Fields.Description)
        gridSaleCommission.Info.AddColumn(SaleCommission.Fields.Quantity)
        gridSaleCommission.Info.AddColumn(SaleCommission.Fields.BaseSaleCommission)
        gridSaleCommission.Info.AddColumn(SaleCommission.Fields.CommissionPercent)
        gridSaleCommission.Info.AddColumn(SaleCommission.Fields.Multiplier)
        ' Amount keeps its Sum summary while hidden, so the summary is already in place if the
        ' column is shown. AmountSubmitted is the visible summed figure.
        gridSaleCommission.Info.AddColumn(SaleCommission.Fields.Amount, DevExpress.Data.SummaryItemType.Sum).Visible = False
        gridSaleCommission.Info.AddColumn(SaleCommission.Fields.AmountSubmitted, DevExpress.Data.SummaryItemType.Sum)
        ' The third argument is the sort index. OrderNumber (index 0) is the primary key and
        ' OrderLineNumber (index 1) breaks ties, both descending, so the highest order and line
        ' numbers are listed first.
        gridSaleCommission.Info.AddColumn(SaleCommission.Fields.VendorServiceCommission.VendorService.OrderNumber, ColumnSortOrder.Descending, 0)
        gridSaleCommission.Info.AddColumn(SaleCommission.Fields.VendorServiceCommission.VendorService.OrderLineNumber, ColumnSortOrder.Descending, 1)
        ' Rights are read once for Session.UserId each time the default view loads, so a
        ' permission change only shows after the view is rebuilt.
        gridSaleCommission.Info.IsEditable = SecuritySystem.Structure.SaleCommission.Access.Modify.Allowed(Session.UserId)
        gridSaleCommission.Info.AllowDelete = SecuritySystem.Structure.SaleCommission.Access.Delete.Allowed(Session.UserId)
    End Sub

    ''' <summary>
    ''' Unlike the two commission grids, this view sets no sort order and no IsEditable or
    ''' AllowDelete, so those stay at the grid's own settings. Only AmountExGST carries a footer
    ''' sum.
    ''' </summary>
    Private Sub SetupSupplierPaymentsDefaultView(sender As Object, e As EventArgs) Handles gridSupplierPayments.LoadDefaultView
        gridSupplierPayments.Info.AddColumn(SupplierCommissionPayment.Fields.CommissionType)
        gridSupplierPayments.Info.AddColumn(SupplierCommissionPayment.Fields.Invoice.ReceivedDate)
        gridSupplierPayments.Info.AddColumn(SupplierCommissionPayment.Fields.ProductDescription)
        gridSupplierPayments.Info.AddColumn(SupplierCommissionPayment.Fields.Quantity)
        gridSupplierPayments.Info.AddColumn(SupplierCommissionPayment.Fields.BaseAmount)
        gridSupplierPayments.Info.AddColumn(SupplierCommissionPayment.Fields.PaymentPercentage)
        gridSupplierPayments.Info.AddColumn(SupplierCommissionPayment.Fields.Multiplier)
        gridSupplierPayments.Info.AddColumn(SupplierCommissionPayment.Fields.AmountExGST, DevExpress.Data.SummaryItemType.Sum)
        gridSupplierPayments.Info.AddColumn(SupplierCommissionPayment.Fields.DealerComment)
        gridSupplierPayments.Info.AddColumn(SupplierCommissionPayment.Fields.VendorComments)
    End Sub

    ''' <summary>
    ''' Uses the same pattern as the sale commission view: OrderNumber then OrderLineNumber as
    ''' descending sort keys 0 and 1, a Sum on Amount, and edit/delete rights taken from the
    ''' VendorServiceCommission permissions for the current user.
    ''' </summary>
    Private Sub SetupVendorCommissionDefaultView(sender As Object, e As EventArgs) Handles gridVendorCommission.LoadDefaultView
        gridVendorCommission.Info.AddColumn(VendorServiceCommission.Fields.CommissionType)
        gridVendorCommission.Info.AddColumn(VendorServiceCommission.Fields.Product.Title)
        gridVendorCommission.Info.AddColumn(VendorServiceCommission.Fields.VendorService.Site.DisplayName)
        gridVendorCommission.Info.AddColumn(VendorServiceCommission.Fields.DateExpected)
        gridVendorCommission.Info.AddColumn(VendorServiceCommission.Fields.BaseSaleCommission)
        gridVendorCommission.Info.AddColumn(VendorServiceCommission.Fields.Quantity)
        gridVendorCommission.Info.AddColumn(VendorServiceCommission.Fields.BaseVendorCommission)
        gridVendorCommission.Info.AddColumn(VendorServiceCommission.Fields.VendorCommissionMultiplier)
        gridVendorCommission.Info.AddColumn(VendorServiceCommission.Fields.CommissionPercent)
        gridVendorCommission.Info.AddColumn(VendorServiceCommission.Fields.Amount, DevExpress.Data.SummaryItemType.Sum)
        gridVendorCommission.Info.AddColumn(VendorServiceCommission.Fields.VendorService.OrderNumber, ColumnSortOrder.Descending, 0)
        gridVendorCommission.Info.AddColumn(VendorServiceCommission.Fields.VendorService.OrderLineNumber, ColumnSortOrder.Descending, 1)
        gridVendorCommission.Info.AddColumn(VendorServiceCommission.Fields.Comment)
        gridVendorCommission.Info.IsEditable = SecuritySystem.Structure.VendorServiceCommission.Access.Modify.Allowed(Session.UserId)
        gridVendorCommission.Info.AllowDelete = SecuritySystem.Structure.VendorServiceCommission.Access.Delete.Allowed(Session.UserId)
    End Sub

    ''' <summary>
    ''' ListSourceRow is an index into the grid's underlying collection. ElementAtOrDefault walks
    ''' the cast sequence up to that index on every call, and returns Nothing when the index is past
    ''' the end, which leaves the row to normal filtering.
    ''' </summary>
    Private Sub gridFinancials_CustomRowFilter(sender As Object, e As RowFilterEventArgs) Handles gridFinancials.CustomRowFilter
        Dim vs As Data.Objects.VendorService = TryCast(gridFinancials.Collection.Cast(Of Object).ElementAtOrDefault(e.ListSourceRow), VendorService)
        If vs IsNot Nothing Then
            ' A row is hidden when the service is cancelled or superseded, whatever the flag. A
            ' row that is not submitted is also hidden unless ShowNonSubmittedFinancials is True.
            ' For example, a live service that is not submitted shows only while the flag is set.
            ' Handled is set only when hiding, so visible rows still pass through the grid's own
            ' filter.
            If vs.IsCancelled OrElse vs.IsSuperceded OrElse (Not ShowNonSubmittedFinancials AndAlso Not vs.IsSubmitted) Then
                e.Visible = False
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub gridFinancials_LoadDefaultView(sender As Object, e As EventArgs) Handles gridFinancials.LoadDefaultView
        ' Rows are grouped by site. GroupFormat "{1}" shows just the group value in each group
        ' row, without the column caption.
        gridFinancials.Info.AddColumn(VendorService.Fields.Site.DisplayName).Group()
        gridFinancials.GridView.GroupFormat = "{1}"
        ' Group footers are always shown, because that is where the per-site GroupSummary items
        ' added at the end of this method are drawn.
        gridFinancials.GridView.OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleAlways
        gridFinancials.Info.AddColumn(VendorService.Fields.Quantity)
        Dim ProductTitleColumn = gridFinancials.Info.AddColumn(VendorService.Fields.ProductTitle)

        ' The fixed width set next overrides whatever BestFit computed, so the title column ends
        ' up 300 pixels wide.
        ProductTitleColumn.BestFit()
        ProductTitleColumn.Width = 300

        Dim gcSaleCommisions = gridFinancials.Info.AddColumn(VendorService.Fields.TotalSaleCommissions)
        gcSaleCommisions.Caption = "Dlr Comm."
        ' Summary.Add on the column gives a grid-wide footer total. The "{0:c2}" format renders it
        ' as currency with two decimals, e.g. 1234.5 becomes the local form of 1,234.50.
        gcSaleCommisions.Summary.Add(DevExpress.Data.SummaryItemType.Sum, VendorService.Fields.TotalSaleCommissions.PropertyName, "{0:c2}")
        gcSaleCommisions.BestFit()

        Dim gcSaleCommisionsSubmitted = gridFinancials.Info.AddColumn(VendorService.Fields.TotalSaleCommissionsSubmitted)
        gcSaleCommisionsSubmitted.Caption = "Submitted Dlr Comm."
        gcSaleCommisionsSubmitted.Summary.Add(DevExpress.Data.SummaryItemType.Sum, VendorService.Fields.TotalSaleCommissionsSubmitted.PropertyName, "{0:c2}")
        gcSaleCommisionsSubmitted.BestFit()

        Dim gcSaleCommisionsPaid = gridFinancials.Info.AddColumn(VendorService.Fields.TotalSaleCommissionsPaid)
        gcSaleCommisionsPaid.Caption = "Dlr Comm Paid"
        gcSaleCommisionsPaid.Summary.Add(DevExpress.Data.SummaryItemType.Sum, VendorService.Fields.TotalSaleCommissionsPaid.PropertyName, "{0:c2}")
        gcSaleCommisionsPaid.BestFit()

        ' This column and the ones after it are configured only when AddColumn returns a column.
        Dim gcCommissions = gridFinancials.Info.AddColumn(VendorService.Fields.TotalVendorCommissions)
        If gcCommissions IsNot Nothing Then
            gcCommissions.Summary.Add(DevExpress.Data.SummaryItemType.Sum, VendorService.Fields.TotalVendorCommissions.PropertyName, "{0:c2}")
            gcCommissions.Caption = "Telstra Comm"
            gcCommissions.BestFit()
        End If

        Dim gcCommissionsUnsat = gridFinancials.Info.AddColumn(VendorService.Fields.TotalVendorCommissionsSubmitted)
        If gcCommissionsUnsat IsNot Nothing Then
            gcCommissionsUnsat.Summary.Add(DevExpress.Data.SummaryItemType.Sum, VendorService.Fields.TotalVendorCommissionsSubmitted.PropertyName, "{0:c2}")
            gcCommissionsUnsat.Caption = "Submitted Telstra Comm."
            gcCommissionsUnsat.BestFit()
        End If

        Dim gcCommissionsPaid = gridFinancials.Info.AddColumn(VendorService.Fields.TotalVendorCommissionsPaid)
        If gcCommissionsPaid IsNot Nothing Then
            gcCommissionsPaid.Summary.Add(DevExpress.Data.SummaryItemType.Sum, VendorService.Fields.TotalVendorCommissionsPaid.PropertyName, "{0:c2}")
            gcCommissionsPaid.Caption = "Telstra Comm Paid"
            gcCommissionsPaid.BestFit()
        End If

        Dim gcEarnings = gridFinancials.Info.AddColumn(VendorService.Fields.TotalRetainedEarnings)
        If gcEarnings IsNot Nothing Then
            gcEarnings.Caption = "Total RE"
            gcEarnings.Summary.Add(DevExpress.Data.SummaryItemType.Sum, VendorService.Fields.TotalRetainedEarnings.PropertyName, "{0:c2}")
            gcEarnings.BestFit()
        End If

        Dim gcEarningsUnsat = gridFinancials.Info.AddColumn(VendorService.Fields.TotalRetainedEarningsSubmitted)
        If gcEarningsUnsat IsNot Nothing Then
            gcEarningsUnsat.Caption = "Submitted RE"
            gcEarningsUnsat.Summary.Add(DevExpress.Data.SummaryItemType.Sum, VendorService.Fields.TotalRetainedEarningsSubmitted.PropertyName, "{0:c2}")
            gcEarningsUnsat.BestFit()
        End If

        Dim gcEarningsPaid = gridFinancials.Info.AddColumn(VendorService.Fields.TotalRetainedEarningsPaid)
        If gcEarningsPaid IsNot Nothing Then
            gcEarningsPaid.Summary.Add(DevExpress.Data.SummaryItemType.Sum, VendorService.Fields.TotalRetainedEarningsPaid.PropertyName, "{0:c2}")
            gcEarningsPaid.Caption = "RE Paid"
            gcEarningsPaid.BestFit()
        End If

        gridFinancials.Info.AddColumn(VendorService.Fields.ServiceNumber)

        ' These are per-group sums, separate from the column footer totals above. Passing each
        ' column ties its sum to that column's cell in the site's group footer, so the order of
        ' these Add calls does not change the layout.
        gridFinancials.GridView.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, VendorService.Fields.TotalSaleCommissionsSubmitted.PropertyName, gcSaleCommisionsSubmitted, "{0:c2}")
        gridFinancials.GridView.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, VendorService.Fields.TotalSaleCommissions.PropertyName, gcSaleCommisions, "{0:c2}")
        gridFinancials.GridView.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, VendorService.Fields.TotalSaleCommissionsPaid.PropertyName, gcSaleCommisionsPaid, "{0:c2}")
        gridFinancials.GridView.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, VendorService.Fields.TotalVendorCommissions.PropertyName, gcCommissions, "{0:c2}")
        gridFinancials.GridView.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, VendorService.Fields.TotalVendorCommissionsSubmitted.PropertyName, gcCommissionsUnsat, "{0:c2}")
        gridFinancials.GridView.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, VendorService.Fields.TotalVendorCommissionsPaid.PropertyName, gcCommissionsPaid, "{0:c2}")
        gridFinancials.GridView.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, VendorService.Fields.TotalRetainedEarnings.PropertyName, gcEarnings, "{0:c2}")
        gridFinancials.GridView.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, VendorService.Fields.TotalRetainedEarningsSubmitted.PropertyName, gcEarningsUnsat, "{0:c2}")
        gridFinancials.GridView.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, VendorService.Fields.TotalRetainedEarningsPaid.PropertyName, gcEarningsPaid, "{0:c2}")
    End Sub


    ''' <summary>
    ''' Each colour is copied only when it is not Transparent. The values are compared with ToArgb,
    ''' so any colour with the same ARGB value as Transparent also counts as "no colour". When a
    ''' colour is skipped, the editor keeps whatever colour it already had.
    ''' </summary>
    Private Sub txtAccountStatus_EditValueChanged(sender As Object, e As EventArgs) Handles txtAccountStatus.EditValueChanged
        If Sale IsNot Nothing AndAlso Sale.ClientToBill IsNot Nothing AndAlso Sale.ClientToBill.AccountStatus IsNot Nothing Then
            If Sale.ClientToBill.AccountStatus.BackColor.ToArgb <> Color.Transparent.ToArgb Then
                txtAccountStatus.BackColor = Sale.ClientToBill.AccountStatus.BackColor
            End If

            If Sale.ClientToBill.AccountStatus.ForeColor.ToArgb <> Color.Transparent.ToArgb Then
                txtAccountStatus.ForeColor = Sale.ClientToBill.AccountStatus.ForeColor
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires the AllowChangeCategory permission. The lookup opens with the current category's ID
    ''' selected. It returns Nothing on cancel, which leaves the category unchanged. Any exception
    ''' from assigning the new category is caught and ignored.
    ''' </summary>
    Private Sub txtCategory_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtCategory.ButtonClick

        If SecuritySystem.Structure.Sale.AllowChangeCategory.Allowed(Session.UserId) Then
            Dim NewCategory = XtraInputBoxHelper.ShowLookup(Of SaleCategory)("Select New Category", "Select the new sales category", Sale.Category.ID)
            Try
                If NewCategory IsNot Nothing Then
                    Sale.Category = NewCategory
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub txtCategory_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles txtCategory.MouseDoubleClick
    End Sub

    ''' <summary>
    ''' SitesCollection ends up holding the sale's client plus every site of the client's parent
    ''' entity, or of the client itself when there is no parent. For example, client C with parent
    ''' P, where P has sites S1 and S2, gives C, S1, S2, and any other item left from an earlier
    ''' client is removed.
    ''' </summary>
    Private Sub UpdateSitesCollection()
        If Sale Is Nothing Then Exit Sub
        Dim Sites As XPCollection(Of Entity) = Nothing
        Dim Client As Entity = Sale.Client
        If Client?.ParentEntity IsNot Nothing Then Client = Client.ParentEntity
        If Client IsNot Nothing Then Sites = Client.Sites
        ' The sale's client is added even when it is not one of the sites, so the current value is
        ' always in the list.
        If Not SitesCollection.Contains(Sale.Client) Then SitesCollection.Add(Sale.Client)
        If Sites IsNot Nothing Then
            For Each Item In Sites
                If Not SitesCollection.Contains(Item) Then SitesCollection.Add(Item)
            Next
        End If
        ' The loop runs over a ToList snapshot because items are removed from SitesCollection
        ' inside it, which would break enumeration of the live collection.
        For Each Item In SitesCollection.ToList
            ' The sale's client is never removed. Everything else must belong to the current Sites
            ' collection to stay, and if there is no Sites collection, everything else is removed.
            If Item IsNot Sale.Client Then
                If Sites Is Nothing OrElse Not Sites.Contains(Item) Then
                    SitesCollection.Remove(Item)
                End If
            End If
        Next
    End Sub

    Private Sub UpdatePRITETROFigures()
        ' An update needs a positive PRITETROSite and a client link. Otherwise only a warning is
        ' shown.
        If Sale.PRITETROSite > 0 And Sale.PRITETROClientLink IsNot Nothing Then
            ' The wait form is shown before the server call so the user sees which tool and order
            ' number are being read while UpdateSale runs.
            SplashScreenManager.ShowDefaultWaitForm(Nothing, Nothing)
            SplashScreenManager.Default.SetWaitFormDescription($"Updating Sale figures from {Sale.PRITETROClientLink.ToolName} Order #{Sale.PRITETROSite}")
            Try
                Program.PritetroServer.UpdateSale(Sale, 0)
            Catch ex As Exception
                ' The wait form is closed before the error box so the message is not hidden behind
                ' it. The Finally block closes it again on both the success and failure paths.
                SplashScreenManager.CloseForm(False)
                XtraMessageBox.Show($"Sale figures could not be updated: {ex.Message}", "Update Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                SplashScreenManager.CloseForm(False)
            End Try
        Else
            XtraMessageBox.Show("No PRITETRO Order is linked to this sale, please check the sale", "No PRITETRO Link", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Nothing happens when the sale has no client link or the link has no Tool. The lambda
    ''' compares an open frmPritetroRDP's QuoteTool with the linked tool by SecondaryOrderID and
    ''' quote number, and the tool's quote-tool info plus an empty action collection are passed for
    ''' the form to open as an MDI child.
    ''' </summary>
    Private Sub btnPRITETROShow_ItemClick(sender As Object, e As ItemClickEventArgs)

        Dim Tool = Sale.PRITETROClientLink?.Tool
        If Tool IsNot Nothing Then
            DefaultFormHandler.Handler.OpenForm(Of frmPritetroRDP)(True,
                                                                Function(item)
                                                                    Return item.QuoteTool.SecondaryOrderID = Tool.SecondaryOrderID AndAlso item.QuoteTool.PritetroQuoteNumber = Tool.QuoteNumber
                                                                End Function,
                                                                FormHandlerBase.OpenFormType.MDIChild,
                                                                Tool.ToQuoteToolInfo,
                                                                New FormActionCollection)

        End If
    End Sub

    ''' <summary>
    ''' Commissions, and the SaleCommissions under them, are batch-loaded for every vendor service
    ''' of the sale held in Sale, so grids that read these paths do not fetch them row by row.
    ''' </summary>
    Private Sub frmSale_ItemChanging() Handles Me.ItemChanging
        Session.This.PreFetch(Of VendorService)(Sale.VendorServices,
                                                VendorService.Fields.Commissions.PropertyName,
                                                "Commissions.SaleCommissions"
        )
    End Sub

    ''' <summary>
    ''' Only rows whose dealer assignment is private are filtered, and public rows are left alone.
    ''' The index assumes the grid's list source is Sale.SaleCommissions in the same order. Any
    ''' exception is logged and the row keeps its default visibility.
    ''' </summary>
    Private Sub gvCommission_CustomRowFilter(sender As Object, e As RowFilterEventArgs)
        Try
            Dim sc = Sale.SaleCommissions(e.ListSourceRow)
            If sc.SaleDealerAssignment.IsPrivate Then
                e.Visible = False
                If sc.Dealer.ID = Session.GetUserInfo.DealerId Then
                    e.Visible = True
                ElseIf SecuritySystem.Structure.SaleCommission.Filter.Value = SecurityFilter.All AndAlso Session.GetUserInfo.DealerGroupId > 0 Then
                    If Session.GetUserInfo.DealerGroupDealerIds.Contains(sc.Dealer.ID) Then
                        e.Visible = True
                    End If
                ElseIf SecuritySystem.Structure.SaleCommission.Filter.Value = SecurityFilter.Admin Then
                    e.Visible = True
                End If
                ' Handled is set only when the row stays hidden, so private rows that are allowed
                ' still go through the grid's normal filtering.
                If Not e.Visible Then e.Handled = True
            End If
        Catch ex As Exception
            xError($"gvCommission_CustomRowFilter {ex.ToFullMessage}")
        End Try
    End Sub

    Public ReadOnly Property AttachmentCollection As XPCollection(Of Data.Objects.Attachment) Implements IAttachmentCollectionProvider.AttachmentCollection
        Get
            ' Attachments are served from the attachment grid's own collection, so the interface
            ' and that grid always share one list.
            Return GridAttachment1.AttachmentCollection
        End Get
    End Property

    ''' <summary>
    ''' A typed wrapper over the base form's DetailItem. Setting Sale is the same as changing the
    ''' form's current item.
    ''' </summary>
    Public Property Sale As Sale
        Get
            Return DetailItem
        End Get
        Set(value As Sale)
            DetailItem = value
        End Set
    End Property

    ''' <summary>
    ''' Applies the same visibility rule as gvCommission_CustomRowFilter to Sale.DealerAssignments.
    ''' It reads the SaleCommission security filter rather than a separate setting, so both grids
    ''' change together when that permission changes.
    ''' </summary>
    Private Sub gvDealerAssignment_CustomRowFilter(sender As Object, e As RowFilterEventArgs)
        Try
            Dim sa = Sale.DealerAssignments(e.ListSourceRow)
            If sa.IsPrivate Then
                e.Visible = False
                If sa.Dealer.ID = Session.GetUserInfo.DealerId Then
                    e.Visible = True
                ElseIf SecuritySystem.Structure.SaleCommission.Filter.Value = SecurityFilter.All AndAlso Session.GetUserInfo.DealerGroupId > 0 Then
                    If Session.GetUserInfo.DealerGroupDealerIds.Contains(sa.Dealer.ID) Then
                        e.Visible = True
                    End If
                ElseIf SecuritySystem.Structure.SaleCommission.Filter.Value = SecurityFilter.Admin Then
                    e.Visible = True
                End If
                If Not e.Visible Then e.Handled = True
            End If
        Catch ex As Exception
            xError($"gvDealerAssignment_CustomRowFilter {ex.ToFullMessage}")
        End Try
    End Sub

End Class
