' Lists dealer payment records in a grid and opens the linked sale when a row is opened. The
' constructor turns off loading on open, FormLoading binds the detail filter to DealerPayment, and
' the Load handler points the date filter at the current financial year. GetCriteria then combines
' whichever filter groups are switched on. Pressing Enter in the detail filter reloads the grid
' with those criteria.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.xUi
Imports Belnorex.xUtils
Imports Belnorex.Resources

Public Class frmDealerPaymentMonitor

    ''' <summary>
    ''' Names DealerPayment as the record type, the same type FormLoading gives the detail filter.
    ''' </summary>
    Public Overrides Function MonitorType() As Type
        Return GetType(DealerPayment)
    End Function

    Protected Overrides Sub OnSessionChanged()
        MyBase.OnSessionChanged()
    End Sub
    Public Sub New()
        MyBase.New()

        ' This call is required by the designer.
        InitializeComponent()
        HeaderColor = Colors.Account.Lighter(40)
        Me.Text = "Dealer Payments"
        Me.HeaderTitle = "Dealer Payments"
        Me.ShortTitle = "Dealer Payments"
        ' The rows load once the form is shown, after its Load handler has set the filters.
        Me.LoadDataOnOpen = False
    End Sub

    Public Overrides Sub FormLoading()
        MyBase.FormLoading()
        ' Binding the detail filter to DealerPayment lets its FilterCriteria use the same field
        ' paths as the grid columns.
        filterDetail.DataType = GetType(DealerPayment)
    End Sub

    Protected Overrides Sub OpenRow(RowHandle As Integer)

        ' Grid rows are ViewRecord objects indexed by field. A missing ID becomes -1 through
        ' If(..., -1), so the check below catches it.
        Dim item = CType(gvRCTI.GetRow(RowHandle), ViewRecord)
        If item IsNot Nothing Then
            Dim id = CInt(If(item(DealerPayment.Fields.ID), -1))

            If id = -1 Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Payment file could not be found for this commission")
                Exit Sub
            End If
            ' The payment is looked up by key in the form's session. If it is not found, nothing
            ' happens and no message is shown. A payment with no sale shows a message; otherwise
            ' the sale's detail form is opened by its ID.
            Dim payment = Session.GetObjectByKey(Of DealerPayment)(id)
            If payment IsNot Nothing Then
                If payment.Sale Is Nothing Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("No sale file assigned for this payment")
                    Exit Sub
                End If
                DefaultFormHandler.Handler.OpenDetailForm(Of Sale)(payment.Sale.ID, Nothing)
            End If
        End If
    End Sub

    Protected Overrides Sub SetupDefaultView()

        ' Columns are added in display order: dealer and payment run details, then descriptions,
        ' then status, quantities, rates and GST amounts.
        GridCustomisation.AddColumn(DealerPayment.Fields.RCTI.Dealer.TradingName, False, BindType.Default, Nothing)
        GridCustomisation.AddColumn(DealerPayment.Fields.PaymentRun.DateProcessed, False, BindType.Default, Nothing)
        GridCustomisation.AddColumn(DealerPayment.Fields.PaymentRun.RunCode, False, BindType.Default, Nothing)
        GridCustomisation.AddColumn(DealerPayment.Fields.RCTI.ReferenceNumber, False, BindType.Default, Nothing)
        GridCustomisation.AddColumn(DealerPayment.Fields.Sale.ID, False, BindType.Default, Nothing)

        GridCustomisation.AddColumn(DealerPayment.Fields.ProductDescription, False, BindType.Default, Nothing)
        GridCustomisation.AddColumn(DealerPayment.Fields.Description, False, BindType.Default, Nothing)

        GridCustomisation.AddColumn(DealerPayment.Fields.Status, False, BindType.Default, Nothing)
        GridCustomisation.AddColumn(DealerPayment.Fields.Quantity, False, BindType.Default, Nothing)
        GridCustomisation.AddColumn(DealerPayment.Fields.BaseAmount, False, BindType.Default, Nothing)
        GridCustomisation.AddColumn(DealerPayment.Fields.Multiplier, False, BindType.Default, Nothing)
        GridCustomisation.AddColumn(DealerPayment.Fields.CommissionPercent, False, BindType.Default, Nothing)
        GridCustomisation.AddColumn(DealerPayment.Fields.DealPercent, False, BindType.Default, Nothing)
        GridCustomisation.AddColumn(DealerPayment.Fields.AmountExGST, False, BindType.Default, Nothing)
        GridCustomisation.AddColumn(DealerPayment.Fields.AmountGST, False, BindType.Default, Nothing)
        GridCustomisation.AddColumn(DealerPayment.Fields.AmountIncGST, False, BindType.Default, Nothing)

    End Sub


    ''' <summary>
    ''' Starts from Nothing and ANDs in each checked group. With only the general group checked, the
    ''' result is the date criteria alone. With both checked, it is date AND detail. With neither
    ''' checked, Nothing is returned.
    ''' </summary>
    Public Overrides Function GetCriteria() As xResult(Of CriteriaOperator)
        ' Each group adds its conditions while its "Filter On" header button is checked.
        Dim crit As CriteriaOperator = Nothing
        If lgFilterGeneral.CustomHeaderButtons(0).IsChecked Then crit = crit.AddWith(filterDate.GetCriteria(), GroupOperatorType.And)
        If lgFilterDetail.CustomHeaderButtons(0).IsChecked Then crit = crit.AddWith(filterDetail.FilterCriteria, GroupOperatorType.And)
        Return crit
    End Function



    ''' <summary>
    ''' Clears the sender's text. Senders that are not a TextEdit are ignored.
    ''' </summary>
    Private Sub Filter_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        Dim text = TryCast(sender, DevExpress.XtraEditors.TextEdit)
        If text IsNot Nothing Then
            text.EditValue = ""
        End If
    End Sub

    Private Sub Filter_EditValueChanged(sender As Object, e As EventArgs)
        Dim edit = TryCast(sender, DevExpress.XtraEditors.ButtonEdit)

        If edit IsNot Nothing Then
            ' The first button shows only while the editor holds text: "" hides it, and "abc"
            ' shows it.
            edit.Properties.Buttons(0).Visible = Not String.IsNullOrEmpty(CStr(edit.EditValue))
        End If
    End Sub

    ''' <summary>
    ''' Enter reloads the grid with the current criteria, and Handled stops the control from
    ''' processing the key further.
    ''' </summary>
    Private Sub Filter_KeyDown(sender As Object, e As KeyEventArgs) Handles filterDetail.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Enter Then
            LoadData()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs before any rows load, since loading on open is off. It registers RCTI.DateIssued as a
    ''' filter field and selects it.
    ''' </summary>
    Private Sub frmDealerPaymentMonitor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        filterDate.FilterBy.Add(DealerPayment.Fields.RCTI.DateIssued)
        filterDate.SetFilterBy(DealerPayment.Fields.RCTI.DateIssued)
        ' Financial-year mode takes its value from the current date's FinancialYear, converted to
        ' text.
        filterDate.DateFilter = BelnorexFilterDate.FilterDateTypeEnum.FinYear
        filterDate.DateValue = DateTime.Now.FinancialYear.ToString
    End Sub

    Private Sub AccordionControlElement1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub AccordionControl1_Click(sender As Object, e As EventArgs)

    End Sub
End Class
