' Builds a monitor grid of Dealer records. It has a vendor filter and a status filter, per-vendor
' columns that can be added from the column menu, and toolbar and right-click actions for health
' checks, band templates and the map. The base monitor drives loading: GetCriteria supplies the
' filter, SetupDefaultView the starting columns, and OnAfterLoadData refreshes the licence panel
' after each load. Actions act on all checked rows when more than one row is checked, and
' otherwise on a single row. Band changes commit the form's Session, then call LoadData with
' IdToFocus set so the grid returns to the same partner. GetMonitorViewInfo and SetMonitorViewInfo
' save and restore both filter panels along with the grid view.
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports DevExpress.Xpo.DB
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils.Menu
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.Resources
Imports Belnorex.Security
Imports Belnorex.xUi

Public Class frmDealerMonitor
    Inherits BaseMonitor

    ''' <summary>
    ''' Returns Dealer so the base monitor lists Dealer rows. The handlers below read
    ''' Dealer.Fields.ID from each row's ViewRecord to get back to the partner.
    ''' </summary>
    Public Overrides Function MonitorType() As Type
        Return GetType(Dealer)
    End Function

    ''' <summary>
    ''' These fields are passed to AddMainButton and AddToolbarButton in the constructor while still
    ''' Nothing. The calls made on them straight afterwards need those methods to have filled them
    ''' in.
    ''' </summary>
    Private btnNewDealer As BelnorexBarItem(Of BarButtonItem)
    Private btnShowOnMap As BelnorexBarItem(Of BarButtonItem)

    ''' <summary>
    ''' Adds a Vendors submenu to the base column menu. Its contents are built on demand: the
    ''' manufacturer entries when the submenu asks for its items, and each manufacturer's date items
    ''' when that entry is opened. If the base returns Nothing, a new list is used so that Vendors
    ''' is still added.
    ''' </summary>
    Protected Overrides Function CustomAddColumnMenuItems() As List(Of BarItem)

        Dim list = MyBase.CustomAddColumnMenuItems()
        If list Is Nothing Then list = New List(Of BarItem)

        ' Vendor
        Dim vendorSubItem As New ViewBarSubItem()
        ' GetItemData runs each time the submenu is about to show. The query and item building
        ' repeat on every call, but the IsLoaded flag lets the items be attached only once, so
        ' entries are not duplicated.
        AddHandler vendorSubItem.GetItemData, Sub(_sender, _e)
                                                  Dim senderItem = CType(_sender, ViewBarSubItem)
                                                  Dim manufacturerItems As New List(Of ViewBarSubItem)
                                                  ' No criteria and ascending sort by title, so every
                                                  ' manufacturer gets an entry, in alphabetical order.
                                                  Dim manufacturers = Session.GetCollection(Of DealerManufacturer)(Nothing, False, {New SortProperty(DealerManufacturer.Fields.Title, SortingDirection.Ascending)}, False, False)
                                                  For Each manufacturer As DealerManufacturer In manufacturers
                                                      Dim manufacturerItem As New ViewBarSubItem()
                                                      manufacturerItem.Caption = manufacturer.Title
                                                      ' Each manufacturer entry builds its column items
                                                      ' when opened. The manufacturer used here is the For
                                                      ' Each loop variable, which VB creates fresh per
                                                      ' iteration, so each handler keeps its own
                                                      ' manufacturer.
                                                      AddHandler manufacturerItem.GetItemData, Sub(o, a)
                                                                                                   Dim subItem = CType(o, ViewBarSubItem)
                                                                                                   ' Makes an aggregate column over the partner's
                                                                                                   ' vendor rows for this manufacturer. For ID 5 and
                                                                                                   ' title "Blue Line", the name is
                                                                                                   ' BlueLineEffectiveDate and the caption is "Blue
                                                                                                   ' Line Effective Date". The field is
                                                                                                   ' Vendors[Manufacturer == 5].Max(EffectiveDate), the
                                                                                                   ' latest effective date among that partner's vendor
                                                                                                   ' rows for it. Two titles that differ only by spaces
                                                                                                   ' would give the same name.
                                                                                                   Dim effectiveDateItem As New ViewBarButtonItem With {
                                                                                                       .Caption = "Effective Date",
                                                                                                       .ColumnCaption = manufacturer.Title & " Effective Date",
                                                                                                       .Name = manufacturer.Title.Replace(" ", "") & "EffectiveDate",
                                                                                                       .IsOperatorField = True,
                                                                                                       .Field = String.Format("Vendors[Manufacturer == {0}].Max(EffectiveDate)", manufacturer.ID)
                                                                                                   }
                                                                                                   ' Clicking goes to GridCustomisation.AddColumn with
                                                                                                   ' this item as sender, the same route used by the
                                                                                                   ' other column items here.
                                                                                                   AddHandler effectiveDateItem.ItemClick, AddressOf GridCustomisation.AddColumn
                                                                                                   ' Same pattern as the effective-date item, but
                                                                                                   ' taking the latest ExpiryDate for the manufacturer.
                                                                                                   Dim expiryDateItem As New ViewBarButtonItem With {
                                                                                                       .Caption = "Expiry Date",
                                                                                                       .ColumnCaption = manufacturer.Title & " Expiry Date",
                                                                                                       .Name = manufacturer.Title.Replace(" ", "") & "ExpiryDate",
                                                                                                       .IsOperatorField = True,
                                                                                                       .Field = String.Format("Vendors[Manufacturer == {0}].Max(ExpiryDate)", manufacturer.ID)
                                                                                                   }
                                                                                                   AddHandler expiryDateItem.ItemClick, AddressOf GridCustomisation.AddColumn
                                                                                                   Dim accountRefItem As New ViewBarButtonItem With {
                                                                                                       .Caption = "Account Ref",
                                                                                                       .ColumnCaption = manufacturer.Title & " Ref",
                                                                                                       .Name = manufacturer.Title.Replace(" ", "") & "Ref",
                                                                                                       .IsOperatorField = True,
                                                                                                       .Field = String.Format("Vendors[Manufacturer == {0}].Max(AccountRef)", manufacturer.ID)
                                                                                                   }
                                                                                                   AddHandler accountRefItem.ItemClick, AddressOf GridCustomisation.AddColumn
                                                                                                   ' The date items are attached on the first open
                                                                                                   ' only, expiry first. IsLoaded stops them being
                                                                                                   ' appended again each time the entry reopens.
                                                                                                   If Not o.IsLoaded Then
                                                                                                       subItem.AddItem(expiryDateItem)
                                                                                                       subItem.AddItem(effectiveDateItem)
                                                                                                       o.IsLoaded = True
                                                                                                   End If
                                                                                               End Sub
                                                      manufacturerItems.Add(manufacturerItem)
                                                  Next
                                                  ' Manufacturer entries are attached on the first
                                                  ' open only. On later opens, the newly built list is
                                                  ' dropped.
                                                  If Not senderItem.IsLoaded Then
                                                      vendorSubItem.AddItems(manufacturerItems.ToArray())
                                                      senderItem.IsLoaded = True
                                                  End If
                                              End Sub
        vendorSubItem.Caption = "Vendors"
        vendorSubItem.Name = "Vendors"
        list.Add(vendorSubItem)
        Return list
    End Function

    ''' <summary>
    ''' Checks view permission before anything else is built. A user without Dealer view access gets
    ''' a message and the form is closed without its buttons being set up. The rest of the order
    ''' matters, because each button variable is only usable after AddToolbarButton or AddMainButton
    ''' has been called with it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        If Not SecuritySystem.Structure.Dealer.Access.View.Allowed(Session.UserId) Then
            XtraMessageBox.Show("You do not have permission to view Partner Monitor, if you feel this is in error, please contact your manager", "Access Denied", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.Close()
            Exit Sub
        End If
        ' Adds the address field to the base monitor's RequiredFields next to whatever columns the
        ' view shows.
        RequiredFields.Add(Dealer.Fields.Address)

        'toolbar button to show on map
        AddToolbarButton(btnShowOnMap)
        btnShowOnMap.Show("Show On Map", Images.Map16)
        ' CaptionInMenu shows only the map icon on the toolbar and shows the caption text where
        ' the item appears in a menu.
        btnShowOnMap.Item.PaintStyle = BarItemPaintStyle.CaptionInMenu
        AddHandler btnShowOnMap.ItemClick, AddressOf btnShowOnMap_ItemClick
        ' The new-partner button goes on both the main bar and the toolbar. Its permission and
        ' caption are set further down, after the health button.
        AddMainButton(btnNewDealer)
        AddToolbarButton(btnNewDealer)
        ' Local button for health checks. It starts as Nothing, so AddToolbarButton must have
        ' filled it before the handler can be attached.
        Dim deal As BelnorexBarItem(Of BarButtonItem) = Nothing
        AddToolbarButton(deal)
        ' Collects the partner IDs to check. With more than one checked row, every checked row is
        ' used and its ID is also added to IdsToSelect. With one or no checked rows, only the
        ' focused row is used, so a single checked row that is not focused is ignored.
        AddHandler deal.ItemClick, Sub(o, a)
                                       Dim ids As New List(Of Integer)
                                       If GridCustomisation.Selection.SelectedCount > 1 Then
                                           For i As Integer = 0 To GridCustomisation.Selection.SelectedCount - 1
                                               Dim row = TryCast(GridCustomisation.Selection.GetSelectedRow(i), ViewRecord)
                                               If row IsNot Nothing Then
                                                   Dim selectId = CInt(row(Dealer.Fields.ID))
                                                   ids.Add(selectId)
                                                   If Not IdsToSelect.Contains(selectId) Then
                                                       IdsToSelect.Add(selectId)
                                                   End If
                                               End If
                                           Next
                                       Else
                                           Dim row = TryCast(GridView.GetFocusedRow(), ViewRecord)
                                           ' No focused data row means there is nothing to check,
                                           ' so the handler leaves before any progress form opens.
                                           If row Is Nothing Then Exit Sub
                                           ids.Add(CInt(row(Dealer.Fields.ID)))
                                       End If
                                       If ids.Count = 0 Then Exit Sub
                                       ' Runs the checks one after another on the UI thread, with
                                       ' progress ranging from 0 to the ID count. For three
                                       ' partners the bar reads 1, 2, 3 as each check starts.
                                       ' PerformAndUpdate works by ID, and the grid is not
                                       ' reloaded afterwards.
                                       Using progress As New BelnorexProgressForm(Me, "Updating Partners", "Performing health checks on selected partner's", "performing health checks", 0, ids.Count)
                                           Dim j As Integer = 0
                                           For Each id As Integer In ids
                                               j += 1
                                               progress.UpdateValue(j)
                                               DealerHealthCheck.PerformAndUpdate(id)
                                           Next
                                       End Using
                                   End Sub
        deal.Show("Update Partner Health", Images.HealthSvg)


        ' Enables the new-partner button only for users with Dealer modify permission, checked
        ' through the form's Session.
        btnNewDealer.SetSecurity(SecuritySystem.Structure.Dealer.Access.Modify, Session)
        btnNewDealer.Show("New Partner", Images.DealerAdd16)
        AddHandler btnNewDealer.ItemClick, AddressOf btnNewDealer_ItemClick
    End Sub

    ''' <summary>
    ''' Puts every partner that passes the grid's current filter on the main map, skipping partners
    ''' that are already there. Exits if no data has been loaded yet.
    ''' </summary>
    Private Sub btnShowOnMap_ItemClick(sender As Object, e As ItemClickEventArgs)
        If CurrentData Is Nothing Then Exit Sub
        Using New BelnorexWaitForm(Me, "Loading Map Items")
            Dim idsToAdd = New List(Of Integer)
            For Each r As ViewRecord In GetFilteredRecords()
                Dim id As Integer = r(Dealer.Fields.ID)
                ' A position from FindPosition means the partner is already on the map, so only
                ' partners not yet shown are collected.
                If Program.MainForm.Map.FindPosition(GetType(Dealer), id) IsNot Nothing Then Continue For
                idsToAdd.Add(id)
            Next
            ' Loads the missing partners with one IN query in a separate session. Those objects
            ' therefore belong to dataSession, not the form's Session, and the session is disposed
            ' once they have been handed to the map.
            Using dataSession = DataModule.CreateSession()
                Dim dealers = dataSession.GetCollection(Of Dealer)(Dealer.Fields.ID.In(idsToAdd.ToOperandValueArray),,,, False)
                For Each dealerItem As Dealer In dealers
                    Program.MainForm.Map.AddDealer(dealerItem)
                Next
            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Default view: partner code with an ascending sort, then trading name, category title, status
    ''' title, premise code, dealer code, reporting group name and account manager name.
    ''' </summary>
    Protected Overrides Sub SetupDefaultView()
        GridCustomisation.AddColumn(Dealer.Fields.Code, DevExpress.Data.ColumnSortOrder.Ascending, 1)
        GridCustomisation.AddColumn(Dealer.Fields.TradingName)
        GridCustomisation.AddColumn(Dealer.Fields.Category.Title)
        GridCustomisation.AddColumn(Dealer.Fields.Status.Title)
        GridCustomisation.AddColumn(Dealer.Fields.PremiseCode)
        GridCustomisation.AddColumn(Dealer.Fields.TBSDealerCode)
        GridCustomisation.AddColumn(Dealer.Fields.ReportingGroup.Name)
        GridCustomisation.AddColumn(Dealer.Fields.AccountManager.DisplayName)
    End Sub

    ''' <summary>
    ''' Fills the vendor checked list with DealerManufacturer records and loads the status-state
    ''' options. GetCriteria, GetMonitorViewInfo and SetMonitorViewInfo all read these two panels.
    ''' </summary>
    Public Overrides Sub FormLoading()
        MyBase.FormLoading()
        SetupListBox(GetType(DealerManufacturer), CheckedListBoxControl1)
        HeaderTitle = "Partner Monitor"
        LoadFilterPanel()
    End Sub

    Private Sub LoadFilterPanel()
        filterStatusState.LoadData(GetType(DealerStatusState))
    End Sub

    Private Sub btnNewDealer_ItemClick(sender As Object, e As ItemClickEventArgs)
        DefaultFormHandler.Handler.OpenDetailForm(Of Dealer)()
    End Sub

    ''' <summary>
    ''' A group whose value is Nothing would have a blank header. The text is replaced with the
    ''' column caption, "Not Assigned" and the group summary text.
    ''' </summary>
    Private Sub DealerGridView_CustomDrawGroupRow(sender As Object, e As RowObjectCustomDrawEventArgs) Handles DealerGridView.CustomDrawGroupRow
        If DealerGridView.GetGroupRowValue(e.RowHandle) Is Nothing Then
            Dim gi As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridGroupRowInfo = CType(e.Info, DevExpress.XtraGrid.Views.Grid.ViewInfo.GridGroupRowInfo)
            gi.GroupText = String.Format("{0}: [#image]Not Assigned {1}", gi.Column.Caption, DealerGridView.GetGroupSummaryText(e.RowHandle))
        End If
    End Sub

    ''' <summary>
    ''' Builds the grid filter from both panels. Each checked manufacturer adds a Contains test on
    ''' the partner's Vendors, and these tests are joined with Or. The status-state criteria is then
    ''' joined with And. Checking manufacturers 3 and 7 gives (a vendor row with Manufacturer.ID 3
    ''' Or one with Manufacturer.ID 7) And the status criteria. With no manufacturers checked, only
    ''' the status criteria is combined.
    ''' </summary>
    Public Overrides Function GetCriteria() As xResult(Of CriteriaOperator)

        ' op starts as Nothing. AddWith is an extension method, so it can still be called on it
        ' for the first term.
        Dim op As CriteriaOperator = Nothing
        If CheckedListBoxControl1.CheckedItemsCount > 0 Then
            For Each row As ViewRecord In CheckedListBoxControl1.CheckedItems
                op = op.AddWith(New ContainsOperator(Dealer.Fields.Vendors, DealerVendor.Fields.Manufacturer.ID = DirectCast(row(DealerManufacturer.Fields.ID), Integer).ToOperandValue), GroupOperatorType.Or)
            Next
        End If
        op = op.AddWith(filterStatusState.GetCriteria(Dealer.Fields.Status.State.ID), GroupOperatorType.And)

        Return op
    End Function

    ''' <summary>
    ''' Sets IncludeInactiveRecords so inactive partners are included. RegisterGridCheckSelection
    ''' sets up the row check selection that the multi-row actions read through
    ''' GridCustomisation.Selection.
    ''' </summary>
    Private Sub frmDealerMonitor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        IncludeInactiveRecords = True
        GridCustomisation.RegisterGridCheckSelection()

    End Sub

    ''' <summary>
    ''' Refreshes the licence panel after every load, not just once when the form opens.
    ''' </summary>
    Protected Overrides Sub OnAfterLoadData()
        MyBase.OnAfterLoadData()
        RefreshLicense()
    End Sub

    ''' <summary>
    ''' Stores the selected status-state IDs and the IDs of the checked manufacturers, read from
    ''' each checked ViewRecord, with the grid view. SetMonitorViewInfo reads the same two arrays
    ''' back.
    ''' </summary>
    Protected Overrides Function GetMonitorViewInfo() As GridViewCustomisationInfo
        Dim monitorInfo As New xUi.ViewInfo.DealerMonitorViewInfo(GridView)
        With monitorInfo
            .StateFilterSelectedIds = filterStatusState.GetSelectedIds.ToArray
            Dim vendorIds = New List(Of Integer)
            For Each row As ViewRecord In CheckedListBoxControl1.CheckedItems
                vendorIds.Add(CInt(row(DealerManufacturer.Fields.ID)))
            Next
            .VendorFilterSelectedIds = vendorIds.ToArray
        End With
        Return monitorInfo
    End Function

    ''' <summary>
    ''' Backing field for Templates; it stays Nothing until the property is first read.
    ''' </summary>
    Dim fTemplates As XPCollection(Of DealerBandTemplate)
    ''' <summary>
    ''' Loads band templates on first use, sorted by group and then by title, and keeps them for the
    ''' life of the form. Nothing in this class clears the cache, so templates created later appear
    ''' only in a new form. The sort order is what puts the group submenus and their entries in
    ''' order.
    ''' </summary>
    Private ReadOnly Property Templates As XPCollection(Of DealerBandTemplate)
        Get
            If fTemplates Is Nothing Then
                fTemplates = Session.GetCollection(Of DealerBandTemplate)(Nothing, False, {New SortProperty(DealerBandTemplate.Fields.Group, SortingDirection.Ascending), New SortProperty(DealerBandTemplate.Fields.Title, SortingDirection.Ascending)}, False, False)
            End If
            Return fTemplates
        End Get
    End Property


    ''' <summary>
    ''' Adds partner actions to the right-click menu, but only when the click is on a data row. The
    ''' row's ID is read once here and used by all the menu handlers. Those handlers also use
    ''' e.HitInfo.RowHandle to refocus the clicked row.
    ''' </summary>
    Protected Overrides Sub OnPopupMenuShowing(Senders As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs)
        MyBase.OnPopupMenuShowing(Senders, e)

        If e.HitInfo.InRow And e.HitInfo.InDataRow Then

            Dim row As ViewRecord = DealerGridView.GetRow(e.HitInfo.RowHandle)
            Dim id As Integer = row(Dealer.Fields.ID)
            ' Band items appear only for users allowed to modify band assignments. The health, map
            ' and route items below are added regardless.
            If SecuritySystem.Structure.Dealer.ModifyDealerBandAssignments.Allowed(Me.Session.UserId) Then

                ' Recalculates band multipliers. When more than one row is checked, every checked
                ' row is updated and remembered in IdsToSelect; otherwise only the right-clicked
                ' partner is updated. All changes go in one CommitChanges, then the data reloads
                ' with focus returning to the clicked partner through IdToFocus.
                e.Menu.Items.Add(New DXMenuItem("Update Current Bands", Sub(o, a)
                                                                            GridView.FocusedRowHandle = e.HitInfo.RowHandle
                                                                            Dim dealers As New List(Of Dealer)
                                                                            If GridCustomisation.Selection.SelectedCount > 1 Then
                                                                                For i As Integer = 0 To GridCustomisation.Selection.SelectedCount - 1
                                                                                    Dim selectedRow As ViewRecord = TryCast(GridCustomisation.Selection.GetSelectedRow(i), ViewRecord)
                                                                                    If selectedRow IsNot Nothing Then
                                                                                        Dim selectId As Integer = selectedRow(Dealer.Fields.ID)
                                                                                        ' GetObjectByKey loads the Dealer into the form's
                                                                                        ' Session, so the CommitChanges below saves what
                                                                                        ' UpdateMultipliers changes.
                                                                                        dealers.Add(Session.GetObjectByKey(Of Dealer)(selectId))
                                                                                        If Not IdsToSelect.Contains(selectId) Then
                                                                                            IdsToSelect.Add(selectId)
                                                                                        End If
                                                                                    End If
                                                                                Next
                                                                            Else
                                                                                dealers.Add(Session.GetObjectByKey(Of Dealer)(id))
                                                                            End If
                                                                            For Each dealerItem As Dealer In dealers
                                                                                dealerItem.UpdateMultipliers()
                                                                            Next
                                                                            Session.CommitChanges()
                                                                            IdToFocus = id
                                                                            LoadData()
                                                                        End Sub))

                'band template menu
                Dim bandTemplates As New DXSubMenuItem("Assign Band Template")
                ' Rebuilds the submenu every time it opens. It is cleared, and a child submenu is
                ' created the first time each template group appears. Each template is then added
                ' under its group with the caption "Group Title", so groups come out in the
                ' Templates sort order.
                AddHandler bandTemplates.BeforePopup, Sub(o, eventarg)
                                                          Dim parentMenu As DXSubMenuItem = CType(o, DXSubMenuItem)
                                                          parentMenu.Items.Clear()
                                                          Dim menus = New Dictionary(Of DealerBandCategoryGroupEnum, DevExpress.Utils.Menu.DXSubMenuItem)
                                                          For Each t As DealerBandTemplate In Templates
                                                              If menus.ContainsKey(t.Group) = False Then
                                                                  menus.Add(t.Group, New DevExpress.Utils.Menu.DXSubMenuItem(String.Format("{0}", t.Group.ToString)))
                                                                  parentMenu.Items.Add(menus.Item(t.Group))
                                                              End If
                                                              menus.Item(t.Group).Items.Add(New DXMenuItem(String.Format("{0} {1}", t.Group.ToString, t.Title), Sub(menu, arg)
                                                                                                                                                                    GridView.FocusedRowHandle = e.HitInfo.RowHandle
                                                                                                                                                                    ' Asks for the start date, defaulting to today.
                                                                                                                                                                    ' Cancelling gives Nothing, and nothing is changed.
                                                                                                                                                                    Dim vDate As Date? = XtraInputBoxHelper.ShowDateTime("Effective From", String.Format("Select date to make {0} effective from?", t.Title), Date.Now.Date)
                                                                                                                                                                    If vDate Is Nothing Then Exit Sub
                                                                                                                                                                    'get selected dealers
                                                                                                                                                                    Dim dealers = New List(Of Dealer)
                                                                                                                                                                    If GridCustomisation.Selection.SelectedCount > 1 Then
                                                                                                                                                                        For i As Integer = 0 To GridCustomisation.Selection.SelectedCount - 1
                                                                                                                                                                            Dim selectedRow As ViewRecord = TryCast(GridCustomisation.Selection.GetSelectedRow(i), ViewRecord)
                                                                                                                                                                            If selectedRow IsNot Nothing Then
                                                                                                                                                                                Dim selectId As Integer = selectedRow(Dealer.Fields.ID)
                                                                                                                                                                                dealers.Add(Session.GetObjectByKey(Of Dealer)(selectId))
                                                                                                                                                                                If Not IdsToSelect.Contains(selectId) Then
                                                                                                                                                                                    IdsToSelect.Add(selectId)
                                                                                                                                                                                End If
                                                                                                                                                                            End If
                                                                                                                                                                        Next
                                                                                                                                                                    Else
                                                                                                                                                                        dealers.Add(Session.GetObjectByKey(Of Dealer)(id))
                                                                                                                                                                    End If
                                                                                                                                                                    ' For each selected partner, cuts off overlapping
                                                                                                                                                                    ' assignments in the same template group and inserts
                                                                                                                                                                    ' the new one up to the next later start.
                                                                                                                                                                    For Each dealerItem In dealers
                                                                                                                                                                        'find other bands with similar group
                                                                                                                                                                        Dim assi = dealerItem.BandAssignments.Where(Function(a) a.Template IsNot Nothing AndAlso a.Template.Group = t.Group AndAlso a.EffectiveFrom < vDate AndAlso (a.EffectiveTill Is Nothing OrElse a.EffectiveTill > vDate)).ToList
                                                                                                                                                                        ' Earliest later start in the same group.
                                                                                                                                                                        ' DefaultIfEmpty(Nothing) makes Min return Nothing
                                                                                                                                                                        ' when there is none, and the new assignment is then
                                                                                                                                                                        ' open-ended. In the example this gives day 60, so
                                                                                                                                                                        ' the new band runs from day 30 to day 60. An
                                                                                                                                                                        ' assignment that starts exactly on the chosen date
                                                                                                                                                                        ' matches neither query and is left unchanged.
                                                                                                                                                                        Dim nextDate = dealerItem.BandAssignments.Where(Function(a) a.Template IsNot Nothing AndAlso a.Template.Group = t.Group AndAlso a.EffectiveFrom > vDate).Select(Function(a) CType(a.EffectiveFrom, Date?)).DefaultIfEmpty(Nothing).Min()
                                                                                                                                                                        'update previous 
                                                                                                                                                                        If assi.Count > 0 Then
                                                                                                                                                                            For Each s In assi
                                                                                                                                                                                s.EffectiveTill = vDate
                                                                                                                                                                            Next
                                                                                                                                                                        End If
                                                                                                                                                                        ' Created in the form's Session, so the single
                                                                                                                                                                        ' commit below saves it together with the shortened
                                                                                                                                                                        ' assignments.
                                                                                                                                                                        Dim band = New DealerBandTemplateAssignment(Session)
                                                                                                                                                                        band.EffectiveFrom = vDate.Value
                                                                                                                                                                        band.Template = t
                                                                                                                                                                        band.EffectiveTill = nextDate
                                                                                                                                                                        dealerItem.BandAssignments.Add(band)
                                                                                                                                                                    Next
                                                                                                                                                                    ' One commit covers every selected partner. The grid
                                                                                                                                                                    ' then reloads and refocuses the clicked partner.
                                                                                                                                                                    Session.CommitChanges()
                                                                                                                                                                    IdToFocus = id
                                                                                                                                                                    LoadData()
                                                                                                                                                                End Sub))
                                                          Next

                                                      End Sub
                e.Menu.Items.Add(bandTemplates)
            End If

            ' Opens the health form for the right-clicked row only, whatever rows are checked,
            ' passing the partner ID to the form handler.
            e.Menu.Items.Add(New DXMenuItem("Show Partner Health", Sub(menu, arg)
                                                                       Dim healthRow = TryCast(DealerGridView.GetRow(e.HitInfo.RowHandle), ViewRecord)
                                                                       Dim dealerId As Integer = Convert.ToInt32(healthRow(Dealer.Fields.ID))
                                                                       DefaultFormHandler.Handler.OpenForm(Of frmDealerHealth)(False, Function(f) f.DealerId = dealerId, FormHandlerBase.OpenFormType.NewInstance, {dealerId})
                                                                   End Sub))
            ' Centres the main map on the partner at zoom 14 when it has a position, and makes the
            ' map visible either way. A missing position only skips the centring.
            e.Menu.Items.Add(New DXMenuItem("Show Partner on map", Sub(menu, arg)
                                                                       Dim dealerId As Integer = Convert.ToInt32(TryCast(DealerGridView.GetRow(e.HitInfo.RowHandle), ViewRecord)(Dealer.Fields.ID))
                                                                       Dim pos = Program.MainForm.Map.GetPosition(GetType(Dealer), dealerId)
                                                                       If pos IsNot Nothing Then
                                                                           Program.MainForm.Map.CenterPositionAndZoom(pos, 14)
                                                                       End If
                                                                       DefaultFormHandler.Handler.EnsureMapVisible()
                                                                   End Sub))
            ' The route item is offered only when the current user is linked to a partner
            ' (DealerId above zero), because the route starts at that partner.
            If Session.GetUserInfo.DealerId > 0 Then
                e.Menu.Items.Add(New DXMenuItem("Show route from you to Partner", Sub(menu, arg)
                                                                                      Using New BelnorexWaitForm(Me, "Loading Data")
                                                                                          Dim dealerId As Integer = CType(DealerGridView.GetRow(e.HitInfo.RowHandle), ViewRecord)(Dealer.Fields.ID)
                                                                                          Dim pos = Program.MainForm.Map.GetPosition(GetType(Dealer), dealerId)
                                                                                          ' The user's own location is taken as the map
                                                                                          ' position of their linked partner.
                                                                                          Dim userPos = Program.MainForm.Map.GetPosition(GetType(Dealer), Session.GetUserInfo.DealerId)
                                                                                          Program.MainForm.Map.SetRoute(userPos, pos, False)
                                                                                          DefaultFormHandler.Handler.EnsureMapVisible()
                                                                                      End Using
                                                                                  End Sub))
            End If

        End If
    End Sub

    ''' <summary>
    ''' Shows the licence panel with an unlimited count for users who can view partners and hides it
    ''' otherwise. It runs after every data load.
    ''' </summary>
    Private Sub RefreshLicense()
        If SecuritySystem.Structure.Dealer.Access.View.Allowed(Session.UserId) Then
            FlowLayoutPanel1.Visible = True
            lblLicenseDealer.Text = "<b>Partners Licensed:</b> Unlimited"
        Else
            FlowLayoutPanel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Restores what GetMonitorViewInfo saved: first the base view, then the status selection, then
    ''' the vendor list. Each saved vendor ID is matched to a list item by manufacturer ID and
    ''' checked. IDs with no matching item are skipped, and items already checked stay checked. info
    ''' must be a DealerMonitorViewInfo, otherwise the CType throws.
    ''' </summary>
    Protected Overrides Sub SetMonitorViewInfo(info As GridViewCustomisationInfo)
        MyBase.SetMonitorViewInfo(info)
        With CType(info, xUi.ViewInfo.DealerMonitorViewInfo)

            filterStatusState.SetSelectedItems(.StateFilterSelectedIds.ToList)

            For Each vendorId As Integer In .VendorFilterSelectedIds
                Dim vendorItem = CheckedListBoxControl1.Items.FirstOrDefault(Function(o) CInt(CType(CType(o, DevExpress.XtraEditors.Controls.ListBoxItem).Value, ViewRecord)(DealerManufacturer.Fields.ID)) = vendorId)
                If vendorItem IsNot Nothing Then
                    vendorItem.CheckState = CheckState.Checked
                End If
            Next
        End With

    End Sub

End Class
