' Lists mobile contracts with their sale, client, plan and payment totals, filters them, and
' expands each contract row into an editable list of its payments. The form overrides BaseMonitor
' hooks: SetupDefaultView binds the columns, GetCriteria builds the filter from the user's inputs,
' and OpenRow opens the sale behind a row. Payment edits go into the shared Session. Handlers on
' that UnitOfWork's transaction events enable Save and Cancel only while a transaction is open.
' LoadData and FormClosing both ask the user what to do with pending changes before the grid is
' reloaded or the form closes.
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports DevExpress.XtraGrid.Views.Grid
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.Licensing
Imports Belnorex.Resources
Imports Belnorex.xUtils
Imports Belnorex.xUi

Public Class frmMobileReconciliation
    Inherits BaseMonitor

#Region " Constructors "
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        AddToolbarButton(btnSave)
        AddToolbarButton(btnCancel)

        btnSave.Show("Save", Images.SaveSvg)
        btnCancel.Show("Cancel", Images.CancelSvg)

        ' Save commits every pending change in the session, including payments edited in the
        ' expanded detail grids, because they are loaded through the same Session.
        AddHandler btnSave.ItemClick, Sub(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
                                          Session.CommitChanges()
                                      End Sub
        AddHandler btnCancel.ItemClick, Sub(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
                                            ' Rollback is attempted only when a transaction is
                                            ' open. ReloadChangedObjects then runs either way,
                                            ' restoring edited objects to their stored values so
                                            ' the grid stops showing discarded edits.
                                            If Session.This.InTransaction Then
                                                Session.This.RollbackTransaction()
                                            End If
                                            Session.This.ReloadChangedObjects()
                                        End Sub

        ' OpenRow reads the sale ID from each row's ViewRecord, so that field is listed as
        ' required for the monitor's query.
        RequiredFields.Add(MobileContract.Fields.Sale.ID)

        ' Both buttons start disabled. SessionStateChanged enables them once the session raises
        ' AfterBeginTransaction.
        btnSave.Enabled = False
        btnCancel.Enabled = False
    End Sub
#End Region

#Region " Properties "

#End Region

#Region " Events "

#End Region

#Region " Methods "
    ''' <summary>
    ''' Rows are queried as MobileContract. OpenRow and the child-list handler read them back as
    ''' ViewRecord entries keyed by MobileContract fields.
    ''' </summary>
    Public Overrides Function MonitorType() As Type
        Return GetType(MobileContract)
    End Function

    Protected Overrides Sub SetupDefaultView()

        colSale.Bind(MobileContract.Fields.Sale.ID, BindType.Group)
        colClient.Bind(MobileContract.Fields.Sale.Client.TradingName, BindType.Group)
        colLegal.Bind(MobileContract.Fields.Sale.Client.LegalName, BindType.Group)
        colPhone.Bind(MobileContract.Fields.Phone.Description, BindType.Group)
        colMobileNumber.Bind(MobileContract.Fields.MobileNumber, BindType.Group)
        colIMEI.Bind(MobileContract.Fields.StockItem.SerialNumber, BindType.Group)
        colPlan.Bind(MobileContract.Fields.Plan.Title, BindType.Group)
        colTerm.Bind(MobileContract.Fields.PlanTerm.Title, BindType.Group)
        colCallspend.Bind(MobileContract.Fields.PlanCallSpend.Title, BindType.Group)

        ' These columns bind MobileContractPayment fields rather than contract fields, so they are
        ' meant for the payment rows returned by the child-list handler. Category is the only one
        ' bound with BindType.None.
        colPaymentAmount.Bind(MobileContractPayment.Fields.Amount, BindType.Group)
        colPaymentComment.Bind(MobileContractPayment.Fields.Comment, BindType.Group)
        colPaymentDate.Bind(MobileContractPayment.Fields.PaymentDate, BindType.Group)
        colPaymentType.Bind(MobileContractPayment.Fields.Category, BindType.None)

        ' The money columns pass SummaryItemType.Sum, unlike the descriptive columns above.
        colPlanGP.Bind(MobileContract.Fields.PlanGrossProfit, DevExpress.Data.SummaryItemType.Sum, BindType.Group)
        colPlanGPPaid.Bind(MobileContract.Fields.PlanGPPayments, DevExpress.Data.SummaryItemType.Sum, BindType.Group)
        colPlanGPBalance.Bind(MobileContract.Fields.PlanGPBalance, DevExpress.Data.SummaryItemType.Sum, BindType.Group)

        colReimbursementAmount.Bind(MobileContract.Fields.ReimbursementAmount, DevExpress.Data.SummaryItemType.Sum, BindType.Group)
        colReimbursementPaid.Bind(MobileContract.Fields.ReimbursementPayments, DevExpress.Data.SummaryItemType.Sum, BindType.Group)
        colReimbursementBalance.Bind(MobileContract.Fields.ReimbursementBalance, DevExpress.Data.SummaryItemType.Sum, BindType.Group)

        colBonusGPPaid.Bind(MobileContract.Fields.BonusPayments, DevExpress.Data.SummaryItemType.Sum, BindType.Group)
        colUsageGPPaid.Bind(MobileContract.Fields.UsagePayments, DevExpress.Data.SummaryItemType.Sum, BindType.Group)


        colTotalDue.Bind(MobileContract.Fields.TotalExpectedPayments, DevExpress.Data.SummaryItemType.Sum, BindType.Group)
        colTotalExpectedGPPaid.Bind(MobileContract.Fields.TotalExpectedPaymentsPaid, DevExpress.Data.SummaryItemType.Sum, BindType.Group)
        colTotalBalance.Bind(MobileContract.Fields.TotalExpectedPaymentsBalance, DevExpress.Data.SummaryItemType.Sum, BindType.Group)

        colTotalPayments.Bind(MobileContract.Fields.TotalPayments, DevExpress.Data.SummaryItemType.Sum, BindType.Group)

    End Sub

    ''' <summary>
    ''' The three balance checkboxes are OR'd into one group, which is then AND'd with every other
    ''' filter. For example, ticking "greater than zero" and "zero" keeps contracts whose
    ''' TotalExpectedPaymentsBalance is &gt;= 0. Each non-empty text box adds one more AND
    ''' condition.
    ''' </summary>
    Public Overrides Function GetCriteria() As xResult(Of CriteriaOperator)
        Dim crGeneral As CriteriaOperator = Nothing

        'user filters
        Dim crBalance As CriteriaOperator = Nothing

        Dim ReportFields = MobileContract.Fields

        If chkGreaterThanZero.Checked Then
            crBalance = crBalance.AddWith((ReportFields.TotalExpectedPaymentsBalance > 0), GroupOperatorType.Or)
        End If

        If chkZero.Checked Then
            crBalance = crBalance.AddWith((ReportFields.TotalExpectedPaymentsBalance = 0), GroupOperatorType.Or)
        End If

        If chkLessThanZero.Checked Then
            crBalance = crBalance.AddWith((ReportFields.TotalExpectedPaymentsBalance < 0), GroupOperatorType.Or)
        End If

        crGeneral = crGeneral.AddWith(crBalance, GroupOperatorType.And)

        If Not String.IsNullOrEmpty(txtClient.EditValue) Then
            Dim Value As String = txtClient.EditValue
            ' A client matches when the typed text appears in either its legal name or its trading
            ' name.
            crGeneral = crGeneral.AddWith(New GroupOperator(GroupOperatorType.Or, ReportFields.Sale.Client.LegalName.Contains(Value),
                                                         ReportFields.Sale.Client.TradingName.Contains(Value)), GroupOperatorType.And)
        End If

        If Not String.IsNullOrEmpty(txtClientReference.EditValue) Then
            crGeneral = crGeneral.AddWith(ReportFields.Sale.Client.References.Contains(txtClientReference.EditValue.ToString().Trim()), GroupOperatorType.And)
        End If

        If Not String.IsNullOrEmpty(txtMobileNumber.EditValue) Then
            ' The text is trimmed, spaces become "_" (any single character in LIKE), and % is
            ' added on both sides. So "0412 345" matches "0412345X" style values containing
            ' "0412", any character, then "345", anywhere in the number.
            Dim Value As String = "%" & txtMobileNumber.EditValue.ToString().Trim().Replace(" ", "_") & "%"
            crGeneral = crGeneral.AddWith(ReportFields.MobileNumber.Like(Value), GroupOperatorType.And)
        End If

        If Not String.IsNullOrEmpty(txtPhone.EditValue) Then
            ' Unlike the mobile number, this text and the serial below are not trimmed, so leading
            ' or trailing spaces also become single-character wildcards.
            crGeneral = crGeneral.AddWith(ReportFields.Phone.Description.Like("%" & txtPhone.EditValue.ToString().Replace(" ", "_") & "%"), GroupOperatorType.And)
        End If

        If Not String.IsNullOrEmpty(txtSerial.EditValue) Then
            crGeneral = crGeneral.AddWith(ReportFields.PhoneSerialNumber.Like("%" & txtSerial.EditValue.ToString().Replace(" ", "_") & "%"), GroupOperatorType.And)
        End If

        If Not String.IsNullOrEmpty(txtProduct.EditValue) Then
            crGeneral = crGeneral.AddWith(ReportFields.Plan.Title.Contains(txtProduct.EditValue.ToString().Trim()), GroupOperatorType.And)
        End If

        If Not String.IsNullOrEmpty(txtReference.EditValue) Then
            crGeneral = crGeneral.AddWith(ReportFields.OrderReference.Contains(txtReference.EditValue.ToString().Trim()), GroupOperatorType.And)
        End If

        If Not String.IsNullOrEmpty(txtComment.EditValue) Then
            crGeneral = crGeneral.AddWith(ReportFields.Comments.Contains(txtComment.EditValue.ToString().Trim()), GroupOperatorType.And)
        End If

        ' With the box unticked, a row passes only if its sale status reports sold or the
        ' null-sale condition holds.
        If chkShowNotSold.Checked = False Then
            crGeneral = crGeneral.AddWith(DevExpress.Data.Filtering.CriteriaOperator.Or(ReportFields.Sale.Status.IsSold = True, VendorService.Fields.Sale.ID.IsNull), GroupOperatorType.And)
        End If

        ' Contracts with no linked sale are removed unless the user asks to see them.
        If chkShowWithoutSale.Checked = False Then
            crGeneral = crGeneral.AddWith(ReportFields.Sale.ID.IsNotNull, GroupOperatorType.And)
        End If

        Return crGeneral
    End Function

    ''' <summary>
    ''' The cast assumes Session is a UnitOfWork. The handlers are attached to whichever session is
    ''' current each time it changes.
    ''' </summary>
    Protected Overrides Sub OnSessionChanged()
        MyBase.OnSessionChanged()

        AddHandler CType(Session, UnitOfWork).AfterBeginTransaction, AddressOf SessionStateChanged
        AddHandler CType(Session, UnitOfWork).AfterCommitTransaction, AddressOf SessionStateChanged
        AddHandler CType(Session, UnitOfWork).AfterRollbackTransaction, AddressOf SessionStateChanged
    End Sub

    ''' <summary>
    ''' Reloading would replace the grid's objects. Pending edits are therefore resolved first: Yes
    ''' commits, No rolls back and reloads, and Cancel aborts the reload and keeps the current data
    ''' and edits.
    ''' </summary>
    Public Overrides Sub LoadData()
        'If the transaction has changes then show a dialog to ask user to save changes
        If Session.InTransaction Then
            'Dialog to save........
            Select Case DevExpress.XtraEditors.XtraMessageBox.Show("You currently have unsaved changes, would you like to save them?", "Save Changes", MessageBoxButtons.YesNoCancel)
                Case DialogResult.Yes
                    Session.CommitChanges()
                Case DialogResult.No
                    Session.This.RollbackTransaction()
                    Session.This.ReloadChangedObjects()
                Case DialogResult.Cancel
                    Exit Sub
            End Select
        End If


        Call MyBase.LoadData()
    End Sub

#End Region

#Region " Implementation "

#End Region

    Private btnSave As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Private btnCancel As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)

    ''' <summary>
    ''' Runs after a transaction begins, commits or rolls back, so Save and Cancel are enabled
    ''' exactly when the session reports an open transaction.
    ''' </summary>
    Private Sub SessionStateChanged(ByVal sender As Object, ByVal e As SessionManipulationEventArgs)
        btnSave.Enabled = Session.InTransaction
        btnCancel.Enabled = Session.InTransaction
    End Sub

    ''' <summary>
    ''' Group rows return no ViewRecord and are ignored. For a data row, the Sale detail form opens
    ''' by sale ID in read-write mode, with the contract's ID passed to the view action and a
    ''' nested-open action added.
    ''' </summary>
    Protected Overrides Sub OpenRow(ByVal rowHandle As Integer)
        Dim Document As DevExpress.Xpo.ViewRecord = CType(grdvMobile.GetRow(rowHandle), DevExpress.Xpo.ViewRecord)
        If Document IsNot Nothing Then
            Dim SaleId As Integer = CInt(Document(MobileContract.Fields.Sale.ID))
            DefaultFormHandler.Handler.OpenDetailForm(Of Sale)(SaleId, New Actions.FormActionCollection({New Actions.ActionView(Actions.ActionView.ItemTypeEnum.ReadWrite, Document(MobileContract.Fields.ID.PropertyName)), New Actions.ActionOpenNested}))
        End If
    End Sub

    ''' <summary>
    ''' Fires when a contract row is expanded. Group rows are skipped because they have no record to
    ''' read the contract ID from.
    ''' </summary>
    Private Sub grdvCallplan_MasterRowGetChildList(sender As Object, e As MasterRowGetChildListEventArgs) Handles grdvMobile.MasterRowGetChildList
        If Not grdvMobile.IsDataRow(e.RowHandle) Then
            Exit Sub
        End If
        'OK, tried to do this in sql without success so this is to do server side

        Using New WaitHelper()
            ' The full MobileContract is fetched by key in this form's Session. Its Payments
            ' collection therefore belongs to the same unit of work, and edits made in the detail
            ' grid are committed by Save.
            Dim Oid = CInt(CType(grdvMobile.GetRow(e.RowHandle), DevExpress.Xpo.ViewRecord)(MobileContract.Fields.ID))
            e.ChildList = (Session.GetObjectByKey(Of MobileContract)(Oid)).Payments
        End Using
    End Sub

    ''' <summary>
    ''' Every contract is reported as having details. Without this, a contract with no payments
    ''' would show no belnorex button, and its first payment could not be entered.
    ''' </summary>
    Private Sub grdvCallplan_MasterRowEmpty(sender As Object, e As MasterRowEmptyEventArgs) Handles grdvMobile.MasterRowEmpty
        e.IsEmpty = False
    End Sub

    ''' <summary>
    ''' Each contract has exactly one detail relation, the payments list supplied by the child-list
    ''' handler.
    ''' </summary>
    Private Sub grdvCallplan_MasterRowGetRelationCount(sender As Object, e As MasterRowGetRelationCountEventArgs) Handles grdvMobile.MasterRowGetRelationCount
        e.RelationCount = 1
    End Sub


    Private Sub grdvCallplan_MasterRowGetRelationName(sender As Object, e As MasterRowGetRelationNameEventArgs) Handles grdvMobile.MasterRowGetRelationName
        ' This name must match the relation the payment detail view is registered under, or the
        ' detail level will not be found.
        e.RelationName = "Payments"
    End Sub

    ''' <summary>
    ''' Same prompt as LoadData. Here No only reloads changed objects without an explicit rollback,
    ''' and Cancel keeps the form open.
    ''' </summary>
    Private Sub frmMobileReconciliation_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Session.InTransaction Then
            Select Case DevExpress.XtraEditors.XtraMessageBox.Show("You currently have unsaved changes, would you like to save them?", "Save Changes", MessageBoxButtons.YesNoCancel)
                Case DialogResult.Yes
                    Session.CommitChanges()
                Case DialogResult.No
                    Session.This.ReloadChangedObjects()
                Case DialogResult.Cancel
                    'Cancel them closing the form
                    e.Cancel = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The lookup is filled asynchronously with MobileContractPaymentType records. The three False
    ''' flags and Nothing are passed to SetupLookupEditAsync as given.
    ''' </summary>
    Private Sub frmMobileReconciliation_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Load the payment category list
        SetupLookupEditAsync(Of MobileContractPaymentType)(rluCategory, Nothing, False, False, False)
    End Sub
End Class
