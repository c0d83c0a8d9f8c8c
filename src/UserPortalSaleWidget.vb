' Shows the current user's open sales in a grid, or shows a label in its place when there are
' none. The grid's default view event adds the columns, and its completion event triggers the
' first load. The Refresh button, added at runtime in Initialise, repeats the same load. Each load
' resizes the widget document to fit whichever control is shown. Double-clicking a row opens that
' sale's detail form.
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Xpo
Imports Belnorex.Extensions
Imports Belnorex.Data.Objects

Public Class UserPortalSaleWidget
    Public Sub New()
        InitializeComponent()
        Me.Text = "Sales Assigned"
        ' A user icon is overlaid centred on a circle icon at factor 0.7. That composite is then
        ' overlaid at the bottom-right of the sale icon at factor 0.65.
        Me.Image = Resources.Images.SaleSvg.AddOverlay(Resources.Images.OverlayCircleSvg.AddOverlay(Resources.Images.UserSvg, ContentAlignment.MiddleCenter, 0.7), ContentAlignment.BottomRight, 0.65)
        Me.lblNoSalesWatched.ImageOptions.SvgImage = Me.Image
        Me.lblNoSalesWatched.ImageOptions.SvgImageSize = New Size(30, 30)
    End Sub
    Private Sub gridSalesAssigned_RowDoubleClick(sender As Object, e As RowDoubleClickEventArgs) Handles gridSalesAssigned.RowDoubleClick
        ' The focused row can be Nothing or another type, so the TryCast check keeps the
        ' DirectCast below from throwing.
        If TryCast(Me.gridSalesAssigned.GridView.GetFocusedRow(), ViewRecord) IsNot Nothing Then
            xUi.DefaultFormHandler.Handler.OpenDetailForm(Of Sale)(DirectCast(Me.gridSalesAssigned.GridView.GetFocusedRow(), ViewRecord).Item(Sale.Fields.ID))
        End If
    End Sub
    Private Sub BelnorexGrid1_LoadDefaultViewCompleted(sender As Object, e As EventArgs) Handles gridSalesAssigned.LoadDefaultViewCompleted
        LoadData()
    End Sub
    Private Sub btnRefresh_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        LoadData()
    End Sub
    Private Sub BelnorexGrid1_LoadDefaultView(sender As Object, e As EventArgs) Handles gridSalesAssigned.LoadDefaultView
        With gridSalesAssigned
            .GridView.OptionsView.ShowFooter = False
            .Info.AddColumn(Sale.Fields.ID, False, xUtils.BindType.Default, Nothing)
            .Info.AddColumn(Sale.Fields.SaleDate, False, xUtils.BindType.Default, Nothing)
            .Info.AddColumn(Sale.Fields.Status.Title, False, xUtils.BindType.Default, Nothing)
            .Info.AddColumn(Sale.Fields.DisplayName, False, xUtils.BindType.Default, Nothing)
            .Info.AddColumn(Sale.Fields.PrimaryDealerAssignment.SalePerson.DisplayName, False, xUtils.BindType.Default, Nothing)
            .Info.AddColumn(Sale.Fields.ProjectCoordinator.DisplayName, False, xUtils.BindType.Default, Nothing)
            .Info.AddColumn(Sale.Fields.ProjectManager.DisplayName, False, xUtils.BindType.Default, Nothing)
            .Info.AddColumn(Sale.Fields.TechnicalManager.DisplayName, False, xUtils.BindType.Default, Nothing)
        End With
    End Sub
    ''' <summary>
    ''' This field is created in code rather than declared WithEvents, so its click handler is
    ''' attached with AddHandler instead of a Handles clause.
    ''' </summary>
    Private btnRefresh As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Protected Overrides Sub Initialise()
        MyBase.Initialise()

        Me.gridSalesAssigned.DataType = GetType(Sale)
        Me.gridSalesAssigned.BarManager = Me.BarManager

        btnRefresh = New BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)()
        Me.gridSalesAssigned.Bar.AddItem(btnRefresh)
        btnRefresh.Show("Refresh", Resources.Images.RefreshSvg)
        AddHandler btnRefresh.ItemClick, AddressOf btnRefresh_ItemClick
    End Sub
    Public Overrides Sub LoadWidget()
        MyBase.LoadWidget()
    End Sub
    Private Async Sub LoadData()
        ' A sale matches when the user ID fills any one of five roles (sale person, dealer
        ' manager, technical manager, project coordinator or project manager) and, joined by And,
        ' the sale's status is not closed.
        Await xUi.GridDataHelper.LoadData(Me.gridSalesAssigned.GridControl, Session, GetType(Sale), CriteriaOperator.Or(Sale.Fields.PrimaryDealerAssignment.SalePerson.ID = Session.UserId.ToOperandValue, Sale.Fields.DealerManager.ID = Session.UserId.ToOperandValue, Sale.Fields.TechnicalManager.ID = Session.UserId.ToOperandValue, Sale.Fields.ProjectCoordinator.ID = Session.UserId.ToOperandValue, Sale.Fields.ProjectManager.ID = Session.UserId.ToOperandValue).AddWith(CType(Sale.Fields.Status.IsClosed, CriteriaOperator).Not(), GroupOperatorType.And), Me.gridSalesAssigned.GridView, Nothing, False)
        ' The DirectCast assumes the load left an XPView as the grid's data source; any other
        ' source would throw here.
        With DirectCast(Me.gridSalesAssigned.GridControl.DataSource, XPView)
            If .Count = 0 Then
                Me.gridSalesAssigned.Hide()
                Me.lblNoSalesWatched.Show()
                ' When the list is empty, the document shrinks to the header plus the label's
                ' height.
                Me.WidgetDocument.Height = GetWidgetDocumentHeaderHeight() + Me.lblNoSalesWatched.Height
            Else
                Me.lblNoSalesWatched.Hide()
                Me.gridSalesAssigned.Show()
                Me.WidgetDocument.Height = GetWidgetDocumentHeaderHeight() + 200
            End If
        End With
    End Sub
End Class
