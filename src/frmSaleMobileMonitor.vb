' Lists mobile contract records in a grid and lets the user narrow them by mobile number, phone
' serial, order reference, a sale date range and extra field filters. The constructor sets up the
' date and detail filters, and GetCriteria later ANDs whatever those filters and the three text
' boxes hold into one criteria. SetupDefaultView binds grid columns to contract fields, including
' fields reached through the related sale and client, and adds sales and profit sums to each
' group. Opening a row opens the parent sale rather than the contract itself.
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Xpo

Public Class frmSaleMobileMonitor

    Inherits xUi.BaseMonitor

#Region "Methods"
    ''' <summary>
    ''' Names MobileContract as the type whose records are shown, matching the Fields paths used by
    ''' every column binding and criteria below.
    ''' </summary>
    Public Overrides Function MonitorType() As Type
        Return GetType(Belnorex.Data.Objects.MobileContract)
    End Function

#End Region

#Region "Functions"
    ''' <summary>
    ''' Starts with no criteria and joins each active filter with AND, so every filter the user
    ''' fills in narrows the list further.
    ''' </summary>
    Public Overrides Function GetCriteria() As xResult(Of CriteriaOperator)
        Dim Criteria As CriteriaOperator = Nothing

        ' CStr of a Nothing EditValue gives Nothing, so an untouched box fails this test and adds
        ' no condition, just as an empty one does.
        If Not String.IsNullOrEmpty(CStr(txtMobileNumberFilter.EditValue)) Then
            ' Appending % turns Like into a starts-with match, so typing 0412 yields MobileNumber
            ' Like '0412%' and keeps only numbers beginning with those digits.
            Criteria = Criteria.AddWith(New BinaryOperator([Data].Objects.MobileContract.Fields.MobileNumber, New OperandValue(txtMobileNumberFilter.EditValue & "%"), BinaryOperatorType.Like), GroupOperatorType.And)
        End If

        If Not String.IsNullOrEmpty(CStr(txtMobileSerialFilter.EditValue)) Then
            ' Same starts-with match as the mobile number, applied to the phone serial.
            Criteria = Criteria.AddWith(New BinaryOperator([Data].Objects.MobileContract.Fields.PhoneSerialNumber, New OperandValue(txtMobileSerialFilter.EditValue & "%"), BinaryOperatorType.Like), GroupOperatorType.And)
        End If


        If Not String.IsNullOrEmpty(CStr(txtOrderNumber.EditValue)) Then
            ' The order box matches the contract's OrderReference field, also as a prefix.
            Criteria = Criteria.AddWith(New BinaryOperator([Data].Objects.MobileContract.Fields.OrderReference, New OperandValue(txtOrderNumber.EditValue & "%"), BinaryOperatorType.Like), GroupOperatorType.And)
        End If

        ' The date range applies to whichever sale date the constructor or the user picked in
        ' filterDate.
        Criteria = Criteria.AddWith(filterDate.GetCriteria, GroupOperatorType.And)

        ' Adds the conditions from the detail filters set up in the constructor.
        Criteria = Criteria.AddWith(filterDetails.GetCriteria(), GroupOperatorType.And)

        Return Criteria
    End Function

    Protected Overrides Sub SetupDefaultView()

        ' Bindings reach through related objects, such as Sale.Client.TradingName, so a column can
        ' show data held outside the contract.
        colAccessoryGP.Bind([Data].Objects.MobileContract.Fields.AccessoryGrossProfit, xUtils.BindType.Default)
        colAccessorySalePrice.Bind([Data].Objects.MobileContract.Fields.AccessorySellPriceEx, xUtils.BindType.Default)
        colCallspend.Bind([Data].Objects.MobileContract.Fields.PlanCallSpend.Title, xUtils.BindType.Default)
        colClient.Bind([Data].Objects.MobileContract.Fields.Sale.Client.TradingName, xUtils.BindType.Default)
        colClientLegal.Bind([Data].Objects.MobileContract.Fields.Sale.Client.LegalName, xUtils.BindType.Default)
        colContractDate.Bind([Data].Objects.MobileContract.Fields.ContractDate, xUtils.BindType.Default)
        colMobileNumber.Bind([Data].Objects.MobileContract.Fields.MobileNumber, xUtils.BindType.Default)
        colMRORate.Bind([Data].Objects.MobileContract.Fields.MRORate.Title, xUtils.BindType.Default)
        colMROTerm.Bind([Data].Objects.MobileContract.Fields.MROTerm.Title, xUtils.BindType.Default)
        colPhone.Bind([Data].Objects.MobileContract.Fields.PhoneDescription, xUtils.BindType.Default)
        colPhoneGP.Bind([Data].Objects.MobileContract.Fields.PhoneGrossProfit, xUtils.BindType.Default)
        colPhoneSalePrice.Bind([Data].Objects.MobileContract.Fields.PhoneSellPriceEx, xUtils.BindType.Default)
        colPhoneSerial.Bind([Data].Objects.MobileContract.Fields.PhoneSerialNumber, xUtils.BindType.Default)
        colPlan.Bind([Data].Objects.MobileContract.Fields.Plan.Title, xUtils.BindType.Default)
        colPlanGP.Bind([Data].Objects.MobileContract.Fields.PlanGrossProfit, xUtils.BindType.Default)
        colSaleDate.Bind([Data].Objects.MobileContract.Fields.Sale.SaleDate, xUtils.BindType.Default)
        colSaleID.Bind([Data].Objects.MobileContract.Fields.Sale.ID, xUtils.BindType.Default)
        colStockLocation.Bind([Data].Objects.MobileContract.Fields.PhoneStockLocationTitle, xUtils.BindType.Default)
        colTerm.Bind([Data].Objects.MobileContract.Fields.PlanTerm.Title, xUtils.BindType.Default)
        colTotalGP.Bind([Data].Objects.MobileContract.Fields.TotalGrossProfit, xUtils.BindType.Default)
        colTotalSalePrice.Bind([Data].Objects.MobileContract.Fields.TotalSellPriceEx, xUtils.BindType.Default)
        colSaleCategory.Bind([Data].Objects.MobileContract.Fields.Sale.Category.Title, xUtils.BindType.Default)
        colSaleStatus.Bind([Data].Objects.MobileContract.Fields.Sale.Status.Title, xUtils.BindType.Default)
        colCategory.Bind([Data].Objects.MobileContract.Fields.Category.Title, xUtils.BindType.Default)

        ' The group sums and OpenRow read these three fields from each row, so they are listed as
        ' required alongside the bound columns.
        RequiredFields.Add([Data].Objects.MobileContract.Fields.TotalGrossProfit)
        RequiredFields.Add([Data].Objects.MobileContract.Fields.TotalSellPriceEx)
        RequiredFields.Add([Data].Objects.MobileContract.Fields.Sale.ID)


        ' The format string shows each group's total in currency with two decimals in the current
        ' culture, for example Sales 1,234.50 with the culture's currency sign.
        grdvMobile.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, [Data].Objects.MobileContract.Fields.TotalSellPriceEx.PropertyName, Nothing, "Sales {0:c2}")
        grdvMobile.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, [Data].Objects.MobileContract.Fields.TotalGrossProfit.PropertyName, Nothing, "Gross Profit {0:c2}")

    End Sub
#End Region

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Offers four sale timestamps for the date filter to work on.
        filterDate.FilterBy.AddRange(New OperandProperty() {[Data].Objects.MobileContract.Fields.Sale.SaleDate, [Data].Objects.MobileContract.Fields.Sale.CreatedOn, [Data].Objects.MobileContract.Fields.Sale.ApprovedOn, [Data].Objects.MobileContract.Fields.Sale.CompletedOn})
        ' Sale date is the initial choice, matching the Sale Date column.
        filterDate.SetFilterBy([Data].Objects.MobileContract.Fields.Sale.SaleDate)

        With filterDetails
            ' Lookup filters pass the object type whose instances the user picks from, here Part
            ' for the phone.
            .AddFilter("Phone", [Data].Objects.MobileContract.Fields.Phone, BelnorexFilterDetail.FieldFilter.ValueTypeEnum.Value, BelnorexFilterDetail.FieldFilter.CriteriaOperatorTypeEnum.Contains, GetType([Data].Objects.Part), Nothing)
            ' Unlike the others, this filter tests Material.Part with IsNull and passes the
            ' contract's Materials collection as its last argument, where every other filter
            ' passes Nothing.
            .AddFilter("Has Accessory", [Data].Objects.Material.Fields.Part, BelnorexFilterDetail.FieldFilter.ValueTypeEnum.Value, BelnorexFilterDetail.FieldFilter.CriteriaOperatorTypeEnum.IsNull, GetType([Data].Objects.Part), [Data].Objects.MobileContract.Fields.Materials)
            .AddFilter("Plan", [Data].Objects.MobileContract.Fields.Plan, BelnorexFilterDetail.FieldFilter.ValueTypeEnum.Value, BelnorexFilterDetail.FieldFilter.CriteriaOperatorTypeEnum.Contains, GetType([Data].Objects.MobilePlan), Nothing)
            .AddFilter("Call Spend", [Data].Objects.MobileContract.Fields.PlanCallSpend, BelnorexFilterDetail.FieldFilter.ValueTypeEnum.Value, BelnorexFilterDetail.FieldFilter.CriteriaOperatorTypeEnum.Contains, GetType([Data].Objects.MobilePlanCallSpend), Nothing)
            .AddFilter("MRO Rate", [Data].Objects.MobileContract.Fields.MRORate, BelnorexFilterDetail.FieldFilter.ValueTypeEnum.Value, BelnorexFilterDetail.FieldFilter.CriteriaOperatorTypeEnum.Contains, GetType([Data].Objects.MobileMRORate), Nothing)
            .AddFilter("MRO Term", [Data].Objects.MobileContract.Fields.MROTerm, BelnorexFilterDetail.FieldFilter.ValueTypeEnum.Value, BelnorexFilterDetail.FieldFilter.CriteriaOperatorTypeEnum.Contains, GetType([Data].Objects.MobileMROTerm), Nothing)
            .AddFilter("Contract Type", [Data].Objects.MobileContract.Fields.Category, BelnorexFilterDetail.FieldFilter.ValueTypeEnum.Value, BelnorexFilterDetail.FieldFilter.CriteriaOperatorTypeEnum.Contains, GetType([Data].Objects.MobileContractCategory), Nothing)
            ' Text filters need no lookup type, so both type arguments are Nothing.
            .AddFilter("Client Name", [Data].Objects.MobileContract.Fields.Sale.Client.TradingName, BelnorexFilterDetail.FieldFilter.ValueTypeEnum.Text, BelnorexFilterDetail.FieldFilter.CriteriaOperatorTypeEnum.Contains, Nothing, Nothing)
            .AddFilter("Client Legal Name", [Data].Objects.MobileContract.Fields.Sale.Client.LegalName, BelnorexFilterDetail.FieldFilter.ValueTypeEnum.Text, BelnorexFilterDetail.FieldFilter.CriteriaOperatorTypeEnum.Contains, Nothing, Nothing)
        End With

    End Sub

    ''' <summary>
    ''' Rows are read as ViewRecord objects. The cast throws if a row is of another kind.
    ''' </summary>
    Protected Overrides Sub OpenRow(ByVal rowHandle As Integer)
        ' The sale ID comes from the Sale.ID field, which is listed in RequiredFields, so it is
        ' present even if its column is hidden.
        Dim saleID As Integer = CInt(CType(GridView.GetRow(rowHandle), ViewRecord)([Data].Objects.MobileContract.Fields.Sale.ID))
        ' Opens the Sale detail form for that ID. It passes an ActionView built from the
        ' contract's own ID with the FromSale item type, followed by ActionOpenNested.
        xUi.DefaultFormHandler.Handler.OpenDetailForm(Of [Data].Objects.Sale)(saleID, New Belnorex.Actions.FormActionCollection(New Belnorex.Actions.BaseAction() {New Actions.ActionView(Actions.ActionView.ItemTypeEnum.FromSale, CType(GridView.GetRow(rowHandle), ViewRecord)([Data].Objects.MobileContract.Fields.ID.PropertyName)), New Actions.ActionOpenNested}))
    End Sub
End Class
