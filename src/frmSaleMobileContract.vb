' A detail form for editing a mobile contract: it binds editors to the contract's fields and shows
' or hides layout groups based on the chosen category and the plan options filled in so far. When
' the edited item changes, the materials grid is attached and visibility is worked out again. Each
' property change on the contract re-runs the visibility checks and reloads the dependent lookups,
' so the category narrows the plan list, and the plan narrows the term, call spend and bonus
' option lists. Phones and stock items are picked through dialogs on
' frmSaleMobileContractPhoneSelect and are cleared after a confirmation.
Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors
Imports Belnorex.Extensions

Public Class frmSaleMobileContract
    Inherits xUi.BaseDetailForm

    ''' <summary>
    ''' Tells the base detail form which persistent type it loads and edits.
    ''' </summary>
    Public Overrides Function DetailItemType() As System.Type
        Return GetType([Data].Objects.MobileContract)
    End Function
    ''' <summary>
    ''' Only this constructor, which takes an existing contract object, sets the header colour.
    ''' </summary>
    Public Sub New(ByVal MobileContract As [Data].Objects.MobileContract)
        MyBase.New(MobileContract)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        HeaderColor = Resources.Colors.Sale.Lighter(50)


    End Sub
    Public Sub New(ByVal ID As Object, Optional ByVal OpenActions As Belnorex.Actions.FormActionCollection = Nothing)
        MyBase.New(ID, OpenActions)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' Typed view of the base form's DetailItem, so the rest of the form reads contract fields
    ''' directly.
    ''' </summary>
    Public Property MobileContract As [Data].Objects.MobileContract
        Get
            Return DetailItem
        End Get
        Set(value As [Data].Objects.MobileContract)
            DetailItem = value
        End Set
    End Property

    ''' <summary>
    ''' Each editor is tied to one contract field through the base Bind. Lookup editors pass True as
    ''' the third argument, and the Plan lookup also names the plan's Title field.
    ''' </summary>
    Protected Overrides Sub BindControls()
        MyBase.Bind(txtMobileNumber, [Data].Objects.MobileContract.Fields.MobileNumber)
        MyBase.Bind(dteContractDate, [Data].Objects.MobileContract.Fields.ContractDate)
        MyBase.Bind(luCategory, [Data].Objects.MobileContract.Fields.Category, True)
        MyBase.Bind(luPlan, [Data].Objects.MobileContract.Fields.Plan, True, [Data].Objects.MobileContract.Fields.Plan.Title)
        MyBase.Bind(luTerm, [Data].Objects.MobileContract.Fields.PlanTerm, True)
        MyBase.Bind(luCallspend, [Data].Objects.MobileContract.Fields.PlanCallSpend, True)
        MyBase.Bind(luBonusOption, [Data].Objects.MobileContract.Fields.PlanBonusOption, True)
        MyBase.Bind(luMRORate, [Data].Objects.MobileContract.Fields.MRORate, True)
        MyBase.Bind(luMROTerm, [Data].Objects.MobileContract.Fields.MROTerm, True)
        MyBase.Bind(chkSimSupplied, [Data].Objects.MobileContract.Fields.IsSimCardSupplied)
        MyBase.Bind(txtSimSerial, [Data].Objects.MobileContract.Fields.SimCard)
        MyBase.Bind(txtPhone, [Data].Objects.MobileContract.Fields.PhoneDescription, , Nothing, True)
        MyBase.Bind(txtPhoneSerial, [Data].Objects.MobileContract.Fields.PhoneSerialNumber, , Nothing, True)
        MyBase.Bind(txtPhoneStockLocation, [Data].Objects.MobileContract.Fields.PhoneStockLocationTitle, , Nothing, True)
        MyBase.Bind(txtPhoneCost, [Data].Objects.MobileContract.Fields.PhoneCostPrice, , Nothing, True)
        MyBase.Bind(txtPhoneSellPriceEx, [Data].Objects.MobileContract.Fields.PhoneSellPriceEx)
        MyBase.Bind(txtPhoneSellPriceInc, [Data].Objects.MobileContract.Fields.PhoneSellPriceInc)
        MyBase.Bind(txtInvoiceEx, [Data].Objects.MobileContract.Fields.TotalSellPriceEx, , Nothing, True)
        MyBase.Bind(txtInvoiceInc, [Data].Objects.MobileContract.Fields.TotalSellPriceInc, , Nothing, True)
        MyBase.Bind(txtComment, [Data].Objects.MobileContract.Fields.Comments)
        MyBase.Bind(txtClientReference, [Data].Objects.MobileContract.Fields.ClientReference)
        MyBase.Bind(txtOrderReference, [Data].Objects.MobileContract.Fields.OrderReference)

    End Sub
    ''' <summary>
    ''' Only the category lookup is loaded here, unfiltered. The plan, term, call spend, bonus and
    ''' MRO lookups depend on current values and are loaded by SetupCategoryLookup and
    ''' SetupPlanLookup.
    ''' </summary>
    Protected Overrides Sub SetupLookups()
        MyBase.SetupLookupEditAsync(Of [Data].Objects.MobileContractCategory)(luCategory, Nothing, False, False, False)
    End Sub


    ''' <summary>
    ''' Points the materials grid at the new contract's Materials collection before recomputing
    ''' which layout items are visible.
    ''' </summary>
    Private Sub frmSaleMobileContract_ItemChanged() Handles Me.ItemChanged
        grdMaterial.Collection = MobileContract.Materials
        CheckPlan()
        CheckSIM()


    End Sub


    ''' <summary>
    ''' Hides every optional item first and then reveals only what the current values allow. With no
    ''' contract or no category, everything stays hidden.
    ''' </summary>
    Private Sub CheckPlan()
        ' Batches the visibility changes into one layout pass. The Finally block ends the update
        ' on every path, including the early Exit Sub and any exception caught here.
        lcMain.BeginUpdate()
        Try
            ShowLayoutControlItem(False, lcgContract, lcgPhone, lciPlan, lciTerm, lciCallSpend, lciBonusOption, lciMroRate, lciMroTerm, lciSimSerial, lciSimSupplied)

            ' CheckSIM runs after the blanket hide so the SIM items it shows are not hidden again.
            If MobileContract Is Nothing OrElse MobileContract.Category Is Nothing Then Exit Sub
            CheckSIM()

            ShowLayoutControlItem(MobileContract.Category.IsPhoneAvailable, lcgPhone)

            ' The phone sell price fields appear only for categories that are not phone plans.
            ShowLayoutControlItem((MobileContract.Category.IsPhonePlan = False), lciPhoneSellPriceEx, lciPhoneSellPriceInc)

            ' The contract group is needed whenever the category offers a plan, a SIM card, or
            ' both.
            ShowLayoutControlItem(MobileContract.Category.IsPlanAvailable Or MobileContract.Category.IsSimCardAvailable, lcgContract)
            ShowLayoutControlItem(MobileContract.Category.IsPlanAvailable, lciPlan)
            ' Choices unlock in a chain: term after a plan, call spend after a term, bonus option
            ' after a call spend, and MRO term after an MRO rate. For example, with Plan set and
            ' PlanTerm empty, Plan and Term show while Call Spend and Bonus Option stay hidden.
            If MobileContract.Category.IsPlanAvailable = True Then
                ShowLayoutControlItem(Not MobileContract.Plan Is Nothing, lciTerm)
                ShowLayoutControlItem(Not MobileContract.PlanTerm Is Nothing, lciCallSpend)
                ShowLayoutControlItem(Not MobileContract.PlanCallSpend Is Nothing, lciBonusOption)
                ShowLayoutControlItem(MobileContract.Category.IsMROAvailable, lciMroRate)
                ShowLayoutControlItem(Not MobileContract.MRORate Is Nothing, lciMroTerm)

            End If
        Catch ex As Exception
        Finally
            lcMain.EndUpdate()
        End Try
    End Sub

    ''' <summary>
    ''' The supplied checkbox shows whenever the category allows a SIM card, and the serial field
    ''' shows only once that box is ticked. This check runs on its own when IsSimCardSupplied
    ''' changes, without a full CheckPlan.
    ''' </summary>
    Private Sub CheckSIM()

        If MobileContract Is Nothing OrElse MobileContract.Category Is Nothing Then Exit Sub
        If MobileContract.Category.IsSimCardAvailable Then
            ShowLayoutControlItem(True, lciSimSupplied)
            ShowLayoutControlItem(MobileContract.IsSimCardSupplied, lciSimSerial)
        Else
            ShowLayoutControlItem(False, lciSimSupplied, lciSimSerial)
        End If
    End Sub

    ''' <summary>
    ''' Maps the flag to Always or Never visibility, so a hidden item takes up no space in the
    ''' layout.
    ''' </summary>
    Private Sub ShowLayoutControlItem(ByVal ShowLCI As Boolean, ByVal lci As DevExpress.XtraLayout.BaseLayoutItem)
        lci.Visibility = If(ShowLCI, DevExpress.XtraLayout.Utils.LayoutVisibility.Always, DevExpress.XtraLayout.Utils.LayoutVisibility.Never)
    End Sub
    ''' <summary>
    ''' Lets a caller switch several items at once. A call with a single item resolves to the
    ''' overload above.
    ''' </summary>
    Private Sub ShowLayoutControlItem(ByVal ShowLCI As Boolean, ByVal ParamArray lciCollection() As DevExpress.XtraLayout.BaseLayoutItem)
        For Each lci As DevExpress.XtraLayout.BaseLayoutItem In lciCollection
            ShowLayoutControlItem(ShowLCI, lci)
        Next
    End Sub

    ''' <summary>
    ''' Matches by property name only. It falls through to the Boolean default of False when no
    ''' operand matches.
    ''' </summary>
    Private Function IsProp(ByVal propName As String, ByVal ParamArray props() As DevExpress.Data.Filtering.OperandProperty) As Boolean
        For Each p As OperandProperty In props
            If p.PropertyName = propName Then Return True
        Next
    End Function


    ''' <summary>
    ''' A change to any plan, category or MRO field re-runs CheckPlan first. The ElseIf chain then
    ''' refreshes at most one dependent set of lookups per change: category reloads plans and MRO
    ''' lists, plan reloads its term, call spend and bonus lists.
    ''' </summary>
    Private Sub frmSaleMobileContract_ItemPropertyChanged(ByVal sender As Object, ByVal e As DevExpress.Xpo.ObjectChangeEventArgs) Handles Me.ItemPropertyChanged
        With [Data].Objects.MobileContract.Fields
            If IsProp(e.PropertyName, .Plan, .PlanTerm, .PlanBonusOption, .PlanCallSpend, .Category, .MRORate, .MROTerm) Then CheckPlan()
        End With
        If e.PropertyName = [Data].Objects.MobileContract.Fields.IsSimCardSupplied.PropertyName Then
            CheckSIM()
        ElseIf e.PropertyName = [Data].Objects.MobileContract.Fields.Category.PropertyName Then
            SetupCategoryLookup()
        ElseIf e.PropertyName = [Data].Objects.MobileContract.Fields.Plan.PropertyName Then
            SetupPlanLookup()
        End If
    End Sub
    ''' <summary>
    ''' Limits plans to those whose Categories collection holds a category with the current
    ''' category's ID. The MRO rate and term lookups are loaded, unfiltered, only when the category
    ''' allows MRO.
    ''' </summary>
    Private Sub SetupCategoryLookup()
        If MobileContract.Category Is Nothing Then Exit Sub
        MyBase.SetupLookupEditAsync(Of [Data].Objects.MobilePlan)(luPlan, New DevExpress.Data.Filtering.ContainsOperator([Data].Objects.MobilePlan.Fields.Categories, New DevExpress.Data.Filtering.BinaryOperator([Data].Objects.MobileContractCategory.Fields.ID, New OperandValue(MobileContract.Category.ID), BinaryOperatorType.Equal)), False, False, False)
        If MobileContract.Category.IsMROAvailable = True Then
            MyBase.SetupLookupEditAsync(Of [Data].Objects.MobileMRORate)(luMRORate, Nothing, False, False, False)
            MyBase.SetupLookupEditAsync(Of [Data].Objects.MobileMROTerm)(luMROTerm, Nothing, False, False, False)
        End If


    End Sub
    ''' <summary>
    ''' Terms are matched through their Plans collection, while call spends and bonus options are
    ''' matched on their own Plan reference equal to the current plan's ID.
    ''' </summary>
    Private Sub SetupPlanLookup()
        If MobileContract.Plan Is Nothing Then Exit Sub
        MyBase.SetupLookupEditAsync(Of [Data].Objects.MobilePlanTerm)(luTerm, New DevExpress.Data.Filtering.ContainsOperator([Data].Objects.MobilePlanTerm.Fields.Plans, New DevExpress.Data.Filtering.BinaryOperator([Data].Objects.MobilePlan.Fields.ID, New OperandValue(MobileContract.Plan.ID), BinaryOperatorType.Equal)), False, True, False)
        MyBase.SetupLookupEditAsync(Of [Data].Objects.MobilePlanCallSpend)(luCallspend, (New BinaryOperator([Data].Objects.MobilePlanCallSpend.Fields.Plan, New OperandValue(MobileContract.Plan.ID), BinaryOperatorType.Equal)), False, True, False)
        MyBase.SetupLookupEditAsync(Of [Data].Objects.MobilePlanBonusOption)(luBonusOption, (New BinaryOperator([Data].Objects.MobilePlanBonusOption.Fields.Plan, New OperandValue(MobileContract.Plan.ID), BinaryOperatorType.Equal)), False, True, False)
    End Sub

    Private Sub frmSaleMobileContract_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Loads the dependent lookups for a contract that already has a category or plan. Each setup
    ''' call returns early when its field is empty.
    ''' </summary>
    Private Sub frmSaleMobileContract_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        SetupCategoryLookup()
        SetupPlanLookup()
    End Sub

    ''' <summary>
    ''' With no phone yet, the user is asked to pick one first, and the button does nothing more if
    ''' that is cancelled. The stock item is assigned only when the search returns True and actually
    ''' yields an item.
    ''' </summary>
    Private Sub txtPhoneSelect_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtPhoneSelect.ButtonClick
        If MobileContract.Phone Is Nothing Then
            SelectPhone()
            If MobileContract.Phone Is Nothing Then Exit Sub
        End If

        Dim stockItem As [Data].Objects.StockItem = Nothing
        If frmSaleMobileContractPhoneSelect.SearchPhoneStock(Me.Session, stockItem, MobileContract.Phone) = True Then
            If Not stockItem Is Nothing Then
                MobileContract.StockItem = stockItem
            End If
        End If

    End Sub

    ''' <summary>
    ''' Expects a category to be set. Phone-plan categories limit the search to phones within the
    ''' current plan, while other categories search all phones with empty search text.
    ''' </summary>
    Private Sub SelectPhone()
        Dim phone As [Data].Objects.Part = Nothing
        Dim res As Boolean = False
        If MobileContract.Category.IsPhonePlan = True Then
            res = frmSaleMobileContractPhoneSelect.SearchPhoneWithinPhonePlan(Me.Session, phone, MobileContract.Plan)
        Else
            res = frmSaleMobileContractPhoneSelect.SearchPhone(Me.Session, phone, "")
        End If

        ' A cancelled search or an empty result leaves the current phone unchanged.
        If res = True Then
            If Not phone Is Nothing Then
                MobileContract.Phone = phone
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always opens phone selection, even when a phone is already set, so the phone can be
    ''' replaced.
    ''' </summary>
    Private Sub ButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        SelectPhone()
    End Sub

    ''' <summary>
    ''' Only a Yes answer clears the phone. No and Cancel both keep it.
    ''' </summary>
    Private Sub txtPhone_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtPhone.ButtonClick
        If XtraMessageBox.Show("Are you sure you wish to remove this phone from the Mobile Contract?", "Confirm Removal", System.Windows.Forms.MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            MobileContract.Phone = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Clears only the linked stock item and leaves the chosen phone in place.
    ''' </summary>
    Private Sub txtPhoneSerial_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtPhoneSerial.ButtonClick
        If XtraMessageBox.Show("Are you sure you wish to remove this stock item from the Mobile Contract?", "Confirm Removal", System.Windows.Forms.MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            MobileContract.StockItem = Nothing
        End If


    End Sub
End Class
