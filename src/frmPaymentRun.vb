' Lets a user build and process a dealer payment run from sale commissions. On load the form
' creates two toolbars and two customisable grids. The first lists sale commissions fetched as an
' XPView, with an unbound tick column backed by a set of commission IDs; the second shows the
' run's payments once the run is processed. Save turns the ticked IDs into pending DealerPayment
' objects on the run. The process button saves, gives each dealer one DealerRCTI for their
' payments that have none, marks the run processed and saves again, after which ItemChanged hides
' the tick column and toolbar buttons.
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Xpo
Imports Belnorex.Actions
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.Resources
Imports Belnorex.xUi
Imports Belnorex.xUtils
Public Class frmPaymentRun

    Public Sub New(ID As Object, Optional OpenActions As FormActionCollection = Nothing)
        MyBase.New(ID, OpenActions)
        InitializeComponent()
        HeaderColor = Colors.Account.Lighter(50)
    End Sub

    Public Property PaymentRun As DealerPaymentRun
        Get
            ' TryCast gives Nothing rather than throwing when DetailItem is empty or is not a
            ' DealerPaymentRun.
            Return TryCast(DetailItem, DealerPaymentRun)
        End Get
        Set(value As DealerPaymentRun)
            DetailItem = value
        End Set
    End Property

    Protected Overrides Function GetTitle() As String
        Return "Payment Run"
    End Function
    Public Overrides Function DetailItemType() As Type
        Return GetType(DealerPaymentRun)
    End Function

    Private Sub gvSaleCommissions_Click(sender As Object, e As EventArgs) Handles gcSupplierPayments.Click

    End Sub

    Private Sub frmPaymentRun_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both bars must exist before the grid setups, which hand them to the grid helpers and put
        ' buttons on them.
        barUnpaidCommission = CreateBarForStandaloneDock("commission", bardockCommission)
        barLinkedCommission = CreateBarForStandaloneDock("linkedcommission", bardockLinked)
        ' The unpaid setup must run first because it creates btnProcess, which
        ' SetupLinkedCommissionGrid then adds to the linked bar; swapping these two calls would
        ' pass a field that is still Nothing.
        SetupUnpaidCommissionGrid()
        SetupLinkedCommissionGrid()

    End Sub

    Private Sub SetupLinkedCommissionGrid()
        ' The layout key is the form name followed by the view name, so each grid keeps its own
        ' saved layout; the default-view handler is hooked before LoadUserDefaultView is called,
        ' so it is in place for that call.
        gridcustomLinkedCommission.Attach(GetType(SaleCommission), String.Format("{0}{1}", Name, gvLinkedCommissions.Name), gvLinkedCommissions, barLinkedCommission, Nothing, Nothing)
        AddHandler gridcustomLinkedCommission.LoadDefaultView, AddressOf gridcustomLinkedCommission_LoadDefaultView
        gridcustomLinkedCommission.LoadUserDefaultView()
        barLinkedCommission.AddItem(btnProcess)
    End Sub

    Private Sub SetupUnpaidCommissionGrid()

        btnLoadOutstandingCommissions = AddToolbarButton(Of DevExpress.XtraBars.BarButtonItem)(barUnpaidCommission, Nothing)
        btnLoadOutstandingCommissions.Show("Reload Outstanding Commissions", Images.RefreshSvg)
        AddHandler btnLoadOutstandingCommissions.ItemClick, AddressOf btnLoadOutstandingCommissions_ItemClick

        btnSelectAll = AddToolbarButton(Of DevExpress.XtraBars.BarButtonItem)(barUnpaidCommission, Nothing)
        btnSelectAll.Show("Select All", Images.OkAll16)
        btnSelectAll.BarLink.BeginGroup = True
        AddHandler btnSelectAll.ItemClick, AddressOf btnSelectAll_ItemClick

        btnProcess = AddToolbarButton(Of DevExpress.XtraBars.BarButtonItem)(barUnpaidCommission, Nothing)
        btnProcess.Show("Process and Generate RCTI's")
        btnProcess.BarLink.BeginGroup = True

        AddHandler btnProcess.ItemClick, AddressOf btnProcess_ItemClick
        gvSupplierPayments.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.RowSelect
        gvSupplierPayments.OptionsSelection.MultiSelect = True
        gridcustomUnpaidCommission.Attach(GetType(SaleCommission), String.Format("{0}{1}", Name, gvSupplierPayments.Name), gvSupplierPayments, barUnpaidCommission, Nothing, Nothing)
        AddHandler gridcustomUnpaidCommission.LoadDefaultView, AddressOf gridcustomUnpaidCommission_LoadDefaultView
        gridcustomUnpaidCommission.LoadUserDefaultView()
    End Sub

    Public Overrides Function Save() As Boolean
        ExtensionModule.ShowBusyOverlay(Me, False)
        Dim count As Integer = Me.SelectedSaleCommissionForPaymentRun.Count
        Dim isnew = PaymentRun.IsNew
        Dim process = PaymentRun.IsProcessed
        ' The ticked commissions become the run's dealer payments; a processed run takes no more.
        If count > 0 AndAlso Not process Then
            For Each commissionId In SelectedSaleCommissionForPaymentRun
                Dim commission = Session.GetObjectByKey(Of SaleCommission)(commissionId)
                ' DealPercent falls back to 0 when the commission has no dealer assignment, and
                ' ProductDescription is Nothing when the commission has no vendor service.
                PaymentRun.Payments.Add(New DealerPayment(Session) With {.Dealer = commission.Dealer, .Sale = commission.Sale,
                    .PaymentType = commission.CommissionType, .Description = commission.Description, .ProductDescription = commission.VendorService?.ProductTitle,
                    .Quantity = commission.Quantity, .BaseAmount = commission.BaseSaleCommission, .CommissionPercent = commission.CommissionPercent,
                    .Multiplier = commission.Multiplier, .DealPercent = If(commission.SaleDealerAssignment Is Nothing, 0D, commission.SaleDealerAssignment.AssignmentPercent),
                    .AmountExGST = commission.AmountSubmitted, .VendorServiceCommission = commission.VendorServiceCommission, .Status = DealerPayment.PaymentStatusEnum.Pending})
            Next
            ' Clearing the ticks after copying them keeps a later Save from adding the same
            ' commissions to the run a second time.
            SelectedSaleCommissionForPaymentRun.Clear()
        End If
        ' The base save runs whether or not payments were added, so header edits are saved on
        ' their own too.
        Dim result = MyBase.Save()
        ExtensionModule.HideBusyOverlay(Me)
        Return result
    End Function

    Dim helperUnpaidCommissionCheckColumn As New GridCheckSelectionGridViewHelper
    Private btnSelectAll As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Private btnProcess As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Private btnLoadOutstandingCommissions As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Private gridcustomUnpaidCommission As New GridCustomisationHelper
    Private gridcustomLinkedCommission As New GridCustomisationHelper
    Private barUnpaidCommission As DevExpress.XtraBars.Bar
    Private barLinkedCommission As DevExpress.XtraBars.Bar


    Private Sub gridcustomLinkedCommission_LoadDefaultView(sender As Object, e As EventArgs)

        gridcustomLinkedCommission.AddColumn(SaleCommission.Fields.Dealer.TradingName, False, BindType.Default, Nothing)
        gridcustomLinkedCommission.AddColumn(SaleCommission.Fields.CommissionType, False, BindType.Default, Nothing)
        gridcustomLinkedCommission.AddColumn(SaleCommission.Fields.Sale.ID, False, BindType.Default, Nothing)
        gridcustomLinkedCommission.AddColumn(SaleCommission.Fields.VendorServiceCommission.VendorService.Site.DisplayName, False, BindType.Default, Nothing)
        gridcustomLinkedCommission.AddColumn(SaleCommission.Fields.Description, False, BindType.Default, Nothing)
        gridcustomLinkedCommission.AddColumn(SaleCommission.Fields.Quantity, False, BindType.Default, Nothing)
        gridcustomLinkedCommission.AddColumn(SaleCommission.Fields.BaseSaleCommission, False, BindType.Default, Nothing)
        gridcustomLinkedCommission.AddColumn(SaleCommission.Fields.Multiplier, False, BindType.Default, Nothing)
        gridcustomLinkedCommission.AddColumn(SaleCommission.Fields.AmountSubmitted, DevExpress.Data.SummaryItemType.Sum, False, BindType.Default, Nothing, False, Nothing)

    End Sub
    Private Sub gridcustomUnpaidCommission_LoadDefaultView(sender As Object, e As EventArgs)
        ' The check column is unbound; its values are read and written through
        ' gvCommission_CustomUnboundColumnData, not through the view's data.
        helperUnpaidCommissionCheckColumn.Attach(gvSupplierPayments, False)

        gridcustomUnpaidCommission.AddColumn(SaleCommission.Fields.Dealer.TradingName, False, BindType.Default, Nothing)
        gridcustomUnpaidCommission.AddColumn(SaleCommission.Fields.CommissionType, False, BindType.Default, Nothing)
        gridcustomUnpaidCommission.AddColumn(SaleCommission.Fields.Sale.ID, False, BindType.Default, Nothing)
        gridcustomUnpaidCommission.AddColumn(SaleCommission.Fields.VendorServiceCommission.VendorService.Site.DisplayName, False, BindType.Default, Nothing)
        gridcustomUnpaidCommission.AddColumn(SaleCommission.Fields.Description, False, BindType.Default, Nothing)
        gridcustomUnpaidCommission.AddColumn(SaleCommission.Fields.Quantity, False, BindType.Default, Nothing)
        gridcustomUnpaidCommission.AddColumn(SaleCommission.Fields.BaseSaleCommission, False, BindType.Default, Nothing)
        gridcustomUnpaidCommission.AddColumn(SaleCommission.Fields.Multiplier, False, BindType.Default, Nothing)
        gridcustomUnpaidCommission.AddColumn(SaleCommission.Fields.AmountSubmitted, DevExpress.Data.SummaryItemType.Sum, False, BindType.Default, Nothing, False, Nothing)

    End Sub
    Private Sub btnLoadOutstandingCommissions_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        ' The commission list is filled only from this button, so the grid stays empty until the
        ' user reloads.
        LoadPaymentRunData()
    End Sub

    Private Sub btnSelectAll_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        helperUnpaidCommissionCheckColumn.SelectAll()
    End Sub

    ''' <summary>
    ''' On a processed run the linked grid is bound to the run's Payments, and the tick column and
    ''' all three buttons are hidden so nothing more can be ticked or processed; an unprocessed run
    ''' keeps the form as set up on load.
    ''' </summary>
    Private Sub frmPaymentRun_ItemChanged() Handles Me.ItemChanged
        If DetailItem Is Nothing Then
            Return

        End If
        If PaymentRun.IsProcessed Then
            gcLinkedCommissions.DataSource = PaymentRun.Payments
            colSelect.Visible = False
            btnProcess.Hide()
            btnSelectAll.Hide()
            btnLoadOutstandingCommissions.Hide()

        End If
    End Sub

    Public Overrides Sub UpdateGUI()
        MyBase.UpdateGUI()

    End Sub

    Protected Overrides Sub BindControls()
        MyBase.BindControls()
        With DealerPaymentRun.Fields
            Bind(txtRunCode, .RunCode, BindType.Default, Nothing, True, Nothing)
            Bind(dteProcessedDate, .DateProcessed, BindType.Default, Nothing, False, Nothing)
            Bind(chkIsProcessed, .IsProcessed, BindType.Default, Nothing, False, Nothing)

        End With
    End Sub

    ''' <summary>
    ''' Holds the IDs of ticked SaleCommission rows; it is created lazily by the property below, so
    ''' callers never see Nothing even before the first reload.
    ''' </summary>
    Private fSelectedSaleCommissionForPaymentRun As HashSet(Of Integer)
    Public ReadOnly Property SelectedSaleCommissionForPaymentRun As HashSet(Of Integer)
        Get
            If fSelectedSaleCommissionForPaymentRun Is Nothing Then
                fSelectedSaleCommissionForPaymentRun = New HashSet(Of Integer)
            End If
            Return fSelectedSaleCommissionForPaymentRun
        End Get
    End Property

    ''' <summary>
    ''' The grid asks here for each row's tick and reports each change. A get returns whether the
    ''' row's ID is in the set; a set adds or removes the ID and ignores a write that matches the
    ''' current state. For example, ticking row 42 when 42 is not in the set passes True, so 42 is
    ''' added.
    ''' </summary>
    Private Sub gvCommission_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gvSupplierPayments.CustomUnboundColumnData

        If (e.Column Is helperUnpaidCommissionCheckColumn.CheckColumn) Then

            Dim vr As ViewRecord = TryCast(e.Row, ViewRecord)
            If vr IsNot Nothing Then
                If e.IsGetData Then

                    e.Value = SelectedSaleCommissionForPaymentRun.Contains(CInt(vr(SaleCommission.Fields.ID)))
                ElseIf e.IsSetData Then
                    If (SelectedSaleCommissionForPaymentRun.Contains(CInt(vr(SaleCommission.Fields.ID)))) Then

                        If (Not CBool(e.Value)) Then

                            SelectedSaleCommissionForPaymentRun.Remove(CInt(vr(SaleCommission.Fields.ID)))
                            ' RunCode gets a dot appended and then its old value back, so it ends
                            ' unchanged; this runs only while the run is not yet modified, so a
                            ' tick change, which lives only in the form's set, still passes
                            ' through the run's setter.
                            If Not PaymentRun.IsModified Then
                                Dim s = PaymentRun.RunCode
                                PaymentRun.RunCode += "."

                                PaymentRun.RunCode = s
                            End If
                        End If
                    Else

                        If CBool(e.Value) Then

                            SelectedSaleCommissionForPaymentRun.Add(CInt(vr(SaleCommission.Fields.ID)))
                            ' Same change-and-restore of RunCode as on an untick, again only while
                            ' the run is unmodified.
                            If Not PaymentRun.IsModified Then
                                Dim s = PaymentRun.RunCode
                                PaymentRun.RunCode += "."

                                PaymentRun.RunCode = s
                            End If
                        End If
                    End If
                End If
            End If

        End If
    End Sub

    Private Sub LoadPaymentRunData()
        ' The overlay covers only the commission grid while the view is built and bound.
        ExtensionModule.ShowBusyOverlay(gcSupplierPayments, True)
        gcSupplierPayments.DataSource = GetSupplierPayments()
        ExtensionModule.HideBusyOverlay(gcSupplierPayments)
    End Sub

    Private Function GetSupplierPayments() As XPView
        Dim selection As CriteriaOperator = Nothing
        ' Runs on the UI thread from LoadPaymentRunData, as it reads and changes the grid's columns
        ' and clears the ticks that the grid reads. Every reload starts with nothing ticked.
        SelectedSaleCommissionForPaymentRun.Clear()

        ' The criteria is Nothing, so the view has no filter and covers every SaleCommission; the
        ' loop below adds only the properties the grid needs.
        Dim view = Session.GetView(Of SaleCommission)(selection, False, False, False)
        Dim keyname = Session.This.GetClassInfo(Of SaleCommission)().KeyProperty.Name
        Dim keyadded = False

        For Each column As GridColumn In gvSupplierPayments.Columns
            ' A column is taken if it is bound, visible and has a field name, tag or expression;
            ' if it is the key column; or if it is hidden but grouped. For example, a column with
            ' VisibleIndex -1 and GroupIndex 0 is still fetched so grouping works.
            If (column.UnboundType = DevExpress.Data.UnboundColumnType.Bound And (column.FieldName <> "" Or column.Tag IsNot Nothing Or Not String.IsNullOrEmpty(column.UnboundExpression)) And column.VisibleIndex >= 0) Or column.FieldName = keyname Or (column.VisibleIndex = -1 And column.GroupIndex >= 0) Then
                If column.FieldName = keyname Then keyadded = True
                Dim tagCriteriaOperator As CriteriaOperator = TryCast(column.Tag, CriteriaOperator)

                If tagCriteriaOperator IsNot Nothing Then
                    view.Properties.Add(New ViewProperty(column.Name, DevExpress.Xpo.SortDirection.None, tagCriteriaOperator, False, True))
                    ' For a criteria tag the view property is named after the column, and the
                    ' column's FieldName is switched to that name so the grid finds the value; a
                    ' column named colSite becomes field colSite.
                    column.FieldName = column.Name
                ElseIf Not String.IsNullOrEmpty(column.UnboundExpression) Then
                    view.Properties.Add(New ViewProperty(column.FieldName, DevExpress.Xpo.SortDirection.None, CriteriaOperator.Parse(column.UnboundExpression), False, True))
                Else
                    view.Properties.Add(New ViewProperty(column.FieldName, DevExpress.Xpo.SortDirection.None, New OperandProperty(column.FieldName), False, True))
                End If
            End If
        Next
        ' The key is always fetched because the tick column reads each row's ID from it.
        If Not keyadded Then
            view.AddProperty(keyname)
        End If
        Dim c = view.Count
        Return view
    End Function

    ''' <summary>
    ''' Saves the ticked commissions as payments, then makes one RCTI a dealer with that dealer's
    ''' payments and marks the run processed with today's date.
    ''' </summary>
    Private Async Sub btnProcess_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        If Not Save() Then Return
        ' Payments that already have an RCTI are left alone. ToList fixes the groups before the
        ' loop sets RCTI on the payments the filter tests. Three new payments, two for one dealer
        ' and one for another, give two RCTIs.
        For Each dealerPayments In PaymentRun.Payments.Where(Function(p) p.RCTI Is Nothing).GroupBy(Function(p) p.Dealer).ToList()
            ' The reference joins the run ID and the dealer ID: run 12 and dealer 7 give
            ' RCTI-12-7, and a payment with no dealer gives RCTI-12-0.
            Dim rcti As New DealerRCTI(Session) With {.Dealer = dealerPayments.Key, .PaymentRun = PaymentRun, .DateIssued = Date.Today,
                .ReferenceNumber = String.Format("RCTI-{0}-{1}", PaymentRun.ID, If(dealerPayments.Key?.ID, 0))}
            For Each payment In dealerPayments
                payment.RCTI = rcti
                payment.Status = DealerPayment.PaymentStatusEnum.Invoiced
            Next
        Next
        ' The second Save adds no payments because the first cleared the ticks; ItemChanged runs
        ' only if it succeeds, so the controls stay visible after a failed save.
        PaymentRun.IsProcessed = True
        PaymentRun.DateProcessed = Date.Today
        If Save() Then frmPaymentRun_ItemChanged()
    End Sub

End Class
