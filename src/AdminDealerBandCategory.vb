' Admin screen for editing dealer band category records, built on a shared detail base that
' handles the record list, selection and the save, cancel and add buttons. The Load handler hands
' the base its list type, list control, layout items and add button. BindControls then binds the
' selected record's fields and shows its allowable multipliers. New multipliers come from a text
' box, by button click or Enter key, and go through AddMultiplier, which drops duplicates and
' keeps the list in numeric order.
Imports Belnorex.Data.Enums
Imports Belnorex.Data.Objects
Imports Belnorex.xUtils
Imports Belnorex.Extensions
Imports DevExpress.XtraEditors
Imports DevExpress.Utils.Menu

Public Class AdminDealerBandCategory
    Inherits Belnorex.AdminDetailBase

    ''' <summary>
    ''' Typed view of the base's SelectedRecord; CType raises an exception if the selected record is
    ''' of another type.
    ''' </summary>
    Private Property SelectedDealerBandCategory As Belnorex.Data.Objects.DealerBandCategory
        Get
            Return CType(SelectedRecord, Belnorex.Data.Objects.DealerBandCategory)
        End Get
        Set(value As Belnorex.Data.Objects.DealerBandCategory)
            SelectedRecord = value
        End Set
    End Property

    Protected Overrides Sub BindControls()
        MyBase.BindControls()

        ' With no record selected, nothing is bound and the controls keep their previous bindings.
        If Not SelectedDealerBandCategory Is Nothing Then
            Bind(txtTitle, SelectedDealerBandCategory, Belnorex.Data.Objects.DealerBandCategory.Fields.Title, BindType.Default, "")
            Bind(chkInactive, SelectedDealerBandCategory, Belnorex.Data.Objects.DealerBandCategory.Fields.Inactive, BindType.Default, "")
            Bind(luGroup, SelectedDealerBandCategory, Belnorex.Data.Objects.DealerBandCategory.Fields.Group, BindType.Default, "")
            Bind(chkDisplay, SelectedDealerBandCategory, Belnorex.Data.Objects.DealerBandCategory.Fields.IsGroupDisplayMultiplier, BindType.Default, "")

            ' The list shows the record's own collection, so the changes AddMultiplier makes to it
            ' show up once the list refreshes.
            lstMultipliers.DataSource = SelectedDealerBandCategory.MultipliersAllowable
        End If
    End Sub

    Private Sub AdminSaleEngagementType_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Setup runs only at run time, not in the designer.
        If Not Me.DesignMode Then
            lstDealerBandCagegory.DisplayMember = Belnorex.Data.Objects.DealerBandCategory.Fields.Title.PropertyName
            lstDealerBandCagegory.ValueMember = Belnorex.Data.Objects.DealerBandCategory.Fields.ID.PropertyName

            ListType = GetType(Belnorex.Data.Objects.DealerBandCategory)
            RecordListControl = lstDealerBandCagegory
            SaveLayoutItem = lciSave
            CancelLayoutItem = lciCancel
            SaveCloseLayoutItem = lciSaveClose
            DetailGroupLayoutItem = lcgDetail
            AddButtonControl = btnAdd

            ' Fills the group lookup from the DealerBandCategoryGroupEnum values.
            SetupLookupEdit(Of Belnorex.Data.Objects.DealerBandCategoryGroupEnum)(luGroup, Nothing, False, False)

            lstMultipliers.CreateDeleteContextButton
        End If

    End Sub

    Public Property AdditionalCriteria As DevExpress.Data.Filtering.CriteriaOperator

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click

    End Sub

    Private Sub lstCategory_MouseClick(sender As Object, e As MouseEventArgs) Handles lstDealerBandCagegory.MouseClick

    End Sub

    Private Sub lstCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstDealerBandCagegory.SelectedIndexChanged

    End Sub

    Private Sub txtMultiplier_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtMultiplier.ButtonClick
        AddMultiplier()
    End Sub

    Private Sub AddMultiplier()
        If Not String.IsNullOrEmpty(txtMultiplier.EditValue) Then

            Dim mulNewMult As Decimal = 0

            If (Decimal.TryParse(txtMultiplier.EditValue.ToString(), mulNewMult)) Then
                ' Formats to two decimals, so "1.5" and "1.50" both become "1.50" and count as the
                ' same multiplier.
                Dim s = String.Format("{0:n2}", mulNewMult)

                If Not Me.SelectedDealerBandCategory.MultipliersAllowable.Contains(s) Then
                    lstMultipliers.SuspendLayout()
                    ' Copies the list, adds the new value and sorts by decimal value rather than
                    ' text, so "10.00" follows "9.00". It then refills the existing collection in
                    ' place rather than replacing it, so the bound list keeps the same object.
                    Dim sort = New List(Of String)(Me.SelectedDealerBandCategory.MultipliersAllowable)
                    sort.Add(s)
                    sort.Sort(Function(a, b) Decimal.Parse(a).CompareTo(Decimal.Parse(b)))
                    Me.SelectedDealerBandCategory.MultipliersAllowable.Clear()
                    For Each item In sort
                        Me.SelectedDealerBandCategory.MultipliersAllowable.Add(item)
                    Next
                    lstMultipliers.ResumeLayout()
                    lstMultipliers.Refresh()
                End If
                ' Clears the box after any value that parses, even a duplicate. Text that does not
                ' parse stays for correction.
                txtMultiplier.EditValue = ""
            End If

        End If

    End Sub

    Private Sub lstMultipliers_MouseUp(sender As Object, e As MouseEventArgs) Handles lstMultipliers.MouseUp
        ' A right-click opens the shared popup helper for the multipliers list, with no extra menu
        ' items.
        If e.Button = MouseButtons.Right Then
            Belnorex.Extensions.PopupMenuHelper.ShowPopup(lstMultipliers, e, True, New DXMenuItem() {})
        End If
    End Sub

    Private Sub txtMultiplier_KeyUp(sender As Object, e As KeyEventArgs) Handles txtMultiplier.KeyUp
        If (e.KeyCode = Keys.Enter) Or e.KeyCode = Keys.Return Then
            AddMultiplier()
        End If
    End Sub
End Class
