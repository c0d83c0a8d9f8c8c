' Monitor form that lists dealer payment runs in a grid, newest processed first with a count of
' each run's payments, and offers a button that opens the detail form for a new run.
Imports Belnorex.Data.Objects
Imports Belnorex.Data.Transactions
Imports Belnorex.xUtils
Imports DevExpress.Xpo
Imports Belnorex.xUi

Public Class frmDealerPaymentRunMonitor

    ''' <summary>
    ''' One bar item is added to both the main buttons and the toolbar, so a single click handler
    ''' serves both places.
    ''' </summary>
    Private btnNewPaymentRun As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Protected Overrides Sub SetupDefaultView()
        With DealerPaymentRun.Fields
            GridCustomisation.AddColumn(.RunCode)
            ' Sorts descending by processed date, so the latest runs appear at the top.
            GridCustomisation.AddColumn(.DateProcessed, DevExpress.Data.ColumnSortOrder.Descending, 1)
            ' The Lines column has no value of its own; it counts each run's Payments collection.
            GridCustomisation.AddColumnAggregate("Lines", .Payments, Nothing, DevExpress.Data.Filtering.Aggregate.Count)
        End With
    End Sub

    Private Sub btnPaymentRun_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        DefaultFormHandler.Handler.OpenDetailForm(Of DealerPaymentRun)()
    End Sub

    Private Sub frmPaymentRunMonitor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AddMainButton(btnNewPaymentRun)
        AddToolbarButton(btnNewPaymentRun)

        btnNewPaymentRun.Show("New Payment Run", Resources.Images.AccountAdd16)
        AddHandler btnNewPaymentRun.ItemClick, AddressOf btnPaymentRun_ItemClick

    End Sub

    ''' <summary>
    ''' Reports DealerPaymentRun as the record type this monitor works with.
    ''' </summary>
    Public Overrides Function MonitorType() As Type
        Return GetType(DealerPaymentRun)
    End Function
End Class
