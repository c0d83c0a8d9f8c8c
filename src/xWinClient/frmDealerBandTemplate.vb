' Shows and edits a dealer band template: its title and group, a grid of its band assignments, and
' a grid of the dealers that reference the template. Both constructors call Init, which builds the
' toolbar buttons, the checkbox selection and the grid repository editors, while the base form
' drives binding, lookup setup and the ItemChanged event. ItemChanged gives the template's
' Assignments collection to the band grid and, for a saved template, runs LoadDealers. The two
' toolbar actions walk the checked assignment rows, ask for comments and a multiplier for each
' row, and add new assignments to this template or to one picked from a lookup.
Imports System.ComponentModel
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports Belnorex.Actions
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.Security
Imports Belnorex.xUi
Imports Belnorex.xUtils
Imports DevExpress.Xpo.Helpers
Imports DevExpress.XtraGrid.Views.Base

Namespace xWinClient
Public Class frmDealerBandTemplate
    Inherits BaseDetailForm

    ''' <summary>
    ''' Wraps an already loaded object; Init runs only after the base constructor has finished.
    ''' </summary>
    Public Sub New(ByVal [DetailItem] As BaseObject)
        MyBase.New([DetailItem])
        Init()
    End Sub
    ''' <summary>
    ''' Opens by key with the given open actions, then runs the same Init as the other constructor.
    ''' </summary>
    Public Sub New(ByVal [ID] As Object, ByVal OpenActions As FormActionCollection)
        MyBase.New([ID], OpenActions)
        Init()
    End Sub

    ''' <summary>
    ''' Tells the base detail form which persistent type this form loads and edits.
    ''' </summary>
    Public Overrides Function DetailItemType() As Type
        Return GetType(Objects.DealerBandTemplate)
    End Function

    Public Overrides Sub UpdateGUI()
        MyBase.UpdateGUI()
    End Sub

    ''' <summary>
    ''' Binds the form header to the Title field as well as the title text box, so the header
    ''' follows edits to the title.
    ''' </summary>
    Protected Overrides Sub BindControls()
        MyBase.BindControls()
        Bind(Me, NameOf(HeaderDetailTitle), Objects.DealerBandTemplate.Fields.Title)
        Bind(txtTitle, Objects.DealerBandTemplate.Fields.Title)
        Bind(luGroup, Objects.DealerBandTemplate.Fields.Group)
    End Sub

    ''' <summary>
    ''' Fills the two grid lookup editors and the group lookup asynchronously with their matching
    ''' object types.
    ''' </summary>
    Protected Overrides Sub SetupLookups()
        MyBase.SetupLookups()
        SetupLookupEditAsync(Of DealerBand)(rluBand)
        SetupLookupEditAsync(Of DealerBandCategory)(rluBandCategory)
        SetupLookupEditAsync(Of DealerBandCategoryGroupEnum)(luGroup)
    End Sub

    ''' <summary>
    ''' Adds a new assignment to this template for each checked row, copying its band and category,
    ''' and leaves the checked rows in place.
    ''' </summary>
    Private Sub btnSupercede_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnSupercede.ItemClick
        If gridBand.Info.Selection.SelectedCount = 0 Then
            XtraMessageBox.Show("Nothing selected", "Nope")
            Return
        End If

        ' Cancelling the date prompt ends the action before any comment is asked for.
        Dim effective = XtraInputBoxHelper.ShowDateTime("Select Date",
                                                        "Select the date these assignments should be end and the new ones begin")
        If effective IsNot Nothing Then
            Dim coment = XtraInputBoxHelper.ShowText("Enter Comment", "Enter comment dealers will see for this rate",
                                                     String.Empty)
            ' Cancelling either comment prompt returns before any assignment is created, so the
            ' action is all or nothing up to this point.
            If coment Is Nothing Then Return
            Dim internalComment = XtraInputBoxHelper.ShowText("Enter Internal Comment",
                                                              "Enter internal comment for BRALEDOR only",
                                                              String.Empty)
            If internalComment Is Nothing Then Return

            For i = 0 To gridBand.Info.Selection.SelectedCount - 1
                Dim existingAssignment = DirectCast(gridBand.Info.Selection.GetSelectedRow(i), DealerBandAssignment)
                Dim newAssignment = New DealerBandAssignment(Session) With {.Band = existingAssignment.Band, .BandCategory = existingAssignment.BandCategory, _
                                    .Comment = coment, .InternalComment = internalComment}

                ' The prompt opens with the old multiplier, and cancelling it keeps that value.
                ' For a row at 1.25, cancelling gives the new assignment 1.25 too.
                Dim Multiplier = XtraInputBoxHelper.ShowDecimal("Enter Multiplier",
                                                                $"Multiplier for <b>{existingAssignment.Band?.Title}</b> of <b>{existingAssignment.BandCategory?.Title}</b>?",
                                                                existingAssignment.Multiplier)
                If Multiplier Is Nothing Then
                    newAssignment.Multiplier = existingAssignment.Multiplier
                Else
                    newAssignment.Multiplier = Multiplier
                End If
                Template.Assignments.Add(newAssignment)
            Next
            ' Clears the checkboxes so that a second click does not copy the same rows again.
            gridBand.Info.Selection.ClearSelection()
        End If
    End Sub
    ''' <summary>
    ''' Uses the same per-row steps as Supercede, but adds the new assignments to a template chosen
    ''' from a lookup in this form's session.
    ''' </summary>
    Private Sub btnCopyTo_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnCopyTo.ItemClick
        If gridBand.Info.Selection.SelectedCount = 0 Then
            XtraMessageBox.Show("Nothing selected", "Nope")
            Return
        End If

        Dim template = XtraInputBoxHelper.ShowLookup(Of DealerBandTemplate)("Select Template",
                                                                            "Which template do you wish to copy to?",
                                                                            Nothing, Session)
        ' Cancelling the template lookup leaves nothing to do.
        If template IsNot Nothing Then
            Dim coment = XtraInputBoxHelper.ShowText("Enter Comment", "Enter comment dealers will see for this rate",
                                                     String.Empty)
            If coment Is Nothing Then Return
            Dim internalComment = XtraInputBoxHelper.ShowText("Enter Internal Comment",
                                                              "Enter internal comment for BRALEDOR only",
                                                              String.Empty)
            If internalComment Is Nothing Then Return

            For i = 0 To gridBand.Info.Selection.SelectedCount - 1
                Dim existingAssignment = DirectCast(gridBand.Info.Selection.GetSelectedRow(i), DealerBandAssignment)
                Dim newAssignment = New DealerBandAssignment(Session) With {.Band = existingAssignment.Band, .BandCategory = existingAssignment.BandCategory,
                                    .Comment = coment, .InternalComment = internalComment}

                Dim Multiplier = XtraInputBoxHelper.ShowDecimal("Enter Multiplier",
                                                               $"Multiplier for <b>{existingAssignment.Band?.Title}</b> of <b>{existingAssignment.BandCategory?.Title}</b>?",
                                                               existingAssignment.Multiplier)
                If Multiplier Is Nothing Then
                    newAssignment.Multiplier = existingAssignment.Multiplier
                Else
                    newAssignment.Multiplier = Multiplier
                End If
                ' The local template is the chosen target, not this form's Template property.
                template.Assignments.Add(newAssignment)
            Next
            gridBand.Info.Selection.ClearSelection()
        End If
    End Sub

    ''' <summary>
    ''' Runs when the detail item changes and points the band grid at the new template's
    ''' Assignments.
    ''' </summary>
    Private Sub frmDealerBandTemplate_ItemChanged() Handles Me.ItemChanged
        If DetailItem Is Nothing Then Return
        gridBand.Info.AllowDelete = SecuritySystem.Structure.Dealer.ModifyDealerBandAssignments.Allowed(Session.UserId)
        gridBand.Collection = Template.Assignments
        ' The test passes only when Template exists and IsNew is False. A Nothing template makes
        ' the comparison Nothing, and Not Nothing is not True, so dealers are not loaded. This
        ' also avoids the warning box in LoadDealers for new templates.
        If Not Template?.IsNew = True Then
            LoadDealers()
        End If
    End Sub
    ''' <summary>
    ''' Sets the default columns of the assignment grid, shown read-only unless ViewChanged unlocks
    ''' them.
    ''' </summary>
    Private Sub gridBand_LoadDefaultView(sender As Object, e As EventArgs) Handles gridBand.LoadDefaultView
        gridBand.Info.AddColumn(DealerBandAssignment.Fields.Band)
        gridBand.Info.AddColumn(DealerBandAssignment.Fields.BandCategory)
        gridBand.Info.AddColumn(DealerBandAssignment.Fields.Multiplier)
        gridBand.Info.AddColumn(DealerBandAssignment.Fields.Comment)
        gridBand.Info.AddColumn(DealerBandAssignment.Fields.InternalComment)
    End Sub

    ''' <summary>
    ''' Only users with the assignment permission get editable columns, deleting and a new-item row
    ''' at the top. Otherwise the grid stays read-only.
    ''' </summary>
    Private Sub gridBand_ViewChanged(sender As Object, e As EventArgs) Handles gridBand.ViewChanged
        If SecuritySystem.Structure.Dealer.ModifyDealerBandAssignments.Allowed(Session.UserId) Then
            gridBand.SetColumnEditable(DealerBandAssignment.Fields.Band, rluBand)
            gridBand.SetColumnEditable(DealerBandAssignment.Fields.BandCategory, rluBandCategory)
            ' The multiplier cell uses the combo whose list is rebuilt on each popup in Init, so
            ' the choices match the focused row.
            gridBand.SetColumnEditable(DealerBandAssignment.Fields.Multiplier, rcboMultiplier)
            gridBand.SetColumnEditable(DealerBandAssignment.Fields.Comment)
            gridBand.SetColumnEditable(DealerBandAssignment.Fields.InternalComment)
            gridBand.Info.AllowDelete = True
            gridBand.GridView.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
        End If
    End Sub
    ''' <summary>
    ''' The four band columns show which band slot of the dealer points at this template.
    ''' </summary>
    Private Sub gridDealers_LoadDefaultView(sender As Object, e As EventArgs) Handles gridDealers.LoadDefaultView
        gridDealers.Info.AddColumn(Dealer.Fields.Code)
        gridDealers.Info.AddColumn(Dealer.Fields.TradingName)
        gridDealers.Info.AddColumn(Dealer.Fields.BandComplexData.Title)
        gridDealers.Info.AddColumn(Dealer.Fields.BandFixed.Title)
        gridDealers.Info.AddColumn(Dealer.Fields.BandMobility.Title)
        gridDealers.Info.AddColumn(Dealer.Fields.BandTBS.Title)
    End Sub
    Private Sub gridDealers_LoadDefaultViewCompleted(sender As Object, e As EventArgs) Handles gridDealers.LoadDefaultViewCompleted

    End Sub
    ''' <summary>
    ''' Reloads the dealer list on demand, which is useful after the template is saved.
    ''' </summary>
    Private Sub gridDealers_RefreshItemClick(sender As Object, e As ItemClickEventArgs) _
        Handles gridDealers.RefreshItemClick
        LoadDealers()
    End Sub

    ''' <summary>
    ''' Rows are ViewRecord values rather than Dealer objects. The ID read here is loaded because
    ''' LoadDealers adds it to the fetched properties.
    ''' </summary>
    Private Sub gridDealers_RowDoubleClick(sender As Object, e As RowDoubleClickEventArgs) _
        Handles gridDealers.RowDoubleClick
        Dim rec = CType(e.RowObject, ViewRecord)
        DefaultFormHandler.Handler.OpenDetailForm(Of Dealer)(rec(Dealer.Fields.ID))
    End Sub
    ''' <summary>
    ''' InitializeComponent must run first so the grids and bar manager exist before they are set up
    ''' below.
    ''' </summary>
    Private Sub Init()
        'Initialize 
        InitializeComponent()
        MyBase.IconSvg = Belnorex.Resources.Images.MultiplierSvg
        MyBase.HeaderColor = Belnorex.Resources.Colors.Dealer.Lighter(50)

        gridBand.BarManager = basebarManager
        ' Adds checkbox selection to the band grid. Both toolbar actions read their rows from this
        ' selection.
        gridBand.Info.RegisterGridCheckSelection()
        gridBand.Info.Selection.Attach(gridBand.GridView, True)

        gridDealers.DataType = GetType(Objects.Dealer)
        gridDealers.BarManager = basebarManager
        gridDealers.ShowRefreshButton = True

        ' The buttons are created here, not in the designer, and assigned to WithEvents fields so
        ' their Handles clauses take effect.
        btnSupercede = gridBand.AddToolbarButton(Of BarButtonItem)()
        btnSupercede.Show("Supercede selected", Belnorex.Resources.Images.MultiplierSvg)
        btnCopyTo = gridBand.AddToolbarButton(Of BarButtonItem)()
        btnCopyTo.Show("Copy to another template", Belnorex.Resources.Images.CopySvg)

        ' These lookup editors are used by SetupLookups and by ViewChanged for the band and
        ' category columns.
        rluBand = New xUi.RepositoryItemBelnorexLookupEdit
        rluBandCategory = New xUi.RepositoryItemBelnorexLookupEdit
        rtxtMultiplier = New RepositoryItemTextEdit()

        rtxtMultiplier.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        rtxtMultiplier.Mask.EditMask = "n2"
        rtxtMultiplier.Mask.UseMaskAsDisplayFormat = True

        rdteEffective = New RepositoryItemDateEdit
        rdteEffective.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.True
        rdteEffective.VistaEditTime = DevExpress.Utils.DefaultBoolean.False
        rdteEffective.DisplayFormat.FormatString = "dd-MMM-yy"
        rdteEffective.Mask.EditMask = "dd-MM-yy"
        rdteEffective.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTime
        rcboMultiplier = New RepositoryItemComboBox
        ' Rebuilds the multiplier choices from the focused row each time the list opens. A band
        ' with allowable multipliers uses its own list. A band with an empty list falls back to
        ' its category's list. A row with no band uses the row's band category list, and a row
        ' with neither gives an empty list.
        AddHandler rcboMultiplier.QueryPopUp,
                   Sub(o, e)
                       With DirectCast(o, ComboBoxEdit)
                           .Properties.Items.Clear()
                           Dim assignment = DirectCast(gridBand.GridView.GetFocusedRow(), DealerBandAssignment)
                           If assignment?.Band IsNot Nothing Then
                               If assignment.Band.MultipliersAllowable.Count = 0 Then
                                   .Properties.Items.AddRange(assignment.Band.Category.MultipliersAllowable)
                               Else
                                   .Properties.Items.AddRange(assignment.Band.MultipliersAllowable)
                               End If
                           ElseIf assignment?.BandCategory IsNot Nothing Then
                               .Properties.Items.AddRange(assignment.BandCategory.MultipliersAllowable)
                           End If
                       End With
                   End Sub
    End Sub
    ''' <summary>
    ''' Repository editors shared by the grid columns and created in Init.
    ''' </summary>
    Private rcboMultiplier As RepositoryItemComboBox
    Private rluBand As RepositoryItemBelnorexLookupEdit
    Private rluBandCategory As RepositoryItemBelnorexLookupEdit
    Private rtxtMultiplier As RepositoryItemTextEdit
    Private rdteEffective As RepositoryItemDateEdit

    ''' <summary>
    ''' Queries the dealers whose complex data, mobility, fixed or TBS band references this
    ''' template's ID.
    ''' </summary>
    Private Sub LoadDealers()
        If Template.IsNew Then
            XtraMessageBox.Show("Cannot load related dealers as this template is new there won't be any!",
                                "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        Dim filter As CriteriaOperator = Nothing
        ' A dealer matches if any one of its four band slots equals the template ID, so a dealer
        ' that uses the template in two slots appears only once.
        filter = CriteriaOperator.Or(Dealer.Fields.BandComplexData.ID = Template.ID.ToOperandValue(),
                                     Dealer.Fields.BandMobility.ID = Template.ID.ToOperandValue(),
                                     Dealer.Fields.BandFixed.ID = Template.ID.ToOperandValue(),
                                     Dealer.Fields.BandTBS.ID = Template.ID.ToOperandValue())
        ' Adds the ID field to the loaded properties so that a double-click can open the dealer.
        Dim props As New FieldNameCollection
        props.Add(Dealer.Fields.ID)
        GridDataHelper.LoadData(gridDealers.GridControl, Session, GetType(Dealer), filter,
                                   gridDealers.GridView, props, True)
    End Sub
    ''' <summary>
    ''' Declared WithEvents so that the ItemClick handlers above attach when Init assigns these
    ''' fields.
    ''' </summary>
    Private WithEvents btnSupercede As BelnorexBarItem(Of BarButtonItem)
    Private WithEvents btnCopyTo As BelnorexBarItem(Of BarButtonItem)

    ''' <summary>
    ''' Returns Nothing when the detail item is absent or is not a DealerBandTemplate. Callers that
    ''' skip the null check depend on ItemChanged having an item.
    ''' </summary>
    Public ReadOnly Property Template As DealerBandTemplate
        Get
            Return TryCast(DetailItem, DealerBandTemplate)
        End Get
    End Property
End Class
End Namespace
