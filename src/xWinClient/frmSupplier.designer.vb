Namespace xWinClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSupplier
    Inherits Belnorex.xUi.BaseDetailForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim GridLevelNode2 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim LabelControlAppearanceObject1 As DevExpress.XtraEditors.LabelControlAppearanceObject = New DevExpress.XtraEditors.LabelControlAppearanceObject()
        Dim LabelControlAppearanceObject2 As DevExpress.XtraEditors.LabelControlAppearanceObject = New DevExpress.XtraEditors.LabelControlAppearanceObject()
        Dim LabelControlAppearanceObject3 As DevExpress.XtraEditors.LabelControlAppearanceObject = New DevExpress.XtraEditors.LabelControlAppearanceObject()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSupplier))
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.gvCommission = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colCommBaseSaleCommission = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCommBaseVendorCommission = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCommCommissionPercent = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCommBaseSaleCommissionPerInterval = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCommBaseVendorCommissionPerInterval = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCommPricingVersion = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCommComment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gcProduct = New DevExpress.XtraGrid.GridControl()
        Me.gvProduct = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colLookupCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colProductCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCommissionCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCommissionRateGroup = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGroup = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colData1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colData2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colData3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colData4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colData5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsObsolete = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTerm = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBaseVendorCommission = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBaseSaleCommission = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gvRate = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colRateCommissionRateGroup = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRateData1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRateData2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRateData3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRateData4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRateData5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRateGroup = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRateMultiplier = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gcBand = New DevExpress.XtraGrid.GridControl()
        Me.gvBand = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEffectiveFrom = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEffectiveTill = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.txtDefaultMultiplier = New DevExpress.XtraEditors.TextEdit()
        Me.BelnorexAddress2 = New Belnorex.BelnorexAddress()
        Me.BelnorexAddress1 = New Belnorex.BelnorexAddress()
        Me.luStatus = New Belnorex.xUi.BelnorexLookupEdit()
        Me.luCategory = New Belnorex.xUi.BelnorexLookupEdit()
        Me.gridContact = New Belnorex.BelnorexGridContact()
        Me.adrMain = New Belnorex.BelnorexAddress()
        Me.txtAlert = New DevExpress.XtraEditors.MemoEdit()
        Me.txtWebsitePassword = New DevExpress.XtraEditors.TextEdit()
        Me.txtWebsiteUsername = New DevExpress.XtraEditors.TextEdit()
        Me.txtWebsite = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.txtComment = New DevExpress.XtraEditors.MemoEdit()
        Me.BelnorexGridAttachment1 = New Belnorex.BelnorexGridAttachment()
        Me.BelnorexGridNote1 = New Belnorex.BelnorexGridNoteList()
        Me.txtTradingName = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciTradingName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tgMain = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.tabVendorService = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup11 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabContact = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabAddress = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup6 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup7 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup8 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.tabInfo = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabNote = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabAttachment = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabBands = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDefaultMultiplier = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lciWebsite = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciWebsiteUsername = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciWebsitePassword = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lciCategory = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciStatus = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvCommission, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcBand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvBand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.txtDefaultMultiplier.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luCategory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAlert.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWebsitePassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWebsiteUsername.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWebsite.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTradingName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTradingName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tgMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabVendorService, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabNote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabBands, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDefaultMultiplier, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciWebsite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciWebsiteUsername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciWebsitePassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gvCommission
        '
        Me.gvCommission.ColumnPanelRowHeight = 35
        Me.gvCommission.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCommBaseSaleCommission, Me.colCommBaseVendorCommission, Me.colCommCommissionPercent, Me.colCommBaseSaleCommissionPerInterval, Me.colCommBaseVendorCommissionPerInterval, Me.colCommPricingVersion, Me.colCommComment})
        Me.gvCommission.GridControl = Me.gcProduct
        Me.gvCommission.Name = "gvCommission"
        Me.gvCommission.OptionsView.ColumnAutoWidth = False
        Me.gvCommission.OptionsView.ShowGroupPanel = False
        '
        'colCommBaseSaleCommission
        '
        Me.colCommBaseSaleCommission.AppearanceHeader.Options.UseTextOptions = True
        Me.colCommBaseSaleCommission.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCommBaseSaleCommission.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCommBaseSaleCommission.Caption = "Base Sale Commission"
        Me.colCommBaseSaleCommission.Name = "colCommBaseSaleCommission"
        Me.colCommBaseSaleCommission.Visible = True
        Me.colCommBaseSaleCommission.VisibleIndex = 0
        Me.colCommBaseSaleCommission.Width = 79
        '
        'colCommBaseVendorCommission
        '
        Me.colCommBaseVendorCommission.AppearanceHeader.Options.UseTextOptions = True
        Me.colCommBaseVendorCommission.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCommBaseVendorCommission.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCommBaseVendorCommission.Caption = "Base Vendor Commission"
        Me.colCommBaseVendorCommission.Name = "colCommBaseVendorCommission"
        Me.colCommBaseVendorCommission.Visible = True
        Me.colCommBaseVendorCommission.VisibleIndex = 1
        Me.colCommBaseVendorCommission.Width = 124
        '
        'colCommCommissionPercent
        '
        Me.colCommCommissionPercent.AppearanceHeader.Options.UseTextOptions = True
        Me.colCommCommissionPercent.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCommCommissionPercent.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCommCommissionPercent.Caption = "Percent"
        Me.colCommCommissionPercent.Name = "colCommCommissionPercent"
        Me.colCommCommissionPercent.Visible = True
        Me.colCommCommissionPercent.VisibleIndex = 2
        '
        'colCommBaseSaleCommissionPerInterval
        '
        Me.colCommBaseSaleCommissionPerInterval.AppearanceHeader.Options.UseTextOptions = True
        Me.colCommBaseSaleCommissionPerInterval.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCommBaseSaleCommissionPerInterval.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCommBaseSaleCommissionPerInterval.Caption = "Sale Commission"
        Me.colCommBaseSaleCommissionPerInterval.DisplayFormat.FormatString = "c2"
        Me.colCommBaseSaleCommissionPerInterval.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colCommBaseSaleCommissionPerInterval.Name = "colCommBaseSaleCommissionPerInterval"
        Me.colCommBaseSaleCommissionPerInterval.Visible = True
        Me.colCommBaseSaleCommissionPerInterval.VisibleIndex = 3
        '
        'colCommBaseVendorCommissionPerInterval
        '
        Me.colCommBaseVendorCommissionPerInterval.AppearanceHeader.Options.UseTextOptions = True
        Me.colCommBaseVendorCommissionPerInterval.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCommBaseVendorCommissionPerInterval.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCommBaseVendorCommissionPerInterval.Caption = "Vendor Commission"
        Me.colCommBaseVendorCommissionPerInterval.DisplayFormat.FormatString = "c2"
        Me.colCommBaseVendorCommissionPerInterval.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colCommBaseVendorCommissionPerInterval.Name = "colCommBaseVendorCommissionPerInterval"
        Me.colCommBaseVendorCommissionPerInterval.Visible = True
        Me.colCommBaseVendorCommissionPerInterval.VisibleIndex = 4
        '
        'colCommPricingVersion
        '
        Me.colCommPricingVersion.AppearanceHeader.Options.UseTextOptions = True
        Me.colCommPricingVersion.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCommPricingVersion.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCommPricingVersion.Caption = "Pricing Version"
        Me.colCommPricingVersion.Name = "colCommPricingVersion"
        Me.colCommPricingVersion.Visible = True
        Me.colCommPricingVersion.VisibleIndex = 5
        '
        'colCommComment
        '
        Me.colCommComment.AppearanceHeader.Options.UseTextOptions = True
        Me.colCommComment.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCommComment.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCommComment.Caption = "Comment"
        Me.colCommComment.Name = "colCommComment"
        Me.colCommComment.Visible = True
        Me.colCommComment.VisibleIndex = 6
        '
        'gcProduct
        '
        GridLevelNode1.LevelTemplate = Me.gvCommission
        GridLevelNode1.RelationName = "Commissions"
        Me.gcProduct.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.gcProduct.Location = New System.Drawing.Point(36, 184)
        Me.gcProduct.MainView = Me.gvProduct
        Me.gcProduct.MenuManager = Me.basebarManager
        Me.gcProduct.Name = "gcProduct"
        Me.gcProduct.ShowOnlyPredefinedDetails = True
        Me.gcProduct.Size = New System.Drawing.Size(1297, 345)
        Me.gcProduct.TabIndex = 27
        Me.gcProduct.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvProduct, Me.gvCommission})
        '
        'gvProduct
        '
        Me.gvProduct.ColumnPanelRowHeight = 35
        Me.gvProduct.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colLookupCode, Me.colProductCode, Me.colCommissionCode, Me.colDescription, Me.colCommissionRateGroup, Me.colGroup, Me.colData1, Me.colData2, Me.colData3, Me.colData4, Me.colData5, Me.colIsObsolete, Me.colTerm, Me.colBaseVendorCommission, Me.colBaseSaleCommission})
        Me.gvProduct.GridControl = Me.gcProduct
        Me.gvProduct.Name = "gvProduct"
        Me.gvProduct.OptionsView.ColumnAutoWidth = False
        Me.gvProduct.OptionsView.ShowAutoFilterRow = True
        Me.gvProduct.OptionsView.ShowGroupPanel = False
        '
        'colLookupCode
        '
        Me.colLookupCode.AppearanceCell.Options.UseTextOptions = True
        Me.colLookupCode.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colLookupCode.AppearanceHeader.Options.UseTextOptions = True
        Me.colLookupCode.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colLookupCode.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colLookupCode.Caption = "Lookup Code"
        Me.colLookupCode.Name = "colLookupCode"
        Me.colLookupCode.Visible = True
        Me.colLookupCode.VisibleIndex = 0
        '
        'colProductCode
        '
        Me.colProductCode.AppearanceCell.Options.UseTextOptions = True
        Me.colProductCode.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colProductCode.AppearanceHeader.Options.UseTextOptions = True
        Me.colProductCode.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colProductCode.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colProductCode.Caption = "Product Code"
        Me.colProductCode.Name = "colProductCode"
        Me.colProductCode.Visible = True
        Me.colProductCode.VisibleIndex = 1
        '
        'colCommissionCode
        '
        Me.colCommissionCode.AppearanceCell.Options.UseTextOptions = True
        Me.colCommissionCode.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCommissionCode.AppearanceHeader.Options.UseTextOptions = True
        Me.colCommissionCode.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCommissionCode.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCommissionCode.Caption = "Commission Code"
        Me.colCommissionCode.Name = "colCommissionCode"
        Me.colCommissionCode.Visible = True
        Me.colCommissionCode.VisibleIndex = 2
        '
        'colDescription
        '
        Me.colDescription.AppearanceCell.Options.UseTextOptions = True
        Me.colDescription.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDescription.AppearanceHeader.Options.UseTextOptions = True
        Me.colDescription.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDescription.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDescription.Caption = "Description"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.Visible = True
        Me.colDescription.VisibleIndex = 3
        '
        'colCommissionRateGroup
        '
        Me.colCommissionRateGroup.AppearanceCell.Options.UseTextOptions = True
        Me.colCommissionRateGroup.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCommissionRateGroup.AppearanceHeader.Options.UseTextOptions = True
        Me.colCommissionRateGroup.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCommissionRateGroup.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCommissionRateGroup.Caption = "Commission Rate Group"
        Me.colCommissionRateGroup.Name = "colCommissionRateGroup"
        Me.colCommissionRateGroup.Visible = True
        Me.colCommissionRateGroup.VisibleIndex = 4
        '
        'colGroup
        '
        Me.colGroup.AppearanceCell.Options.UseTextOptions = True
        Me.colGroup.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colGroup.AppearanceHeader.Options.UseTextOptions = True
        Me.colGroup.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colGroup.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colGroup.Caption = "Group"
        Me.colGroup.Name = "colGroup"
        Me.colGroup.Visible = True
        Me.colGroup.VisibleIndex = 5
        '
        'colData1
        '
        Me.colData1.AppearanceCell.Options.UseTextOptions = True
        Me.colData1.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colData1.AppearanceHeader.Options.UseTextOptions = True
        Me.colData1.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colData1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colData1.Caption = "Data 1"
        Me.colData1.Name = "colData1"
        Me.colData1.Visible = True
        Me.colData1.VisibleIndex = 6
        '
        'colData2
        '
        Me.colData2.AppearanceCell.Options.UseTextOptions = True
        Me.colData2.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colData2.AppearanceHeader.Options.UseTextOptions = True
        Me.colData2.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colData2.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colData2.Caption = "Data 2"
        Me.colData2.Name = "colData2"
        Me.colData2.Visible = True
        Me.colData2.VisibleIndex = 7
        '
        'colData3
        '
        Me.colData3.AppearanceCell.Options.UseTextOptions = True
        Me.colData3.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colData3.AppearanceHeader.Options.UseTextOptions = True
        Me.colData3.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colData3.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colData3.Caption = "Data 3"
        Me.colData3.Name = "colData3"
        Me.colData3.Visible = True
        Me.colData3.VisibleIndex = 8
        '
        'colData4
        '
        Me.colData4.AppearanceCell.Options.UseTextOptions = True
        Me.colData4.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colData4.AppearanceHeader.Options.UseTextOptions = True
        Me.colData4.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colData4.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colData4.Caption = "Data 4"
        Me.colData4.Name = "colData4"
        Me.colData4.Visible = True
        Me.colData4.VisibleIndex = 9
        '
        'colData5
        '
        Me.colData5.AppearanceCell.Options.UseTextOptions = True
        Me.colData5.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colData5.AppearanceHeader.Options.UseTextOptions = True
        Me.colData5.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colData5.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colData5.Caption = "Data 5"
        Me.colData5.Name = "colData5"
        Me.colData5.Visible = True
        Me.colData5.VisibleIndex = 10
        '
        'colIsObsolete
        '
        Me.colIsObsolete.AppearanceCell.Options.UseTextOptions = True
        Me.colIsObsolete.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colIsObsolete.AppearanceHeader.Options.UseTextOptions = True
        Me.colIsObsolete.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colIsObsolete.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colIsObsolete.Caption = "Is Obsolete"
        Me.colIsObsolete.Name = "colIsObsolete"
        Me.colIsObsolete.Visible = True
        Me.colIsObsolete.VisibleIndex = 11
        '
        'colTerm
        '
        Me.colTerm.AppearanceCell.Options.UseTextOptions = True
        Me.colTerm.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colTerm.AppearanceHeader.Options.UseTextOptions = True
        Me.colTerm.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colTerm.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTerm.Caption = "Term"
        Me.colTerm.Name = "colTerm"
        Me.colTerm.Visible = True
        Me.colTerm.VisibleIndex = 12
        '
        'colBaseVendorCommission
        '
        Me.colBaseVendorCommission.AppearanceCell.Options.UseTextOptions = True
        Me.colBaseVendorCommission.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colBaseVendorCommission.AppearanceHeader.Options.UseTextOptions = True
        Me.colBaseVendorCommission.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colBaseVendorCommission.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colBaseVendorCommission.Caption = "Total Base Vendor Commission"
        Me.colBaseVendorCommission.DisplayFormat.FormatString = "c2"
        Me.colBaseVendorCommission.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colBaseVendorCommission.Name = "colBaseVendorCommission"
        Me.colBaseVendorCommission.Visible = True
        Me.colBaseVendorCommission.VisibleIndex = 13
        Me.colBaseVendorCommission.Width = 99
        '
        'colBaseSaleCommission
        '
        Me.colBaseSaleCommission.AppearanceCell.Options.UseTextOptions = True
        Me.colBaseSaleCommission.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colBaseSaleCommission.AppearanceHeader.Options.UseTextOptions = True
        Me.colBaseSaleCommission.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colBaseSaleCommission.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colBaseSaleCommission.Caption = "Total Base Sale Commission"
        Me.colBaseSaleCommission.DisplayFormat.FormatString = "c2"
        Me.colBaseSaleCommission.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colBaseSaleCommission.Name = "colBaseSaleCommission"
        Me.colBaseSaleCommission.Visible = True
        Me.colBaseSaleCommission.VisibleIndex = 14
        Me.colBaseSaleCommission.Width = 110
        '
        'gvRate
        '
        Me.gvRate.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colRateCommissionRateGroup, Me.colRateData1, Me.colRateData2, Me.colRateData3, Me.colRateData4, Me.colRateData5, Me.colRateGroup, Me.colRateMultiplier})
        Me.gvRate.GridControl = Me.gcBand
        Me.gvRate.Name = "gvRate"
        Me.gvRate.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.gvRate.OptionsView.ShowGroupPanel = False
        '
        'colRateCommissionRateGroup
        '
        Me.colRateCommissionRateGroup.Caption = "Commission Rate Group"
        Me.colRateCommissionRateGroup.Name = "colRateCommissionRateGroup"
        Me.colRateCommissionRateGroup.Visible = True
        Me.colRateCommissionRateGroup.VisibleIndex = 0
        '
        'colRateData1
        '
        Me.colRateData1.Caption = "Data 1"
        Me.colRateData1.Name = "colRateData1"
        Me.colRateData1.Visible = True
        Me.colRateData1.VisibleIndex = 1
        '
        'colRateData2
        '
        Me.colRateData2.Caption = "Data 2"
        Me.colRateData2.Name = "colRateData2"
        Me.colRateData2.Visible = True
        Me.colRateData2.VisibleIndex = 2
        '
        'colRateData3
        '
        Me.colRateData3.Caption = "Data 3"
        Me.colRateData3.Name = "colRateData3"
        Me.colRateData3.Visible = True
        Me.colRateData3.VisibleIndex = 3
        '
        'colRateData4
        '
        Me.colRateData4.Caption = "Data 4"
        Me.colRateData4.Name = "colRateData4"
        Me.colRateData4.Visible = True
        Me.colRateData4.VisibleIndex = 4
        '
        'colRateData5
        '
        Me.colRateData5.Caption = "Rate 5"
        Me.colRateData5.Name = "colRateData5"
        Me.colRateData5.Visible = True
        Me.colRateData5.VisibleIndex = 5
        '
        'colRateGroup
        '
        Me.colRateGroup.Caption = "Group"
        Me.colRateGroup.Name = "colRateGroup"
        Me.colRateGroup.Visible = True
        Me.colRateGroup.VisibleIndex = 6
        '
        'colRateMultiplier
        '
        Me.colRateMultiplier.Caption = "Multiplier"
        Me.colRateMultiplier.Name = "colRateMultiplier"
        Me.colRateMultiplier.Visible = True
        Me.colRateMultiplier.VisibleIndex = 7
        '
        'gcBand
        '
        GridLevelNode2.LevelTemplate = Me.gvRate
        GridLevelNode2.RelationName = "Rates"
        Me.gcBand.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode2})
        Me.gcBand.Location = New System.Drawing.Point(24, 169)
        Me.gcBand.MainView = Me.gvBand
        Me.gcBand.MenuManager = Me.basebarManager
        Me.gcBand.Name = "gcBand"
        Me.gcBand.ShowOnlyPredefinedDetails = True
        Me.gcBand.Size = New System.Drawing.Size(1321, 372)
        Me.gcBand.TabIndex = 28
        Me.gcBand.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvBand, Me.gvRate})
        '
        'gvBand
        '
        Me.gvBand.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colTitle, Me.colEffectiveFrom, Me.colEffectiveTill})
        Me.gvBand.GridControl = Me.gcBand
        Me.gvBand.Name = "gvBand"
        Me.gvBand.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.gvBand.OptionsView.ShowGroupPanel = False
        '
        'colTitle
        '
        Me.colTitle.Caption = "Title"
        Me.colTitle.Name = "colTitle"
        Me.colTitle.Visible = True
        Me.colTitle.VisibleIndex = 0
        '
        'colEffectiveFrom
        '
        Me.colEffectiveFrom.Caption = "Effective From"
        Me.colEffectiveFrom.Name = "colEffectiveFrom"
        Me.colEffectiveFrom.Visible = True
        Me.colEffectiveFrom.VisibleIndex = 1
        '
        'colEffectiveTill
        '
        Me.colEffectiveTill.Caption = "Effective Till"
        Me.colEffectiveTill.Name = "colEffectiveTill"
        Me.colEffectiveTill.Visible = True
        Me.colEffectiveTill.VisibleIndex = 2
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.txtDefaultMultiplier)
        Me.LayoutControl1.Controls.Add(Me.gcBand)
        Me.LayoutControl1.Controls.Add(Me.gcProduct)
        Me.LayoutControl1.Controls.Add(Me.BelnorexAddress2)
        Me.LayoutControl1.Controls.Add(Me.BelnorexAddress1)
        Me.LayoutControl1.Controls.Add(Me.luStatus)
        Me.LayoutControl1.Controls.Add(Me.luCategory)
        Me.LayoutControl1.Controls.Add(Me.gridContact)
        Me.LayoutControl1.Controls.Add(Me.adrMain)
        Me.LayoutControl1.Controls.Add(Me.txtAlert)
        Me.LayoutControl1.Controls.Add(Me.txtWebsitePassword)
        Me.LayoutControl1.Controls.Add(Me.txtWebsiteUsername)
        Me.LayoutControl1.Controls.Add(Me.txtWebsite)
        Me.LayoutControl1.Controls.Add(Me.txtComment)
        Me.LayoutControl1.Controls.Add(Me.BelnorexGridAttachment1)
        Me.LayoutControl1.Controls.Add(Me.BelnorexGridNote1)
        Me.LayoutControl1.Controls.Add(Me.txtTradingName)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 67)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(1369, 565)
        Me.LayoutControl1.TabIndex = 73
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'txtDefaultMultiplier
        '
        Me.txtDefaultMultiplier.Location = New System.Drawing.Point(1256, 145)
        Me.txtDefaultMultiplier.MenuManager = Me.basebarManager
        Me.txtDefaultMultiplier.Name = "txtDefaultMultiplier"
        Me.txtDefaultMultiplier.Properties.Mask.EditMask = "p2"
        Me.txtDefaultMultiplier.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtDefaultMultiplier.Size = New System.Drawing.Size(89, 20)
        Me.txtDefaultMultiplier.StyleController = Me.LayoutControl1
        Me.txtDefaultMultiplier.TabIndex = 29
        '
        'BelnorexAddress2
        '
        Me.BelnorexAddress2.IsReadOnly = False
        Me.BelnorexAddress2.LabelAppearance = LabelControlAppearanceObject1
        Me.BelnorexAddress2.Location = New System.Drawing.Point(36, 423)
        Me.BelnorexAddress2.MinimumSize = New System.Drawing.Size(360, 0)
        Me.BelnorexAddress2.Name = "BelnorexAddress2"
        Me.BelnorexAddress2.Size = New System.Drawing.Size(621, 78)
        Me.BelnorexAddress2.TabIndex = 26
        Me.BelnorexAddress2.Text = "Warehouse Address:"
        '
        'BelnorexAddress1
        '
        Me.BelnorexAddress1.IsReadOnly = False
        Me.BelnorexAddress1.LabelAppearance = LabelControlAppearanceObject2
        Me.BelnorexAddress1.Location = New System.Drawing.Point(36, 299)
        Me.BelnorexAddress1.MinimumSize = New System.Drawing.Size(360, 0)
        Me.BelnorexAddress1.Name = "BelnorexAddress1"
        Me.BelnorexAddress1.Size = New System.Drawing.Size(621, 78)
        Me.BelnorexAddress1.TabIndex = 25
        Me.BelnorexAddress1.Text = "Postal Address:"
        '
        'luStatus
        '
        Me.luStatus.Location = New System.Drawing.Point(747, 60)
        Me.luStatus.MenuManager = Me.basebarManager
        Me.luStatus.Name = "luStatus"
        Me.luStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luStatus.Size = New System.Drawing.Size(610, 20)
        Me.luStatus.StyleController = Me.LayoutControl1
        Me.luStatus.TabIndex = 24
        '
        'luCategory
        '
        Me.luCategory.Location = New System.Drawing.Point(747, 36)
        Me.luCategory.MenuManager = Me.basebarManager
        Me.luCategory.Name = "luCategory"
        Me.luCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luCategory.Size = New System.Drawing.Size(610, 20)
        Me.luCategory.StyleController = Me.LayoutControl1
        Me.luCategory.TabIndex = 23
        '
        'gridContact
        '
        Me.gridContact.Collection = Nothing
        Me.gridContact.IsReadOnly = False
        Me.gridContact.Location = New System.Drawing.Point(24, 145)
        Me.gridContact.Name = "gridContact"
        Me.gridContact.Size = New System.Drawing.Size(1321, 396)
        Me.gridContact.TabIndex = 22
        '
        'adrMain
        '
        Me.adrMain.IsReadOnly = False
        Me.adrMain.LabelAppearance = LabelControlAppearanceObject3
        Me.adrMain.Location = New System.Drawing.Point(36, 175)
        Me.adrMain.MinimumSize = New System.Drawing.Size(360, 0)
        Me.adrMain.Name = "adrMain"
        Me.adrMain.Size = New System.Drawing.Size(621, 78)
        Me.adrMain.TabIndex = 21
        Me.adrMain.Text = "Address:"
        '
        'txtAlert
        '
        Me.txtAlert.Location = New System.Drawing.Point(24, 405)
        Me.txtAlert.MenuManager = Me.basebarManager
        Me.txtAlert.MinimumSize = New System.Drawing.Size(0, 30)
        Me.txtAlert.Name = "txtAlert"
        Me.txtAlert.Size = New System.Drawing.Size(1321, 136)
        Me.txtAlert.StyleController = Me.LayoutControl1
        ToolTipTitleItem1.Text = "Part Important Information"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = resources.GetString("ToolTipItem1.Text")
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.txtAlert.SuperTip = SuperToolTip1
        Me.txtAlert.TabIndex = 20
        '
        'txtWebsitePassword
        '
        Me.txtWebsitePassword.Location = New System.Drawing.Point(145, 84)
        Me.txtWebsitePassword.Name = "txtWebsitePassword"
        Me.txtWebsitePassword.Size = New System.Drawing.Size(465, 20)
        Me.txtWebsitePassword.StyleController = Me.LayoutControl1
        ToolTipTitleItem2.Text = "Password"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Enter in the password if you have an online ordering account."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.txtWebsitePassword.SuperTip = SuperToolTip2
        Me.txtWebsitePassword.TabIndex = 19
        '
        'txtWebsiteUsername
        '
        Me.txtWebsiteUsername.Location = New System.Drawing.Point(145, 60)
        Me.txtWebsiteUsername.Name = "txtWebsiteUsername"
        Me.txtWebsiteUsername.Size = New System.Drawing.Size(465, 20)
        Me.txtWebsiteUsername.StyleController = Me.LayoutControl1
        ToolTipTitleItem3.Text = "Username"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Enter in the username if you have an online ordering account."
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.txtWebsiteUsername.SuperTip = SuperToolTip3
        Me.txtWebsiteUsername.TabIndex = 18
        '
        'txtWebsite
        '
        Me.txtWebsite.Location = New System.Drawing.Point(145, 36)
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.Properties.SingleClick = False
        Me.txtWebsite.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.txtWebsite.Size = New System.Drawing.Size(465, 20)
        Me.txtWebsite.StyleController = Me.LayoutControl1
        Me.txtWebsite.TabIndex = 17
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(24, 145)
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(1321, 240)
        Me.txtComment.StyleController = Me.LayoutControl1
        ToolTipTitleItem4.Text = "General Information"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Enter in any general information regarding the supplier."
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.txtComment.SuperTip = SuperToolTip4
        Me.txtComment.TabIndex = 14
        '
        'BelnorexGridAttachment1
        '
        Me.BelnorexGridAttachment1.DetailItem = Nothing
        Me.BelnorexGridAttachment1.IsReadOnly = False
        Me.BelnorexGridAttachment1.Location = New System.Drawing.Point(24, 145)
        Me.BelnorexGridAttachment1.Name = "BelnorexGridAttachment1"
        Me.BelnorexGridAttachment1.Size = New System.Drawing.Size(1321, 396)
        Me.BelnorexGridAttachment1.TabIndex = 6
        '
        'BelnorexGridNote1
        '
        Me.BelnorexGridNote1.Collection = Nothing
        Me.BelnorexGridNote1.IsReadOnly = False
        Me.BelnorexGridNote1.Location = New System.Drawing.Point(24, 145)
        Me.BelnorexGridNote1.MinimumSize = New System.Drawing.Size(430, 0)
        Me.BelnorexGridNote1.Name = "BelnorexGridNote1"
        Me.BelnorexGridNote1.Size = New System.Drawing.Size(1321, 396)
        Me.BelnorexGridNote1.TabIndex = 5
        '
        'txtTradingName
        '
        Me.txtTradingName.Location = New System.Drawing.Point(145, 12)
        Me.txtTradingName.Name = "txtTradingName"
        Me.txtTradingName.Size = New System.Drawing.Size(1212, 20)
        Me.txtTradingName.StyleController = Me.LayoutControl1
        ToolTipTitleItem5.Text = "Trading Name"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "This is the name that the company trades under."
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.txtTradingName.SuperTip = SuperToolTip5
        Me.txtTradingName.TabIndex = 4
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[False]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciTradingName, Me.tgMain, Me.lciWebsite, Me.lciWebsiteUsername, Me.lciWebsitePassword, Me.EmptySpaceItem1, Me.lciCategory, Me.lciStatus})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1369, 565)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'lciTradingName
        '
        Me.lciTradingName.Control = Me.txtTradingName
        Me.lciTradingName.CustomizationFormText = "Trading Name:"
        Me.lciTradingName.Location = New System.Drawing.Point(0, 0)
        Me.lciTradingName.Name = "lciTradingName"
        Me.lciTradingName.Size = New System.Drawing.Size(1349, 24)
        Me.lciTradingName.Text = "Trading Name:"
        Me.lciTradingName.TextSize = New System.Drawing.Size(130, 13)
        '
        'tgMain
        '
        Me.tgMain.CustomizationFormText = "TabbedControlGroup1"
        Me.tgMain.Location = New System.Drawing.Point(0, 96)
        Me.tgMain.Name = "tgMain"
        Me.tgMain.SelectedTabPage = Me.tabVendorService
        Me.tgMain.SelectedTabPageIndex = 5
        Me.tgMain.Size = New System.Drawing.Size(1349, 449)
        Me.tgMain.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.tabContact, Me.tabAddress, Me.tabInfo, Me.tabNote, Me.tabAttachment, Me.tabVendorService, Me.tabBands})
        '
        'tabVendorService
        '
        Me.tabVendorService.CaptionImageOptions.Image = Global.Belnorex.Resources.Images.Agreement16
        Me.tabVendorService.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup11})
        Me.tabVendorService.Location = New System.Drawing.Point(0, 0)
        Me.tabVendorService.Name = "tabVendorService"
        Me.tabVendorService.Size = New System.Drawing.Size(1325, 400)
        Me.tabVendorService.Text = "Vendor Service Products"
        '
        'LayoutControlGroup11
        '
        ButtonImageOptions1.SvgImage = Global.Belnorex.Resources.Images.RefreshSvg
        ButtonImageOptions1.SvgImageSize = New System.Drawing.Size(16, 16)
        ButtonImageOptions2.Image = Global.Belnorex.Resources.Images.Import16
        Me.LayoutControlGroup11.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Load Data", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, 0, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Import Telstra Commission Data", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, 1, -1)})
        Me.LayoutControlGroup11.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem9})
        Me.LayoutControlGroup11.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup11.Name = "LayoutControlGroup11"
        Me.LayoutControlGroup11.Size = New System.Drawing.Size(1325, 400)
        Me.LayoutControlGroup11.Text = " "
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.gcProduct
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(1301, 349)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'tabContact
        '
        Me.tabContact.CaptionImageOptions.Image = Global.Belnorex.Resources.Images.Contact16
        Me.tabContact.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem6})
        Me.tabContact.Location = New System.Drawing.Point(0, 0)
        Me.tabContact.Name = "tabContact"
        Me.tabContact.Size = New System.Drawing.Size(1325, 400)
        Me.tabContact.Text = "Contacts"
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.gridContact
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(1325, 400)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'tabAddress
        '
        Me.tabAddress.CaptionImageOptions.Image = Global.Belnorex.Resources.Images.Address16
        Me.tabAddress.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup6, Me.LayoutControlGroup7, Me.LayoutControlGroup8, Me.EmptySpaceItem2, Me.EmptySpaceItem3})
        Me.tabAddress.Location = New System.Drawing.Point(0, 0)
        Me.tabAddress.Name = "tabAddress"
        Me.tabAddress.Size = New System.Drawing.Size(1325, 400)
        Me.tabAddress.Text = "Address"
        '
        'LayoutControlGroup6
        '
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem5})
        Me.LayoutControlGroup6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup6.Name = "LayoutControlGroup6"
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(649, 124)
        Me.LayoutControlGroup6.Text = "Business Address"
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.adrMain
        Me.LayoutControlItem5.CustomizationFormText = "LayoutControlItem5"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(625, 82)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlGroup7
        '
        Me.LayoutControlGroup7.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem7})
        Me.LayoutControlGroup7.Location = New System.Drawing.Point(0, 124)
        Me.LayoutControlGroup7.Name = "LayoutControlGroup7"
        Me.LayoutControlGroup7.Size = New System.Drawing.Size(649, 124)
        Me.LayoutControlGroup7.Text = "Postal Address"
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.BelnorexAddress1
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(625, 82)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlGroup8
        '
        Me.LayoutControlGroup8.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem8})
        Me.LayoutControlGroup8.Location = New System.Drawing.Point(0, 248)
        Me.LayoutControlGroup8.Name = "LayoutControlGroup8"
        Me.LayoutControlGroup8.Size = New System.Drawing.Size(649, 124)
        Me.LayoutControlGroup8.Text = "Warehouse Address"
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.BelnorexAddress2
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(625, 82)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 372)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(649, 28)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(649, 0)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(676, 400)
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'tabInfo
        '
        Me.tabInfo.CaptionImageOptions.Image = Global.Belnorex.Resources.Images.Info16
        Me.tabInfo.CustomizationFormText = "General Information"
        Me.tabInfo.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3, Me.LayoutControlItem4})
        Me.tabInfo.Location = New System.Drawing.Point(0, 0)
        Me.tabInfo.Name = "tabInfo"
        Me.tabInfo.Size = New System.Drawing.Size(1325, 400)
        Me.tabInfo.Text = "General Information"
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.txtComment
        Me.LayoutControlItem3.CustomizationFormText = "LayoutControlItem3"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(1325, 244)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.txtAlert
        Me.LayoutControlItem4.CustomizationFormText = "Part Important Information"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 244)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(1325, 156)
        Me.LayoutControlItem4.Text = "Part Important Information"
        Me.LayoutControlItem4.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(130, 13)
        '
        'tabNote
        '
        Me.tabNote.CaptionImageOptions.Image = Global.Belnorex.Resources.Images.Note16
        Me.tabNote.CustomizationFormText = "Notes"
        Me.tabNote.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1})
        Me.tabNote.Location = New System.Drawing.Point(0, 0)
        Me.tabNote.Name = "tabNote"
        Me.tabNote.Size = New System.Drawing.Size(1325, 400)
        Me.tabNote.Text = "Notes"
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.BelnorexGridNote1
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(1325, 400)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'tabAttachment
        '
        Me.tabAttachment.CaptionImageOptions.Image = Global.Belnorex.Resources.Images.Attachment16
        Me.tabAttachment.CustomizationFormText = "Attachments"
        Me.tabAttachment.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2})
        Me.tabAttachment.Location = New System.Drawing.Point(0, 0)
        Me.tabAttachment.Name = "tabAttachment"
        Me.tabAttachment.Size = New System.Drawing.Size(1325, 400)
        Me.tabAttachment.Text = "Attachments"
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.BelnorexGridAttachment1
        Me.LayoutControlItem2.CustomizationFormText = "LayoutControlItem2"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(1325, 400)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'tabBands
        '
        Me.tabBands.CaptionImageOptions.Image = Global.Belnorex.Resources.Images.Account16
        Me.tabBands.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem10, Me.lciDefaultMultiplier, Me.EmptySpaceItem4})
        Me.tabBands.Location = New System.Drawing.Point(0, 0)
        Me.tabBands.Name = "tabBands"
        Me.tabBands.Size = New System.Drawing.Size(1325, 400)
        Me.tabBands.Text = "Bands"
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.gcBand
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(1325, 376)
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'lciDefaultMultiplier
        '
        Me.lciDefaultMultiplier.Control = Me.txtDefaultMultiplier
        Me.lciDefaultMultiplier.Location = New System.Drawing.Point(1099, 0)
        Me.lciDefaultMultiplier.MaxSize = New System.Drawing.Size(226, 24)
        Me.lciDefaultMultiplier.MinSize = New System.Drawing.Size(226, 24)
        Me.lciDefaultMultiplier.Name = "lciDefaultMultiplier"
        Me.lciDefaultMultiplier.Size = New System.Drawing.Size(226, 24)
        Me.lciDefaultMultiplier.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciDefaultMultiplier.Text = "Default Multiplier"
        Me.lciDefaultMultiplier.TextSize = New System.Drawing.Size(130, 13)
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.AllowHotTrack = False
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(0, 0)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(1099, 24)
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        '
        'lciWebsite
        '
        Me.lciWebsite.Control = Me.txtWebsite
        Me.lciWebsite.CustomizationFormText = "Website"
        Me.lciWebsite.Location = New System.Drawing.Point(0, 24)
        Me.lciWebsite.Name = "lciWebsite"
        Me.lciWebsite.Size = New System.Drawing.Size(602, 24)
        Me.lciWebsite.Text = "Website"
        Me.lciWebsite.TextSize = New System.Drawing.Size(130, 13)
        '
        'lciWebsiteUsername
        '
        Me.lciWebsiteUsername.Control = Me.txtWebsiteUsername
        Me.lciWebsiteUsername.CustomizationFormText = "Username"
        Me.lciWebsiteUsername.Location = New System.Drawing.Point(0, 48)
        Me.lciWebsiteUsername.Name = "lciWebsiteUsername"
        Me.lciWebsiteUsername.Size = New System.Drawing.Size(602, 24)
        Me.lciWebsiteUsername.Text = "Username"
        Me.lciWebsiteUsername.TextSize = New System.Drawing.Size(130, 13)
        '
        'lciWebsitePassword
        '
        Me.lciWebsitePassword.Control = Me.txtWebsitePassword
        Me.lciWebsitePassword.CustomizationFormText = "Password"
        Me.lciWebsitePassword.Location = New System.Drawing.Point(0, 72)
        Me.lciWebsitePassword.Name = "lciWebsitePassword"
        Me.lciWebsitePassword.Size = New System.Drawing.Size(602, 24)
        Me.lciWebsitePassword.Text = "Password"
        Me.lciWebsitePassword.TextSize = New System.Drawing.Size(130, 13)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(602, 72)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(747, 24)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'lciCategory
        '
        Me.lciCategory.Control = Me.luCategory
        Me.lciCategory.Location = New System.Drawing.Point(602, 24)
        Me.lciCategory.Name = "lciCategory"
        Me.lciCategory.Size = New System.Drawing.Size(747, 24)
        Me.lciCategory.Text = "Type"
        Me.lciCategory.TextSize = New System.Drawing.Size(130, 13)
        '
        'lciStatus
        '
        Me.lciStatus.Control = Me.luStatus
        Me.lciStatus.Location = New System.Drawing.Point(602, 48)
        Me.lciStatus.Name = "lciStatus"
        Me.lciStatus.Size = New System.Drawing.Size(747, 24)
        Me.lciStatus.Text = "Status"
        Me.lciStatus.TextSize = New System.Drawing.Size(130, 13)
        '
        'frmSupplier
        '
        Me.ClientSize = New System.Drawing.Size(1369, 632)
        Me.Controls.Add(Me.LayoutControl1)
        Me.HeaderColor = System.Drawing.Color.LightBlue
        Me.HeaderTitle = "Supplier"
        Me.LayoutControl = Me.LayoutControl1
        Me.Name = "frmSupplier"
        Me.Text = "Supplier loading..."
        Me.TitlePrefix = "Supplier"
        Me.TitlePrefixShort = "Supplier"
        Me.Controls.SetChildIndex(Me.LayoutControl1, 0)
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvCommission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcBand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvBand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.txtDefaultMultiplier.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAlert.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWebsitePassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWebsiteUsername.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWebsite.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTradingName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTradingName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tgMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabVendorService, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabNote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabAttachment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabBands, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDefaultMultiplier, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciWebsite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciWebsiteUsername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciWebsitePassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents txtTradingName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciTradingName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents BelnorexGridAttachment1 As BelnorexGridAttachment
    Friend WithEvents BelnorexGridNote1 As Belnorex.BelnorexGridNoteList
    Friend WithEvents tgMain As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents tabNote As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents tabAttachment As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtWebsitePassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtWebsiteUsername As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtWebsite As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents txtComment As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents tabInfo As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciWebsite As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciWebsiteUsername As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciWebsitePassword As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents txtAlert As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents adrMain As Belnorex.BelnorexAddress
    Friend WithEvents tabContact As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents gridContact As Belnorex.BelnorexGridContact
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents luStatus As Belnorex.xUi.BelnorexLookupEdit
    Friend WithEvents luCategory As Belnorex.xUi.BelnorexLookupEdit
    Friend WithEvents lciCategory As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciStatus As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents BelnorexAddress2 As Belnorex.BelnorexAddress
    Friend WithEvents BelnorexAddress1 As Belnorex.BelnorexAddress
    Friend WithEvents tabAddress As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup6 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup7 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup8 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents gcProduct As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvProduct As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents tabVendorService As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup11 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents gvCommission As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colCommBaseSaleCommission As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCommBaseVendorCommission As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCommCommissionPercent As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCommPricingVersion As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCommComment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLookupCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colProductCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCommissionCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCommissionRateGroup As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colData1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colData2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colData3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colData4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colData5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsObsolete As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTerm As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents tabBands As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents gcBand As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvBand As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEffectiveFrom As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEffectiveTill As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents gvRate As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colRateCommissionRateGroup As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRateData1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRateData2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRateData3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRateData4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRateData5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRateGroup As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRateMultiplier As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtDefaultMultiplier As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciDefaultMultiplier As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem4 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents colCommBaseSaleCommissionPerInterval As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCommBaseVendorCommissionPerInterval As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGroup As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBaseVendorCommission As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBaseSaleCommission As DevExpress.XtraGrid.Columns.GridColumn
End Class
End Namespace
