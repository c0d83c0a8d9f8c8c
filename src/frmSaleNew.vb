' Guides the user through a wizard that builds one new Sale. The user picks an engagement type
' tile, a sale category, a dealer, a sale person and then an existing or new client, after which
' the sale is committed and can be opened. The lazily created NewSale lives in the form's
' UnitOfWork and gathers choices as pages are passed, and FinishNewSale reads the checked list
' items to fill in the rest before CommitChanges. A ClientForNewSale set by a constructor skips
' the dealer page and finishes once a sale person is checked. A RelatedSaleId copies the client
' and dealer assignments of an existing sale. Cancelling rolls back the session's transaction.
Imports System.ComponentModel

Imports Belnorex.Data.Objects
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList

Imports DevExpress.XtraEditors
Imports DevExpress.Xpo
Imports DevExpress.XtraLayout
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Data.Filtering
Imports Belnorex.Data
Imports DevExpress.Utils
Imports Belnorex.Extensions
Imports Belnorex.Resources

''' <summary>
''' The Session used throughout is inherited. The three-argument constructor can supply it, and
''' otherwise the load handler creates one before anything touches NewSale.
''' </summary>
Public Class frmSaleNew : Inherits Belnorex.xUi.BaseForm

    ''' <summary>
    ''' Defaults to True. When False, the sale is still committed and the form closed, but no detail
    ''' form is opened, so the caller reads NewSaleId instead.
    ''' </summary>
    Private fOpenSaleOnFinish As Boolean = True
    ''' <summary>
    ''' Zero means the ordinary path. A positive ID makes FinishNewSale copy the client and dealer
    ''' assignments of that existing sale and skip the dealer and person lists.
    ''' </summary>
    Private fRelatedSaleId As Integer
    Private EngagementTypes As DevExpress.Xpo.XPCollection(Of SaleEngagementType)
    Private fNewSale As Sale
    ''' <summary>
    ''' Created on first access in the form's Session, so Session must already be set, and the CType
    ''' requires it to be a UnitOfWork. Later accesses return the same object, so every page writes
    ''' into one sale.
    ''' </summary>
    Public ReadOnly Property NewSale As Sale
        Get
            If fNewSale Is Nothing Then
                fNewSale = New Sale(CType(Session, UnitOfWork))
            End If
            Return fNewSale
        End Get
    End Property

    ''' <summary>
    ''' Stays 0 until FinishNewSale commits. lst_KeyDown also reads it to tell whether the sale has
    ''' already been finished.
    ''' </summary>
    Private fNewSaleId As Integer = 0
    ''' <summary>
    ''' Runs before the first page is shown, so the session exists and the engagement tiles are
    ''' built before the engagement page needs them.
    ''' </summary>
    Private Sub frmSaleNew_Load(sender As Object, e As EventArgs) Handles Me.Load
        If (Session Is Nothing) Then
            Session = DataModule.CreateSession()
        End If

        SetupEngagementTypes()

        IconSvg = Images.SaleSvg.AddOverlay(OverlayTypeEnum.Add_Thin, ContentAlignment.BottomRight, 0.55)

        wizMain.FinishText = "Create Sale"
        ' With CheckOnClick off, clicking a row only selects it. An item is checked by its check
        ' box, by Enter in lst_KeyDown or by a double-click.
        lstCategory.CheckOnClick = False
        lstDealer.CheckOnClick = False
        lstSalePerson.CheckOnClick = False

        Me.groupDirect.Visible = True
        ' A related sale starts on the sale-type page, its last step.
        wizMain.SelectedPage = If(RelatedSaleId > 0, pageSaleType, pageEngagement)
    End Sub
    Private Sub SetupEngagementTypes()
        ' Loads every SaleEngagementType with no criteria. The two sort properties are added
        ' before the loop enumerates the collection: IsTelstra descending puts flagged types
        ' first, and IsP2P ascending puts non-P2P types before P2P ones within each group.
        EngagementTypes = Session.GetCollection(Of SaleEngagementType)(Nothing, False, Nothing, False, False)
        Me.EngagementTypes.Sorting.Add(New DevExpress.Xpo.SortProperty(CType(SaleEngagementType.Fields.IsTelstra, DevExpress.Data.Filtering.CriteriaOperator), DevExpress.Xpo.DB.SortingDirection.Descending))
        Me.EngagementTypes.Sorting.Add(New DevExpress.Xpo.SortProperty(CType(SaleEngagementType.Fields.IsP2P, DevExpress.Data.Filtering.CriteriaOperator), DevExpress.Xpo.DB.SortingDirection.Ascending))

        ' Each type becomes one wide tile with four elements: the title, a top-right "P2P" or
        ' "Direct" badge with its image, the description and a bottom-left logo element. The
        ' IsTelstra flag decides whether the tile joins groupTelstra or groupDirect.
        For Each EngagementType As SaleEngagementType In EngagementTypes
            Dim tile As TileItem = New TileItem()
            Dim tileItemElement1 As TileItemElement = New TileItemElement()
            Dim tileItemElement2 As TileItemElement = New TileItemElement()
            Dim tileItemElement3 As TileItemElement = New TileItemElement()
            Dim logoTile As TileItemElement = New TileItemElement()

            tileItemElement1.Text = EngagementType.Title
            If EngagementType.IsP2P Then
                tileItemElement2.AnchorAlignment = DevExpress.Utils.AnchorAlignment.TopRight
                tileItemElement2.ImageOptions.ImageAlignment = TileItemContentAlignment.BottomRight
                tileItemElement2.ImageOptions.SvgImage = Images.Tbsdp2pSvg
                tileItemElement2.Text = "P2P"
            Else
                tileItemElement2.AnchorAlignment = DevExpress.Utils.AnchorAlignment.TopRight
                tileItemElement2.ImageOptions.ImageAlignment = TileItemContentAlignment.BottomRight
                tileItemElement2.ImageOptions.SvgImage = Images.BraledorLogoSvg
                tileItemElement2.Text = "Direct"
            End If

            ' Anchoring to element 0 positions the description relative to the title element.
            tileItemElement3.AnchorElementIndex = 0
            tileItemElement3.Appearance.Normal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            tileItemElement3.Appearance.Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
            tileItemElement3.Appearance.Normal.Options.UseFont = True
            tileItemElement3.Appearance.Normal.Options.UseForeColor = True
            tileItemElement3.Text = EngagementType.Description

            If EngagementType.IsTelstra Then
                logoTile.ImageOptions.ImageAlignment = TileItemContentAlignment.BottomLeft
                logoTile.ImageOptions.SvgImage = Images.TelstraLogoSvg
                logoTile.Text = ""
                Me.groupTelstra.Items.Add(tile)
            Else
                logoTile.ImageOptions.ImageAlignment = TileItemContentAlignment.BottomLeft
                logoTile.ImageOptions.SvgImage = Nothing
                logoTile.Text = ""
                Me.groupDirect.Items.Add(tile)
            End If

            tile.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.False
            tile.Elements.Add(tileItemElement1)
            tile.Elements.Add(tileItemElement2)
            tile.Elements.Add(tileItemElement3)
            tile.Elements.Add(logoTile)
            ' Id and Name come from the type's ID so tiles stay distinct. Tag holds the object
            ' itself, which tcEngagement_ItemClick copies into NewSale.EngagementType.
            tile.Id = EngagementType.ID
            tile.ItemSize = TileItemSize.Wide
            tile.Name = "tile" & EngagementType.ID.ToString
            tile.Tag = EngagementType
        Next

        ' Hides the direct group when every type went to groupTelstra.
        Me.groupDirect.Visible = Me.groupDirect.Items.Count > 0
    End Sub

    ''' <summary>
    ''' Starts a new Entity in the same UnitOfWork and makes it the sale's client, with its dealer
    ''' preset from the checked dealer (Nothing if none is checked). It then hands the client to
    ''' editClient and switches to pageNewClient. The client is saved only when FinishNewSale
    ''' commits the unit of work.
    ''' </summary>
    Private Sub CreateClientButton_Click(Sender As Object, e As EventArgs)
        Me.wizMain.ShowBusyOverlay(False)
        Me.NewSale.Client = New Entity(CType(Session, UnitOfWork))
        Me.NewSale.Client.Dealer = GetSelectedDealer()
        Me.editClient.Client = Me.NewSale.Client
        Me.wizMain.SelectedPage = Me.pageNewClient

        Me.wizMain.HideBusyOverlay()
    End Sub

    ''' <summary>
    ''' Picking a client with a positive ID finishes the sale at once. Otherwise Finish stays
    ''' disabled on the client page.
    ''' </summary>
    Private Sub BelnorexClientSelect1_ClientSelected(sender As Object, clientId As Integer) Handles BelnorexClientSelect1.ClientSelected
        If BelnorexClientSelect1.SelectedClientID > 0 Then
            pageClient.AllowFinish = True
            FinishNewSale()
        Else
            pageClient.AllowFinish = False
        End If
    End Sub

    ''' <summary>
    ''' Runs for each page to choose its buttons. Pages that hide Next, such as the sale-type and
    ''' engagement pages, are advanced by tile clicks instead.
    ''' </summary>
    Private Sub WizardControl1_CustomizeCommandButtons(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.CustomizeCommandButtonsEventArgs) Handles wizMain.CustomizeCommandButtons
        If e.Page Is pageSaleType AndAlso (RelatedSaleId > 0) Then
            e.NextButton.Visible = False
            e.FinishButton.Visible = True
        End If

        ' With a preset client, the sale-person page is the last one, so it offers Finish instead
        ' of Next.
        If e.Page Is pageSalePerson AndAlso (ClientForNewSale > 0) Then
            e.NextButton.Visible = False
            e.FinishButton.Visible = True
        End If

        If (e.Page Is pageClient Or e.Page Is pageNewClient) Then
            ' Keeps the same gap between CreateClientButton and Finish as between Finish and
            ' Cancel. For example, Cancel at X=500, Finish at X=415 and 75 wide give offset
            ' 500-75-415=10, so an 80-wide button goes to X=415-10-80=325.
            Dim offset = ((e.CancelButton.Location.X - e.FinishButton.Size.Width) - e.FinishButton.Location.X)
            Me.CreateClientButton.Location = New Point(e.FinishButton.Location.X - offset - Me.CreateClientButton.Size.Width, e.FinishButton.Location.Y)
            e.NextButton.Visible = False
            e.FinishButton.Visible = True

        End If

        If e.Page Is pageSaleType Then
            e.NextButton.Visible = False
        End If

        If e.Page Is pageEngagement Then
            e.NextButton.Visible = False
        End If

        ' The New Client button is shown on the client search page only, not while the new client
        ' is being edited.
        If e.Page Is pageClient Then
            Me.CreateClientButton.Visible = True
        Else
            Me.CreateClientButton.Visible = False
        End If
    End Sub

    Private Sub WizardControl1_FinishClick(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles wizMain.FinishClick
        FinishNewSale()
    End Sub
    ''' <summary>
    ''' Fills the remaining parts of NewSale, commits, records the ID, optionally opens the sale and
    ''' closes the form. The client is read from the selector only on pageClient without a preset
    ''' client. On pageNewClient it was set by CreateClientButton_Click, and a preset client was
    ''' loaded in SelectedPageChanged.
    ''' </summary>
    Private Sub FinishNewSale()

        wizMain.ShowBusyOverlay(False)

        If (ClientForNewSale <= 0) Then
            If (wizMain.SelectedPage Is pageClient) Then
                NewSale.Client = Session.GetObjectByKey(Of Entity)(BelnorexClientSelect1.SelectedClientID)
            End If
        End If

        ' Nothing when no category is checked.
        NewSale.Category = GetSelectedCategory()
        ' A related sale takes the client and the dealer assignments of its source, the primary one first.
        If RelatedSaleId > 0 Then
            Dim related = Session.GetObjectByKey(Of Sale)(RelatedSaleId)
            NewSale.Client = related.Client
            For Each assignment In related.DealerAssignments.OrderByDescending(Function(a) a.IsPrimary).ToList()
                ' The three-argument call carries each source assignment's percent over unchanged.
                NewSale.AssignDealer(assignment.Dealer, assignment.SalePerson, assignment.AssignmentPercent)
            Next
        Else
            ' Ordinary path: one assignment from the checked dealer and sale person, either of
            ' which may be Nothing if nothing is checked.
            NewSale.AssignDealer(GetSelectedDealer(), GetSelectedSalePerson())
        End If

        ' Saves the sale, any client created on pageNewClient and every other change held by this
        ' unit of work in one commit.
        Session.CommitChanges()

        ' Read after the commit, when the saved sale's key is available.
        fNewSaleId = NewSale.ID

        If Me.OpenSaleOnFinish Then
            Belnorex.xUi.DefaultFormHandler.Handler.OpenDetailForm(Of Sale)(NewSale.ID, Nothing)
        End If
        wizMain.HideBusyOverlay()
        Me.Close()

    End Sub
    ''' <summary>
    ''' Returns 0 when the wizard was cancelled or closed before a sale was committed.
    ''' </summary>
    Public ReadOnly Property NewSaleId As Integer
        Get
            Return fNewSaleId
        End Get
    End Property

    ''' <summary>
    ''' With a preset client, the dealer comes from the client loaded in SelectedPageChanged, so
    ''' that load must have happened first. Otherwise it returns the ID field of the first checked
    ''' dealer row, which is the only one because the list is kept to a single check. It returns -1
    ''' when nothing is checked.
    ''' </summary>
    Private Function GetSelectedDealerId() As Integer
        Dim SelectedDealerId As Integer
        If ClientForNewSale > 0 Then
            SelectedDealerId = NewSale.Client.Dealer.ID
        Else
            If Me.lstDealer.CheckedItems.Count() = 0 Then
                SelectedDealerId = -1
            Else
                SelectedDealerId = CType(CType(Me.lstDealer.CheckedItems(0), ViewRecord)(Belnorex.Data.Objects.Dealer.Fields.ID), Integer)
            End If
        End If
        Return SelectedDealerId
    End Function
    ''' <summary>
    ''' Same pattern for the sale person list: the ID of the single checked user row, or -1.
    ''' </summary>
    Private Function GetSelectedSalePersonID() As Integer
        Dim SelectedSalePersonID As Integer
        If Me.lstSalePerson.CheckedItems.Count() = 0 Then
            SelectedSalePersonID = -1
        Else
            SelectedSalePersonID = CType(CType(Me.lstSalePerson.CheckedItems(0), ViewRecord)(Belnorex.Data.Objects.User.Fields.ID), Integer)
        End If
        Return SelectedSalePersonID
    End Function
    ''' <summary>
    ''' The category list is bound to SaleCategory objects rather than view rows, so the checked
    ''' item is cast directly.
    ''' </summary>
    Private Function GetSelectedCategory() As SaleCategory
        Dim SelectedCategory As SaleCategory

        If Me.lstCategory.CheckedItems.Count() = 0 Then
            SelectedCategory = Nothing
        Else
            SelectedCategory = TryCast(Me.lstCategory.CheckedItems(0), SaleCategory)
        End If

        Return SelectedCategory
    End Function
    ''' <summary>
    ''' Turns the -1 "none" marker into Nothing. Otherwise it loads the dealer from the session by
    ''' key.
    ''' </summary>
    Private Function GetSelectedDealer() As Data.Objects.Dealer
        Dim SelectedDealer As Data.Objects.Dealer

        If GetSelectedDealerId() = -1 Then
            SelectedDealer = Nothing
        Else
            SelectedDealer = Session.GetObjectByKey(Of Data.Objects.Dealer)(GetSelectedDealerId())
        End If

        Return SelectedDealer

    End Function
    ''' <summary>
    ''' Turns the -1 "none" marker into Nothing. Otherwise it loads the user from the session by
    ''' key.
    ''' </summary>
    Private Function GetSelectedSalePerson() As Data.Objects.User
        Dim SelectedSalesPerson As Data.Objects.User

        If GetSelectedSalePersonID() = -1 Then
            SelectedSalesPerson = Nothing
        Else
            SelectedSalesPerson = Session.GetObjectByKey(Of Data.Objects.User)(GetSelectedSalePersonID())
        End If

        Return SelectedSalesPerson

    End Function

#Region "WizPages"
    ''' <summary>
    ''' Dealer whose sale persons are currently bound. The initial -1 differs from any selected
    ''' dealer, so the first visit to the sale-person page loads the list.
    ''' </summary>
    Private currentLoadedSalePersonDealerID As Integer = -1
    ''' <summary>
    ''' -1 means no preset client. The constructors that take a clientId set it, and a positive
    ''' value changes the page flow and the finishing rules.
    ''' </summary>
    Private ClientForNewSale As Integer = -1
    ''' <summary>
    ''' Does nothing without a selected dealer. It remembers the checked person's ID before the list
    ''' is replaced, so the same person can be checked again if they belong to the new dealer. The
    ''' old view is unbound before it is disposed.
    ''' </summary>
    Public Sub LoadSalePersons()
        If GetSelectedDealerId() <> -1 Then
            Dim xselectedSalesPersonId As Integer = GetSelectedSalePersonID()
            Me.currentLoadedSalePersonDealerID = GetSelectedDealerId()
            lstSalePerson.ShowBusyOverlay(True)
            If (Me.lstSalePerson.DataSource IsNot Nothing) Then
                Dim oldView As XPView = TryCast(Me.lstSalePerson.DataSource, XPView)
                Me.lstSalePerson.DataSource = Nothing
                oldView.Dispose()
            End If
            ' Only users whose Dealer.ID equals the selected dealer are fetched, with just the
            ' three columns the list needs.
            Dim view As XPView = Session.GetView(Of Data.Objects.User)(New BinaryOperator(Belnorex.Data.Objects.User.Fields.Dealer.ID, GetSelectedDealerId(), BinaryOperatorType.Equal), False, False, False)
            With Belnorex.Data.Objects.User.Fields
                view.AddProperty(.ID)
                view.AddProperty(.Fullname)
                view.AddProperty(.Position)
            End With

            ' The list is bound only in the callback, once loading has finished. Errors are shown
            ' in a message box, and the overlay is hidden in both cases.
            view.LoadAsync(Sub(result, ex)
                               If ex Is Nothing Then
                                   Me.lstSalePerson.DataSource = view
                                   If xselectedSalesPersonId > 0 Then
                                       For Each s As ViewRecord In view
                                           If CType(s(Belnorex.Data.Objects.User.Fields.ID), Integer) = xselectedSalesPersonId Then
                                               Me.lstSalePerson.SetItemChecked(Me.lstSalePerson.FindItem(s), True)
                                           End If
                                       Next
                                   End If
                               Else
                                   XtraMessageBox.Show(String.Concat("An error occurred while loading data: ", ex.Message))
                               End If
                               Me.lstSalePerson.HideBusyOverlay()
                           End Sub
                           )
        End If

    End Sub

    ''' <summary>
    ''' Runs on every page change. The category list is rebound each time to the chosen engagement
    ''' type's categories; before a type is chosen, the null-conditional gives Nothing.
    ''' </summary>
    Private Async Sub WizardControl1_SelectedPageChanged(sender As Object, e As DevExpress.XtraWizard.WizardPageChangedEventArgs) Handles wizMain.SelectedPageChanged
        Me.ShowBusyOverlay(False)
        lstCategory.DataSource = NewSale.EngagementType?.SaleCategories
        lstCategory.IncrementalSearch = True

        ' The dealer view is built once, on the first page change. A preset client is loaded here
        ' too, which GetSelectedDealerId relies on later.
        If (lstDealer.DataSource Is Nothing) Then
            If ClientForNewSale > 0 Then
                NewSale.Client = Session.GetObjectByKey(Of Data.Objects.Entity)(ClientForNewSale)
            End If
            Dim tdealer As XPView = Session.GetView(Of Data.Objects.Dealer)(Nothing, False, False, False)
            With Belnorex.Data.Objects.Dealer.Fields
                tdealer.AddProperty(.ID)
                tdealer.AddProperty(.TradingName)
                tdealer.AddProperty(.Address)
            End With
            tdealer.Sorting.Add(New DevExpress.Xpo.SortProperty(Belnorex.Data.Objects.Dealer.Fields.TradingName, DevExpress.Xpo.DB.SortingDirection.Ascending))
            ' Reading Count makes the view load its rows before it is bound.
            Dim x As Integer = tdealer.Count
            lstDealer.DataSource = tdealer
        End If

        pageEngagement.AllowBack = False
        ' The engagement page is the first page, so it has no Back button.
        wizMain.ShowBackButton = Not (e.Page Is pageEngagement)
        ' On the three list pages, focus goes to the search box with its text selected, so typing
        ' replaces the previous filter.
        Dim f As Control = Nothing
        If e.Page Is pageSaleCategory Then
            f = txtSearchType
        ElseIf e.Page Is pageDealer Then
            f = txtSearchDealer
        ElseIf e.Page Is pageSalePerson Then
            f = txtSearchSalesPerson
        End If

        If f IsNot Nothing Then
            ActiveControl = f
            TryCast(f, TextEdit).SelectAll()
        End If
        ' Next and Finish stay off until lstSalePerson_ItemCheck sees a checked person.
        If e.Page Is pageSalePerson Then
            If lstSalePerson.CheckedItems.Count = 0 Then
                pageSalePerson.AllowFinish = False
                pageSalePerson.AllowNext = False
            End If
        End If
        If e.Page Is pageClient Then
            ActiveControl = BelnorexClientSelect1
            ' The client search is limited to clients of the selected dealer. With no dealer
            ' selected, the ID compared is -1.
            BelnorexClientSelect1.AdditionalCriteria = CType(Belnorex.Data.Objects.Entity.Fields.Dealer.ID = GetSelectedDealerId().ToOperandValue, CriteriaOperator) 'dealer id
        ElseIf e.Page Is pageNewClient Then
            ActiveControl = editClient
        End If

        Me.HideBusyOverlay()
    End Sub

    ''' <summary>
    ''' Refuses to uncheck the only checked item (a NewValue of 0 is CheckState.Unchecked), so once
    ''' a choice is made one item always stays checked.
    ''' </summary>
    Private Sub lst_ItemChecking(sender As Object, e As ItemCheckingEventArgs) Handles lstCategory.ItemChecking, lstDealer.ItemChecking, lstSalePerson.ItemChecking
        If CType(sender, CheckedListBoxControl).CheckedItems.Count = 1 Then
            If e.NewValue = 0 Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' When an item becomes checked, every other item is unchecked, so at most one item is checked.
    ''' Unchecking leaves the list alone.
    ''' </summary>
    Private Sub EnsureSingleItemCheck(ListBox As CheckedListBoxControl, e As ItemCheckEventArgs)
        If e.State = CheckState.Checked Then
            For i As Integer = 0 To ListBox.ItemCount - 1
                ListBox.SetItemChecked(i, i = e.Index)
            Next
        End If
    End Sub
    Private Sub lstDealer_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles lstDealer.ItemCheck
        EnsureSingleItemCheck(lstDealer, e)
        If lstDealer.CheckedItems.Count > 0 Then
            pageDealer.AllowNext = True
        Else
            pageDealer.AllowNext = False
        End If
    End Sub
    Private Sub lstCategory_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles lstCategory.ItemCheck
        EnsureSingleItemCheck(lstCategory, e)
        If lstCategory.CheckedItems.Count > 0 Then
            pageSaleCategory.AllowNext = True
        Else
            pageSaleCategory.AllowNext = False
        End If
    End Sub
    ''' <summary>
    ''' With a preset client, checking a person finishes the sale immediately. Otherwise it only
    ''' enables Next.
    ''' </summary>
    Private Sub lstSalePerson_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles lstSalePerson.ItemCheck
        EnsureSingleItemCheck(lstSalePerson, e)
        If lstSalePerson.CheckedItems.Count > 0 Then
            If ClientForNewSale > 0 Then
                pageSalePerson.AllowFinish = True
                FinishNewSale()
            Else
                pageSalePerson.AllowNext = True
            End If

        Else
            pageSalePerson.AllowNext = False
        End If

    End Sub
    ''' <summary>
    ''' Before the dealer page opens, it is skipped when a client is preset, because the dealer
    ''' comes from the client. It is also skipped when exactly one dealer exists, after checking
    ''' that dealer. The cast relies on SelectedPageChanged having bound the dealer view on the
    ''' first page change.
    ''' </summary>
    Private Sub WizardControl1_SelectedPageChanging(sender As Object, e As DevExpress.XtraWizard.WizardPageChangingEventArgs) Handles wizMain.SelectedPageChanging
        If e.Page Is Me.pageDealer Then
            If ClientForNewSale > 0 Then
                e.Page = Me.pageSalePerson
            ElseIf DirectCast(lstDealer.DataSource, XPView).Count = 1 Then
                lstDealer.SetItemChecked(0, True)
                e.Page = Me.pageSalePerson
            End If
        End If

        ' Reloads the people only when the dealer changed. For example, after dealer 7 is loaded,
        ' going back and picking dealer 9 gives 7 <> 9 and a reload, while returning with dealer 7
        ' keeps the loaded list.
        If e.Page Is Me.pageSalePerson Then
            If Me.currentLoadedSalePersonDealerID <> GetSelectedDealerId() Then LoadSalePersons()
        End If

    End Sub
    ''' <summary>
    ''' Up, Down or Enter in a search box moves focus to the list on the current page, so the
    ''' keyboard can continue from the filter into the results.
    ''' </summary>
    Private Sub txt_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles txtSearchSalesPerson.PreviewKeyDown, txtSearchType.PreviewKeyDown, txtSearchDealer.PreviewKeyDown
        Dim candidate As DevExpress.XtraEditors.CheckedListBoxControl = Nothing

        If Me.wizMain.SelectedPage Is Me.pageSaleCategory Then
            candidate = lstCategory
        ElseIf Me.wizMain.SelectedPage Is Me.pageDealer Then
            candidate = lstDealer
        ElseIf Me.wizMain.SelectedPage Is Me.pageSalePerson Then
            candidate = lstSalePerson
        End If

        If candidate IsNot Nothing Then
            If e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Return Then
                Me.ActiveControl = candidate
            End If
        End If

    End Sub
    ''' <summary>
    ''' Filters the dealer view to trading names containing the typed text. Empty text clears the
    ''' filter.
    ''' </summary>
    Private Sub txtSearchDealer_EditValueChanged(sender As Object, e As EventArgs) Handles txtSearchDealer.EditValueChanged
        If Me.lstDealer.DataSource IsNot Nothing AndAlso TypeOf Me.lstDealer.DataSource Is XPView Then

            Dim xview As XPView = CType(Me.lstDealer.DataSource, XPView)
            If String.IsNullOrEmpty(Me.txtSearchDealer.EditValue) Then
                xview.Filter = Nothing
            Else
                xview.Filter = New FunctionOperator(FunctionOperatorType.Contains, {Belnorex.Data.Objects.Dealer.Fields.TradingName, New OperandValue(Me.txtSearchDealer.EditValue.ToString())})
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filters the sale person view to full names containing the typed text. Empty text clears the
    ''' filter.
    ''' </summary>
    Private Sub txtSearchSalesPerson_EditValueChanged(sender As Object, e As EventArgs) Handles txtSearchSalesPerson.EditValueChanged
        If Me.lstSalePerson.DataSource IsNot Nothing AndAlso TypeOf Me.lstSalePerson.DataSource Is XPView Then

            Dim xview As XPView = CType(Me.lstSalePerson.DataSource, XPView)
            If String.IsNullOrEmpty(Me.txtSearchSalesPerson.EditValue) Then
                xview.Filter = Nothing
            Else
                xview.Filter = New FunctionOperator(FunctionOperatorType.Contains, {Belnorex.Data.Objects.User.Fields.Fullname, New OperandValue(Me.txtSearchSalesPerson.EditValue.ToString())})
            End If
        End If
    End Sub
    ''' <summary>
    ''' The category source is an XPBaseCollection rather than an XPView, so the type check and cast
    ''' differ from the other two filters.
    ''' </summary>
    Private Sub txtSearchType_EditValueChanged(sender As Object, e As EventArgs) Handles txtSearchType.EditValueChanged
        If Me.lstCategory.DataSource IsNot Nothing AndAlso TypeOf Me.lstCategory.DataSource Is XPBaseCollection Then

            Dim xview As XPBaseCollection = CType(Me.lstCategory.DataSource, XPBaseCollection)
            If String.IsNullOrEmpty(Me.txtSearchType.EditValue) Then
                xview.Filter = Nothing
            Else
                xview.Filter = New FunctionOperator(FunctionOperatorType.Contains, {Belnorex.Data.Objects.SaleCategory.Fields.Title, New OperandValue(Me.txtSearchType.EditValue.ToString())})
            End If
        End If
    End Sub

    Private Sub txtSearchSalesPerson_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearchSalesPerson.KeyDown
    End Sub

    Private Sub txtSearchType_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearchType.KeyDown
    End Sub

    Private Sub txtSearchDealer_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearchDealer.KeyDown
    End Sub

    ''' <summary>
    ''' Enter checks the selected row. The Count is used as a Boolean, so any non-zero count counts
    ''' as True. Escape returns focus to the list's search box with its text selected.
    ''' </summary>
    Private Sub lst_KeyDown(sender As Object, e As KeyEventArgs) Handles lstSalePerson.KeyDown, lstDealer.KeyDown, lstCategory.KeyDown
        Dim lst As CheckedListBoxControl = sender
        If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Return Then
            lst.SetItemChecked(lst.SelectedIndex, True)
            ' Checking a sale person with a preset client has already finished the sale in
            ' lstSalePerson_ItemCheck, which sets fNewSaleId; it is not finished again.
            If lst.CheckedItems.Count() AndAlso fNewSaleId = 0 Then
                ' The final pages finish the sale; every other page advances one step.
                If (wizMain.SelectedPage Is pageSalePerson AndAlso ClientForNewSale > 0) OrElse (wizMain.SelectedPage Is pageClient OrElse wizMain.SelectedPage Is pageNewClient) Then
                    FinishNewSale()
                Else
                    wizMain.SetNextPage()
                End If

            End If

        End If
        If e.KeyCode = Keys.Escape Then
            Dim nextControlToBeFocused As TextEdit = Nothing
            If sender Is lstCategory Then
                nextControlToBeFocused = txtSearchType
            ElseIf sender Is lstDealer Then
                nextControlToBeFocused = txtSearchDealer
            ElseIf sender Is lstSalePerson Then
                nextControlToBeFocused = txtSearchSalesPerson
            End If
            If nextControlToBeFocused IsNot Nothing Then
                Me.ActiveControl = nextControlToBeFocused
                nextControlToBeFocused.SelectAll()

            End If

        End If
    End Sub
    Private Sub editClient_ValidatedStateChanged(sender As Object, e As EventArgs) Handles editClient.ValidatedStateChanged
        Me.pageNewClient.AllowFinish = editClient.IsValidated
    End Sub

#End Region

#Region "Sale Type"
    Private Sub tcSaleType_ItemClick(sender As Object, e As TileItemEventArgs) Handles tcSaleType.ItemClick
        If e.Item Is tileOpportunity Then
            wizMain.SetNextPage()
        ElseIf e.Item Is tileSale Then
            wizMain.SetNextPage()
        End If
    End Sub

    Private Sub tcEngagement_ItemClick(sender As Object, e As TileItemEventArgs) Handles tcEngagement.ItemClick
        If e.Item.Tag IsNot Nothing Then
            NewSale.EngagementType = CType(e.Item.Tag, SaleEngagementType)
            wizMain.SetNextPage()
        End If
    End Sub
#End Region

#Region "Form Handling"
    ''' <summary>
    ''' A double-click checks the row, clears the other checks and advances, so one gesture both
    ''' chooses and moves on.
    ''' </summary>
    Private Sub lstCategory_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lstCategory.MouseDoubleClick, lstDealer.MouseDoubleClick, lstSalePerson.MouseDoubleClick
        Dim lst As CheckedListBoxControl = sender
        lst.SetItemChecked(lst.SelectedIndex, True)

        EnsureSingleItemCheck(lst, New ItemCheckEventArgs(lst.SelectedIndex, CheckState.Checked))

        wizMain.SetNextPage()
    End Sub
    ''' <summary>
    ''' Nothing has been committed yet, so rolling back discards the new sale and any new client,
    ''' and NewSaleId stays 0.
    ''' </summary>
    Private Sub wizMain_CancelClick(sender As Object, e As CancelEventArgs) Handles wizMain.CancelClick
        Session.This.RollbackTransaction()
        Me.Close()
    End Sub

    Private fCreateClientButton As DevExpress.XtraWizard.WizardButton
    ''' <summary>
    ''' The button is created once, attached to wizMain and hidden. CustomizeCommandButtons
    ''' positions it and shows it only on the client page. Because creation happens once, the Click
    ''' handler is attached once.
    ''' </summary>
    Public ReadOnly Property CreateClientButton() As DevExpress.XtraWizard.WizardButton
        Get
            If Me.fCreateClientButton Is Nothing Then
                Me.fCreateClientButton = New DevExpress.XtraWizard.WizardButton(Me.wizMain)
                Me.fCreateClientButton.Visible = False
                Me.fCreateClientButton.SetText("New Client")
                Me.fCreateClientButton.ToolTip = "You must search for your client first before creating a new list"
                Me.fCreateClientButton.TabIndex = 2
                AddHandler Me.fCreateClientButton.Click, AddressOf Me.CreateClientButton_Click
            End If
            Return Me.fCreateClientButton
        End Get
    End Property

    Private Sub frmSaleNew_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        Me.Unbind()
    End Sub

#End Region

    ''' <summary>
    ''' Read in FinishNewSale, so it can be set any time before the sale is finished.
    ''' </summary>
    Public Property OpenSaleOnFinish As Boolean
        Get
            Return fOpenSaleOnFinish
        End Get
        Set(value As Boolean)
            fOpenSaleOnFinish = value
        End Set
    End Property
    ''' <summary>
    ''' Must be set before the form loads, because the load handler picks the starting page from it.
    ''' </summary>
    Public Property RelatedSaleId As Integer
        Get
            Return fRelatedSaleId
        End Get
        Set(value As Integer)
            fRelatedSaleId = value
        End Set
    End Property


    ''' <summary>
    ''' No preset client: the full page flow is used, and the load handler creates the session.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        IconSvg = Images.SaleSvg.AddOverlay(OverlayTypeEnum.Add_Thin, ContentAlignment.BottomRight, 0.55)
    End Sub

    ''' <summary>
    ''' Presets the client: the dealer page is skipped, the client's dealer is used, and checking a
    ''' sale person finishes the sale.
    ''' </summary>
    Public Sub New(clientId As Integer)

        ' This call is required by the designer.
        InitializeComponent()
        ClientForNewSale = clientId
        ' Add any initialization after the InitializeComponent() call.
        IconSvg = Images.SaleSvg.AddOverlay(OverlayTypeEnum.Add_Thin, ContentAlignment.BottomRight, 0.55)
    End Sub
    ''' <summary>
    ''' Uses the caller's UnitOfWork, so the new sale is created and committed there, and the load
    ''' handler does not create another session.
    ''' </summary>
    Public Sub New(clientId As Integer, Session As UnitOfWork, OpenSaleOnFinish As Boolean)

        ' This call is required by the designer.
        InitializeComponent()
        Me.Session = Session
        ClientForNewSale = clientId
        Me.OpenSaleOnFinish = OpenSaleOnFinish
        ' Add any initialization after the InitializeComponent() call.
        IconSvg = Images.SaleSvg.AddOverlay(OverlayTypeEnum.Add_Thin, ContentAlignment.BottomRight, 0.55)
    End Sub

End Class
