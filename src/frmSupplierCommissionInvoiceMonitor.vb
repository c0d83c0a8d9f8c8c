' Lists SupplierCommissionInvoice records in a grid monitor built on BaseMonitor, which calls the
' overrides below to build columns, get criteria and open rows. Automatic loading is off, so the
' grid fills only when LoadData runs, for example when Enter is pressed in a filter box. The Load
' handler sets up the date, category and status filters and adds a toolbar button, gated by
' security, that opens the invoice importer. Opening a row opens the invoice's detail form by its
' ID.
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports DevExpress.XtraGrid.Columns
Imports Belnorex.Security.SecuritySystem.Structure
Imports Belnorex.xUi
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.xUtils

Public Class frmSupplierCommissionInvoiceMonitor
    Inherits xUi.BaseMonitor

    ''' <summary>
    ''' Toolbar button that is registered, shown and given its click handler in the Load handler.
    ''' </summary>
    Private btnImportInvoice As BelnorexBarItem(Of BarButtonItem)

    Public Overrides Function MonitorType() As Type
        Return GetType(Belnorex.Data.Objects.SupplierCommissionInvoice)
    End Function

    Protected Overrides Sub OnSessionChanged()
        MyBase.OnSessionChanged()
    End Sub

    Public Sub New()
        InitializeComponent()
        HeaderColor = Resources.Colors.Sale.Lighter(40)
        Me.Text = "Supplier Commission Invoices"
        ' The grid stays empty until LoadData is called.
        LoadDataOnOpen = False
    End Sub

    Protected Overrides Sub OpenRow(ByVal rowHandle As Integer)
        Dim row As ViewRecord = gvInvoice.GetRow(rowHandle)
        ' Handles that return no record are skipped, so only real invoice rows open a form.
        If row IsNot Nothing Then
            xUi.DefaultFormHandler.Handler.OpenDetailForm(Of Belnorex.Data.Objects.SupplierCommissionInvoice)(CInt(row(Belnorex.Data.Objects.SupplierCommissionInvoice.Fields.ID)), Nothing)
        End If
    End Sub

    Protected Overrides Sub SetupDefaultView()
        With Belnorex.Data.Objects.SupplierCommissionInvoice.Fields

            ' Received date is sorted descending, so the newest invoices come first.
            Me.GridCustomisation.AddColumn(.ReceivedDate, DevExpress.Data.ColumnSortOrder.Descending, 1)
            Me.GridCustomisation.AddColumn(.ReferenceNumber, False, BindType.Default, Nothing)
            Me.GridCustomisation.AddColumn(.Period, False, BindType.Default, Nothing)

            Me.GridCustomisation.AddColumn(.TotalAmountExGST, False, BindType.Default, Nothing)

            ' Shows how many related payments each invoice has, using Aggregate.Count rather than
            ' the collection itself.
            Me.GridCustomisation.AddColumnAggregate("Payments", .Payments, Nothing, DevExpress.Data.Filtering.Aggregate.Count, Nothing, False, Nothing)

            Me.GridCustomisation.AddColumn(.TotalPaymentsAmountExGST, False, BindType.Default, Nothing)

        End With

    End Sub

    Public Overrides Function GetCriteria() As xResult(Of CriteriaOperator)
        ' No extra criteria. The cast types the Nothing as a CriteriaOperator so it can convert to
        ' the xResult return type.
        Return CType(Nothing, CriteriaOperator)
    End Function

#Region " Filter Events "

    Private Sub Filter_ButtonClick(sender As Object, e As ButtonPressedEventArgs)
        Dim textEditor As TextEdit = TryCast(sender, TextEdit)
        If textEditor IsNot Nothing Then
            ' Setting an empty string raises EditValueChanged, which hides the clear button again.
            textEditor.EditValue = ""
        End If
    End Sub

    Private Sub Filter_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim buttonEditor As ButtonEdit = TryCast(sender, ButtonEdit)
        If buttonEditor IsNot Nothing Then
            ' The first button shows only when there is text. CStr of Nothing gives an empty
            ' string, so a null value also hides it.
            buttonEditor.Properties.Buttons(0).Visible = Not String.IsNullOrEmpty(CStr(buttonEditor.EditValue))
        End If
    End Sub

    Private Sub Filter_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Keys.Enter and Keys.Return have the same value. Handled stops further processing of the
        ' key.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return Then
            LoadData()
            e.Handled = True
        End If
    End Sub

#End Region

    Private Sub frmVendorServiceCommissionInvoiceMonitor_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Both ReceivedDate and CreatedOn are offered, and ReceivedDate is selected as the
        ' default.
        filterDate.FilterBy.Add(Data.Objects.SupplierCommissionInvoice.Fields.ReceivedDate)
        filterDate.FilterBy.Add(CType(Data.Objects.SupplierCommissionInvoice.Fields, Data.Objects.BaseObject.FieldsClass).CreatedOn)
        filterDate.SetFilterBy(Data.Objects.SupplierCommissionInvoice.Fields.ReceivedDate)
        filterDate.DateFilter = BelnorexFilterDate.FilterDateTypeEnum.CustomRange
        filterDate.DateValue = DateTime.Now.ToString

        filterSaleCategory.LoadData(GetType(Data.Objects.SaleCategory))
        filterSaleStatus.LoadData(GetType(Data.Objects.SaleStatus))

        Me.AddToolbarButton(btnImportInvoice)
        btnImportInvoice.Show("Import Invoice", Resources.Images.SaleSvg.AddOverlay(Resources.OverlayTypeEnum.Add_Circle, ContentAlignment.BottomRight, 0.55).ToImage(16))
        ' Availability depends on Modify access to VendorServiceCommission in the current session.
        btnImportInvoice.SetSecurity(Security.SecuritySystem.Structure.VendorServiceCommission.Access.Modify, Me.Session)
        AddHandler btnImportInvoice.ItemClick, AddressOf btnImportInvoice_ItemClick
    End Sub

    Private Sub btnImportInvoice_ItemClick(sender As Object, e As ItemClickEventArgs)
        DefaultFormHandler.Handler.OpenForm(Of frmInvoiceImporter)(True)
    End Sub

    Protected Overrides Function GetMonitorViewInfo() As GridViewCustomisationInfo
        Return Nothing
    End Function

End Class
