' Windows Forms side of the form-handler hooks: it shows errors, runs the client merge dialog,
' opens forms, reports and the map window, and works out which detail or monitor form belongs to a
' data type. Most members hand off to the Program module's main form, servers and open-form list,
' so Program must have set these up before they are called. Both type-mapping functions follow one
' rule: a Form type comes back unchanged, a listed BaseObject type maps to its form, any other
' BaseObject type gives Nothing, and every other type throws.
Imports Belnorex.Communication
Imports Belnorex.Communication.Services
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.Reports
Imports Belnorex.xUi
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports System.IO

Namespace xWinClient
Public Class FormHandler
    Inherits FormHandlerBase

    Public Overrides Sub ErrorOccured(ByVal Message As String, ByVal Ex As System.Exception)
        ' The caller's message becomes the box body, while the caption holds the fixed prefix, a
        ' line break and the exception's summary.
        DevExpress.XtraEditors.XtraMessageBox.Show(Message, "Error Occurred: " & Environment.NewLine & Ex.ToSummaryMessage())
    End Sub

    Public Overloads Sub MergeClient(ByVal FromClientID As Integer, ByVal ToClientID As Integer)
        ' ShowDialog with the main form as owner blocks until the user closes the merge dialog,
        ' and Using disposes it straight after.
        Using frm As New frmMergeClient(FromClientID, ToClientID)
            frm.ShowDialog(Program.MainForm)
        End Using
    End Sub
    Public Overrides Function GetPRITETROServer() As IBmsClientPritetro
        Return Program.PritetroServer
    End Function
    ''' <summary>
    ''' Each branch compares with Is, so it matches the exact type only. GetType(Sale) returns
    ''' GetType(frmSale), but a class derived from Sale reaches the final Else and returns Nothing.
    ''' </summary>
    Public Overrides Function GetAssociatedDetailForm(ByVal OpenType As System.Type) As System.Type
        ' This check comes first so that a caller already holding a form type gets that same type
        ' back, for example frmSale returns frmSale.
        If GetType(System.Windows.Forms.Form).IsAssignableFrom(OpenType) Then
            Return OpenType
        ElseIf GetType(BaseObject).IsAssignableFrom(OpenType) Then
            If OpenType Is GetType(Dealer) Then
                Return GetType(frmDealer)
            ElseIf OpenType Is GetType(Entity) Then
                Return GetType(frmClient)
            ElseIf OpenType Is GetType(Announcement) Then
                Return GetType(frmAnnouncement)
            ElseIf OpenType Is GetType(Sale) Then
                Return GetType(frmSale)
            ElseIf OpenType Is GetType(DealerGroup) Then
                Return GetType(frmDealerGroup)
            ElseIf OpenType Is GetType(User) Then
                Return GetType(frmUser)
            ElseIf OpenType Is GetType(Job) Then
                Return GetType(frmJob)
            ElseIf OpenType Is GetType(CallPlan) Then
                Return GetType(frmCallplan)
            ElseIf OpenType Is GetType(Part) Then
                Return GetType(frmPart)
            ElseIf OpenType Is GetType(Project) Then
                Return GetType(frmProject)
            ElseIf OpenType Is GetType(Supplier) Then
                Return GetType(frmSupplier)
            ElseIf OpenType Is GetType(DealerPaymentRun) Then
                Return GetType(frmPaymentRun)
            ElseIf OpenType Is GetType(MobileContract) Then
                Return GetType(frmSaleMobileContract)
            ElseIf OpenType Is GetType(PurchaseOrder) Then
                Return GetType(frmPurchase)
            ElseIf OpenType Is GetType(SupplierCommissionInvoice) Then
                Return GetType(frmSupplierCommissionInvoice)
            ElseIf OpenType Is GetType(DealerBand) Then
                Return GetType(frmDealerBand)
            ElseIf OpenType Is GetType(DealerBandTemplate) Then
                Return GetType(frmDealerBandTemplate)
            Else
                Return Nothing
            End If
        Else
            ' Reached for a type that is neither a form nor a BaseObject, such as GetType(String).
            Throw New NotImplementedException("Type " & OpenType.Name & " isn't a valid object type to open")
        End If
    End Function
    Public Overrides Sub EnsureMapVisible()
        ' Show and Focus do not restore a minimized window, so the state is checked afterwards and
        ' set back to Normal.
        Program.MainForm.MapForm.Show()
        Program.MainForm.MapForm.Focus()
        Dim currentState = Program.MainForm.MapForm.WindowState
        If currentState = System.Windows.Forms.FormWindowState.Minimized Then
            Program.MainForm.MapForm.WindowState = System.Windows.Forms.FormWindowState.Normal
        End If
    End Sub
    ''' <summary>
    ''' Works like GetAssociatedDetailForm but picks list or monitor forms. Its type set differs, so
    ''' a type such as DealerPayment has a monitor form here but gives Nothing from the detail
    ''' lookup.
    ''' </summary>
    Public Overrides Function GetAssociatedMonitorForm(ByVal DataType As System.Type) As System.Type
        If GetType(System.Windows.Forms.Form).IsAssignableFrom(DataType) Then
            Return DataType
        ElseIf GetType(BaseObject).IsAssignableFrom(DataType) Then
            If DataType Is GetType(Dealer) Then
                Return GetType(frmDealerMonitor)
            ElseIf DataType Is GetType(Entity) Then
                Return GetType(frmClientMonitor)
            ElseIf DataType Is GetType(Announcement) Then
                Return GetType(frmAnnouncementMonitor)
            ElseIf DataType Is GetType(Sale) Then
                Return GetType(frmSaleMonitor)
            ElseIf DataType Is GetType(MobileContract) Then
                Return GetType(frmSaleMobileMonitor)
            ElseIf DataType Is GetType(User) Then
                Return GetType(frmUserMonitor)
            ElseIf DataType Is GetType(Project) Then
                Return GetType(frmProjectMonitor)
            ElseIf DataType Is GetType(Job) Then
                Return GetType(frmJobMonitor)
            ElseIf DataType Is GetType(Part) Then
                Return GetType(frmInventoryMonitor)
            ElseIf DataType Is GetType(Supplier) Then
                Return GetType(frmSupplierMonitor)
            ElseIf DataType Is GetType(DealerPaymentRun) Then
                Return GetType(frmDealerPaymentRunMonitor)
            ElseIf DataType Is GetType(DealerPayment) Then
                Return GetType(frmDealerPaymentMonitor)
            ElseIf DataType Is GetType(DealerGroup) Then
                Return GetType(frmDealerGroupMonitor)
            ElseIf DataType Is GetType(PurchaseOrder) Then
                Return GetType(frmPurchaseMonitor)
            ElseIf DataType Is GetType(VendorService) Then
                Return GetType(frmVendorServiceMonitor)
            ElseIf DataType Is GetType(DealerBand) Then
                Return GetType(frmDealerBandMonitor)
            ElseIf DataType Is GetType(SaleCommission) Then
                Return GetType(frmSaleCommissionMonitor)
            ElseIf DataType Is GetType(CallPlan) Then
                Return GetType(frmCallPlanMonitor)
            ElseIf DataType Is GetType(DealerRCTI) Then
                Return GetType(frmDealerRCTIMonitor)
            ElseIf DataType Is GetType(VendorServiceQualification) Then
                Return GetType(frmVendorServiceQualificationMonitor)
            ElseIf DataType Is GetType(DealerBandTemplate) Then
                Return GetType(frmDealerBandTemplateMonitor)
            Else
                Return Nothing
            End If
        Else
            Throw New NotImplementedException("Type " & DataType.Name & " isn't a valid object type to open")
        End If
    End Function

    Public Overrides Sub OpenForm(ByVal Form As System.Windows.Forms.Form, ByVal OpenMode As OpenFormType)
        ' Only MDIChild passes True (a tab of the main window). Every other OpenFormType value takes
        ' the same non-modal path as a window of its own.
        Program.OpenForm(Form, OpenMode = OpenFormType.MDIChild)
    End Sub
    Public Overrides ReadOnly Property OpenForms As Generic.IEnumerable(Of System.Windows.Forms.Form)
        Get
            Return Program.OpenForms
        End Get
    End Property
    ''' <summary>
    ''' Report.Layout holds the saved report layout as bytes. The memory stream is disposed as soon
    ''' as the layout has loaded into the new BmsReport.
    ''' </summary>
    Public Overrides Sub OpenReport(ByVal Report As Belnorex.Data.Objects.ReportInfo, ByVal Criteria As CriteriaOperator)
        Dim rpt As New BmsReport
        Using ms As New MemoryStream(Report.Layout)
            rpt.LoadLayoutFromXml(ms, False)
        End Using
        ' With no criteria the layout's own filter stays in place. Otherwise it is replaced by the
        ' criteria's text form.
        If Criteria IsNot Nothing Then
            rpt.FilterString = Criteria.ToString
        End If
        Dim pt As New ReportPrintTool(rpt)
        ' The preview becomes a child window of the main form and takes the report's title as its
        ' caption.
        pt.PreviewForm.MdiParent = Program.MainForm
        pt.PreviewForm.Text = Report.Title
        pt.ShowPreview()
    End Sub
    Public Overrides Function GetFileServer() As IBmsClientIo
        Return Program.FileServer
    End Function
End Class
End Namespace
