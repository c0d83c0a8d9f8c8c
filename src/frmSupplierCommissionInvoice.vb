' A detail form for viewing and editing a supplier commission invoice. It binds the invoice header
' totals, reference number and received date to editors. Each time the form's item changes, it
' points the payments grid at the invoice's payments and the attachment grid at the invoice. On
' load it sets the title prefixes and the payments grid's row type. It also supplies a default
' column set for the payments grid.
Imports Belnorex.Data.Objects
Imports Belnorex.xUi, Belnorex.xUtils, DevExpress.XtraGrid, DevExpress.XtraEditors.Repository, DevExpress.XtraGrid.Columns, DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports Belnorex.Data.Desktop
Imports Belnorex.Actions
Imports Belnorex.Extensions

Public Class frmSupplierCommissionInvoice


    Inherits BaseDetailForm

    Private btnImportInvoice As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Private btnAutoLink As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)

    ''' <summary>
    ''' Opens the form for a record identified by ID. The base constructor runs before the designer
    ''' controls are created.
    ''' </summary>
    Public Sub New(ID As Object, Optional OpenActions As FormActionCollection = Nothing)
            MyBase.new(ID, OpenActions)
            InitializeComponent()
        End Sub

    ''' <summary>
    ''' Opens the form for an object that is already loaded, instead of looking it up by ID.
    ''' </summary>
    Public Sub New(Obj As BaseObject)
        MyBase.new(Obj)
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Always starts on the first tab. The customisation key joins the form's Name with the grid's
    ''' name, so the payments grid's layout key is separate from any other grid's.
    ''' </summary>
    Private Sub frmVendorServiceCommissionInvoice_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        tabMain.SelectedTabPageIndex = 0
        TitlePrefix = "Supplier Comm Inv"
        TitlePrefixShort = "SCI"
        gridPayments.CustomisationKey = Name & gridPayments.Name
        gridPayments.DataType = GetType(SupplierCommissionPayment)

    End Sub

    Private Sub btnAutoLink_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs)

    End Sub


    ''' <summary>
    ''' Tells the base form which object type DetailItem holds.
    ''' </summary>
    Public Overrides Function DetailItemType() As Type
        Return GetType(SupplierCommissionInvoice)
    End Function

    ''' <summary>
    ''' Base bindings are set up first, then the header editors. The balance box shows the ex-GST
    ''' difference, while the invoice total box shows the inc-GST amount.
    ''' </summary>
    Protected Overrides Sub BindControls()

        MyBase.BindControls()

        txtInvoiceTotalInc.Bind(Invoice, SupplierCommissionInvoice.Fields.TotalAmountIncGST)
        txtTotalItemEx.Bind(Invoice, SupplierCommissionInvoice.Fields.TotalPaymentsAmountExGST)
        txtTotalItemInc.Bind(Invoice, SupplierCommissionInvoice.Fields.TotalPaymentsAmountIncGST)
        txtBalance.Bind(Invoice, SupplierCommissionInvoice.Fields.TotalAmountDifferenceExGST)
        txtInvoiceNumber.Bind(Invoice, SupplierCommissionInvoice.Fields.ReferenceNumber)
        dteInvoiceDate.Bind(Invoice, SupplierCommissionInvoice.Fields.ReceivedDate)

    End Sub


    Public Overrides Sub UpdateGUI()
        MyBase.UpdateGUI()
    End Sub

    ''' <summary>
    ''' Returns Nothing both when no item is loaded and when DetailItem is not a
    ''' SupplierCommissionInvoice, because TryCast does not throw.
    ''' </summary>
    Public ReadOnly Property Invoice As SupplierCommissionInvoice
        Get
            If DetailItem IsNot Nothing Then
                Return TryCast(DetailItem, SupplierCommissionInvoice)
            End If
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Uses the reference number when one is set. Otherwise it falls back to the record ID, for
    ''' example "Record ID: 42". With no item loaded, it shows "&lt;empty&gt;".
    ''' </summary>
    Protected Overrides Function GetTitle() As String
        Dim result As String

        If DetailItem IsNot Nothing Then
            If String.IsNullOrEmpty(Invoice.ReferenceNumber) Then
                result = $"Record ID: {Invoice.ID}"
            Else
                result = Invoice.ReferenceNumber
            End If
        Else
            result = "<empty>"
        End If
        Return result
    End Function

    ''' <summary>
    ''' Repoints both grids whenever the loaded item changes. When Invoice is Nothing, the grids are
    ''' left unchanged.
    ''' </summary>
    Private Sub frmVSCI_ItemChanged() Handles Me.ItemChanged
        If Invoice IsNot Nothing Then
            gridPayments.Collection = Invoice.Payments
            gridAttachment.DetailItem = Invoice
        End If
    End Sub

    Private Sub RepositoryItemButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)

    End Sub

    ''' <summary>
    ''' Columns are added in this left-to-right order. The row's identifying fields come first,
    ''' followed by dates and quantity, and the last three are the commission amount ex GST, its
    ''' GST, and the total inc GST.
    ''' </summary>
    Private Sub gridPayments_LoadDefaultView(sender As Object, e As EventArgs) Handles gridPayments.LoadDefaultView

        With gridPayments.Info
            .AddColumn(SupplierCommissionPayment.Fields.Status)
            .AddColumn(SupplierCommissionPayment.Fields.PremiseCode)
            .AddColumn(SupplierCommissionPayment.Fields.CommissionType)
            .AddColumn(SupplierCommissionPayment.Fields.SalesType)
            .AddColumn(SupplierCommissionPayment.Fields.ProductFamilyDescription)
            .AddColumn(SupplierCommissionPayment.Fields.PlanElement)
            .AddColumn(SupplierCommissionPayment.Fields.PartNumber)
            .AddColumn(SupplierCommissionPayment.Fields.ProductDesc)
            .AddColumn(SupplierCommissionPayment.Fields.ServiceIdentifier)
            .AddColumn(SupplierCommissionPayment.Fields.OrderNumber)
            .AddColumn(SupplierCommissionPayment.Fields.OrderLineNumber)
            .AddColumn(SupplierCommissionPayment.Fields.SubmissionDate)
            .AddColumn(SupplierCommissionPayment.Fields.ProvisionDate)
            .AddColumn(SupplierCommissionPayment.Fields.Quantity)
            .AddColumn(SupplierCommissionPayment.Fields.BaseREM)
            .AddColumn(SupplierCommissionPayment.Fields.PaymentPercentage)
            .AddColumn(SupplierCommissionPayment.Fields.CommissionPayable)
            .AddColumn(SupplierCommissionPayment.Fields.CommissionGST)
            .AddColumn(SupplierCommissionPayment.Fields.CommissionPayableIncGST)
        End With

    End Sub
End Class
