' Widget that lists dealer payments flagged as held in a grid with a Refresh button. The
' constructor wires the grid's default-view events. Initialise, which runs once RegisterPortal has
' supplied the bar manager, sets up the grid type and toolbar. When a default layout is built,
' fixed columns are added. Once the layout finishes loading, and on each Refresh click, LoadData
' queries through the base session.
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.xUi
Imports Belnorex.xUtils
Imports DevExpress.XtraBars
Imports DevExpress.Data.Filtering

Public Class UserPortalPaymentHeldWidget
    Inherits UserPortalBaseWidget

    Private btnRefresh As BelnorexBarItem(Of BarButtonItem)

    Public Sub New()
        MyBase.New

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler Me.gridPaymentHeld.LoadDefaultView, AddressOf gridPaymentHeld_LoadDefaultView
        AddHandler Me.gridPaymentHeld.LoadDefaultViewCompleted, AddressOf gridPaymentHeld_LoadDefaultViewCompleted
        Me.Text = "Dealer Payments Held"
        Me.Image = Global.Belnorex.Resources.Images.DealerPaymentSvg
    End Sub

    Private Sub btnRefresh_ItemClick(sender As Object, e As ItemClickEventArgs)
        Me.LoadData()

    End Sub

    Private Sub gridPaymentHeld_LoadDefaultViewCompleted(sender As Object, e As EventArgs)
        Me.LoadData()
    End Sub

    ''' <summary>
    ''' This depends on RegisterPortal having set BarManager before Initialise is called.
    ''' </summary>
    Protected Overrides Sub Initialise()
        MyBase.Initialise()
        Me.gridPaymentHeld.DataType = GetType(DealerPayment)
        Me.gridPaymentHeld.BarManager = MyBase.BarManager
        Me.btnRefresh = New BelnorexBarItem(Of BarButtonItem)()
        Me.gridPaymentHeld.Bar.AddItem(Me.btnRefresh)
        Me.btnRefresh.Show("Refresh", Global.Belnorex.Resources.Images.RefreshSvg)
        AddHandler Me.btnRefresh.ItemClick, AddressOf Me.btnRefresh_ItemClick

    End Sub

    Private Sub gridPaymentHeld_LoadDefaultView(sender As Object, e As EventArgs)
        Me.gridPaymentHeld.Info.AddColumn(DealerPayment.Fields.HeldOn)
        Me.gridPaymentHeld.Info.AddColumn(DealerPayment.Fields.Sale.ID)
        Me.gridPaymentHeld.Info.AddColumn(DealerPayment.Fields.Sale.ClientTradingName)
        Me.gridPaymentHeld.Info.AddColumn(DealerPayment.Fields.Description)
        Me.gridPaymentHeld.Info.AddColumn(DealerPayment.Fields.AmountExGST)
        Me.gridPaymentHeld.Info.AddColumn(DealerPayment.Fields.HeldReason)
    End Sub

    ''' <summary>
    ''' Async Sub, so callers do not wait for the load to finish.
    ''' </summary>
    Private Async Sub LoadData()
        ' The filter keeps only DealerPayment rows whose Held field equals True.
        Await xUi.GridDataHelper.LoadData(Me.gridPaymentHeld.GridControl, MyBase.Session, GetType(DealerPayment), DealerPayment.Fields.Held = New OperandValue(True), Me.gridPaymentHeld.GridView)
    End Sub
End Class
