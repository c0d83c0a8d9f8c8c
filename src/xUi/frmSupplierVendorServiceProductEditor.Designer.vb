Namespace xUi
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSupplierVendorServiceProductEditor
    Inherits BaseForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim GridLevelNode2 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Me.gvProduct = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colID1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAllowMultiplePerOrderLine = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsAlias = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsCustom = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAnnualRetailRevenue = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCategory = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCommissionCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCommissionRateGroup = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCommissionsCount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colData1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colData2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colData3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colData4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colData5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescription1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEffectiveFrom = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEffectiveTill = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGroup = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colImportRef = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsAro = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsDevice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsInstallation = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsMro = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsObsolete1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLookupCode1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMonthlyRetailRevenue = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colObsoleteOn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colProductCode1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colProductType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colServiceType1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTerm = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTotalBaseSaleCommission = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTotalBaseVendorCommission = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSaleCategoryId = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gcMain = New DevExpress.XtraGrid.GridControl()
        Me.gvDescriptor = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colData1Title = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colData2Title = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colData3Title = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colData4Title = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colData5Title = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEndDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsObsolete = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLookupCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPaymentWholePercent = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colProductCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStartDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colServiceType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gvCommission = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colID2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBaseSaleCommission = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBaseVendorCommission = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colInactive = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPaymentType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComment1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCommissionCount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCommissionFirstPaymentMonthDelay = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCommissionMonthInterval = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCommissionPercent = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHasMultipleCommissions = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPricingVersion = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn25 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn26 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBaseSaleCommissionPerInterval = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTotalBaseSaleCommission1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTotalBaseVendorCommission1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBaseVendorCommissionPerInterval = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.BelnorexGridVendorServiceProduct1 = New Belnorex.BelnorexGridVendorServiceProduct()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.btnAssignProduct = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.luServiceType = New BelnorexLookupEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciProduct = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciProductSplit = New DevExpress.XtraLayout.SplitterItem()
        Me.XpCollection1 = New DevExpress.Xpo.XPCollection(Me.components)
        Me.colUiConfig = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.rchkUi = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        CType(Me.gvProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvDescriptor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvCommission, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.luServiceType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciProductSplit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XpCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rchkUi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gvProduct
        '
        Me.gvProduct.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID1, Me.colAllowMultiplePerOrderLine, Me.colIsAlias, Me.colIsCustom, Me.GridColumn13, Me.GridColumn14, Me.colAnnualRetailRevenue, Me.colCategory, Me.colComment, Me.colCommissionCode, Me.colCommissionRateGroup, Me.colCommissionsCount, Me.colData1, Me.colData2, Me.colData3, Me.colData4, Me.colData5, Me.colDescription1, Me.GridColumn15, Me.GridColumn16, Me.colEffectiveFrom, Me.colEffectiveTill, Me.colGroup, Me.colImportRef, Me.colIsAro, Me.colIsDevice, Me.colIsInstallation, Me.colIsMro, Me.colIsObsolete1, Me.colLookupCode1, Me.colMonthlyRetailRevenue, Me.colObsoleteOn, Me.colProductCode1, Me.colProductType, Me.colServiceType1, Me.GridColumn17, Me.GridColumn18, Me.colTerm, Me.colTitle, Me.colTotalBaseSaleCommission, Me.colTotalBaseVendorCommission, Me.colSaleCategoryId})
        Me.gvProduct.GridControl = Me.gcMain
        Me.gvProduct.Name = "gvProduct"
        Me.gvProduct.OptionsDetail.AllowExpandEmptyDetails = True
        Me.gvProduct.OptionsView.ColumnAutoWidth = False
        Me.gvProduct.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
        Me.gvProduct.OptionsView.ShowGroupPanel = False
        '
        'colID1
        '
        Me.colID1.FieldName = "ID"
        Me.colID1.Name = "colID1"
        Me.colID1.Visible = True
        Me.colID1.VisibleIndex = 31
        '
        'colAllowMultiplePerOrderLine
        '
        Me.colAllowMultiplePerOrderLine.FieldName = "AllowMultiplePerOrderLine"
        Me.colAllowMultiplePerOrderLine.Name = "colAllowMultiplePerOrderLine"
        Me.colAllowMultiplePerOrderLine.Visible = True
        Me.colAllowMultiplePerOrderLine.VisibleIndex = 26
        '
        'colIsAlias
        '
        Me.colIsAlias.FieldName = "IsAlias"
        Me.colIsAlias.Name = "colIsAlias"
        '
        'colIsCustom
        '
        Me.colIsCustom.FieldName = "IsCustom"
        Me.colIsCustom.Name = "colIsCustom"
        Me.colIsCustom.Visible = True
        Me.colIsCustom.VisibleIndex = 16
        '
        'GridColumn13
        '
        Me.GridColumn13.FieldName = "BaseProduct!"
        Me.GridColumn13.Name = "GridColumn13"
        '
        'GridColumn14
        '
        Me.GridColumn14.FieldName = "BaseProduct!Key"
        Me.GridColumn14.Name = "GridColumn14"
        '
        'colAnnualRetailRevenue
        '
        Me.colAnnualRetailRevenue.FieldName = "AnnualRetailRevenue"
        Me.colAnnualRetailRevenue.Name = "colAnnualRetailRevenue"
        Me.colAnnualRetailRevenue.Visible = True
        Me.colAnnualRetailRevenue.VisibleIndex = 1
        '
        'colCategory
        '
        Me.colCategory.FieldName = "Category"
        Me.colCategory.Name = "colCategory"
        Me.colCategory.Visible = True
        Me.colCategory.VisibleIndex = 9
        '
        'colComment
        '
        Me.colComment.FieldName = "Comment"
        Me.colComment.Name = "colComment"
        Me.colComment.Visible = True
        Me.colComment.VisibleIndex = 2
        Me.colComment.Width = 105
        '
        'colCommissionCode
        '
        Me.colCommissionCode.FieldName = "CommissionCode"
        Me.colCommissionCode.Name = "colCommissionCode"
        Me.colCommissionCode.Visible = True
        Me.colCommissionCode.VisibleIndex = 3
        Me.colCommissionCode.Width = 108
        '
        'colCommissionRateGroup
        '
        Me.colCommissionRateGroup.FieldName = "CommissionRateGroup"
        Me.colCommissionRateGroup.Name = "colCommissionRateGroup"
        Me.colCommissionRateGroup.Visible = True
        Me.colCommissionRateGroup.VisibleIndex = 8
        Me.colCommissionRateGroup.Width = 137
        '
        'colCommissionsCount
        '
        Me.colCommissionsCount.FieldName = "CommissionsCount"
        Me.colCommissionsCount.Name = "colCommissionsCount"
        Me.colCommissionsCount.Width = 104
        '
        'colData1
        '
        Me.colData1.FieldName = "Data1"
        Me.colData1.Name = "colData1"
        Me.colData1.Visible = True
        Me.colData1.VisibleIndex = 11
        '
        'colData2
        '
        Me.colData2.FieldName = "Data2"
        Me.colData2.Name = "colData2"
        Me.colData2.Visible = True
        Me.colData2.VisibleIndex = 12
        '
        'colData3
        '
        Me.colData3.FieldName = "Data3"
        Me.colData3.Name = "colData3"
        Me.colData3.Visible = True
        Me.colData3.VisibleIndex = 13
        '
        'colData4
        '
        Me.colData4.FieldName = "Data4"
        Me.colData4.Name = "colData4"
        Me.colData4.Visible = True
        Me.colData4.VisibleIndex = 14
        '
        'colData5
        '
        Me.colData5.FieldName = "Data5"
        Me.colData5.Name = "colData5"
        Me.colData5.Visible = True
        Me.colData5.VisibleIndex = 15
        '
        'colDescription1
        '
        Me.colDescription1.FieldName = "Description"
        Me.colDescription1.Name = "colDescription1"
        '
        'GridColumn15
        '
        Me.GridColumn15.FieldName = "Descriptor!"
        Me.GridColumn15.Name = "GridColumn15"
        '
        'GridColumn16
        '
        Me.GridColumn16.FieldName = "Descriptor!Key"
        Me.GridColumn16.Name = "GridColumn16"
        '
        'colEffectiveFrom
        '
        Me.colEffectiveFrom.FieldName = "EffectiveFrom"
        Me.colEffectiveFrom.Name = "colEffectiveFrom"
        Me.colEffectiveFrom.Visible = True
        Me.colEffectiveFrom.VisibleIndex = 6
        Me.colEffectiveFrom.Width = 91
        '
        'colEffectiveTill
        '
        Me.colEffectiveTill.FieldName = "EffectiveTill"
        Me.colEffectiveTill.Name = "colEffectiveTill"
        Me.colEffectiveTill.Visible = True
        Me.colEffectiveTill.VisibleIndex = 7
        '
        'colGroup
        '
        Me.colGroup.FieldName = "Group"
        Me.colGroup.Name = "colGroup"
        Me.colGroup.Visible = True
        Me.colGroup.VisibleIndex = 10
        '
        'colImportRef
        '
        Me.colImportRef.FieldName = "ImportRef"
        Me.colImportRef.Name = "colImportRef"
        '
        'colIsAro
        '
        Me.colIsAro.FieldName = "IsAro"
        Me.colIsAro.Name = "colIsAro"
        Me.colIsAro.Visible = True
        Me.colIsAro.VisibleIndex = 17
        '
        'colIsDevice
        '
        Me.colIsDevice.FieldName = "IsDevice"
        Me.colIsDevice.Name = "colIsDevice"
        Me.colIsDevice.Visible = True
        Me.colIsDevice.VisibleIndex = 18
        '
        'colIsInstallation
        '
        Me.colIsInstallation.FieldName = "IsInstallation"
        Me.colIsInstallation.Name = "colIsInstallation"
        Me.colIsInstallation.Visible = True
        Me.colIsInstallation.VisibleIndex = 19
        '
        'colIsMro
        '
        Me.colIsMro.FieldName = "IsMro"
        Me.colIsMro.Name = "colIsMro"
        Me.colIsMro.Visible = True
        Me.colIsMro.VisibleIndex = 20
        '
        'colIsObsolete1
        '
        Me.colIsObsolete1.FieldName = "IsObsolete"
        Me.colIsObsolete1.Name = "colIsObsolete1"
        Me.colIsObsolete1.Visible = True
        Me.colIsObsolete1.VisibleIndex = 21
        '
        'colLookupCode1
        '
        Me.colLookupCode1.FieldName = "LookupCode"
        Me.colLookupCode1.Name = "colLookupCode1"
        Me.colLookupCode1.Visible = True
        Me.colLookupCode1.VisibleIndex = 4
        '
        'colMonthlyRetailRevenue
        '
        Me.colMonthlyRetailRevenue.FieldName = "MonthlyRetailRevenue"
        Me.colMonthlyRetailRevenue.Name = "colMonthlyRetailRevenue"
        Me.colMonthlyRetailRevenue.Visible = True
        Me.colMonthlyRetailRevenue.VisibleIndex = 22
        Me.colMonthlyRetailRevenue.Width = 132
        '
        'colObsoleteOn
        '
        Me.colObsoleteOn.FieldName = "ObsoleteOn"
        Me.colObsoleteOn.Name = "colObsoleteOn"
        Me.colObsoleteOn.Visible = True
        Me.colObsoleteOn.VisibleIndex = 23
        '
        'colProductCode1
        '
        Me.colProductCode1.FieldName = "ProductCode"
        Me.colProductCode1.Name = "colProductCode1"
        Me.colProductCode1.Visible = True
        Me.colProductCode1.VisibleIndex = 5
        Me.colProductCode1.Width = 81
        '
        'colProductType
        '
        Me.colProductType.FieldName = "ProductType"
        Me.colProductType.Name = "colProductType"
        Me.colProductType.Visible = True
        Me.colProductType.VisibleIndex = 24
        '
        'colServiceType1
        '
        Me.colServiceType1.FieldName = "ServiceType"
        Me.colServiceType1.Name = "colServiceType1"
        Me.colServiceType1.Visible = True
        Me.colServiceType1.VisibleIndex = 30
        '
        'GridColumn17
        '
        Me.GridColumn17.FieldName = "Supplier!"
        Me.GridColumn17.Name = "GridColumn17"
        '
        'GridColumn18
        '
        Me.GridColumn18.FieldName = "Supplier!Key"
        Me.GridColumn18.Name = "GridColumn18"
        '
        'colTerm
        '
        Me.colTerm.FieldName = "Term"
        Me.colTerm.Name = "colTerm"
        Me.colTerm.Visible = True
        Me.colTerm.VisibleIndex = 25
        '
        'colTitle
        '
        Me.colTitle.FieldName = "Title"
        Me.colTitle.Name = "colTitle"
        Me.colTitle.Visible = True
        Me.colTitle.VisibleIndex = 0
        Me.colTitle.Width = 287
        '
        'colTotalBaseSaleCommission
        '
        Me.colTotalBaseSaleCommission.FieldName = "TotalBaseSaleCommission"
        Me.colTotalBaseSaleCommission.Name = "colTotalBaseSaleCommission"
        Me.colTotalBaseSaleCommission.Visible = True
        Me.colTotalBaseSaleCommission.VisibleIndex = 27
        '
        'colTotalBaseVendorCommission
        '
        Me.colTotalBaseVendorCommission.FieldName = "TotalBaseVendorCommission"
        Me.colTotalBaseVendorCommission.Name = "colTotalBaseVendorCommission"
        Me.colTotalBaseVendorCommission.Visible = True
        Me.colTotalBaseVendorCommission.VisibleIndex = 28
        '
        'colSaleCategoryId
        '
        Me.colSaleCategoryId.FieldName = "SaleCategoryId"
        Me.colSaleCategoryId.Name = "colSaleCategoryId"
        Me.colSaleCategoryId.Visible = True
        Me.colSaleCategoryId.VisibleIndex = 29
        Me.colSaleCategoryId.Width = 96
        '
        'gcMain
        '
        GridLevelNode2.LevelTemplate = Me.gvProduct
        GridLevelNode1.LevelTemplate = Me.gvCommission
        GridLevelNode1.RelationName = "Commissions"
        GridLevelNode2.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        GridLevelNode2.RelationName = "Products"
        Me.gcMain.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode2})
        Me.gcMain.Location = New System.Drawing.Point(381, 71)
        Me.gcMain.MainView = Me.gvDescriptor
        Me.gcMain.Name = "gcMain"
        Me.gcMain.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.rchkUi})
        Me.gcMain.ShowOnlyPredefinedDetails = True
        Me.gcMain.Size = New System.Drawing.Size(2620, 665)
        Me.gcMain.TabIndex = 5
        Me.gcMain.UseEmbeddedNavigator = True
        Me.gcMain.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvDescriptor, Me.gvCommission, Me.gvProduct})
        '
        'gvDescriptor
        '
        Me.gvDescriptor.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colDescription, Me.colData1Title, Me.colData2Title, Me.colData3Title, Me.colData4Title, Me.colData5Title, Me.colEndDate, Me.colIsObsolete, Me.colLookupCode, Me.colPaymentWholePercent, Me.colProductCode, Me.colStartDate, Me.colID, Me.colServiceType, Me.colUiConfig})
        Me.gvDescriptor.GridControl = Me.gcMain
        Me.gvDescriptor.Name = "gvDescriptor"
        Me.gvDescriptor.NewItemRowText = "Add new vendor service descriptor"
        Me.gvDescriptor.OptionsDetail.AllowExpandEmptyDetails = True
        Me.gvDescriptor.OptionsView.ColumnAutoWidth = False
        Me.gvDescriptor.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
        Me.gvDescriptor.OptionsView.ShowGroupPanel = False
        '
        'colDescription
        '
        Me.colDescription.FieldName = "Description"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.Visible = True
        Me.colDescription.VisibleIndex = 0
        Me.colDescription.Width = 242
        '
        'colData1Title
        '
        Me.colData1Title.FieldName = "Data1Title"
        Me.colData1Title.Name = "colData1Title"
        Me.colData1Title.Visible = True
        Me.colData1Title.VisibleIndex = 1
        '
        'colData2Title
        '
        Me.colData2Title.FieldName = "Data2Title"
        Me.colData2Title.Name = "colData2Title"
        Me.colData2Title.Visible = True
        Me.colData2Title.VisibleIndex = 2
        '
        'colData3Title
        '
        Me.colData3Title.FieldName = "Data3Title"
        Me.colData3Title.Name = "colData3Title"
        Me.colData3Title.Visible = True
        Me.colData3Title.VisibleIndex = 3
        '
        'colData4Title
        '
        Me.colData4Title.FieldName = "Data4Title"
        Me.colData4Title.Name = "colData4Title"
        Me.colData4Title.Visible = True
        Me.colData4Title.VisibleIndex = 4
        '
        'colData5Title
        '
        Me.colData5Title.FieldName = "Data5Title"
        Me.colData5Title.Name = "colData5Title"
        Me.colData5Title.Visible = True
        Me.colData5Title.VisibleIndex = 5
        '
        'colEndDate
        '
        Me.colEndDate.FieldName = "EndDate"
        Me.colEndDate.Name = "colEndDate"
        Me.colEndDate.Visible = True
        Me.colEndDate.VisibleIndex = 7
        '
        'colIsObsolete
        '
        Me.colIsObsolete.FieldName = "IsObsolete"
        Me.colIsObsolete.Name = "colIsObsolete"
        Me.colIsObsolete.Visible = True
        Me.colIsObsolete.VisibleIndex = 8
        '
        'colLookupCode
        '
        Me.colLookupCode.FieldName = "LookupCode"
        Me.colLookupCode.Name = "colLookupCode"
        Me.colLookupCode.Visible = True
        Me.colLookupCode.VisibleIndex = 9
        '
        'colPaymentWholePercent
        '
        Me.colPaymentWholePercent.FieldName = "PaymentWholePercent"
        Me.colPaymentWholePercent.Name = "colPaymentWholePercent"
        Me.colPaymentWholePercent.Visible = True
        Me.colPaymentWholePercent.VisibleIndex = 10
        '
        'colProductCode
        '
        Me.colProductCode.FieldName = "ProductCode"
        Me.colProductCode.Name = "colProductCode"
        Me.colProductCode.Visible = True
        Me.colProductCode.VisibleIndex = 11
        '
        'colStartDate
        '
        Me.colStartDate.FieldName = "StartDate"
        Me.colStartDate.Name = "colStartDate"
        Me.colStartDate.Visible = True
        Me.colStartDate.VisibleIndex = 6
        '
        'colID
        '
        Me.colID.FieldName = "ID"
        Me.colID.Name = "colID"
        Me.colID.Visible = True
        Me.colID.VisibleIndex = 13
        '
        'colServiceType
        '
        Me.colServiceType.Caption = "Service Type"
        Me.colServiceType.FieldName = "ServiceType"
        Me.colServiceType.Name = "colServiceType"
        Me.colServiceType.Visible = True
        Me.colServiceType.VisibleIndex = 12
        '
        'gvCommission
        '
        Me.gvCommission.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID2, Me.colBaseSaleCommission, Me.colBaseVendorCommission, Me.colInactive, Me.colPaymentType, Me.colComment1, Me.colCommissionCount, Me.colCommissionFirstPaymentMonthDelay, Me.colCommissionMonthInterval, Me.colCommissionPercent, Me.colHasMultipleCommissions, Me.colPricingVersion, Me.GridColumn25, Me.GridColumn26, Me.colBaseSaleCommissionPerInterval, Me.colTotalBaseSaleCommission1, Me.colTotalBaseVendorCommission1, Me.colBaseVendorCommissionPerInterval})
        Me.gvCommission.GridControl = Me.gcMain
        Me.gvCommission.Name = "gvCommission"
        Me.gvCommission.OptionsDetail.AllowExpandEmptyDetails = True
        Me.gvCommission.OptionsView.ColumnAutoWidth = False
        Me.gvCommission.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
        Me.gvCommission.OptionsView.ShowGroupPanel = False
        '
        'colID2
        '
        Me.colID2.FieldName = "ID"
        Me.colID2.Name = "colID2"
        Me.colID2.Visible = True
        Me.colID2.VisibleIndex = 14
        Me.colID2.Width = 50
        '
        'colBaseSaleCommission
        '
        Me.colBaseSaleCommission.FieldName = "BaseSaleCommission"
        Me.colBaseSaleCommission.Name = "colBaseSaleCommission"
        Me.colBaseSaleCommission.Visible = True
        Me.colBaseSaleCommission.VisibleIndex = 0
        Me.colBaseSaleCommission.Width = 156
        '
        'colBaseVendorCommission
        '
        Me.colBaseVendorCommission.FieldName = "BaseVendorCommission"
        Me.colBaseVendorCommission.Name = "colBaseVendorCommission"
        Me.colBaseVendorCommission.Visible = True
        Me.colBaseVendorCommission.VisibleIndex = 1
        Me.colBaseVendorCommission.Width = 173
        '
        'colInactive
        '
        Me.colInactive.FieldName = "Inactive"
        Me.colInactive.Name = "colInactive"
        Me.colInactive.Visible = True
        Me.colInactive.VisibleIndex = 7
        '
        'colPaymentType
        '
        Me.colPaymentType.FieldName = "PaymentType"
        Me.colPaymentType.Name = "colPaymentType"
        Me.colPaymentType.Visible = True
        Me.colPaymentType.VisibleIndex = 2
        Me.colPaymentType.Width = 93
        '
        'colComment1
        '
        Me.colComment1.FieldName = "Comment"
        Me.colComment1.Name = "colComment1"
        Me.colComment1.Visible = True
        Me.colComment1.VisibleIndex = 3
        Me.colComment1.Width = 123
        '
        'colCommissionCount
        '
        Me.colCommissionCount.FieldName = "CommissionCount"
        Me.colCommissionCount.Name = "colCommissionCount"
        Me.colCommissionCount.Width = 125
        '
        'colCommissionFirstPaymentMonthDelay
        '
        Me.colCommissionFirstPaymentMonthDelay.FieldName = "CommissionFirstPaymentMonthDelay"
        Me.colCommissionFirstPaymentMonthDelay.Name = "colCommissionFirstPaymentMonthDelay"
        Me.colCommissionFirstPaymentMonthDelay.Visible = True
        Me.colCommissionFirstPaymentMonthDelay.VisibleIndex = 5
        Me.colCommissionFirstPaymentMonthDelay.Width = 96
        '
        'colCommissionMonthInterval
        '
        Me.colCommissionMonthInterval.FieldName = "CommissionMonthInterval"
        Me.colCommissionMonthInterval.Name = "colCommissionMonthInterval"
        Me.colCommissionMonthInterval.Visible = True
        Me.colCommissionMonthInterval.VisibleIndex = 6
        Me.colCommissionMonthInterval.Width = 134
        '
        'colCommissionPercent
        '
        Me.colCommissionPercent.FieldName = "CommissionPercent"
        Me.colCommissionPercent.Name = "colCommissionPercent"
        Me.colCommissionPercent.Visible = True
        Me.colCommissionPercent.VisibleIndex = 4
        Me.colCommissionPercent.Width = 114
        '
        'colHasMultipleCommissions
        '
        Me.colHasMultipleCommissions.FieldName = "HasMultipleCommissions"
        Me.colHasMultipleCommissions.Name = "colHasMultipleCommissions"
        Me.colHasMultipleCommissions.Visible = True
        Me.colHasMultipleCommissions.VisibleIndex = 8
        '
        'colPricingVersion
        '
        Me.colPricingVersion.FieldName = "PricingVersion"
        Me.colPricingVersion.Name = "colPricingVersion"
        Me.colPricingVersion.Visible = True
        Me.colPricingVersion.VisibleIndex = 9
        '
        'GridColumn25
        '
        Me.GridColumn25.FieldName = "Product!"
        Me.GridColumn25.Name = "GridColumn25"
        '
        'GridColumn26
        '
        Me.GridColumn26.FieldName = "Product!Key"
        Me.GridColumn26.Name = "GridColumn26"
        '
        'colBaseSaleCommissionPerInterval
        '
        Me.colBaseSaleCommissionPerInterval.FieldName = "BaseSaleCommissionPerInterval"
        Me.colBaseSaleCommissionPerInterval.Name = "colBaseSaleCommissionPerInterval"
        Me.colBaseSaleCommissionPerInterval.Visible = True
        Me.colBaseSaleCommissionPerInterval.VisibleIndex = 10
        Me.colBaseSaleCommissionPerInterval.Width = 165
        '
        'colTotalBaseSaleCommission1
        '
        Me.colTotalBaseSaleCommission1.FieldName = "TotalBaseSaleCommission"
        Me.colTotalBaseSaleCommission1.Name = "colTotalBaseSaleCommission1"
        Me.colTotalBaseSaleCommission1.Visible = True
        Me.colTotalBaseSaleCommission1.VisibleIndex = 11
        '
        'colTotalBaseVendorCommission1
        '
        Me.colTotalBaseVendorCommission1.FieldName = "TotalBaseVendorCommission"
        Me.colTotalBaseVendorCommission1.Name = "colTotalBaseVendorCommission1"
        Me.colTotalBaseVendorCommission1.Visible = True
        Me.colTotalBaseVendorCommission1.VisibleIndex = 12
        '
        'colBaseVendorCommissionPerInterval
        '
        Me.colBaseVendorCommissionPerInterval.FieldName = "BaseVendorCommissionPerInterval"
        Me.colBaseVendorCommissionPerInterval.Name = "colBaseVendorCommissionPerInterval"
        Me.colBaseVendorCommissionPerInterval.Visible = True
        Me.colBaseVendorCommissionPerInterval.VisibleIndex = 13
        Me.colBaseVendorCommissionPerInterval.Width = 83
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.BelnorexGridVendorServiceProduct1)
        Me.LayoutControl1.Controls.Add(Me.PanelControl1)
        Me.LayoutControl1.Controls.Add(Me.gcMain)
        Me.LayoutControl1.Controls.Add(Me.luServiceType)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(3013, 748)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'BelnorexGridVendorServiceProduct1
        '
        Me.BelnorexGridVendorServiceProduct1.Filter = CType(0, Belnorex.BelnorexGridVendorServiceProduct.ProductFilterEnum)
        Me.BelnorexGridVendorServiceProduct1.HideAdd = False
        Me.BelnorexGridVendorServiceProduct1.Location = New System.Drawing.Point(12, 47)
        Me.BelnorexGridVendorServiceProduct1.Name = "BelnorexGridVendorServiceProduct1"
        Me.BelnorexGridVendorServiceProduct1.SelectProductMode = False
        Me.BelnorexGridVendorServiceProduct1.Size = New System.Drawing.Size(360, 689)
        Me.BelnorexGridVendorServiceProduct1.TabIndex = 7
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.btnAssignProduct)
        Me.PanelControl1.Controls.Add(Me.btnCancel)
        Me.PanelControl1.Controls.Add(Me.btnSave)
        Me.PanelControl1.Location = New System.Drawing.Point(12, 12)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(2989, 31)
        Me.PanelControl1.TabIndex = 6
        '
        'btnAssignProduct
        '
        Me.btnAssignProduct.Location = New System.Drawing.Point(358, 3)
        Me.btnAssignProduct.Name = "btnAssignProduct"
        Me.btnAssignProduct.Size = New System.Drawing.Size(123, 23)
        Me.btnAssignProduct.TabIndex = 2
        Me.btnAssignProduct.Text = "Assign"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(86, 6)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(5, 6)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "Save"
        '
        'luServiceType
        '
        Me.luServiceType.Location = New System.Drawing.Point(450, 47)
        Me.luServiceType.Name = "luServiceType"
        Me.luServiceType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luServiceType.Size = New System.Drawing.Size(2551, 20)
        Me.luServiceType.StyleController = Me.LayoutControl1
        Me.luServiceType.TabIndex = 4
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.lciProduct, Me.lciProductSplit})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(3013, 748)
        Me.Root.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.luServiceType
        Me.LayoutControlItem1.Location = New System.Drawing.Point(369, 35)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(2624, 24)
        Me.LayoutControlItem1.Text = "Service Type:"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(66, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.gcMain
        Me.LayoutControlItem2.Location = New System.Drawing.Point(369, 59)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(2624, 669)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.PanelControl1
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.MaxSize = New System.Drawing.Size(0, 35)
        Me.LayoutControlItem3.MinSize = New System.Drawing.Size(5, 35)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(2993, 35)
        Me.LayoutControlItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'lciProduct
        '
        Me.lciProduct.Control = Me.BelnorexGridVendorServiceProduct1
        Me.lciProduct.Location = New System.Drawing.Point(0, 35)
        Me.lciProduct.Name = "lciProduct"
        Me.lciProduct.Size = New System.Drawing.Size(364, 693)
        Me.lciProduct.TextSize = New System.Drawing.Size(0, 0)
        Me.lciProduct.TextVisible = False
        Me.lciProduct.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'lciProductSplit
        '
        Me.lciProductSplit.AllowHotTrack = True
        Me.lciProductSplit.Location = New System.Drawing.Point(364, 35)
        Me.lciProductSplit.Name = "lciProductSplit"
        Me.lciProductSplit.Size = New System.Drawing.Size(5, 693)
        Me.lciProductSplit.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'colUiConfig
        '
        Me.colUiConfig.Caption = "Ui Config"
        Me.colUiConfig.ColumnEdit = Me.rchkUi
        Me.colUiConfig.Name = "colUiConfig"
        Me.colUiConfig.Visible = True
        Me.colUiConfig.VisibleIndex = 14
        '
        'rchkUi
        '
        Me.rchkUi.AutoHeight = False
        Me.rchkUi.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rchkUi.Name = "rchkUi"
        '
        'frmSupplierVendorServiceProductEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(3013, 748)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Name = "frmSupplierVendorServiceProductEditor"
        Me.Text = "Vendor Service Product Editor"
        CType(Me.gvProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvDescriptor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvCommission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.luServiceType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciProductSplit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XpCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rchkUi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents luServiceType As BelnorexLookupEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents gcMain As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvProduct As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gvDescriptor As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents gvCommission As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAssignProduct As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BelnorexGridVendorServiceProduct1 As Belnorex.BelnorexGridVendorServiceProduct
    Friend WithEvents lciProduct As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciProductSplit As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents colID1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAllowMultiplePerOrderLine As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsAlias As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsCustom As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAnnualRetailRevenue As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCategory As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCommissionCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCommissionRateGroup As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCommissionsCount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colData1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colData2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colData3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colData4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colData5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescription1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEffectiveFrom As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEffectiveTill As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGroup As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colImportRef As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsAro As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsDevice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsInstallation As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsMro As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsObsolete1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLookupCode1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMonthlyRetailRevenue As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colObsoleteOn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colProductCode1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colProductType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colServiceType1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn18 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTerm As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTotalBaseSaleCommission As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTotalBaseVendorCommission As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSaleCategoryId As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colID2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBaseSaleCommission As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBaseVendorCommission As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colInactive As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPaymentType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComment1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCommissionCount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCommissionFirstPaymentMonthDelay As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCommissionMonthInterval As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCommissionPercent As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHasMultipleCommissions As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPricingVersion As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn25 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn26 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBaseSaleCommissionPerInterval As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTotalBaseSaleCommission1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTotalBaseVendorCommission1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBaseVendorCommissionPerInterval As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colData1Title As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colData2Title As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colData3Title As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colData4Title As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colData5Title As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEndDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsObsolete As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLookupCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPaymentWholePercent As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colProductCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStartDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colServiceType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents XpCollection1 As DevExpress.Xpo.XPCollection
    Friend WithEvents colUiConfig As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents rchkUi As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
End Class
End Namespace
