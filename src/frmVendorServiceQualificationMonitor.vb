' Lists vendor service qualification records in a grid monitor whose loading is driven by
' BaseMonitor. The constructor sets the header look and requires the sale ID field, which OpenRow
' uses to open the related sale. SetupDefaultView supplies the default columns. The date filter
' gets its field choices on Load and adds criteria only while the date group's first header button
' is checked. GetMonitorViewInfo and SetMonitorViewInfo save and restore that date filter state
' alongside the grid layout.
Imports DevExpress.Data
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout
Imports DevExpress.XtraBars
Imports DevExpress.Xpo
Imports Belnorex.Data.Elements
Imports Belnorex.Data.Objects
Imports Belnorex.Data.Repositories
Imports Belnorex.Extensions
Imports Belnorex.KnowledgeBase
Imports Belnorex.Resources
Imports Belnorex.UI
Imports Belnorex.xUi
Imports Belnorex.xUi.Enums
Imports Belnorex.xUi.Helpers
Imports Belnorex.xUi.ViewInfo
Imports Belnorex.xUtils


Public Class frmVendorServiceQualificationMonitor
    Inherits BaseMonitor

    Public Overrides Function MonitorType() As Type
        Return GetType(VendorServiceQualification)
    End Function

    Protected Overrides Sub OnSessionChanged()
        MyBase.OnSessionChanged()
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        HeaderColor = Colors.Sale.Lighter(40)
        IconSvg = Images.VendorServiceQualificationSvg
        ' OpenRow reads this field from the clicked row to open its sale, so it is kept among the
        ' required fields.
        RequiredFields.Add(VendorServiceQualification.Fields.Sale.ID)
        Text = "Service Qualifications"
        ' Rows are not fetched when the form opens; loading waits for a LoadData call, such as the
        ' one made by pressing Enter in a filter box.
        LoadDataOnOpen = False

    End Sub

    Protected Overrides Sub OpenRow(rowHandle As Integer)
        Dim row = CType(gvService.GetRow(rowHandle), ViewRecord)
        ' Opens the parent Sale rather than the qualification itself; a handle that yields no row
        ' does nothing.
        If row IsNot Nothing Then DefaultFormHandler.Handler.OpenDetailForm(Of Sale)(row(VendorServiceQualification.Fields.Sale.ID), Nothing)
    End Sub

    Protected Overrides Sub SetupDefaultView()

        GridCustomisation.AddColumn(VendorServiceQualification.Fields.Sale.ID)
        GridCustomisation.AddColumn(VendorServiceQualification.Fields.Site.DisplayName)
        GridCustomisation.AddColumn(VendorServiceQualification.Fields.Status)
        GridCustomisation.AddColumn(VendorServiceQualification.Fields.StatusLastChanged)
        GridCustomisation.AddColumn(VendorServiceQualification.Fields.Category)
        GridCustomisation.AddColumn(VendorServiceQualification.Fields.IsSubmitted)
        GridCustomisation.AddColumn(VendorServiceQualification.Fields.SubmissionReference)
        GridCustomisation.AddColumn(VendorServiceQualification.Fields.IsCompleted)

    End Sub

    Public Overrides Function GetCriteria() As xResult(Of CriteriaOperator)

        ' The date group adds its condition while its "Filter On" header button is checked. The cast
        ' sends the return through the conversion from CriteriaOperator into xResult, so an empty
        ' criteria is wrapped rather than a bare Nothing being returned.
        Dim qo As CriteriaOperator = Nothing
        If lcgDate.CustomHeaderButtons(0).IsChecked Then qo = qo.AddWith(filterDate.GetCriteria)
        Return CType(qo, CriteriaOperator)

    End Function

    Private Sub Filter_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)

        Dim filter As TextEdit = TryCast(sender, TextEdit)
        If filter IsNot Nothing Then
            ' The text is cleared to an empty string, which Filter_EditValueChanged treats as
            ' empty and so hides the clear button.
            filter.EditValue = ""
        End If

    End Sub

    Private Sub Filter_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs)

        'Hides or Shows the small X to clear the filter for any string values.
        Dim filter As ButtonEdit = TryCast(sender, ButtonEdit)
        If filter IsNot Nothing Then
            ' CStr turns Nothing into an empty string, so a null value also hides the button.
            filter.Properties.Buttons(0).Visible = Not String.IsNullOrEmpty(CStr(filter.EditValue))
        End If

    End Sub

    Private Sub Filter_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)

        ' Keys.Enter and Keys.Return share one value, so either test alone would match; marking
        ' the key handled stops further processing of that Enter press.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return Then
            LoadData()
            e.Handled = True
        End If

    End Sub

    Private Sub frmAgreementMonitor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The order of these additions sets the field choices offered; the defaults then select
        ' StatusLastChanged for the current month.
        filterDate.FilterBy.Add(VendorServiceQualification.Fields.Sale.SaleDate)
        filterDate.FilterBy.Add(VendorServiceQualification.Fields.SubmittedOn)
        filterDate.FilterBy.Add(VendorServiceQualification.Fields.CompletedOn)
        filterDate.FilterBy.Add(VendorServiceQualification.Fields.StatusLastChanged)
        filterDate.SetFilterBy(VendorServiceQualification.Fields.StatusLastChanged)
        filterDate.DateFilter = BelnorexFilterDate.FilterDateTypeEnum.This_Month
    End Sub

    Protected Overrides Function GetMonitorViewInfo() As GridViewCustomisationInfo
        ' The check state, filter type, chosen field name and date value are captured so
        ' SetMonitorViewInfo can put them back; with no field selected, the name is Nothing.
        Dim info = New VendorServiceQualificationMonitorViewInfo(GridView) With {.DateFilter = lcgDate.CustomHeaderButtons(0).IsChecked.Value, .DateFilterType = filterDate.CurrentDateFilterType()}
        With info
            .DateFilterBy = filterDate.CurrentFilterBy?.PropertyName
            .DateFilterValue = filterDate.DateValue
        End With
        Return info
    End Function

    Protected Overrides Sub SetMonitorViewInfo(info As GridViewCustomisationInfo)
        ' The base restores the grid layout first, so a view of the wrong type still applies its
        ' layout but leaves the date filter unchanged.
        MyBase.SetMonitorViewInfo(info)
        Dim monitorViewInfo = TryCast(info, VendorServiceQualificationMonitorViewInfo)
        If monitorViewInfo Is Nothing Then
            XtraMessageBox.Show("Invalid Saved View data, unable to load this view")
            Return
        End If
        lcgDate.CustomHeaderButtons(0).Properties.Checked = monitorViewInfo.DateFilter
        ' Only the property name is stored, so the operand is rebuilt from it here.
        filterDate.SetFilterBy(New OperandProperty(monitorViewInfo.DateFilterBy))
        filterDate.SetDateFilter(monitorViewInfo.DateFilterType)
        filterDate.DateValue = monitorViewInfo.DateFilterValue
    End Sub
End Class
