' Lists vendor service commission records in a grid and filters them by four panels: dates, sale,
' commission flags and vendor service flags. Each panel takes part only while its first header
' button is checked. GetCriteria turns the current control state into one criteria expression.
' GetMonitorViewInfo saves that same control state as a saved view, and SetMonitorViewInfo writes
' it back. The Load handler must fill the date field choices and the sale lookups before either of
' these is used, and OpenRow opens the sale behind a grid row.
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.xUi.ViewInfo
Imports Belnorex.Extensions
Imports Belnorex.Extensions.CoreUiExtensions
Imports Belnorex.xUi

Public Class frmVSCMonitor
    Public Overrides Function MonitorType() As Type
        Return GetType(VendorServiceCommission)
    End Function

    Protected Overrides Sub OnSessionChanged()
        MyBase.OnSessionChanged()
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        HeaderColor = Belnorex.Resources.Colors.Sale.Lighter(40)
        Text = "VS Commissions"
        RequiredFields.Add(VendorServiceCommission.Fields.Sale.ID)
    End Sub

    Protected Overrides Sub OpenRow(rowHandle As Integer)
        ' Grid rows here are XPO ViewRecords, indexed by field operand. GetRow gives Nothing for a
        ' handle with no data row, so the cast yields Nothing and no form opens.
        Dim vc = DirectCast(gvCommission.GetRow(rowHandle), DevExpress.Xpo.ViewRecord)
        If vc IsNot Nothing Then
            DefaultFormHandler.Handler.OpenDetailForm(Of Sale)(vc(VendorService.Fields.Sale.ID), Nothing)
        End If
    End Sub

    Protected Overrides Sub SetupDefaultView()
        ' Columns are added in the order written, which sets the default column order of the grid.
        With VendorServiceCommission.Fields
            GridCustomisation.AddColumn(.Sale.PrimaryDealerAssignment.Dealer.DisplayName)
            GridCustomisation.AddColumn(.Sale.ID)
            GridCustomisation.AddColumn(.VendorService.Site.DisplayName)
            GridCustomisation.AddColumn(.Product.Title)
            GridCustomisation.AddColumn(.Product.Group)
            GridCustomisation.AddColumn(.Product.Category)
            GridCustomisation.AddColumn(.Product.CommissionRateGroup)
            GridCustomisation.AddColumn(.Comment)
            GridCustomisation.AddColumn(.VendorService.IsCompleted)
            GridCustomisation.AddColumn(.VendorService.ProvisionedDate)
            GridCustomisation.AddColumn(.Quantity)
            GridCustomisation.AddColumn(.BaseSaleCommission)
            GridCustomisation.AddColumn(.VendorCommissionMultiplier)
            GridCustomisation.AddColumn(.CommissionPercent)
            GridCustomisation.AddColumn(.AmountSubmitted)
            GridCustomisation.AddColumn(.VendorService.SubmissionDate)
            GridCustomisation.AddColumn(.VendorService.OrderNumber)
            GridCustomisation.AddColumn(.VendorService.OrderLineNumber)
            GridCustomisation.AddColumn(.VendorService.IsReadyForProcessing)
            GridCustomisation.AddColumn(.VendorService.IsWithheld)
            GridCustomisation.AddColumn(.CommissionType)
            GridCustomisation.AddColumn(.DateExpected)
        End With
    End Sub

    Public Overrides Function GetCriteria() As xResult(Of CriteriaOperator)
        ' Conditions pile up on qo through AddWith. If no panel header is checked, qo stays
        ' Nothing and that is what is returned.
        Dim qo As CriteriaOperator = Nothing
        ' Header button 0 of each layout group is that panel's on/off switch. While it is
        ' unchecked, every control in the panel is ignored.
        If lcgDate.CustomHeaderButtons(0).IsChecked Then
            qo = qo.AddWith(filterDate.GetCriteria)
        End If
        'Sale
        If lcgSale.CustomHeaderButtons(0).IsChecked Then
            ' The Sold switch only adds a condition when it is on. When it is off, sold and unsold
            ' sales both pass.
            If chkSold.IsOn Then
                qo = qo.AddWith(VendorServiceCommission.Fields.VendorService.Sale.Status.IsSold = True)
            End If

            qo = qo.AddWith(filterSaleStatus.GetCriteria(VendorServiceCommission.Fields.VendorService.Sale.Status))
            qo = qo.AddWith(filterSaleCategory.GetCriteria(VendorServiceCommission.Fields.VendorService.Sale.Category))
        End If
        If lcgCommission.CustomHeaderButtons(0).IsChecked Then
            ' As in the Vendor Service group: a grayed box adds no condition.
            Select Case chkHeld.CheckState
                Case CheckState.Checked : qo = qo.AddWith(VendorServiceCommission.Fields.IsHeld = True)
                Case CheckState.Unchecked : qo = qo.AddWith(VendorServiceCommission.Fields.IsHeld = False)
            End Select
            ' With a two-way box, Checked gives IsReceipted = True and Unchecked gives IsReceipted
            ' = False. The same pattern holds for the three flags below.
            If Not chkReceipted.CheckState = CheckState.Indeterminate Then qo = qo.AddWith(VendorServiceCommission.Fields.IsReceipted = chkReceipted.Checked)
            If Not chkProcessed.CheckState = CheckState.Indeterminate Then qo = qo.AddWith(VendorServiceCommission.Fields.IsProcessed = chkProcessed.Checked)
            If Not chkWithheld.CheckState = CheckState.Indeterminate Then qo = qo.AddWith(VendorServiceCommission.Fields.IsWithheld = chkWithheld.Checked)
            If Not chkReversed.CheckState = CheckState.Indeterminate Then qo = qo.AddWith(VendorServiceCommission.Fields.IsReversed = chkReversed.Checked)
        End If
        If lcgService.CustomHeaderButtons(0).IsChecked Then
            If Not chkServiceCompleted.CheckState = CheckState.Indeterminate Then
                qo = qo.AddWith(VendorServiceCommission.Fields.VendorService.IsCompleted = chkServiceCompleted.Checked)
            End If
            If Not chkServiceReady.CheckState = CheckState.Indeterminate Then
                qo = qo.AddWith(VendorServiceCommission.Fields.VendorService.IsReadyForProcessing = chkServiceReady.Checked)
            End If
            If Not chkServiceSubmitted.CheckState = CheckState.Indeterminate Then
                qo = qo.AddWith(VendorServiceCommission.Fields.VendorService.IsSubmitted = chkServiceSubmitted.Checked)
            End If
        End If
        Return qo
    End Function

    Private Sub Filter_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        ' Clearing the text through EditValue, rather than Text, also raises EditValueChanged, so
        ' Filter_EditValueChanged can hide the clear button again.
        Dim be As TextEdit = TryCast(sender, TextEdit)
        If be IsNot Nothing Then
            be.EditValue = ""
        End If
    End Sub

    Private Sub Filter_EditValueChanged(sender As Object, e As EventArgs)
        Dim be As ButtonEdit = TryCast(sender, ButtonEdit)
        If be IsNot Nothing Then
            ' Button 0 is the clear button that Filter_ButtonClick handles. It shows only while
            ' the editor holds text, so an empty filter has nothing to clear.
            be.Properties.Buttons.Item(0).Visible = Not String.IsNullOrEmpty(be.EditValue)
        End If
    End Sub

    Private Sub Filter_KeyDown(sender As Object, e As KeyEventArgs)
        ' Enter runs the search at once. Setting Handled stops the editor from also processing the
        ' key.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Enter Then
            LoadData()
            e.Handled = True
        End If
    End Sub

    Private Sub frmAgreementMonitor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetupLookupEditAsync(Of AgreementPaymentType)(rluPaymentType, Nothing, False, False, False)
        ' These five date fields are the choices the date filter offers. DateExpected is the
        ' initial choice, with a one-month range.
        filterDate.FilterBy.Add(VendorServiceCommission.Fields.DateExpected)
        filterDate.FilterBy.Add(VendorServiceCommission.Fields.VendorService.SubmittedOn)
        filterDate.FilterBy.Add(VendorServiceCommission.Fields.VendorService.ProvisionedDate)
        filterDate.FilterBy.Add(VendorServiceCommission.Fields.VendorService.SubmissionDate)
        filterDate.FilterBy.Add(VendorServiceCommission.Fields.Sale.SaleDate)
        filterDate.SetFilterBy(VendorServiceCommission.Fields.DateExpected)
        filterDate.DateFilter = BelnorexFilterDate.FilterDateTypeEnum.Month
        ' The sale category and sale status lists are filled here. Saved views restore their
        ' selections by ID, so the lists must be loaded first.
        filterSaleCategory.LoadData(GetType(SaleCategory))
        filterSaleStatus.LoadData(GetType(SaleStatus))
    End Sub

    Protected Overrides Function GetMonitorViewInfo() As GridViewCustomisationInfo
        ' Each panel's header state is saved alongside its controls. The three-state boxes go
        ' through ToNullable here and come back through ToCheckState in SetMonitorViewInfo, so a
        ' new filter control needs an entry in both methods. The date field is kept only by its
        ' property name.
        Return New VendorServiceCommissionMonitorViewInfo(MyBase.GridView) With {.DateFilter = lcgDate.CustomHeaderButtons(0).IsChecked.Value,
            .DateFilterType = filterDate.CurrentDateFilterType, .DateFilterBy = filterDate.CurrentFilterBy?.PropertyName,
            .DateFilterValue = filterDate.DateValue,
            .SaleFilter = lcgSale.CustomHeaderButtons(0).IsChecked.Value,
            .SaleFilterStatusIds = filterSaleStatus.GetSelectedIds().ToArray, .SaleFilterCategoryIds = filterSaleCategory.GetSelectedIds.ToArray, .SaleIsSold = chkSold.IsOn,
            .VendorCommissionFilter = lcgCommission.CustomHeaderButtons(0).IsChecked.Value, .IsReceipted = chkReceipted.CheckState.ToNullable, .IsProcessed = chkProcessed.CheckState.ToNullable, .IsHeld = chkHeld.CheckState.ToNullable, .IsWithheld = chkWithheld.CheckState.ToNullable, .IsReversed = chkReversed.CheckState.ToNullable,
            .VendorServiceFilter = lcgService.CustomHeaderButtons(0).IsChecked.Value, .IsSubmitted = chkServiceSubmitted.CheckState.ToNullable, .IsReady = chkServiceReady.CheckState.ToNullable, .IsCompleted = chkServiceCompleted.CheckState.ToNullable}
    End Function

    Protected Overrides Sub SetMonitorViewInfo(info As GridViewCustomisationInfo)
        ' The base class applies the grid part of the view first. If the data is of another type,
        ' only that part is applied, a message is shown, and the filter controls keep their
        ' current values.
        MyBase.SetMonitorViewInfo(info)
        Dim minfo = TryCast(info, VendorServiceCommissionMonitorViewInfo)
        If minfo Is Nothing Then
            XtraMessageBox.Show("Invalid Saved View data, unable to load this view")
            Return
        End If
        lcgDate.CustomHeaderButtons(0).Properties.Checked = minfo.DateFilter
        ' The saved property name is rebuilt into an OperandProperty to select the date field. The
        ' field is set before the range type and value, matching the order used at Load.
        filterDate.SetFilterBy(New OperandProperty(minfo.DateFilterBy))
        filterDate.SetDateFilter(minfo.DateFilterType)
        filterDate.DateValue = minfo.DateFilterValue

        lcgSale.CustomHeaderButtons(0).Properties.Checked = minfo.SaleFilter
        ' The saved ID arrays are turned back into lists to reselect items in the sale lookups
        ' filled at Load.
        filterSaleStatus.SetSelectedItems(minfo.SaleFilterStatusIds.ToList)
        filterSaleCategory.SetSelectedItems(minfo.SaleFilterCategoryIds.ToList)
        chkSold.IsOn = minfo.SaleIsSold

        lcgCommission.CustomHeaderButtons(0).Properties.Checked = minfo.VendorCommissionFilter

        ' Each flag returns to its three-state box, so a box that was grayed when the view was
        ' saved can again add no condition in GetCriteria.
        chkReceipted.CheckState = minfo.IsReceipted.ToCheckState
        chkProcessed.CheckState = minfo.IsProcessed.ToCheckState
        chkHeld.CheckState = minfo.IsHeld.ToCheckState
        chkWithheld.CheckState = minfo.IsWithheld.ToCheckState
        chkReversed.CheckState = minfo.IsReversed.ToCheckState

        lcgService.CustomHeaderButtons(0).Properties.Checked = minfo.VendorServiceFilter
        chkServiceSubmitted.CheckState = minfo.IsSubmitted.ToCheckState
        chkServiceReady.CheckState = minfo.IsReady.ToCheckState
        chkServiceCompleted.CheckState = minfo.IsCompleted.ToCheckState
    End Sub
End Class
