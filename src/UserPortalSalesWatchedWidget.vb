' Lists the sales the current user is watching in a grid widget. A sale counts as watched when it
' has a "WatchingSale" UserActivity created by the session user. The constructor wires the grid
' events, and once the default view has its columns, LoadData fills the grid. LoadData also runs
' from the Refresh button, from the empty-state hyperlink and after a watch is removed. Each load
' switches between the grid and the empty label and resizes the widget document to match.
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.Xpo
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraTab
Imports DevExpress.XtraWizard
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.Resources
Imports Belnorex.skCalendar
Imports Belnorex.Utils
Imports Belnorex.xUi
Imports Belnorex.xUtils
Imports Belnorex.xUtils.base
Imports Belnorex.Outlook

Public Class UserPortalSalesWatchedWidget
#Region "Constructors"
    Public Sub New()

        ' This call is required by the designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Text = "Sales Watched"

        ' The favourite icon sits on a circle at 0.7 scale, and that badge goes bottom-right on
        ' the sale icon at 0.65 scale; the same image is reused for the empty label.
        Me.Image = Images.SaleSvg.AddOverlay(Images.OverlayCircleSvg.AddOverlay(Images.FavoriteSvg, ContentAlignment.MiddleCenter, 0.7), contentAlignment:=ContentAlignment.BottomRight, scale:=0.65)

        Me.lblNoSalesWatched.ImageOptions.SvgImage = Me.Image
        Me.lblNoSalesWatched.ImageOptions.SvgImageSize = New Size(30, 30)

        AddHandler gridSalesAssigned.LoadDefaultView, AddressOf BelnorexGrid1_LoadDefaultView
        AddHandler gridSalesAssigned.LoadDefaultViewCompleted, AddressOf BelnorexGrid1_LoadDefaultViewCompleted
        AddHandler gridSalesAssigned.RowDoubleClick, AddressOf gridSalesAssigned_RowDoubleClick
        AddHandler gridSalesAssigned.PopupMenuShowing, AddressOf gridSalesAssigned_PopupMenuShowing

    End Sub
#End Region

    Private Sub gridSalesAssigned_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs)

        ' Declared outside the lambda so the closure reads the row assigned below; the lambda only
        ' runs when the menu item is clicked, after vr has been set.
        Dim vr As ViewRecord

        Dim removeWatch As EventHandler =
            Sub(o As Object, a As EventArgs)

                ' Matches every watch activity this user has on this sale, so duplicate watches
                ' are all removed together.
                Dim crit = CriteriaOperator.And(UserActivity.Fields.ActivityType = "WatchingSale".ToOperandValue,
                                  UserActivity.Fields.Sale.ID = CInt(vr(Sale.Fields.ID)).ToOperandValue,
                                  UserActivity.Fields.CreatedBy.ID = Me.Session.UserId.ToOperandValue)

                Dim col = Me.Session.GetCollection(Of Objects.UserActivity)(crit, False, Nothing, False, False)

                If col.Count <> 0 Then
                    For Each act In col.ToList
                        ' Each delete is left unsaved so that all of them are committed together
                        ' by the single CommitChanges below.
                        act.Delete(save:=False)
                    Next

                    Me.Session.CommitChanges()
                    ' Reloading drops the sale from the grid, or shows the empty label if it was
                    ' the last one.
                    DoNotAwait(Me.LoadData)
                End If

            End Sub

        If e.HitInfo.InDataRow Then

            ' TryCast yields Nothing for rows that are not ViewRecords, and then no menu item is
            ' added.
            vr = TryCast(gridSalesAssigned.GridView.GetRow(e.HitInfo.RowHandle), ViewRecord)

            If Not vr Is Nothing Then
                e.Menu.Items.Add(New DXMenuItem("Remove Watch", removeWatch).SetSvgImage(Images.FavoriteAddSvg.AddOverlay(OverlayTypeEnum.Error, ContentAlignment.BottomRight, 0.55)))
            End If
        End If

    End Sub

    Private Sub gridSalesAssigned_RowDoubleClick(sender As Object, e As RowDoubleClickEventArgs)

        Dim vr As ViewRecord = TryCast(gridSalesAssigned.GridView.GetFocusedRow, DevExpress.Xpo.ViewRecord)
        If Not vr Is Nothing Then
            ' Uses the focused row and its ID value; nothing opens if the focused row is not a
            ' ViewRecord.
            DefaultFormHandler.Handler.OpenDetailForm(Of Sale)(vr(Sale.Fields.ID))
        End If
    End Sub


    Private Sub BelnorexGrid1_LoadDefaultViewCompleted(sender As Object, e As EventArgs)
        ' Data is loaded only after the default view has added its columns.
        DoNotAwait(LoadData())
    End Sub

    Private Sub btnRefresh_ItemClick(sender As Object, e As ItemClickEventArgs)
        DoNotAwait(Me.LoadData)
    End Sub

    Private Sub BelnorexGrid1_LoadDefaultView(sender As Object, e As EventArgs)
        gridSalesAssigned.GridView.OptionsView.ShowFooter = False
        ' The ID column must stay in the view, because the double-click and Remove Watch handlers
        ' read Sale.Fields.ID from each ViewRecord.
        gridSalesAssigned.Info.AddColumn(Sale.Fields.ID, False, )
        gridSalesAssigned.Info.AddColumn(Sale.Fields.Client.TradingName, False, )
        gridSalesAssigned.Info.AddColumn(Sale.Fields.Status.Title, False, )
        gridSalesAssigned.Info.AddColumn(Sale.Fields.Comments, False, )
    End Sub

    Private btnRefresh As BelnorexBarItem(Of BarButtonItem)

    Protected Overrides Sub Initialise()
        MyBase.Initialise()


        Me.gridSalesAssigned.DataType = GetType(Sale)
        ' The grid needs the bar manager before the refresh button can be added to its bar.
        Me.gridSalesAssigned.BarManager = Me.BarManager

        btnRefresh = New BelnorexBarItem(Of BarButtonItem)
        Me.gridSalesAssigned.Bar.AddItem(btnRefresh)
        btnRefresh.Show("Refresh", Resources.Images.RefreshSvg)
        AddHandler btnRefresh.ItemClick, AddressOf btnRefresh_ItemClick

    End Sub

    Public Overrides Sub LoadWidget()
        MyBase.LoadWidget()
    End Sub

    Private Async Function LoadData() As Task
        ' Selects sales whose Activities contain at least one WatchingSale entry created by the
        ' session user.
        Await GridDataHelper.LoadData(gridSalesAssigned.GridControl, Session, GetType(Sale), Sale.Fields.Activities.Contains(CriteriaOperator.And(UserActivity.Fields.ActivityType = "WatchingSale".ToOperandValue, UserActivity.Fields.CreatedBy.ID = Session.UserId)), gridSalesAssigned.GridView, Nothing, False)

        ' The cast assumes the load leaves an XPView as the data source.
        If CType(gridSalesAssigned.GridControl.DataSource, XPView).Count = 0 Then
            gridSalesAssigned.Hide()
            lblNoSalesWatched.Show()
            ' When empty, the document shrinks to the header plus the label and cannot be resized;
            ' otherwise it is the header plus 200 and resizable.
            Me.WidgetDocument.Height = GetWidgetDocumentHeaderHeight() + lblNoSalesWatched.Height
            Me.WidgetDocument.Properties.AllowResize = DefaultBoolean.False
        Else
            lblNoSalesWatched.Hide()
            gridSalesAssigned.Show()
            Me.WidgetDocument.Height = GetWidgetDocumentHeaderHeight() + 200
            Me.WidgetDocument.Properties.AllowResize = DefaultBoolean.True
        End If
    End Function

    Private Async Sub lblNoSalesWatched_HyperlinkClick(sender As Object, e As DevExpress.Utils.HyperlinkClickEventArgs) Handles lblNoSalesWatched.HyperlinkClick
        ' Finally ensures the overlay is hidden even if LoadData throws.
        Me.ShowBusyOverlay(True)
        Try
            Await LoadData()
        Finally
            Me.HideBusyOverlay()
        End Try
    End Sub
End Class
