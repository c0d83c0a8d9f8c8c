' Drives the sale list monitor. It builds a side filter panel and combines the filter groups whose
' header check buttons are ticked into one criteria in GetCriteria. It saves and restores that
' filter state through a SaleMonitorViewInfo. It adds a lazily filled "Tasks" column menu built
' from ItemField records, plus row context actions that link a sale to open project forms or show
' it on the map. A quick-filter popup appends text searches to the advanced detail filter. A
' report-menu check button shows or hides the tab header that leads to the pivot view.
Imports Belnorex.Extensions
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.Data.Reports
Imports Belnorex.xUi
Imports Belnorex.xUi.ViewInfo
Imports DevExpress.Utils.Menu
Imports Belnorex.Security
Imports Belnorex.xUi.Reports
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid
Imports DevExpress.Spreadsheet
Imports System.Collections.Generic
Imports DevExpress.DataProcessing
Imports System.Linq
Imports DevExpress.Xpo.DB
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Data.Filtering
Imports System.Drawing
Imports System.Windows.Forms
Imports Belnorex.Diag
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraCharts
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Data.Helpers
Imports DevExpress.XtraEditors.Controls
Imports Belnorex.Resources
Imports Belnorex.xUtils
Imports DevExpress.Xpo
Imports DevExpress.XtraEditors

''' <summary>
''' The monitor is bound to Sale records. Most behaviour comes from overriding BaseMonitor hooks for
''' setup, criteria, context menus and view persistence.
''' </summary>
Public Class frmSaleMonitor
    Inherits Belnorex.xUi.BaseMonitor

    ''' <summary>
    ''' None of these three bar item fields is constructed in this class. Each is first handed to
    ''' AddToolbarButton or AddReportMenuButton before Show, SetSecurity or a handler touches it, so
    ''' that base call must stay first.
    ''' </summary>
    Private btnNewSale As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Private btnShowComments As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Private btnSalePivot As BelnorexBarItem(Of DevExpress.XtraBars.BarCheckItem)

#Region " Monitor Implementation "    
    ''' <summary>
    ''' Tells the base monitor which persisted type the grid rows represent.
    ''' </summary>
    Public Overrides Function MonitorType() As Type
        Return GetType(Belnorex.Data.Objects.Sale)
    End Function

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The header uses the Sale colour lightened by 50, matching the colour the other sale
        ' views share.
        HeaderColor = Lighter(Colors.Sale, 50)
        ' Hidden at start so the user sees only the grid tab. btnSalePivot_DownChanged turns the
        ' header back on when the pivot toggle is checked.
        tgMain.ShowTabHeader = DevExpress.Utils.DefaultBoolean.False
    End Sub

    ''' <summary>
    ''' Used when no saved layout exists. ID is sorted descending with sort index 1, so the highest
    ''' IDs appear at the top.
    ''' </summary>
    Protected Overrides Sub SetupDefaultView()
        GridCustomisation.AddColumn(Sale.Fields.ID, DevExpress.Data.ColumnSortOrder.Descending, 1)
        GridCustomisation.AddColumn(Sale.Fields.SaleDate)
        GridCustomisation.AddColumn(Sale.Fields.Age)
        GridCustomisation.AddColumn(Sale.Fields.Client.DisplayName)
        GridCustomisation.AddColumn(Sale.Fields.Category.Title)
        GridCustomisation.AddColumn(Sale.Fields.Status.Title)
        GridCustomisation.AddColumn(Sale.Fields.StatusPayment.Title)
        GridCustomisation.AddColumn(Sale.Fields.Dealer.Code)
        GridCustomisation.AddColumn(Sale.Fields.PrimaryDealerAssignment.SalePerson.Fullname)
        GridCustomisation.AddColumn(Sale.Fields.TotalSaleCommissionsSubmitted)
        GridCustomisation.AddColumn(Sale.Fields.SubmissionDate)
        GridCustomisation.AddColumn(Sale.Fields.ProvisionedDate)
    End Sub
#End Region                      

#Region " Monitor Customisation In Addition Pagelayout sub group "
    ''' <summary>
    ''' Adds a "Tasks" submenu to the add-column menu. Nothing is queried until the submenu first
    ''' opens, which keeps form load cheap. Both levels use IsLoaded so reopening a menu does not
    ''' add duplicate entries.
    ''' </summary>
    Protected Overrides Function CustomAddColumnMenuItems() As System.Collections.Generic.List(Of DevExpress.XtraBars.BarItem)
        Dim lResult = MyBase.CustomAddColumnMenuItems()
        ' The base may return Nothing, so a fresh list is made to keep the Add below from failing.
        If lResult Is Nothing Then lResult = New List(Of DevExpress.XtraBars.BarItem)
        Dim lParent As Belnorex.xUi.IColumnInfo = New ViewBarSubItem()
        AddHandler CType(lParent, ViewBarSubItem).GetItemData,
            Sub(_sender As Object, _e As EventArgs)
                Dim lSender = CType(_sender, ViewBarSubItem)
                Dim lItems As New List(Of ViewBarSubItem)
                If Not lSender.IsLoaded Then
                    ' Only ItemField rows with LinkType = 1 are offered, sorted by Title. Each
                    ' becomes its own submenu whose children are built when that submenu opens.
                    Dim lFields = Session.GetCollection(Of Belnorex.Data.Objects.ItemField)((Belnorex.Data.Objects.ItemField.Fields.LinkType = 1), False, {New DevExpress.Xpo.SortProperty(New OperandProperty("Title"), SortingDirection.Ascending)})
                    For Each lField In lFields
                        Dim lChild = New Belnorex.xUi.ViewBarSubItem()
                        lChild.Caption = lField.Title
                        AddHandler CType(lChild, ViewBarSubItem).GetItemData,
                            Sub(__sender As Object, __e As EventArgs)
                                ' This runs each time a field's submenu is opened. All three
                                ' buttons are rebuilt on every open, but they are added only on
                                ' the first.
                                Dim l_Sender = CType(__sender, ViewBarSubItem)
                                Dim l_Child = New xUi.ViewBarButtonItem
                                l_Child.Caption = "Value"
                                l_Child.ColumnCaption = lField.Title + " Value"
                                ' Spaces are stripped so the column name is a single token, e.g.
                                ' "Site Visit" gives "SiteVisitValue".
                                l_Child.Name = lField.Title.Replace(" ", "") + "Value"
                                l_Child.IsOperatorField = True
                                ' An operator expression over the sale's Tasks collection filtered
                                ' to this field's ID. For field ID 7 it reads "Tasks[TaskType ==
                                ' 7].Min(Value)". Min yields one value even when several tasks of
                                ' that type exist.
                                l_Child.Field = String.Format("Tasks[TaskType == {0}].Min(Value)", lField.ID)
                                AddHandler CType(l_Child, xUi.ViewBarButtonItem).ItemClick, AddressOf GridCustomisation.AddColumn

                                Dim l_Children = New xUi.ViewBarButtonItem
                                l_Children.Caption = "Count"
                                l_Children.ColumnCaption = lField.Title + " Count"
                                l_Children.Name = lField.Title.Replace(" ", "") + "Count"
                                l_Children.IsOperatorField = True
                                ' The Count column gives how many tasks of this type the sale has,
                                ' for example 0 when none exist.
                                l_Children.Field = String.Format("Tasks[TaskType == {0}].Count()", lField.ID)
                                AddHandler CType(l_Children, xUi.ViewBarButtonItem).ItemClick, AddressOf GridCustomisation.AddColumn

                                Dim l_IsCompleted = New xUi.ViewBarButtonItem
                                l_IsCompleted.Caption = "Done"
                                l_IsCompleted.ColumnCaption = lField.Title + " Done"
                                l_IsCompleted.Name = lField.Title.Replace(" ", "") + "Done"
                                l_IsCompleted.IsOperatorField = True
                                ' Completion is shown through Min over the string form of the
                                ' completed flag, so one value is returned per sale.
                                l_IsCompleted.Field = String.Format("Tasks[TaskType == {0}].Min(IsCompletedString)", lField.ID)
                                AddHandler CType(l_IsCompleted, xUi.ViewBarButtonItem).ItemClick, AddressOf GridCustomisation.AddColumn

                                ' On later opens IsLoaded is already set and the freshly built
                                ' buttons are simply dropped. Order in the menu is Done, Value,
                                ' Count.
                                If Not __sender.IsLoaded Then
                                    l_Sender.AddItem(CType(l_IsCompleted, DevExpress.XtraBars.BarItem))
                                    l_Sender.AddItem(CType(l_Child, DevExpress.XtraBars.BarItem))
                                    l_Sender.AddItem(CType(l_Children, DevExpress.XtraBars.BarItem))
                                    __sender.IsLoaded = True
                                End If
                            End Sub
                        lItems.Add(lChild)
                    Next
                    ' The cast is needed because AddItems lives on BarSubItem, not on the
                    ' IColumnInfo interface the variable is typed as.
                    CType(lParent, DevExpress.XtraBars.BarSubItem).AddItems(lItems.ToArray)
                    lSender.IsLoaded = True
                End If
            End Sub
        ' Caption and Name are set after the handler is attached. This is fine because the handler
        ' only runs when the menu is opened.
        lParent.Caption = "Tasks"
        lParent.Name = "Tasks"
        lResult.Add(lParent)
        Return lResult
    End Function
#End Region

#Region " Load, Setup and Display "

    Public Overrides Sub FormLoaded()
        MyBase.FormLoaded()
        ' Gives the pivot view the same GridCustomisation object the grid uses, so column choices
        ' act on both.
        gvPivot.GridCustomisation = GridCustomisation
    End Sub

    Public Overrides Sub FormLoading()
        MyBase.FormLoading()
        ' Sizes the filter panel to the layout's minimum width plus a vertical scrollbar and 5
        ' pixels of margin. The filter groups then fit without clipping when the scrollbar
        ' appears.
        SplitContainerControl1.Panel1.Width = LayoutControl1.Root.MinSize.Width + SystemInformation.VerticalScrollBarWidth + 5
        'Dates
        filterDate.FilterBy.AddRange(
            {Sale.Fields.SaleDate, Sale.Fields.CreatedOn, Sale.Fields.ApprovedOn, Sale.Fields.CompletedOn, Sale.Fields.SubmissionDate, Sale.Fields.ProvisionedDate, Sale.Fields.FinalisedDate})
        ' The filter defaults to SaleDate over a month window, out of the seven date fields the
        ' user can choose from.
        filterDate.SetFilterBy(Sale.Fields.SaleDate)
        filterDate.DateFilter = BelnorexFilterDate.FilterDateTypeEnum.Month

        ' Loads the person lookup and list filters before the toolbar and quick filters are set
        ' up.
        LoadFilterPanel()

        AddToolbarButton(btnNewSale)
        ' Uses the sale icon with a "new" overlay in the bottom-right corner at 0.55 scale.
        btnNewSale.Show("New Sale", Resources.Images.SaleSvg.AddOverlay(OverlayTypeEnum.NewElement, ContentAlignment.BottomRight, 0.55))
        ' The button's enabled state follows the current user's Modify access to Sale.
        btnNewSale.SetSecurity(Security.SecuritySystem.Structure.Sale.Access.Modify, Session)
        AddHandler btnNewSale.ItemClick, AddressOf btnNewSale_ItemClick

        'Reload Dealer TreeList
        filterUser.UpdateNodes()
        ' Both tree filters are refreshed so they reflect current users and dealers on each form
        ' load.
        filterDealer.UpdateNodes()

        ' Each quick filter prompts for text. An empty or cancelled prompt returns Nothing instead
        ' of a criterion. This one matches sales having any note whose text contains the input.
        AddQuickFilterItem("Note Contents",
            Function()
                Dim lText = XtraInputBox.Show("Enter text to search for in notes", "Quick Note Filter", "")
                If String.IsNullOrEmpty(lText) Then Return Nothing
                Return Sale.Fields.Notes.Contains(Note.Fields.Notes.ContainsText(lText))
            End Function)
        AddQuickFilterItem("Attachment Name",
            Function()
                Dim lText = XtraInputBox.Show("Enter text to search for in attachments", "Quick Filter Attachment", "")
                If String.IsNullOrEmpty(lText) Then Return Nothing
                ' Matches sales having any attachment whose name or description contains the text.
                Return Sale.Fields.Attachments.Contains(CriteriaOperator.Or(Attachment.Fields.Name.ContainsText(lText), Attachment.Fields.Description.ContainsText(lText)))
            End Function)
        AddQuickFilterItem("Lead Source begins with",
            Function()
                Dim lText = XtraInputBox.Show("Enter text that leadsource starts with", "Quick Lead Source", "")
                If String.IsNullOrEmpty(lText) Then Return Nothing
                ' A StartsWith function operator on the lead source display name, so "Web" matches
                ' "Website" but not "New Web".
                Return New DevExpress.Data.Filtering.FunctionOperator(DevExpress.Data.Filtering.FunctionOperatorType.StartsWith, Sale.Fields.LeadSource.DisplayName, lText)
            End Function)
        AddQuickFilterItem("Lead Product Group begins with",
            Function()
                Dim lText = XtraInputBox.Show("Enter text that product starts wtih", "Quick Product Group", "")
                If String.IsNullOrEmpty(lText) Then Return Nothing
                ' The same StartsWith match, applied to the ProductGroup property.
                Return New DevExpress.Data.Filtering.FunctionOperator(DevExpress.Data.Filtering.FunctionOperatorType.StartsWith, Sale.Fields.ProductGroup, lText)
            End Function)
        AddQuickFilterItem("Sale Comments",
            Function()
                Dim lText = XtraInputBox.Show("Enter text to search for in sale comments", "Quick Filter Sale Comment", "")
                If String.IsNullOrEmpty(lText) Then Return Nothing
                ' Either the general comments or the install comments may contain the text.
                Return CriteriaOperator.Or(Sale.Fields.Comments.ContainsText(lText), Sale.Fields.InstallComments.ContainsText(lText))
            End Function)
    End Sub

    ''' <summary>
    ''' The pivot toggle is placed in the report menu, separated by a group line and initially
    ''' unchecked, before the base finishes report setup.
    ''' </summary>
    Protected Overrides Sub AfterSetupReports()
        MyBase.AddReportMenuButton(btnSalePivot)
        btnSalePivot.BarLink.BeginGroup = True
        btnSalePivot.Show("Show Sale Pivot", Resources.Images.Report16)
        btnSalePivot.Item.Checked = False
        AddHandler btnSalePivot.Item.CheckedChanged, AddressOf btnSalePivot_DownChanged
        MyBase.AfterSetupReports()
    End Sub


    Private Sub btnNewSale_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        ' Opens a blank new-sale form through the shared form handler.
        DefaultFormHandler.Handler.OpenForm(Of frmSaleNew)()
    End Sub

    ''' <summary>
    ''' The new count is ignored; UpdateRowCount recomputes the count itself.
    ''' </summary>
    Public Sub RowCountChanged(NewCount As Integer)
        UpdateRowCount()
    End Sub

    ''' <summary>
    ''' The person lookup holds property paths, not users. Whichever path is selected tells
    ''' GetCriteria which sale field the checked users are matched against, defaulting to the
    ''' primary dealer's sales person.
    ''' </summary>
    Private Sub LoadFilterPanel()
        'Setup person filters
        luFilterPerson.Properties.DataSource = New List(Of OperandProperty) From {Sale.Fields.PrimaryDealerAssignment.SalePerson, Sale.Fields.Telemarketer, Sale.Fields.TelemarketerManager, Sale.Fields.Project, Sale.Fields.CreatedBy, Sale.Fields.ApprovedBy, Sale.Fields.CompletedBy}
        ' PropertyName shows each path's text as the lookup's display value.
        luFilterPerson.Properties.DisplayMember = "PropertyName"
        luFilterPerson.EditValue = Sale.Fields.PrimaryDealerAssignment.SalePerson

        'Setup Status Filter
        filterStatus.LoadData(GetType(SaleStatus))
        filterCategory.LoadData(GetType(SaleCategory))
        filterVendor.LoadData(GetType(DealerManufacturer))

        'Set Detail Filter
        filterDetail.DataType = GetType(Sale)
    End Sub

#End Region

#Region "Grid Details"

    ''' <summary>
    ''' Extra items are added only when the right-click lands on a data row, so e.HitInfo.RowHandle
    ''' refers to a real row.
    ''' </summary>
    Protected Overrides Sub OnPopupMenuShowing(ByVal Senders As Object, ByVal e As PopupMenuShowingEventArgs)
        MyBase.OnPopupMenuShowing(Senders, e)
        If e.HitInfo.InDataRow Then
            Dim l_Parent As New DXSubMenuItem("Add to currently viewed Projects")
            ' One entry is added per open frmProject form. An unsaved project shows "New" in place
            ' of its ID, e.g. "Project New - Fit-out".
            For Each X In DefaultFormHandler.Handler.OpenForms
                Dim l_Frm = TryCast(X, frmProject)
                If l_Frm IsNot Nothing Then
                    l_Parent.Items.Add(New DXMenuItem(String.Format("Project {0} - {1}", IIf(l_Frm.Project.IsNew, "New", l_Frm.Project.ID), l_Frm.Project.Title),
                            Sub(menu, arg)
                                ' The row is read when the item is clicked, using the handle
                                ' captured when the menu opened.
                                Dim l_ID As Integer = CType(GridView.GetRow(e.HitInfo.RowHandle), ViewRecord)(Sale.Fields.ID)
                                ' The sale is loaded in the project form's own session so the
                                ' object belongs to the same session as the project it joins. If
                                ' the sale is not found there, nothing is added.
                                Dim l_Obj As Sale = l_Frm.Session.GetObjectByKey(Of Sale)(l_ID)
                                If l_Obj IsNot Nothing Then l_Frm.Project.Sales.Add(l_Obj)
                            End Sub))
                End If
            Next
            ' The submenu appears only when at least one project form is open.
            If l_Parent.Items.Count > 0 Then e.Menu.Items.Add(l_Parent)
            e.Menu.Items.Add(New DXMenuItem("Show Site of Sale on map",
                            Sub(menu, arg)
                                Using New BelnorexWaitForm(Me, "Loading Sale Mapping Data")
                                    Dim lID As Integer = CType(GridView.GetRow(e.HitInfo.RowHandle), ViewRecord)(Sale.Fields.ID)
                                    ' Zoom level 14 is used when a map position exists. The map is
                                    ' made visible even when there is no position.
                                    Dim lItem = Program.MainForm.Map.GetPosition(GetType(Sale), lID)
                                    If lItem IsNot Nothing Then Program.MainForm.Map.CenterPositionAndZoom(lItem, 14)
                                    DefaultFormHandler.Handler.EnsureMapVisible()
                                End Using
                            End Sub))
            e.Menu.Items.Add(New DXMenuItem("Show route from you to Sale Site",
                            Sub(menu, arg)
                                Using New BelnorexWaitForm(Me, "Loading Details")
                                    Dim lID As Integer = CType(GridView.GetRow(e.HitInfo.RowHandle), ViewRecord)(Sale.Fields.ID)
                                    Dim lSaleRoutePosition = Program.MainForm.Map.GetPosition(GetType(Sale), lID)
                                    ' The route starts at the current user's dealer position and
                                    ' ends at the sale's position.
                                    Dim lDealerRoutePosition = Program.MainForm.Map.GetPosition(GetType(Dealer), Session.GetCurrentUser.Dealer.ID)
                                    Program.MainForm.Map.SetRoute(lDealerRoutePosition, lSaleRoutePosition)
                                    DefaultFormHandler.Handler.EnsureMapVisible()
                                End Using
                            End Sub))
        End If
    End Sub

#End Region

#Region "Functions"

    ''' <summary>
    ''' Builds the grid filter from the side panel. Each group contributes only when its first
    ''' header button is checked, and all parts are joined with AND. If every group is off, Nothing
    ''' is returned.
    ''' </summary>
    Public Overrides Function GetCriteria() As xResult(Of CriteriaOperator)
        Dim lCriteria As CriteriaOperator = Nothing

        '********************************************************************************
        'General Filters
        '********************************************************************************
        If lgFilterGeneral.CustomHeaderButtons(0).IsChecked Then
            ' The date filter is always included whenever the General group is on.
            lCriteria = lCriteria.AddWith(filterDate.GetCriteria(), GroupOperatorType.And)
            ' Client text matches when any of six name fields contains it: trading, legal or
            ' display name on the client or on its parent entity.
            If Not String.IsNullOrEmpty(txtClient.EditValue) Then lCriteria = lCriteria.AddWith(
                CriteriaOperator.Or(
                    New FunctionOperator(FunctionOperatorType.Contains, Sale.Fields.Client.TradingName, txtClient.EditValue.ToString.ToOperandValue),
                    New FunctionOperator(FunctionOperatorType.Contains, Sale.Fields.Client.LegalName, txtClient.EditValue.ToString.ToOperandValue),
                    New FunctionOperator(FunctionOperatorType.Contains, Sale.Fields.Client.DisplayName, txtClient.EditValue.ToString.ToOperandValue),
                    New FunctionOperator(FunctionOperatorType.Contains, Sale.Fields.Client.ParentEntity.TradingName, txtClient.EditValue.ToString.ToOperandValue),
                    New FunctionOperator(FunctionOperatorType.Contains, Sale.Fields.Client.ParentEntity.LegalName, txtClient.EditValue.ToString.ToOperandValue),
                    New FunctionOperator(FunctionOperatorType.Contains, Sale.Fields.Client.ParentEntity.DisplayName, txtClient.EditValue.ToString.ToOperandValue)),
                GroupOperatorType.And)
            If Not String.IsNullOrEmpty(txtServiceNumber.EditValue) Then
                ' Matches sales where any linked vendor service's ServiceNumber contains the text.
                lCriteria = lCriteria.AddWith(New ContainsOperator(Sale.Fields.VendorServices, New FunctionOperator(FunctionOperatorType.Contains, VendorService.Fields.ServiceNumber, txtServiceNumber.EditValue.ToString.ToOperandValue)), GroupOperatorType.And)
            End If
            ' A single reference box searches ten places at once. These are six sale reference
            ' fields, three vendor service fields, and the Value of any linked task.
            If Not String.IsNullOrEmpty(txtReferenceNumber.EditValue) Then lCriteria = lCriteria.AddWith(
                CriteriaOperator.Or(
                    New FunctionOperator(FunctionOperatorType.Contains, Sale.Fields.MaximReference, txtReferenceNumber.EditValue.ToString.ToOperandValue),
                    New FunctionOperator(FunctionOperatorType.Contains, Sale.Fields.TRNReference, txtReferenceNumber.EditValue.ToString.ToOperandValue),
                    New FunctionOperator(FunctionOperatorType.Contains, Sale.Fields.PONReference, txtReferenceNumber.EditValue.ToString.ToOperandValue),
                    New FunctionOperator(FunctionOperatorType.Contains, Sale.Fields.SupportReference, txtReferenceNumber.EditValue.ToString.ToOperandValue),
                    New FunctionOperator(FunctionOperatorType.Contains, Sale.Fields.OrderNumber, txtReferenceNumber.EditValue.ToString.ToOperandValue),
                    New FunctionOperator(FunctionOperatorType.Contains, Sale.Fields.InvoiceReference, txtReferenceNumber.EditValue.ToString.ToOperandValue),
                    New ContainsOperator(Sale.Fields.VendorServices, New FunctionOperator(FunctionOperatorType.Contains, VendorService.Fields.OrderNumber, txtReferenceNumber.EditValue.ToString.ToOperandValue)),
                    New ContainsOperator(Sale.Fields.VendorServices, New FunctionOperator(FunctionOperatorType.Contains, VendorService.Fields.ClaimReference, txtReferenceNumber.EditValue.ToString.ToOperandValue)),
                    New ContainsOperator(Sale.Fields.VendorServices, New FunctionOperator(FunctionOperatorType.Contains, VendorService.Fields.ReferenceNumber, txtReferenceNumber.EditValue.ToString.ToOperandValue)),
                    New ContainsOperator(Sale.Fields.Tasks, New FunctionOperator(FunctionOperatorType.Contains, ItemValue.Fields.Value, txtReferenceNumber.EditValue.ToString.ToOperandValue))),
                GroupOperatorType.And)
        End If
        '********************************************************************************
        'Advanced Details Filters
        '********************************************************************************
        If lgFilterDetail.CustomHeaderButtons(0).IsChecked Then
            lCriteria = lCriteria.AddWith(filterDetail.FilterCriteria, GroupOperatorType.And)
        End If
        'Update User / Status Criteria
        '********************************************************************************
        'User Filters
        '********************************************************************************
        If lgFilterUser.CustomHeaderButtons(0).IsChecked Then
            ' Only the tab currently showing applies. The user filter matches against the property
            ' chosen in luFilterPerson, while the dealer filter matches Sale.Dealer.ID.
            If XtraTabControl1.SelectedTabPage Is xtpUsers Then
                lCriteria = lCriteria.AddWith(filterUser.GetCriteria(CType(luFilterPerson.EditValue, Belnorex.Data.Objects.User.FieldsClass)), GroupOperatorType.And)
            ElseIf XtraTabControl1.SelectedTabPage Is xtpDealers Then
                lCriteria = lCriteria.AddWith(filterDealer.GetCriteria(Sale.Fields.Dealer.ID), GroupOperatorType.And)
            End If
            ' The vendor criteria is built twice, once to test for Nothing and once to use. It is
            ' added only when vendors are selected, and then requires the dealer to have a vendor
            ' with a matching manufacturer.
            If filterVendor.GetCriteria(DealerVendor.Fields.Manufacturer.ID) IsNot Nothing Then
                lCriteria = lCriteria.AddWith(New ContainsOperator(Sale.Fields.Dealer.Vendors, filterVendor.GetCriteria(DealerVendor.Fields.Manufacturer.ID)), GroupOperatorType.And)
            End If
        End If
        '********************************************************************************
        'Status Filter
        '********************************************************************************
        If lgFilterStatus.CustomHeaderButtons(0).IsChecked Then lCriteria = lCriteria.AddWith(filterStatus.GetCriteria(Sale.Fields.Status.ID), GroupOperatorType.And)
        '********************************************************************************
        'Category Filter
        '********************************************************************************
        If lgFilterType.CustomHeaderButtons(0).IsChecked Then lCriteria = lCriteria.AddWith(filterCategory.GetCriteria(Sale.Fields.Category.ID), GroupOperatorType.And)
        Return lCriteria
    End Function

#End Region

#Region "Pivot / Reports"

    Private Sub btnSalePivot_DownChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        ' The tab header follows the toggle's checked state. If the item is Nothing, the header
        ' stays hidden.
        tgMain.ShowTabHeader = If(btnSalePivot.Item?.Checked.ToDefaultBoolean, DevExpress.Utils.DefaultBoolean.False)
    End Sub

#End Region

    Private Sub txtClientNameFilter_KeyDown(sender As Object, e As KeyEventArgs) Handles txtClient.KeyDown
        ' Pressing Enter in the client box reloads the grid immediately.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return Then
            LoadData()
        End If
    End Sub

#Region "Controlling GridViewInfo"

    ''' <summary>
    ''' Captures the filter panel state, so a saved view brings back its filters along with the
    ''' grid, pivot and chart layouts.
    ''' </summary>
    Protected Overrides Function GetMonitorViewInfo() As GridViewCustomisationInfo
        Dim lResult As New ViewInfo.SaleMonitorViewInfo(GridView, gvPivot.PivotGrid, gvPivot.Chart)

        lResult.DateFilterType = filterDate.CurrentDateFilterType()
        ' This is Nothing when no date field is selected.
        lResult.DateFilterBy = filterDate.CurrentFilterBy?.PropertyName

        lResult.StatusFilterEnabled = lgFilterStatus.CustomHeaderButtons(0).IsChecked.Value
        ' Selected IDs are copied into arrays so the stored info holds plain values rather than
        ' live filter state.
        lResult.StatusFilterSelectedIds = filterStatus.GetSelectedIds.ToArray

        lResult.TypeFilterEnabled = lgFilterType.CustomHeaderButtons(0).IsChecked.Value
        lResult.TypeFilterSelectedIds = filterCategory.GetSelectedIds.ToArray

        '********************************************************************************
        'User Filters
        '********************************************************************************
        lResult.UserFilterEnabled = lgFilterUser.CustomHeaderButtons(0).IsChecked.Value
        lResult.UserFilterSelectedIds = filterUser.GetCheckedIds.ToArray

        ' Dealer selections are saved alongside user selections regardless of which tab is active.
        lResult.DealerFilterSelectedIds = filterDealer.GetCheckedIds.ToArray

        '********************************************************************************
        'Advanced Details Filters
        '********************************************************************************
        lResult.DetailFilter = filterDetail.FilterCriteria?.ToString

        Return lResult
    End Function

    Protected Overrides Sub SetMonitorViewInfo(info As GridViewCustomisationInfo)
        ' The cast assumes the info was produced by GetMonitorViewInfo above.
        Dim lInfo As ViewInfo.SaleMonitorViewInfo = info

        'Load Filters
        filterDate.SetFilterBy(New DevExpress.Data.Filtering.OperandProperty(lInfo.DateFilterBy))
        ' The date field is restored before the date range type.
        filterDate.SetDateFilter(lInfo.DateFilterType)

        lgFilterStatus.CustomHeaderButtons(0).Properties.Checked = lInfo.StatusFilterEnabled
        ' The null-conditional keeps a missing ID array from failing, passing Nothing instead.
        filterStatus.SetSelectedItems(lInfo.StatusFilterSelectedIds?.ToList())

        ' Turns the stored criteria text back into an operator.
        filterDetail.FilterCriteria = CriteriaOperator.Parse(lInfo.DetailFilter)

        lgFilterType.CustomHeaderButtons(0).Properties.Checked = lInfo.TypeFilterEnabled
        filterCategory.SetSelectedItems(lInfo.TypeFilterSelectedIds?.ToList())

        lgFilterUser.CustomHeaderButtons(0).Properties.Checked = lInfo.UserFilterEnabled
        filterDealer.SetCheckedItems(lInfo.DealerFilterSelectedIds?.ToList())
        filterUser.SetCheckedItems(lInfo.UserFilterSelectedIds?.ToList)

        ' A saved pivot layout checks the toggle. Through its CheckedChanged handler this shows
        ' the tab header. The toggle is not unchecked when there is no layout.
        If Not String.IsNullOrEmpty(lInfo.PivotGridViewInfo) Then
            btnSalePivot.Item.Checked = True
        End If
    End Sub
#End Region

#Region "Quick filter Menu 1 & 4"
    Private Sub DropDownButton1_MouseUp(sender As Object, e As MouseEventArgs) Handles DropDownButton1.MouseUp
        ' Converts the click point to screen coordinates so the popup opens under the mouse.
        QuickFilterMenu.ShowPopup(CType(sender, Control).PointToScreen(e.Location))
    End Sub

    Private fQuickFilterMenu As PopupMenu
    ''' <summary>
    ''' Created on first use and owned by the form's bar manager. Every quick filter item is added
    ''' to this single instance.
    ''' </summary>
    Private ReadOnly Property QuickFilterMenu As PopupMenu
        Get
            If fQuickFilterMenu Is Nothing Then
                fQuickFilterMenu = New DevExpress.XtraBars.PopupMenu(BarManagerBase)
            End If
            Return fQuickFilterMenu
        End Get
    End Property
    ''' <summary>
    ''' Each menu item ANDs the criterion returned by clickAction onto the current advanced detail
    ''' filter, so repeated quick filters accumulate.
    ''' </summary>
    Private Sub AddQuickFilterItem(caption As String, clickAction As Func(Of CriteriaOperator))
        Dim lBtn As New BarButtonItem(BarManagerBase, caption)
        AddHandler lBtn.ItemClick, Sub(o, e)
                                       ' The existing detail filter is kept and extended rather
                                       ' than replaced.
                                       Dim lNewFilter = filterDetail.FilterCriteria.AddWith(clickAction.Invoke(), GroupOperatorType.And)
                                       filterDetail.FilterCriteria = lNewFilter
                                   End Sub
        QuickFilterMenu.AddItem(lBtn)
    End Sub

#End Region

#Region "EnsureVisibility"
    ''' <summary>
    ''' Ticking a group's visible header button expands that group so the active filter's controls
    ''' are in view.
    ''' </summary>
    Private Sub lg_CustomButtonChecked(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles lgFilterGeneral.CustomButtonChecked, lgFilterStatus.CustomButtonChecked, lgFilterType.CustomButtonChecked, lgFilterUser.CustomButtonChecked, lgFilterDetail.CustomButtonChecked
        If e.Button.Properties.Visible Then CType(sender, DevExpress.XtraLayout.LayoutControlGroup).Expanded = True
    End Sub

    Private Sub lg_CustomButtonUnchecked(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles lgFilterGeneral.CustomButtonUnchecked, lgFilterStatus.CustomButtonUnchecked, lgFilterType.CustomButtonUnchecked, lgFilterUser.CustomButtonUnchecked, lgFilterDetail.CustomButtonUnchecked
        ' Unticking collapses the group. This mirrors the handler above for all five filter
        ' groups.
        If e.Button.Properties.Visible Then CType(sender, DevExpress.XtraLayout.LayoutControlGroup).Expanded = False
    End Sub
#End Region

End Class
