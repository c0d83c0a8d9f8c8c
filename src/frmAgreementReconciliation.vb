' Lists agreements in a master-detail grid where each agreement row expands into its payments,
' with a filter panel and toolbar Save and Cancel buttons. GetCriteria turns the filter panel into
' one criteria expression. The payment lists are loaded from the form's own session, so inline
' edits and context-menu deletes stay pending in that unit of work until Save, Cancel, a reload or
' closing the form settles them. Save and Cancel are enabled only while the session reports an
' open transaction, tracked through the transaction events subscribed in OnSessionChanged.
Imports System.ComponentModel
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraRichEdit.Internal
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.Actions
Imports Belnorex.xUi
Imports Belnorex.xUtils
Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports DevExpress.Xpo

Public Class frmAgreementReconciliation : Inherits BaseMonitor
    ''' <summary>
    ''' Agreement is the persistent type this monitor lists; grid rows come back as view records
    ''' read by Agreement field paths.
    ''' </summary>
    Public Overrides Function MonitorType() As Type
        Return GetType(Data.Objects.Agreement)
    End Function

    ''' <summary>
    ''' Runs when the base class changes the session, so each new session gets the same three
    ''' transaction handlers.
    ''' </summary>
    Protected Overrides Sub OnSessionChanged()
        MyBase.OnSessionChanged()
        ' Session is assumed to be a UnitOfWork; DirectCast throws for any other Session type.
        ' These three events drive the Save and Cancel buttons through SessionStateChanged.
        AddHandler DirectCast(Session, UnitOfWork).AfterBeginTransaction, AddressOf SessionStateChanged
        AddHandler DirectCast(Session, UnitOfWork).AfterCommitTransaction, AddressOf SessionStateChanged
        AddHandler DirectCast(Session, UnitOfWork).AfterRollbackTransaction, AddressOf SessionStateChanged
    End Sub

    ''' <summary>
    ''' Wrappers for the two toolbar buttons; their Enabled state follows Session.InTransaction
    ''' through SessionStateChanged.
    ''' </summary>
    Private btnSave As BelnorexBarItem(Of BarButtonItem)
    Private btnCancel As BelnorexBarItem(Of BarButtonItem)

    Public Sub New()
        InitializeComponent()
        ' The buttons are registered before Show and AddHandler below use them.
        AddToolbarButton(btnSave)
        AddToolbarButton(btnCancel)

        HeaderColor = Resources.Colors.Account.Lighter(40)

        btnSave.Show("Save", Resources.Images.SaveSvg)
        btnCancel.Show("Cancel", Resources.Images.CancelSvg)

        ' Committing ends the transaction, so AfterCommitTransaction disables both buttons again.
        AddHandler btnSave.ItemClick, Sub(sender, e) Session.CommitChanges()
        ' Rollback is attempted only when a transaction is open, but changed objects are reloaded
        ' either way so the grid shows stored values again.
        AddHandler btnCancel.ItemClick, Sub(sender, e)
                                            If Session.This.InTransaction() Then
                                                Session.This.RollbackTransaction()
                                            End If
                                            Session.This.ReloadChangedObjects()
                                        End Sub

        ' Both start disabled because no transaction exists until the first edit begins one.
        btnSave.Enabled = False
        btnCancel.Enabled = False

        ' Fills the status filter with SaleStatus entries; GetCriteria later compares the
        ' selection against Sale.Status.ID.
        BelnorexFilterList1.LoadData(GetType(SaleStatus))
    End Sub

    ''' <summary>
    ''' One handler serves begin, commit and rollback, so Save and Cancel are always enabled or
    ''' disabled together.
    ''' </summary>
    Private Sub SessionStateChanged(sender As Object, e As DevExpress.Xpo.SessionManipulationEventArgs)
        btnSave.Enabled = Session.InTransaction
        btnCancel.Enabled = Session.InTransaction
    End Sub

    ''' <summary>
    ''' Only agreements whose stored type name equals CallPlan's full name open a detail form, keyed
    ''' by the row's ID; rows of any other type, or rows that are not view records, do nothing.
    ''' </summary>
    Protected Overrides Sub OpenRow(rowHandle As Integer)
        Dim row = grdvCallplan.GetRow(rowHandle)
        Dim rowView = TryCast(row, DevExpress.Xpo.ViewRecord)

        If rowView IsNot Nothing Then
            If (rowView(Data.Objects.Agreement.Fields.ObjectType.TypeName) = GetType(CallPlan).FullName) Then
                DefaultFormHandler.Handler.OpenDetailForm(Of CallPlan)(rowView(Data.Objects.Agreement.Fields.ID), Nothing)
            End If
        End If
    End Sub

    Protected Overrides Sub SetupDefaultView()
        ' The type name must be fetched for every row because OpenRow and the payments expansion
        ' both read it from the view record.
        RequiredFields.Add(Data.Objects.Agreement.Fields.ObjectType.TypeName)

        colAgreementType.Bind(Data.Objects.Agreement.Fields.ObjectType.TypeName)

        ' Money columns get a Sum footer; counts, dates and names are bound without a summary.
        colBalance.Bind(Data.Objects.Agreement.Fields.Balance, DevExpress.Data.SummaryItemType.Sum)
        colClient.Bind(Data.Objects.Agreement.Fields.Client.TradingName)
        colClientLegal.Bind(Data.Objects.Agreement.Fields.Client.LegalName)
        colCurrentRevenue.Bind(Data.Objects.Agreement.Fields.TotalAmountToDate, DevExpress.Data.SummaryItemType.Sum)
        colEnds.Bind(Data.Objects.Agreement.Fields.EndDate)
        colInstallmentAmount.Bind(Data.Objects.Agreement.Fields.InstallmentAmount, DevExpress.Data.SummaryItemType.Sum)
        colInstallmentCount.Bind(Data.Objects.Agreement.Fields.InstallmentCount)
        colInstallmentInterval.Bind(Data.Objects.Agreement.Fields.InstallmentFrequency)
        colInstallmentEnds.Bind(Data.Objects.Agreement.Fields.InstallmentEndDate)
        colPaymentCount.Bind(Data.Objects.Agreement.Fields.TotalPaymentCount)
        colPayments.Bind(Data.Objects.Agreement.Fields.TotalPayments, DevExpress.Data.SummaryItemType.Sum)
        colProduct.Bind(Data.Objects.Agreement.Fields.Product.Description)
        colSale.Bind(Data.Objects.Agreement.Fields.Sale.ID)
        colSalePrice.Bind(Data.Objects.Agreement.Fields.SalePrice, DevExpress.Data.SummaryItemType.Sum)
        colDealer.Bind(Data.Objects.Agreement.Fields.Sale.Dealer.TradingName)
        colStarted.Bind(Data.Objects.Agreement.Fields.StartDate)
        colTotalMonths.Bind(Data.Objects.Agreement.Fields.Period)
        colTotalRevenue.Bind(Data.Objects.Agreement.Fields.TotalAmount, DevExpress.Data.SummaryItemType.Sum)
        colUpfrontAmount.Bind(Data.Objects.Agreement.Fields.UpfrontAmount, DevExpress.Data.SummaryItemType.Sum)

        ' These columns bind AgreementPayment fields rather than Agreement fields, for the payment
        ' rows shown under each agreement.
        colPaymentAmount.Bind(Data.Objects.AgreementPayment.Fields.Amount, DevExpress.Data.SummaryItemType.Sum)
        colPaymentComment.Bind(Data.Objects.AgreementPayment.Fields.Comment)
        colPaymentDate.Bind(Data.Objects.AgreementPayment.Fields.PaymentDate)
        colPaymentType.Bind(Data.Objects.AgreementPayment.Fields.Category, xUtils.BindType.ObjectColumn)

        ' Loads the payment type choices into rluPaymentType asynchronously.
        SetupLookupEditAsync(Of Data.Objects.AgreementPaymentType)(rluPaymentType, Nothing, False, False, False)
    End Sub

    ''' <summary>
    ''' The three balance checkboxes are ORed into one group, which is then ANDed with every text
    ''' and status filter. For example, ticking greater-than-zero and less-than-zero gives Balance
    ''' &gt; 0 Or Balance &lt; 0, hiding settled agreements, and a client filter then narrows that
    ''' set further.
    ''' </summary>
    Public Overrides Function GetCriteria() As xResult(Of CriteriaOperator)
        Dim result As CriteriaOperator = Nothing
        Dim resultGroup As CriteriaOperator = Nothing

        If chkGreaterThanZero.Checked = True Then
            resultGroup = resultGroup.AddWith(New BinaryOperator(Data.Objects.Agreement.Fields.Balance,
                                                              New OperandValue(0),
                                                              BinaryOperatorType.Greater), GroupOperatorType.Or)
        End If

        If chkZero.Checked = True Then
            resultGroup = resultGroup.AddWith(New BinaryOperator(Data.Objects.Agreement.Fields.Balance,
                                                              New OperandValue(0),
                                                              BinaryOperatorType.Equal), GroupOperatorType.Or)
        End If

        If chkLessThanZero.Checked = True Then
            resultGroup = resultGroup.AddWith(New BinaryOperator(Data.Objects.Agreement.Fields.Balance,
                                                              New OperandValue(0),
                                                              BinaryOperatorType.Less), GroupOperatorType.Or)
        End If

        ' Adding the OR group as a single operand keeps the balance alternatives from loosening
        ' the other filters.
        result = result.AddWith(resultGroup, GroupOperatorType.And)

        ' The client text is used as typed, without Trim, and may match the legal name or the
        ' trading name as a substring.
        If Not String.IsNullOrEmpty(txtClient.EditValue) Then
            Dim searchClient As String = txtClient.EditValue
            result = result.AddWith(New GroupOperator(GroupOperatorType.Or,
                                                      New FunctionOperator(FunctionOperatorType.Contains, Data.Objects.Agreement.Fields.Client.LegalName, New OperandValue(searchClient)),
                                                      New FunctionOperator(FunctionOperatorType.Contains, Data.Objects.Agreement.Fields.Client.TradingName, New OperandValue(searchClient))),
                                    GroupOperatorType.And)
        End If

        ' The status filter list supplies its own criteria against the sale's status ID.
        result = result.AddWith(BelnorexFilterList1.GetCriteria(Data.Objects.Agreement.Fields.Sale.Status.ID), GroupOperatorType.And)

        If Not String.IsNullOrEmpty(txtPhone.EditValue) Then
            ' The phone text is trimmed and each inner space becomes a one-character wildcard, so
            ' "021 555" also matches "021-555". That one pattern is tested against all eight client
            ' and contact phone and fax fields.
            Dim searchPhone As String = "%" & txtPhone.EditValue.ToString().Trim().Replace(" ", "_") & "%"
            result = result.AddWith(New GroupOperator(GroupOperatorType.Or,
                                                      New BinaryOperator(Data.Objects.Agreement.Fields.Client.MainPhone, New OperandValue(searchPhone), BinaryOperatorType.Like),
                                                      New BinaryOperator(Data.Objects.Agreement.Fields.Client.MainFax, New OperandValue(searchPhone), BinaryOperatorType.Like),
                                                      New BinaryOperator(Data.Objects.Agreement.Fields.Client.Contact1Phone, New OperandValue(searchPhone), BinaryOperatorType.Like),
                                                      New BinaryOperator(Data.Objects.Agreement.Fields.Client.Contact1Fax, New OperandValue(searchPhone), BinaryOperatorType.Like),
                                                      New BinaryOperator(Data.Objects.Agreement.Fields.Client.Contact1AltPhone, New OperandValue(searchPhone), BinaryOperatorType.Like),
                                                      New BinaryOperator(Data.Objects.Agreement.Fields.Client.Contact2Phone, New OperandValue(searchPhone), BinaryOperatorType.Like),
                                                      New BinaryOperator(Data.Objects.Agreement.Fields.Client.Contact2Fax, New OperandValue(searchPhone), BinaryOperatorType.Like),
                                                      New BinaryOperator(Data.Objects.Agreement.Fields.Client.Contact2AltPhone, New OperandValue(searchPhone), BinaryOperatorType.Like)), GroupOperatorType.And)
        End If

        ' Reference, product, order number and notes filters each test a trimmed substring on one
        ' field and are ANDed together.
        If Not String.IsNullOrEmpty(txtClientReference.EditValue) Then
            result = result.AddWith(New FunctionOperator(FunctionOperatorType.Contains,
                                                         Data.Objects.Agreement.Fields.Client.References, New OperandValue(txtClientReference.EditValue.ToString().Trim())), GroupOperatorType.And)
        End If

        If Not String.IsNullOrEmpty(txtProduct.EditValue) Then
            result = result.AddWith(New FunctionOperator(FunctionOperatorType.Contains,
                                                         Data.Objects.Agreement.Fields.Product.Description, New OperandValue(txtProduct.EditValue.ToString().Trim())), GroupOperatorType.And)
        End If

        If Not String.IsNullOrEmpty(txtReference.EditValue) Then
            result = result.AddWith(New FunctionOperator(FunctionOperatorType.Contains,
                                                         Data.Objects.Agreement.Fields.OrderNumber, New OperandValue(txtReference.EditValue.ToString().Trim())), GroupOperatorType.And)
        End If

        If Not String.IsNullOrEmpty(txtComment.EditValue) Then
            result = result.AddWith(New FunctionOperator(FunctionOperatorType.Contains,
                                                         Data.Objects.Agreement.Fields.Notes, New OperandValue(txtComment.EditValue.ToString().Trim())), GroupOperatorType.And)
        End If

        Return result
    End Function

    ''' <summary>
    ''' Clearing the editor triggers EditValueChanged, which hides the clear button; the grid is not
    ''' reloaded until Enter is pressed.
    ''' </summary>
    Private Sub Filter_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtClient.ButtonClick, txtClientReference.ButtonClick,
                                                                                         txtProduct.ButtonClick, txtPhone.ButtonClick,
                                                                                         txtReference.ButtonClick, txtComment.ButtonClick
        Dim txt = TryCast(sender, TextEdit)

        If txt IsNot Nothing Then
            txt.EditValue = ""
        End If
    End Sub

    ''' <summary>
    ''' Button 0 is the clear button and is shown only while the editor holds text.
    ''' </summary>
    Private Sub Filter_EditValueChanged(sender As Object, e As EventArgs) Handles txtClient.EditValueChanged, txtClientReference.EditValueChanged,
                                                                                     txtProduct.EditValueChanged, txtPhone.EditValueChanged,
                                                                                     txtReference.EditValueChanged, txtComment.EditValueChanged
        Dim txt = TryCast(sender, ButtonEdit)

        If txt IsNot Nothing Then
            txt.Properties.Buttons(0).Visible = Not String.IsNullOrEmpty(txt.EditValue)
        End If
    End Sub

    ''' <summary>
    ''' Enter and Return are the same key in WinForms; the key is marked handled so the editor does
    ''' not process it further.
    ''' </summary>
    Private Sub Filter_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtClient.KeyDown, txtClientReference.KeyDown,
                                                                                         txtProduct.KeyDown, txtPhone.KeyDown,
                                                                                         txtReference.KeyDown, txtComment.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return Then
            LoadData()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Pending edits must be settled before reloading: Yes commits, No rolls back and reloads the
    ''' changed objects, and Cancel leaves the grid and the unsaved edits as they are without
    ''' reloading.
    ''' </summary>
    Public Overrides Sub LoadData()
        If Session.InTransaction() Then
            Select Case XtraMessageBox.Show("You currently have unsaved changes, would you like to save them?", "Save Changes", MessageBoxButtons.YesNoCancel)
                Case DialogResult.Yes
                    Session.CommitChanges()
                Case DialogResult.No
                    Session.This.RollbackTransaction()
                    Session.This.ReloadChangedObjects()
                Case DialogResult.Cancel
                    Exit Sub
            End Select
        End If

        MyBase.LoadData()
    End Sub

    ''' <summary>
    ''' The payments list is built from the live persistent object, not the view record: the type is
    ''' found by name in the assembly holding BaseObject, loaded by ID from this session and cast to
    ''' Agreement. Sharing the session is what makes payment edits part of the unit of work that
    ''' Save commits.
    ''' </summary>
    Private Sub grdvCallplan_MasterRowGetChildList(sender As Object, e As MasterRowGetChildListEventArgs) Handles grdvCallplan.MasterRowGetChildList
        If grdvCallplan.IsDataRow(e.RowHandle) Then
            Using x As New WaitHelper
                Dim row = grdvCallplan.GetRow(e.RowHandle)
                Dim rowView = TryCast(row, DevExpress.Xpo.ViewRecord)
                Dim id As Integer = rowView(Belnorex.Data.Objects.Agreement.Fields.ID)
                e.ChildList = CType(Session.GetObjectByKey(GetType(BaseObject).Assembly.GetType(rowView(Data.Objects.Agreement.Fields.ObjectType.TypeName)), id), Agreement).Payments
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Every row reports itself non-empty so the expand button shows even for agreements with no
    ''' payments.
    ''' </summary>
    Private Sub grdvCallplan_MasterRowEmpty(sender As Object, e As MasterRowEmptyEventArgs) Handles grdvCallplan.MasterRowEmpty
        e.IsEmpty = False
    End Sub

    ''' <summary>
    ''' Each agreement has exactly one detail relation.
    ''' </summary>
    Private Sub grdvCallplan_MasterRowGetRelationCount(sender As Object, e As MasterRowGetRelationCountEventArgs) Handles grdvCallplan.MasterRowGetRelationCount
        e.RelationCount = 1
    End Sub

    ''' <summary>
    ''' The name must match the relation whose child list MasterRowGetChildList supplies.
    ''' </summary>
    Private Sub grdvCallplan_MasterRowGetRelationName(sender As Object, e As MasterRowGetRelationNameEventArgs) Handles grdvCallplan.MasterRowGetRelationName
        e.RelationName = "Payments"
    End Sub

    ''' <summary>
    ''' Same prompt as LoadData, except that No only reloads changed objects without an explicit
    ''' rollback, and Cancel keeps the form open.
    ''' </summary>
    Private Sub frmAgreementReconciliation_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Session.InTransaction() Then
            Select Case XtraMessageBox.Show("You currently have unsaved changes, would you like to save them?", "Save Changes", MessageBoxButtons.YesNoCancel)
                Case DialogResult.Yes
                    Session.CommitChanges()
                Case DialogResult.No
                    Session.This.ReloadChangedObjects()
                Case DialogResult.Cancel
                    e.Cancel = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The menu is extended only for clicks inside a payment row.
    ''' </summary>
    Private Sub grdvPayments_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles grdvPayments.PopupMenuShowing
        If e.HitInfo.InRow Then
            ' The row is read from the view that raised the event and cast to AgreementPayment. The
            ' Delete item is added only when that row exists.
            Dim paymentRecord As Data.Objects.AgreementPayment = DirectCast(sender, GridView).GetRow(e.HitInfo.RowHandle)
            If paymentRecord IsNot Nothing Then
                ' The delete is made in the shared session, so it stays pending until Save commits
                ' it or Cancel reloads the changed objects.
                DirectCast(e.Menu, DXSubMenuItem).Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Delete", Sub(s, a) paymentRecord.Delete(False)))
            End If
        End If
    End Sub
End Class
