' Edits a dealer band record: header fields (code, title, category, inactive flag), a grid of
' pattern rows and a list of allowable multipliers. Lookups and bindings are set up through
' base-form overrides. Each time the edited item changes, the grid and list are pointed at that
' band's Patterns and MultipliersAllowable collections. Pattern rows are deleted from a
' right-click menu after confirmation. Multipliers are typed into a button editor, formatted to
' two decimals, and kept in numeric order.
Imports DevExpress.XtraBars
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports Belnorex.Actions
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.xUi
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports Belnorex.Extensions
Imports DevExpress.XtraEditors.Controls

Namespace xWinClient

Public Class frmDealerBand

    Sub New(DetailItem As Data.Objects.BaseObject)
        MyBase.New(DetailItem)
        InitializeComponent()
    End Sub

    Sub New(ID As Object, Optional OpenActions As FormActionCollection = Nothing)
        MyBase.New(ID, OpenActions)
        InitializeComponent()
        ' Only the constructor taking an ID sets the header colour: the account colour passed
        ' through Lighter with 50.
        HeaderColor = Lighter(Belnorex.Resources.Colors.Account, 50)
    End Sub

    Protected Overrides Sub SetupLookups()
        SetupLookupEditAsync(Of Data.Objects.DealerBandCategory)(luCategory, Nothing, False, False, False)
        ContextButtonHelper.CreateDeleteContextButton(lstMultipliers)
        SetupLookupEditAsync(Of Data.Objects.SaleCategory)(rluSaleCategory, Nothing, False, True, False)
    End Sub

    Protected Overrides Sub BindControls()
        ' Binding HeaderDetailTitle to Title makes the form header follow the band's title.
        Bind(Me, "HeaderDetailTitle", Data.Objects.DealerBand.Fields.Title, Belnorex.xUtils.BindType.Default, False, Nothing)
        Bind(txtCode, Data.Objects.DealerBand.Fields.Code, Belnorex.xUtils.BindType.Default, Nothing, False, Nothing)
        Bind(txtTitle, Data.Objects.DealerBand.Fields.Title, Belnorex.xUtils.BindType.Default, Nothing, False, Nothing)
        Bind(luCategory, Data.Objects.DealerBand.Fields.Category, Belnorex.xUtils.BindType.Lookup, Nothing, False, Nothing)
        Bind(chkInactive, Data.Objects.DealerBand.Fields.Inactive, Belnorex.xUtils.BindType.Default, Nothing, False, Nothing)

        ' These columns bind to DealerBandPattern fields, the type of the rows the grid shows from
        ' DealerBand.Patterns.
        colCommissionRateGroup.Bind(Data.Objects.DealerBandPattern.Fields.CommissionRateGroup, Belnorex.xUtils.BindType.Default)
        colGroup.Bind(Data.Objects.DealerBandPattern.Fields.Group, Belnorex.xUtils.BindType.Default)
        colData1.Bind(Data.Objects.DealerBandPattern.Fields.Data1, Belnorex.xUtils.BindType.Default)
        colData2.Bind(Data.Objects.DealerBandPattern.Fields.Data2, Belnorex.xUtils.BindType.Default)
        colData3.Bind(Data.Objects.DealerBandPattern.Fields.Data3, Belnorex.xUtils.BindType.Default)
        colData4.Bind(Data.Objects.DealerBandPattern.Fields.Data4, Belnorex.xUtils.BindType.Default)
        colData5.Bind(Data.Objects.DealerBandPattern.Fields.Data5, Belnorex.xUtils.BindType.Default)
        colSaleCategoryId.Bind(Data.Objects.DealerBandPattern.Fields.SaleCategoryId, Belnorex.xUtils.BindType.Default)

        ' Only detail levels defined on the grid are shown, so nested collections on pattern rows
        ' get no automatic child views.
        gcPattern.ShowOnlyPredefinedDetails = True
        ' The new-item row sits at the bottom, which is where the user appends pattern rows.
        gvPattern.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom

    End Sub

    ''' <summary>
    ''' Gives a DealerBand-typed view over DetailItem by implicit conversion in both directions.
    ''' </summary>
    Public Shadows Property DealerBand As Data.Objects.DealerBand
        Get
            Return DetailItem
        End Get
        Set(value As Data.Objects.DealerBand)
            DetailItem = value
        End Set
    End Property

    Public Overrides Function DetailItemType() As Type
        Return GetType(Data.Objects.DealerBand)
    End Function

    Private Sub frmDealerBand_ItemChanged() Handles Me.ItemChanged
        ' ItemChanged can fire while no band is loaded; returning here keeps Patterns and
        ' MultipliersAllowable from being read on Nothing.
        If (DealerBand Is Nothing) Then Return

        ' The header binding is redone for the newly loaded band.
        Bind(Me, "HeaderDetailTitle", Data.Objects.DealerBand.Fields.Title, Belnorex.xUtils.BindType.Default, False, Nothing)

        ' The grid and list use the band's own collections, so grid edits and list changes go
        ' straight into the band.
        gcPattern.DataSource = DealerBand.Patterns
        lstMultipliers.DataSource = DealerBand.MultipliersAllowable
    End Sub

    Private Sub gvPattern_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles gvPattern.PopupMenuShowing
        ' Clicks on headers or empty space get no Delete item; the row handle travels in Tag to
        ' the click handler.
        If Not e.HitInfo.InDataRow Then Return
        e.Menu.Items.Add(New DXMenuItem("Delete", New EventHandler(AddressOf PatternDeleteRow_ItemClick), Belnorex.Resources.Images.Delete16) With {.Tag = e.HitInfo.RowHandle})
    End Sub

    Private Sub PatternDeleteRow_ItemClick(sender As Object, e As EventArgs)

        Dim menuItem = TryCast(sender, DXMenuItem)
        If menuItem IsNot Nothing AndAlso (Not menuItem.Tag Is Nothing And
            IsNumeric(menuItem.Tag)) AndAlso
            XtraMessageBox.Show("Are you sure you wish to delete?", "Delete Item", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' GetRow gives Nothing for a stale or invalid handle, which the check below skips.
            Dim bo As BaseObject = TryCast(gvPattern.GetRow(CInt(menuItem.Tag)), BaseObject)
            If bo IsNot Nothing Then
                ' The row is removed through the object's own Delete, not through the grid.
                bo.Delete(False)
            End If
        End If

    End Sub

    Private Sub txtMultiplier_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtMultiplier.ButtonClick
        AddMultiplier()
    End Sub

    Private Sub AddMultiplier()

        ' An empty or missing value does nothing, and the text box is left as it is.
        If String.IsNullOrEmpty(txtMultiplier.EditValue) Then Return
        Dim valNew As Decimal = Nothing
        ' Text that does not parse as a decimal is ignored and stays in the box, because clearing
        ' happens only inside this branch.
        If Decimal.TryParse(txtMultiplier.EditValue.ToString, valNew) Then
            ' Duplicates are checked on the formatted text, so entering 2 and then 2.001 both give
            ' "2.00" and the second is not added.
            Dim strNew As String = $"{valNew:n2}"
            If Not DealerBand.MultipliersAllowable.Contains(strNew) Then
                lstMultipliers.SuspendLayout()
                ' The list is copied and sorted, then the bound collection is cleared and refilled
                ' in place, so the list control keeps the same collection instance.
                Dim newList = New List(Of String)(DealerBand.MultipliersAllowable)
                newList.Add(strNew)
                ' Sorting is by numeric value, so "2.00" lands before "10.00".
                newList.Sort(Function(a, b) Decimal.Parse(a).CompareTo(Decimal.Parse(b)))
                DealerBand.MultipliersAllowable.Clear()
                For Each item In newList
                    DealerBand.MultipliersAllowable.Add(item)
                Next
                lstMultipliers.ResumeLayout()
                lstMultipliers.Refresh()
            End If
            ' The box is cleared after any valid number, even when it was already present.
            txtMultiplier.EditValue = ""
        End If
    End Sub

    Private Sub lstMultipliers_MouseUp(sender As Object, e As MouseEventArgs) Handles lstMultipliers.MouseUp
        If e.Button <> MouseButtons.Right Then Return
        ShowPopup(lstMultipliers, e, True, New DXMenuItem() {})
    End Sub

    Private Sub txtMultiplier_KeyUp(sender As Object, e As KeyEventArgs) Handles txtMultiplier.KeyUp
        ' Pressing Enter does the same as clicking the editor's button.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return Then
            AddMultiplier()
        End If
    End Sub

End Class

End Namespace
