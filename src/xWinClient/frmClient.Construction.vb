' Builds the client detail form: the constructor sets up a sales toolbar, a sales grid and its
' default column layout, and Load adds the merge/delete and vCard buttons. Later handlers manage
' linked sites and parent clients, spam flags on contact fields, business-register lookups and
' sale row styling. The Client property wraps DetailItem, and every handler reads the current
' record through it. Linked clients are edited in a flyout against a nested unit of work, so those
' edits stay apart from the main session until committed. The default-view handler must be
' attached before LoadUserDefaultView runs, because that call can raise it.
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraBars.ToolTips
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Drawing
Imports System.IO
Imports System.Net.Mail
Imports DevExpress.Data.Filtering
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Belnorex.Data.Objects
Imports DevExpress.XtraTab
Imports DevExpress.XtraPrinting
Imports Belnorex.Diag
Imports Belnorex.xUi
Imports Belnorex.Communication
Imports Belnorex.xUtils
Imports Belnorex.Extensions
Imports DevExpress.XtraLayout
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.Data
Imports Belnorex.Actions
Imports Belnorex.Resources
Imports Belnorex.Security
Imports DevExpress.XtraBars.Docking2010.Views.WindowsUI
Imports DevExpress.XtraRichEdit
Imports DevExpress.Office.PInvoke
Imports DevExpress.Pdf
Imports Belnorex.Licensing
Imports Belnorex.Mapping
Imports Belnorex.Outlook

Namespace xWinClient
Partial Public Class frmClient
    Inherits BaseDetailForm

    ''' <summary>
    ''' Guards the sales Reload button. It is True while LoadData is awaited, so repeated clicks
    ''' during a load return at once instead of starting overlapping queries.
    ''' </summary>
    Dim IsLoading As Boolean = False
    Sub New(ID As Object, Optional OpenActions As FormActionCollection = Nothing)
        MyBase.New(ID, OpenActions)

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        IconSvg = Images.EntitySvg
        ' The header takes the client colour, lightened by 50 through the Lighter extension.
        HeaderColor = Colors.Client.Lighter(50)
        layMain.Dock = DockStyle.Fill
        tabgroupMain.SelectedTabPage = tabInfo


        ' This bar hosts the Reload and New buttons. It is also handed to gridCustomisation, which
        ' adds its own view controls to the same bar.
        barSale = CreateBarForStandaloneDock("client", dockClient)

        btnSaleReload = AddToolbarButton(Of BarButtonItem)(barSale)
        btnSaleReload.Show("Reload", Images.RefreshSvg)
        AddHandler btnSaleReload.ItemClick, Async Sub(o, e)
                                                If IsLoading Then Exit Sub
                                                IsLoading = True
                                                ' Loads sales where this client is the buyer, or
                                                ' where any vendor service names this client as its
                                                ' site. Client.ID is requested as an extra field so
                                                ' gvSale_RowStyle can compare each row's client with
                                                ' this one.
                                                Await GridDataHelper.LoadData(gcSale, Session, GetType(Sale), _
                                                                              Sale.Fields.Client.ID = Client.ID Or _
                                                                              Sale.Fields.VendorServices.Contains(VendorService.Fields.Site.ID = Client.ID), _
                                                                              Nothing, New FieldNameCollection From {Sale.Fields.Client.ID}, False)
                                                IsLoading = False
                                            End Sub
        btnSaleNew = AddToolbarButton(Of BarButtonItem)(barSale)
        btnSaleNew.Show("New", Images.AddSvg)
        AddHandler btnSaleNew.ItemClick, Sub(o, e)
                                             ' Saving first persists the current edits before a
                                             ' sale form is opened for this client or one of its
                                             ' sites.
                                             Save()

                                             Dim s As Entity = Client
                                             ' With no sites, the client itself is used. Otherwise
                                             ' the lookup offers the client plus every entity
                                             ' whose parent is this client, and a cancelled lookup
                                             ' (Nothing) aborts.
                                             If Client.Sites.Count > 0 Then
                                                 s = XtraInputBoxHelper.ShowLookup(Of Entity)("Multiple Sites", "Select which site to create sale for?", Client.ID, Session, _
                                                                                              CriteriaOperator.Or(Entity.Fields.ID = Client.ID, _
                                                                                                                  Entity.Fields.ParentEntity.ID = Client.ID))

                                                 If s Is Nothing Then Exit Sub
                                             End If
                                             ' A street, suburb and postcode are all required. If
                                             ' any one is empty, the user is sent to the Contact
                                             ' Details tab and no sale form opens.
                                             If String.IsNullOrEmpty(s.Street) Or String.IsNullOrEmpty(s.Suburb) Or String.IsNullOrEmpty(s.PostCode) Then
                                                 XtraMessageBox.Show("Selected Site does not have an address (in Contact Details), please enter an address before proceeding")
                                                 tabgroupMain.SelectedTabPage = tabContactDetails
                                                 Exit Sub
                                             End If

                                             ' The chosen entity's ID is passed in the object
                                             ' array given to the new-sale form.
                                             DefaultFormHandler.Handler.OpenForm(Of frmSaleNew)(True, Nothing, , New Object() {s.ID})

                                         End Sub
        GridDataHelper.EnableOpenRecordOnRowDoubleClick(gcSale, GetType(Sale))

        gridCustomisation = New GridCustomisationHelper
        ' The layout key joins the form name and the grid view name, so each grid on each form
        ' keeps its own saved view.
        gridCustomisation.Attach(GetType(Sale), Name & gvSale.Name, gvSale, barSale)

        ' Supplies the columns used when no user view has been saved. The ID is sorted descending,
        ' so newer sales come first, and submitted commissions get a Sum summary.
        AddHandler gridCustomisation.LoadDefaultView, Sub(o, e)
                                                          gridCustomisation.AddColumn(Sale.Fields.ID, ColumnSortOrder.Descending, 1)
                                                          gridCustomisation.AddColumn(Sale.Fields.SaleDate)
                                                          gridCustomisation.AddColumn(Sale.Fields.Age)
                                                          gridCustomisation.AddColumn(Sale.Fields.Category.Title)
                                                          gridCustomisation.AddColumn(Sale.Fields.Status.Title)
                                                          gridCustomisation.AddColumn(Sale.Fields.IsCompleted)
                                                          gridCustomisation.AddColumn(Sale.Fields.IsApproved)
                                                          gridCustomisation.AddColumn(Sale.Fields.TotalSaleCommissionsSubmitted, SummaryItemType.Sum)
                                                          gridCustomisation.AddColumn(Sale.Fields.SubmissionDate)
                                                          gridCustomisation.AddColumn(Sale.Fields.ProvisionedDate)
                                                      End Sub
        ' Called after the LoadDefaultView handler is attached, so a fallback layout exists when
        ' the user has no saved view.
        gridCustomisation.LoadUserDefaultView()

    End Sub

    ''' <summary>
    ''' The setter ignores Nothing, so DetailItem can never be cleared through this property.
    ''' </summary>
    Public Property Client As Entity
        Get
            Return DetailItem
        End Get
        Set(ByVal value As Entity)
            If Not value Is Nothing Then
                DetailItem = value
            End If
        End Set
    End Property


    Private Sub frmClient_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The merge/delete button is only added when the security structure allows the current
        ' user to merge clients.
        If SecuritySystem.[Structure].Client.Merge.Allowed(Session.UserId) Then
            AddMainButton(btnMergeClient)
            btnMergeClient.Show("Merge/Delete Client", Images.RemoveSvg)
            Dim stt As New SuperToolTip()
            stt.Items.Add(New ToolTipItem() With {.Text = "This delete the client but will prompt to move all notes/jobs/sales/assets etc across to another client and delete this client"})
            btnMergeClient.SuperTip = stt
            AddHandler btnMergeClient.ItemClick, Sub(menu, args)

                                                     ' An unsaved client has no stored related data to
                                                     ' move, so merging is refused.
                                                     If Client.IsNew Then
                                                         XtraMessageBox.Show("You cannot delete a new client, please save first", "Cannot Delete", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) : Return
                                                     End If
                                                     ' When another user holds the lock, LockObject is
                                                     ' tried first. The same condition is then checked
                                                     ' again, and if the lock is still held elsewhere the
                                                     ' merge is stopped.
                                                     If Client.LockedBy IsNot Nothing AndAlso Client.LockedBy.ID <> Session.UserId Then
                                                         LockObject()
                                                     End If
                                                     If Client.LockedBy IsNot Nothing AndAlso Client.LockedBy.ID <> Session.UserId Then
                                                         XtraMessageBox.Show("Currently the record is locked by someone else, you require full access to proceed with the delete", "Cannot Delete", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) : Return
                                                     End If
                                                     Using s As New frmSelectClient
                                                         s.Text = "Select client as target of related data"
                                                         If s.ShowDialog = DialogResult.OK Then

                                                             ' Only Yes proceeds. No and Cancel both leave the
                                                             ' form open and change nothing.
                                                             If XtraMessageBox.Show(String.Format("Are you sure you wish to transfer all related items from {0} (ID {1}) to {2} (ID {3})?{4}{5}This will only move items such as Jobs/Sales/Assets/Interests/Notes/RDA and not fields such as Phone/Address/Contact etc{6}{7}This will delete the current client you have open{8}{9}Are you sure you wish to continue? (this cannot be undone)", Client.TradingName, Client.ID, s.SelectedClientTradingName, s.SelectedClientID, Environment.NewLine, Environment.NewLine, Environment.NewLine, Environment.NewLine, Environment.NewLine, Environment.NewLine), "Confirm Merge", MessageBoxButtons.YesNoCancel) = DialogResult.Yes Then
                                                                 ' Pending changes are saved as the form closes. The
                                                                 ' ID is captured before Close so it is still
                                                                 ' available for MergeClient, which moves related
                                                                 ' data from this client to the selected target.
                                                                 AutoSaveChangesOnClose = True
                                                                 Dim id = Client.ID
                                                                 Close()
                                                                 CType(DefaultFormHandler.Handler, FormHandler).MergeClient(id, s.SelectedClientID)
                                                             End If
                                                         End If
                                                     End Using
                                                 End Sub
        End If

        ' Passing Nothing instead of a bar puts the vCard button on the form's own toolbar.
        btnvCard = AddToolbarButton(Of BarButtonItem)(Nothing)
        btnvCard.Show("Create Contact", "Contact")
        btnvCard.Item.SuperTip = New SuperToolTip
        btnvCard.Item.SuperTip.Items.Add("Creates a vCard and attempts to open it")
        AddHandler btnvCard.ItemClick, AddressOf btnvCard_ItemClick
    End Sub


    Private Sub lcgLinkedClient_CustomButtonClick(sender As Object, e As BaseButtonEventArgs) Handles lcgLinkedClient.CustomButtonClick
        ' The button Tag selects the action: quickadd creates a linked client, linksite attaches
        ' an existing client as a site, and linkparent attaches this client under an existing
        ' parent.
        Select Case e.Button.Properties.Tag
            Case "quickadd"
                ' The new client lives in a nested unit of work, so the flyout's Create can commit
                ' it or it can be dropped without touching the main session.
                Dim nested = Session.BeginNestedUnitOfWork
                Dim c As New Entity(nested)
                editClient.Client = c
                ' Sites are kept one level deep. If this client is already a site, the new client
                ' becomes its sibling under the same parent; otherwise it becomes a child of this
                ' client. In both cases it takes that parent's Dealer.
                If Client.ParentEntity IsNot Nothing Then
                    c.ParentEntity = Client.ParentEntity
                Else
                    c.ParentEntity = Client
                End If
                c.Dealer = c.ParentEntity.Dealer
                c.DisplayName = Client.DisplayName
                c.TradingName = Client.TradingName
                c.LegalName = Client.LegalName
                c.ACN = Client.ACN
                c.ABN = Client.ABN
                Dim r = XtraMessageBox.Show("Do you wish to copy address details to the new client?", "Copy Address Details", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                ' Cancel at either prompt leaves before the flyout is shown. Yes copies the group
                ' of fields, and No skips it but continues.
                If r = Windows.Forms.DialogResult.Cancel Then Exit Sub
                If r = Windows.Forms.DialogResult.Yes Then
                    c.Street = Client.Street
                    c.Street2 = Client.Street2
                    c.Suburb = Client.Suburb
                    c.State = Client.State
                    c.PostCode = Client.PostCode
                End If
                Dim r2 = XtraMessageBox.Show("Do you wish to copy contact details to the new client?", "Copy Contact Details", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                If r2 = Windows.Forms.DialogResult.Cancel Then Exit Sub
                If r2 = Windows.Forms.DialogResult.Yes Then
                    c.Contact1DisplayName = Client.Contact1DisplayName
                    c.Contact1Position = Client.Contact1Position
                    c.Contact1Phone = Client.Contact1Phone
                    c.Contact1AltPhone = Client.Contact1AltPhone
                    c.Contact1Email = Client.Contact1Email
                    c.Contact2DisplayName = Client.Contact2DisplayName
                    c.Contact2Position = Client.Contact2Position
                    c.Contact2Phone = Client.Contact2Phone
                    c.Contact2AltPhone = Client.Contact2AltPhone
                    c.Contact2Email = Client.Contact2Email
                End If
                ' The caption Create marks this as the add path; the edit path in
                ' rbteLinkAction_ButtonClick sets Save instead.
                FlyoutPanel1.OptionsButtonPanel.Buttons(0).Properties.Caption = "Create"
                FlyoutPanel1.ShowPopup()

            Case "linksite"
                Dim o = frmSelectClient.Search(True)
                ' Item1 of the search result is the chosen ID. Zero or below means nothing was
                ' picked.
                If o.Item1 > 0 Then
                    Dim e2 = Session.GetObjectByKey(Of Entity)(o.Item1)
                    ' An entity that already has a parent is refused. Otherwise it joins the Sites
                    ' of the top-level parent: this client's parent when this client is a site, or
                    ' this client itself.
                    If e2.ParentEntity IsNot Nothing Then
                        XtraMessageBox.Show("This is already linked") : Exit Sub
                    ElseIf Client.ParentEntity IsNot Nothing Then
                        Client.ParentEntity.Sites.Add(e2)
                    Else
                        Client.Sites.Add(e2)
                        UpdateGUI()
                    End If
                End If

            Case "linkparent"
                Dim o = frmSelectClient.Search(True)
                If o.Item1 > 0 Then
                    Dim e2 = Session.GetObjectByKey(Of Entity)(o.Item1)
                    ' A site cannot become a parent. Adding this client to the chosen entity's
                    ' Sites links the two, and the next lines read Client.ParentEntity to rebind
                    ' the linked-clients grid and the parent panel.
                    If e2.ParentEntity IsNot Nothing Then
                        XtraMessageBox.Show("This is a site and cannot be a parent") : Exit Sub
                    End If
                    e2.Sites.Add(Client)
                    gcLinkedClients.DataSource = Client.ParentEntity.Sites
                    clientParent.Client = Client.ParentEntity

                    UpdateGUI()
                End If

        End Select
    End Sub


    Private Sub MainPhoneEdit_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles MainPhoneEdit.ButtonClick,
        MainEmailEdit.ButtonClick, MainFaxEdit.ButtonClick,
        Contact1PhoneEdit.ButtonClick, Contact1AltPhoneEdit.ButtonClick, Contact1EmailEdit.ButtonClick, Contact1FaxEdit.ButtonClick,
        Contact2PhoneEdit.ButtonClick, Contact2AltPhoneEdit.ButtonClick, Contact2EmailEdit.ButtonClick, Contact2FaxEdit.ButtonClick,
        Contact3PhoneEdit.ButtonClick, Contact3AltPhoneEdit.ButtonClick, Contact3EmailEdit.ButtonClick, Contact3FaxEdit.ButtonClick

        ' The flag name is the editor's first bound field plus NoSPAM; for example, a field bound
        ' to Contact1Email maps to Contact1EmailNoSPAM. The action receives the negation of the
        ' current value, so the menu toggles it. Every editor listed must have at least one data
        ' binding.
        ShowSPAMMenu(sender, e, BarManager, New NoSPAMAction(CType(sender, BaseEdit).DataBindings(0).BindingMemberInfo.BindingField & "NoSPAM", Not Client.GetMemberValue(CType(sender, BaseEdit).DataBindings(0).BindingMemberInfo.BindingField & "NoSPAM")))

    End Sub



    Private Sub MyForm_ItemSaved() Handles Me.ItemSaved
        ' The sales tab stays hidden for an unsaved client and is shown after the first save that
        ' leaves the client no longer new.
        If Not Client.IsNew And tabSales.Visibility = LayoutVisibility.Never Then
            tabSales.Visibility = LayoutVisibility.Always
        End If
    End Sub


    Private Sub rbteLinkAction_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles rbteLinkAction.ButtonClick
        ' The action applies to the focused row of the linked-clients grid.
        Dim c = CType(gvLinkedClients.GetFocusedRow, Entity)
        If e.Button.Tag = "open" Then
            ' An unsaved linked client has no stored record to open, so the user is asked to save
            ' first.
            If c.IsNew Then
                XtraMessageBox.Show("This client has not been saved as yet, please save the file before trying to open it", "Cannot open new client till saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            DefaultFormHandler.Handler.OpenDetailForm(Of Entity)(c.ID)
        ElseIf e.Button.Tag = "edit" Then
            Dim nested = Session.BeginNestedUnitOfWork
            ' The client is edited through its copy in a fresh nested unit of work, so the
            ' flyout's changes stay separate from the main session until saved.
            editClient.Client = nested.GetObjectForThisSession(c)
            FlyoutPanel1.OptionsButtonPanel.Buttons(0).Properties.Caption = "Save"
            FlyoutPanel1.ShowPopup()
        End If

    End Sub


    Private Sub TradingNameEdit_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles TradingNameEdit.ButtonClick,
        LegalNameEdit.ButtonClick, ABNEdit.ButtonClick, ACNEdit.ButtonClick
        ' All four editors are handed to the search dialog whichever button was pressed, so a
        ' single lookup can fill the ABN, ACN, trading name and legal name together.
        Using s As New frmABRSearch(ABNEdit, ACNEdit, TradingNameEdit, LegalNameEdit)
            s.ShowDialog()
        End Using
    End Sub


    Private Sub gvSale_RowStyle(sender As Object, e As RowStyleEventArgs) Handles gvSale.RowStyle
        Try
            ' Invalid handles and rows that are not ViewRecords are skipped. The grid holds
            ' ViewRecords because LoadData loads a field list, not whole objects.
            If Not gvSale.IsValidRowHandle(e.RowHandle) Then Exit Sub
            Dim qv As DevExpress.Xpo.ViewRecord = TryCast(gvSale.GetRow(e.RowHandle), DevExpress.Xpo.ViewRecord)
            If qv Is Nothing Then Exit Sub
            ' A sale whose client differs from this one was loaded through a vendor-service site
            ' match, so it is drawn in italics to set it apart from the client's own sales.
            If qv(Sale.Fields.Client.ID) <> Client.ID Then
                e.Appearance.FontStyleDelta = FontStyle.Italic
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class

End Namespace
