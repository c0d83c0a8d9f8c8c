' Shows stock items in a grid, opens one item in an edit panel, and adds a batch of new items
' through a receipt panel. The stock grid is filled from an XPView that loads in the background.
' Two toolbar toggles decide whether sold and unavailable items are included. The loading, grid,
' edit and add panels all fill the same area, and each handler hides and shows them so that only
' one is visible at a time. Edits and additions go through the shared Session and are either
' committed or rolled back when the user leaves the panel.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Xpo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.xUtils
Imports System.ComponentModel
Imports Belnorex.xUi
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid

Public Class frmMobileStock
    ''' <summary>
    ''' Transparent means the header has no tint of its own and takes the form's BackColor at both
    ''' ends of its gradient.
    ''' </summary>
    Private fHeaderColor As Color = Color.Transparent
    ''' <summary>
    ''' Guard flag that makes a nested call to SelectPart do nothing while a part lookup is already
    ''' running.
    ''' </summary>
    Private SelectingPart As Boolean = False

    Private Sub frmMobileStock_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The two summaries with no column appear in the group row text, and the other three are
        ' shown under their own columns.
        With grdvStock.GroupSummary
            .Add(DevExpress.Data.SummaryItemType.Count, StockItem.Fields.ID.PropertyName, Nothing, "{0} Phones")
            .Add(DevExpress.Data.SummaryItemType.Sum, StockItem.Fields.Cost.PropertyName, Nothing, "Total Cost: {0:c2}")

            .Add(DevExpress.Data.SummaryItemType.Count, StockItem.Fields.ID.PropertyName, colPart, "{0}")
            .Add(DevExpress.Data.SummaryItemType.Sum, StockItem.Fields.Cost.PropertyName, colCostPrice, "{0:c2}")
            .Add(DevExpress.Data.SummaryItemType.Sum, StockItem.Fields.Part.UnitSellPrice.PropertyName, colSellPrice, "{0:c2}")
        End With

        grdvAdd.OptionsBehavior.AutoExpandAllGroups = True

        btnReceiptStock.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

        'Bind Columns
        With Me
            ' These field paths matter beyond display. LoadData adds the FieldName of each visible
            ' or grouped column to the view, so a column's binding decides which data is fetched
            ' for it.
            colBuilding.Bind(StockItem.Fields.StockLocation.Building.Title)
            colLocation.Bind(StockItem.Fields.StockLocation.Title)
            colComment.Bind(StockItem.Fields.Comment)
            colCostPrice.Bind(StockItem.Fields.Cost)
            colPart.Bind(StockItem.Fields.Part.Description)
            colSale.Bind(StockItem.Fields.MobileContract.Sale.ID)
            colSellPrice.Bind(StockItem.Fields.Part.UnitSellPrice)
            colSerial.Bind(StockItem.Fields.SerialNumber)
            colRef.Bind(StockItem.Fields.Ref)
            colUnavailable.Bind(StockItem.Fields.IsUnavailable)

            colCreatedBy.Bind(StockItem.Fields.CreatedBy.Fullname)
            colCreatedOn.Bind(StockItem.Fields.CreatedOn)
            colLastModifiedBy.Bind(StockItem.Fields.LastModifiedBy)
            colLastModifiedOn.Bind(StockItem.Fields.LastModifiedOn)
        End With

        With Me
            colAddCost.Bind(StockItem.Fields.Cost)
            ' Bound by key, so the cell holds the location's ID rather than the object, which is
            ' why InitNewRow writes LastLocation.ID into it.
            colAddLocation.Bind(StockItem.Fields.StockLocation, xUtils.BindType.Key)
            colAddPart.Bind(StockItem.Fields.PartDescription)
            colAddRef.Bind(StockItem.Fields.Ref)
            colAddSerial.Bind(StockItem.Fields.SerialNumber)
        End With
        ' These columns are shown only when their toggles are pressed, through the DownChanged
        ' handlers, which also reload the data.
        colSale.Visible = False
        colUnavailable.Visible = False
        ' The grid stays hidden behind the wait panel until the Shown handler calls LoadData.
        pnlLoading.Show()

        pnlLoading.Text = "   Please wait..."
        grdStock.Hide()
    End Sub

    Private Sub LoadData()

        ' The unavailable toggle's state is passed into the view setup. ID is always fetched, even
        ' when no column shows it, because OpenStockItem looks up the full object by that key.
        Dim View As XPView = Session.GetView(Of StockItem)(Nothing, chkShowUnavailable.Down, False, False)
        View.AddProperty(StockItem.Fields.ID)

        ' Unless sold items are wanted, the criteria are narrowed with And to rows that have no
        ' MobileContract.
        If Not chkShowSold.Down Then
            View.Criteria = View.Criteria.AddWith(New UnaryOperator(UnaryOperatorType.IsNull, StockItem.Fields.MobileContract), GroupOperatorType.And)
        End If

        ' Hidden columns that are not grouped get no data. Making such a column visible therefore
        ' needs a new LoadData, which is why the toggles call it.
        For Each Column As GridColumn In grdvStock.Columns
            If Column.Visible Or (Column.GroupIndex >= 0) Then
                View.AddProperty(Column.FieldName)
            End If
        Next

        grdStock.Hide()
        dockMain.Hide()
        pnlLoading.Text = "   Loading..."
        pnlLoading.Show()

        ' The previous view is held so it can be disposed only after the grid has been switched to
        ' the new one.
        Dim OldCollection As XPView = grdStock.DataSource

        ' The callback may arrive after the form has closed, so it returns early once the form is
        ' disposing. Only in the callback do the grid and dock panel become visible again.
        View.LoadAsync(New DevExpress.Xpo.Helpers.AsyncLoadObjectsCallback(Sub(results, ex)
                                                                If Disposing Or IsDisposed Then Exit Sub
                                                                pnlLoading.Hide()
                                                                dockMain.Show()
                                                                grdStock.Show()
                                                                If ex IsNot Nothing Then XtraMessageBox.Show(String.Concat("An error occurred while loading data: ", ex.Message))
                                                            End Sub))

        ' The view is bound at once, before loading finishes, and the grid fills in when the async
        ' load completes.
        grdStock.DataSource = View
        If Not OldCollection Is Nothing Then OldCollection.Dispose()
    End Sub

    Private Sub frmMobileStock_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        LoadData()
    End Sub

    Private Sub chkShowSold_DownChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles chkShowSold.DownChanged
        colSale.Visible = chkShowSold.Down
        LoadData()
    End Sub

    Private Sub chkShowUnavailable_DownChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles chkShowUnavailable.DownChanged
        colUnavailable.Visible = chkShowUnavailable.Down
        LoadData()
    End Sub

    Private Sub btnSale_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles btnSale.ButtonClick
        ' The cell is empty for items without a sale. The detail form opens only for an ID above
        ' zero.
        Dim SaleID As Object = grdvStock.GetFocusedRowCellValue(colSale)
        If Not SaleID Is Nothing Then
            If SaleID > 0 Then
                DefaultFormHandler.Handler.OpenDetailForm(Of Sale)(SaleID)
            End If
        End If
    End Sub

    ''' <summary>
    ''' When set to Transparent, both gradient colours equal BackColor, giving a flat header. Any
    ''' other colour produces a gradient from BackColor to that colour.
    ''' </summary>
    <System.ComponentModel.Browsable(True)>
    Public Property HeaderColor() As System.Drawing.Color
        Get
            Return fHeaderColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            fHeaderColor = value
            If fHeaderColor = Color.Transparent Then
                HeaderPanel.Appearance.BackColor2 = BackColor
            Else
                HeaderPanel.Appearance.BackColor2 = fHeaderColor
            End If
            HeaderPanel.Appearance.BackColor = BackColor
        End Set
    End Property

    ''' <summary>
    ''' The header copies BackColor only when HeaderColor is set, so a BackColor change must reapply
    ''' the property to keep both gradient ends current.
    ''' </summary>
    Private Sub BaseDetailForm_BackColorChanged(sender As Object, e As EventArgs) Handles Me.BackColorChanged
        HeaderPanel.Appearance.BackColor = BackColor
        HeaderColor = fHeaderColor
    End Sub

    ''' <summary>
    ''' HeaderColor is assigned only after InitializeComponent because its setter uses HeaderPanel.
    ''' The three panels are docked to fill the same area and overlap.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        HeaderColor = System.Drawing.Color.FromArgb(204, 102, 102)

        pnlLoading.Dock = DockStyle.Fill
        pnlEdit.Dock = DockStyle.Fill
        grdStock.Dock = DockStyle.Fill
    End Sub

    ''' <summary>
    ''' The Part property is passed ByRef. VB copies it in and writes it back after the call, so a
    ''' part chosen in SelectPart lands on EditStockItem.
    ''' </summary>
    Private Sub txtPart_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtPart.ButtonClick
        With EditStockItem
            SelectPart(.Part)
        End With
    End Sub

    ''' <summary>
    ''' Cancel is always False, so focus can leave the editor even when no part matched.
    ''' </summary>
    Private Sub txtPart_Validating(sender As Object, e As CancelEventArgs) Handles txtPart.Validating
        If Not String.IsNullOrEmpty(txtPart.Text) Then
            With EditStockItem
                SelectPart(.Part, txtPart.Text)
            End With
        End If
        e.Cancel = False
    End Sub

    ''' <summary>
    ''' An exact Code match is tried first. If there is none, or no code was given, the phone search
    ''' runs with the typed text. The property is overwritten only when a part results, so a search
    ''' that returns nothing keeps the current part.
    ''' </summary>
    Private Sub SelectPart(ByRef PartProperty As Part, Optional CodeSearch As String = "")
        If Not SelectingPart Then
            SelectingPart = True
            Try
                Dim Item As Part = Nothing
                If Not String.IsNullOrEmpty(CodeSearch) Then
                    Item = Session.FindObject(Of Part)(Part.Fields.Code = CodeSearch)
                End If
                ' Item is checked again after the search, so only a part left in it by the search
                ' is applied.
                If Item Is Nothing Then frmSaleMobileContractPhoneSelect.SearchPhone(Session, Item, CodeSearch)
                If Not Item Is Nothing Then PartProperty = Item
            Finally
                SelectingPart = False
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Setting Nothing hides the edit panel and invalidates the previous item. It does not show the
    ''' grid again, so callers must do that. Setting an item hides the other panels and rebinds
    ''' every editor to it.
    ''' </summary>
    Private fEditStockItem As StockItem
    Public Property EditStockItem As StockItem
        Get
            Return fEditStockItem
        End Get
        Set(value As StockItem)
            Dim OldItem As StockItem = fEditStockItem
            fEditStockItem = value
            If EditStockItem Is Nothing Then
                pnlEdit.Hide()
                If Not OldItem Is Nothing Then OldItem.Invalidate()
            Else
                grdStock.Hide()
                dockMain.Hide()
                pnlLoading.Hide()
                ' Each Bind call replaces any existing binding on the same control property, so
                ' opening many items one after another does not stack bindings.
                Bind(txtPart, StockItem.Fields.PartCode)
                Bind(lblDescription, StockItem.Fields.PartDescription)
                Bind(txtCost, StockItem.Fields.Cost)
                Bind(chkUnavailable, StockItem.Fields.IsUnavailable)
                Bind(txtComment, StockItem.Fields.Comment)
                Bind(txtSerial, StockItem.Fields.SerialNumber)
                Bind(txtRef, StockItem.Fields.Ref)
                ' The lookup's data source is set up before binding, and the location is bound by
                ' key to match the lookup's values.
                SetupLookupEditAsync(Of StockLocation)(luLocation, Nothing, False, False, False)
                Bind(luLocation, StockItem.Fields.StockLocation, True)
                pnlEdit.Show()
            End If
        End Set
    End Property

    ' Bind the control to the datamember of the object
    Protected Overloads Sub Bind(ByVal control As Object, ByVal datamember As OperandProperty, Optional UseKey As Boolean = False, Optional ByVal displaymember As OperandProperty = Nothing, Optional ByVal IsReadOnly As Boolean = False)
        ' Editors bind their EditValue, and other DevExpress controls bind their Text. The first
        ' matching type wins.
        If TypeOf control Is BelnorexLookupEdit Then Bind(control, "EditValue", datamember, UseKey, IsReadOnly) : Exit Sub
        If TypeOf control Is BaseEdit Then Bind(control, "EditValue", datamember, UseKey, IsReadOnly) : Exit Sub
        If TypeOf control Is BaseControl Then Bind(control, "Text", datamember, UseKey, IsReadOnly) : Exit Sub
        If TypeOf control Is DevExpress.XtraLayout.LayoutControlItem Then Bind(control, "Text", CType(datamember, CriteriaOperator).ToString, UseKey, IsReadOnly) : Exit Sub
        If TypeOf control Is CheckEdit Then Bind(control, "EditValue", datamember, UseKey, IsReadOnly)
    End Sub

    ' Bind the control property to the dataMember of the object
    Protected Overloads Sub Bind(ByVal control As Control, ByVal controlProperty As String, ByVal dataMember As String, Optional UseKey As Boolean = False, Optional ByVal IsReadOnly As Boolean = False)
        ' With UseKey, "!Key" is appended so the control binds to the referenced object's key.
        ' OnPropertyChanged writes each change straight into EditStockItem, before Save is
        ' pressed.
        Dim bindExp As New Binding(controlProperty, EditStockItem, dataMember & IIf(UseKey, "!Key", "")) With {.DataSourceUpdateMode = DataSourceUpdateMode.OnPropertyChanged}
        If control.DataBindings.Item(controlProperty) IsNot Nothing Then
            control.DataBindings.Remove(control.DataBindings.Item(controlProperty))
        End If
        Try
            control.DataBindings.Add(bindExp)
        Catch ex As Exception

        End Try
    End Sub

    ' Bind the control property to the dataMember of the object
    Protected Overloads Sub Bind(ByVal control As Control, ByVal controlProperty As String, ByVal dataMember As OperandProperty, Optional UseKey As Boolean = False, Optional ByVal IsReadOnly As Boolean = False)
        ' Turns the OperandProperty into its property name for the string-based overload.
        Bind(control, controlProperty, dataMember.PropertyName, UseKey)
    End Sub

    ''' <summary>
    ''' Changes are saved and committed only when a transaction is open. Dropping the identity map
    ''' makes the next load read fresh objects instead of cached ones. Without auto refresh, the
    ''' grid is shown again with its old rows.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Session.InTransaction Then
            EditStockItem.Save(True, False, False)
            Session.CommitChanges()
        End If
        EditStockItem = Nothing
        Session.This.DropIdentityMap()
        If chkAutoRefresh.Down Then
            LoadData()
        Else
            pnlLoading.Hide()
            dockMain.Show()
            grdStock.Show()
        End If
    End Sub

    ''' <summary>
    ''' Rolling back discards the values that the bindings have already written into the item.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        If Session.InTransaction Then
            Session.This.RollbackTransaction()
        End If
        EditStockItem = Nothing
        pnlLoading.Hide()
        dockMain.Show()
        grdStock.Show()
    End Sub

    ''' <summary>
    ''' Only a double click, where Clicks is above one, opens the item.
    ''' </summary>
    Private Sub grdvStock_RowCellClick(sender As Object, e As RowCellClickEventArgs) Handles grdvStock.RowCellClick
        If e.Clicks > 1 Then
            OpenStockItem(e.RowHandle)
        End If
    End Sub

    ''' <summary>
    ''' Grid rows are ViewRecords, not objects, so the full StockItem is fetched by the ID that
    ''' LoadData always includes. The EditStockItem setter then hides the loading panel again.
    ''' </summary>
    Private Sub OpenStockItem(ByVal RowHandle As Integer)
        Dim Row As ViewRecord = grdvStock.GetRow(RowHandle)
        If Not Row Is Nothing Then
            grdStock.Hide()
            pnlLoading.Show()
            EditStockItem = Session.GetObjectByKey(Of StockItem)(Row(StockItem.Fields.ID))
        End If
    End Sub

    ''' <summary>
    ''' The grid is read-only except for colSale, whose button editor has to open in order to
    ''' receive clicks.
    ''' </summary>
    Private Sub grdvStock_ShowingEditor(sender As Object, e As CancelEventArgs) Handles grdvStock.ShowingEditor
        If grdvStock.FocusedColumn IsNot colSale Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' A double click on the sale button opens the stock item instead of the sale.
    ''' </summary>
    Private Sub btnSale_DoubleClick(sender As Object, e As EventArgs) Handles btnSale.DoubleClick
        OpenStockItem(grdvStock.FocusedRowHandle)
    End Sub

    Private Sub BarButtonItem3_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        LoadData()
    End Sub

    Private Sub LabelControl12_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' On the new-item row, focus starts on the serial and the other columns leave the tab order.
    ''' Those columns are prefilled by InitNewRow, so repeated entry only needs serial numbers.
    ''' </summary>
    Private Sub grdvAdd_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles grdvAdd.FocusedRowChanged
        If e.FocusedRowHandle = GridControl.NewItemRowHandle Then
            grdvAdd.FocusedColumn = colAddSerial
            colAddLocation.OptionsColumn.TabStop = False
            colAddCost.OptionsColumn.TabStop = False
            colAddPart.OptionsColumn.TabStop = False
            colAddRef.OptionsColumn.TabStop = False
        End If
    End Sub

    ''' <summary>
    ''' Values from the last new row that was committed, carried into the next one.
    ''' </summary>
    Dim LastLocation As StockLocation
    Dim LastRef As String
    Dim LastPart As Part
    Dim LastCost As Decimal
    ''' <summary>
    ''' Nothing is prefilled until the first row has been committed. Location is set by ID because
    ''' its column is bound by key, and Part is set directly on the object.
    ''' </summary>
    Private Sub grdvAdd_InitNewRow(sender As Object, e As InitNewRowEventArgs) Handles grdvAdd.InitNewRow
        If Not LastLocation Is Nothing Then
            grdvAdd.SetFocusedRowCellValue(colAddLocation, LastLocation.ID)
            grdvAdd.SetFocusedRowCellValue(colAddRef, LastRef)
            grdvAdd.SetFocusedRowCellValue(colAddCost, LastCost)
            CType(grdvAdd.GetFocusedRow, StockItem).Part = LastPart
        End If
    End Sub

    ''' <summary>
    ''' Only rows added through the new-item row update the remembered values.
    ''' </summary>
    Private Sub grdvAdd_RowUpdated(sender As Object, e As RowObjectEventArgs) Handles grdvAdd.RowUpdated
        If (CType(e, RowEventArgs).RowHandle = GridControl.NewItemRowHandle) Then
            With CType(e.Row, StockItem)
                LastLocation = .StockLocation
                LastRef = .Ref
                LastPart = .Part
                LastCost = .Cost
            End With
        End If
    End Sub

    Private Sub grdAdd_Click(sender As Object, e As EventArgs) Handles grdAdd.Click

    End Sub

    ''' <summary>
    ''' The collection starts empty because loading is disabled, so the add grid lists only items
    ''' created here in Session.This.
    ''' </summary>
    Private Sub btnReceiptStock_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReceiptStock.ItemClick
        pnlLoading.Hide()
        grdStock.Hide()
        dockMain.Hide()
        pnlEdit.Hide()

        pnlAdd.Show()

        SetupLookupEditAsync(Of StockLocation)(luAddLocation, Nothing, False, False, False)
        grdAdd.DataSource = New XPCollection(Of StockItem)(Session.This) With {.LoadingEnabled = False}
    End Sub

    ''' <summary>
    ''' LoadData takes care of showing the stock grid again, and it also picks up the new items.
    ''' </summary>
    Private Sub btnAddCommit_Click(sender As Object, e As EventArgs) Handles btnAddCommit.Click
        If Session.InTransaction Then
            Session.CommitChanges()
        End If
        pnlAdd.Hide()
        LoadData()
    End Sub

    ''' <summary>
    ''' Rolling back throws away every row added in this receipt session.
    ''' </summary>
    Private Sub btnAddCancel_Click(sender As Object, e As EventArgs) Handles btnAddCancel.Click
        If Session.InTransaction Then
            Session.This.RollbackTransaction()
        End If
        pnlAdd.Hide()
        dockMain.Show()
        grdStock.Show()
    End Sub

    ''' <summary>
    ''' If the new-item row has no object yet, AddNewRow creates one so that a part can be assigned
    ''' to it.
    ''' </summary>
    Private Sub txtAddPart_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAddPart.ButtonClick
        If grdvAdd.FocusedRowHandle = GridControl.NewItemRowHandle AndAlso grdvAdd.GetFocusedRow() Is Nothing Then
            grdvAdd.AddNewRow()
        End If
        With CType(grdvAdd.GetFocusedRow, StockItem)
            SelectPart(.Part)
        End With
    End Sub

    ''' <summary>
    ''' The typed text is used as a part code and then cleared. The editor shows the chosen part's
    ''' description rather than the code.
    ''' </summary>
    Private Sub txtAddPart_Validating(sender As Object, e As CancelEventArgs) Handles txtAddPart.Validating
        If Not String.IsNullOrEmpty(CType(sender, ButtonEdit).Text) Then
            With CType(grdvAdd.GetFocusedRow(), StockItem)
                SelectPart(.Part, CType(sender, ButtonEdit).Text)
            End With
            CType(sender, ButtonEdit).Text = ""
        End If
        e.Cancel = False
    End Sub

    ''' <summary>
    ''' Only new rows are checked, and every problem is collected so that one message lists them
    ''' all. The database count runs only when the checks on the row and the batch pass. For
    ''' example, a serial already used in another row of the batch stops validation before any query
    ''' is made.
    ''' </summary>
    Private Sub grdvAdd_ValidateRow(sender As Object, e As ValidateRowEventArgs) Handles grdvAdd.ValidateRow

        If (CType(e, RowEventArgs).RowHandle = GridControl.NewItemRowHandle) Then
            Using New WaitHelper
                Dim Stock As StockItem = e.Row
                Dim Sb As New System.Text.StringBuilder

                If Stock.StockLocation Is Nothing Then Sb.AppendLine("  - Stock Location must be entered")
                If String.IsNullOrEmpty(Stock.Ref) Then Sb.AppendLine("  - Reference # must be entered")
                If Stock.Part Is Nothing Then Sb.AppendLine("  - Part must be entered")
                If String.IsNullOrEmpty(Stock.SerialNumber) Then Sb.AppendLine("  - Serial Number must be entered")

                ' The scan covers the rows already in the add grid. The row being checked is
                ' skipped by reference so it does not match itself.
                For Each Item As StockItem In grdvAdd.DataSource
                    If (Item IsNot Stock) AndAlso (Item.SerialNumber = Stock.SerialNumber) Then
                        Sb.AppendLine("  - This serial number has already been added")
                        Exit For
                    End If
                Next

                If Sb.Length = 0 Then
                    ' Counts stored items whose serial matches under the Like operator. A null
                    ' result is treated as no match.
                    Dim SerialNumberCount = Session.Evaluate(Of StockItem)(CriteriaOperator.Parse("Count()"), New BinaryOperator(StockItem.Fields.SerialNumber, New OperandValue(Stock.SerialNumber), BinaryOperatorType.Like), True, False)
                    If Not SerialNumberCount Is Nothing Then
                        If SerialNumberCount > 0 Then
                            Sb.AppendLine("  - This serial number already exists in the database")
                        End If
                    End If
                End If

                If Sb.Length > 0 Then
                    e.Valid = False
                    e.ErrorText = "Stock Item cannot be added due to the following; " & Environment.NewLine & Sb.ToString() & Environment.NewLine
                End If
            End Using
        End If
    End Sub
End Class
