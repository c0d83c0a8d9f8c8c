Namespace xWinClient
Partial Class frmDealer
    Inherits Belnorex.xUi.BaseDetailForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl
        Me.luSupplierStatus = New Belnorex.xUi.BelnorexLookupEdit
        Me.luReferralPartnerStatus = New Belnorex.xUi.BelnorexLookupEdit
        Me.dteTelstraTNDAExpiry = New DevExpress.XtraEditors.DateEdit
        Me.luTelstraTNDAStatus = New Belnorex.xUi.BelnorexLookupEdit
        Me.dteTelstraTPSAExpiry = New DevExpress.XtraEditors.DateEdit
        Me.luTelstraTPSAStatus = New Belnorex.xUi.BelnorexLookupEdit
        Me.dteTelstraTDAExpiry = New DevExpress.XtraEditors.DateEdit
        Me.luTelstraTDAStatus = New Belnorex.xUi.BelnorexLookupEdit
        Me.txtP2PStatusComment = New DevExpress.XtraEditors.TextEdit
        Me.luTelstraTPSNAStatus = New Belnorex.xUi.BelnorexLookupEdit
        Me.dteTelstraTPSNAExpiry = New DevExpress.XtraEditors.DateEdit
        Me.txtP2PTerms = New Belnorex.xUi.BelnorexButtonEdit
        Me.txtP2PSignedOn = New DevExpress.XtraEditors.TextEdit
        Me.txtP2PSignedBy = New DevExpress.XtraEditors.TextEdit
        Me.luP2PExperience = New Belnorex.xUi.BelnorexLookupEdit
        Me.luP2PStatus = New Belnorex.xUi.BelnorexLookupEdit
        Me.gridBand = New BelnorexGrid
        Me.luTechnicalManager = New Belnorex.xUi.BelnorexLookupEdit
        Me.luBusinessManager = New Belnorex.xUi.BelnorexLookupEdit
        Me.luSalesSolutionsManager = New Belnorex.xUi.BelnorexLookupEdit
        Me.luPaymentStatus = New Belnorex.xUi.BelnorexLookupEdit
        Me.luReportingGroup = New Belnorex.xUi.BelnorexLookupEdit
        Me.txtAccountingName = New DevExpress.XtraEditors.TextEdit
        Me.luDealerPrincipal = New DevExpress.XtraEditors.LookUpEdit
        Me.luAccountsOfficer = New DevExpress.XtraEditors.LookUpEdit
        Me.luSalesCoordinator = New DevExpress.XtraEditors.LookUpEdit
        Me.Contact2PositionEdit = New DevExpress.XtraEditors.TextEdit
        Me.Contact1PositionEdit = New DevExpress.XtraEditors.TextEdit
        Me.Contact2EmailEdit = New DevExpress.XtraEditors.HyperLinkEdit
        Me.Contact1EmailEdit = New DevExpress.XtraEditors.HyperLinkEdit
        Me.txtTPSACode = New DevExpress.XtraEditors.TextEdit
        Me.txtOnlineServicesCode = New DevExpress.XtraEditors.TextEdit
        Me.txtPremiseCode = New DevExpress.XtraEditors.TextEdit
        Me.picLogo = New DevExpress.XtraEditors.PictureEdit
        Me.adrPostal = New BelnorexAddress
        Me.StoreEmailTextEdit = New DevExpress.XtraEditors.TextEdit
        Me.StoreFaxTextEdit = New DevExpress.XtraEditors.TextEdit
        Me.StorePhoneTextEdit = New DevExpress.XtraEditors.TextEdit
        Me.adrAddress = New BelnorexAddress
        Me.StorePositionTextEdit = New DevExpress.XtraEditors.TextEdit
        Me.StoreContactTextEdit = New DevExpress.XtraEditors.TextEdit
        Me.PurchasingEmailTextEdit = New DevExpress.XtraEditors.TextEdit
        Me.PurchasingFaxTextEdit = New DevExpress.XtraEditors.TextEdit
        Me.PurchasingPhoneTextEdit = New DevExpress.XtraEditors.TextEdit
        Me.PurchasingPositionTextEdit = New DevExpress.XtraEditors.TextEdit
        Me.PurchasingContactTextEdit = New DevExpress.XtraEditors.TextEdit
        Me.grdDealer = New DevExpress.XtraGrid.GridControl
        Me.grdvDealer = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colDealerGroup = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colDealerCode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.rluDealerGroup = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.btnUserRefresh = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddUser = New DevExpress.XtraEditors.SimpleButton
        Me.txtBankAccountNumber = New DevExpress.XtraEditors.TextEdit
        Me.txtBankBSB = New DevExpress.XtraEditors.TextEdit
        Me.txtBankAccountName = New DevExpress.XtraEditors.TextEdit
        Me.txtBankName = New DevExpress.XtraEditors.TextEdit
        Me.luDealerAdd = New DevExpress.XtraEditors.LookUpEdit
        Me.luCategoryAdd = New DevExpress.XtraEditors.LookUpEdit
        Me.lstDealer = New DevExpress.XtraEditors.ListBoxControl
        Me.lstCategory = New DevExpress.XtraEditors.ListBoxControl
        Me.luPartnerSupportManager = New Belnorex.xUi.BelnorexLookupEdit
        Me.btnPRITETRONew = New DevExpress.XtraEditors.SimpleButton
        Me.btnPRITETROUpdate = New DevExpress.XtraEditors.SimpleButton
        Me.GridAttachment1 = New BelnorexGridAttachment
        Me.DealerCodeEdit = New DevExpress.XtraEditors.TextEdit
        Me.OfficeEmailEdit = New DevExpress.XtraEditors.HyperLinkEdit
        Me.CommentsEdit = New DevExpress.XtraEditors.MemoEdit
        Me.GridNotes1 = New BelnorexGridNoteList
        Me.ACNEdit = New DevExpress.XtraEditors.TextEdit
        Me.ABNEdit = New DevExpress.XtraEditors.TextEdit
        Me.Contact2AltPhoneEdit = New DevExpress.XtraEditors.TextEdit
        Me.Contact2PhoneEdit = New DevExpress.XtraEditors.TextEdit
        Me.Contact2Edit = New DevExpress.XtraEditors.TextEdit
        Me.Contact1AltPhoneEdit = New DevExpress.XtraEditors.TextEdit
        Me.Contact1PhoneEdit = New DevExpress.XtraEditors.TextEdit
        Me.Contact1Edit = New DevExpress.XtraEditors.TextEdit
        Me.OfficeFaxEdit = New DevExpress.XtraEditors.TextEdit
        Me.OfficePhoneEdit = New DevExpress.XtraEditors.TextEdit
        Me.LegalNameEdit = New DevExpress.XtraEditors.TextEdit
        Me.TradingNameEdit = New DevExpress.XtraEditors.TextEdit
        Me.CodeEdit = New DevExpress.XtraEditors.TextEdit
        Me.UserGrid = New DevExpress.XtraGrid.GridControl
        Me.UserGridView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colAction = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.colPosition = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colEmailAddress = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colFax = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colFullname = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colInactive = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colInitials = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colMobile = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPhone = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colUsername = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colRole = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.colAllowLogin = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colIsBMSAdmin = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSales = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSalesCoordinator = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colAccountsOfficer = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colDealerPrincipal = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.VendorGrid = New DevExpress.XtraGrid.GridControl
        Me.VendorGridView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colVendorAction = New DevExpress.XtraGrid.Columns.GridColumn
        Me.VendorAction = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.colIsModified = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colManufacturer = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ManufacturerLookup = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.colPRITETRO = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PRITETROEdit = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.colExperience = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSkillCertificationReference = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSkillIsCertified = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colEffectiveDate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colAccountRef = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colExpiryDate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSkillIsValidated = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSkillExperienceComment = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.VendorTypeLookup = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.VendorNewEditor = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.PRITETRODisabledEdit = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.luBillFromDealer = New Belnorex.xUi.BelnorexLookupEdit
        Me.StatusEdit = New Belnorex.xUi.BelnorexLookupEdit
        Me.TypeEdit = New Belnorex.xUi.BelnorexLookupEdit
        Me.txtMultiplierComplexData = New Belnorex.xUi.BelnorexLookupEdit
        Me.txtMultiplierFixed = New Belnorex.xUi.BelnorexLookupEdit
        Me.txtMultiplierMobility = New Belnorex.xUi.BelnorexLookupEdit
        Me.txtMultiplierTBS = New Belnorex.xUi.BelnorexLookupEdit
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem21 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem23 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem22 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem24 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem34 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem17 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem18 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem19 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem20 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem33 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.TabbedControlGroup1 = New DevExpress.XtraLayout.TabbedControlGroup
        Me.LayoutControlGroup7 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlGroup12 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem51 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem52 = New DevExpress.XtraLayout.LayoutControlItem
        Me.tabContacts = New DevExpress.XtraLayout.LayoutControlGroup
        Me.UserGridItem = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem44 = New DevExpress.XtraLayout.LayoutControlItem
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem
        Me.LayoutControlItem43 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlGroup16 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlGroup6 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlGroup10 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem39 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem41 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem42 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlGroup11 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem56 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem47 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem48 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem49 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem50 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlGroup13 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem55 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem57 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem58 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem59 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem60 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem31 = New DevExpress.XtraLayout.LayoutControlItem
        Me.lciPaymentStatus = New DevExpress.XtraLayout.LayoutControlItem
        Me.tabAgreements = New DevExpress.XtraLayout.LayoutControlGroup
        Me.lgTelstraTDA = New DevExpress.XtraLayout.LayoutControlGroup
        Me.lciTelstraTDAStatus = New DevExpress.XtraLayout.LayoutControlItem
        Me.lciTelstraTDAExpiry = New DevExpress.XtraLayout.LayoutControlItem
        Me.lgTelstraTPSA = New DevExpress.XtraLayout.LayoutControlGroup
        Me.lciTelstraTPSAStatus = New DevExpress.XtraLayout.LayoutControlItem
        Me.lciTelstraTPSAExpiry = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlGroup19 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.lciP2PTerms = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem61 = New DevExpress.XtraLayout.LayoutControlItem
        Me.lciP2PSignedBy = New DevExpress.XtraLayout.LayoutControlItem
        Me.lciP2PExperience = New DevExpress.XtraLayout.LayoutControlItem
        Me.lciP2PStatus = New DevExpress.XtraLayout.LayoutControlItem
        Me.lciP2PStatusComment = New DevExpress.XtraLayout.LayoutControlItem
        Me.SplitterItem2 = New DevExpress.XtraLayout.SplitterItem
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem
        Me.lgTelstraTNDA = New DevExpress.XtraLayout.LayoutControlGroup
        Me.lciTelstraTNDAStatus = New DevExpress.XtraLayout.LayoutControlItem
        Me.lciTelstraTNDAExpiry = New DevExpress.XtraLayout.LayoutControlItem
        Me.lgTelstraTPSNA = New DevExpress.XtraLayout.LayoutControlGroup
        Me.lciTelstraTPSNAExpiry = New DevExpress.XtraLayout.LayoutControlItem
        Me.lciTelstraTPSNAStatus = New DevExpress.XtraLayout.LayoutControlItem
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem
        Me.EmptySpaceItem6 = New DevExpress.XtraLayout.EmptySpaceItem
        Me.SplitterItem3 = New DevExpress.XtraLayout.SplitterItem
        Me.lgSupplier = New DevExpress.XtraLayout.LayoutControlGroup
        Me.lciSupplierStatus = New DevExpress.XtraLayout.LayoutControlItem
        Me.lgReferralPartner = New DevExpress.XtraLayout.LayoutControlGroup
        Me.lciReferralPartnerStatus = New DevExpress.XtraLayout.LayoutControlItem
        Me.tabGeneral = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem32 = New DevExpress.XtraLayout.LayoutControlItem
        Me.tabNotes = New DevExpress.XtraLayout.LayoutControlGroup
        Me.NotesGridItem = New DevExpress.XtraLayout.LayoutControlItem
        Me.tabVendors = New DevExpress.XtraLayout.LayoutControlGroup
        Me.VendorGridItem = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem27 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem36 = New DevExpress.XtraLayout.LayoutControlItem
        Me.EmptySpaceItem5 = New DevExpress.XtraLayout.EmptySpaceItem
        Me.tabAssociates = New DevExpress.XtraLayout.LayoutControlGroup
        Me.lcilstCategory = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem38 = New DevExpress.XtraLayout.LayoutControlItem
        Me.lciluCategory = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem40 = New DevExpress.XtraLayout.LayoutControlItem
        Me.tabAttachment = New DevExpress.XtraLayout.LayoutControlGroup
        Me.AttachmentItem = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlGroup9 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem45 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlGroup15 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlGroup8 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem25 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem26 = New DevExpress.XtraLayout.LayoutControlItem
        Me.lciBillFromDealer = New DevExpress.XtraLayout.LayoutControlItem
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem
        Me.LayoutControlGroup14 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem28 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem29 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem
        Me.TabbedControlGroup2 = New DevExpress.XtraLayout.TabbedControlGroup
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem37 = New DevExpress.XtraLayout.LayoutControlItem
        Me.lciReportingGroup = New DevExpress.XtraLayout.LayoutControlItem
        Me.lciSalesSolutionManager = New DevExpress.XtraLayout.LayoutControlItem
        Me.lciTechnicalManager = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem46 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem35 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlGroup17 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem
        Me.LayoutControlItem30 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem53 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem54 = New DevExpress.XtraLayout.LayoutControlItem
        Me.PRITETROMenu = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.svgImages = New DevExpress.Utils.SvgImageCollection(Me.components)
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.luSupplierStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luReferralPartnerStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteTelstraTNDAExpiry.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteTelstraTNDAExpiry.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luTelstraTNDAStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteTelstraTPSAExpiry.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteTelstraTPSAExpiry.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luTelstraTPSAStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteTelstraTDAExpiry.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteTelstraTDAExpiry.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luTelstraTDAStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP2PStatusComment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luTelstraTPSNAStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteTelstraTPSNAExpiry.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteTelstraTPSNAExpiry.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP2PTerms.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP2PSignedOn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP2PSignedBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luP2PExperience.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luP2PStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luTechnicalManager.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luBusinessManager.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luSalesSolutionsManager.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luPaymentStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luReportingGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountingName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luDealerPrincipal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luAccountsOfficer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luSalesCoordinator.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact2PositionEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact1PositionEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact2EmailEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact1EmailEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTPSACode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOnlineServicesCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPremiseCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StoreEmailTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StoreFaxTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StorePhoneTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StorePositionTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StoreContactTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PurchasingEmailTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PurchasingFaxTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PurchasingPhoneTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PurchasingPositionTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PurchasingContactTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDealer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvDealer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rluDealerGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBankAccountNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBankBSB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBankAccountName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBankName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luDealerAdd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luCategoryAdd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstDealer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luPartnerSupportManager.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DealerCodeEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OfficeEmailEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentsEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ACNEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ABNEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact2AltPhoneEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact2PhoneEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact2Edit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact1AltPhoneEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact1PhoneEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact1Edit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OfficeFaxEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OfficePhoneEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LegalNameEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TradingNameEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodeEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UserGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UserGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.VendorGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VendorGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VendorAction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ManufacturerLookup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PRITETROEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VendorTypeLookup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VendorNewEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PRITETRODisabledEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luBillFromDealer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMultiplierComplexData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMultiplierFixed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMultiplierMobility.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMultiplierTBS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabContacts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UserGridItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPaymentStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabAgreements, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lgTelstraTDA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTelstraTDAStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTelstraTDAExpiry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lgTelstraTPSA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTelstraTPSAStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTelstraTPSAExpiry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciP2PTerms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciP2PSignedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciP2PExperience, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciP2PStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciP2PStatusComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lgTelstraTNDA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTelstraTNDAStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTelstraTNDAExpiry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lgTelstraTPSNA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTelstraTPSNAExpiry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTelstraTPSNAStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lgSupplier, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSupplierStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lgReferralPartner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciReferralPartnerStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NotesGridItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabVendors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VendorGridItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabAssociates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcilstCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciluCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AttachmentItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciBillFromDealer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciReportingGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSalesSolutionManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTechnicalManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PRITETROMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.svgImages, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.luSupplierStatus)
        Me.LayoutControl1.Controls.Add(Me.luReferralPartnerStatus)
        Me.LayoutControl1.Controls.Add(Me.dteTelstraTNDAExpiry)
        Me.LayoutControl1.Controls.Add(Me.luTelstraTNDAStatus)
        Me.LayoutControl1.Controls.Add(Me.dteTelstraTPSAExpiry)
        Me.LayoutControl1.Controls.Add(Me.luTelstraTPSAStatus)
        Me.LayoutControl1.Controls.Add(Me.dteTelstraTDAExpiry)
        Me.LayoutControl1.Controls.Add(Me.luTelstraTDAStatus)
        Me.LayoutControl1.Controls.Add(Me.txtP2PStatusComment)
        Me.LayoutControl1.Controls.Add(Me.luTelstraTPSNAStatus)
        Me.LayoutControl1.Controls.Add(Me.dteTelstraTPSNAExpiry)
        Me.LayoutControl1.Controls.Add(Me.txtP2PTerms)
        Me.LayoutControl1.Controls.Add(Me.txtP2PSignedOn)
        Me.LayoutControl1.Controls.Add(Me.txtP2PSignedBy)
        Me.LayoutControl1.Controls.Add(Me.luP2PExperience)
        Me.LayoutControl1.Controls.Add(Me.luP2PStatus)
        Me.LayoutControl1.Controls.Add(Me.gridBand)
        Me.LayoutControl1.Controls.Add(Me.luTechnicalManager)
        Me.LayoutControl1.Controls.Add(Me.luBusinessManager)
        Me.LayoutControl1.Controls.Add(Me.luSalesSolutionsManager)
        Me.LayoutControl1.Controls.Add(Me.luPaymentStatus)
        Me.LayoutControl1.Controls.Add(Me.luReportingGroup)
        Me.LayoutControl1.Controls.Add(Me.txtAccountingName)
        Me.LayoutControl1.Controls.Add(Me.luDealerPrincipal)
        Me.LayoutControl1.Controls.Add(Me.luAccountsOfficer)
        Me.LayoutControl1.Controls.Add(Me.luSalesCoordinator)
        Me.LayoutControl1.Controls.Add(Me.Contact2PositionEdit)
        Me.LayoutControl1.Controls.Add(Me.Contact1PositionEdit)
        Me.LayoutControl1.Controls.Add(Me.Contact2EmailEdit)
        Me.LayoutControl1.Controls.Add(Me.Contact1EmailEdit)
        Me.LayoutControl1.Controls.Add(Me.txtTPSACode)
        Me.LayoutControl1.Controls.Add(Me.txtOnlineServicesCode)
        Me.LayoutControl1.Controls.Add(Me.txtPremiseCode)
        Me.LayoutControl1.Controls.Add(Me.picLogo)
        Me.LayoutControl1.Controls.Add(Me.adrPostal)
        Me.LayoutControl1.Controls.Add(Me.StoreEmailTextEdit)
        Me.LayoutControl1.Controls.Add(Me.StoreFaxTextEdit)
        Me.LayoutControl1.Controls.Add(Me.StorePhoneTextEdit)
        Me.LayoutControl1.Controls.Add(Me.adrAddress)
        Me.LayoutControl1.Controls.Add(Me.StorePositionTextEdit)
        Me.LayoutControl1.Controls.Add(Me.StoreContactTextEdit)
        Me.LayoutControl1.Controls.Add(Me.PurchasingEmailTextEdit)
        Me.LayoutControl1.Controls.Add(Me.PurchasingFaxTextEdit)
        Me.LayoutControl1.Controls.Add(Me.PurchasingPhoneTextEdit)
        Me.LayoutControl1.Controls.Add(Me.PurchasingPositionTextEdit)
        Me.LayoutControl1.Controls.Add(Me.PurchasingContactTextEdit)
        Me.LayoutControl1.Controls.Add(Me.grdDealer)
        Me.LayoutControl1.Controls.Add(Me.btnUserRefresh)
        Me.LayoutControl1.Controls.Add(Me.btnAddUser)
        Me.LayoutControl1.Controls.Add(Me.txtBankAccountNumber)
        Me.LayoutControl1.Controls.Add(Me.txtBankBSB)
        Me.LayoutControl1.Controls.Add(Me.txtBankAccountName)
        Me.LayoutControl1.Controls.Add(Me.txtBankName)
        Me.LayoutControl1.Controls.Add(Me.luDealerAdd)
        Me.LayoutControl1.Controls.Add(Me.luCategoryAdd)
        Me.LayoutControl1.Controls.Add(Me.lstDealer)
        Me.LayoutControl1.Controls.Add(Me.lstCategory)
        Me.LayoutControl1.Controls.Add(Me.luPartnerSupportManager)
        Me.LayoutControl1.Controls.Add(Me.btnPRITETRONew)
        Me.LayoutControl1.Controls.Add(Me.btnPRITETROUpdate)
        Me.LayoutControl1.Controls.Add(Me.GridAttachment1)
        Me.LayoutControl1.Controls.Add(Me.DealerCodeEdit)
        Me.LayoutControl1.Controls.Add(Me.OfficeEmailEdit)
        Me.LayoutControl1.Controls.Add(Me.CommentsEdit)
        Me.LayoutControl1.Controls.Add(Me.GridNotes1)
        Me.LayoutControl1.Controls.Add(Me.ACNEdit)
        Me.LayoutControl1.Controls.Add(Me.ABNEdit)
        Me.LayoutControl1.Controls.Add(Me.Contact2AltPhoneEdit)
        Me.LayoutControl1.Controls.Add(Me.Contact2PhoneEdit)
        Me.LayoutControl1.Controls.Add(Me.Contact2Edit)
        Me.LayoutControl1.Controls.Add(Me.Contact1AltPhoneEdit)
        Me.LayoutControl1.Controls.Add(Me.Contact1PhoneEdit)
        Me.LayoutControl1.Controls.Add(Me.Contact1Edit)
        Me.LayoutControl1.Controls.Add(Me.OfficeFaxEdit)
        Me.LayoutControl1.Controls.Add(Me.OfficePhoneEdit)
        Me.LayoutControl1.Controls.Add(Me.LegalNameEdit)
        Me.LayoutControl1.Controls.Add(Me.TradingNameEdit)
        Me.LayoutControl1.Controls.Add(Me.CodeEdit)
        Me.LayoutControl1.Controls.Add(Me.UserGrid)
        Me.LayoutControl1.Controls.Add(Me.PanelControl1)
        Me.LayoutControl1.Controls.Add(Me.luBillFromDealer)
        Me.LayoutControl1.Controls.Add(Me.StatusEdit)
        Me.LayoutControl1.Controls.Add(Me.TypeEdit)
        Me.LayoutControl1.Controls.Add(Me.txtMultiplierComplexData)
        Me.LayoutControl1.Controls.Add(Me.txtMultiplierFixed)
        Me.LayoutControl1.Controls.Add(Me.txtMultiplierMobility)
        Me.LayoutControl1.Controls.Add(Me.txtMultiplierTBS)
        Me.LayoutControl1.HiddenItems.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup5, Me.LayoutControlGroup4})
        Me.LayoutControl1.Location = New System.Drawing.Point(10, 185)
        Me.LayoutControl1.Margin = New System.Windows.Forms.Padding(1)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(985, 227, 449, 647))
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(1285, 626)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'luSupplierStatus
        '
        Me.luSupplierStatus.Location = New System.Drawing.Point(169, 508)
        Me.luSupplierStatus.MenuManager = Me.basebarManager
        Me.luSupplierStatus.Name = "luSupplierStatus"
        Me.luSupplierStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luSupplierStatus.Properties.NullText = ""
        Me.luSupplierStatus.Size = New System.Drawing.Size(182, 20)
        Me.luSupplierStatus.StyleController = Me.LayoutControl1
        Me.luSupplierStatus.TabIndex = 139
        '
        'luReferralPartnerStatus
        '
        Me.luReferralPartnerStatus.Location = New System.Drawing.Point(169, 439)
        Me.luReferralPartnerStatus.MenuManager = Me.basebarManager
        Me.luReferralPartnerStatus.Name = "luReferralPartnerStatus"
        Me.luReferralPartnerStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luReferralPartnerStatus.Properties.NullText = ""
        Me.luReferralPartnerStatus.Size = New System.Drawing.Size(182, 20)
        Me.luReferralPartnerStatus.StyleController = Me.LayoutControl1
        Me.luReferralPartnerStatus.TabIndex = 139
        '
        'dteTelstraTNDAExpiry
        '
        Me.dteTelstraTNDAExpiry.EditValue = Nothing
        Me.dteTelstraTNDAExpiry.Location = New System.Drawing.Point(522, 460)
        Me.dteTelstraTNDAExpiry.MenuManager = Me.basebarManager
        Me.dteTelstraTNDAExpiry.Name = "dteTelstraTNDAExpiry"
        Me.dteTelstraTNDAExpiry.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteTelstraTNDAExpiry.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteTelstraTNDAExpiry.Size = New System.Drawing.Size(248, 20)
        Me.dteTelstraTNDAExpiry.StyleController = Me.LayoutControl1
        Me.dteTelstraTNDAExpiry.TabIndex = 137
        '
        'luTelstraTNDAStatus
        '
        Me.luTelstraTNDAStatus.Location = New System.Drawing.Point(522, 436)
        Me.luTelstraTNDAStatus.MenuManager = Me.basebarManager
        Me.luTelstraTNDAStatus.Name = "luTelstraTNDAStatus"
        Me.luTelstraTNDAStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luTelstraTNDAStatus.Properties.NullText = ""
        Me.luTelstraTNDAStatus.Size = New System.Drawing.Size(248, 20)
        Me.luTelstraTNDAStatus.StyleController = Me.LayoutControl1
        Me.luTelstraTNDAStatus.TabIndex = 138
        '
        'dteTelstraTPSAExpiry
        '
        Me.dteTelstraTPSAExpiry.EditValue = Nothing
        Me.dteTelstraTPSAExpiry.Location = New System.Drawing.Point(522, 367)
        Me.dteTelstraTPSAExpiry.MenuManager = Me.basebarManager
        Me.dteTelstraTPSAExpiry.Name = "dteTelstraTPSAExpiry"
        Me.dteTelstraTPSAExpiry.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteTelstraTPSAExpiry.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteTelstraTPSAExpiry.Size = New System.Drawing.Size(248, 20)
        Me.dteTelstraTPSAExpiry.StyleController = Me.LayoutControl1
        Me.dteTelstraTPSAExpiry.TabIndex = 137
        '
        'luTelstraTPSAStatus
        '
        Me.luTelstraTPSAStatus.Location = New System.Drawing.Point(522, 343)
        Me.luTelstraTPSAStatus.MenuManager = Me.basebarManager
        Me.luTelstraTPSAStatus.Name = "luTelstraTPSAStatus"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub

End Class
End Namespace
