' Partial form code for a sale record: it binds the sale's child collections to grids whenever the
' shown item changes, fills the lookup and tree editors, and handles the ribbon and button
' commands. These commands approve, complete, archive and link the sale, and create or delete its
' install job. `Form_ItemChanged` runs first for each loaded sale and wires every grid to `Sale`.
' The command handlers then change `Sale` through `Workflow.Sales` or directly. Most handlers end
' with `UpdateGUI` so the ribbon and editors reflect the new state.
Imports System.ComponentModel
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports Belnorex.Actions
Imports Belnorex.Communication.Services
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.Resources
Imports Belnorex.Security
Imports Belnorex.xUi
Partial Public Class frmSale
    Inherits BaseDetailForm
    Implements IAttachmentCollectionProvider

#Region "Fields"

#End Region

#Region "Controls"

#End Region

    ''' <summary>
    ''' Runs each time the form's item changes and rebinds every grid and display to the current
    ''' `Sale`; with no sale loaded it does nothing.
    ''' </summary>
    Protected Sub Form_ItemChanged() Handles Me.ItemChanged
        If (Sale Is Nothing) Then
            Return
        End If

        ' Makes the dealer-assignment collection displayable using the sales person and dealer
        ' field display names before the grid is bound to it further down.
        Sale.DealerAssignments.EnsureDisplayable(SaleDealerAssignment.Fields.SalePerson.DisplayName, SaleDealerAssignment.Fields.Dealer.DisplayName)

        SetupQuoteTools()
        ' Refreshes `SitesCollection` first because the vendor service qualification grid receives
        ' it as its site list a few lines below.
        UpdateSitesCollection()

        GridAttachment1.DetailItem = Sale
        BelnorexGridVendorServiceQualification1.Collection = Sale.VendorServiceQualifications
        BelnorexGridVendorServiceQualification1.SiteCollection = SitesCollection

        gridReportingAssignment.Collection = Sale.ReportingAssignments
        gridCallplan.Collection = Sale.Callplans
        gridMobile.Collection = Sale.MobileContracts

        ' When the form was opened as a new sale for a given client, the action's data is the
        ' client's key. The entity is loaded and set as both the client and the bill-to client.
        ' Any alert note on that client is shown straight away.
        If OpenActions.Exists(Of ActionNewWithClient) Then
            Dim client = Session.GetObjectByKey(Of Entity)(OpenActions.Get(Of ActionNewWithClient).Data)
            Sale.Client = client
            Sale.ClientToBill = client
            If Sale.Client IsNot Nothing AndAlso Not String.IsNullOrEmpty(Sale.Client.AlertNote) Then
                XtraMessageBox.Show(Sale.Client.AlertNote, "Client Alert Note", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

        ' Taken after the client is applied, so the remembered status is the one the sale had when
        ' this item was loaded.
        OriginalStatus = Sale.Status

        PritetroLinkEdit1.EditValue = Sale.Client
        ClientDisplay.Client = Sale.Client
        ClientDisplay.Session = Session
        grdMaterial.Collection = Sale.Materials

        GridSaleNotes.Collection = Sale.Notes

        gcDealerAssignment.DataSource = Sale.DealerAssignments
        gridTasks.Collection = Sale.Data

        ' Payment and commission grids are only given a collection when the current user has view
        ' access; otherwise they stay unbound.
        If SecuritySystem.Structure.SupplierCommissionPayment.Access.View.Allowed(Session.UserId) Then
            gridSupplierPayments.Collection = Sale.SupplierCommissionPayments
        End If

        If SecuritySystem.Structure.DealerPayment.Access.View.Allowed(Session.UserId) Then
            gridDealerPayments.Collection = Sale.DealerPayments
        End If


        If SecuritySystem.Structure.SaleCommission.Access.View.Allowed(Session.UserId) Then
            gridSaleCommission.Collection = Sale.SaleCommissions
        End If

        If SecuritySystem.Structure.VendorServiceCommission.Access.View.Allowed(Session.UserId) Then
            gridVendorCommission.Collection = Sale.VendorCommissions
            ' Check selection is registered only inside the permission branch, so it exists only
            ' when the vendor commission grid is bound.
            gridVendorCommission.Info.RegisterGridCheckSelection()
        End If
        SetupDealerAssignmentGrid()

        SetupClientNotes()
        SetupJobNotes()

        ' Both the vendor service grid and the financials grid share the same `VendorServices`
        ' collection, so edits in one show in the other.
        gridVendorService.Collection = Sale.VendorServices
        gridFinancials.Collection = Sale.VendorServices

        ' The detail tab is the default. An incoming view action below may switch to the notes or
        ' attachments tab instead.
        tabgroupMain.SelectedTabPage = lgDetail

        ' Only acts when the view action carries numeric data, which is passed on as the id of the
        ' note or attachment to bring into view.
        If OpenActions.Exists(Of ActionView) AndAlso OpenActions.Get(Of ActionView).Data IsNot Nothing AndAlso IsNumeric(OpenActions.Get(Of ActionView).Data) Then
            Select Case OpenActions.Get(Of ActionView).ItemType
                Case ActionView.ItemTypeEnum.Notes

                    GridSaleNotes.MakeNoteVisible(OpenActions.Get(Of ActionView).Data)
                    tabgroupMain.SelectedTabPage = tabNotesSale

                Case ActionView.ItemTypeEnum.Attachment

                    GridAttachment1.MakeAttachmentVisible(OpenActions.Get(Of ActionView).Data)
                    tabgroupMain.SelectedTabPage = tabAttachments

                Case ActionView.ItemTypeEnum.Client

            End Select
        End If

    End Sub


    ''' <summary>
    ''' Builds the window title from the sale ID and the client's trading name. For example, saved
    ''' sale 1042 with trading name T gives "1042 T". A new sale with no client, or one whose client
    ''' has an empty trading name, gives "No Client" without an ID.
    ''' </summary>
    Protected Overrides Function GetTitle() As String
        Return If(Sale.IsNew, String.Empty, $"{Sale.ID} ") & If(Sale.Client IsNot Nothing AndAlso Not String.IsNullOrEmpty(Sale.Client.TradingName), Sale.Client.TradingName, "No Client")
    End Function

    Protected Overrides Sub SetupLookups()

        tlLeadSource.Properties.ImageCollapsed = Images.ArrowLeft16
        tlLeadSource.Properties.ImageExpanded = Images.ArrowDown16
        tlLeadSource.Properties.ImageChild = Images.Status16
        tlLeadSource.Properties.AllowParentSelection = True


        ' Lead sources are loaded with their `Details` member prefetched. The tree editor can then
        ' expand child entries without loading each one separately. Parent nodes are made
        ' selectable as well as leaves.
        Dim leadSources = Session.GetCollection(Of LeadSource)(Nothing, False, Nothing, False, False)
        Session.This.PreFetch(leadSources, Session.This.GetClassInfo(Of LeadSource).GetMember(NameOf(LeadSource.Details)), leadSources)

        tlLeadSource.Properties.DataSource = leadSources.Cast(Of ITreeListItem).ToList


        ' Product groups get the same prefetch and tree editor setup as lead sources.
        Dim productGroups = Session.GetCollection(Of ProductGroup)(Nothing, False, Nothing, False, False)
        Session.This.PreFetch(productGroups, Session.This.GetClassInfo(Of ProductGroup).GetMember(NameOf(ProductGroup.Details)), productGroups)
        tlProductGroup.Properties.ImageCollapsed = Images.ArrowLeft16
        tlProductGroup.Properties.ImageExpanded = Images.ArrowDown16
        tlProductGroup.Properties.ImageChild = Images.Status16
        tlProductGroup.Properties.AllowParentSelection = True

        tlProductGroup.Properties.DataSource = productGroups.Cast(Of ITreeListItem).ToList


        SetupLookupEditAsync(Of SaleConfidenceLevelEnum)(luConfidence, Nothing, False, False, False)
        SetupLookupEditAsync(Of SaleClosureExpectationEnum)(luExpectation, Nothing, False, False, False)

        SetupFinanceLookup()
        SetupLookupEditAsync(Of User)(luDealerManager, Nothing, False, True, False)

        SetupLookupEditAsync(Of User)(luProjectCoordinator, Nothing, False, True, False)

        SetupLookupEditAsync(Of User)(luProjectManager, Nothing, False, True, False)

        SetupLookupEditAsync(Of User)(luTechnicalManager, Nothing, False, True, False)


        SetupLookupEditAsync(Of SaleDealerAssignmentDealType)(luDealType, Nothing, False, True, False)

        SetupLookupEditAsync(Of Sale.SaleCommissionPaymentStatusEnum)(luCommissionPaymentStatus, Nothing, False, False, False)
        SetupLookupEditAsync(Of SalePaymentStatus)(luStatusPayment, Nothing, False, False, False)
        SetupLookupEditAsync(Of Dealer)(luDealer, Nothing, False, False, False)
        SetupLookupEditAsync(Of User)(luSalePerson, Nothing, False, False, False)
        SetupLookupEditAsync(Of SaleDealerAssignmentDealType)(rluDealType, Nothing, False, False, False)

        ' Builds the status tree in one dictionary by giving category nodes the negated category
        ' ID as key and statuses their own positive ID, so both kinds fit in one key space. For
        ' example, status 5 in category 3 adds node -3 once (passed 0 in the slot where statuses
        ' pass -catID) and node 5 carrying -3. A status with no category gets catID 0 and carries
        ' 0.
        Dim dict As New Dictionary(Of Integer, TreeStatusInfo)
        tluStatus.Properties.ImageCollapsed = Images.ArrowLeft16
        tluStatus.Properties.ImageExpanded = Images.ArrowDown16
        tluStatus.Properties.ImageChild = Images.Status16
        Dim statuses = Session.GetCollection(Of SaleStatus)(Nothing, False, Nothing, False, False)
        ' Statuses are sorted by their `Order` field before the loop, so they are added in that
        ' order.
        statuses.Sorting.Add(New DevExpress.Xpo.SortProperty(SaleStatus.Fields.Order, DevExpress.Xpo.DB.SortingDirection.Ascending))
        For Each status In statuses
            Dim catID = 0
            If status.Category IsNot Nothing Then
                catID = status.Category.ID
            End If
            ' A category node is added only the first time one of its statuses is met; later
            ' statuses of the same category reuse it.
            If status.Category IsNot Nothing AndAlso Not dict.ContainsKey(-catID) Then
                dict.Add(-catID, New TreeStatusInfo(-catID, status.Category.Title, status.Category.Title, status.Category.Order, 0, False))
            End If
            dict.Add(status.ID, New TreeStatusInfo(status.ID, status.Title, status.DisplayName, status.Order, -catID, False))

        Next

        tluStatus.Properties.DataSource = New List(Of ITreeListItem)(dict.Values.ToList)

    End Sub

    Private Sub BillToDisplay_ClientChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnAddQualification_ItemClick(sender As Object, e As ItemClickEventArgs)

        UpdateSitesCollection()

    End Sub

    ''' <summary>
    ''' Toggles approval. Unapproving needs confirmation and a reason, and closing the reason box or
    ''' entering an empty reason stops without changes. Approving needs confirmation only, and the
    ''' message warns that approval may lock the sale. `UpdateGUI` runs afterwards whichever path
    ''' was taken, including cancel.
    ''' </summary>
    Private Sub btnApproveSale_ItemClick(sender As Object, e As ItemClickEventArgs)
        If Sale.IsApproved Then
            If XtraMessageBox.Show($"Sale will be unapproved, during this process all current changes will be saved and the Sales Person and Sales Managers will be notified{Environment.NewLine}{Environment.NewLine}Do you wish to continue?", "Unapprove Sale", MessageBoxButtons.YesNoCancel) = DialogResult.Yes Then
                Dim reason As String = XtraInputBoxHelper.ShowMemo("Reason", "Please enter a reason why you are unapproving this sale", "")
                If reason Is Nothing OrElse String.IsNullOrEmpty(reason) Then Return
                Workflow.Sales.UnapproveSale(Sale, reason)
            End If
        Else
            If XtraMessageBox.Show($"Sale will be approved, during this process the all current changes will be saved and Sale Managers will be notified{Environment.NewLine}{Environment.NewLine}Depending on your security access this may lock the sale not allowing you to make any further changes, please ensure all data is correct before continuing{Environment.NewLine}{Environment.NewLine}Do you wish to continue?", "Complete Sale?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
                Workflow.Sales.ApproveSale(Sale)
            End If
        End If

        UpdateGUI()
    End Sub

    ''' <summary>
    ''' Toggles completion. When uncompleting, a cancelled reason box (Nothing) shows an error. An
    ''' empty reason quietly skips the workflow call and the GUI refresh.
    ''' </summary>
    Private Sub btnCompleteSale_ItemClick(sender As Object, e As ItemClickEventArgs)
        If Sale.IsCompleted Then
            If XtraMessageBox.Show($"Sale will be uncompleted, during this process all current changes will be saved and Sales Managers will be notified{Environment.NewLine}{Environment.NewLine}Do you wish to continue?", "Uncomplete Sale", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation) = DialogResult.Yes Then

                Dim reason As String = XtraInputBoxHelper.ShowMemo("Reason", "Please enter a reason why you are uncompleting this sale", "")
                If reason Is Nothing Then
                    XtraMessageBox.Show("Cannot continue, you are required to enter a reason to be able to uncomplete the sale", "Reason Required", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End If
                If Not String.IsNullOrEmpty(reason) Then
                    Workflow.Sales.UncompleteSale(Sale, reason)
                    UpdateGUI()
                End If
            End If
        Else


            ' Problems are collected in `sb`; only a non-empty text blocks completion and is shown
            ' to the user.
            Dim sb = String.Empty

            If Not String.IsNullOrEmpty(sb) Then
                sb = $"Cannot complete sale as there are problems with this sale{Environment.NewLine}{Environment.NewLine}{sb}{Environment.NewLine}Cannot continue until you resolve the above errors"
                XtraMessageBox.Show(sb, "Sale not correct", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If


            If (XtraMessageBox.Show($"Sale will be completed, during this process the all current changes will be saved and Sale Managers will be notified{Environment.NewLine}{Environment.NewLine}Depending on your security access this may lock the sale not allowing you to make any further changes, please ensure all data is correct before continuing{Environment.NewLine}{Environment.NewLine}Do you wish to continue?", "Complete Sale?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation) = DialogResult.Yes) Then
                Workflow.Sales.CompleteSale(Sale)
                UpdateGUI()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the sale by setting its archive flag and committing, not by deleting the record.
    ''' </summary>
    Private Sub btnDeleteSale_ItemClick(sender As Object, e As ItemClickEventArgs)
        If (XtraMessageBox.Show("Are you sure you wish to remove this sale?", "Remove Sale?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = DialogResult.Yes) Then

            ' Both values are read while `DetailItem` is still set, because it is cleared below
            ' before they are used to refresh the recent-items list.
            Dim isActivityObject = TypeOf DetailItem Is IActivitiesObject AndAlso DefaultFormHandler.Handler.RecentItemHandlers.ContainsKey(DetailItemType)
            Dim itemType = DetailItemType()

            ' The error provider and control bindings are detached before the sale is changed and
            ' the item is cleared.
            baseErrorProvider.DataSource = Nothing
            Me.UnbindControls()

            Sale.IsRecordArchived = True
            Session.CommitChanges()

            ' Set before `DetailItem` is cleared and the form closes, so closing is not treated as
            ' leaving unsaved edits.
            IgnoreChangesOnClose = True
            DetailItem = Nothing

            If isActivityObject Then
                ' The recent-items reload is started without waiting, so closing the form is not
                ' delayed by it.
                DefaultFormHandler.Handler.RecentItemHandlers(itemType).ReloadRecentItems().DoNotAwait()
            End If

            Close()
        End If
    End Sub


    ''' <summary>
    ''' Opens the linked project's own detail form by ID; with no project linked, the click is
    ''' ignored.
    ''' </summary>
    Private Sub btneProjectNumber_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles btneProjectNumber.ButtonClick
        If Sale.Project IsNot Nothing Then
            DefaultFormHandler.Handler.OpenDetailForm(Of Project)(Sale.Project.ID, Nothing)
        End If
    End Sub

    Private Sub btneSaleJobNumber_ButtonClick(sender As Object, e As ButtonPressedEventArgs)
        If Sale.InstallJob IsNot Nothing Then
            DefaultFormHandler.Handler.OpenDetailForm(Of Job)(Sale.InstallJob.ID, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' With no install job this creates one from the sale; with an existing job it offers to delete
    ''' it.
    ''' </summary>
    Private Sub btnInstallJob_ItemClick(sender As Object, e As ItemClickEventArgs)

        If Sale.InstallJob Is Nothing Then
            If XtraMessageBox.Show($"Create a Job for Service to Install the system?{Environment.NewLine}{Environment.NewLine}This will link the Materials between both the Sale and Job and provide Service with pricing and sale commments", "Create Sale Job?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' Layout is suspended while the job is built. The `Finally` block resumes it on
                ' every exit, including the early returns for a missing client or sale type.
                SuspendLayout()
                Try
                    Dim installJob As New Job(Session)

                    If Sale.Client Is Nothing Then
                        XtraMessageBox.Show("You require a client before proceeding")
                        Return
                    End If

                    If Sale.Category Is Nothing Then
                        XtraMessageBox.Show("You require a sale type before proceeding")
                        Return
                    End If

                    ' The job is billed to the sale's bill-to client when one is set, otherwise to
                    ' the sale's client.
                    If Sale.ClientToBill IsNot Nothing Then
                        installJob.BillTo = Sale.ClientToBill
                    Else
                        installJob.BillTo = Sale.Client
                    End If
                    installJob.Client = Sale.Client
                    ' The job's category and status come from the sale type's configured job
                    ' category and job status.
                    installJob.Category = Sale.Category.SaleJobCategory
                    installJob.Status = Sale.Category.SaleJobStatus
                    installJob.Dealer = Sale.Dealer
                    installJob.Created = Now
                    ' Contact details for both contacts are copied once from the client at
                    ' creation time; later client edits do not reach the job.
                    installJob.ClientContact = installJob.Client.Contact1DisplayName
                    installJob.ClientPhone = installJob.Client.Contact1Phone
                    installJob.ClientAltPhone = installJob.Client.Contact1AltPhone
                    installJob.ClientFax = installJob.Client.Contact1Fax
                    installJob.ClientEmail = installJob.Client.Contact1Email

                    installJob.Client2Contact = installJob.Client.Contact2DisplayName
                    installJob.Client2Phone = installJob.Client.Contact2Phone
                    installJob.Client2AltPhone = installJob.Client.Contact2AltPhone
                    installJob.Client2Fax = installJob.Client.Contact2Fax
                    installJob.Client2Email = installJob.Client.Contact2Email

                    Sale.InstallJob = installJob

                    installJob.ClientReference = Sale.PONReference

                    If Sale.InstallDate.HasValue Then
                        installJob.RequiredBy = Sale.InstallDate.Value
                    End If
                    ' The job is saved before the form's `Save`, and its `ID` is then shown in the
                    ' message and used to open it.
                    installJob.Save(False, False, False)
                    Save()


                    If XtraMessageBox.Show($"Job {installJob.ID} Created{Environment.NewLine}{Environment.NewLine}Do you wish to open this new job now?", $"Install Job {installJob.ID} Created", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        DefaultFormHandler.Handler.OpenDetailForm(Of Job)(installJob.ID, Nothing)
                    End If

                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message, "Create Sale Job", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ResumeLayout(True)
                End Try

            End If
        Else
            Dim msg = "Are you sure you wish to delete this Job?"
            ' Job age is measured from `CreatedOn`. A job created 80 hours ago reaches the 72-hour
            ' mark and gets the stronger warning text; one created 10 hours ago gets the plain
            ' question.
            If TimeSpan.FromTicks(Now.Ticks - Sale.InstallJob.CreatedOn.Ticks).TotalHours >= 72 Then
                msg = "This job is older than 72 hours, are you sure you wish to delete this job?"
            End If
            If XtraMessageBox.Show(msg, "Delete Job", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning) = DialogResult.Yes Then
                Dim installJob = Sale.InstallJob
                ' The link is cleared before the job is deleted. Materials are then reloaded
                ' because, as the creation prompt says, they are linked between the sale and the
                ' job.
                Sale.InstallJob = Nothing
                installJob.Delete(True)
                Sale.Materials.Reload()
            End If
        End If
        UpdateGUI()
    End Sub

    Private Sub btnInvoiceSale_ItemClick(sender As Object, e As ItemClickEventArgs)

    End Sub

    Private Sub btnLockLeadSource_ItemClick(sender As Object, e As ItemClickEventArgs)


        UpdateGUI()
    End Sub

    ''' <summary>
    ''' Creates a project with this sale as its primary sale and titles it with the client's trading
    ''' name. A client is required because that title is read from it.
    ''' </summary>
    Private Sub btnNewProject_ItemClick(sender As Object, e As ItemClickEventArgs)
        If Sale.Client Is Nothing Then
            XtraMessageBox.Show("You require a client before proceeding")
            Return
        End If
        Dim project As New Project(Session)
        project.Sales.Add(Sale)
        project.PrimarySale = Sale
        project.Title = Sale.Client.TradingName
        project.CommencementDate = DateTime.Now


        XtraMessageBox.Show("New project has been created, this will not appear until the sale has been saved")
        UpdateGUI()
    End Sub

    ''' <summary>
    ''' The find dialog receives the configured server and this sale. Only an OK result refreshes
    ''' the GUI and then the figures.
    ''' </summary>
    Private Sub btnPRITETROLink_ItemClick(sender As Object, e As ItemClickEventArgs)
        ' A dealer is required before a PRITETRO link can be made.
        If Sale.Dealer IsNot Nothing Then
            Using pritetroFind = New frmPRITETROFind(Program.PritetroServer, Sale)
                If pritetroFind.ShowDialog() = DialogResult.OK Then
                    UpdateGUI()
                    UpdatePRITETROFigures()
                End If
            End Using
        Else
            XtraMessageBox.Show("There is no dealer assigned to this sale, please assign a dealer before linking the PRITETRO", "No Dealer Assigned")
        End If

    End Sub

    Private Sub btnPRITETROUpdate_ItemClick(sender As Object, e As ItemClickEventArgs)
        UpdatePRITETROFigures()
    End Sub

    ''' <summary>
    ''' Asks each call plan on the sale to recalculate its payment details; nothing else is
    ''' refreshed here.
    ''' </summary>
    Private Sub btnUpdateAgreementFigures_ItemClick(sender As Object, e As ItemClickEventArgs)
        For Each agreement In Sale.Callplans
            agreement.UpdatePaymentDetails()
        Next

    End Sub

    ''' <summary>
    ''' Writes the displayed client back to the sale only when it is a different object, so a
    ''' repeated event with the same client leaves `Sale.Client` untouched.
    ''' </summary>
    Private Sub ClientDisplay_ClientChanged(sender As Object, e As EventArgs) Handles ClientDisplay.ClientChanged
        If Sale.Client IsNot ClientDisplay.Client Then
            Sale.Client = ClientDisplay.Client
        End If
    End Sub


End Class
