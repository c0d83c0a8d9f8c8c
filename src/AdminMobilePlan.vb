' Provides the admin detail form for mobile plans, built on AdminDetailBase and editing a
' MobilePlan through DevExpress XPO collections and editors. The Load handler hands the base class
' its plan list, inactive filter, buttons and detail group. The base then calls BindControls for
' the chosen record. When a plan is selected, BindControls binds its categories, terms, call
' spends, commissions, phone availability and bonus options. The term and call-spend lookups are
' filled from the plan's own collections, so commission and availability rows can only pick values
' belonging to that plan.
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors.Controls

Public Class AdminMobilePlan
    Inherits AdminDetailBase

    ''' <summary>
    ''' Typed view of the base class's SelectedRecord, so all binding below works with MobilePlan
    ''' members.
    ''' </summary>
    Public Property SelectedPlan As MobilePlan
        Get
            Return SelectedRecord
        End Get
        Set(ByVal value As MobilePlan)
            SelectedRecord = value
        End Set
    End Property

    Protected Overrides Sub BindControls()
        ' The base binding runs first, so the plan-specific grids and lists are layered on top of
        ' whatever the base class sets up.
        MyBase.BindControls()

        Me.Bind(txtName, SelectedPlan, MobilePlan.Fields.Title)
        Me.Bind(chkInactive, SelectedPlan, MobilePlan.Fields.Inactive)

        ' With no plan selected, only the simple fields are bound, and the collection grids keep
        ' their previous sources.
        If SelectedPlan IsNot Nothing Then
            'Re-bind Contract Categories
            lstContractCategory.BaseCollection = Session.GetCollection(Of MobileContractCategory)()
            ' The full category list and the plan's own categories are both sorted by title, so
            ' the two sides of the selection list appear in matching order.
            lstContractCategory.BaseCollection.Sorting.Add(New SortProperty(MobileContractCategory.Fields.Title, DevExpress.Xpo.DB.SortingDirection.Ascending))
            SelectedPlan.Categories.Sorting.Add(New SortProperty(MobileContractCategory.Fields.Title, DevExpress.Xpo.DB.SortingDirection.Ascending))
            lstContractCategory.SelectedCollection = SelectedPlan.Categories

            'Re-bind Terms
            lstTerm.BaseCollection = Session.GetCollection(Of MobilePlanTerm)()
            ' Terms are ordered by month count rather than title; for example, a 12-month term
            ' sorts before a 24-month one.
            lstTerm.BaseCollection.Sorting.Add(New SortProperty(MobilePlanTerm.Fields.Months, DevExpress.Xpo.DB.SortingDirection.Ascending))
            SelectedPlan.Terms.Sorting.Add(New SortProperty(MobilePlanTerm.Fields.Months, DevExpress.Xpo.DB.SortingDirection.Ascending))
            lstTerm.SelectedCollection = SelectedPlan.Terms
            ' The plan's Terms collection must be assigned and sorted before LoadTerms reads it as
            ' the commission term lookup source.
            LoadTerms()

            'Re-bind Callspends
            colAmount.Bind(MobilePlanCallSpend.Fields.Amount)
            colTitle.Bind(MobilePlanCallSpend.Fields.Title)
            colInactive.Bind(MobilePlanCallSpend.Fields.Inactive)
            SelectedPlan.CallSpends.Sorting.Add(New SortProperty(MobilePlanCallSpend.Fields.Amount, DevExpress.Xpo.DB.SortingDirection.Ascending))
            grdCallspend.DataSource = SelectedPlan.CallSpends

            'Re-bind Commissions
            colCommissionAmount.Bind(MobilePlanCommission.Fields.Amount)
            ' Commission rows pick their call spend and term through lookups that LoadCallspends
            ' and LoadTerms fill from this plan's collections.
            colCommissionCallspend.Bind(MobilePlanCommission.Fields.CallSpend, xUtils.BindType.Lookup)
            colCommissionTerm.Bind(MobilePlanCommission.Fields.Term, xUtils.BindType.Lookup)
            grdCommission.DataSource = SelectedPlan.Commissions

            'Re-bind Phone Availability
            colPhone.Bind(MobilePlanPhoneAvailability.Fields.Phone, xUtils.BindType.Key)
            colCallspend.Bind(MobilePlanPhoneAvailability.Fields.Callspend, xUtils.BindType.Lookup)
            ' Assigning through the xpcPhone property detaches the handler from the previous
            ' collection, so rebinding never leaves two handlers attached. The criteria limit rows
            ' to availability records whose Plan is the selected plan.
            xpcPhone = New XPCollection(Of MobilePlanPhoneAvailability)(Session, New BinaryOperator(MobilePlanPhoneAvailability.Fields.Plan, New OperandValue(SelectedPlan), BinaryOperatorType.Equal))
            LoadPhones()
            ' LoadCallspends must run after CallSpends has been sorted and bound, since it uses
            ' that same collection as the lookup source.
            LoadCallspends()

            'Re-bind Bonus Options
            grdBonus.DataSource = SelectedPlan.BonusOptions
            colBonusTitle.Bind(MobilePlanBonusOption.Fields.Title)
            colBonusDescription.Bind(MobilePlanBonusOption.Fields.Description)

        End If

    End Sub

    Private Sub PhoneAvailability_Changed(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs)
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded Then
            ' A row added from the grid arrives without a plan. It is linked here by its index, so
            ' if the new row lands at index 3, xpcPhone(3).Plan becomes the selected plan.
            xpcPhone(e.NewIndex).Plan = SelectedPlan
        End If
    End Sub

    Private _xpcPhone As XPCollection(Of MobilePlanPhoneAvailability)
    Private Property xpcPhone As XPCollection(Of MobilePlanPhoneAvailability)
        Get
            Return _xpcPhone
        End Get
        Set(ByVal value As XPCollection(Of MobilePlanPhoneAvailability))
            If _xpcPhone IsNot Nothing Then
                RemoveHandler _xpcPhone.ListChanged, AddressOf PhoneAvailability_Changed
            End If
            _xpcPhone = value
            ' With DeleteObjectOnRemove set, XPO deletes the persistent record when a row is
            ' removed from the collection, not just its link to the list.
            _xpcPhone.DeleteObjectOnRemove = True
            If _xpcPhone IsNot Nothing Then
                AddHandler _xpcPhone.ListChanged, AddressOf PhoneAvailability_Changed
            End If
            ' Setting the grid source last means the grid always shows the collection that has the
            ' handler attached.
            grdPhone.DataSource = _xpcPhone
        End Set
    End Property

    Public Sub LoadPhones()
        rluPhone.DataSource = Nothing
        If PhoneSession IsNot Nothing Then PhoneSession.Dispose()
        PhoneSession = Belnorex.Data.DataModule.CreateSession()
        ' Only parts flagged as mobile phones are fetched. The view holds just ID, Code and
        ' DescriptionWithStatus, sorted by description.
        Dim xpvPart As XPView = Session.GetView(Of Part)(New BinaryOperator(Part.Fields.IsMobilePhone, New OperandValue(True), BinaryOperatorType.Equal), True, False, False)
        xpvPart.AddProperty(Part.Fields.ID)
        xpvPart.AddProperty(Part.Fields.Code)
        xpvPart.AddProperty(Part.Fields.DescriptionWithStatus)
        xpvPart.Sorting.Add(New SortProperty(Part.Fields.DescriptionWithStatus, DevExpress.Xpo.DB.SortingDirection.Ascending))

        rluPhone.Columns.Clear()
        ' Only the description is shown in the dropdown, while ID is the value that gets stored.
        rluPhone.Columns.Add(New LookUpColumnInfo(Part.Fields.DescriptionWithStatus.PropertyName, "Description"))
        rluPhone.DataSource = xpvPart
        rluPhone.DisplayMember = Part.Fields.DescriptionWithStatus.PropertyName
        rluPhone.ValueMember = Part.Fields.ID.PropertyName
    End Sub

    Private Sub LoadTerms()
        With luCommissionTerm

            .Columns.Clear()
            .Columns.Add(New LookUpColumnInfo(MobilePlanTerm.Fields.Title.PropertyName))
            ' The hidden Months column carries an ascending sort, so terms are ordered by length
            ' while only their titles are displayed.
            .Columns.Add(New LookUpColumnInfo With {.FieldName = MobilePlanTerm.Fields.Months.PropertyName, .Caption = "Months", .Visible = False, .SortOrder = DevExpress.Data.ColumnSortOrder.Ascending})

            .DataSource = SelectedPlan.Terms
            .DisplayMember = MobilePlanTerm.Fields.Title.PropertyName
            ' "This" makes the lookup return the MobilePlanTerm object itself rather than a key
            ' field, which matches the object-valued Term lookup bound on the commission grid.
            .ValueMember = "This"

        End With

    End Sub

    Private Sub LoadCallspends()
        'Plan Availability
        With rluCallspend

            .Columns.Clear()
            .Columns.Add(New LookUpColumnInfo(MobilePlanCallSpend.Fields.Title.PropertyName))
            ' As with terms, a hidden Amount column sorts call spends by amount while only their
            ' titles are displayed.
            .Columns.Add(New LookUpColumnInfo With {.FieldName = MobilePlanCallSpend.Fields.Amount.PropertyName, .Caption = "Amount", .Visible = False, .SortOrder = DevExpress.Data.ColumnSortOrder.Ascending})

            .DataSource = SelectedPlan.CallSpends
            .DisplayMember = MobilePlanCallSpend.Fields.Title.PropertyName
            .ValueMember = "This"

        End With

        'Commissions
        With luCommissionCallspend

            .Columns.Clear()
            .Columns.Add(New LookUpColumnInfo(MobilePlanCallSpend.Fields.Title.PropertyName))
            .Columns.Add(New LookUpColumnInfo With {.FieldName = MobilePlanCallSpend.Fields.Amount.PropertyName, .Caption = "Amount", .Visible = False, .SortOrder = DevExpress.Data.ColumnSortOrder.Ascending})

            ' The commission lookup shares the plan's CallSpends collection with the availability
            ' lookup, so both offer the same choices.
            .DataSource = SelectedPlan.CallSpends
            .DisplayMember = MobilePlanCallSpend.Fields.Title.PropertyName
            .ValueMember = "This"

        End With
    End Sub

    Private Sub AdminMobilePlan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lstPlan.DisplayMember = MobileContractCategory.Fields.Title.PropertyName
        lstPlan.ValueMember = MobileContractCategory.Fields.ID.PropertyName
        ListType = GetType(MobilePlan)
        RecordListControl = lstPlan
        ShowInactiveCheckControl = chkShowInactive
        SaveLayoutItem = lciSave
        SaveCloseLayoutItem = lciSaveClose
        CancelLayoutItem = lciCancel
        DetailGroupLayoutItem = lcgDetail
        AddButtonControl = btnAdd
    End Sub

    ''' <summary>
    ''' Recreated on every LoadPhones call, with the previous instance disposed first.
    ''' </summary>
    Private PhoneSession As Belnorex.Data.BelnorexSession

    Private Sub grdvPhone_PopupMenuShowing(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles grdvPhone.PopupMenuShowing
        ' The Delete item is added only for the row menu and only when the click lands inside a
        ' row.
        If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Row AndAlso e.HitInfo.InRow Then
            ' Items.Add returns the new item's index, which is used to set that item's Tag to the
            ' clicked row handle for the click handler to read.
            e.Menu.Items(e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Delete", New EventHandler(AddressOf grdvPhone_Delete_Click), Resources.Images.Delete16))).Tag = e.HitInfo.RowHandle
        End If
    End Sub

    Private Sub grdvPhone_Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim itm As DevExpress.Utils.Menu.DXMenuItem = DirectCast(sender, DevExpress.Utils.Menu.DXMenuItem)
        If itm Is Nothing Then Return
        ' Deleting the row removes the item from xpcPhone, which also deletes the availability
        ' record because DeleteObjectOnRemove is set.
        grdvPhone.DeleteRow(CInt(itm.Tag))
    End Sub
End Class
