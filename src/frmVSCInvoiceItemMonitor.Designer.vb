<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmVSCInvoiceItemMonitor
    Inherits Belnorex.xUi.BaseMonitor

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions4 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVSCInvoiceItemMonitor))
        Me.rluPaymentType = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.gcItem = New DevExpress.XtraGrid.GridControl()
        Me.gvItem = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colAccessType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBillingAccount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBundleBonus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCommissionPayableIncGST = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCompensationWeek = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colContractTerm = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCustomerBusinessUnit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDaysRemainingContract = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDealerComment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDistributorCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHardwareSupplied = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colInvoice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLineNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNetwork = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPartNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPayPointCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPayPointName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPlanElement = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPrice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colProductFamilyCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colProductFamilyDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colProvisionDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSalePrice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSalesType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colShaped = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSubmissionDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSubscriptionCategory = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSuperDistributorCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CommissionGST = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.components = New System.ComponentModel.Container()
        Me.DockManager1 = New DevExpress.XtraBars.Docking.DockManager(Me.components)
        Me.hideContainerLeft = New DevExpress.XtraBars.Docking.AutoHideContainer()
        Me.pnlFilter = New DevExpress.XtraBars.Docking.DockPanel()
        Me.DockPanel1_Container = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.chkServiceSubmitted = New DevExpress.XtraEditors.CheckEdit()
        Me.chkServiceReady = New DevExpress.XtraEditors.CheckEdit()
        Me.chkServiceCompleted = New DevExpress.XtraEditors.CheckEdit()
        Me.chkReversed = New DevExpress.XtraEditors.CheckEdit()
        Me.chkWithheld = New DevExpress.XtraEditors.CheckEdit()
        Me.chkHeld = New DevExpress.XtraEditors.CheckEdit()
        Me.chkProcessed = New DevExpress.XtraEditors.CheckEdit()
        Me.chkReceipted = New DevExpress.XtraEditors.CheckEdit()
        Me.filterDate = New Belnorex.BelnorexFilterDate()
        Me.filterSaleCategory = New Belnorex.BelnorexFilterList()
        Me.filterSaleStatus = New Belnorex.BelnorexFilterList()
        Me.chkSold = New DevExpress.XtraEditors.ToggleSwitch()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgDate = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgSale = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.SplitterItem2 = New DevExpress.XtraLayout.SplitterItem()
        Me.SplitterItem3 = New DevExpress.XtraLayout.SplitterItem()
        Me.lcgCommission = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgService = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.pnlahFilter = New Belnorex.BelnorexDockPanelAutoHide()
        CType(Me.rluPaymentType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.hideContainerLeft.SuspendLayout()
        Me.pnlFilter.SuspendLayout()
        Me.DockPanel1_Container.SuspendLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.chkServiceSubmitted.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkServiceReady.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkServiceCompleted.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkReversed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWithheld.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHeld.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProcessed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkReceipted.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSold.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgSale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgCommission, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgService, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rluPaymentType
        '
        Me.rluPaymentType.AutoHeight = False
        Me.rluPaymentType.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rluPaymentType.Name = "rluPaymentType"
        Me.rluPaymentType.NullText = ""
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemDateEdit1.Mask.EditMask = "dd/MM/yy"
        Me.RepositoryItemDateEdit1.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTimeAdvancingCaret
        Me.RepositoryItemDateEdit1.Mask.UseMaskAsDisplayFormat = True
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        '
        'gcItem
        '
        Me.gcItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcItem.Location = New System.Drawing.Point(22, 31)
        Me.gcItem.MainView = Me.gvItem
        Me.gcItem.MenuManager = Me.BarManagerBase
        Me.gcItem.Name = "gcItem"
        Me.gcItem.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemDateEdit1, Me.rluPaymentType})
        Me.gcItem.Size = New System.Drawing.Size(851, 756)
        Me.gcItem.TabIndex = 0
        Me.gcItem.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvItem})
        '
        'gvItem
        '
        Me.gvItem.ColumnPanelRowHeight = 35
        Me.gvItem.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colAccessType, Me.colBillingAccount, Me.colBundleBonus, Me.colCommissionPayableIncGST, Me.colCompensationWeek, Me.colContractTerm, Me.colCustomerBusinessUnit, Me.colDaysRemainingContract, Me.colDealerComment, Me.colDistributorCode, Me.colHardwareSupplied, Me.colInvoice, Me.colLineNumber, Me.colNetwork, Me.colPartNumber, Me.colPayPointCode, Me.colPayPointName, Me.colPlanElement, Me.colPrice, Me.colProductFamilyCode, Me.colProductFamilyDescription, Me.colProvisionDate, Me.colSalePrice, Me.colSalesType, Me.colShaped, Me.colSubmissionDate, Me.colSubscriptionCategory, Me.colSuperDistributorCode})
        Me.gvItem.CustomizationFormBounds = New System.Drawing.Rectangle(970, 383, 260, 382)
        Me.gvItem.GridControl = Me.gcItem
        Me.gvItem.Name = "gvItem"
        Me.gvItem.OptionsBehavior.AllowPixelScrolling = DevExpress.Utils.DefaultBoolean.[True]
        Me.gvItem.OptionsDetail.AllowExpandEmptyDetails = True
        Me.gvItem.OptionsDetail.EnableMasterViewMode = False
        Me.gvItem.OptionsDetail.SmartDetailExpandButtonMode = DevExpress.XtraGrid.Views.Grid.DetailExpandButtonMode.CheckDefaultDetail
        Me.gvItem.OptionsLayout.Columns.StoreAllOptions = True
        Me.gvItem.OptionsLayout.LayoutVersion = "5"
        Me.gvItem.OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.[True]
        Me.gvItem.OptionsMenu.ShowConditionalFormattingItem = True
        Me.gvItem.OptionsMenu.ShowFooterItem = True
        Me.gvItem.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.gvItem.OptionsView.ColumnAutoWidth = False
        Me.gvItem.OptionsView.ShowAutoFilterRow = True
        Me.gvItem.OptionsView.ShowFooter = True
        Me.gvItem.OptionsView.ShowGroupPanel = False
        '
        'colAccessType
        '
        Me.colAccessType.AppearanceHeader.Options.UseTextOptions = True
        Me.colAccessType.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colAccessType.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colAccessType.Caption = "Access Type"
        Me.colAccessType.Name = "colAccessType"
        Me.colAccessType.OptionsColumn.AllowFocus = False
        '
        'colBillingAccount
        '
        Me.colBillingAccount.AppearanceHeader.Options.UseTextOptions = True
        Me.colBillingAccount.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colBillingAccount.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colBillingAccount.Caption = "Billing Account"
        Me.colBillingAccount.Name = "colBillingAccount"
        Me.colBillingAccount.OptionsColumn.AllowFocus = False
        '
        'colBundleBonus
        '
        Me.colBundleBonus.AppearanceHeader.Options.UseTextOptions = True
        Me.colBundleBonus.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colBundleBonus.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colBundleBonus.Caption = "Bundle Bonus"
        Me.colBundleBonus.Name = "colBundleBonus"
        Me.colBundleBonus.OptionsColumn.AllowFocus = False
        '
        'colCommissionPayableIncGST
        '
        Me.colCommissionPayableIncGST.AppearanceHeader.Options.UseTextOptions = True
        Me.colCommissionPayableIncGST.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colCommissionPayableIncGST.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colCommissionPayableIncGST.Caption = "Commission Payable Inc GST"
        Me.colCommissionPayableIncGST.Name = "colCommissionPayableIncGST"
        Me.colCommissionPayableIncGST.OptionsColumn.AllowFocus = False
        '
        'colCompensationWeek
        '
        Me.colCompensationWeek.AppearanceHeader.Options.UseTextOptions = True
        Me.colCompensationWeek.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colCompensationWeek.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colCompensationWeek.Caption = "Compensation Week"
        Me.colCompensationWeek.Name = "colCompensationWeek"
        Me.colCompensationWeek.OptionsColumn.AllowFocus = False
        '
        'colContractTerm
        '
        Me.colContractTerm.AppearanceHeader.Options.UseTextOptions = True
        Me.colContractTerm.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colContractTerm.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colContractTerm.Caption = "Contract Term"
        Me.colContractTerm.Name = "colContractTerm"
        Me.colContractTerm.OptionsColumn.AllowFocus = False
        '
        'colCustomerBusinessUnit
        '
        Me.colCustomerBusinessUnit.AppearanceHeader.Options.UseTextOptions = True
        Me.colCustomerBusinessUnit.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colCustomerBusinessUnit.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colCustomerBusinessUnit.Caption = "Customer Business Unit"
        Me.colCustomerBusinessUnit.Name = "colCustomerBusinessUnit"
        Me.colCustomerBusinessUnit.OptionsColumn.AllowFocus = False
        '
        'colDaysRemainingContract
        '
        Me.colDaysRemainingContract.AppearanceHeader.Options.UseTextOptions = True
        Me.colDaysRemainingContract.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colDaysRemainingContract.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colDaysRemainingContract.Caption = "Days Remaining in Contract"
        Me.colDaysRemainingContract.Name = "colDaysRemainingContract"
        Me.colDaysRemainingContract.OptionsColumn.AllowFocus = False
        '
        'colDealerComment
        '
        Me.colDealerComment.AppearanceHeader.Options.UseTextOptions = True
        Me.colDealerComment.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colDealerComment.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colDealerComment.Caption = "Dealer Comment"
        Me.colDealerComment.Name = "colDealerComment"
        Me.colDealerComment.OptionsColumn.AllowFocus = False
        '
        'colDistributorCode
        '
        Me.colDistributorCode.AppearanceHeader.Options.UseTextOptions = True
        Me.colDistributorCode.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colDistributorCode.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colDistributorCode.Caption = "Distributor Code"
        Me.colDistributorCode.Name = "colDistributorCode"
        Me.colDistributorCode.OptionsColumn.AllowFocus = False
        '
        'colHardwareSupplied
        '
        Me.colHardwareSupplied.AppearanceHeader.Options.UseTextOptions = True
        Me.colHardwareSupplied.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colHardwareSupplied.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colHardwareSupplied.Caption = "Hardware Supplied"
        Me.colHardwareSupplied.Name = "colHardwareSupplied"
        Me.colHardwareSupplied.OptionsColumn.AllowFocus = False
        '
        'colInvoice
        '
        Me.colInvoice.AppearanceHeader.Options.UseTextOptions = True
        Me.colInvoice.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colInvoice.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colInvoice.Caption = "Inv #"
        Me.colInvoice.Name = "colInvoice"
        Me.colInvoice.OptionsColumn.AllowFocus = False
        '
        'colLineNumber
        '
        Me.colLineNumber.AppearanceHeader.Options.UseTextOptions = True
        Me.colLineNumber.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colLineNumber.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colLineNumber.Caption = "Inv Line #"
        Me.colLineNumber.Name = "colLineNumber"
        Me.colLineNumber.OptionsColumn.AllowFocus = False
        '
        'colNetwork
        '
        Me.colNetwork.AppearanceHeader.Options.UseTextOptions = True
        Me.colNetwork.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colNetwork.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colNetwork.Caption = "Network"
        Me.colNetwork.Name = "colNetwork"
        Me.colNetwork.OptionsColumn.AllowFocus = False
        '
        'colPartNumber
        '
        Me.colPartNumber.AppearanceHeader.Options.UseTextOptions = True
        Me.colPartNumber.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colPartNumber.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colPartNumber.Caption = "Part Number"
        Me.colPartNumber.Name = "colPartNumber"
        Me.colPartNumber.OptionsColumn.AllowFocus = False
        '
        'colPayPointCode
        '
        Me.colPayPointCode.AppearanceHeader.Options.UseTextOptions = True
        Me.colPayPointCode.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colPayPointCode.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colPayPointCode.Caption = "Pay Point Code"
        Me.colPayPointCode.Name = "colPayPointCode"
        Me.colPayPointCode.OptionsColumn.AllowFocus = False
        '
        'colPayPointName
        '
        Me.colPayPointName.AppearanceHeader.Options.UseTextOptions = True
        Me.colPayPointName.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colPayPointName.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colPayPointName.Caption = "Pay Point Name"
        Me.colPayPointName.Name = "colPayPointName"
        Me.colPayPointName.OptionsColumn.AllowFocus = False
        '
        'colPlanElement
        '
        Me.colPlanElement.AppearanceHeader.Options.UseTextOptions = True
        Me.colPlanElement.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colPlanElement.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colPlanElement.Caption = "Plan Element"
        Me.colPlanElement.Name = "colPlanElement"
        Me.colPlanElement.OptionsColumn.AllowFocus = False
        '
        'colPrice
        '
        Me.colPrice.AppearanceHeader.Options.UseTextOptions = True
        Me.colPrice.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colPrice.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colPrice.Caption = "Price"
        Me.colPrice.Name = "colPrice"
        Me.colPrice.OptionsColumn.AllowFocus = False
        '
        'colProductFamilyCode
        '
        Me.colProductFamilyCode.AppearanceHeader.Options.UseTextOptions = True
        Me.colProductFamilyCode.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colProductFamilyCode.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colProductFamilyCode.Caption = "Product Family Code"
        Me.colProductFamilyCode.Name = "colProductFamilyCode"
        Me.colProductFamilyCode.OptionsColumn.AllowFocus = False
        '
        'colProductFamilyDescription
        '
        Me.colProductFamilyDescription.AppearanceHeader.Options.UseTextOptions = True
        Me.colProductFamilyDescription.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colProductFamilyDescription.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colProductFamilyDescription.Caption = "Product Family Description"
        Me.colProductFamilyDescription.Name = "colProductFamilyDescription"
        Me.colProductFamilyDescription.OptionsColumn.AllowFocus = False
        '
        'colProvisionDate
        '
        Me.colProvisionDate.AppearanceHeader.Options.UseTextOptions = True
        Me.colProvisionDate.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colProvisionDate.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colProvisionDate.Caption = "Provision Date"
        Me.colProvisionDate.Name = "colProvisionDate"
        Me.colProvisionDate.OptionsColumn.AllowFocus = False
        '
        'colSalePrice
        '
        Me.colSalePrice.AppearanceHeader.Options.UseTextOptions = True
        Me.colSalePrice.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colSalePrice.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colSalePrice.Caption = "Sale Price"
        Me.colSalePrice.Name = "colSalePrice"
        Me.colSalePrice.OptionsColumn.AllowFocus = False
        '
        'colSalesType
        '
        Me.colSalesType.AppearanceHeader.Options.UseTextOptions = True
        Me.colSalesType.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colSalesType.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colSalesType.Caption = "Sale Type"
        Me.colSalesType.Name = "colSalesType"
        Me.colSalesType.OptionsColumn.AllowFocus = False
        '
        'colShaped
        '
        Me.colShaped.AppearanceHeader.Options.UseTextOptions = True
        Me.colShaped.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colShaped.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colShaped.Caption = "Shaped"
        Me.colShaped.Name = "colShaped"
        Me.colShaped.OptionsColumn.AllowFocus = False
        '
        'colSubmissionDate
        '
        Me.colSubmissionDate.AppearanceHeader.Options.UseTextOptions = True
        Me.colSubmissionDate.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colSubmissionDate.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colSubmissionDate.Caption = "Submission Date"
        Me.colSubmissionDate.Name = "colSubmissionDate"
        Me.colSubmissionDate.OptionsColumn.AllowFocus = False
        '
        'colSubscriptionCategory
        '
        Me.colSubscriptionCategory.AppearanceHeader.Options.UseTextOptions = True
        Me.colSubscriptionCategory.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colSubscriptionCategory.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colSubscriptionCategory.Caption = "Subscription Category"
        Me.colSubscriptionCategory.Name = "colSubscriptionCategory"
        Me.colSubscriptionCategory.OptionsColumn.AllowFocus = False
        '
        'colSuperDistributorCode
        '
        Me.colSuperDistributorCode.AppearanceHeader.Options.UseTextOptions = True
        Me.colSuperDistributorCode.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colSuperDistributorCode.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colSuperDistributorCode.Caption = "Super Distributor Code"
        Me.colSuperDistributorCode.Name = "colSuperDistributorCode"
        Me.colSuperDistributorCode.OptionsColumn.AllowFocus = False
        '
        'CommissionGST
        '
        Me.CommissionGST.AppearanceHeader.Options.UseTextOptions = True
        Me.CommissionGST.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.CommissionGST.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.CommissionGST.Caption = "Commission GST"
        Me.CommissionGST.Name = "CommissionGST"
        Me.CommissionGST.OptionsColumn.AllowFocus = False
        '
        'DockManager1
        '
        Me.DockManager1.AutoHideContainers.AddRange(New DevExpress.XtraBars.Docking.AutoHideContainer() {Me.hideContainerLeft})
        Me.DockManager1.AutoHideSpeed = 300
        Me.DockManager1.DockingOptions.HideImmediatelyOnAutoHide = True
        Me.DockManager1.DockingOptions.ShowCaptionImage = True
        Me.DockManager1.Form = Me
        Me.DockManager1.Images = Me.ImageCollection1
        Me.DockManager1.TopZIndexControls.AddRange(New String() {"DevExpress.XtraBars.BarDockControl", "DevExpress.XtraBars.StandaloneBarDockControl", "System.Windows.Forms.StatusBar", "DevExpress.XtraBars.Ribbon.RibbonStatusBar", "DevExpress.XtraBars.Ribbon.RibbonControl"})
        '
        'hideContainerLeft
        '
        Me.hideContainerLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.hideContainerLeft.Controls.Add(Me.pnlFilter)
        Me.hideContainerLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.hideContainerLeft.Location = New System.Drawing.Point(0, 31)
        Me.hideContainerLeft.Name = "hideContainerLeft"
        Me.hideContainerLeft.Size = New System.Drawing.Size(22, 756)
        '
        'pnlFilter
        '
        Me.pnlFilter.Controls.Add(Me.DockPanel1_Container)
        Me.pnlFilter.Dock = DevExpress.XtraBars.Docking.DockingStyle.Left
        Me.pnlFilter.FloatSize = New System.Drawing.Size(332, 505)
        Me.pnlFilter.ID = New System.Guid("2074e486-6bf6-4f62-b70d-dfc17d0c80af")
        Me.pnlFilter.ImageOptions.ImageIndex = 0
        Me.pnlFilter.Location = New System.Drawing.Point(22, 31)
        Me.pnlFilter.Name = "pnlFilter"
        Me.pnlFilter.OriginalSize = New System.Drawing.Size(308, 200)
        Me.pnlFilter.SavedDock = DevExpress.XtraBars.Docking.DockingStyle.Left
        Me.pnlFilter.SavedIndex = 0
        Me.pnlFilter.SavedSizeFactor = 1R
        Me.pnlFilter.Size = New System.Drawing.Size(308, 756)
        Me.pnlFilter.Text = "Filters"
        Me.pnlFilter.Visibility = DevExpress.XtraBars.Docking.DockVisibility.AutoHide
        '
        'DockPanel1_Container
        '
        Me.DockPanel1_Container.AutoScroll = True
        Me.DockPanel1_Container.Controls.Add(Me.LayoutControl1)
        Me.DockPanel1_Container.Controls.Add(Me.TableLayoutPanel1)
        Me.DockPanel1_Container.Location = New System.Drawing.Point(4, 24)
        Me.DockPanel1_Container.Name = "DockPanel1_Container"
        Me.DockPanel1_Container.Size = New System.Drawing.Size(299, 728)
        Me.DockPanel1_Container.TabIndex = 0
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.chkServiceSubmitted)
        Me.LayoutControl1.Controls.Add(Me.chkServiceReady)
        Me.LayoutControl1.Controls.Add(Me.chkServiceCompleted)
        Me.LayoutControl1.Controls.Add(Me.chkReversed)
        Me.LayoutControl1.Controls.Add(Me.chkWithheld)
        Me.LayoutControl1.Controls.Add(Me.chkHeld)
        Me.LayoutControl1.Controls.Add(Me.chkProcessed)
        Me.LayoutControl1.Controls.Add(Me.chkReceipted)
        Me.LayoutControl1.Controls.Add(Me.filterDate)
        Me.LayoutControl1.Controls.Add(Me.filterSaleCategory)
        Me.LayoutControl1.Controls.Add(Me.filterSaleStatus)
        Me.LayoutControl1.Controls.Add(Me.chkSold)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(299, 728)
        Me.LayoutControl1.TabIndex = 1
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'chkServiceSubmitted
        '
        Me.chkServiceSubmitted.EditValue = Nothing
        Me.chkServiceSubmitted.Location = New System.Drawing.Point(95, 662)
        Me.chkServiceSubmitted.MenuManager = Me.BarManagerBase
        Me.chkServiceSubmitted.Name = "chkServiceSubmitted"
        Me.chkServiceSubmitted.Properties.AllowGrayed = True
        Me.chkServiceSubmitted.Properties.Caption = ""
        Me.chkServiceSubmitted.Size = New System.Drawing.Size(19, 19)
        Me.chkServiceSubmitted.StyleController = Me.LayoutControl1
        Me.chkServiceSubmitted.TabIndex = 15
        '
        'chkServiceReady
        '
        Me.chkServiceReady.EditValue = Nothing
        Me.chkServiceReady.Location = New System.Drawing.Point(189, 662)
        Me.chkServiceReady.MenuManager = Me.BarManagerBase
        Me.chkServiceReady.Name = "chkServiceReady"
        Me.chkServiceReady.Properties.AllowGrayed = True
        Me.chkServiceReady.Properties.Caption = ""
        Me.chkServiceReady.Size = New System.Drawing.Size(24, 19)
        Me.chkServiceReady.StyleController = Me.LayoutControl1
        Me.chkServiceReady.TabIndex = 14
        '
        'chkServiceCompleted
        '
        Me.chkServiceCompleted.EditValue = Nothing
        Me.chkServiceCompleted.Location = New System.Drawing.Point(95, 685)
        Me.chkServiceCompleted.MenuManager = Me.BarManagerBase
        Me.chkServiceCompleted.Name = "chkServiceCompleted"
        Me.chkServiceCompleted.Properties.AllowGrayed = True
        Me.chkServiceCompleted.Properties.Caption = ""
        Me.chkServiceCompleted.Size = New System.Drawing.Size(19, 19)
        Me.chkServiceCompleted.StyleController = Me.LayoutControl1
        Me.chkServiceCompleted.TabIndex = 13
        '
        'chkReversed
        '
        Me.chkReversed.EditValue = Nothing
        Me.chkReversed.Location = New System.Drawing.Point(95, 590)
        Me.chkReversed.MenuManager = Me.BarManagerBase
        Me.chkReversed.Name = "chkReversed"
        Me.chkReversed.Properties.AllowGrayed = True
        Me.chkReversed.Properties.Caption = ""
        Me.chkReversed.Size = New System.Drawing.Size(19, 19)
        Me.chkReversed.StyleController = Me.LayoutControl1
        Me.chkReversed.TabIndex = 12
        '
        'chkWithheld
        '
        Me.chkWithheld.EditValue = Nothing
        Me.chkWithheld.Location = New System.Drawing.Point(189, 567)
        Me.chkWithheld.MenuManager = Me.BarManagerBase
        Me.chkWithheld.Name = "chkWithheld"
        Me.chkWithheld.Properties.AllowGrayed = True
        Me.chkWithheld.Properties.Caption = ""
        Me.chkWithheld.Size = New System.Drawing.Size(19, 19)
        Me.chkWithheld.StyleController = Me.LayoutControl1
        Me.chkWithheld.TabIndex = 11
        '
        'chkHeld
        '
        Me.chkHeld.EditValue = Nothing
        Me.chkHeld.Location = New System.Drawing.Point(95, 567)
        Me.chkHeld.MenuManager = Me.BarManagerBase
        Me.chkHeld.Name = "chkHeld"
        Me.chkHeld.Properties.AllowGrayed = True
        Me.chkHeld.Properties.Caption = ""
        Me.chkHeld.Size = New System.Drawing.Size(19, 19)
        Me.chkHeld.StyleController = Me.LayoutControl1
        Me.chkHeld.TabIndex = 10
        '
        'chkProcessed
        '
        Me.chkProcessed.EditValue = Nothing
        Me.chkProcessed.Location = New System.Drawing.Point(189, 544)
        Me.chkProcessed.MenuManager = Me.BarManagerBase
        Me.chkProcessed.Name = "chkProcessed"
        Me.chkProcessed.Properties.AllowGrayed = True
        Me.chkProcessed.Properties.Caption = ""
        Me.chkProcessed.Size = New System.Drawing.Size(19, 19)
        Me.chkProcessed.StyleController = Me.LayoutControl1
        Me.chkProcessed.TabIndex = 9
        '
        'chkReceipted
        '
        Me.chkReceipted.EditValue = Nothing
        Me.chkReceipted.Location = New System.Drawing.Point(95, 544)
        Me.chkReceipted.MenuManager = Me.BarManagerBase
        Me.chkReceipted.Name = "chkReceipted"
        Me.chkReceipted.Properties.AllowGrayed = True
        Me.chkReceipted.Properties.Caption = ""
        Me.chkReceipted.Size = New System.Drawing.Size(19, 19)
        Me.chkReceipted.StyleController = Me.LayoutControl1
        Me.chkReceipted.TabIndex = 8
        '
        'filterDate
        '
        Me.filterDate.DateFilter = Belnorex.BelnorexFilterDate.FilterDateTypeEnum.Date
        Me.filterDate.DateValue = ""
        Me.filterDate.IsReadOnly = False
        Me.filterDate.Location = New System.Drawing.Point(24, 49)
        Me.filterDate.Name = "filterDate"
        Me.filterDate.Size = New System.Drawing.Size(251, 73)
        Me.filterDate.TabIndex = 4
        '
        'filterSaleCategory
        '
        Me.filterSaleCategory.IsReadOnly = False
        Me.filterSaleCategory.Location = New System.Drawing.Point(24, 362)
        Me.filterSaleCategory.MinimumSize = New System.Drawing.Size(0, 100)
        Me.filterSaleCategory.Name = "filterSaleCategory"
        Me.filterSaleCategory.Size = New System.Drawing.Size(251, 119)
        Me.filterSaleCategory.TabIndex = 7
        '
        'filterSaleStatus
        '
        Me.filterSaleStatus.IsReadOnly = False
        Me.filterSaleStatus.Location = New System.Drawing.Point(24, 219)
        Me.filterSaleStatus.MinimumSize = New System.Drawing.Size(0, 100)
        Me.filterSaleStatus.Name = "filterSaleStatus"
        Me.filterSaleStatus.Size = New System.Drawing.Size(251, 118)
        Me.filterSaleStatus.TabIndex = 6
        '
        'chkSold
        '
        Me.chkSold.EditValue = True
        Me.chkSold.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.chkSold.Location = New System.Drawing.Point(95, 175)
        Me.chkSold.MenuManager = Me.BarManagerBase
        Me.chkSold.Name = "chkSold"
        Me.chkSold.Properties.OffText = "All"
        Me.chkSold.Properties.OnText = "Sold Only"
        Me.chkSold.Size = New System.Drawing.Size(180, 24)
        Me.chkSold.StyleController = Me.LayoutControl1
        Me.chkSold.TabIndex = 5
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgDate, Me.lcgSale, Me.SplitterItem3, Me.lcgCommission, Me.lcgService})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(299, 728)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'lcgDate
        '
        Me.lcgDate.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Filter On", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton, "", 1, True, Nothing, True, True, True, Nothing, -1)})
        Me.lcgDate.ExpandButtonVisible = True
        Me.lcgDate.GroupStyle = DevExpress.Utils.GroupStyle.Title
        Me.lcgDate.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgDate.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1})
        Me.lcgDate.Location = New System.Drawing.Point(0, 0)
        Me.lcgDate.Name = "lcgDate"
        Me.lcgDate.Size = New System.Drawing.Size(279, 126)
        Me.lcgDate.Text = "Date"
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.filterDate
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(255, 77)
        Me.LayoutControlItem1.Text = "Date"
        Me.LayoutControlItem1.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'lcgSale
        '
        Me.lcgSale.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Filter On", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton, "", 1, True, Nothing, True, True, True, Nothing, -1)})
        Me.lcgSale.ExpandButtonVisible = True
        Me.lcgSale.GroupStyle = DevExpress.Utils.GroupStyle.Title
        Me.lcgSale.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgSale.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4, Me.LayoutControlItem3, Me.LayoutControlItem2, Me.SplitterItem1, Me.SplitterItem2})
        Me.lcgSale.Location = New System.Drawing.Point(0, 126)
        Me.lcgSale.Name = "lcgSale"
        Me.lcgSale.Size = New System.Drawing.Size(279, 364)
        Me.lcgSale.Text = "Sale"
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.filterSaleCategory
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 171)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(255, 139)
        Me.LayoutControlItem4.Text = "Sale Category"
        Me.LayoutControlItem4.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(68, 13)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.filterSaleStatus
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 28)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(255, 138)
        Me.LayoutControlItem3.Text = "Sale Status"
        Me.LayoutControlItem3.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(68, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.chkSold
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(255, 28)
        Me.LayoutControlItem2.Text = "Sale State"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(68, 13)
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.Location = New System.Drawing.Point(0, 166)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(255, 5)
        '
        'SplitterItem2
        '
        Me.SplitterItem2.AllowHotTrack = True
        Me.SplitterItem2.Location = New System.Drawing.Point(0, 310)
        Me.SplitterItem2.Name = "SplitterItem2"
        Me.SplitterItem2.Size = New System.Drawing.Size(255, 5)
        '
        'SplitterItem3
        '
        Me.SplitterItem3.AllowHotTrack = True
        Me.SplitterItem3.Location = New System.Drawing.Point(0, 490)
        Me.SplitterItem3.Name = "SplitterItem3"
        Me.SplitterItem3.Size = New System.Drawing.Size(279, 5)
        '
        'lcgCommission
        '
        Me.lcgCommission.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Filter On", True, ButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton, "", 1, True, Nothing, True, True, True, Nothing, -1)})
        Me.lcgCommission.ExpandButtonVisible = True
        Me.lcgCommission.GroupStyle = DevExpress.Utils.GroupStyle.Title
        Me.lcgCommission.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgCommission.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem5, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem9})
        Me.lcgCommission.LayoutMode = DevExpress.XtraLayout.Utils.LayoutMode.Table
        Me.lcgCommission.Location = New System.Drawing.Point(0, 495)
        Me.lcgCommission.Name = "lcgCommission"
        Me.lcgCommission.Size = New System.Drawing.Size(279, 118)
        Me.lcgCommission.Text = "Vendor Commission"
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.chkReceipted
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(94, 23)
        Me.LayoutControlItem5.Text = "Is Receipted:"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(68, 13)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.chkProcessed
        Me.LayoutControlItem6.Location = New System.Drawing.Point(94, 0)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(94, 23)
        Me.LayoutControlItem6.Text = "Is Processed:"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(68, 13)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.chkHeld
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 23)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(94, 23)
        Me.LayoutControlItem7.Text = "Is Held:"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(68, 13)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.chkWithheld
        Me.LayoutControlItem8.Location = New System.Drawing.Point(94, 23)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(94, 23)
        Me.LayoutControlItem8.Text = "Is Withheld:"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(68, 13)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.chkReversed
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 46)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(94, 23)
        Me.LayoutControlItem9.Text = "Is Reversed:"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(68, 13)
        '
        'lcgService
        '
        Me.lcgService.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Filter On", True, ButtonImageOptions4, DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton, "", 1, True, Nothing, True, True, True, Nothing, -1)})
        Me.lcgService.ExpandButtonVisible = True
        Me.lcgService.GroupStyle = DevExpress.Utils.GroupStyle.Title
        Me.lcgService.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgService.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem12, Me.LayoutControlItem11, Me.LayoutControlItem10})
        Me.lcgService.LayoutMode = DevExpress.XtraLayout.Utils.LayoutMode.Table
        Me.lcgService.Location = New System.Drawing.Point(0, 613)
        Me.lcgService.Name = "lcgService"
        Me.lcgService.Size = New System.Drawing.Size(279, 95)
        Me.lcgService.Text = "Vendor Service"
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.chkServiceSubmitted
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(94, 23)
        Me.LayoutControlItem12.Text = "Is Submitted:"
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(68, 13)
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.chkServiceReady
        Me.LayoutControlItem11.Location = New System.Drawing.Point(94, 0)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.OptionsToolTip.ToolTip = "Is Ready for Processing"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(99, 23)
        Me.LayoutControlItem11.Text = "Is Ready:"
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(68, 13)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.chkServiceCompleted
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 23)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(94, 23)
        Me.LayoutControlItem10.Text = "Is Completed:"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(68, 13)
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(299, 0)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ImageCollection1.Images.SetKeyName(0, "funnel.png")
        '
        'pnlahFilter
        '
        Me.pnlahFilter.DockPanel = Me.pnlFilter
        Me.pnlahFilter.DockWhenClosed = DevExpress.XtraBars.Docking.DockingStyle.Left
        '
        'frmVSCInvoiceItemMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(873, 813)
        Me.Controls.Add(Me.gcItem)
        Me.Controls.Add(Me.hideContainerLeft)
        Me.GridControl = Me.gcItem
        Me.HeaderTitle = "Agreement Monitor"
        Me.Name = "frmVSCInvoiceItemMonitor"
        Me.Text = "Vendor Commission Invoice Monitor"
        Me.Controls.SetChildIndex(Me.hideContainerLeft, 0)
        Me.Controls.SetChildIndex(Me.gcItem, 0)
        CType(Me.rluPaymentType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.hideContainerLeft.ResumeLayout(False)
        Me.pnlFilter.ResumeLayout(False)
        Me.DockPanel1_Container.ResumeLayout(False)
        Me.DockPanel1_Container.PerformLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.chkServiceSubmitted.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkServiceReady.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkServiceCompleted.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReversed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWithheld.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHeld.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProcessed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReceipted.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSold.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgSale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgCommission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgService, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents gcItem As DevExpress.XtraGrid.GridControl
    Friend WithEvents DockManager1 As DevExpress.XtraBars.Docking.DockManager
    Friend WithEvents pnlFilter As DevExpress.XtraBars.Docking.DockPanel
    Friend WithEvents DockPanel1_Container As DevExpress.XtraBars.Docking.ControlContainer
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlahFilter As BelnorexDockPanelAutoHide
    Friend WithEvents rluPaymentType As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents gvItem As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents filterDate As BelnorexFilterDate
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgDate As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents filterSaleCategory As BelnorexFilterList
    Friend WithEvents filterSaleStatus As BelnorexFilterList
    Friend WithEvents chkSold As DevExpress.XtraEditors.ToggleSwitch
    Friend WithEvents lcgSale As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents SplitterItem2 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents SplitterItem3 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents chkReversed As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkWithheld As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkHeld As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkProcessed As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkReceipted As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lcgCommission As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgService As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents chkServiceSubmitted As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkServiceReady As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkServiceCompleted As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents colAccessType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDistributorCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBillingAccount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBundleBonus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CommissionGST As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCommissionPayableIncGST As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCompensationWeek As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colContractTerm As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCustomerBusinessUnit As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDaysRemainingContract As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDealerComment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHardwareSupplied As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colInvoice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLineNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNetwork As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPartNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPayPointCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPayPointName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPlanElement As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPrice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colProductFamilyCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colProductFamilyDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colProvisionDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSalePrice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSalesType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colShaped As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSubmissionDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSuperDistributorCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSubscriptionCategory As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents hideContainerLeft As DevExpress.XtraBars.Docking.AutoHideContainer
End Class
