' Detail form for a dealer record: it sets up the band-assignment grid as a master-detail grid and
' sends the dealer's vendor lists through PritetroServer. Both constructors run the designer
' initialization and then Init, which builds the editors, applies the permission check and
' registers the detail level. After that, grid events supply each master row's relation name,
' count and child list on demand, and style rows that take effect in the future.
' UpdatePRITETROVendors saves the form before sending, so the server receives the current vendor
' data.
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.Extensions.DataExtensions
Imports Belnorex.Resources
Imports Belnorex.Security
Imports Belnorex.Pritetro.Helpers
Imports Belnorex.xUi
Imports Belnorex.xUtils
Imports DevExpress.XtraGrid

Namespace xWinClient
Partial Public Class frmDealer
    Inherits BaseDetailForm


    ''' <summary>
    ''' Wraps an already loaded object; InitializeComponent must run before Init, because Init uses
    ''' designer-created controls such as gridBand and picLogo.
    ''' </summary>
    Public Sub New(detailItem As Data.Objects.BaseObject)
        MyBase.New(detailItem)

        ' This call is required by the designer.
        InitializeComponent()

        Init()
    End Sub

    ''' <summary>
    ''' Opens by ID with optional actions; initialization order is the same as in the other
    ''' constructor.
    ''' </summary>
    Public Sub New(ID As Object, Optional OpenActions As Belnorex.Actions.FormActionCollection = Nothing)
        MyBase.New(ID, OpenActions)

        ' This call is required by the designer.
        InitializeComponent()

        Init()
    End Sub

    Public Overrides Function DetailItemType() As Type
        Return GetType(Dealer)
    End Function

    ''' <summary>
    ''' A null or empty Code gives an empty caption rather than Nothing.
    ''' </summary>
    Public Sub Form_UpdatingHeader(ByRef e As UpdateHeaderArgs)
        e.Caption = If(String.IsNullOrEmpty(Dealer.Code), String.Empty, Dealer.Code)
    End Sub

    Public Sub Init()
        lstDealer.DisplayMember = "Fullname"
        lstCategory.DisplayMember = "Fullname"

        HeaderColor = Colors.Dealer.Lighter(50)

        picLogo.Properties.SizeMode = PictureSizeMode.Zoom

        ' Needs gridBand to exist, so it runs only after InitializeComponent.
        SetupDealerBandAssignmentGrid()
    End Sub

    Private Sub SetupDealerBandAssignmentGrid()
        rluBand = New RepositoryItemBelnorexLookupEdit
        rluBandCategory = New RepositoryItemBelnorexLookupEdit
        rluBandTemplate = New RepositoryItemBelnorexLookupEdit

        ' The n2 mask is also used for display, so a multiplier of 1.5 shows as 1.50.
        rtxtMultiplier = New RepositoryItemTextEdit
        With rtxtMultiplier.Mask
            .MaskType = MaskType.Numeric
            .EditMask = "n2"
            .UseMaskAsDisplayFormat = True
        End With

        ' Dates are entered as dd-MM-yy and shown as dd-MMM-yy, with time editing turned off.
        rdteEffective = New RepositoryItemDateEdit
        With rdteEffective
            .VistaDisplayMode = DefaultBoolean.True
            .VistaEditTime = DefaultBoolean.False
            .DisplayFormat.FormatString = "dd-MMM-yy"
            .Mask.EditMask = "dd-MM-yy"
            .Mask.MaskType = MaskType.DateTime
        End With

        rcboMultiplier = New RepositoryItemComboBox
        ' The list is rebuilt each time the dropdown opens, so it matches the currently focused
        ' row. A band's own multipliers win. A band with an empty list falls back to its
        ' category's list. With no band, the assignment's BandCategory list is used. With neither,
        ' the list stays empty.
        AddHandler rcboMultiplier.QueryPopUp, Sub(o As Object, e As System.ComponentModel.CancelEventArgs)
                                                  Dim cbo As ComboBoxEdit = o
                                                  cbo.Properties.Items.Clear()

                                                  Dim dba As DealerBandAssignment = gridBand.GridView.GetFocusedRow
                                                  If dba.Band IsNot Nothing Then
                                                      If dba.Band.MultipliersAllowable.Count = 0 Then
                                                          cbo.Properties.Items.AddRange(dba.Band.Category.MultipliersAllowable)
                                                      Else
                                                          cbo.Properties.Items.AddRange(dba.Band.MultipliersAllowable)
                                                      End If
                                                  ElseIf dba.BandCategory IsNot Nothing Then
                                                      cbo.Properties.Items.AddRange(dba.BandCategory.MultipliersAllowable)
                                                  End If
                                              End Sub

        ' Users without the ModifyDealerBandAssignments right get all four multiplier text boxes
        ' set read-only.
        If Not Allowed(SecuritySystem.Structure.Dealer.ModifyDealerBandAssignments, Session.UserId) Then
            SetReadOnlyState(txtMultiplierComplexData, True, True)
            SetReadOnlyState(txtMultiplierFixed, True, True)
            SetReadOnlyState(txtMultiplierMobility, True, True)
            SetReadOnlyState(txtMultiplierTBS, True, True)
        End If

        ' These handlers feed the master-detail grid: each master row reports one relation named
        ' Assignments, is never empty, and gets its children from gridBand_MasterRowGetChildList.
        AddHandler gridBand.GridView.MasterRowGetChildList, AddressOf gridBand_MasterRowGetChildList
        AddHandler gridBand.GridView.MasterRowGetLevelDefaultView, AddressOf gridBand_MasterRowGetLevelDefaultView
        AddHandler gridBand.GridView.MasterRowGetRelationCount, AddressOf gridBand_MasterRowGetRelationCount
        AddHandler gridBand.GridView.MasterRowGetRelationName, AddressOf gridBand_MasterRowGetRelationName
        AddHandler gridBand.GridView.MasterRowEmpty, AddressOf gridBand_MasterRowEmpty
        AddHandler gridBand.GridView.RowStyle, AddressOf gridBand_RowStyle

        ' The level name Assignments must match the relation name returned in
        ' gridBand_MasterRowGetRelationName, otherwise this view is not used for the detail rows.
        gvBandAssignment = New GridView(gridBand.GridControl) With {.Name = "gvBandAssignment"}
        ' Detail rows are sorted ascending by band category title; the other columns add no sort.
        gvBandAssignment.Columns.Add(New GridColumn With {.Caption = "Band Category", .FieldName = DealerBandAssignment.Fields.BandCategory.Title.PropertyName, .Width = 150, .SortIndex = 0,
                                        .SortOrder = ColumnSortOrder.Ascending, .VisibleIndex = 0})
        gvBandAssignment.Columns.Add(New GridColumn With {.Caption = "Band", .FieldName = DealerBandAssignment.Fields.Band.Title.PropertyName, .Width = 250, .VisibleIndex = 1})
        gvBandAssignment.Columns.Add(New GridColumn With {.Caption = "Multiplier", .FieldName = DealerBandAssignment.Fields.Multiplier.PropertyName, .Width = 80, .VisibleIndex = 2})
        gvBandAssignment.Columns.Add(New GridColumn With {.Caption = "Comment", .FieldName = DealerBandAssignment.Fields.Comment.PropertyName, .Width = 300, .VisibleIndex = 3})
        gvBandAssignment.OptionsView.ShowGroupPanel = False
        gvBandAssignment.OptionsView.ColumnAutoWidth = False
        gridBand.GridControl.LevelTree.Nodes.Add(New GridLevelNode(gridBand.GridControl.LevelTree, "Assignments", gvBandAssignment))

        gridBand.GridView.OptionsBehavior.AllowPixelScrolling = DefaultBoolean.False
        ' With only predefined details shown, the grid uses just the Assignments level registered
        ' above. Empty details may still be expanded, which matches MasterRowEmpty always
        ' reporting non-empty.
        gridBand.GridControl.ShowOnlyPredefinedDetails = True
        gridBand.GridView.OptionsDetail.AllowExpandEmptyDetails = True
        gridBand.GridView.OptionsDetail.DetailMode = DetailMode.Embedded
        gridBand.GridView.OptionsDetail.EnableMasterViewMode = True
        gridBand.GridView.OptionsDetail.ShowDetailTabs = False
        gridBand.GridView.OptionsDetail.ShowEmbeddedDetailIndent = DefaultBoolean.True
        gridBand.GridView.OptionsDetail.SmartDetailExpandButtonMode = DetailExpandButtonMode.CheckAllDetails
    End Sub

    Private Sub gridBand_RowStyle(sender As Object, e As RowStyleEventArgs)
        ' Rows that are not template assignments are left with default styling. An assignment
        ' whose EffectiveFrom is later than now gets its text lightened by 40. HighPriority lets
        ' this colour take precedence over the grid's other appearances.
        Dim assignment As DealerBandTemplateAssignment = TryCast(gridBand.GridView.GetRow(e.RowHandle), DealerBandTemplateAssignment)
        If assignment IsNot Nothing Then
            If assignment.EffectiveFrom > DateTime.Now Then
                e.HighPriority = True
                e.Appearance.ForeColor = e.Appearance.ForeColor.Lighter(40)
            End If
        End If
    End Sub

    Private Sub gridBand_MasterRowEmpty(sender As Object, e As MasterRowEmptyEventArgs)
        ' Forcing IsEmpty to False keeps the expand button on every row, even when the child list
        ' turns out to be Nothing.
        e.IsEmpty = False
    End Sub

    Private Sub gridBand_MasterRowGetRelationName(sender As Object, e As MasterRowGetRelationNameEventArgs)
        e.RelationName = "Assignments"
    End Sub

    Private Sub gridBand_MasterRowGetRelationCount(sender As Object, e As MasterRowGetRelationCountEventArgs)
        e.RelationCount = 1
    End Sub

    Private Sub gridBand_MasterRowGetLevelDefaultView(sender As Object, e As MasterRowGetLevelDefaultViewEventArgs)
    End Sub

    Private Sub gridBand_MasterRowGetChildList(sender As Object, e As MasterRowGetChildListEventArgs)
        ' Only template assignments supply children. For other row types ChildList is left unset.
        ' A template assignment with no Template yields Nothing through the null-conditional.
        Dim obj As Data.Objects.BaseObject = gridBand.GridView.GetRow(e.RowHandle)

        Dim assignment As DealerBandTemplateAssignment = TryCast(obj, DealerBandTemplateAssignment)
        If assignment IsNot Nothing Then
            e.ChildList = assignment.Template?.Assignments
        End If
    End Sub

    Public Overrides Sub MakeNoteVisible(Note As Data.Objects.Note)
        ' Delegates to the notes grid, which owns the note rows.
        GridNotes1.MakeNoteVisible(Note)
    End Sub

    Public Sub UpdatePRITETROVendors()
        'force save so latest vendors data gets synched to PRITETRO
        Save()
        ' Save runs outside the Try, so an exception from saving is not caught by this handler.
        Try
            Using New WaitHelper
                ' One SetDealerVendors call is made per dictionary key, with that key's vendors
                ' passed as an array. A failed key does not stop the loop; it only clears success,
                ' so one message reports the combined result.
                Dim dealerVendors = GetDealerVendorList(Dealer)
                Dim success As Boolean = True 'this flag entire process fails if any errors encountered, else all tools succeed
                For Each k As String In dealerVendors.Keys
                    If Not PritetroServer.SetDealerVendors(k, dealerVendors(k).ToArray, 0) Then
                        success = False
                    End If
                Next
                If success Then
                    XtraMessageBox.Show("Vendors has been set")
                Else
                    XtraMessageBox.Show("Vendors could not be set in one or more Pricing Tools, please contact your administrator")
                End If
            End Using
        Catch ex As Exception
            ' Any exception raised while gathering or sending vendors ends the loop and is shown
            ' with its message.
            XtraMessageBox.Show("Vendors could not be updated, an error occurred: " & ex.Message)
        End Try
    End Sub
End Class
End Namespace
