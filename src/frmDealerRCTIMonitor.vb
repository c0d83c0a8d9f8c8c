' Lists dealer RCTI records in a monitor grid built on the shared base monitor form. The
' constructor sets the header and turns off loading on open. The Load handler then defaults the
' date filter to the current financial year on DateIssued. GetCriteria joins the date and detail
' filters, each only while its group's header button is checked. Pressing Enter in the detail
' filter reloads the rows with those criteria.
Imports System.Linq.Expressions
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports Belnorex.Extensions

Public Class frmDealerRCTIMonitor
    Inherits xUi.BaseMonitor

    ''' <summary>
    ''' Names DealerRCTI as the record type this monitor lists.
    ''' </summary>
    Public Overrides Function MonitorType() As Type
        Return GetType(Data.Objects.DealerRCTI)
    End Function

    Protected Overrides Sub OnSessionChanged()
        MyBase.OnSessionChanged()
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        HeaderColor = Global.Belnorex.Resources.Colors.Account.Lighter(40)
        HeaderTitle = "Dealer RCTIs"
        ShortTitle = "RCTIs"
        ' The rows load once the form is shown, after its Load handler has set the filters.
        LoadDataOnOpen = False
    End Sub

    Public Overrides Sub FormLoading()
        MyBase.FormLoading()

        ' Points the detail filter at DealerRCTI, so its criteria use the same fields as the grid.
        filterDetail.DataType = GetType(Data.Objects.DealerRCTI)

    End Sub


    ''' <summary>
    ''' Left empty, so a request to open a row does nothing.
    ''' </summary>
    Protected Overrides Sub OpenRow(ByVal rowHandle As Integer)
    End Sub

    Protected Overrides Sub SetupDefaultView()

        GridCustomisation.AddColumn(Data.Objects.DealerRCTI.Fields.Dealer.TradingName)
        GridCustomisation.AddColumn(Data.Objects.DealerRCTI.Fields.PaymentRun.DateProcessed)
        GridCustomisation.AddColumn(Data.Objects.DealerRCTI.Fields.PaymentRun.RunCode)
        GridCustomisation.AddColumn(Data.Objects.DealerRCTI.Fields.ReferenceNumber)
        GridCustomisation.AddColumn(Data.Objects.DealerRCTI.Fields.TotalAmountExGST)
        GridCustomisation.AddColumn(Data.Objects.DealerRCTI.Fields.TotalAmountGST)
        GridCustomisation.AddColumn(Data.Objects.DealerRCTI.Fields.TotalAmountIncGST)
        ' The Lines column shows how many Payments each RCTI has, using a Count aggregate.
        GridCustomisation.AddColumnAggregate("Lines", Data.Objects.DealerRCTI.Fields.Payments, , DevExpress.Data.Filtering.Aggregate.Count)

    End Sub

    Public Overrides Function GetCriteria() As xResult(Of DevExpress.Data.Filtering.CriteriaOperator)
        Dim res As DevExpress.Data.Filtering.CriteriaOperator
        ' Starts from Nothing so AddWith can build the result step by step. With only the general
        ' group checked, the result is just the date criteria. With neither group checked, Nothing
        ' is returned.
        res = Nothing
        ' Each group adds its conditions while its "Filter On" header button is checked.
        If lgFilterGeneral.CustomHeaderButtons(0).IsChecked Then res = res.AddWith(filterDate.GetCriteria())
        If lgFilterDetail.CustomHeaderButtons(0).IsChecked Then res = res.AddWith(filterDetail.FilterCriteria)
        Return res
    End Function

    Private Sub Filter_ButtonClick(sender As Object, e As ButtonPressedEventArgs)
        Dim src = TryCast(sender, TextEdit)
        If src Is Nothing Then Return
        ' A button press empties the editor's text.
        src.EditValue = ""
    End Sub

    Private Sub Filter_EditValueChanged(sender As Object, e As EventArgs)
        Dim src = TryCast(sender, ButtonEdit)
        If src Is Nothing Then Return
        ' Button 0 is shown only while the editor holds text. For example, "abc" shows it, while
        ' "" or Nothing hides it.
        src.Properties.Buttons(0).Visible = Not String.IsNullOrEmpty(CStr(src.EditValue))


    End Sub

    Private Sub Filter_KeyDown(sender As Object, e As KeyEventArgs) Handles filterDetail.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Enter) Then
            'filter
            LoadData()
            ' Marks the key as handled once the rows have been reloaded.
            e.Handled = True
        End If
    End Sub

    Private Sub frmDealerRCTIMonitor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Adds DateIssued as a field the date filter can use and selects it. The default range is
        ' then set to the current financial year.
        filterDate.FilterBy.Add(Data.Objects.DealerRCTI.Fields.DateIssued)
        filterDate.SetFilterBy(Data.Objects.DealerRCTI.Fields.DateIssued)
        filterDate.DateFilter = BelnorexFilterDate.FilterDateTypeEnum.FinancialYear
        filterDate.DateValue = CStr(DateTime.Now.FinancialYear)

    End Sub

    Private Sub AccordionControlElement1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub AccordionControl1_Click(sender As Object, e As EventArgs)

    End Sub
End Class
