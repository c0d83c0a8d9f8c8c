' Shows and edits one CallPlan record. It binds the plan's fields and the payment grid columns to
' controls. Each time the item changes, it shows or hides the payments and figures groups
' according to view permission on VendorServiceCommission. New plans get a default start date. The
' client and sale boxes open the linked record's own detail form.
Imports DevExpress.XtraEditors.Controls
Imports Belnorex.Security
Imports Belnorex.Resources
Imports Belnorex.Actions
Imports DevExpress.Xpo
Imports Belnorex.Data
Imports Belnorex.Extensions
Imports Belnorex.Reports
Imports Belnorex.Data.Objects
Imports Belnorex.xUi

Namespace xWinClient
Public Class frmCallplan : Inherits BaseDetailForm
    Sub New(ByVal ID As Object, Optional OpenActions As FormActionCollection = Nothing)
        MyBase.New(ID, OpenActions)
        InitializeComponent()
    End Sub

    Sub New(ByVal detailItem As BaseObject)
        MyBase.New(detailItem)
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The base form uses this type to load or create the record that Callplan exposes.
    ''' </summary>
    Public Overrides Function DetailItemType() As Type
        Return GetType(CallPlan)
    End Function

    Public ReadOnly Property Callplan As CallPlan
        Get
            Return DetailItem
        End Get
    End Property

    Protected Overrides Sub SetupLookups()
    End Sub

    Protected Overrides Sub BindControls()
        Bind(dteStartDate, CallPlan.Fields.StartDate)
        Bind(txtPeriod, CallPlan.Fields.Period)
        Bind(txtPlanName, CallPlan.Fields.ProductDescription, , , True)
        Bind(dteEndDate, CallPlan.Fields.EndDate)
        Bind(dtePaidUpTo, CallPlan.Fields.PaidUpTo)
        Bind(txtClient, CallPlan.Fields.ClientTradingName, , , True)
        Bind(txtSale, CallPlan.Fields.SaleId, , , True)
        Bind(txtSignedBy, CallPlan.Fields.SignedBy)
        Bind(txtSignedOn, CallPlan.Fields.SignedOn)
        Bind(txtNotes, CallPlan.Fields.Notes)
        Bind(txtUpfrontAmount, CallPlan.Fields.TotalRevenue)
        Bind(txtBaseRepGp, CallPlan.Fields.RepGrossProfit)
        Bind(txtSalePrice, CallPlan.Fields.SalePrice)
        Bind(txtTotalAmount, CallPlan.Fields.TotalAmount, , , True)
        Bind(txtInstallmentAmount, CallPlan.Fields.InstallmentAmount)
        Bind(txtInstallmentInterval, CallPlan.Fields.InstallmentFrequency)
        Bind(txtInstallmentCount, CallPlan.Fields.InstallmentCount)
        Bind(txtOrder, CallPlan.Fields.OrderNumber)


        ' Category is bound with BindType.None and is shown through RepositoryItemLookUpEdit1,
        ' which is filled when the item changes.
        colType.Bind(AgreementPayment.Fields.Category, Belnorex.xUtils.BindType.None)
        colDate.Bind(AgreementPayment.Fields.PaymentDate)
        colAmount.Bind(AgreementPayment.Fields.Amount)
        colComment.Bind(AgreementPayment.Fields.Comment)
    End Sub

    Private Sub btnAgreement_ButtonClick(sender As Object, e As ButtonPressedEventArgs)
        frmSelectCallplan.Search(Session, Callplan.Product)
    End Sub

    Private Sub frmCallplan_ItemChanged() Handles Me.ItemChanged
        ' The item can be Nothing, so both layout groups keep their last visibility until a plan
        ' is loaded.
        If Callplan IsNot Nothing Then
            ' Only users granted the view right get the payments grid data and the type lookup.
            ' Otherwise the whole group is hidden, and the grid is not loaded.
            If DataExtensions.Allowed(SecuritySystem.[Structure].VendorServiceCommission.Access.View, Session.UserId) Then
                grdPayments.DataSource = Callplan.Payments
                SetupLookupEditAsync(Of AgreementPaymentType)(RepositoryItemLookUpEdit1)
                lgPayments.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            Else
                lgPayments.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            End If
            ' The figures group is checked separately through a different call without
            ' Session.UserId, so it can differ from the payments group.
            lcgFigures.Visibility = If(CommunicationExtensionModule.Allowed(SecuritySystem.[Structure].VendorServiceCommission.Access.View), DevExpress.XtraLayout.Utils.LayoutVisibility.Always, DevExpress.XtraLayout.Utils.LayoutVisibility.Never)
        End If
    End Sub

    Private Sub frmCallplan_ItemCreated() Handles Me.ItemCreated
       ' Now includes the time of day, not only the date.
       Callplan.StartDate = Now
    End Sub

    Private Sub frmCallplan_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        HeaderColor = Colors.Sale.Lighter(50)
    End Sub
    Private Sub frmCallplan_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

    End Sub

    Private Sub txtClient_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtClient.ButtonClick
        ' A plan without a client does nothing on click.
        If Callplan.Client IsNot Nothing Then
            Belnorex.xUi.DefaultFormHandler.Handler.OpenDetailForm(Of Entity)(Callplan.Client.ID)
        End If
    End Sub

    Private Sub txtSale_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtSale.ButtonClick
        ' SaleId is nullable, so the sale form opens only when a sale is linked.
        If Callplan.SaleId.HasValue Then Belnorex.xUi.DefaultFormHandler.Handler.OpenDetailForm(Of Sale)(Callplan.SaleId.Value)
    End Sub

End Class
End Namespace
