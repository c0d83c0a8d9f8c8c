' Shows call plans in a grid, filtered by a date range and optional sale conditions, and opens the
' linked sale when a row is opened. SetupDefaultView defines the columns, and GetCriteria joins
' the conditions of each checked filter group with And. GetMonitorViewInfo saves the filter state
' into a saved-view object and SetMonitorViewInfo restores it, so a filter added to one must also
' be added to the other.
Imports Belnorex.Data.Objects
Imports Belnorex.xUi
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports Belnorex.Resources
Imports DevExpress.Xpo
Imports Belnorex.xUtils
Imports Belnorex.Extensions
Imports Belnorex.Extensions.ExtensionModule
Imports DevExpress.Data
Imports Belnorex.xUi.ViewInfo

Public Class frmCallPlanMonitor

    Public Overrides Function MonitorType() As Type
        Return GetType(CallPlan)
    End Function


    Protected Overrides Sub OnSessionChanged()
        MyBase.OnSessionChanged()
    End Sub


    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        HeaderColor = Colors.Sale.Lighter(40)

        ' Adds the sale id to the required fields so it can be fetched even when no grid column
        ' shows it; OpenRow reads a sale id from the row record.
        RequiredFields.Add(VendorService.Fields.Sale.ID)
        Text = "CallPlans (Historic)"
    End Sub

    Protected Overrides Sub OpenRow(rowHandle As Integer)
        Dim record As ViewRecord = gvService.GetRow(rowHandle)
        ' GetRow can return Nothing, for example for a handle that is not a data row, so nothing
        ' is opened then.
        If record IsNot Nothing Then
            DefaultFormHandler.Handler.OpenDetailForm(Of Sale)(record(CallPlan.Fields.Sale.ID), Nothing)
        End If
    End Sub

    Protected Overrides Sub SetupDefaultView()

        GridCustomisation.AddColumn(CallPlan.Fields.SaleId, False, BindType.Default, Nothing)
        GridCustomisation.AddColumn(CallPlan.Fields.Product.Title, False, BindType.Default, Nothing)
        GridCustomisation.AddColumn(CallPlan.Fields.ProductDescription, False, BindType.Default, Nothing)
        GridCustomisation.AddColumn(CallPlan.Fields.IsCancelled, False, BindType.Default, Nothing)
        GridCustomisation.AddColumn(CallPlan.Fields.OrderNumber, False, BindType.Default, Nothing)
        ' Sums Payment.Amount over each call plan's Payments collection into one column.
        GridCustomisation.AddColumnAggregate("T Payments Records", CallPlan.Fields.Payments, Payment.Fields.Amount, [Aggregate].Sum, Nothing, False, Nothing)
        GridCustomisation.AddColumn(CallPlan.Fields.RepGrossProfit, False, BindType.Default, Nothing)
        GridCustomisation.AddColumn(CallPlan.Fields.RepGrossProfitMultiplier, False, BindType.Default, Nothing)

        ' These two columns also get a Sum footer summary over the loaded rows.
        GridCustomisation.AddColumn(CallPlan.Fields.TotalRepGrossProfit, SummaryItemType.Sum, False, BindType.Default, Nothing, False, Nothing)
        GridCustomisation.AddColumn(CallPlan.Fields.TotalRevenue, SummaryItemType.Sum, False, BindType.Default, Nothing, False, Nothing)

    End Sub

    Public Overrides Function GetCriteria() As xResult(Of CriteriaOperator)
        ' Starts as Nothing and stays Nothing when neither group's header button is checked; each
        ' checked group ANDs its conditions in.
        Dim retval As CriteriaOperator = Nothing

        ' GetValueOrDefault treats an unset check state as unchecked.
        If lcgDate.CustomHeaderButtons(0).IsChecked.GetValueOrDefault Then
            retval = retval.AddWith(filterDate.GetCriteria, GroupOperatorType.And)
        End If

        If lcgSale.CustomHeaderButtons(0).IsChecked.GetValueOrDefault Then
            ' The switch only narrows the results: when it is on, only sold sales match, and when
            ' it is off there is no condition on IsSold at all (not IsSold = False).
            If chkSold.IsOn Then
                retval = retval.AddWith(CallPlan.Fields.Sale.Status.IsSold = New OperandValue(True), GroupOperatorType.And)
            End If
            retval = retval.AddWith(filterSaleStatus.GetCriteria(CallPlan.Fields.Sale.Status), GroupOperatorType.And)
            retval = retval.AddWith(filterSaleCategory.GetCriteria(CallPlan.Fields.Sale.Category), GroupOperatorType.And)
        End If
        Return retval

    End Function


    Private Sub Filter_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        ' Clears the text, and Filter_EditValueChanged then hides this clear button again.
        Dim txt As TextEdit = TryCast(sender, TextEdit)
        If txt IsNot Nothing Then
            txt.EditValue = ""
        End If

    End Sub


    Private Sub Filter_EditValueChanged(sender As Object, e As EventArgs)
        Dim txt As ButtonEdit = TryCast(sender, ButtonEdit)
        If txt IsNot Nothing Then

            ' The first button is the clear button, so it is shown only while the editor holds
            ' text.
            txt.Properties.Buttons(0).Visible = Not String.IsNullOrEmpty(CStr(txt.EditValue))
        End If

    End Sub

    Private Sub Filter_KeyDown(sender As Object, e As KeyEventArgs)
        ' Pressing Enter reloads the grid, and Handled stops the key from being processed further.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Enter Then
            LoadData()
            e.Handled = True
        End If
    End Sub

    Private Sub frmAgreementMonitor_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Offers sale date and creation date as date properties, with sale date and this month as
        ' the defaults.
        filterDate.FilterBy.Add(CallPlan.Fields.Sale.SaleDate)
        filterDate.FilterBy.Add(CallPlan.Fields.CreatedOn)
        filterDate.SetFilterBy(CallPlan.Fields.Sale.SaleDate)
        filterDate.DateFilter = BelnorexFilterDate.FilterDateTypeEnum.ThisMonth
        filterSaleCategory.LoadData(GetType(SaleCategory))
        filterSaleStatus.LoadData(GetType(SaleStatus))

    End Sub


    Protected Overrides Function GetMonitorViewInfo() As GridViewCustomisationInfo
        ' Saves the same checked states that GetCriteria reads, so a restored view rebuilds the
        ' same criteria.
        Dim info As New VendorServiceMonitorViewInfo(MyBase.GridView) With {.DateFilter = lcgDate.CustomHeaderButtons(0).IsChecked.Value, .DateFilterType = filterDate.CurrentDateFilterType}
        With (info)
            ' Stores only the property name, or Nothing when no date property is selected;
            ' SetMonitorViewInfo rebuilds the operand from this name.
            .DateFilterBy = If(filterDate.CurrentFilterBy Is Nothing, Nothing, filterDate.CurrentFilterBy.PropertyName)
            .DateFilterValue = filterDate.DateValue

            .SaleFilter = lcgSale.CustomHeaderButtons(0).IsChecked.Value
            .SaleFilterStatusIds = filterSaleStatus.GetSelectedIds.ToArray
            .SaleFilterCategoryIds = filterSaleCategory.GetSelectedIds.ToArray

            .SaleIsSold = chkSold.IsOn
        End With
        Return info
    End Function

    Protected Overrides Sub SetMonitorViewInfo(info As GridViewCustomisationInfo)
        ' The base class restores its own part first; the filter controls below are set only when
        ' the saved data is the matching view-info type.
        MyBase.SetMonitorViewInfo(info)
        Dim viewinfo As VendorServiceMonitorViewInfo = TryCast(info, VendorServiceMonitorViewInfo)
        If viewinfo Is Nothing Then

            ' On a mismatch the user is told and the filter controls keep their current values.
            XtraMessageBox.Show("Invalid Saved View data, unable to load this view")
            Exit Sub
        End If

        lcgDate.CustomHeaderButtons(0).Properties.Checked = viewinfo.DateFilter
        filterDate.SetFilterBy(New OperandProperty(viewinfo.DateFilterBy))
        filterDate.SetDateFilter(viewinfo.DateFilterType)
        filterDate.DateValue = viewinfo.DateFilterValue


        lcgSale.CustomHeaderButtons(0).Properties.Checked = viewinfo.SaleFilter
        ' The id arrays saved by GetMonitorViewInfo are turned back into lists to reselect the
        ' items.
        filterSaleStatus.SetSelectedItems(viewinfo.SaleFilterStatusIds.ToList)
        filterSaleCategory.SetSelectedItems(viewinfo.SaleFilterCategoryIds.ToList)
        chkSold.IsOn = viewinfo.SaleIsSold


    End Sub

End Class
