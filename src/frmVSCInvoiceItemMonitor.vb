' Lists supplier commission payment rows in a grid, lets the user narrow them with grouped
' filters, and opens the related invoice or sale from a chosen row. The Load handler runs first:
' it registers the date fields, fills the status and category pickers and adds the import button.
' The rows are loaded only after that. GetCriteria joins the conditions from every filter group
' whose header button is checked, and SetupDefaultView defines the default columns. OpenRow opens
' the linked invoice first, then the sale, then the proposed sale file number.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.ButtonsPanelControl
Imports DevExpress.XtraGrid.Columns
Imports Belnorex.Actions
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.Resources
Imports Belnorex.Resources.Images
Imports Belnorex.Security
Imports Belnorex.xUi
Imports Belnorex.xUtils
Imports DevExpress.XtraBars
Imports DevExpress.Utils
Imports DevExpress.Data.Filtering

Public Class frmVSCInvoiceItemMonitor
    Inherits Belnorex.xUi.BaseMonitor


    Public Sub New()
        InitializeComponent()
        HeaderColor = Colors.Sale.Lighter(40)
        Text = "VSC Invoice Items"
        ' The rows load once the form is shown, after its Load handler has set the filters.
        LoadDataOnOpen = False
    End Sub

    ''' <summary>
    ''' Each group adds criteria only while its first header button ("Filter On") is checked, as
    ''' in frmVSCMonitor. With no group checked the result stays Nothing.
    ''' </summary>
    Public Overrides Function GetCriteria() As xResult(Of CriteriaOperator)

        Dim result As CriteriaOperator = Nothing
        If lcgDate.CustomHeaderButtons(0).IsChecked Then
            result = result.AddWith(filterDate.GetCriteria, GroupOperatorType.And)
        End If
        With SupplierCommissionPayment.Fields
            If lcgSale.CustomHeaderButtons(0).IsChecked Then
                ' When the switch is off, no sold condition is added, so sold and unsold rows both
                ' show; it never requires unsold.
                If chkSold.IsOn Then result = result.AddWith(.Sale.Status.IsSold = True)
                ' Each picker is given the field path to filter on and builds its own condition
                ' from the values selected in it.
                result = result.AddWith(filterSaleStatus.GetCriteria(.Sale.Status))
                result = result.AddWith(filterSaleCategory.GetCriteria(.Sale.Category))
            End If
            ' A grayed box adds no condition; a checked box requires the flag and a cleared box its absence.
            If lcgCommission.CustomHeaderButtons(0).IsChecked Then
                ' For example, with only chkReceipted checked and the other four boxes grayed,
                ' this group adds just IsReceipted = True.
                If Not chkReceipted.CheckState = CheckState.Indeterminate Then result = result.AddWith(.VendorServiceCommission.IsReceipted = chkReceipted.Checked)
                If Not chkProcessed.CheckState = CheckState.Indeterminate Then result = result.AddWith(.VendorServiceCommission.IsProcessed = chkProcessed.Checked)
                If Not chkHeld.CheckState = CheckState.Indeterminate Then result = result.AddWith(.VendorServiceCommission.IsHeld = chkHeld.Checked)
                If Not chkWithheld.CheckState = CheckState.Indeterminate Then result = result.AddWith(.VendorServiceCommission.IsWithheld = chkWithheld.Checked)
                If Not chkReversed.CheckState = CheckState.Indeterminate Then result = result.AddWith(.VendorServiceCommission.IsReversed = chkReversed.Checked)
            End If
            If lcgService.CustomHeaderButtons(0).IsChecked Then
                ' These service flags use the same three-state rule, reached through the
                ' commission's vendor service.
                If Not chkServiceCompleted.CheckState = CheckState.Indeterminate Then result = result.AddWith(.VendorServiceCommission.VendorService.IsCompleted = chkServiceCompleted.Checked)
                If Not chkServiceReady.CheckState = CheckState.Indeterminate Then result = result.AddWith(.VendorServiceCommission.VendorService.IsReadyForProcessing = chkServiceReady.Checked)
                If Not chkServiceSubmitted.CheckState = CheckState.Indeterminate Then result = result.AddWith(.VendorServiceCommission.VendorService.IsSubmitted = chkServiceSubmitted.Checked)
            End If
        End With
        Return result

    End Function

    ''' <summary>
    ''' Tells the monitor which persistent type the grid rows come from, so the field paths used
    ''' here must belong to SupplierCommissionPayment.
    ''' </summary>
    Public Overrides Function MonitorType() As Type
        Return GetType(SupplierCommissionPayment)
    End Function
    Protected Overrides Function GetMonitorViewInfo() As GridViewCustomisationInfo
        Return Nothing
    End Function
    Protected Overrides Sub OnSessionChanged()
        MyBase.OnSessionChanged()
    End Sub
    Protected Overrides Sub OpenRow(rowHandle As Integer)

        ' The rows are view records indexed by field. An unknown handle gives Nothing, and the
        ' method returns without a message.
        Dim row = CType(gvItem.GetRow(rowHandle), DevExpress.Xpo.ViewRecord)
        If row Is Nothing Then
            Exit Sub
        End If

        Dim invoiceID
        Try
            ' Reading a field from the record can throw, so each read is guarded and ends the
            ' method with a message.
            invoiceID = row(SupplierCommissionPayment.Fields.Invoice.ID)
        Catch ex As Exception
            XtraMessageBox.Show("Unable to obtain ID to open")
            Exit Sub
        End Try
        ' The invoice takes priority, so a row that has both an invoice and a sale opens the
        ' invoice.
        If invoiceID IsNot Nothing Then
            DefaultFormHandler.Handler.OpenDetailForm(Of SupplierCommissionInvoice)(CInt(invoiceID), Nothing)
            Exit Sub
        End If

        Dim saleID
        Try
            saleID = row(SupplierCommissionPayment.Fields.Sale.ID)
        Catch ex As Exception
            XtraMessageBox.Show("Unable to obtain Sale File to open")
            Exit Sub
        End Try

        ' When no sale is linked, the file number proposed on the item is used in its place.
        If saleID Is Nothing Then
            Try
                saleID = row(SupplierCommissionPayment.Fields.ProposedSaleFileNumber)
            Catch ex As Exception
                XtraMessageBox.Show("Unable to obtain Sale File to open")
                Exit Sub
            End Try
        End If

        ' A zero ID is treated like a missing one, so an item whose proposed number is 0 shows
        ' this message.
        If saleID Is Nothing OrElse CInt(saleID) = 0 Then
            XtraMessageBox.Show("No sale file attached to this item")
            Exit Sub
        End If

        DefaultFormHandler.Handler.OpenDetailForm(Of Sale)(CInt(saleID), Nothing)
        Exit Sub

    End Sub
    Protected Overrides Sub SetMonitorViewInfo(info As GridViewCustomisationInfo)
        MyBase.SetMonitorViewInfo(info)

    End Sub

    Protected Overrides Sub SetupDefaultView()
        With SupplierCommissionPayment.Fields
            GridCustomisation.AddColumn(.UniqueID, False, BindType.Default, Nothing)
            GridCustomisation.AddColumn(.PremiseCode, False, BindType.Default, Nothing)
            GridCustomisation.AddColumn(.ProposedSaleFileNumber, False, BindType.Default, Nothing)
            ' Computed column: True when the item is linked to a vendor service commission and
            ' False when that reference is null.
            GridCustomisation.AddColumnExpression("Linked", CriteriaOperator.Parse("IIF(IsNull(VendorServiceCommission), False, True)"))
            GridCustomisation.AddColumn(.CustomerName, False, BindType.Default, Nothing)
            GridCustomisation.AddColumn(.Product, False, BindType.Default, Nothing)
            GridCustomisation.AddColumn(.ProductCategory, False, BindType.Default, Nothing)
            GridCustomisation.AddColumn(.OrderNumber, False, BindType.Default, Nothing)
            GridCustomisation.AddColumn(.OrderLineNumber, False, BindType.Default, Nothing)
            GridCustomisation.AddColumn(.ServiceIdentifier, False, BindType.Default, Nothing)
            GridCustomisation.AddColumn(.SerialNumber, False, BindType.Default, Nothing)
            GridCustomisation.AddColumn(.Quantity, False, BindType.Default, Nothing)
            GridCustomisation.AddColumn(.BaseREM, False, BindType.Default, Nothing)
            GridCustomisation.AddColumn(.Multiplier, False, BindType.Default, Nothing)
            GridCustomisation.AddColumn(.CommissionPayable, False, BindType.Default, Nothing)
            GridCustomisation.AddColumn(.CommissionType, False, BindType.Default, Nothing)
            GridCustomisation.AddColumn(.VendorComments, False, BindType.Default, Nothing)
        End With
    End Sub

    Private btnImportInvoice As BelnorexBarItem(Of BarButtonItem)

    ''' <summary>
    ''' Opens the invoice importer form.
    ''' </summary>
    Private Sub btnImportInvoice_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        DefaultFormHandler.Handler.OpenForm(Of frmInvoiceImporter)(True)
    End Sub


    ''' <summary>
    ''' Clearing the editor's text through its button also raises EditValueChanged, which then hides
    ''' the button again.
    ''' </summary>
    Private Sub Filter_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        Dim clicked = TryCast(sender, TextEdit)
        If clicked Is Nothing Then Exit Sub

        clicked.EditValue = String.Empty
    End Sub
    Private Sub Filter_EditValueChanged(sender As Object, e As EventArgs)

        Dim filter = TryCast(sender, ButtonEdit)

        If filter Is Nothing Then Exit Sub

        ' The clear button shows only while there is text. A Nothing or empty value hides it.
        filter.Properties.Buttons(0).Visible = (Not String.IsNullOrEmpty(CStr(filter.EditValue)))

    End Sub
    Private Sub Filter_KeyDown(sender As Object, e As KeyEventArgs)
        ' Pressing Enter in a filter box reloads the grid with the current criteria. Setting
        ' Handled stops the key from being processed further.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Enter Then
            Me.LoadData()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs before the first data load because LoadDataOnOpen is False, so the pickers and the date
    ''' fields are ready when GetCriteria first runs.
    ''' </summary>
    Private Sub frmVendorServiceCommissionInvoiceMonitor_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The cast reaches the CreatedOn field from the base fields class. The date filter can
        ' then apply to either the creation date or the invoice received date.
        filterDate.FilterBy.Add(CType(SupplierCommissionPayment.Fields, BaseObject.FieldsClass).CreatedOn)
        filterDate.FilterBy.Add(SupplierCommissionPayment.Fields.Invoice.ReceivedDate)

        ' Period is the date mode the filter starts in.
        filterDate.DateFilter = BelnorexFilterDate.FilterDateTypeEnum.Period

        filterSaleCategory.LoadData(GetType(SaleCategory))
        filterSaleStatus.LoadData(GetType(SaleStatus))

        ' The button is added, labelled, secured and wired here, so it exists only after the form
        ' has loaded.
        AddToolbarButton(btnImportInvoice)
        btnImportInvoice.Show("Import Invoice", Images.SaleSvg.AddOverlay(OverlayTypeEnum.Page, ContentAlignment.BottomRight, 0.55).ToImage(16))
        ' Links the button to the Modify access right on vendor service commissions, checked
        ' against the form's current Session.
        btnImportInvoice.SetSecurity(SecuritySystem.Structure.VendorServiceCommission.Access.Modify, Session)
        AddHandler btnImportInvoice.ItemClick, AddressOf btnImportInvoice_ItemClick

    End Sub

End Class
