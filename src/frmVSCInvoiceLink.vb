' Lets a user link a supplier commission payment to a sale. The constructor opens a nested unit of
' work on the payment's session, takes the payment's copy in it, and fills the text boxes from the
' payment's fields. The search buttons await searches on that copy and load the results into
' either the sale grid or the vendor service commission grid, showing one layout group and hiding
' the other. Choosing a sale, by double-click or by typing its id, sets it on the nested payment,
' commits the nested unit of work and closes the form.
Imports Belnorex.Data.Objects
Imports Belnorex.Data
Imports Belnorex.xUi
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.Data.Filtering
Imports Belnorex.Extensions

Public Class frmVSCInvoiceLink
    ''' <summary>
    ''' The nested-session copy of the payment given to the constructor; every link and search after
    ''' construction goes through this copy, not the caller's object.
    ''' </summary>
    Private Payment As SupplierCommissionPayment
    ''' <summary>
    ''' Child of the payment's own session; CommitChanges on it pushes the link into that parent
    ''' session, which still has to be committed for the change to reach the database.
    ''' </summary>
    Private Session As DevExpress.Xpo.NestedUnitOfWork
    Private CurrentAssignedSale As Sale

    ''' <summary>
    ''' Inside this constructor, Payment names the parameter, so the text boxes are filled from the
    ''' caller's object while Me.Payment holds the nested copy; both carry the same values at this
    ''' point.
    ''' </summary>
    Public Sub New(ByVal Payment As SupplierCommissionPayment)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Session = Payment.Session.BeginNestedUnitOfWork

        ' GetNestedObject gives the same record as seen by the nested session, so changes made to
        ' it stay in the nested unit of work until CommitChanges.
        Me.Payment = Session.GetNestedObject(Of SupplierCommissionPayment)(Payment)

        txtInvoiceNumber.EditValue = Payment.Invoice.ReferenceNumber
        txtItemId.EditValue = Payment.UniqueID
        txtCustomer.EditValue = Payment.CustomerName
        txtComment.EditValue = Payment.VendorComments
        TextEdit1.EditValue = Payment.PartNumber
        txtProduct.EditValue = Payment.Product
        txtServiceNumber.EditValue = Payment.ServiceIdentifier
        txtOrderNumber.EditValue = Payment.OrderNumber
        txtOrderLineNumber.EditValue = Payment.OrderLineNumber
        ' Dates show as day, abbreviated month name and two-digit year; a missing date shows an
        ' empty box instead of failing on Value.
        txtSubmissionDate.EditValue = If(Payment.SubmissionDate.HasValue, Payment.SubmissionDate.Value.ToString("dd-MMM-yy"), "")
        txtProvisionDate.EditValue = If(Payment.ProvisionDate.HasValue, Payment.ProvisionDate.Value.ToString("dd-MMM-yy"), "")
        txtQuantity.EditValue = Payment.Quantity
        txtBaseRem.EditValue = Payment.BaseAmount
        txtPaymentPercent.EditValue = Payment.PaymentPercentage
        txtMultiplier.EditValue = Payment.Multiplier
        txtAmountPaid.EditValue = Payment.CommissionPayable

        ' Each grid is typed to the objects it holds; the search handlers later assign collections
        ' of these types.
        gridSale.DataType = GetType(Sale)
        gridVendorService.DataType = GetType(VendorServiceCommission)

    End Sub

    Private Sub frmVSCInvoiceLink_Load(sender As Object, e As EventArgs) Handles Me.Load


    End Sub


    Private Sub btnLinkToVendorService_Click(sender As Object, e As EventArgs)
        XtraMessageBox.Show("not finished yet")
    End Sub

    Private Sub btnLinkToNewVendorService_Click(sender As Object, e As EventArgs) Handles btnLinkToNewVendorService.Click
        ' A result of zero or less, including the default of 0, leaves the form open with nothing
        ' changed.
        Dim id = XtraInputBoxHelper.ShowInteger("Enter Sale Id", "Enter the sale number you wish to link to", 0).Value

        If id > 0 Then
            Dim sale As Sale
            Try
                ' Loading through the nested session keeps the sale in the same session as
                ' Me.Payment, so the assignment below can be committed with it; a load error is
                ' reported and the form stays open.
                sale = Session.GetObjectByKey(Of Sale)(id)
            Catch ex As Exception
                XtraMessageBox.Show("Unable to load/locate this sale, error occurred: " + ex.Message)
                Return
            End Try

            If sale Is Nothing Then
                XtraMessageBox.Show("Sale not found")
                Return
            End If

            ' Assign, commit to the parent session, then close; without the commit the new sale
            ' stays only in the nested unit of work.
            Payment.Sale = sale
            Session.CommitChanges()
            Close()
        End If
    End Sub

    Private Sub btnLinkToNewSale_Click(sender As Object, e As EventArgs) Handles btnLinkToNewSale.Click
        XtraMessageBox.Show("not finished yet")
    End Sub

    Private Sub gridSale_RowDoubleClick(sender As Object, e As RowDoubleClickEventArgs) Handles gridSale.RowDoubleClick
        ' Double-clicking a sale row links it the same way as entering its id: set the sale,
        ' commit to the parent session, close.
        If e.RowObject IsNot Nothing AndAlso TypeOf e.RowObject Is Sale Then
            Dim v = TryCast(e.RowObject, Sale)
            Payment.Sale = v
            Session.CommitChanges()
            Close()
        End If
    End Sub

    Private Sub gridSale_LoadDefaultView(sender As Object, e As EventArgs) Handles gridSale.LoadDefaultView
        ' Default columns are added by field path, so entries such as Client.TradingName read
        ' through the sale's related objects.
        gridSale.Info.AddColumn(Sale.Fields.ID, False, Nothing, Nothing)
        gridSale.Info.AddColumn(Sale.Fields.Client.TradingName, False, Nothing, Nothing)
        gridSale.Info.AddColumn(Sale.Fields.Category.Title, False, Nothing, Nothing)
        gridSale.Info.AddColumn(Sale.Fields.Status.Title, False, Nothing, Nothing)
        gridSale.Info.AddColumn(Sale.Fields.OrderNumber, False, Nothing, Nothing)
        gridSale.Info.AddColumn(Sale.Fields.PONReference, False, Nothing, Nothing)
        gridSale.Info.AddColumn(Sale.Fields.MaximReference, False, Nothing, Nothing)
        gridSale.Info.AddColumn(Sale.Fields.TRNReference, False, Nothing, Nothing)
    End Sub

    Private Sub gridSale_CustomGridViewCustomisation(sender As Object, e As CustomGridViewCustomisationInfoEventArgs) Handles gridSale.CustomGridViewCustomisation

    End Sub

    Private Sub gridSale_ViewChanged(sender As Object, e As EventArgs) Handles gridSale.ViewChanged

    End Sub

    Private Sub BelnorexGrid1_LoadDefaultView(sender As Object, e As EventArgs) Handles gridVendorService.LoadDefaultView
        ' The first four columns read through the commission's Sale reference; the rest come from
        ' the commission itself, its vendor service or its product.
        gridVendorService.Info.AddColumn(VendorServiceCommission.Fields.Sale.ID, False, Nothing, Nothing)
        gridVendorService.Info.AddColumn(VendorServiceCommission.Fields.Sale.Client.TradingName, False, Nothing, Nothing)
        gridVendorService.Info.AddColumn(VendorServiceCommission.Fields.Sale.Category.Title, False, Nothing, Nothing)
        gridVendorService.Info.AddColumn(VendorServiceCommission.Fields.Sale.Status.Title, False, Nothing, Nothing)
        gridVendorService.Info.AddColumn(VendorServiceCommission.Fields.VendorService.Product.CommissionCode, False, Nothing, Nothing)
        gridVendorService.Info.AddColumn(VendorServiceCommission.Fields.Product.Title, False, Nothing, Nothing)
        gridVendorService.Info.AddColumn(VendorServiceCommission.Fields.Quantity, False, Nothing, Nothing)
        gridVendorService.Info.AddColumn(VendorServiceCommission.Fields.BaseVendorCommission, False, Nothing, Nothing)
        gridVendorService.Info.AddColumn(VendorServiceCommission.Fields.VendorCommissionMultiplier, False, Nothing, Nothing)
        gridVendorService.Info.AddColumn(VendorServiceCommission.Fields.CommissionPercent, False, Nothing, Nothing)
        gridVendorService.Info.AddColumn(VendorServiceCommission.Fields.AmountSubmitted, False, Nothing, Nothing)

    End Sub

    Private Sub BelnorexGrid1_ViewChanged(sender As Object, e As EventArgs) Handles gridVendorService.ViewChanged

    End Sub

    Private Sub BelnorexGrid1_CustomGridViewCustomisation(sender As Object, e As CustomGridViewCustomisationInfoEventArgs) Handles gridVendorService.CustomGridViewCustomisation

    End Sub

    Private Sub gridVendorCommission_RowDoubleClick(sender As Object, e As RowDoubleClickEventArgs) Handles gridVendorService.RowDoubleClick
        If e.RowObject IsNot Nothing AndAlso TypeOf e.RowObject Is VendorServiceCommission Then
            Dim v = e.RowObject
        End If
    End Sub

    Private Sub gridSale_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles gridSale.PopupMenuShowing
        ' Only a right-click on a data row gets the extra item; the lambda captures this sale so
        ' the menu opens the detail form for its ID.
        If e.HitInfo.InDataRow Then
            Dim sale = TryCast(e.HitInfo.View.GetRow(e.HitInfo.RowHandle), Sale)
            If sale IsNot Nothing Then
                DirectCast(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem("Open Sale", Sub() DefaultFormHandler.Handler.OpenDetailForm(Of Sale)(sale.ID, Nothing)))
            End If
        End If
    End Sub

    Private Sub gridVendorCommission_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles gridVendorService.PopupMenuShowing
        If e.HitInfo.InDataRow Then
            Dim row = TryCast(e.HitInfo.View.GetRow(e.HitInfo.RowHandle), VendorServiceCommission)
            If row IsNot Nothing Then
                ' A commission with no sale gets a message and no menu item, since the Open Sale
                ' action needs row.Sale.ID.
                If row.Sale Is Nothing Then
                    XtraMessageBox.Show($"No sale associated with this vendor service, this shouldn't happen :( please advise technical support of VSCOMM ID {row.ID} missing sale")
                    Return
                End If

                DirectCast(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem("Open Sale", Sub() DefaultFormHandler.Handler.OpenDetailForm(Of Sale)(row.Sale.ID, Nothing)))
            End If
        End If
    End Sub

    Private Sub txtAssignedDealer_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAssignedDealer.ButtonClick
        XtraInputBoxHelper.ShowLookup(Of Dealer)("Select Dealer", "Select the dealer you wish to reassign this invoice item to?", Nothing, Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Takes down any busy overlay a search left showing, so closing the form mid-search does not
    ''' leave it displayed.
    ''' </summary>
    Private Sub frmVSCInvoiceLink_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        lcMain.HideBusyOverlay
    End Sub

    ''' <summary>
    ''' Each search handler has the same shape: refuse when the needed payment field is empty, show
    ''' the overlay, await the search, load the results into one grid, show that grid's layout
    ''' group, hide the other and remove the overlay.
    ''' </summary>
    Private Async Sub btnSearchOrdersCommission_Click(sender As Object, e As EventArgs) Handles btnSearchOrdersServices.Click
        If String.IsNullOrEmpty(Payment.OrderNumber) Then
            XtraMessageBox.Show("No order number for this invoice item, cannot search")
            Return
        End If

        lcMain.ShowBusyOverlay(True)

        Dim res = Await Payment.SearchOrderForService

        ' Results are vendor service commissions, so their group is shown and the sale group
        ' hidden.
        gridVendorService.Collection = res
        lcgVendorCommissions.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        lcgSales.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        lcMain.HideBusyOverlay
    End Sub

    Private Async Sub btnSearchIdentifiersCommissions_Click(sender As Object, e As EventArgs) Handles btnSearchIdentifiersService.Click
        If String.IsNullOrEmpty(Payment.ServiceIdentifier) Then
            XtraMessageBox.Show("No service identifier for this invoice item, cannot search")
            Return
        End If

        lcMain.ShowBusyOverlay(True)

        ' Searches by the payment's service identifier instead of its order number; otherwise the
        ' same as the order search above.
        Dim res = Await Payment.SearchIdentifiersForService

        gridVendorService.Collection = res
        lcgVendorCommissions.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        lcgSales.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        lcMain.HideBusyOverlay
    End Sub


    ''' <summary>
    ''' Same order-number guard as the commission search, but the results are sales, so the sale
    ''' group is shown instead.
    ''' </summary>
    Private Async Sub btnSearchOrdersSale_Click(sender As Object, e As EventArgs) Handles btnSearchOrdersSale.Click
        If String.IsNullOrEmpty(Payment.OrderNumber) Then
            XtraMessageBox.Show("No order number for this invoice item, cannot search")
            Return
        End If

        lcMain.ShowBusyOverlay(True)

        Dim res = Await Payment.SearchOrderForSale

        gridSale.Collection = res
        lcgVendorCommissions.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        lcgSales.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        lcMain.HideBusyOverlay
    End Sub

    Private Async Sub btnSearchClients_Click(sender As Object, e As EventArgs) Handles btnSearchClients.Click
        ' The guard passes when either the billing account or the customer name is set.
        If String.IsNullOrEmpty(Payment.BillingAccount) And String.IsNullOrEmpty(Payment.CustomerName) Then
            XtraMessageBox.Show("No billing number or customer name for this invoice item, cannot search")
            Return
        End If

        lcMain.ShowBusyOverlay(True)

        Dim client As String = Payment.CustomerName


        ' The user can edit the prefilled customer name, and only the text entered here is passed
        ' to the search, so a payment with just a billing account starts from an empty box.
        client = DevExpress.XtraEditors.XtraInputBox.Show("Enter name you want to search", "Customer Name", client)

        ' An empty or missing entry ends the search; the overlay shown above has to be hidden here
        ' because the path that normally hides it is skipped.
        If String.IsNullOrEmpty(client) Then
            lcMain.HideBusyOverlay
            Return
        End If

        Dim res = Await Payment.SearchClientForSale(client)

        gridSale.Collection = res
        lcgVendorCommissions.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        lcgSales.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        lcMain.HideBusyOverlay
    End Sub

    ''' <summary>
    ''' Service identifier search for sales; mirrors the order-number sale search, with results
    ''' going to the sale grid.
    ''' </summary>
    Private Async Sub btnSearchIdentifiersSales_Click(sender As Object, e As EventArgs) Handles btnSearchIdentifiersSales.Click
        If String.IsNullOrEmpty(Payment.ServiceIdentifier) Then
            XtraMessageBox.Show("No service identifier for this invoice item, cannot search")
            Return
        End If

        lcMain.ShowBusyOverlay(True)

        Dim res = Await Payment.SearchIdentifiersForSale

        gridSale.Collection = res
        lcgVendorCommissions.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        lcgSales.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        lcMain.HideBusyOverlay
    End Sub
End Class
