' Shows vendor service records in a grid, filtered by three optional groups: date, sale and vendor
' service. Each group counts only while the first custom header button of its layout group is
' checked. GetCriteria joins the active filters into one criteria operator. GetMonitorViewInfo
' saves the state of the filter controls into a VendorServiceMonitorViewInfo, and
' SetMonitorViewInfo writes that state back, so a saved view brings back its filters. OpenRow
' opens the sale that owns a row.
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.xUi
Imports Belnorex.xUi.ViewInfo
Imports Belnorex.xUtils

Public Class frmVendorServiceMonitor

    ''' <summary>
    ''' Returns VendorService; every field this form uses for columns and filters comes from
    ''' VendorService.Fields.
    ''' </summary>
    Public Overrides Function MonitorType() As Type
        Return GetType(VendorService)
    End Function

    Protected Overrides Sub OnSessionChanged()
        MyBase.OnSessionChanged()
    End Sub

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        HeaderColor = Resources.Colors.Sale.Lighter(40)
        ' Sale ID is required because OpenRow reads it from the row's view record to open the
        ' sale, whether or not a visible column shows it.
        RequiredFields.Add(VendorService.Fields.Sale.ID)
        Text = "Vendor Services"
        ' The rows load once the form is shown, after its Load handler has set the filters.
        LoadDataOnOpen = False
    End Sub

    Protected Overrides Sub OpenRow(rowHandle As Integer)
        ' Rows are ViewRecord objects rather than VendorService instances, so values are read by
        ' field; a handle with no row gives Nothing and no form opens.
        Dim viewRow = CType(gvService.GetRow(rowHandle), DevExpress.Xpo.ViewRecord)
        If viewRow IsNot Nothing Then
            DefaultFormHandler.Handler.OpenDetailForm(Of Sale)(viewRow(VendorService.Fields.Sale.ID), Nothing)
        End If
    End Sub
    Protected Overrides Sub SetupDefaultView()
        ' The default columns run from sale and site, through the status flags, to the reference
        ' numbers, dates and revenue.
        GridCustomisation.AddColumn(VendorService.Fields.SaleId)
        GridCustomisation.AddColumn(VendorService.Fields.Site.DisplayName)
        GridCustomisation.AddColumn(VendorService.Fields.Quantity)
        GridCustomisation.AddColumn(VendorService.Fields.Product.Title)
        GridCustomisation.AddColumn(VendorService.Fields.IsSubmitted)
        GridCustomisation.AddColumn(VendorService.Fields.IsCancelled)
        GridCustomisation.AddColumn(VendorService.Fields.IsSuperceded)
        GridCustomisation.AddColumn(VendorService.Fields.IsCompleted)
        GridCustomisation.AddColumn(VendorService.Fields.IsReadyForProcessing)
        GridCustomisation.AddColumn(VendorService.Fields.ServiceNumber)
        GridCustomisation.AddColumn(VendorService.Fields.OrderNumber)
        GridCustomisation.AddColumn(VendorService.Fields.OrderLineNumber)
        GridCustomisation.AddColumn(VendorService.Fields.ReferenceNumber)
        GridCustomisation.AddColumn(VendorService.Fields.SubmissionDate)
        GridCustomisation.AddColumn(VendorService.Fields.ProvisionedDate)
        GridCustomisation.AddColumn(VendorService.Fields.AnnualRetailRevenue)
        GridCustomisation.AddColumn(VendorService.Fields.OnceOffRetailRevenue)
    End Sub

    Public Overrides Function GetCriteria() As xResult(Of CriteriaOperator)

        ' Starts as Nothing and each active filter is joined on with AddWith, so when no group is
        ' checked the method returns Nothing.
        Dim result As CriteriaOperator = Nothing
        ' Date
        If lcgDate.CustomHeaderButtons(0).IsChecked Then
            'filter by Date
            result = result.AddWith(filterDate.GetCriteria())
        End If
        ' The sold switch adds IsSold = True only while it is on; when it is off, sold status is
        ' left unconstrained rather than required to be false.
        If lcgSale.CustomHeaderButtons(0).IsChecked Then
            ' sale is sold
            If chkSold.IsOn Then
                result = result.AddWith(VendorService.Fields.Sale.Status.IsSold = True)
            End If
            ' Sale status
            result = result.AddWith(filterSaleStatus.GetCriteria(VendorService.Fields.Sale.Status))
            'Sale Category
            result = result.AddWith(filterSaleCategory.GetCriteria(VendorService.Fields.Sale.Category))
        End If
        ' Vendor Service
        If lcgService.CustomHeaderButtons(0).IsChecked Then
            ' Each three-state box adds no condition when Indeterminate and an equality with True
            ' or False otherwise. For example, completed unchecked, ready indeterminate and
            ' submitted checked give IsCompleted = False and IsSubmitted = True.
            If chkServiceCompleted.CheckState <> CheckState.Indeterminate Then
                result = result.AddWith(VendorService.Fields.IsCompleted = chkServiceCompleted.Checked)
            End If
            If chkServiceReady.CheckState <> CheckState.Indeterminate Then
                result = result.AddWith(VendorService.Fields.IsReadyForProcessing = chkServiceReady.Checked)
            End If
            If chkServiceSubmitted.CheckState <> CheckState.Indeterminate Then
                result = result.AddWith(VendorService.Fields.IsSubmitted = chkServiceSubmitted.Checked)
            End If
        End If
        Return result
    End Function

#Region "Filter"
    ''' <summary>
    ''' Empties the editor whose button was pressed; Filter_EditValueChanged then hides that button
    ''' again.
    ''' </summary>
    Private Sub Filter_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        Dim filter = TryCast(sender, TextEdit)
        If filter IsNot Nothing Then
            filter.EditValue = ""
        End If
    End Sub

    Private Sub Filter_EditValueChanged(sender As Object, e As EventArgs)
        Dim filter = TryCast(sender, ButtonEdit)
        If filter IsNot Nothing Then
            ' The first button is shown only while the editor holds a non-empty value.
            filter.Properties.Buttons(0).Visible = Not String.IsNullOrEmpty(filter.EditValue)
        End If
    End Sub

    Private Sub Filter_KeyDown(sender As Object, e As KeyEventArgs)
        ' Return reloads the data and is marked handled, so the editor does not process the key
        ' further.
        If (e.KeyCode = Keys.Return) Or (e.KeyCode = Keys.Return) Then
            Me.LoadData()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Because LoadDataOnOpen is False, this runs before the first load: it offers four date
    ''' fields, selects sale date with month-to-date, and fills the sale category and status lists
    ''' that GetCriteria reads.
    ''' </summary>
    Private Sub frmAgreementMonitor_Load(sender As Object, e As EventArgs) Handles Me.Load

        SetupLookupEditAsync(Of AgreementPaymentType)(rluPaymentType)
        ' Set default Date field and FilterTypes for Sales
        filterDate.FilterBy.Add(VendorService.Fields.Sale.SaleDate)
        filterDate.FilterBy.Add(VendorService.Fields.SubmissionDate)
        filterDate.FilterBy.Add(VendorService.Fields.ProvisionedDate)
        filterDate.FilterBy.Add(VendorService.Fields.CancelledDate)
        filterDate.SetFilterBy(VendorService.Fields.Sale.SaleDate)
        filterDate.DateFilter = BelnorexFilterDate.FilterDateTypeEnum.MonthToDate
        filterSaleCategory.LoadData(GetType(SaleCategory))
        filterSaleStatus.LoadData(GetType(SaleStatus))
    End Sub

#End Region

#Region "ViewInfo"
    Protected Overrides Function GetMonitorViewInfo() As GridViewCustomisationInfo
        ' IsChecked is read through Value, so it must hold a value when a view is saved.
        Dim viewInfo As VendorServiceMonitorViewInfo = New VendorServiceMonitorViewInfo(GridView) With
            {
                .DateFilter = lcgDate.CustomHeaderButtons(0).IsChecked.Value,
                .DateFilterType = filterDate.CurrentDateFilterType()
            }
        With viewInfo
            ' Only the property name of the selected date field is kept, or Nothing if none is
            ' selected; SetMonitorViewInfo rebuilds an OperandProperty from it.
            .DateFilterBy = If(filterDate.CurrentFilterBy Is Nothing, Nothing, filterDate.CurrentFilterBy.PropertyName)
            .DateFilterValue = filterDate.DateValue
            .SaleFilter = lcgSale.CustomHeaderButtons(0).IsChecked.Value
            .SaleFilterStatusIds = filterSaleStatus.GetSelectedIds().ToArray()
            .SaleFilterCategoryIds = filterSaleCategory.GetSelectedIds().ToArray()
            .SaleIsSold = chkSold.IsOn
            .VendorServiceFilter = lcgService.CustomHeaderButtons(0).IsChecked.Value
            ' Three-state boxes are stored with ToNullable and restored with ToCheckState in
            ' SetMonitorViewInfo, so the middle, no-filter state is part of the saved view.
            .IsSubmitted = chkServiceSubmitted.CheckState.ToNullable()
            .IsReady = chkServiceReady.CheckState.ToNullable()
            .IsCompleted = chkServiceCompleted.CheckState.ToNullable()
        End With
        Return viewInfo
    End Function

    Protected Overrides Sub SetMonitorViewInfo(info As GridViewCustomisationInfo)
        ' The base class restores its part of the view first; if the info is of another type, a
        ' message is shown and this form's filters stay as they were.
        MyBase.SetMonitorViewInfo(info)
        Dim agreementView = TryCast(info, VendorServiceMonitorViewInfo)
        If agreementView Is Nothing Then
            XtraMessageBox.Show("Invalid Saved View data, unable to load this view")
            Return
        End If
        With agreementView
            ' Date Filter
            lcgDate.CustomHeaderButtons(0).Properties.Checked = .DateFilter
            ' The date field is set before the filter type and the value, the same order used to
            ' set up the defaults in the Load handler.
            filterDate.SetFilterBy(New OperandProperty(.DateFilterBy))
            filterDate.SetDateFilter(.DateFilterType)
            filterDate.DateValue = .DateFilterValue
            'sale
            lcgSale.CustomHeaderButtons(0).Properties.Checked = .SaleFilter
            filterSaleStatus.SetSelectedItems(.SaleFilterStatusIds.ToList())
            filterSaleCategory.SetSelectedItems(.SaleFilterCategoryIds.ToList())
            chkSold.IsOn = .SaleIsSold
            ' vendor Service
            lcgService.CustomHeaderButtons(0).Properties.Checked = .VendorServiceFilter
            chkServiceSubmitted.CheckState = .IsSubmitted.ToCheckState()
            chkServiceReady.CheckState = .IsReady.ToCheckState()
            chkServiceCompleted.CheckState = .IsCompleted.ToCheckState()
        End With
    End Sub
#End Region

End Class
