' Shows sale commission records in a grid and, when a row is opened, opens the detail form of the
' sale behind it. The grid does not load when the form opens. Data loads when LoadData is called,
' for example by pressing Enter in a filter box, and GetCriteria builds the query filter at that
' point. GetCriteria joins the conditions from each filter group whose header toggle is checked,
' using AND. The Load handler fills the filter controls with their field and enum choices before
' any of this can happen.
Imports Belnorex.Extensions

Public Class frmSaleCommissionMonitor

    Public Overrides Function MonitorType() As System.Type
        Return GetType(Data.Objects.SaleCommission)
    End Function

    Protected Overrides Sub OnSessionChanged()

        MyBase.OnSessionChanged()

    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.HeaderColor = Resources.Colors.Sale.Lighter(40)
        ' OpenRow reads the sale ID from each grid row to find the sale to open, so the field is
        ' always requested, even when its column is hidden.
        Me.RequiredFields.Add(Data.Objects.SaleCommission.Fields.Sale.ID)
        AddHandler Me.GridView.CustomRowCellEdit, AddressOf GridView_CustomRowCellEdit
        AddHandler Me.GridView.CustomColumnDisplayText, AddressOf GridView_CustomColumnDisplayText
        ' The grid stays empty until LoadData runs, so the user can set filters before the first
        ' query is made.
        Me.LoadDataOnOpen = False
    End Sub

    Private Sub GridView_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs)
    End Sub

    Private Sub GridView_CustomRowCellEdit(sender As Object, e As DevExpress.XtraGrid.Views.Grid.CustomRowCellEditEventArgs)
    End Sub

    Protected Overrides Sub OpenRow(rowHandle As Integer)
        ' An invalid row handle gives Nothing, and in that case opening the row does nothing.
        Dim lyRow As DevExpress.Xpo.ViewRecord = Me.gvCommission.GetRow(rowHandle)
        If lyRow IsNot Nothing Then
            ' A commission with no linked sale has a null ID, which becomes -1 and shows the
            ' message. A row with ID 57 opens sale 57.
            Dim lySaleId As Integer = If(lyRow(Data.Objects.SaleCommission.Fields.Sale.ID), -1)
            If lySaleId = -1 Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Sale file could not be found for this commission")
            Else
                xUi.DefaultFormHandler.Handler.OpenDetailForm(Of Data.Objects.Sale)(lySaleId, Nothing)
            End If
        End If

    End Sub

    Protected Overrides Sub OnPopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs)
        MyBase.OnPopupMenuShowing(sender, e)
        ' The menu is handled only for users who may modify sale commissions, and only when the
        ' right-click lands on a data row.
        If Security.SecuritySystem.Structure.SaleCommission.Access.Modify.Allowed(Me.Session.UserId) Then
            If e.HitInfo.InDataRow Then
                Dim lyRow As DevExpress.Xpo.ViewRecord = Me.GridView.GetRow(e.HitInfo.RowHandle)
            End If
        End If
    End Sub

    Protected Overrides Sub SetupDefaultView()
        ' These are the columns of the default layout, added in the order they should appear.
        GridCustomisation.AddColumn(Data.Objects.SaleCommission.Fields.CommissionType, False, xUtils.BindType.Default, Nothing)
        GridCustomisation.AddColumn(Data.Objects.SaleCommission.Fields.Sale.ID, False, xUtils.BindType.Default, Nothing)
        GridCustomisation.AddColumn(Data.Objects.SaleCommission.Fields.SaleDealerAssignment.AssignmentPercent, False, xUtils.BindType.Default, Nothing)
        GridCustomisation.AddColumn(Data.Objects.SaleCommission.Fields.Dealer.DisplayName, False, xUtils.BindType.Default, Nothing)
        GridCustomisation.AddColumn(Data.Objects.SaleCommission.Fields.Description, False, xUtils.BindType.Default, Nothing)
        GridCustomisation.AddColumn(Data.Objects.SaleCommission.Fields.Quantity, False, xUtils.BindType.Default, Nothing)
        GridCustomisation.AddColumn(Data.Objects.SaleCommission.Fields.BaseSaleCommission, False, xUtils.BindType.Default, Nothing)
        GridCustomisation.AddColumn(Data.Objects.SaleCommission.Fields.Multiplier, False, xUtils.BindType.Default, Nothing)
        GridCustomisation.AddColumn(Data.Objects.SaleCommission.Fields.AmountSubmitted, False, xUtils.BindType.Default, Nothing)
        GridCustomisation.AddColumn(Data.Objects.SaleCommission.Fields.DateExpected, False, xUtils.BindType.Default, Nothing)

    End Sub

    Public Overrides Function GetCriteria() As Belnorex.xUtils.xResult(Of DevExpress.Data.Filtering.CriteriaOperator)
        ' The criteria starts as Nothing and each AddWith joins another condition with AND. If no
        ' group is enabled, Nothing is returned. A group counts only when its first header button
        ' is checked, and a null checked state counts as unchecked.
        Dim lyCrit As DevExpress.Data.Filtering.CriteriaOperator = Nothing
        If lcgDate.CustomHeaderButtons(0).IsChecked.GetValueOrDefault Then
            lyCrit = lyCrit.AddWith(Me.filterDate.GetCriteria(), DevExpress.Data.Filtering.GroupOperatorType.And)
        End If
        If lcgSale.CustomHeaderButtons(0).IsChecked.GetValueOrDefault Then
            ' When the switch is on, only sold sales are kept. When it is off, no condition is
            ' added, so unsold sales are not excluded.
            If Me.chkSold.IsOn Then
                lyCrit = lyCrit.AddWith(Data.Objects.SaleCommission.Fields.Sale.Status.IsSold = True, DevExpress.Data.Filtering.GroupOperatorType.And)
            End If
            lyCrit = lyCrit.AddWith(Me.filterSaleStatus.GetCriteria(Data.Objects.SaleCommission.Fields.Sale.Status), DevExpress.Data.Filtering.GroupOperatorType.And)
            lyCrit = lyCrit.AddWith(Me.filterSaleCategory.GetCriteria(Data.Objects.SaleCommission.Fields.Sale.Category), DevExpress.Data.Filtering.GroupOperatorType.And)
        End If
        If lcgCommission.CustomHeaderButtons(0).IsChecked.GetValueOrDefault Then
            lyCrit = lyCrit.AddWith(Me.filterCommissionType.GetCriteria(Data.Objects.SaleCommission.Fields.CommissionType), DevExpress.Data.Filtering.GroupOperatorType.And)
        End If
        If lcgService.CustomHeaderButtons(0).IsChecked.GetValueOrDefault Then
            ' Each service checkbox has three states. Indeterminate adds no condition, Checked
            ' requires the flag to be true and Unchecked requires it to be false. For example,
            ' Completed Unchecked with Ready Indeterminate keeps only commissions whose service is
            ' not completed, whatever its ready state.
            If chkServiceCompleted.CheckState <> CheckState.Indeterminate Then
                lyCrit = lyCrit.AddWith(Data.Objects.SaleCommission.Fields.VendorServiceCommission.VendorService.IsCompleted = chkServiceCompleted.Checked, DevExpress.Data.Filtering.GroupOperatorType.And)
            End If
            If chkServiceReady.CheckState <> CheckState.Indeterminate Then
                lyCrit = lyCrit.AddWith(Data.Objects.SaleCommission.Fields.VendorServiceCommission.VendorService.IsReadyForProcessing = chkServiceReady.Checked, DevExpress.Data.Filtering.GroupOperatorType.And)
            End If
            If chkServiceSubmitted.CheckState <> CheckState.Indeterminate Then
                lyCrit = lyCrit.AddWith(Data.Objects.SaleCommission.Fields.VendorServiceCommission.VendorService.IsSubmitted = chkServiceSubmitted.Checked, DevExpress.Data.Filtering.GroupOperatorType.And)
            End If
        End If
        Return lyCrit
    End Function

    Private Sub Filter_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        Dim txt As DevExpress.XtraEditors.TextEdit = TryCast(sender, DevExpress.XtraEditors.TextEdit)
        If txt IsNot Nothing Then
            ' Clearing the text raises EditValueChanged, which then hides the clear button again.
            txt.EditValue = ""
        End If
    End Sub

    Private Sub Filter_EditValueChanged(sender As Object, e As EventArgs)
        Dim txt As DevExpress.XtraEditors.ButtonEdit = TryCast(sender, DevExpress.XtraEditors.ButtonEdit)
        If txt IsNot Nothing Then
            ' The first button is the clear button and is shown only while the box holds text. A
            ' null value counts as empty.
            txt.Properties.Buttons.Item(0).Visible = Not String.IsNullOrEmpty(txt.EditValue)
        End If
    End Sub

    Private Sub Filter_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = System.Windows.Forms.Keys.Enter Or e.KeyCode = Keys.Enter Then
            ' Enter reloads the grid with the current filters, and marking the key handled stops
            ' any further handling of it.
            Me.LoadData()
            e.Handled = True
        End If
    End Sub

    Private Sub frmAgreementMonitor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' These are the date fields the date filter can be applied to.
        filterDate.FilterBy.Add(Data.Objects.SaleCommission.Fields.DateExpected)
        filterDate.FilterBy.Add(Data.Objects.SaleCommission.Fields.CreatedOn)
        filterDate.FilterBy.Add(Data.Objects.SaleCommission.Fields.VendorServiceCommission.VendorService.SubmissionDate)
        filterDate.FilterBy.Add(Data.Objects.SaleCommission.Fields.VendorServiceCommission.VendorService.SubmittedOn)
        filterDate.FilterBy.Add(Data.Objects.SaleCommission.Fields.VendorServiceCommission.VendorService.ProvisionedDate)
        filterDate.FilterBy.Add(Data.Objects.SaleCommission.Fields.Sale.SaleDate)
        ' The status, category and commission type filters take their choices from these enum
        ' types, and GetCriteria then applies each one to its own field.
        filterSaleStatus.LoadData(GetType(Data.Objects.SaleStatus))
        filterSaleCategory.LoadData(GetType(Data.Objects.SaleCategory))
        filterCommissionType.LoadData(GetType(Data.Objects.PaymentTypeEnum))
    End Sub

    Private Sub pnlFilter_Click(sender As Object, e As EventArgs) Handles pnlFilter.Click

    End Sub

    Private Sub DockPanel1_Container_Paint(sender As Object, e As PaintEventArgs) Handles DockPanel1_Container.Paint

    End Sub
End Class
