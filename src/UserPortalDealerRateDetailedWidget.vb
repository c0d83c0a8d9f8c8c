' Shows the current user's dealer rate card as a master-detail grid. Each master row is a band
' template assigned to the dealer, with its effective dates and title, and expanding a row lists
' that template's bands with their category, band, multiplier and comment. Initialise sets the row
' type and adds the Refresh button, and LoadDefaultView defines the master columns.
' LoadDefaultViewCompleted then builds the detail view, wires the master-detail events and loads
' the first data. LoadData rebuilds the rows from the current user's dealer on that first load and
' on every Refresh click.
Imports DevExpress.Data
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions

Public Class UserPortalDealerRateDetailedWidget : Inherits UserPortalBaseWidget
    ''' <summary>
    ''' Created and wired in Initialise, and each click reloads the rows.
    ''' </summary>
    Dim btnRefresh As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Dim btnAdd As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    ''' <summary>
    ''' The one detail view used for every expanded master row. It is built in
    ''' LoadDefaultViewCompleted, and the level-default-view handler returns this field.
    ''' </summary>
    Dim viewAssignment As GridView
    Dim xpviewAssignment As DevExpress.Xpo.XPView


    Public Sub New()

        InitializeComponent()
        Me.Text = "Dealer Rate Card"
        Me.Image = Resources.Images.MultiplierSvg


    End Sub

    Private Sub gridBand_RowStyle(sender As Object, e As RowStyleEventArgs)
        Dim _detail As DealerBandTemplateAssignment = TryCast(gridBand.GridView.GetRow(e.RowHandle), DealerBandTemplateAssignment)
        If Not _detail Is Nothing Then
            If _detail.EffectiveFrom > Now Then
                e.HighPriority = True
                e.Appearance.ForeColor = e.Appearance.ForeColor.Lighter(40)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Supplies the detail rows for an expanded master row by copying the bands in that row's
    ''' template dictionary into a list, which the detail view then sorts by category. A row that is
    ''' not a DealerBandTemplateAssignmentInfo gets no child list.
    ''' </summary>
    Private Sub gridBand_MasterRowGetChildList(sender As Object, e As MasterRowGetChildListEventArgs)
        Dim view As GridView = TryCast(sender, GridView)
        If view IsNot Nothing Then
            Dim templateAssignment = TryCast(view.GetRow(e.RowHandle), DealerBandTemplateAssignmentInfo)
            If templateAssignment IsNot Nothing Then
                e.ChildList = templateAssignment.Template.Assignments.Values.ToList()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every expanded row uses the single shared viewAssignment as its detail view.
    ''' </summary>
    Private Sub gridBand_MasterRowGetLevelDefaultView(sender As Object, e As MasterRowGetLevelDefaultViewEventArgs)
        e.DefaultView = Me.viewAssignment
    End Sub
    ''' <summary>
    ''' Each master row has exactly one relation, which the two handlers below name and caption
    ''' Assignments.
    ''' </summary>
    Private Sub gridBand_MasterRowGetRelationCount(sender As Object, e As MasterRowGetRelationCountEventArgs)
        e.RelationCount = 1
    End Sub
    Private Sub gridBand_MasterRowGetRelationDisplayCaption(sender As Object, e As MasterRowGetRelationNameEventArgs)
        e.RelationName = "Assignments"
    End Sub
    Private Sub gridBand_MasterRowGetRelationName(sender As Object, e As MasterRowGetRelationNameEventArgs)
        e.RelationName = "Assignments"
    End Sub

    Private Sub gridUsers_LoadDefaultViewCompleted(sender As Object, e As EventArgs) Handles gridBand.LoadDefaultViewCompleted
        ' Turning off predefined-only details lets the grid show the relation supplied by the
        ' MasterRowGet events rather than only the relations in its level tree.
        gridBand.GridControl.ShowOnlyPredefinedDetails = False
        gridBand.GridView.OptionsDetail.AllowOnlyOneMasterRowExpanded = False
        gridBand.GridView.OptionsDetail.DetailMode = DetailMode.Default
        gridBand.GridView.OptionsDetail.EnableMasterViewMode = True
        gridBand.GridView.OptionsDetail.ShowEmbeddedDetailIndent = DefaultBoolean.True
        gridBand.GridView.OptionsDetail.SmartDetailExpandButtonMode = DetailExpandButtonMode.CheckAllDetails
        gridBand.GridControl.ShowOnlyPredefinedDetails = False
        gridBand.GridView.OptionsBehavior.AllowPixelScrolling = DefaultBoolean.False
        ' Together with MasterRowEmpty always reporting False, this lets a template with no bands
        ' still be expanded to an empty detail.
        gridBand.GridView.OptionsDetail.AllowExpandEmptyDetails = True
        gridBand.GridView.OptionsDetail.ShowDetailTabs = False

        Me.viewAssignment = New GridView(Me.gridBand.GridControl)
        Me.viewAssignment.Name = "viewAssignment"
        ' The detail list is display only. It has no new-item row, and band rows cannot belnorex
        ' further.
        viewAssignment.OptionsView.NewItemRowPosition = NewItemRowPosition.None
        viewAssignment.OptionsDetail.EnableMasterViewMode = False

        ' Detail rows are ordered by category, ascending.
        Dim gridCol As GridColumn = viewAssignment.Columns.AddVisible(DealerBandAssignment.Fields.BandCategory.PropertyName, "Category")
        gridCol.Width = 150
        gridCol.SortIndex = 0
        gridCol.SortOrder = ColumnSortOrder.Ascending

        viewAssignment.Columns.AddVisible(DealerBandAssignment.Fields.Band.PropertyName, "Band").Width = 250

        viewAssignment.Columns.AddVisible(DealerBandAssignment.Fields.Multiplier.PropertyName, "Multiplier").Width = 100
        viewAssignment.Columns.AddVisible(DealerBandAssignment.Fields.Comment.PropertyName, "Comment").Width = 300


        ' The handlers are attached only after viewAssignment exists, so an expansion never asks
        ' for a default view that is still Nothing.
        AddHandler gridBand.GridView.MasterRowGetRelationName, AddressOf gridBand_MasterRowGetRelationName
        AddHandler gridBand.GridView.MasterRowGetRelationDisplayCaption, AddressOf gridBand_MasterRowGetRelationDisplayCaption
        AddHandler gridBand.GridView.MasterRowGetRelationCount, AddressOf gridBand_MasterRowGetRelationCount
        AddHandler gridBand.GridView.MasterRowGetLevelDefaultView, AddressOf gridBand_MasterRowGetLevelDefaultView
        AddHandler gridBand.GridView.MasterRowGetChildList, AddressOf gridBand_MasterRowGetChildList
        AddHandler gridBand.GridView.MasterRowEmpty, AddressOf gridBand_MasterRowEmpty
        AddHandler gridBand.GridView.RowStyle, AddressOf gridBand_RowStyle


        ' The first load happens here, after both the master and detail views are configured.
        LoadData()

    End Sub



    ''' <summary>
    ''' Reporting every master row as non-empty keeps the belnorex button on all rows, so a template's
    ''' bands can be opened before any child list has been asked for.
    ''' </summary>
    Private Sub gridBand_MasterRowEmpty(sender As Object, e As MasterRowEmptyEventArgs)
        e.IsEmpty = False
    End Sub

    Private Sub btnRefresh_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        LoadData()
    End Sub

    ''' <summary>
    ''' Sets the row type the grid expects before any view is loaded, then puts the Refresh button
    ''' on the grid's bar.
    ''' </summary>
    Protected Overrides Sub Initialise()
        MyBase.Initialise()
        gridBand.DataType = GetType(DealerBandTemplateAssignmentInfo)
        gridBand.BarManager = Me.BarManager
        btnRefresh = New BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
        gridBand.Bar.AddItem(btnRefresh)
        btnRefresh.Show("Refresh", Resources.Images.RefreshSvg)
        AddHandler btnRefresh.ItemClick, AddressOf btnRefresh_ItemClick
    End Sub

    Public Overrides Sub LoadWidget()
        MyBase.LoadWidget()
    End Sub

    Private Sub gridBand_LoadDefaultView(sender As Object, e As EventArgs) Handles gridBand.LoadDefaultView
        gridBand.GridView.OptionsView.ShowGroupedColumns = True


        With DealerBandTemplateAssignment.Fields
            ' EffectiveFrom is the primary sort key, descending, so the newest assignments come
            ' first. The template title added below is the second key.
            Dim gridCol As GridColumn = gridBand.Info.AddColumn(.EffectiveFrom.PropertyName, False, xUtils.BindType.Default, Nothing)
            gridCol.SortIndex = 0
            gridCol.SortOrder = ColumnSortOrder.Descending
            gridCol.Width = 150
            gridBand.Info.AddColumn(.EffectiveTill.PropertyName, False, xUtils.BindType.Default, Nothing).Width = 150
            gridCol = gridBand.Info.AddColumn(.Template.Title.PropertyName, False, xUtils.BindType.Default, Nothing)
            gridCol.SortIndex = 1
            gridCol.Width = 300
        End With

    End Sub

    Private Async Sub LoadData()
        Me.ShowBusyOverlay(True)
        ' The band templates assigned to the user's dealer, each with its bands keyed by ID.
        Dim rows As New List(Of DealerBandTemplateAssignmentInfo)
        ' With no current user or no dealer, rows stays empty and the grid is cleared instead of
        ' keeping old rows.
        Dim dealer = Session.GetCurrentUser()?.Dealer
        If dealer IsNot Nothing Then
            ' Assignments without a template are skipped, because both the title and the bands are
            ' read from the template.
            For Each assignment In dealer.BandAssignments.Where(Function(a) a.Template IsNot Nothing)
                Dim template As New DealerBandTemplateInfo With {.Title = assignment.Template.Title}
                For Each band In assignment.Template.Assignments
                    template.Assignments.Add(band.ID, band)
                Next
                ' An assignment whose EffectiveTill has no value is stored with that type's
                ' default value instead of Nothing.
                rows.Add(New DealerBandTemplateAssignmentInfo With {.EffectiveFrom = assignment.EffectiveFrom, .EffectiveTill = assignment.EffectiveTill.GetValueOrDefault(), .Template = template})
            Next
        End If
        ' Assigning a new list replaces all master rows at once.
        gridBand.GridControl.DataSource = rows
        Me.HideBusyOverlay()
    End Sub
End Class
