Imports DevExpress.Data
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports Belnorex.Data.Objects
Imports Belnorex.Data
Imports Belnorex.Extensions
Imports Belnorex.xUi
Imports Belnorex.xUtils

Public Class frmPurchaseMonitor

    ''' <summary>
    ''' The monitor lists PurchaseOrder objects, so every binding and criterion below is built from
    ''' its fields.
    ''' </summary>
    Public Overrides Function MonitorType() As Global.System.Type
        Return GetType(PurchaseOrder)
    End Function
    Private btnShowClosed As BelnorexBarItem(Of BarButtonItem)

    Private btnAddPO As BelnorexBarItem(Of BarButtonItem)
    Private btnRequestedParts As BelnorexBarItem(Of BarButtonItem)

    ''' <summary>
    ''' Plain columns are bound to field paths, some through related objects such as
    ''' BillTo.TradingName. The aggregate columns get an AggregateOperand over the order's Materials
    ''' collection stored in Tag instead of a binding. Passing Nothing as the last argument puts no
    ''' condition on which materials are included.
    ''' </summary>
    Protected Overrides Sub SetupDefaultView()
        colBillTo.Bind(PurchaseOrder.Fields.BillTo.TradingName)
        colCreated.Bind(PurchaseOrder.Fields.CreatedOn)
        ' Count of material IDs per order, so an order with three material lines shows 3.
        Lines.Tag() = New AggregateOperand(PurchaseOrder.Fields.Materials, Material.Fields.ID, DevExpress.Data.Filtering.Aggregate.Count, Nothing)
        ' Sum over the order's materials: two lines with quantities 2 and 5 give 7. The arrived,
        ' backordered, ordered and cost columns below follow the same pattern.
        colMaterialTotal.Tag() = New AggregateOperand(PurchaseOrder.Fields.Materials, Material.Fields.Quantity, DevExpress.Data.Filtering.Aggregate.Sum, Nothing)
        colMaterialArrived.Tag() = New AggregateOperand(PurchaseOrder.Fields.Materials, Material.Fields.QuantityArrived, DevExpress.Data.Filtering.Aggregate.Sum, Nothing)
        colMaterialBackordered.Tag() = New AggregateOperand(PurchaseOrder.Fields.Materials, Material.Fields.QuantityBackOrdered, DevExpress.Data.Filtering.Aggregate.Sum, Nothing)
        colMaterialOrdered.Tag() = New AggregateOperand(PurchaseOrder.Fields.Materials, Material.Fields.QuantityOrdered, DevExpress.Data.Filtering.Aggregate.Sum, Nothing)
        colTotalCost.Tag() = New AggregateOperand(PurchaseOrder.Fields.Materials, Material.Fields.TotalCostPrice, DevExpress.Data.Filtering.Aggregate.Sum, Nothing)
        colShipTo.Bind(PurchaseOrder.Fields.ShipToFullAddress)
        colID.Bind(PurchaseOrder.Fields.ID)
        colStatus.Bind(PurchaseOrder.Fields.Status.Title)
        colSupplier.Bind(PurchaseOrder.Fields.Supplier.Company)
    End Sub

    ''' <summary>
    ''' With the toggle up, closed orders are filtered out; with it down, no filter is built here.
    ''' </summary>
    Public Overrides Function GetCriteria() As xResult(Of CriteriaOperator)
        If Not btnShowClosed.Item.Down Then
            ' The NotOperator wraps the IsClosed = True comparison, so only orders whose status is
            ' not marked closed pass.
            Return New Global.DevExpress.Data.Filtering.NotOperator(PurchaseOrder.Fields.Status.IsClosed = True)
        End If
    End Function

    Public Overrides Sub FormLoading()
        MyBase.FormLoading()

        ' Each button is registered with the toolbar first and then shown with its caption. The
        ' same two steps are repeated for the other buttons.
        AddToolbarButton(btnShowClosed)
        btnShowClosed.Show("Show Closed PO's")
        ' Check style keeps the button pressed, and GetCriteria reads that Down state.
        btnShowClosed.Item.ButtonStyle = BarButtonStyle.Check
        AddHandler btnShowClosed.Item.DownChanged, Sub(menu As Object, arg As ItemClickEventArgs)
                                                   End Sub
        AddToolbarButton(btnAddPO)
        btnAddPO.Show("Create New Purchase Order")
        AddHandler btnAddPO.ItemClick, Sub(menu As Object, arg As ItemClickEventArgs)
                                           ' The generic call passes only the PurchaseOrder type
                                           ' and no existing order to the detail form.
                                           DefaultFormHandler.Handler.OpenDetailForm(Of PurchaseOrder)()
                                       End Sub
        AddToolbarButton(btnRequestedParts)
        btnRequestedParts.Show("Show Requested Parts")
        AddHandler btnRequestedParts.ItemClick, Sub(menu As Object, arg As ItemClickEventArgs)
                                                    ' Opens the parts requested monitor through the same
                                                    ' form handler that opens the purchase order detail
                                                    ' form.
                                                    DefaultFormHandler.Handler.OpenForm(Of frmPartsRequestedMonitor)(True)
                                                End Sub
    End Sub

End Class
