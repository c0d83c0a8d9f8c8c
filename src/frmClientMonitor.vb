' Lists client records (Entity) in a filterable grid monitor built on the shared monitor base
' class. FormLoading runs first: it adds the New Client toolbar button, and then SetupFilterTypes
' registers the extra filters and fills the interest-level, lead-source and product-group check
' trees from the session. GetCriteria combines the name box, the reference box, the checked tree
' nodes, the follow-up date, the dealer tree and the filter control into one criteria object. The
' grid's context menu offers merging one client into another, showing the client on the main
' form's map, and routing to it. Each of these actions works from the clicked row.
Imports DevExpress.Data
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.Xpo
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports Belnorex.xCore
Imports Belnorex.xUtils
Imports Belnorex.xWin
Imports Belnorex.xWinClient
Imports Belnorex.xWinPritetro
Imports Belnorex.xUi
Imports Belnorex.Extensions
Imports Belnorex.Data.Objects

Partial Public Class frmClientMonitor
    Inherits xUi.BaseMonitor

    ''' <summary>
    ''' Tells the base monitor that its rows are Entity records. The grid columns and criteria below
    ''' all use Entity.Fields paths.
    ''' </summary>
    Public Overrides Function MonitorType() As Type

        Return GetType(Entity)
    End Function

    Public Sub New()


        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Called once from FormLoading after the base setup, so Session and the designer controls
    ''' already exist. It registers the filter-control entries. It then gives each of the three
    ''' check trees its arrow and status images, parent selection, and a data source read from the
    ''' session.
    ''' </summary>
    Private Sub SetupFilterTypes()
        With BmsFilterControl1.Filters
            ' Text filters compare the typed value with Equal and need no lookup type. The Single
            ' filters below pass the persistent class whose records supply the choices, and they
            ' compare against the related object's ID.
            .Add(New BelnorexFilterDetail.FieldFilter("ABN", Entity.Fields.ABN,
                                                    BelnorexFilterDetail.FieldFilter.ValueTypeEnum.Text,
                                                    BelnorexFilterDetail.FieldFilter.CriteriaOperatorTypeEnum.Equal,
                                                    Nothing,
                                                    Nothing))
            .Add(New BelnorexFilterDetail.FieldFilter("Industry", Entity.Fields.Industry.ID,
                                                    BelnorexFilterDetail.FieldFilter.ValueTypeEnum.Single,
                                                    BelnorexFilterDetail.FieldFilter.CriteriaOperatorTypeEnum.Equal,
                                                    GetType(EntityIndustry),
                                                    Nothing))
            .Add(New BelnorexFilterDetail.FieldFilter("Account Status", Entity.Fields.AccountStatus.ID,
                                                    BelnorexFilterDetail.FieldFilter.ValueTypeEnum.Single,
                                                    BelnorexFilterDetail.FieldFilter.CriteriaOperatorTypeEnum.Equal,
                                                    GetType(EntityAccountStatus),
                                                    Nothing))
            ' Unlike the direct fields above, this field lives on EntityAsset. It therefore uses
            ' Contains and passes the client's Assets collection as the path from Entity to that
            ' field.
            .Add(New BelnorexFilterDetail.FieldFilter("Assets", EntityAsset.Fields.Product.ID,
                                                    BelnorexFilterDetail.FieldFilter.ValueTypeEnum.Single,
                                                    BelnorexFilterDetail.FieldFilter.CriteriaOperatorTypeEnum.Contains,
                                                    GetType(Product),
                                                    Entity.Fields.Assets))

            ' The next three filters all target EntityInterestLevel fields through the
            ' InterestLevels collection. Each is a separate entry that can be chosen on its own.
            .Add(New BelnorexFilterDetail.FieldFilter("Interest Level", EntityInterestLevel.Fields.InterestLevel.ID,
                                                    BelnorexFilterDetail.FieldFilter.ValueTypeEnum.Single,
                                                    BelnorexFilterDetail.FieldFilter.CriteriaOperatorTypeEnum.Contains,
                                                    GetType(InterestLevel),
                                                    Entity.Fields.InterestLevels))

            .Add(New BelnorexFilterDetail.FieldFilter("Interest Level Dealer", EntityInterestLevel.Fields.Dealer.ID,
                                                    BelnorexFilterDetail.FieldFilter.ValueTypeEnum.Single,
                                                    BelnorexFilterDetail.FieldFilter.CriteriaOperatorTypeEnum.Contains,
                                                    GetType(Dealer), Entity.Fields.InterestLevels))

            .Add(New BelnorexFilterDetail.FieldFilter("Interest Product Group", EntityInterestLevel.Fields.ProductGroup.ID,
                                                    BelnorexFilterDetail.FieldFilter.ValueTypeEnum.Single,
                                                    BelnorexFilterDetail.FieldFilter.CriteriaOperatorTypeEnum.Contains,
                                                    GetType(ProductGroup),
                                                    Entity.Fields.InterestLevels))


            .Add(New BelnorexFilterDetail.FieldFilter("Account Manager", Entity.Fields.AccountManager.ID,
                                                    BelnorexFilterDetail.FieldFilter.ValueTypeEnum.Single,
                                                    BelnorexFilterDetail.FieldFilter.CriteriaOperatorTypeEnum.Equal,
                                                    GetType(User),
                                                    Nothing))
            .Add(New BelnorexFilterDetail.FieldFilter("Sector", Entity.Fields.Sector.ID,
                                                    BelnorexFilterDetail.FieldFilter.ValueTypeEnum.Single,
                                                    BelnorexFilterDetail.FieldFilter.CriteriaOperatorTypeEnum.Equal,
                                                    GetType(EntitySector),
                                                    Nothing))
            .Add(New BelnorexFilterDetail.FieldFilter("Post Code", Entity.Fields.PostCode,
                                                    BelnorexFilterDetail.FieldFilter.ValueTypeEnum.Text,
                                                    BelnorexFilterDetail.FieldFilter.CriteriaOperatorTypeEnum.Equal,
                                                    Nothing,
                                                    Nothing))


        End With
        tlInterestLevel.Properties.ImageCollapsed = Belnorex.Resources.Images.ArrowLeft16
        tlInterestLevel.Properties.ImageExpanded = Belnorex.Resources.Images.ArrowDown16
        tlInterestLevel.Properties.ImageChild = Belnorex.Resources.Images.Status16


        ' Parent selection lets a whole branch be checked, not just leaf nodes. The checked values
        ' are read back in GetCriteria.
        tlInterestLevel.Properties.AllowParentSelection = True
        Dim levels = Session.GetCollection(Of InterestLevel)()
        ' ToList copies the collection into a new list typed as ITreeListItem. Every InterestLevel
        ' must implement that interface, or the cast fails when the list is built.
        tlInterestLevel.Properties.DataSource = levels.Cast(Of ITreeListItem).ToList

        With tlLeadSource.Properties
            .ImageCollapsed = Belnorex.Resources.Images.ArrowLeft16
            .ImageExpanded = Belnorex.Resources.Images.ArrowDown16
            .ImageChild = Belnorex.Resources.Images.Status16

            .AllowParentSelection = True
        End With
        Dim leads = Session.GetCollection(Of LeadSource)()
        ' PreFetch loads the Details collection of every lead source in one batch, so building the
        ' tree doesn't trigger a separate load for each node.
        Session.This.PreFetch(leads, Session.This.GetClassInfo(Of LeadSource)().GetMember("Details"), leads)
        tlLeadSource.Properties.DataSource = leads.Cast(Of ITreeListItem).ToList

        Dim products = Session.GetCollection(Of ProductGroup)()
        ' Same batch load of Details, here for product groups, before the tree is given its data
        ' source.
        Session.This.PreFetch(products, Session.This.GetClassInfo(Of ProductGroup)().GetMember("Details"), products)
        With tlProductGroup.Properties
            .ImageCollapsed = Belnorex.Resources.Images.ArrowLeft16
            .ImageExpanded = Belnorex.Resources.Images.ArrowDown16
            .ImageChild = Belnorex.Resources.Images.Status16

            .AllowParentSelection = True
        End With
        tlProductGroup.Properties.DataSource = products.Cast(Of ITreeListItem).ToList
        ' Adds a clear button so the follow-up date can be emptied. An empty date drops that
        ' condition in GetCriteria.
        LookupEditSetupProvider.SetupClearButton(dteFollowUpOn)

    End Sub

    ''' <summary>
    ''' Populates default view of fields
    ''' </summary>
    Protected Overrides Sub SetupDefaultView()

        ' Columns appear in the order they are added. AccountManager.Fullname reaches through the
        ' related user record.
        GridCustomisation.AddColumn(Entity.Fields.TradingName)
        GridCustomisation.AddColumn(Entity.Fields.LegalName)
        GridCustomisation.AddColumn(Entity.Fields.ABN)
        GridCustomisation.AddColumn(Entity.Fields.Address)
        GridCustomisation.AddColumn(Entity.Fields.Contact1FullName)
        GridCustomisation.AddColumn(Entity.Fields.Contact1Phone)
        GridCustomisation.AddColumn(Entity.Fields.Contact1AltPhone)
        GridCustomisation.AddColumn(Entity.Fields.AccountManager.Fullname)
        GridCustomisation.AddColumn(Entity.Fields.Suburb)
        GridCustomisation.AddColumn(Entity.Fields.State)
        GridCustomisation.AddColumn(Entity.Fields.CIDN)

        GridCustomisation.AddColumn(Entity.Fields.IsHeadSite)
        GridCustomisation.AddColumn(Entity.Fields.SitesCount)



        GridCustomisation.AddColumn(Entity.Fields.IsSite)


        ' Shows the newest CreatedOn among each client's notes, that is, the date of the latest
        ' note by any author.
        GridCustomisation.AddColumnAggregate("Last Note", Entity.Fields.Notes, Note.Fields.CreatedOn, Aggregate.Max)
        ' Same maximum, but restricted to notes whose NoteBy equals the current user's ID. The ID
        ' is stored as a constant in the criteria when the view is set up, so it reflects the user
        ' logged in at that point.
        GridCustomisation.AddColumnAggregate("Your Last Note", Entity.Fields.Notes, Note.Fields.CreatedOn, Aggregate.Max, New BinaryOperator(Note.Fields.NoteBy, New OperandValue(Session.UserId), BinaryOperatorType.Equal))

    End Sub


    ''' <summary>
    ''' Builds the load filter by appending each active condition to res through AddWith, starting
    ''' from Nothing. An empty box or unchecked tree adds nothing.
    ''' </summary>
    Public Overrides Function GetCriteria() As xResult(Of CriteriaOperator)
        Dim res As CriteriaOperator = Nothing

        ' Name search is a prefix match on either name. Typing Pine matches a client whose trading
        ' name is Pine Hill even if its legal name differs, but it does not match one named Old
        ' Pine.
        If Not String.IsNullOrEmpty(txtClientNameFilter.EditValue) Then

            res = res.AddWith(
                New GroupOperator _
                (
                  GroupOperatorType.Or,
                  New FunctionOperator(FunctionOperatorType.StartsWith, Entity.Fields.TradingName, New OperandValue(txtClientNameFilter.EditValue)),
                  New FunctionOperator(FunctionOperatorType.StartsWith, Entity.Fields.LegalName, New OperandValue(txtClientNameFilter.EditValue))
                )
            )

        Else

            res = Nothing

        End If

        If Not String.IsNullOrEmpty(txtReference.EditValue) Then
            ' Reference search is a substring match on References, so 45 matches a value like
            ' A1452.
            res = res.AddWith(New FunctionOperator(FunctionOperatorType.Contains, Entity.Fields.References, New OperandValue(txtReference.EditValue.ToString())))
        End If

        ' The interest-level trees and the follow-up date only count while their group is
        ' expanded. Collapsing the group ignores any checks left in place.
        If lgInterestLevels.Expanded Then
            Dim levels = tlInterestLevel.Properties.GetCheckedValues
            ' Each tree adds its own Contains on InterestLevels, so the conditions may be met by
            ' different interest-level rows. A client with one row at a checked level and another
            ' row in a checked product group still matches.
            If levels.Count > 0 Then res = res.AddWith(Entity.Fields.InterestLevels.Contains _
                (EntityInterestLevel.Fields.InterestLevel.In(levels.ToOperandValueArray)))

            Dim leadSources = tlLeadSource.Properties.GetCheckedValues
            If leadSources.Count > 0 Then res = res.AddWith(Entity.Fields.InterestLevels.Contains _
                (EntityInterestLevel.Fields.LeadSource.In(leadSources.ToOperandValueArray)))

            Dim products = tlProductGroup.Properties.GetCheckedValues
            If products.Count > 0 Then res = res.AddWith(Entity.Fields.InterestLevels.Contains _
                (EntityInterestLevel.Fields.ProductGroup.In(products.ToOperandValueArray)))

            ' Keeps clients that have an interest level whose FollowUpOn is on or before the
            ' chosen date. A follow-up due two days before that date therefore still matches.
            If dteFollowUpOn.EditValue IsNot Nothing Then res = res.AddWith(Entity.Fields.InterestLevels.Contains(EntityInterestLevel.Fields.FollowUpOn.LessEqualThan(dteFollowUpOn.EditValue)))
        End If


        ' The dealer tree and the generic filter control are applied unconditionally, after the
        ' name and interest conditions.
        res = res.AddWith(TreeListEntity1.GetCriteria(Entity.Fields.Dealer.ID))
        res = res.AddWith(BmsFilterControl1.GetCriteria())


        Return res

    End Function

    ''' <summary>
    ''' Adds row actions to the grid's context menu after the base menu items. Each action reads
    ''' e.HitInfo.RowHandle when clicked, so it acts on the row that was right-clicked.
    ''' </summary>
    Protected Overrides Sub OnPopupMenuShowing(ByVal Senders As Object, ByVal e As PopupMenuShowingEventArgs)
        MyBase.OnPopupMenuShowing(Senders, e)
        ' Group rows carry no data record, and every action below casts the row to ViewRecord. The
        ' menu is therefore only extended for data rows.
        If e.HitInfo.InRow AndAlso Not ClientGridView.IsGroupRow(e.HitInfo.RowHandle) Then
            ' Merging is offered only to users holding the Client Merge permission. The map
            ' actions need no permission.
            If Allowed(Security.SecuritySystem.Structure.Client.Merge, Session.UserID) Then
                e.Menu.Items.Add(New DXMenuItem("Merge client to another client...",
                                                Sub(menu, arg)
                                                    Dim c As ViewRecord = ClientGridView.GetRow(e.HitInfo.RowHandle)
                                                    Using f As New frmSelectClient
                                                        ' A merge needs both a chosen target client and an
                                                        ' explicit Yes. Choosing No or Cancel after picking
                                                        ' a client leaves both clients untouched.
                                                        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
                                                            If XtraMessageBox.Show(
                                                                    $"Are you sure you wish to merge all related items from {c(Entity.Fields.TradingName)} (ID {c(Entity.Fields.ID)}) to {f.SelectedClientTradingName} (ID {f.SelectedClientID})?{vbCrLf}{Environment.NewLine}{Environment.NewLine}This will only move items such as Jobs/Sales/Assets/Interests/Notes/RDA and not fields such as Phone/Address/Contact etc{vbCrLf}{Environment.NewLine}{Environment.NewLine}Are you sure you wish to continue? (this cannot be undone)", "Confirm Merge",
                                                                    MessageBoxButtons.YesNoCancel) = Windows.Forms.DialogResult.Yes Then
                                                                ' The right-clicked client is the source and the
                                                                ' selected client is the target, matching the
                                                                ' direction described in the confirmation text.
                                                                CType(DefaultFormHandler.Handler, FormHandler).MergeClient(c(Entity.Fields.ID), f.SelectedClientID)
                                                            End If
                                                        End If
                                                    End Using
                                                End Sub))
            End If
            e.Menu.Items.Add(New DXMenuItem("Show Client on map", Sub(menu, arg)
                                                                      Using New BelnorexWaitForm(Me, "Loading Details", "")
                                                                          Dim cNo As Integer = CType(ClientGridView.GetRow(e.HitInfo.RowHandle), ViewRecord)(Entity.Fields.ID)
                                                                          ' GetPosition may return Nothing when the client has
                                                                          ' no map position. In that case the map is only
                                                                          ' shown, not recentred.
                                                                          Dim posClient As Mapping.BelnorexMapItemBase = Program.MainForm.Map.GetPosition(GetType(Entity), cNo)
                                                                          If posClient IsNot Nothing Then Program.MainForm.Map.CenterPositionAndZoom(posClient, 14)
                                                                          DefaultFormHandler.Handler.EnsureMapVisible()
                                                                      End Using
                                                                  End Sub))
            e.Menu.Items.Add(New DXMenuItem("Show route from you to Client",
                                            Sub(menu, arg)
                                                Using New BelnorexWaitForm(Me, "Loading Details", "")
                                                    Dim cNo As Integer = CType(ClientGridView.GetRow(e.HitInfo.RowHandle), ViewRecord)(Entity.Fields.ID)
                                                    Dim posClient As Mapping.BelnorexMapItemObjectBase = Program.MainForm.Map.GetPosition(GetType(Entity), cNo)
                                                    ' The route starts at the current user's dealer
                                                    ' position, looked up by that dealer's ID, and ends
                                                    ' at the client's position.
                                                    Dim posDealer As Mapping.BelnorexMapItemObjectBase = Program.MainForm.Map.GetPosition(GetType(Dealer), Session.GetCurrentUser.Dealer.ID)
                                                    Program.MainForm.Map.SetRoute(posDealer, posClient)
                                                    DefaultFormHandler.Handler.EnsureMapVisible()
                                                End Using
                                            End Sub))

        End If
    End Sub

    ''' <summary>
    ''' Handles group rows of ClientGridView despite its name. Rows grouped on an empty value get
    ''' the caption Not Assigned instead of a blank. The caption keeps the column name, the [#image]
    ''' tag for the group image, and the usual summary text.
    ''' </summary>
    Private Sub DealerGridView_CustomDrawGroupRow(sender As Object, e As RowObjectCustomDrawEventArgs) Handles ClientGridView.CustomDrawGroupRow
        If ClientGridView.GetGroupRowValue(e.RowHandle) Is Nothing Then
            Dim groupRowInfo As GridGroupRowInfo = CType(e.Info, GridGroupRowInfo)
            groupRowInfo.GroupText = String.Format("{0}: [#image]Not Assigned {1}", groupRowInfo.Column.Caption, ClientGridView.GetGroupSummaryText(e.RowHandle))

        End If
    End Sub


    ''' <summary>
    ''' Set up in FormLoading. Clicking it opens an empty detail form for a new Entity.
    ''' </summary>
    Private btnNewClient As BelnorexBarItem(Of BarButtonItem)


    Private Sub btnNewClient_ItemClick(sender As Object, e As ItemClickEventArgs)
        DefaultFormHandler.Handler.OpenDetailForm(Of Entity)()

    End Sub
    ''' <summary>
    ''' Pressing Enter in the name box reloads the grid at once, so the prefix filter from
    ''' GetCriteria takes effect without using another control.
    ''' </summary>
    Private Sub txtClientNameFilter_KeyDown(sender As Object, e As KeyEventArgs) Handles txtClientNameFilter.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return Then
            LoadData()
        End If
    End Sub

    ''' <summary>
    ''' Base setup runs first. The New Client button is then added, restricted by the Client Modify
    ''' permission and hooked to its handler, before SetupFilterTypes fills the filters and trees.
    ''' Export is enabled only for users with the Client Export permission.
    ''' </summary>
    Public Overrides Sub FormLoading()
        MyBase.FormLoading()


        AddToolbarButton(btnNewClient)
        btnNewClient.SetSecurity(Security.SecuritySystem.Structure.Client.Access.Modify, Session)
        btnNewClient.Show("New Client", Belnorex.Resources.Images.ClientAdd16)
        AddHandler btnNewClient.ItemClick, AddressOf btnNewClient_ItemClick

        SetupFilterTypes()
        CanExport = Allowed(Security.SecuritySystem.Structure.Client.Access.Export, Session.UserID)
    End Sub

End Class
