' A modal picker that lets the user choose either a mobile phone part, optionally limited to one
' plan, or a single stock item of a given phone. Each shared Search function calls a Prepare
' overload to set the session and mode, shows the dialog, and on OK turns the chosen key back into
' an object from that same session through its ByRef argument. Data loads when the form is shown
' and again whenever a filter checkbox changes, through an asynchronous XPView. A version counter
' discards results from superseded loads. Double-clicking a row stores its key and closes with OK,
' but a stock row is first checked against pending changes in the unit of work chain.
Imports DevExpress.XtraEditors
Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering
Imports Belnorex.Data.Objects
Imports Belnorex.Data
Imports Belnorex.Extensions


Public Class frmSaleMobileContractPhoneSelect
	Inherits xUi.BaseForm
#Region "Properties"
    ''' <summary>
    ''' One lazily created instance is reused by every Search call, so its fields outlive each
    ''' showing and Prepare must set the mode again each time.
    ''' </summary>
    Private Shared fInstance As frmSaleMobileContractPhoneSelect
    Public Shared ReadOnly Property Instance As frmSaleMobileContractPhoneSelect
        Get
            If fInstance Is Nothing Then fInstance = New frmSaleMobileContractPhoneSelect()
            Return fInstance
        End Get
    End Property
    ''' <summary>
    ''' Holds the key of the chosen row: a StockItem ID in stock mode and a Part ID otherwise. The
    ''' Search functions read it only after OK.
    ''' </summary>
    Private fSelectedId As Object

    Public ReadOnly Property SelectedId As Object
            Get
                Return fSelectedId
            End Get
        End Property
Private fPhoneStockPart As Part
        Private fPhoneStockSelect As Boolean = False
        Private fPhonePlan As MobilePlan
        ''' <summary>
        ''' Incremented on each LoadData call. The async callback compares it with its own captured
        ''' copy, so only the newest load may replace the grid data.
        ''' </summary>
        Private fLoadVersion As Integer


        ''' <summary>
        ''' Switches the columns between the two modes. Stock mode shows location, serial, sold,
        ''' unavailable and the stock panel, while part mode shows stock count, cost and sell price.
        ''' </summary>
        Public Property PhoneStockSelect As Boolean
            Get
                Return fPhoneStockSelect
            End Get
            Set(value As Boolean)
                fPhoneStockSelect = value
                colStockCount.visible = Not fPhoneStockSelect
                colStockLocation.Visible = fPhoneStockSelect
                colSerial.Visible = fPhoneStockSelect
                colCost.visible = Not fPhoneStockSelect
                colSold.visible = fPhoneStockSelect
                colSell.visible = Not fPhoneStockSelect

                colUnavailable.visible = fPhoneStockSelect
                pnlStock.visible = fPhoneStockSelect
            End Set
        End Property
#End Region
	Public Sub New()
		MyBase.New()
		InitializeComponent()
		IconSvg = Resources.Images.MobileSvg
	End Sub
	''' <summary>
	''' Part-list mode with no plan filter. This relies on FormClosing having cleared the plan and
	''' part from any earlier showing.
	''' </summary>
	Public Sub Prepare(ByVal Session As IBelnorexSession)
		MyBase.Session = Session
        PhoneStockSelect = False
    End Sub

	Public Sub Prepare(ByVal Session As IBelnorexSession, ByVal PhonePlan As MobilePlan)
        MyBase.Session = Session
        PhoneStockSelect = False
        fPhonePlan = PhonePlan
    End Sub

	Public Sub Prepare(Session As IBelnorexSession, Phone As Part)
		MyBase.Session = Session
        PhoneStockSelect = True
		fPhoneStockPart = Phone
	End Sub

	''' <summary>
	''' Builds a fresh view for the current mode and filters, then loads it off the UI thread. The
	''' grid's data source changes only when the callback sees that this is still the latest load.
	''' </summary>
	Private Sub LoadData()
        fLoadVersion += 1
        Dim iLoadVersion = fLoadVersion
        Dim iPhoneView As DevExpress.Xpo.XPView
        ' Stock mode lists the stock items of the one part passed to Prepare.
        If PhoneStockSelect Then
            iPhoneView = Session.GetView(Of StockItem)( _
                                New BinaryOperator(StockItem.Fields.Part.ID, New OperandValue(fPhoneStockPart.ID), BinaryOperatorType.Equal), False, False, False)
            ' Unless sold stock is requested, only items not yet attached to a mobile contract are
            ' listed.
            If Not chkSoldStock.Checked Then
                iPhoneView.Criteria = iPhoneView.Criteria _
                                      .AddWith(New UnaryOperator(UnaryOperatorType.IsNull, StockItem.Fields.MobileContract), GroupOperatorType.And)
            End If

            iPhoneView.AddProperty(StockItem.Fields.ID.PropertyName)

            colPhone.Bind(StockItem.Fields.Part.Description, xUtils.BindType.Default)
            colStockLocation.Bind(StockItem.Fields.StockLocation.FullTitle, xUtils.BindType.Default)
            colSerial.Bind(StockItem.Fields.SerialNumber, xUtils.BindType.Default)
            colSold.Bind(StockItem.Fields.MobileContract.Sale.ID, xUtils.BindType.Default)
            colUnavailable.Bind(StockItem.Fields.IsUnavailable, xUtils.BindType.Default)

            grdvPhone.PreviewFieldName = StockItem.Fields.Comment.PropertyName
        Else
            ' Typed as a null CriteriaOperator so that, with no plan, the And below drops this
            ' operand and filters on the two part flags alone.
            Dim iPlanCriteria = DirectCast(Nothing, CriteriaOperator)
            If fPhonePlan IsNot Nothing Then
                ' Keeps parts whose plan availability collection contains an entry for the chosen
                ' plan's ID.
                iPlanCriteria = New ContainsOperator(Part.Fields.PhonePlans, New BinaryOperator(MobilePlanPhoneAvailability.Fields.Plan.ID, _
                                    New OperandValue(fPhonePlan.ID), BinaryOperatorType.Equal))
            End If
            iPhoneView = Session.GetView(Of Part)(CriteriaOperator.And( _
                New BinaryOperator(Part.Fields.IsMobilePhone, New OperandValue(True), BinaryOperatorType.Equal), _
                New BinaryOperator(Part.Fields.IsMobilePhonePlanAvailable, New OperandValue(True), BinaryOperatorType.Equal), _
                iPlanCriteria), False, False, False)
            iPhoneView.AddProperty(Part.Fields.Code.PropertyName)
            iPhoneView.AddProperty(Part.Fields.ID.PropertyName)

            ' StockCount counts the part's stock items that have no contract and are not flagged
            ' unavailable. For example, 5 items with 2 on contracts and 1 unavailable give 3.
            iPhoneView.Properties.Add(New ViewProperty("StockCount", SortDirection.None, _
                            New AggregateOperand(Part.Fields.StockItems, Part.Fields.ID, Aggregate.Count, _
                            CriteriaOperator.And(New UnaryOperator(UnaryOperatorType.IsNull, StockItem.Fields.MobileContract), _
                                            New UnaryOperator(UnaryOperatorType.Not, _
                                                    New BinaryOperator(StockItem.Fields.IsUnavailable, New OperandValue(True), BinaryOperatorType.Equal)))), False, True))

            colPhone.Bind(Part.Fields.Description, xUtils.BindType.Default)
            colStockCount.Bind(New OperandProperty("StockCount"), xUtils.BindType.Default)
            colCost.Bind(Part.Fields.UnitCostPrice, xUtils.BindType.Default)
            colSell.Bind(Part.Fields.UnitSellPrice, xUtils.BindType.Default)

        End If

		' Every visible column needs its field in the view. StockCount is skipped because it
		' already exists as the aggregate property above.
		For Each iColumn As DevExpress.XtraGrid.Columns.GridColumn In grdvPhone.Columns
            If iColumn.Visible And iColumn.FieldName <> "StockCount" Then
                iPhoneView.AddProperty(iColumn.FieldName)
            End If
        Next

        iPhoneView.LoadAsync(Sub(result As System.Collections.ICollection(), ex As System.Exception)
            ' The dialog may have closed before the load finished, and its controls must not be
            ' touched then.
            If IsDisposed Or Disposing Then Return
            ' A newer load has started since this one, so this result is thrown away and its view
            ' is released.
            If iLoadVersion <> fLoadVersion Then
                iPhoneView.Dispose()
                Return
            End If

            If ex IsNot Nothing Then
                XtraMessageBox.Show(String.Concat("An error occurred while loading data: ", ex.Message))
            Else
                ' The old view is kept until the new one is bound, then disposed, so the grid
                ' never points at a disposed source.
                Dim _PreviousGridDataSource = DirectCast(grdPhone.DataSource, XPView)
				grdPhone.DataSource = iPhoneView

				If _PreviousGridDataSource IsNot Nothing Then
                    _PreviousGridDataSource.Dispose()
                End If
                grdvPhone.BestFitColumns()
            End If
        End Sub)
    End Sub
    ''' <summary>
    ''' Returns True and sets PhonePlaceHolder only when the user confirmed a row. On cancel the
    ''' ByRef argument is left as it was.
    ''' </summary>
    Public Shared Function SearchPhone(ByVal Session As IBelnorexSession, ByRef PhonePlaceHolder As Part, ByVal PhoneSearch As String) As Boolean
        Dim iPhoneSelect = Instance
        Call iPhoneSelect.Prepare(Session)
        If iPhoneSelect.ShowDialog() = DialogResult.Ok Then
            PhonePlaceHolder = Session.GetObjectByKey(Of Part)(iPhoneSelect.SelectedId)
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Same as SearchPhone, but only parts available on the given plan are offered.
    ''' </summary>
    Public Shared Function SearchPhoneWithinPhonePlan(ByVal Session As IBelnorexSession, ByRef PhonePlaceHolder As Part, ByVal PhonePlan As MobilePlan) As Boolean
        Dim iPhoneSelect = Instance
        Call iPhoneSelect.Prepare(Session, PhonePlan)
        If iPhoneSelect.ShowDialog() = DialogResult.Ok Then
            PhonePlaceHolder = Session.GetObjectByKey(Of Part)(iPhoneSelect.SelectedId)
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Stock mode. The result is the specific StockItem picked for the given phone part.
    ''' </summary>
    Public Shared Function SearchPhoneStock(ByVal Session As IBelnorexSession, ByRef StockItemPlaceHolder As StockItem, ByVal Phone As Part) As Boolean
		Dim iPhoneSelect = Instance
        Call iPhoneSelect.Prepare(Session, Phone)
        If iPhoneSelect.ShowDialog() = DialogResult.Ok Then
            StockItemPlaceHolder = Session.GetObjectByKey(Of StockItem)(iPhoneSelect.SelectedId)
            Return True
        Else
            Return False
        End If
    End Function
    Private Sub frmSaleMobileContractPhoneSelect_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Loading waits until the form is shown, so the mode and filters set by Prepare are in
        ' place.
        LoadData()
    End Sub

    Private Sub frmSaleMobileContractPhoneSelect_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Clearing these stops a plan or part from a previous search carrying into the next use of
        ' the shared instance.
        fPhonePlan = Nothing
	    fPhoneStockPart = Nothing
	End Sub

    ''' <summary>
    ''' Looks for a pending, unsaved change in this unit of work that already links the same stock
    ''' item to a contract. For a nested unit of work it repeats the check up the Parent chain until
    ''' it reaches a plain UnitOfWork.
    ''' </summary>
    Private Function IsStockAssignedWithinTransaction(ByVal StockItemToCheckId As Integer, ByVal Session As UnitOfWork) As Boolean
        Dim iStockItemToCheck = Session.GetObjectByKey(Of StockItem)(StockItemToCheckId)
        For Each iChangedObject As BaseObject In Session.GetObjectsToSave
            If TypeOf (iChangedObject) Is StockItem Then
                Dim iChangedStockItem = DirectCast(iChangedObject, StockItem)
                If iChangedStockItem.ID = iStockItemToCheck.ID AndAlso iChangedStockItem.MobileContract IsNot Nothing Then
                    Return True
                End If
            End If
        Next
        If TypeOf Session Is NestedUnitOfWork Then
            Return IsStockAssignedWithinTransaction(StockItemToCheckId, DirectCast(DirectCast(Session, NestedUnitOfWork).Parent, UnitOfWork))
        End If
        Return False
    End Function

	Private Sub SelectCurrentRow()
		' In stock mode the selection can be refused. The dialog then stays open and no
		' DialogResult is set.
		If fPhoneStockSelect Then
            fSelectedId = DirectCast(grdvPhone.GetFocusedRow(), ViewRecord).Item(StockItem.Fields.ID)
		    'Verification that stock isn't in another transaction in the same unit of work. This stops the availability being lost
		    'when phone is partly selected twice
            If IsStockAssignedWithinTransaction(CInt(fSelectedId), Session) Then
                XtraMessageBox.Show("This has already been assigned to this sale", "Cannot select this part")
                Exit Sub
            End If
        Else
            fSelectedId = DirectCast(grdvPhone.GetFocusedRow(), ViewRecord).Item(Part.Fields.ID)
        End If
		DialogResult = DialogResult.Ok
	End Sub

	Private Sub grdvPhone_RowCellClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles grdvPhone.RowCellClick
		' Only double clicks on data rows select; group rows and single clicks are ignored.
		If grdvPhone.IsDataRow(e.RowHandle) And e.Clicks > 1 Then SelectCurrentRow()
	End Sub

	Private Sub chkSoldStock_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSoldStock.CheckedChanged
		' The sold column only matters when contracted stock is listed, and the reload brings
		' those rows in or out.
		colSold.Visible = chkSoldStock.Checked
		LoadData()
	End Sub
	
	Private Sub chkUnavailable_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkUnavailable.CheckedChanged
		' Shows the unavailable flag and the row comment preview, then reloads the grid.
		colUnavailable.Visible = chkUnavailable.Checked
		grdvPhone.OptionsView.ShowPreview = chkUnavailable.Checked
		LoadData()
	End Sub

End Class
