' Handles the events and helpers of the partner (dealer) detail form, all working on the one
' `Dealer` object that the `Dealer` property exposes from the base form's `DetailItem`.
' `frmDealer_Load` builds the runtime toolbar buttons (vCard, health, map, delete) and attaches
' their handlers. Deletion is allowed only when no sales, jobs, clients or partner callbacks point
' at the dealer. The dealer-group, vendor and user grids follow a post-then-commit pattern.
' Editors are swapped per row, new rows are set up, and each updated row is saved at once from its
' `RowUpdated` handler. The user lookups are rebuilt from `Dealer.Users` each time one opens.
Imports System.ComponentModel
Imports System.IO
Imports Belnorex.Actions
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.Paths
Imports Belnorex.Resources
Imports Belnorex.Security
Imports Belnorex.SR
Imports Belnorex.Threading
Imports Belnorex.Validation
Imports Belnorex.xUi
Imports Belnorex.xUtils
Imports DevExpress
Imports DevExpress.Data
Imports DevExpress.Data.Extensions
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout
Imports DevExpress.XtraRichEdit
Imports DevExpress.Xpo

Namespace xWinClient
  Partial Public Class frmDealer
    Inherits BaseDetailForm

#Region "Event Handlers"
    ''' <summary>
    ''' Counts related records with XPO `Count()` aggregates keyed on the dealer's ID. Sales and
    ''' clients match on `Dealer`, jobs on `Location`, and notes on `LinkID` together with
    ''' `LinkType.Partner`, so notes linked to other kinds of record are not counted. Each nonzero
    ''' count blocks deletion and appends one bullet line to the message. For example, 3 sales and
    ''' nothing else gives a single line "* 3 Sales are allocated to this partner". The confirmation
    ''' prompt is reached only when all four counts are zero.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As ItemClickEventArgs)
      Dim OKToDelete As Boolean = True
      Dim ErrorAdd As String = String.Empty
      Dim iSales As Integer = CInt(Session.Evaluate(Of Sale)(CriteriaOperator.Parse("Count()"), New BinaryOperator("Dealer", Dealer.ID)))
      Dim iJobs As Integer = CInt(Session.Evaluate(Of Job)(CriteriaOperator.Parse("Count()"), New BinaryOperator("Location", Dealer.ID)))
      Dim iClients As Integer = CInt(Session.Evaluate(Of Entity)(CriteriaOperator.Parse("Count()"), New BinaryOperator("Dealer", Dealer.ID)))
      Dim iNotes As Integer = CInt(Session.Evaluate(Of Note)(CriteriaOperator.Parse("Count()"), CriteriaOperator.And(New BinaryOperator("LinkID", Dealer.ID), New BinaryOperator("LinkType", LinkType.Partner))))

      If iSales > 0 Then
        OKToDelete = False
        ErrorAdd &= "    * " & iSales & " Sales are allocated to this partner" & vbNewLine
      End If

      If iJobs > 0 Then
        OKToDelete = False
        ErrorAdd &= "    * " & iJobs & " Jobs are allocated to this partner" & vbNewLine
      End If

      If iClients > 0 Then
        OKToDelete = False
        ErrorAdd &= "    * " & iClients & " Clients are allocated to this partner" & vbNewLine
      End If

      If iNotes > 0 Then
        OKToDelete = False
        ErrorAdd &= "    * " & iNotes & " Callbacks are allocated to this partner" & vbNewLine
      End If

      ' The prompt offers Yes, No and Cancel, but only Yes deletes; No and Cancel both leave the
      ' form open with nothing changed. `IgnoreChangesOnClose` is set after the delete and before
      ' `Close()`, so the flag is already in effect while the form closes over the deleted item.
      If OKToDelete Then
        If XtraMessageBox.Show("Are you sure you wish to delete this partner?", "Delete Partner", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = DialogResult.Yes Then
          Dealer.Delete(True)
          IgnoreChangesOnClose = True
          Close()
        End If
      Else
        XtraMessageBox.Show("You cannot delete this partner as there are records associated with it" & vbNewLine & vbNewLine & ErrorAdd, "Cannot Delete", MessageBoxButtons.OK, MessageBoxIcon.Hand)
      End If
    End Sub

    Private Sub btnPRITETROUpdate_Click(sender As Object, e As EventArgs) Handles btnPRITETROUpdate.Click
      UpdatePRITETROVendors()
    End Sub

    Private Sub btnUserRefresh_Click(sender As Object, e As EventArgs) Handles btnUserRefresh.Click
      Dealer.Users.Reload()
    End Sub

    Private Sub btnvCard_ItemClick(sender As Object, e As ItemClickEventArgs)
      CreatevCard()
    End Sub

    ''' <summary>
    ''' Shared by the three email editors. A valid address is given a "mailto:" prefix and `Handled`
    ''' stays False, so the editor's default link opening runs with that mailto address. An invalid
    ''' address shows an error, and `Handled` is set True to stop the default opening.
    ''' </summary>
    Private Sub Contact_OpenLink(sender As Object, e As OpenLinkEventArgs) Handles Contact1EmailEdit.OpenLink, Contact2EmailEdit.OpenLink, OfficeEmailEdit.OpenLink
      If IsValidEmail(CStr(e.EditValue)) Then
        e.EditValue = "mailto:" & e.EditValue
        e.Handled = False
      Else
        XtraMessageBox.Show("The email address seems to be invalid, please check the email address, correct it and try again", "Email Address invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        e.Handled = True
      End If
    End Sub
#End Region

#Region "Methods"
    ''' <summary>
    ''' Builds a vCard 2.1 from the first contact's name, title, phones and email, plus the street
    ''' address, postal address and trading name. It writes the card to a file in a "vcard" folder
    ''' under the base storage path, creating the folder when it is missing. It then hands the file
    ''' to `Process.Start`, which opens it with whatever application the shell associates with .vcf
    ''' files.
    ''' </summary>
    Private Sub CreatevCard()
      Try
        Dim myVCardMain As New EWSoftware.PDI.Objects.VCard
        myVCardMain.Version = EWSoftware.PDI.Properties.SpecificationVersions.vCard21

        myVCardMain.Name.Value = Dealer.Contact1
        myVCardMain.Title.Value = Dealer.Contact1Position
        ' `Contact1Phone` is stored as the home number and `Contact1AltPhone` as the cell number.
        myVCardMain.Telephones.Add(EWSoftware.PDI.Properties.PhoneTypes.Home, Dealer.Contact1Phone)
        myVCardMain.Telephones.Add(EWSoftware.PDI.Properties.PhoneTypes.Cell, Dealer.Contact1AltPhone)

        Dim addr As New EWSoftware.PDI.Properties.AddressProperty

        addr.StreetAddress = Dealer.Address1
        addr.ExtendedAddress = Dealer.Address2
        addr.PostalCode = Dealer.PostCode
        addr.Locality = Dealer.Suburb
        addr.Region = Dealer.State
        addr.AddressTypes = 46

        Dim addr2 As New EWSoftware.PDI.Properties.AddressProperty
        addr2.StreetAddress = Dealer.PostalAddress1
        addr2.ExtendedAddress = Dealer.PostalAddress2
        addr2.Locality = Dealer.PostalSuburb
        addr2.Region = Dealer.PostalState
        addr2.PostalCode = Dealer.PostalPostCode
        addr2.AddressTypes = 4

        myVCardMain.Addresses.Add(addr)
        myVCardMain.Addresses.Add(addr2)


        myVCardMain.Organization.Value = Dealer.TradingName
        myVCardMain.EMailAddresses.Add(Dealer.Contact1Email)

        ' The file name is fixed, so each export overwrites the card written by the previous one.
        Dim vCardTemp As String = Path.Combine(GetBaseStoragePath, "vcard\tempvcard.vcf")

        If Not Directory.Exists(Path.GetDirectoryName(vCardTemp)) Then
          Directory.CreateDirectory(Path.GetDirectoryName(vCardTemp))
        End If

        ' The writer is flushed and closed before `Process.Start` runs, so the file is complete
        ' when the associated application reads it.
        Using writer As New StreamWriter(vCardTemp)
          myVCardMain.WriteToStream(writer)
          writer.Flush()
          writer.Close()
        End Using

        System.Diagnostics.Process.Start(vCardTemp)
      Catch ex As Exception
        ' Clipboard access can throw, for example when another process holds the clipboard. The
        ' empty catch swallows that failure so the error message box below is still shown.
        Try
          Clipboard.SetText(ex.ToFullMessage)
        Catch
        End Try
        XtraMessageBox.Show("Could not export to vCard, (Full error message has been copied to your clipboard), Error occurred: " & ex.Message)
        Return
      End Try
    End Sub
#End Region

#Region "Loading"
    Private Sub frmDealer_ItemSaved() Handles Me.ItemSaved
    End Sub

    ''' <summary>
    ''' Sets the health button's icon from the check results. `All` returns True for an empty list,
    ''' so a dealer with no checks shows the success icon. The method also enables the button, which
    ''' `frmDealer_Load` leaves disabled until this runs.
    ''' </summary>
    Private Sub UpdateDealerChecks()

      Dim items = viewChecks.Items

      If items.All(Function(i) i.Success) Then
        btnDealerHealth.Item.ImageOptions.SvgImage = svgImages("success")
      Else
        btnDealerHealth.Item.ImageOptions.SvgImage = svgImages("fail")
      End If
      btnDealerHealth.Item.Enabled = True
    End Sub

    ''' <summary>
    ''' With an open `ActionView`, the Notes tab is selected only for callback actions; for any
    ''' other item type the tab selection is left unchanged. Without an `ActionView` the General tab
    ''' is selected. The toolbar buttons are created here at runtime, so their handlers are attached
    ''' with `AddHandler` rather than `Handles`.
    ''' </summary>
    Private Sub frmDealer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
      If OpenActions.Exists(Of ActionView) Then
        Dim openAction = OpenActions.Get(Of ActionView)()
        If openAction.ItemType = ActionView.ItemTypeEnum.ActionCallbacks Then
          TabbedControlGroup1.SelectedTabPage = tabNotes
        End If
      Else
        TabbedControlGroup1.SelectedTabPage = tabGeneral
      End If
      LayoutControl1.Dock = DockStyle.Fill

      btnvCard = AddToolbarButton(Of BarButtonItem)(Nothing, Nothing)
      btnvCard.Show("Create Contact", "Contact")

      btnvCard.Item.SuperTip = New SuperToolTip
      btnvCard.Item.SuperTip.Items.Add("Creates a vCard and attempts to open it")
      AddHandler btnvCard.ItemClick, AddressOf btnvCard_ItemClick


      btnDealerHealth = AddToolbarButton(Of BarButtonItem)(Nothing, Nothing)
      btnDealerHealth.Show("Show Partner Health", Images.InterestLevelSvg)
      btnDealerHealth.Item.Enabled = False
      AddHandler btnDealerHealth.ItemClick, AddressOf btnDealerHealth_ItemClick

      btnShowOnMap = AddToolbarButton(Of BarButtonItem)(Nothing, Nothing)
      btnShowOnMap.Show("Show on map", Images.Map16)

      AddHandler btnShowOnMap.ItemClick, AddressOf btnShowOnMap_ItemClick

      Dim btnDelete = AddMainButton(Of BarButtonItem)()
      btnDelete.Show("Delete Partner", Images.RemoveSvg)
      ' Ties the delete button to the dealer Modify access right for the current session.
      btnDelete.SetSecurity(SecuritySystem.Structure.Dealer.Access.Modify, Session)
      AddHandler btnDelete.ItemClick, AddressOf btnDelete_Click

    End Sub

    Private Sub btnShowOnMap_ItemClick(sender As Object, e As ItemClickEventArgs)
      MainForm.Map.AddDealer(Dealer)
    End Sub

    Private Sub btnDealerHealth_ItemClick(sender As Object, e As ItemClickEventArgs)
      DefaultFormHandler.Handler.OpenForm(Of frmDealerHealth)(False, Function(f) f.DealerId = Dealer.ID, FormHandlerBase.OpenFormType.Modal, Dealer.ID)
    End Sub

    ''' <summary>
    ''' Uses `ListSourceRowIndex` to index `Dealer.DealerGroups` directly, so it relies on the
    ''' grid's source rows being in the same order as that collection. It shows the group's name in
    ''' place of the default text. Indexes that are out of range, and memberships without a group,
    ''' keep the default display text.
    ''' </summary>
    Private Sub grdvDealer_CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs) Handles grdvDealer.CustomColumnDisplayText
      If Dealer.DealerGroups.IsValidIndex(e.ListSourceRowIndex) Then
        Dim dg As DealerGroupMembership = Dealer.DealerGroups(e.ListSourceRowIndex)
        If dg IsNot Nothing Then
          If dg.DealerGroup IsNot Nothing Then
            e.DisplayText = dg.DealerGroup.Name
          End If
        End If
      End If
    End Sub

    ''' <summary>
    ''' Only the new-item row gets the dealer-group lookup editor. Together with
    ''' `grdvDealer_ShowingEditor`, existing memberships are never edited in place.
    ''' </summary>
    Private Sub grdvDealer_CustomRowCellEdit(sender As Object, e As CustomRowCellEditEventArgs) Handles grdvDealer.CustomRowCellEdit

      If e.RowHandle = GridControl.NewItemRowHandle Then
        e.RepositoryItem = rluDealerGroup
      End If

    End Sub

    ''' <summary>
    ''' Adds a Delete item only when the menu is opened over a row and at least one row is selected.
    ''' </summary>
    Private Sub grdvDealer_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles grdvDealer.PopupMenuShowing
      If e.MenuType = GridMenuType.Row And e.HitInfo.InRow Then
        If grdvDealer.GetSelectedRows.Length > 0 Then
          DirectCast(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem("Delete", Sub() DeleteSelectedDealerGroupMemberships()))
        End If
      End If
    End Sub

    ''' <summary>
    ''' Editors open only on the new-item row, so an existing membership can be removed but never
    ''' changed. Before the lookup opens, its `XPView` is filtered to exclude every group the dealer
    ''' already belongs to, so the same group cannot be added twice. For example, memberships in
    ''' groups 5 and 9 give the filter Not In (5, 9). Memberships whose group is Nothing add no ID.
    ''' </summary>
    Private Sub grdvDealer_ShowingEditor(sender As Object, e As CancelEventArgs) Handles grdvDealer.ShowingEditor

      If grdvDealer.FocusedRowHandle <> GridControl.NewItemRowHandle Then
        e.Cancel = True
        Return
      End If

      Dim dealerList As XPView = rluDealerGroup.DataSource
      Dim id As New List(Of OperandValue)
      For Each dg As DealerGroupMembership In Dealer.DealerGroups
        If dg.DealerGroup IsNot Nothing Then
          id.Add(New OperandValue(dg.DealerGroup.ID))
        End If
      Next

      dealerList.Filter = New NotOperator(New InOperator(DealerGroup.Fields.ID, id))

    End Sub

    ''' <summary>
    ''' `EffectiveFrom` is sorted descending, so the most recent band assignment is listed first.
    ''' </summary>
    Private Sub gridBand_LoadDefaultView(sender As Object, e As EventArgs) Handles gridBand.LoadDefaultView

      Dim col = gridBand.Info.AddColumn(DealerBandTemplateAssignment.Fields.EffectiveFrom, False, BindType.Normal, Nothing)
      col.SortIndex = 0
      col.SortOrder = ColumnSortOrder.Descending
      col.Width = 100

      Dim toCol = gridBand.Info.AddColumn(DealerBandTemplateAssignment.Fields.EffectiveTill, False, BindType.Normal, Nothing)
      toCol.Width = 100

      Dim cTmplt = gridBand.Info.AddColumn(DealerBandTemplateAssignment.Fields.Template, False, BindType.Auto, Nothing)
      cTmplt.Caption = "Banding Rate"
      cTmplt.Width = 300

    End Sub

    Private Sub gridBand_LoadDefaultViewCompleted(sender As Object, e As EventArgs) Handles gridBand.LoadDefaultViewCompleted

    End Sub

    ''' <summary>
    ''' Runs on every view change, so the settings are applied to whichever view is current. Users
    ''' without the `ModifyDealerBandAssignments` right get no delete option, no new-item row and no
    ''' column editors from here.
    ''' </summary>
    Private Sub gridBand_ViewChange(sender As Object, e As EventArgs) Handles gridBand.ViewChanged
      If SecuritySystem.Structure.Dealer.ModifyDealerBandAssignments.Allowed(Session.UserId) Then
        gridBand.Info.AllowDelete = True
        gridBand.GridView.OptionsView.NewItemRowPosition = NewItemRowPosition.Top
        'Setup input fields
        gridBand.SetColumnEditable(DealerBandTemplateAssignment.Fields.Template, rluBandTemplate)
        gridBand.SetColumnEditable(DealerBandTemplateAssignment.Fields.EffectiveFrom, rdteEffective)
        gridBand.SetColumnEditable(DealerBandTemplateAssignment.Fields.EffectiveTill, rdteEffective)
      End If
    End Sub

    ''' <summary>
    ''' Removes the user from the category's `Associates` list, the list that
    ''' `UpdateCategoryAssociates` binds to `lstCategory`, not from the dealer's own list.
    ''' </summary>
    Private Sub lstCategory_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lstCategory.MouseDoubleClick
      If lstCategory.SelectedItem IsNot Nothing Then
        Dealer.Category.Associates.Remove(DirectCast(lstCategory.SelectedItem, Belnorex.Data.Objects.User))
      End If
    End Sub

    ''' <summary>
    ''' Removes the double-clicked user from the dealer's own `Associates` list.
    ''' </summary>
    Private Sub lstDealer_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lstDealer.MouseDoubleClick
      If lstDealer.SelectedItem IsNot Nothing Then
        Dealer.Associates.Remove(DirectCast(lstDealer.SelectedItem, Belnorex.Data.Objects.User))
      End If
    End Sub

#Region "Lookups"
    ''' <summary>
    ''' Only the button at index 1 adds a user. The edit value is used as a key to load the `User`
    ''' from the session. This needs `Dealer.Category` to be set, and `UpdateCategoryAssociates`
    ''' shows this editor only when it is.
    ''' </summary>
    Private Sub luCategoryAdd_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles luCategoryAdd.ButtonClick
      If e.Button.Index = 1 Then
        If luCategoryAdd.EditValue IsNot Nothing Then
          Dealer.Category.Associates.Add(Session.GetObjectByKey(Of User)(luCategoryAdd.EditValue))
        End If
      End If
    End Sub

    Private Sub luCategoryAdd_EditValueChanged(sender As Object, e As EventArgs) Handles luCategoryAdd.EditValueChanged
    End Sub

    Private Sub luDealerAdd_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles luDealerAdd.ButtonClick
      If e.Button.Index = 1 Then
        If luDealerAdd.EditValue IsNot Nothing Then
          Dealer.Associates.Add(Session.GetObjectByKey(Of User)(luDealerAdd.EditValue))
        End If
      End If
    End Sub

    ''' <summary>
    ''' Rebuilds the matching lookup's data source each time it is about to open, so the list
    ''' reflects the current `Dealer.Users` and their role flags.
    ''' </summary>
    Private Sub luDealerPrincipal_BeforePopup(sender As Object, e As EventArgs) Handles luAccountsOfficer.BeforePopup, luDealerPrincipal.BeforePopup, luSalesCoordinator.BeforePopup
      If sender Is luSalesCoordinator Then
        RefreshSalesCoordinatorLookup()
      ElseIf sender Is luDealerPrincipal Then
        RefreshDealerPrincipalLookup()
      ElseIf sender Is luAccountsOfficer Then
        RefreshAccountsOfficerLookup()
      End If
    End Sub

    Private Sub luAccountsOfficer_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles luAccountsOfficer.ButtonClick

    End Sub

    Private Sub luDealerPrincipal_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles luDealerPrincipal.ButtonClick

    End Sub

    Private Sub luSalesCoordinator_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles luSalesCoordinator.ButtonClick

    End Sub

    ''' <summary>
    ''' Each `Refresh*Lookup` method makes sure the columns exist, then binds a new `XPCollection`
    ''' over `Dealer.Users`, filtered to users whose matching role flag is True.
    ''' </summary>
    Private Sub RefreshAccountsOfficerLookup()
      SetupUserLookup(luAccountsOfficer)
      luAccountsOfficer.Properties.DataSource = New XPCollection(Of User)(Dealer.Users, User.Fields.IsAccountsOfficer = True.ToOperandValue)
    End Sub

    Private Sub RefreshDealerPrincipalLookup()
      SetupUserLookup(luDealerPrincipal)
      luDealerPrincipal.Properties.DataSource = New XPCollection(Of User)(Dealer.Users, User.Fields.IsDealerPrincipal = True.ToOperandValue)
    End Sub

    Private Sub RefreshSalesCoordinatorLookup()
      SetupUserLookup(luSalesCoordinator)
      luSalesCoordinator.Properties.DataSource = New XPCollection(Of User)(Dealer.Users, User.Fields.IsSalesCoordinator = True.ToOperandValue)
    End Sub

    ''' <summary>
    ''' Opens the focused user in a nested detail form owned by this form. Nothing happens when no
    ''' row is focused or the focused row is not a `User`.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit1_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
      Dim u As User = TryCast(UserGridView.GetFocusedRow, User)
      If u IsNot Nothing Then
        DefaultFormHandler.Handler.OpenNestedDetailForm(u, Me)
      End If
    End Sub

    ''' <summary>
    ''' `PostEditor` first moves the picked group from the editor into the row, and
    ''' `UpdateCurrentRow` then commits the new membership. Committing without posting first would
    ''' lose the pick.
    ''' </summary>
    Private Sub rluDealerGroup_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles rluDealerGroup.ButtonClick
      If e.Button.Index = 1 Then
        grdvDealer.PostEditor()
        grdvDealer.UpdateCurrentRow()
      End If
    End Sub

    ''' <summary>
    ''' Runs on every popup, so the column count check limits the setup to the first call; without
    ''' it the columns would be added again each time. The lookup shows `Fullname`, sorted
    ''' ascending, and `Position`, and its value is the user's ID.
    ''' </summary>
    Private Sub SetupUserLookup(Lookup As LookUpEdit)
      If Lookup.Properties.Columns.Count = 0 Then
        Lookup.Properties.Columns.Add(New LookUpColumnInfo(User.Fields.Fullname.PropertyName, "Fullname") With {.SortOrder = ColumnSortOrder.Ascending, .Width = 200})
        Lookup.Properties.Columns.Add(New LookUpColumnInfo(User.Fields.Position.PropertyName, "Position") With {.Width = 100})
        Lookup.Properties.DisplayMember = User.Fields.Fullname.PropertyName
        Lookup.Properties.ValueMember = User.Fields.ID.PropertyName
      End If
    End Sub


#End Region

#Region "Category"
    ''' <summary>
    ''' The category list and its add editor are shown only when the dealer has a category. When the
    ''' category is Nothing, the list is hidden but keeps its previous data source.
    ''' </summary>
    Private Sub UpdateCategoryAssociates()
      lcilstCategory.ContentVisible = Dealer.Category IsNot Nothing
      lciluCategory.ContentVisible = Dealer.Category IsNot Nothing
      If Dealer.Category IsNot Nothing Then
        lstCategory.DataSource = Dealer.Category.Associates
      End If
    End Sub

#End Region

#Region "Users"
    ''' <summary>
    ''' Posting and committing when focus leaves the grid raises `RowUpdated`, which saves the
    ''' edited user.
    ''' </summary>
    Private Sub UserGrid_Leave(sender As Object, e As EventArgs) Handles UserGrid.Leave
      UserGridView.PostEditor()
      UserGridView.UpdateCurrentRow()
    End Sub

    Private Sub UserGridView_RowUpdated(sender As Object, e As RowObjectEventArgs) Handles UserGridView.RowUpdated
      ' Each updated user is saved at once instead of waiting for the form's own save.
      DirectCast(e.Row, User).Save(False, False, False)
    End Sub
#End Region


#End Region

    ''' <summary>
    ''' Only Yes removes the focused vendor row; No and Cancel keep it.
    ''' </summary>
    Private Sub VendorAction_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles VendorAction.ButtonClick
      If XtraMessageBox.Show("Are you sure you wish to remove this Vendor from this Partner?", "Remove vendor", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = DialogResult.Yes Then
        VendorGridView.DeleteRow(VendorGridView.FocusedRowHandle)
      End If
    End Sub

    Private Sub VendorGridView_CustomRowCellEdit(sender As Object, e As CustomRowCellEditEventArgs) Handles VendorGridView.CustomRowCellEdit
      ' The action column shows `VendorNewEditor` (cancel or commit) on the new-item row and the
      ' remove button on every existing row.
      If e.Column Is colVendorAction Then
        If e.RowHandle = GridControl.NewItemRowHandle Then
          e.RepositoryItem = VendorNewEditor
        Else
          e.RepositoryItem = VendorAction
        End If
      ElseIf e.Column Is colPRITETRO Then
        e.RepositoryItem = PRITETRODisabledEdit
        ' The PRITETRO cell becomes editable only when the row has a manufacturer whose TBSVendorID
        ' is above zero. The null check comes first so Manufacturer is not read on rows without
        ' one.
        If VendorGridView.GetRowCellValue(e.RowHandle, colManufacturer) IsNot Nothing AndAlso DirectCast(VendorGridView.GetRow(e.RowHandle), DealerVendor).Manufacturer.TBSVendorID > 0 Then
          e.RepositoryItem = PRITETROEdit
        End If

      End If
    End Sub

    ''' <summary>
    ''' Assigns the new vendor row to this dealer before it is committed and saved in
    ''' `VendorGridView_RowUpdated`.
    ''' </summary>
    Private Sub VendorGridView_InitNewRow(sender As Object, e As InitNewRowEventArgs) Handles VendorGridView.InitNewRow
      DirectCast(VendorGridView.GetRow(e.RowHandle), DealerVendor).Dealer = Dealer
    End Sub

    Private Sub VendorGridView_RowUpdated(sender As Object, e As RowObjectEventArgs) Handles VendorGridView.RowUpdated
      DirectCast(e.Row, DealerVendor).Save(False, False, False)
    End Sub

    ''' <summary>
    ''' Button index 0 cancels the new row; any other button commits it, which raises `RowUpdated`
    ''' and saves it.
    ''' </summary>
    Private Sub VendorNewEditor_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles VendorNewEditor.ButtonClick
      If e.Button.Index = 0 Then
        VendorGridView.CancelUpdateCurrentRow()
      Else
        VendorGridView.UpdateCurrentRow()
      End If
    End Sub


    Private Sub gridBand_RefreshItemClick(sender As Object, e As ItemClickEventArgs) Handles gridBand.RefreshItemClick

    End Sub

    ''' <summary>
    ''' Typed access to the base form's `DetailItem`; there is no separate storage.
    ''' </summary>
    Public Property Dealer As Dealer
      Get
        Return DetailItem
      End Get
      Set(value As Dealer)
        DetailItem = value
      End Set
    End Property

#Region "Vendors"
    Private Sub BelnorexLookupEdit2_EditValueChanged(sender As Object, e As EventArgs) Handles luP2PExperience.EditValueChanged
    End Sub

    ''' <summary>
    ''' Shows the agreed terms as read-only HTML and does nothing when no terms are recorded. The
    ''' editor is sized from the form: its width is two thirds of the form's height and its height
    ''' two thirds of the form's width. For example, a 900×600 form gives a 400×600 editor. The
    ''' dialog result is not used.
    ''' </summary>
    Private Sub txtP2PTerms_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtP2PTerms.ButtonClick
      If Dealer.P2PTermsAgreed IsNot Nothing Then
        Dim richEdit As New RichEditControl With {
          .Width = CInt(Height / 3 * 2),
          .Height = CInt(Width / 3 * 2),
          .ReadOnly = True,
          .HtmlText = Dealer.P2PTermsAgreed.TermsHtml
        }


        XtraDialog.Show(richEdit, "Terms", MessageBoxButtons.OKCancel)
      End If
    End Sub
#End Region

#Region "PRITETRO"
    Private Sub OfficePhoneEdit_EditValueChanged(sender As Object, e As EventArgs) Handles OfficePhoneEdit.EditValueChanged

    End Sub
#End Region
  End Class
End Namespace
