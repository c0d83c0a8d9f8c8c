Partial Class frmMain
    Inherits Belnorex.xUi.BaseForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim CustomHeaderButtonImageOptions1 As DevExpress.XtraBars.Docking.CustomHeaderButtonImageOptions = New DevExpress.XtraBars.Docking.CustomHeaderButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim CustomHeaderButtonImageOptions2 As DevExpress.XtraBars.Docking.CustomHeaderButtonImageOptions = New DevExpress.XtraBars.Docking.CustomHeaderButtonImageOptions()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.managerBar = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barMain = New DevExpress.XtraBars.Bar()
        Me.mnuMenu = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem2 = New DevExpress.XtraBars.BarSubItem()
        Me.mnuAnnouncementMonitor = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuDealers = New DevExpress.XtraBars.BarSubItem()
        Me.mnuDealerMonitor = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuDealerOpen = New DevExpress.XtraBars.BarEditItem()
        Me.rtxtDealerOpen = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.mnuDealerGroupMonitor = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDealerBand = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDealerBandAssignmentMonitor = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuUserMonitor = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuUserHardware = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuDealerRecent = New DevExpress.XtraBars.BarHeaderItem()
        Me.mnuClient = New DevExpress.XtraBars.BarSubItem()
        Me.mnuClientNew = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuClientOpen = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuClientMonitor = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuImportClient = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuClientRecent = New DevExpress.XtraBars.BarHeaderItem()
        Me.mnuSales = New DevExpress.XtraBars.BarSubItem()
        Me.mnuSaleNew = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuSaleOpen = New DevExpress.XtraBars.BarEditItem()
        Me.rtxtSaleOpen = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.mnuSaleOrder = New DevExpress.XtraBars.BarEditItem()
        Me.rtxtSaleOrder = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.mnuSaleMonitor = New DevExpress.XtraBars.BarButtonItem()
        Me.btnVendorServiceQualificationMonitor = New DevExpress.XtraBars.BarButtonItem()
        Me.btnVendorServiceMonitor = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuPRITETRO = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuSaleRecent = New DevExpress.XtraBars.BarHeaderItem()
        Me.mnuJob = New DevExpress.XtraBars.BarSubItem()
        Me.mnuJobNew = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuJobOpen = New DevExpress.XtraBars.BarEditItem()
        Me.rtxtJobOpen = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.mnuJobMonitor = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuProject = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuProjectNew = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuInventory = New DevExpress.XtraBars.BarSubItem()
        Me.mnuInventoryNew = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMobileStock = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuPartsRequested = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuSupplier = New DevExpress.XtraBars.BarSubItem()
        Me.mnuSupplierMonitor = New DevExpress.XtraBars.BarButtonItem()
        Me.btnProductEditor = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuAccount = New DevExpress.XtraBars.BarSubItem()
        Me.btnPaymentPortal = New DevExpress.XtraBars.BarButtonItem()
        Me.BarHeaderItem2 = New DevExpress.XtraBars.BarHeaderItem()
        Me.btnSaleCommissionMonitor = New DevExpress.XtraBars.BarButtonItem()
        Me.btnVendorServiceCommissionMonitor = New DevExpress.XtraBars.BarButtonItem()
        Me.BarHeaderItem4 = New DevExpress.XtraBars.BarHeaderItem()
        Me.btnPaymentRunMonitor = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRCTIMonitor = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDealerPayment = New DevExpress.XtraBars.BarButtonItem()
        Me.BarHeaderItem3 = New DevExpress.XtraBars.BarHeaderItem()
        Me.btnSupplierCommissionInvoiceMonitor = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSupplierCommissionPaymentMonitor = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMap = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuReports = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem8 = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuReminderManager = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuNoteActivity = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuUserCurrentOpen = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuOptions = New DevExpress.XtraBars.BarSubItem()
        Me.mnuClearCache = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuOptionsDisplay = New DevExpress.XtraBars.BarSubItem()
        Me.mnuTabUseShortTitles = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuUseLegacyTBSPTRDPClient = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuUseSmallMenuIcons = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuFormHideHeaders = New DevExpress.XtraBars.BarCheckItem()
        Me.mnuHideTaskThumbnails = New DevExpress.XtraBars.BarCheckItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.mnuHideMenuAnnouncement = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuHideMenuStatistics = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuHideMenuDealers = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuHideMenuClients = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuHideMenuSales = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuHideMenuService = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuHideMenuProject = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuHideMenuInventory = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuHideMenuReports = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuHideMenuSuppliers = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuHideMenuAccounts = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuHideMenuMap = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTabSize = New DevExpress.XtraBars.BarSubItem()
        Me.chkTabSizeNoLimit = New DevExpress.XtraBars.BarCheckItem()
        Me.chkTabSizeSmall = New DevExpress.XtraBars.BarCheckItem()
        Me.chkTabSizeStandard = New DevExpress.XtraBars.BarCheckItem()
        Me.mnuViewSize = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem6 = New DevExpress.XtraBars.BarSubItem()
        Me.btnFontNormal = New DevExpress.XtraBars.BarButtonItem()
        Me.btnFontLarge = New DevExpress.XtraBars.BarButtonItem()
        Me.btnFontMassive = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSkinningDisabled = New DevExpress.XtraBars.BarButtonItem()
        Me.SkinMenu = New DevExpress.XtraBars.BarSubItem()
        Me.SkinPallette = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuConfigureBMS = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuEditReport = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSURawAdmin = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSUMaintenance = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKiaImporter = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuDoTestException = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuHelp = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuFeedback = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCompress = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuLogout = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuExit = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPartnerHub = New DevExpress.XtraBars.BarButtonItem()
        Me.barStatus = New DevExpress.XtraBars.Bar()
        Me.CurrentUserLabel = New DevExpress.XtraBars.BarStaticItem()
        Me.CurrentDealerLabel = New DevExpress.XtraBars.BarStaticItem()
        Me.lblTransport = New DevExpress.XtraBars.BarStaticItem()
        Me.ServerAddressLabel = New DevExpress.XtraBars.BarStaticItem()
        Me.VersionLabel = New DevExpress.XtraBars.BarStaticItem()
        Me.lblState = New DevExpress.XtraBars.BarStaticItem()
        Me.debugInfo = New DevExpress.XtraBars.BarStaticItem()
        Me.controllerBarDock = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.managerDock = New DevExpress.XtraBars.Docking.DockManager(Me.components)
        Me.hideContainerLeft = New DevExpress.XtraBars.Docking.AutoHideContainer()
        Me.ReminderPanel = New DevExpress.XtraBars.Docking.DockPanel()
        Me.DockPanel1_Container = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.GridCallbackManager1 = New Belnorex.xUi.BelnorexGridNoteMonitor()
        Me.pnlTools = New DevExpress.XtraBars.Docking.DockPanel()
        Me.ControlContainer1 = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.gcTools = New DevExpress.XtraGrid.GridControl()
        Me.lvTools = New DevExpress.XtraGrid.Views.Layout.LayoutView()
        Me.colTitle = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.RepositoryItemHyperLinkEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
        Me.layoutViewField_GridColumn1 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colImage = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.RepositoryItemPictureEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.layoutViewField_GridColumn2 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.colDescription = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.layoutViewField_LayoutViewColumn1 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.LayoutViewCard1 = New DevExpress.XtraGrid.Views.Layout.LayoutViewCard()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.mnuRequestSupport = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTestOpenClient = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTestOpenSale = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuAbout = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuSubscriptionReport = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuSaleMobileMonitor = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuSaleContractMonitor = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTestException = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnProjectTask = New DevExpress.XtraBars.BarButtonItem()
        Me.BarHeaderItem1 = New DevExpress.XtraBars.BarHeaderItem()
        Me.mnuSmallMenuIcons = New DevExpress.XtraBars.BarCheckItem()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem9 = New DevExpress.XtraBars.BarButtonItem()
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemMarqueeProgressBar1 = New DevExpress.XtraEditors.Repository.RepositoryItemMarqueeProgressBar()
        Me.rtxtPurchaseOrderOpen = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BelnorexDockPanelAutoHide1 = New Belnorex.BelnorexDockPanelAutoHide(Me.components)
        Me.managerDocument = New DevExpress.XtraBars.Docking2010.DocumentManager(Me.components)
        Me.TabbedView1 = New DevExpress.XtraBars.Docking2010.Views.Tabbed.TabbedView(Me.components)
        Me.JumpListCategory1 = New DevExpress.Utils.Taskbar.JumpListCategory()
        Me.managerSplash = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(Global.Belnorex.WaitForm1), True, True, True)
        CType(Me.managerBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rtxtDealerOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rtxtSaleOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rtxtSaleOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rtxtJobOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.controllerBarDock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.managerDock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.hideContainerLeft.SuspendLayout()
        Me.ReminderPanel.SuspendLayout()
        Me.DockPanel1_Container.SuspendLayout()
        Me.pnlTools.SuspendLayout()
        Me.ControlContainer1.SuspendLayout()
        CType(Me.gcTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lvTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemHyperLinkEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_GridColumn1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_GridColumn2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutViewCard1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMarqueeProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rtxtPurchaseOrderOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.managerDocument, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'managerBar
        '
        Me.managerBar.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barMain, Me.barStatus})
        Me.managerBar.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("Sales", New System.Guid("d602ec8d-98bb-45f1-8b63-fc894b84c868")), New DevExpress.XtraBars.BarManagerCategory("Service", New System.Guid("895444f7-8682-41ba-af39-61d097c6b41a")), New DevExpress.XtraBars.BarManagerCategory("Inventory", New System.Guid("3b7480a2-8e28-4807-9c9c-789abfbae4f5")), New DevExpress.XtraBars.BarManagerCategory("Client", New System.Guid("4950b510-a5d1-42e2-a0aa-36a079694ebd")), New DevExpress.XtraBars.BarManagerCategory("Dealers", New System.Guid("ea9d487d-66e4-41ae-9f70-b47eeb916dc8")), New DevExpress.XtraBars.BarManagerCategory("Administration", New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")), New DevExpress.XtraBars.BarManagerCategory("Status Items", New System.Guid("625fdf3b-af29-4fe1-9cb2-af1508240beb")), New DevExpress.XtraBars.BarManagerCategory("Suppliers", New System.Guid("a68f55de-e20a-4243-b20e-195112c91dac")), New DevExpress.XtraBars.BarManagerCategory("User", New System.Guid("7d7db79e-34e4-4fd9-b9c2-543407a61967")), New DevExpress.XtraBars.BarManagerCategory("Notes", New System.Guid("324f95e3-b3fe-4534-ad5a-938e6662fb96")), New DevExpress.XtraBars.BarManagerCategory("Announcements", New System.Guid("90f586ba-7eb3-4065-879b-6393604afc69"))})
        Me.managerBar.Controller = Me.controllerBarDock
        Me.managerBar.DockControls.Add(Me.barDockControlTop)
        Me.managerBar.DockControls.Add(Me.barDockControlBottom)
        Me.managerBar.DockControls.Add(Me.barDockControlLeft)
        Me.managerBar.DockControls.Add(Me.barDockControlRight)
        Me.managerBar.DockManager = Me.managerDock
        Me.managerBar.Form = Me
        Me.managerBar.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.mnuClient, Me.mnuSales, Me.mnuJob, Me.mnuDealers, Me.mnuReports, Me.mnuOptions, Me.SkinMenu, Me.VersionLabel, Me.CurrentUserLabel, Me.mnuHelp, Me.mnuFeedback, Me.mnuRequestSupport, Me.ServerAddressLabel, Me.mnuClientMonitor, Me.btnTestOpenClient, Me.mnuMenu, Me.mnuLogout, Me.mnuExit, Me.mnuViewSize, Me.mnuAnnouncementMonitor, Me.btnTestOpenSale, Me.mnuSaleMonitor, Me.mnuSaleNew, Me.mnuUserMonitor, Me.CurrentDealerLabel, Me.btnSURawAdmin, Me.mnuSaleOpen, Me.mnuAbout, Me.mnuJobMonitor, Me.mnuReminderManager, Me.mnuClientNew, Me.mnuTabUseShortTitles, Me.mnuNoteActivity, Me.mnuClientOpen, Me.mnuUserCurrentOpen, Me.mnuSubscriptionReport, Me.mnuInventory, Me.mnuInventoryNew, Me.mnuOptionsDisplay, Me.BarSubItem6, Me.btnFontNormal, Me.btnFontLarge, Me.btnFontMassive, Me.mnuSaleMobileMonitor, Me.mnuSaleContractMonitor, Me.mnuFormHideHeaders, Me.mnuConfigureBMS, Me.mnuSupplier, Me.mnuSupplierMonitor, Me.mnuTestException, Me.mnuClearCache, Me.mnuDealerGroupMonitor, Me.mnuDealerMonitor, Me.lblTransport, Me.mnuJobOpen, Me.mnuJobNew, Me.btnMobileStock, Me.mnuPartsRequested, Me.mnuAccount, Me.btnSkinningDisabled, Me.mnuImportClient, Me.mnuUserHardware, Me.BarButtonItem2, Me.mnuEditReport, Me.BarButtonItem3, Me.BarButtonItem4, Me.mnuProject, Me.BarButtonItem1, Me.mnuProjectNew, Me.mnuHideTaskThumbnails, Me.mnuSaleOrder, Me.btnCompress, Me.btnProjectTask, Me.btnMap, Me.BarHeaderItem1, Me.lblState, Me.mnuSmallMenuIcons, Me.mnuUseSmallMenuIcons, Me.BarSubItem1, Me.mnuHideMenuInventory, Me.mnuHideMenuReports, Me.mnuHideMenuProject, Me.mnuHideMenuService, Me.mnuHideMenuStatistics, Me.mnuHideMenuAnnouncement, Me.mnuHideMenuDealers, Me.mnuHideMenuClients, Me.mnuHideMenuSales, Me.mnuHideMenuAccounts, Me.mnuHideMenuSuppliers, Me.mnuHideMenuMap, Me.BarSubItem2, Me.btnVendorServiceMonitor, Me.btnSaleCommissionMonitor, Me.btnSupplierCommissionInvoiceMonitor, Me.btnSupplierCommissionPaymentMonitor, Me.btnVendorServiceCommissionMonitor, Me.btnDealerBand, Me.btnPaymentRunMonitor, Me.btnRCTIMonitor, Me.mnuSaleRecent, Me.mnuClientRecent, Me.mnuDealerRecent, Me.BarButtonItem5, Me.BarButtonItem6, Me.BarButtonItem7, Me.btnSUMaintenance, Me.btnDealerPayment, Me.BarHeaderItem2, Me.BarHeaderItem3, Me.BarHeaderItem4, Me.mnuUseLegacyTBSPTRDPClient, Me.mnuPRITETRO, Me.btnPaymentPortal, Me.btnPartnerHub, Me.btnVendorServiceQualificationMonitor, Me.SkinPallette, Me.btnKiaImporter, Me.mnuTabSize, Me.chkTabSizeStandard, Me.chkTabSizeNoLimit, Me.chkTabSizeSmall, Me.debugInfo, Me.btnDealerBandAssignmentMonitor, Me.btnProductEditor, Me.BarButtonItem8, Me.mnuDoTestException, Me.BarButtonItem9, Me.mnuDealerOpen})
        Me.managerBar.MainMenu = Me.barMain
        Me.managerBar.MaxItemId = 198
        Me.managerBar.MdiMenuMergeStyle = DevExpress.XtraBars.BarMdiMenuMergeStyle.Never
        Me.managerBar.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.rtxtSaleOpen, Me.RepositoryItemTextEdit2, Me.RepositoryItemTextEdit3, Me.RepositoryItemTextEdit4, Me.RepositoryItemMarqueeProgressBar1, Me.rtxtJobOpen, Me.rtxtPurchaseOrderOpen, Me.rtxtSaleOrder, Me.rtxtDealerOpen})
        Me.managerBar.ShowFullMenus = True
        Me.managerBar.ShowScreenTipsInMenus = True
        Me.managerBar.StatusBar = Me.barStatus
        '
        'barMain
        '
        Me.barMain.BarName = "Main menu"
        Me.barMain.DockCol = 0
        Me.barMain.DockRow = 0
        Me.barMain.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barMain.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuMenu, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnPartnerHub, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuAnnouncementMonitor, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuDealers, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuClient, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuSales, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuJob, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuProject, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuInventory, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuSupplier, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuAccount, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnMap, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuReports, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.barMain.OptionsBar.AllowQuickCustomization = False
        Me.barMain.OptionsBar.DisableClose = True
        Me.barMain.OptionsBar.DisableCustomization = True
        Me.barMain.OptionsBar.DrawDragBorder = False
        Me.barMain.OptionsBar.MultiLine = True
        Me.barMain.OptionsBar.UseWholeRow = True
        Me.barMain.Text = "Main menu"
        '
        'mnuMenu
        '
        Me.mnuMenu.Caption = "Menu"
        Me.mnuMenu.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.mnuMenu.Id = 35
        Me.mnuMenu.ImageOptions.Image = CType(resources.GetObject("mnuMenu.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuMenu.ImageOptions.LargeImage = CType(resources.GetObject("mnuMenu.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.mnuMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem8), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem34), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuReminderManager), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuNoteActivity), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuUserCurrentOpen, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuOptions, True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuHelp, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCompress, True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuLogout, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuExit, True)})
        Me.mnuMenu.MultiColumn = DevExpress.Utils.DefaultBoolean.[False]
        Me.mnuMenu.Name = "mnuMenu"
        Me.mnuMenu.OptionsMultiColumn.ImageHorizontalAlignment = DevExpress.Utils.Drawing.ItemHorizontalAlignment.Far
        Me.mnuMenu.OptionsMultiColumn.ShowItemText = DevExpress.Utils.DefaultBoolean.[True]
        Me.mnuMenu.OptionsMultiColumn.UseMaxItemWidth = DevExpress.Utils.DefaultBoolean.[True]
        '
        'BarSubItem2
        '
        Me.BarSubItem2.Caption = "Items"
        Me.BarSubItem2.Id = 159
        Me.BarSubItem2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAnnouncementMonitor), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem17), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuDealers), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuClient), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSales), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuJob), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuProject), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuInventory), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSupplier), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAccount), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMap), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuReports)})
        Me.BarSubItem2.Name = "BarSubItem2"
        '
        'mnuAnnouncementMonitor
        '
        Me.mnuAnnouncementMonitor.Caption = "Announcements"
        Me.mnuAnnouncementMonitor.CategoryGuid = New System.Guid("90f586ba-7eb3-4065-879b-6393604afc69")
        Me.mnuAnnouncementMonitor.Id = 42
        Me.mnuAnnouncementMonitor.ImageOptions.SvgImage = CType(resources.GetObject("mnuAnnouncementMonitor.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.mnuAnnouncementMonitor.Name = "mnuAnnouncementMonitor"
        '
        'mnuDealers
        '
        Me.mnuDealers.Caption = "Partners"
        Me.mnuDealers.CategoryGuid = New System.Guid("ea9d487d-66e4-41ae-9f70-b47eeb916dc8")
        Me.mnuDealers.Id = 9
        Me.mnuDealers.ImageOptions.SvgImage = CType(resources.GetObject("mnuDealers.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.mnuDealers.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuDealerMonitor), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuDealerOpen), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuDealerGroupMonitor, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDealerBand, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDealerBandAssignmentMonitor), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuUserMonitor, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuUserHardware, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuDealerRecent)})
        Me.mnuDealers.Name = "mnuDealers"
        '
        'mnuDealerMonitor
        '
        Me.mnuDealerMonitor.Caption = "Partner Manager"
        Me.mnuDealerMonitor.CategoryGuid = New System.Guid("ea9d487d-66e4-41ae-9f70-b47eeb916dc8")
        Me.mnuDealerMonitor.Id = 11
        Me.mnuDealerMonitor.ImageOptions.Image = CType(resources.GetObject("mnuDealerMonitor.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuDealerMonitor.ImageOptions.LargeImage = CType(resources.GetObject("mnuDealerMonitor.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.mnuDealerMonitor.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F6)
        Me.mnuDealerMonitor.Name = "mnuDealerMonitor"
        '
        'mnuDealerOpen
        '
        Me.mnuDealerOpen.Caption = "Open Partner"
        Me.mnuDealerOpen.Edit = Me.rtxtDealerOpen
        Me.mnuDealerOpen.Id = 197
        Me.mnuDealerOpen.ImageOptions.SvgImage = CType(resources.GetObject("mnuDealerOpen.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.mnuDealerOpen.Name = "mnuDealerOpen"
        '
        'rtxtDealerOpen
        '
        Me.rtxtDealerOpen.AutoHeight = False
        Me.rtxtDealerOpen.Name = "rtxtDealerOpen"
        '
        'mnuDealerGroupMonitor
        '
        Me.mnuDealerGroupMonitor.Caption = "Partner Group Manager"
        Me.mnuDealerGroupMonitor.CategoryGuid = New System.Guid("ea9d487d-66e4-41ae-9f70-b47eeb916dc8")
        Me.mnuDealerGroupMonitor.Id = 112
        Me.mnuDealerGroupMonitor.ImageOptions.Image = CType(resources.GetObject("mnuDealerGroupMonitor.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuDealerGroupMonitor.ImageOptions.LargeImage = CType(resources.GetObject("mnuDealerGroupMonitor.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.mnuDealerGroupMonitor.Name = "mnuDealerGroupMonitor"
        '
        'btnDealerBand
        '
        Me.btnDealerBand.Caption = "Partner Bands"
        Me.btnDealerBand.Id = 165
        Me.btnDealerBand.ImageOptions.Image = CType(resources.GetObject("btnDealerBand.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDealerBand.ImageOptions.LargeImage = CType(resources.GetObject("btnDealerBand.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnDealerBand.Name = "btnDealerBand"
        '
        'btnDealerBandAssignmentMonitor
        '
        Me.btnDealerBandAssignmentMonitor.Caption = "Partner Band Assignment Templates"
        Me.btnDealerBandAssignmentMonitor.Id = 192
        Me.btnDealerBandAssignmentMonitor.ImageOptions.SvgImage = CType(resources.GetObject("btnDealerBandAssignmentMonitor.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnDealerBandAssignmentMonitor.Name = "btnDealerBandAssignmentMonitor"
        '
        'mnuUserMonitor
        '
        Me.mnuUserMonitor.Caption = "User Manager"
        Me.mnuUserMonitor.CategoryGuid = New System.Guid("7d7db79e-34e4-4fd9-b9c2-543407a61967")
        Me.mnuUserMonitor.Id = 52
        Me.mnuUserMonitor.ImageOptions.Image = CType(resources.GetObject("mnuUserMonitor.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuUserMonitor.ImageOptions.LargeImage = CType(resources.GetObject("mnuUserMonitor.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.mnuUserMonitor.Name = "mnuUserMonitor"
        '
        'mnuUserHardware
        '
        Me.mnuUserHardware.Caption = "User Hardware Manager"
        Me.mnuUserHardware.Id = 127
        Me.mnuUserHardware.ImageOptions.Image = CType(resources.GetObject("mnuUserHardware.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuUserHardware.ImageOptions.LargeImage = CType(resources.GetObject("mnuUserHardware.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.mnuUserHardware.Name = "mnuUserHardware"
        '
        'mnuDealerRecent
        '
        Me.mnuDealerRecent.Caption = "Recent Items"
        Me.mnuDealerRecent.Id = 170
        Me.mnuDealerRecent.Name = "mnuDealerRecent"
        Me.mnuDealerRecent.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'mnuClient
        '
        Me.mnuClient.Caption = "Clients"
        Me.mnuClient.CategoryGuid = New System.Guid("4950b510-a5d1-42e2-a0aa-36a079694ebd")
        Me.mnuClient.Id = 2
        Me.mnuClient.ImageOptions.SvgImage = CType(resources.GetObject("mnuClient.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.mnuClient.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuClientNew), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuClientOpen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuClientMonitor), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuImportClient, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuClientRecent)})
        Me.mnuClient.Name = "mnuClient"
        '
        'mnuClientNew
        '
        Me.mnuClientNew.Caption = "New Client"
        Me.mnuClientNew.CategoryGuid = New System.Guid("4950b510-a5d1-42e2-a0aa-36a079694ebd")
        Me.mnuClientNew.Id = 64
        Me.mnuClientNew.ImageOptions.Image = CType(resources.GetObject("mnuClientNew.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuClientNew.ImageOptions.LargeImage = CType(resources.GetObject("mnuClientNew.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.mnuClientNew.Name = "mnuClientNew"
        '
        'mnuClientOpen
        '
        Me.mnuClientOpen.Caption = "Open Client ..."
        Me.mnuClientOpen.CategoryGuid = New System.Guid("4950b510-a5d1-42e2-a0aa-36a079694ebd")
        Me.mnuClientOpen.Id = 77
        Me.mnuClientOpen.ImageOptions.Image = CType(resources.GetObject("mnuClientOpen.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuClientOpen.ImageOptions.LargeImage = CType(resources.GetObject("mnuClientOpen.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.mnuClientOpen.Name = "mnuClientOpen"
        '
        'mnuClientMonitor
        '
        Me.mnuClientMonitor.Caption = "Client Monitor"
        Me.mnuClientMonitor.CategoryGuid = New System.Guid("4950b510-a5d1-42e2-a0aa-36a079694ebd")
        Me.mnuClientMonitor.Id = 30
        Me.mnuClientMonitor.ImageOptions.Image = CType(resources.GetObject("mnuClientMonitor.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuClientMonitor.ImageOptions.LargeImage = CType(resources.GetObject("mnuClientMonitor.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.mnuClientMonitor.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F7)
        Me.mnuClientMonitor.Name = "mnuClientMonitor"
        '
        'mnuImportClient
        '
        Me.mnuImportClient.Caption = "Import Clients from XLS..."
        Me.mnuImportClient.Id = 126
        Me.mnuImportClient.ImageOptions.Image = CType(resources.GetObject("mnuImportClient.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuImportClient.ImageOptions.LargeImage = CType(resources.GetObject("mnuImportClient.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.mnuImportClient.Name = "mnuImportClient"
        '
        'mnuClientRecent
        '
        Me.mnuClientRecent.Caption = "Recent Files"
        Me.mnuClientRecent.Id = 169
        Me.mnuClientRecent.Name = "mnuClientRecent"
        Me.mnuClientRecent.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'mnuSales
        '
        Me.mnuSales.Caption = "Sales"
        Me.mnuSales.CategoryGuid = New System.Guid("d602ec8d-98bb-45f1-8b63-fc894b84c868")
        Me.mnuSales.Id = 3
        Me.mnuSales.ImageOptions.SvgImage = CType(resources.GetObject("mnuSales.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.mnuSales.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSaleNew), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuSaleOpen, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSaleOrder, True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuSaleMonitor, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnVendorServiceQualificationMonitor), New DevExpress.XtraBars.LinkPersistInfo(Me.btnVendorServiceMonitor), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuPRITETRO), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem7), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSaleRecent), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSaleMobileMonitor), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem22)})
        Me.mnuSales.Name = "mnuSales"
        '
        'mnuSaleNew
        '
        Me.mnuSaleNew.Caption = "Create New Sale ..."
        Me.mnuSaleNew.CategoryGuid = New System.Guid("d602ec8d-98bb-45f1-8b63-fc894b84c868")
        Me.mnuSaleNew.Id = 49
        Me.mnuSaleNew.Name = "mnuSaleNew"
        '
        'mnuSaleOpen
        '
        Me.mnuSaleOpen.Caption = "Open Sale"
        Me.mnuSaleOpen.CategoryGuid = New System.Guid("d602ec8d-98bb-45f1-8b63-fc894b84c868")
        Me.mnuSaleOpen.Edit = Me.rtxtSaleOpen
        Me.mnuSaleOpen.Id = 56
        Me.mnuSaleOpen.Name = "mnuSaleOpen"
        '
        'rtxtSaleOpen
        '
        Me.rtxtSaleOpen.AutoHeight = False
        Me.rtxtSaleOpen.Name = "rtxtSaleOpen"
        '
        'mnuSaleOrder
        '
        Me.mnuSaleOrder.Caption = "Open Order #:"
        Me.mnuSaleOrder.Edit = Me.rtxtSaleOrder
        Me.mnuSaleOrder.Id = 138
        Me.mnuSaleOrder.Name = "mnuSaleOrder"
        '
        'rtxtSaleOrder
        '
        Me.rtxtSaleOrder.AutoHeight = False
        Me.rtxtSaleOrder.Name = "rtxtSaleOrder"
        '
        'mnuSaleMonitor
        '
        Me.mnuSaleMonitor.Caption = "Sale Monitor"
        Me.mnuSaleMonitor.CategoryGuid = New System.Guid("d602ec8d-98bb-45f1-8b63-fc894b84c868")
        Me.mnuSaleMonitor.Id = 46
        Me.mnuSaleMonitor.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F8)
        Me.mnuSaleMonitor.Name = "mnuSaleMonitor"
        '
        'btnVendorServiceQualificationMonitor
        '
        Me.btnVendorServiceQualificationMonitor.Caption = "Service Qualifications"
        Me.btnVendorServiceQualificationMonitor.Id = 183
        Me.btnVendorServiceQualificationMonitor.Name = "btnVendorServiceQualificationMonitor"
        '
        'btnVendorServiceMonitor
        '
        Me.btnVendorServiceMonitor.Caption = "Contracts"
        Me.btnVendorServiceMonitor.Id = 160
        Me.btnVendorServiceMonitor.Name = "btnVendorServiceMonitor"
        '
        'mnuPRITETRO
        '
        Me.mnuPRITETRO.Caption = "TBS Pricing Tools"
        Me.mnuPRITETRO.Id = 180
        Me.mnuPRITETRO.ImageOptions.SvgImage = CType(resources.GetObject("mnuPRITETRO.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.mnuPRITETRO.Name = "mnuPRITETRO"
        Me.mnuPRITETRO.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "Telstra Product Catalog"
        Me.BarButtonItem7.Id = 173
        Me.BarButtonItem7.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem7.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem7.Name = "BarButtonItem7"
        '
        'mnuSaleRecent
        '
        Me.mnuSaleRecent.Caption = "Recent Files"
        Me.mnuSaleRecent.Id = 168
        Me.mnuSaleRecent.Name = "mnuSaleRecent"
        Me.mnuSaleRecent.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'mnuJob
        '
        Me.mnuJob.Caption = "Service"
        Me.mnuJob.CategoryGuid = New System.Guid("895444f7-8682-41ba-af39-61d097c6b41a")
        Me.mnuJob.Id = 4
        Me.mnuJob.ImageOptions.Image = CType(resources.GetObject("mnuJob.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuJob.ImageOptions.LargeImage = CType(resources.GetObject("mnuJob.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.mnuJob.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuJobNew), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuJobOpen, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuJobMonitor, True)})
        Me.mnuJob.Name = "mnuJob"
        '
        'mnuJobNew
        '
        Me.mnuJobNew.Caption = "Create New Job ..."
        Me.mnuJobNew.Id = 115
        Me.mnuJobNew.ImageOptions.Image = CType(resources.GetObject("mnuJobNew.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuJobNew.Name = "mnuJobNew"
        '
        'mnuJobOpen
        '
        Me.mnuJobOpen.Caption = "Open Job"
        Me.mnuJobOpen.Edit = Me.rtxtJobOpen
        Me.mnuJobOpen.Id = 114
        Me.mnuJobOpen.ImageOptions.Image = CType(resources.GetObject("mnuJobOpen.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuJobOpen.Name = "mnuJobOpen"
        '
        'rtxtJobOpen
        '
        Me.rtxtJobOpen.AutoHeight = False
        Me.rtxtJobOpen.Name = "rtxtJobOpen"
        '
        'mnuJobMonitor
        '
        Me.mnuJobMonitor.Caption = "Job Monitor"
        Me.mnuJobMonitor.CategoryGuid = New System.Guid("895444f7-8682-41ba-af39-61d097c6b41a")
        Me.mnuJobMonitor.Id = 58
        Me.mnuJobMonitor.ImageOptions.Image = CType(resources.GetObject("mnuJobMonitor.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuJobMonitor.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F9)
        Me.mnuJobMonitor.Name = "mnuJobMonitor"
        '
        'mnuProject
        '
        Me.mnuProject.Caption = "Project"
        Me.mnuProject.Id = 134
        Me.mnuProject.ImageOptions.SvgImage = CType(resources.GetObject("mnuProject.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.mnuProject.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuProjectNew, True)})
        Me.mnuProject.Name = "mnuProject"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Project Monitor"
        Me.BarButtonItem1.Id = 135
        Me.BarButtonItem1.ImageOptions.Image = CType(resources.GetObject("BarButtonItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'mnuProjectNew
        '
        Me.mnuProjectNew.Caption = "New Project"
        Me.mnuProjectNew.Id = 136
        Me.mnuProjectNew.ImageOptions.Image = CType(resources.GetObject("mnuProjectNew.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuProjectNew.ImageOptions.LargeImage = CType(resources.GetObject("mnuProjectNew.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.mnuProjectNew.Name = "mnuProjectNew"
        '
        'mnuInventory
        '
        Me.mnuInventory.Caption = "Inventory"
        Me.mnuInventory.CategoryGuid = New System.Guid("3b7480a2-8e28-4807-9c9c-789abfbae4f5")
        Me.mnuInventory.Id = 86
        Me.mnuInventory.ImageOptions.Image = CType(resources.GetObject("mnuInventory.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuInventory.ImageOptions.LargeImage = CType(resources.GetObject("mnuInventory.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.mnuInventory.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuInventoryNew), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMobileStock), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuPartsRequested), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem4), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuPurchaseOrderOpen)})
        Me.mnuInventory.Name = "mnuInventory"
        '
        'mnuInventoryNew
        '
        Me.mnuInventoryNew.Caption = "Parts Inventory Listing"
        Me.mnuInventoryNew.CategoryGuid = New System.Guid("3b7480a2-8e28-4807-9c9c-789abfbae4f5")
        Me.mnuInventoryNew.Id = 88
        Me.mnuInventoryNew.ImageOptions.Image = CType(resources.GetObject("mnuInventoryNew.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuInventoryNew.Name = "mnuInventoryNew"
        '
        'btnMobileStock
        '
        Me.btnMobileStock.Caption = "Mobile Phone Stock"
        Me.btnMobileStock.Id = 117
        Me.btnMobileStock.ImageOptions.Image = CType(resources.GetObject("btnMobileStock.ImageOptions.Image"), System.Drawing.Image)
        Me.btnMobileStock.Name = "btnMobileStock"
        '
        'mnuPartsRequested
        '
        Me.mnuPartsRequested.Caption = "Parts Requested"
        Me.mnuPartsRequested.Id = 119
        Me.mnuPartsRequested.ImageOptions.Image = CType(resources.GetObject("mnuPartsRequested.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuPartsRequested.Name = "mnuPartsRequested"
        '
        'mnuSupplier
        '
        Me.mnuSupplier.Caption = "Suppliers"
        Me.mnuSupplier.CategoryGuid = New System.Guid("a68f55de-e20a-4243-b20e-195112c91dac")
        Me.mnuSupplier.Id = 104
        Me.mnuSupplier.ImageOptions.SvgImage = CType(resources.GetObject("mnuSupplier.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.mnuSupplier.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSupplierMonitor), New DevExpress.XtraBars.LinkPersistInfo(Me.btnProductEditor)})
        Me.mnuSupplier.Name = "mnuSupplier"
        '
        'mnuSupplierMonitor
        '
        Me.mnuSupplierMonitor.Caption = "Supplier Monitor"
        Me.mnuSupplierMonitor.CategoryGuid = New System.Guid("a68f55de-e20a-4243-b20e-195112c91dac")
        Me.mnuSupplierMonitor.Id = 105
        Me.mnuSupplierMonitor.ImageOptions.Image = CType(resources.GetObject("mnuSupplierMonitor.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuSupplierMonitor.Name = "mnuSupplierMonitor"
        '
        'btnProductEditor
        '
        Me.btnProductEditor.Caption = "Product Editor"
        Me.btnProductEditor.Id = 193
        Me.btnProductEditor.Name = "btnProductEditor"
        '
        'mnuAccount
        '
        Me.mnuAccount.Caption = "Accounts"
        Me.mnuAccount.Id = 121
        Me.mnuAccount.ImageOptions.SvgImage = CType(resources.GetObject("mnuAccount.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.mnuAccount.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnPaymentPortal), New DevExpress.XtraBars.LinkPersistInfo(Me.BarHeaderItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSaleCommissionMonitor), New DevExpress.XtraBars.LinkPersistInfo(Me.btnVendorServiceCommissionMonitor), New DevExpress.XtraBars.LinkPersistInfo(Me.BarHeaderItem4), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPaymentRunMonitor), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRCTIMonitor), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDealerPayment), New DevExpress.XtraBars.LinkPersistInfo(Me.BarHeaderItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSupplierCommissionInvoiceMonitor), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSupplierCommissionPaymentMonitor), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAgreementReconciliation), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMobileReconciliation)})
        Me.mnuAccount.Name = "mnuAccount"
        '
        'btnPaymentPortal
        '
        Me.btnPaymentPortal.Caption = "Payment Portal"
        Me.btnPaymentPortal.Id = 181
        Me.btnPaymentPortal.Name = "btnPaymentPortal"
        Me.btnPaymentPortal.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarHeaderItem2
        '
        Me.BarHeaderItem2.Caption = "Expected Commissions"
        Me.BarHeaderItem2.Id = 176
        Me.BarHeaderItem2.Name = "BarHeaderItem2"
        '
        'btnSaleCommissionMonitor
        '
        Me.btnSaleCommissionMonitor.Caption = "Sale Commissions"
        Me.btnSaleCommissionMonitor.Id = 161
        Me.btnSaleCommissionMonitor.Name = "btnSaleCommissionMonitor"
        Me.btnSaleCommissionMonitor.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnVendorServiceCommissionMonitor
        '
        Me.btnVendorServiceCommissionMonitor.Caption = "Vendor Service Commissions"
        Me.btnVendorServiceCommissionMonitor.Id = 164
        Me.btnVendorServiceCommissionMonitor.Name = "btnVendorServiceCommissionMonitor"
        Me.btnVendorServiceCommissionMonitor.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarHeaderItem4
        '
        Me.BarHeaderItem4.Caption = "Dealer Payments"
        Me.BarHeaderItem4.Id = 178
        Me.BarHeaderItem4.Name = "BarHeaderItem4"
        '
        'btnPaymentRunMonitor
        '
        Me.btnPaymentRunMonitor.Caption = "Dealer Payment Runs"
        Me.btnPaymentRunMonitor.Id = 166
        Me.btnPaymentRunMonitor.Name = "btnPaymentRunMonitor"
        Me.btnPaymentRunMonitor.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnRCTIMonitor
        '
        Me.btnRCTIMonitor.Caption = "Dealer RCTI's"
        Me.btnRCTIMonitor.Id = 167
        Me.btnRCTIMonitor.Name = "btnRCTIMonitor"
        Me.btnRCTIMonitor.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnDealerPayment
        '
        Me.btnDealerPayment.Caption = "Dealer Payments"
        Me.btnDealerPayment.Id = 175
        Me.btnDealerPayment.Name = "btnDealerPayment"
        Me.btnDealerPayment.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarHeaderItem3
        '
        Me.BarHeaderItem3.Caption = "Supplier Commission Payments"
        Me.BarHeaderItem3.Id = 177
        Me.BarHeaderItem3.Name = "BarHeaderItem3"
        '
        'btnSupplierCommissionInvoiceMonitor
        '
        Me.btnSupplierCommissionInvoiceMonitor.Caption = "Supplier Commission Invoices"
        Me.btnSupplierCommissionInvoiceMonitor.Id = 162
        Me.btnSupplierCommissionInvoiceMonitor.Name = "btnSupplierCommissionInvoiceMonitor"
        Me.btnSupplierCommissionInvoiceMonitor.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnSupplierCommissionPaymentMonitor
        '
        Me.btnSupplierCommissionPaymentMonitor.Caption = "Supplier Commission Payments"
        Me.btnSupplierCommissionPaymentMonitor.Id = 163
        Me.btnSupplierCommissionPaymentMonitor.Name = "btnSupplierCommissionPaymentMonitor"
        Me.btnSupplierCommissionPaymentMonitor.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnMap
        '
        Me.btnMap.Caption = "Map"
        Me.btnMap.Id = 141
        Me.btnMap.ImageOptions.Image = CType(resources.GetObject("btnMap.ImageOptions.Image"), System.Drawing.Image)
        Me.btnMap.ImageOptions.LargeImage = CType(resources.GetObject("btnMap.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnMap.Name = "btnMap"
        ToolTipItem1.Text = "Show Map"
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.btnMap.SuperTip = SuperToolTip1
        '
        'mnuReports
        '
        Me.mnuReports.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.mnuReports.Caption = "Reports"
        Me.mnuReports.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.mnuReports.Id = 12
        Me.mnuReports.ImageOptions.SvgImage = CType(resources.GetObject("mnuReports.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.mnuReports.MenuDrawMode = DevExpress.XtraBars.MenuDrawMode.SmallImagesText
        Me.mnuReports.Name = "mnuReports"
        '
        'BarButtonItem8
        '
        Me.BarButtonItem8.Caption = "My Dealer Heatlh"
        Me.BarButtonItem8.Id = 194
        Me.BarButtonItem8.Name = "BarButtonItem8"
        '
        'mnuReminderManager
        '
        Me.mnuReminderManager.Caption = "Reminder Manager"
        Me.mnuReminderManager.CategoryGuid = New System.Guid("324f95e3-b3fe-4534-ad5a-938e6662fb96")
        Me.mnuReminderManager.Id = 60
        Me.mnuReminderManager.Name = "mnuReminderManager"
        '
        'mnuNoteActivity
        '
        Me.mnuNoteActivity.Caption = "Note Acitivity"
        Me.mnuNoteActivity.CategoryGuid = New System.Guid("324f95e3-b3fe-4534-ad5a-938e6662fb96")
        Me.mnuNoteActivity.Id = 76
        Me.mnuNoteActivity.ImageOptions.Image = CType(resources.GetObject("mnuNoteActivity.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuNoteActivity.ImageOptions.LargeImage = CType(resources.GetObject("mnuNoteActivity.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.mnuNoteActivity.Name = "mnuNoteActivity"
        Me.mnuNoteActivity.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'mnuUserCurrentOpen
        '
        Me.mnuUserCurrentOpen.Caption = "Change Your Details/Password ..."
        Me.mnuUserCurrentOpen.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.mnuUserCurrentOpen.Id = 81
        Me.mnuUserCurrentOpen.ImageOptions.Image = CType(resources.GetObject("mnuUserCurrentOpen.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuUserCurrentOpen.ImageOptions.LargeImage = CType(resources.GetObject("mnuUserCurrentOpen.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.mnuUserCurrentOpen.Name = "mnuUserCurrentOpen"
        '
        'mnuOptions
        '
        Me.mnuOptions.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.mnuOptions.Caption = "Options"
        Me.mnuOptions.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.mnuOptions.Id = 16
        Me.mnuOptions.ImageOptions.Image = CType(resources.GetObject("mnuOptions.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuOptions.ImageOptions.LargeImage = CType(resources.GetObject("mnuOptions.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.mnuOptions.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuClearCache), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuUserCurrentOpen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuOptionsDisplay, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuConfigureBMS, True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuEditReport, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSURawAdmin), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSUMaintenance), New DevExpress.XtraBars.LinkPersistInfo(Me.btnKiaImporter), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuDoTestException)})
        Me.mnuOptions.Name = "mnuOptions"
        '
        'mnuClearCache
        '
        Me.mnuClearCache.Caption = "Clear Lookup Cache"
        Me.mnuClearCache.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.mnuClearCache.Id = 112
        Me.mnuClearCache.ImageOptions.Image = CType(resources.GetObject("mnuClearCache.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuClearCache.ImageOptions.LargeImage = CType(resources.GetObject("mnuClearCache.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.mnuClearCache.Name = "mnuClearCache"
        '
        'mnuOptionsDisplay
        '
        Me.mnuOptionsDisplay.Caption = "Display Options"
        Me.mnuOptionsDisplay.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.mnuOptionsDisplay.Id = 89
        Me.mnuOptionsDisplay.ImageOptions.Image = CType(resources.GetObject("mnuOptionsDisplay.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuOptionsDisplay.ImageOptions.LargeImage = CType(resources.GetObject("mnuOptionsDisplay.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.mnuOptionsDisplay.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTabUseShortTitles), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuUseLegacyTBSPTRDPClient), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuUseSmallMenuIcons), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFormHideHeaders), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuHideTaskThumbnails), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTabSize), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuViewSize, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem6), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSkinningDisabled, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.SkinMenu, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.SkinPallette)})
        Me.mnuOptionsDisplay.Name = "mnuOptionsDisplay"
        '
        'mnuTabUseShortTitles
        '
        Me.mnuTabUseShortTitles.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.mnuTabUseShortTitles.Caption = "Use Short Titles"
        Me.mnuTabUseShortTitles.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.mnuTabUseShortTitles.Id = 65
        Me.mnuTabUseShortTitles.Name = "mnuTabUseShortTitles"
        '
        'mnuUseLegacyTBSPTRDPClient
        '
        Me.mnuUseLegacyTBSPTRDPClient.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.mnuUseLegacyTBSPTRDPClient.Caption = "Use Legacy PRITETRO RDP Client"
        Me.mnuUseLegacyTBSPTRDPClient.Id = 179
        Me.mnuUseLegacyTBSPTRDPClient.Name = "mnuUseLegacyTBSPTRDPClient"
        '
        'mnuUseSmallMenuIcons
        '
        Me.mnuUseSmallMenuIcons.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.mnuUseSmallMenuIcons.Caption = "Use Small Menu Icons"
        Me.mnuUseSmallMenuIcons.Id = 145
        Me.mnuUseSmallMenuIcons.Name = "mnuUseSmallMenuIcons"
        '
        'mnuFormHideHeaders
        '
        Me.mnuFormHideHeaders.Caption = "Hide Window Headers"
        Me.mnuFormHideHeaders.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.mnuFormHideHeaders.Id = 99
        Me.mnuFormHideHeaders.Name = "mnuFormHideHeaders"
        '
        'mnuHideTaskThumbnails
        '
        Me.mnuHideTaskThumbnails.Caption = "Hide Task Thumbnails"
        Me.mnuHideTaskThumbnails.Id = 137
        Me.mnuHideTaskThumbnails.Name = "mnuHideTaskThumbnails"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "Hide Toolbar Icons"
        Me.BarSubItem1.Id = 146
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuHideMenuAnnouncement), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuHideMenuStatistics), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuHideMenuDealers), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuHideMenuClients), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuHideMenuSales), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuHideMenuService), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuHideMenuProject), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuHideMenuInventory), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuHideMenuReports), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuHideMenuSuppliers), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuHideMenuAccounts), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuHideMenuMap)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'mnuHideMenuAnnouncement
        '
        Me.mnuHideMenuAnnouncement.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.mnuHideMenuAnnouncement.Caption = "Announcements"
        Me.mnuHideMenuAnnouncement.Id = 152
        Me.mnuHideMenuAnnouncement.Name = "mnuHideMenuAnnouncement"
        Me.mnuHideMenuAnnouncement.Tag = "announcement"
        '
        'mnuHideMenuStatistics
        '
        Me.mnuHideMenuStatistics.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.mnuHideMenuStatistics.Caption = "Statistics"
        Me.mnuHideMenuStatistics.Id = 151
        Me.mnuHideMenuStatistics.Name = "mnuHideMenuStatistics"
        Me.mnuHideMenuStatistics.Tag = "statistic"
        '
        'mnuHideMenuDealers
        '
        Me.mnuHideMenuDealers.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.mnuHideMenuDealers.Caption = "Dealers"
        Me.mnuHideMenuDealers.Id = 153
        Me.mnuHideMenuDealers.Name = "mnuHideMenuDealers"
        Me.mnuHideMenuDealers.Tag = "dealer"
        '
        'mnuHideMenuClients
        '
        Me.mnuHideMenuClients.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.mnuHideMenuClients.Caption = "Clients"
        Me.mnuHideMenuClients.Id = 154
        Me.mnuHideMenuClients.Name = "mnuHideMenuClients"
        Me.mnuHideMenuClients.Tag = "client"
        '
        'mnuHideMenuSales
        '
        Me.mnuHideMenuSales.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.mnuHideMenuSales.Caption = "Sales"
        Me.mnuHideMenuSales.Id = 155
        Me.mnuHideMenuSales.Name = "mnuHideMenuSales"
        Me.mnuHideMenuSales.Tag = "sale"
        '
        'mnuHideMenuService
        '
        Me.mnuHideMenuService.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.mnuHideMenuService.Caption = "Service"
        Me.mnuHideMenuService.Id = 150
        Me.mnuHideMenuService.Name = "mnuHideMenuService"
        Me.mnuHideMenuService.Tag = "service"
        '
        'mnuHideMenuProject
        '
        Me.mnuHideMenuProject.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.mnuHideMenuProject.Caption = "Project"
        Me.mnuHideMenuProject.Id = 149
        Me.mnuHideMenuProject.Name = "mnuHideMenuProject"
        Me.mnuHideMenuProject.Tag = "project"
        '
        'mnuHideMenuInventory
        '
        Me.mnuHideMenuInventory.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.mnuHideMenuInventory.Caption = "Inventory"
        Me.mnuHideMenuInventory.Id = 147
        Me.mnuHideMenuInventory.Name = "mnuHideMenuInventory"
        Me.mnuHideMenuInventory.Tag = "inventory"
        '
        'mnuHideMenuReports
        '
        Me.mnuHideMenuReports.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.mnuHideMenuReports.Caption = "Reports"
        Me.mnuHideMenuReports.Id = 148
        Me.mnuHideMenuReports.Name = "mnuHideMenuReports"
        Me.mnuHideMenuReports.Tag = "reports"
        '
        'mnuHideMenuSuppliers
        '
        Me.mnuHideMenuSuppliers.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.mnuHideMenuSuppliers.Caption = "Suppliers"
        Me.mnuHideMenuSuppliers.Id = 157
        Me.mnuHideMenuSuppliers.Name = "mnuHideMenuSuppliers"
        Me.mnuHideMenuSuppliers.Tag = "supplier"
        '
        'mnuHideMenuAccounts
        '
        Me.mnuHideMenuAccounts.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.mnuHideMenuAccounts.Caption = "Accounts"
        Me.mnuHideMenuAccounts.Id = 156
        Me.mnuHideMenuAccounts.Name = "mnuHideMenuAccounts"
        Me.mnuHideMenuAccounts.Tag = "accounts"
        '
        'mnuHideMenuMap
        '
        Me.mnuHideMenuMap.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.mnuHideMenuMap.Caption = "Map"
        Me.mnuHideMenuMap.Id = 158
        Me.mnuHideMenuMap.Name = "mnuHideMenuMap"
        Me.mnuHideMenuMap.Tag = "map"
        '
        'mnuTabSize
        '
        Me.mnuTabSize.Caption = "Tab Size Max"
        Me.mnuTabSize.Id = 186
        Me.mnuTabSize.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.chkTabSizeNoLimit), New DevExpress.XtraBars.LinkPersistInfo(Me.chkTabSizeSmall), New DevExpress.XtraBars.LinkPersistInfo(Me.chkTabSizeStandard)})
        Me.mnuTabSize.Name = "mnuTabSize"
        '
        'chkTabSizeNoLimit
        '
        Me.chkTabSizeNoLimit.Caption = "No limit"
        Me.chkTabSizeNoLimit.Id = 189
        Me.chkTabSizeNoLimit.Name = "chkTabSizeNoLimit"
        '
        'chkTabSizeSmall
        '
        Me.chkTabSizeSmall.Caption = "Small"
        Me.chkTabSizeSmall.Id = 190
        Me.chkTabSizeSmall.Name = "chkTabSizeSmall"
        '
        'chkTabSizeStandard
        '
        Me.chkTabSizeStandard.Caption = "Standard"
        Me.chkTabSizeStandard.Id = 188
        Me.chkTabSizeStandard.Name = "chkTabSizeStandard"
        '
        'mnuViewSize
        '
        Me.mnuViewSize.Caption = "Change View"
        Me.mnuViewSize.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.mnuViewSize.Id = 39
        Me.mnuViewSize.ImageOptions.Image = CType(resources.GetObject("mnuViewSize.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuViewSize.Name = "mnuViewSize"
        '
        'BarSubItem6
        '
        Me.BarSubItem6.Caption = "Font Size"
        Me.BarSubItem6.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.BarSubItem6.Id = 91
        Me.BarSubItem6.ImageOptions.Image = CType(resources.GetObject("BarSubItem6.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem6.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnFontNormal), New DevExpress.XtraBars.LinkPersistInfo(Me.btnFontLarge), New DevExpress.XtraBars.LinkPersistInfo(Me.btnFontMassive)})
        Me.BarSubItem6.Name = "BarSubItem6"
        '
        'btnFontNormal
        '
        Me.btnFontNormal.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.btnFontNormal.Caption = "Normal"
        Me.btnFontNormal.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.btnFontNormal.Id = 92
        Me.btnFontNormal.Name = "btnFontNormal"
        '
        'btnFontLarge
        '
        Me.btnFontLarge.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.btnFontLarge.Caption = "Large"
        Me.btnFontLarge.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.btnFontLarge.Id = 93
        Me.btnFontLarge.Name = "btnFontLarge"
        '
        'btnFontMassive
        '
        Me.btnFontMassive.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.btnFontMassive.Caption = "Massive"
        Me.btnFontMassive.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.btnFontMassive.Id = 94
        Me.btnFontMassive.Name = "btnFontMassive"
        '
        'btnSkinningDisabled
        '
        Me.btnSkinningDisabled.Caption = "Disable Skinning"
        Me.btnSkinningDisabled.Id = 125
        Me.btnSkinningDisabled.ImageOptions.Image = CType(resources.GetObject("btnSkinningDisabled.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSkinningDisabled.Name = "btnSkinningDisabled"
        '
        'SkinMenu
        '
        Me.SkinMenu.Caption = "Skin"
        Me.SkinMenu.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.SkinMenu.Id = 17
        Me.SkinMenu.ImageOptions.Image = CType(resources.GetObject("SkinMenu.ImageOptions.Image"), System.Drawing.Image)
        Me.SkinMenu.Name = "SkinMenu"
        '
        'SkinPallette
        '
        Me.SkinPallette.Caption = "Skin Pallette..."
        Me.SkinPallette.Id = 184
        Me.SkinPallette.Name = "SkinPallette"
        '
        'mnuConfigureBMS
        '
        Me.mnuConfigureBMS.Caption = "Configure BMS..."
        Me.mnuConfigureBMS.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.mnuConfigureBMS.Id = 101
        Me.mnuConfigureBMS.ImageOptions.Image = CType(resources.GetObject("mnuConfigureBMS.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuConfigureBMS.ImageOptions.LargeImage = CType(resources.GetObject("mnuConfigureBMS.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.mnuConfigureBMS.Name = "mnuConfigureBMS"
        '
        'mnuEditReport
        '
        Me.mnuEditReport.Caption = "Design/Edit Reports..."
        Me.mnuEditReport.Id = 129
        Me.mnuEditReport.ImageOptions.Image = CType(resources.GetObject("mnuEditReport.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuEditReport.ImageOptions.LargeImage = CType(resources.GetObject("mnuEditReport.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.mnuEditReport.Name = "mnuEditReport"
        '
        'btnSURawAdmin
        '
        Me.btnSURawAdmin.Caption = "SuperUser Raw Admin Form"
        Me.btnSURawAdmin.Id = 55
        Me.btnSURawAdmin.ImageOptions.Image = CType(resources.GetObject("btnSURawAdmin.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSURawAdmin.ImageOptions.LargeImage = CType(resources.GetObject("btnSURawAdmin.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnSURawAdmin.Name = "btnSURawAdmin"
        '
        'btnSUMaintenance
        '
        Me.btnSUMaintenance.Caption = "SuperUser Maintenance Form"
        Me.btnSUMaintenance.Id = 174
        Me.btnSUMaintenance.Name = "btnSUMaintenance"
        '
        'btnKiaImporter
        '
        Me.btnKiaImporter.Caption = "Run Kia Importer"
        Me.btnKiaImporter.Id = 185
        Me.btnKiaImporter.ImageOptions.SvgImage = CType(resources.GetObject("btnKiaImporter.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnKiaImporter.Name = "btnKiaImporter"
        '
        'mnuDoTestException
        '
        Me.mnuDoTestException.Caption = "Test Exception"
        Me.mnuDoTestException.Id = 195
        Me.mnuDoTestException.Name = "mnuDoTestException"
        '
        'mnuHelp
        '
        Me.mnuHelp.Caption = "Help"
        Me.mnuHelp.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.mnuHelp.Id = 20
        Me.mnuHelp.ImageOptions.Image = CType(resources.GetObject("mnuHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuHelp.ImageOptions.LargeImage = CType(resources.GetObject("mnuHelp.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.mnuHelp.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem5), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuRequestSupport), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFeedback, True)})
        Me.mnuHelp.Name = "mnuHelp"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "Request Remote Support (TeamViewer)"
        Me.BarButtonItem5.Id = 171
        Me.BarButtonItem5.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem5.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'mnuFeedback
        '
        Me.mnuFeedback.Caption = "Submit Feature/Bug Ticket"
        Me.mnuFeedback.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.mnuFeedback.Id = 21
        Me.mnuFeedback.ImageOptions.SvgImage = CType(resources.GetObject("mnuFeedback.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.mnuFeedback.Name = "mnuFeedback"
        '
        'btnCompress
        '
        Me.btnCompress.Caption = "Compress PDF..."
        Me.btnCompress.Id = 139
        Me.btnCompress.ImageOptions.Image = CType(resources.GetObject("btnCompress.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCompress.ImageOptions.LargeImage = CType(resources.GetObject("btnCompress.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnCompress.Name = "btnCompress"
        '
        'mnuLogout
        '
        Me.mnuLogout.Caption = "Logout ..."
        Me.mnuLogout.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.mnuLogout.Id = 36
        Me.mnuLogout.ImageOptions.Image = CType(resources.GetObject("mnuLogout.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuLogout.ImageOptions.LargeImage = CType(resources.GetObject("mnuLogout.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.mnuLogout.Name = "mnuLogout"
        '
        'mnuExit
        '
        Me.mnuExit.Caption = "E&xit"
        Me.mnuExit.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.mnuExit.Id = 38
        Me.mnuExit.ImageOptions.Image = CType(resources.GetObject("mnuExit.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuExit.ImageOptions.LargeImage = CType(resources.GetObject("mnuExit.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.mnuExit.Name = "mnuExit"
        '
        'btnPartnerHub
        '
        Me.btnPartnerHub.Caption = "Hub"
        Me.btnPartnerHub.Id = 182
        Me.btnPartnerHub.ImageOptions.SvgImage = CType(resources.GetObject("btnPartnerHub.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnPartnerHub.Name = "btnPartnerHub"
        '
        'barStatus
        '
        Me.barStatus.BarName = "Status bar"
        Me.barStatus.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.barStatus.DockCol = 0
        Me.barStatus.DockRow = 0
        Me.barStatus.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.barStatus.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.CurrentUserLabel), New DevExpress.XtraBars.LinkPersistInfo(Me.CurrentDealerLabel, True), New DevExpress.XtraBars.LinkPersistInfo(Me.lblTransport), New DevExpress.XtraBars.LinkPersistInfo(Me.ServerAddressLabel, True), New DevExpress.XtraBars.LinkPersistInfo(Me.VersionLabel, True), New DevExpress.XtraBars.LinkPersistInfo(Me.lblState), New DevExpress.XtraBars.LinkPersistInfo(Me.debugInfo, True)})
        Me.barStatus.OptionsBar.AllowQuickCustomization = False
        Me.barStatus.OptionsBar.DrawDragBorder = False
        Me.barStatus.OptionsBar.DrawSizeGrip = True
        Me.barStatus.OptionsBar.MultiLine = True
        Me.barStatus.OptionsBar.UseWholeRow = True
        Me.barStatus.Text = "Status bar"
        '
        'CurrentUserLabel
        '
        Me.CurrentUserLabel.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.CurrentUserLabel.Caption = "Username"
        Me.CurrentUserLabel.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.CurrentUserLabel.Description = "BMS Current Logged In User"
        Me.CurrentUserLabel.Id = 19
        Me.CurrentUserLabel.Name = "CurrentUserLabel"
        '
        'CurrentDealerLabel
        '
        Me.CurrentDealerLabel.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Left
        Me.CurrentDealerLabel.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.CurrentDealerLabel.Caption = "Dealer"
        Me.CurrentDealerLabel.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.CurrentDealerLabel.Description = "BMS Current User Dealer"
        Me.CurrentDealerLabel.Id = 54
        Me.CurrentDealerLabel.Name = "CurrentDealerLabel"
        '
        'lblTransport
        '
        Me.lblTransport.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.lblTransport.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblTransport.Caption = "Current Transport"
        Me.lblTransport.CategoryGuid = New System.Guid("625fdf3b-af29-4fe1-9cb2-af1508240beb")
        Me.lblTransport.Id = 113
        Me.lblTransport.Name = "lblTransport"
        '
        'ServerAddressLabel
        '
        Me.ServerAddressLabel.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.ServerAddressLabel.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ServerAddressLabel.Caption = "server"
        Me.ServerAddressLabel.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.ServerAddressLabel.Description = "BMS Current Connected Server"
        Me.ServerAddressLabel.Id = 23
        Me.ServerAddressLabel.Name = "ServerAddressLabel"
        '
        'VersionLabel
        '
        Me.VersionLabel.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.VersionLabel.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.VersionLabel.Caption = "v"
        Me.VersionLabel.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.VersionLabel.Description = "BMS Version"
        Me.VersionLabel.Id = 18
        Me.VersionLabel.Name = "VersionLabel"
        '
        'lblState
        '
        Me.lblState.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.lblState.Caption = "Connected"
        Me.lblState.Id = 143
        Me.lblState.Name = "lblState"
        '
        'debugInfo
        '
        Me.debugInfo.Caption = "Info"
        Me.debugInfo.Id = 191
        Me.debugInfo.Name = "debugInfo"
        Me.debugInfo.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'controllerBarDock
        '
        Me.controllerBarDock.PropertiesBar.AllowLinkLighting = False
        Me.controllerBarDock.PropertiesBar.DefaultLargeGlyphSize = New System.Drawing.Size(24, 24)
        Me.controllerBarDock.PropertiesBar.LargeIcons = True
        Me.controllerBarDock.PropertiesDocking.ViewStyle = DevExpress.XtraBars.Docking2010.Views.DockingViewStyle.Light
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.managerBar
        Me.barDockControlTop.Size = New System.Drawing.Size(912, 65)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 543)
        Me.barDockControlBottom.Manager = Me.managerBar
        Me.barDockControlBottom.Size = New System.Drawing.Size(912, 23)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 65)
        Me.barDockControlLeft.Manager = Me.managerBar
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 478)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(912, 65)
        Me.barDockControlRight.Manager = Me.managerBar
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 478)
        '
        'managerDock
        '
        Me.managerDock.AutoHiddenPanelShowMode = DevExpress.XtraBars.Docking.AutoHiddenPanelShowMode.MouseClick
        Me.managerDock.AutoHideContainers.AddRange(New DevExpress.XtraBars.Docking.AutoHideContainer() {Me.hideContainerLeft})
        Me.managerDock.AutoHideSpeed = 300
        Me.managerDock.Controller = Me.controllerBarDock
        Me.managerDock.DockingOptions.HidePanelsImmediately = DevExpress.XtraBars.Docking.Helpers.HidePanelsImmediatelyMode.Always
        Me.managerDock.DockingOptions.ShowCaptionImage = True
        Me.managerDock.Form = Me
        Me.managerDock.MenuManager = Me.managerBar
        Me.managerDock.TopZIndexControls.AddRange(New String() {"DevExpress.XtraBars.BarDockControl", "DevExpress.XtraBars.StandaloneBarDockControl", "System.Windows.Forms.StatusBar", "DevExpress.XtraBars.Ribbon.RibbonStatusBar", "DevExpress.XtraBars.Ribbon.RibbonControl"})
        '
        'hideContainerLeft
        '
        Me.hideContainerLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.hideContainerLeft.Controls.Add(Me.ReminderPanel)
        Me.hideContainerLeft.Controls.Add(Me.pnlTools)
        Me.hideContainerLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.hideContainerLeft.Location = New System.Drawing.Point(0, 65)
        Me.hideContainerLeft.Name = "hideContainerLeft"
        Me.hideContainerLeft.Size = New System.Drawing.Size(21, 478)
        '
        'ReminderPanel
        '
        Me.ReminderPanel.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.ReminderPanel.Appearance.ForeColor = System.Drawing.Color.Red
        Me.ReminderPanel.Appearance.Options.UseBackColor = True
        Me.ReminderPanel.Appearance.Options.UseForeColor = True
        Me.ReminderPanel.Controls.Add(Me.DockPanel1_Container)
        Me.ReminderPanel.Dock = DevExpress.XtraBars.Docking.DockingStyle.Left
        Me.ReminderPanel.ID = New System.Guid("efda632a-7926-45cb-bb0b-59bc97f4b339")
        Me.ReminderPanel.Location = New System.Drawing.Point(21, 65)
        Me.ReminderPanel.Name = "ReminderPanel"
        Me.ReminderPanel.Options.FloatOnDblClick = False
        Me.ReminderPanel.OriginalSize = New System.Drawing.Size(579, 444)
        Me.ReminderPanel.SavedDock = DevExpress.XtraBars.Docking.DockingStyle.Left
        Me.ReminderPanel.SavedIndex = 0
        Me.ReminderPanel.Size = New System.Drawing.Size(579, 478)
        Me.ReminderPanel.Text = "My Reminders"
        Me.ReminderPanel.Visibility = DevExpress.XtraBars.Docking.DockVisibility.AutoHidden
        '
        'DockPanel1_Container
        '
        Me.DockPanel1_Container.Controls.Add(Me.GridCallbackManager1)
        Me.DockPanel1_Container.Location = New System.Drawing.Point(3, 26)
        Me.DockPanel1_Container.Name = "DockPanel1_Container"
        Me.DockPanel1_Container.Size = New System.Drawing.Size(572, 449)
        Me.DockPanel1_Container.TabIndex = 0
        '
        'GridCallbackManager1
        '
        Me.GridCallbackManager1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCallbackManager1.IsReadOnly = False
        Me.GridCallbackManager1.Location = New System.Drawing.Point(0, 0)
        Me.GridCallbackManager1.Name = "GridCallbackManager1"
        Me.GridCallbackManager1.ReminderDataView = Nothing
        Me.GridCallbackManager1.ShowUserManager = False
        Me.GridCallbackManager1.Size = New System.Drawing.Size(572, 449)
        Me.GridCallbackManager1.TabIndex = 0
        Me.GridCallbackManager1.UserID = 0
        '
        'pnlTools
        '
        Me.pnlTools.Controls.Add(Me.ControlContainer1)
        CustomHeaderButtonImageOptions1.Image = CType(resources.GetObject("CustomHeaderButtonImageOptions1.Image"), System.Drawing.Image)
        CustomHeaderButtonImageOptions2.Image = CType(resources.GetObject("CustomHeaderButtonImageOptions2.Image"), System.Drawing.Image)
        Me.pnlTools.CustomHeaderButtons.AddRange(New DevExpress.XtraBars.Docking2010.IButton() {New DevExpress.XtraBars.Docking.CustomHeaderButton("Settings", False, CustomHeaderButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Customise Tools/Links", -1, True, Nothing, True, False, True, SerializableAppearanceObject1, Nothing, -1), New DevExpress.XtraBars.Docking.CustomHeaderButton("Refresh", False, CustomHeaderButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, SerializableAppearanceObject2, Nothing, -1)})
        Me.pnlTools.Dock = DevExpress.XtraBars.Docking.DockingStyle.Left
        Me.pnlTools.ID = New System.Guid("89589b81-96b6-47f2-af27-9f9ef368a75c")
        Me.pnlTools.Location = New System.Drawing.Point(21, 65)
        Me.pnlTools.Name = "pnlTools"
        Me.pnlTools.OriginalSize = New System.Drawing.Size(228, 200)
        Me.pnlTools.SavedDock = DevExpress.XtraBars.Docking.DockingStyle.Left
        Me.pnlTools.SavedIndex = 0
        Me.pnlTools.Size = New System.Drawing.Size(228, 478)
        Me.pnlTools.Text = "Tools/Links"
        Me.pnlTools.Visibility = DevExpress.XtraBars.Docking.DockVisibility.AutoHidden
        '
        'ControlContainer1
        '
        Me.ControlContainer1.Controls.Add(Me.gcTools)
        Me.ControlContainer1.Location = New System.Drawing.Point(3, 32)
        Me.ControlContainer1.Name = "ControlContainer1"
        Me.ControlContainer1.Size = New System.Drawing.Size(221, 443)
        Me.ControlContainer1.TabIndex = 0
        '
        'gcTools
        '
        Me.gcTools.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcTools.Location = New System.Drawing.Point(0, 0)
        Me.gcTools.MainView = Me.lvTools
        Me.gcTools.MenuManager = Me.managerBar
        Me.gcTools.Name = "gcTools"
        Me.gcTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEdit1, Me.RepositoryItemMemoEdit1, Me.RepositoryItemHyperLinkEdit1})
        Me.gcTools.Size = New System.Drawing.Size(221, 443)
        Me.gcTools.TabIndex = 1
        Me.gcTools.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.lvTools, Me.GridView1})
        '
        'lvTools
        '
        Me.lvTools.ActiveFilterEnabled = False
        Me.lvTools.CardHorzInterval = 0
        Me.lvTools.CardMinSize = New System.Drawing.Size(76, 52)
        Me.lvTools.CardVertInterval = 0
        Me.lvTools.Columns.AddRange(New DevExpress.XtraGrid.Columns.LayoutViewColumn() {Me.colTitle, Me.colImage, Me.colDescription})
        Me.lvTools.GridControl = Me.gcTools
        Me.lvTools.Name = "lvTools"
        Me.lvTools.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.lvTools.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.lvTools.OptionsBehavior.AllowExpandCollapse = False
        Me.lvTools.OptionsBehavior.AllowRuntimeCustomization = False
        Me.lvTools.OptionsBehavior.Editable = False
        Me.lvTools.OptionsCustomization.AllowFilter = False
        Me.lvTools.OptionsCustomization.AllowSort = False
        Me.lvTools.OptionsCustomization.ShowSaveLoadLayoutButtons = False
        Me.lvTools.OptionsFilter.AllowColumnMRUFilterList = False
        Me.lvTools.OptionsFilter.AllowFilterEditor = False
        Me.lvTools.OptionsFind.AlwaysVisible = True
        Me.lvTools.OptionsView.AllowHotTrackFields = False
        Me.lvTools.OptionsView.AnimationType = DevExpress.XtraGrid.Views.Base.GridAnimationType.AnimateFocusedItem
        Me.lvTools.OptionsView.CardArrangeRule = DevExpress.XtraGrid.Views.Layout.LayoutCardArrangeRule.AllowPartialCards
        Me.lvTools.OptionsView.FocusRectStyle = DevExpress.XtraGrid.Views.Layout.FocusRectStyle.CardFocus
        Me.lvTools.OptionsView.ShowCardCaption = False
        Me.lvTools.OptionsView.ShowCardExpandButton = False
        Me.lvTools.OptionsView.ShowHeaderPanel = False
        Me.lvTools.OptionsView.ViewMode = DevExpress.XtraGrid.Views.Layout.LayoutViewMode.Column
        Me.lvTools.TemplateCard = Me.LayoutViewCard1
        '
        'colTitle
        '
        Me.colTitle.Caption = "GridColumn1"
        Me.colTitle.ColumnEdit = Me.RepositoryItemHyperLinkEdit1
        Me.colTitle.FieldName = "Title"
        Me.colTitle.LayoutViewField = Me.layoutViewField_GridColumn1
        Me.colTitle.Name = "colTitle"
        '
        'RepositoryItemHyperLinkEdit1
        '
        Me.RepositoryItemHyperLinkEdit1.AutoHeight = False
        Me.RepositoryItemHyperLinkEdit1.Name = "RepositoryItemHyperLinkEdit1"
        '
        'layoutViewField_GridColumn1
        '
        Me.layoutViewField_GridColumn1.EditorPreferredWidth = 129
        Me.layoutViewField_GridColumn1.Location = New System.Drawing.Point(48, 0)
        Me.layoutViewField_GridColumn1.Name = "layoutViewField_GridColumn1"
        Me.layoutViewField_GridColumn1.Size = New System.Drawing.Size(133, 24)
        Me.layoutViewField_GridColumn1.TextSize = New System.Drawing.Size(0, 0)
        Me.layoutViewField_GridColumn1.TextVisible = False
        '
        'colImage
        '
        Me.colImage.Caption = "GridColumn2"
        Me.colImage.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.colImage.FieldName = "Image"
        Me.colImage.LayoutViewField = Me.layoutViewField_GridColumn2
        Me.colImage.Name = "colImage"
        Me.colImage.OptionsEditForm.CaptionLocation = DevExpress.XtraGrid.EditForm.EditFormColumnCaptionLocation.StandAlone
        '
        'RepositoryItemPictureEdit1
        '
        Me.RepositoryItemPictureEdit1.CustomHeight = 32
        Me.RepositoryItemPictureEdit1.Name = "RepositoryItemPictureEdit1"
        Me.RepositoryItemPictureEdit1.ShowMenu = False
        Me.RepositoryItemPictureEdit1.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        '
        'layoutViewField_GridColumn2
        '
        Me.layoutViewField_GridColumn2.EditorPreferredWidth = 44
        Me.layoutViewField_GridColumn2.Location = New System.Drawing.Point(0, 0)
        Me.layoutViewField_GridColumn2.MaxSize = New System.Drawing.Size(48, 48)
        Me.layoutViewField_GridColumn2.MinSize = New System.Drawing.Size(48, 48)
        Me.layoutViewField_GridColumn2.Name = "layoutViewField_GridColumn2"
        Me.layoutViewField_GridColumn2.Size = New System.Drawing.Size(48, 48)
        Me.layoutViewField_GridColumn2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layoutViewField_GridColumn2.StartNewLine = True
        Me.layoutViewField_GridColumn2.TextSize = New System.Drawing.Size(0, 0)
        Me.layoutViewField_GridColumn2.TextVisible = False
        '
        'colDescription
        '
        Me.colDescription.Caption = "Description"
        Me.colDescription.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.colDescription.FieldName = "Description"
        Me.colDescription.LayoutViewField = Me.layoutViewField_LayoutViewColumn1
        Me.colDescription.Name = "colDescription"
        '
        'RepositoryItemMemoEdit1
        '
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        '
        'layoutViewField_LayoutViewColumn1
        '
        Me.layoutViewField_LayoutViewColumn1.EditorPreferredWidth = 129
        Me.layoutViewField_LayoutViewColumn1.Location = New System.Drawing.Point(48, 24)
        Me.layoutViewField_LayoutViewColumn1.Name = "layoutViewField_LayoutViewColumn1"
        Me.layoutViewField_LayoutViewColumn1.Size = New System.Drawing.Size(133, 24)
        Me.layoutViewField_LayoutViewColumn1.TextSize = New System.Drawing.Size(0, 0)
        Me.layoutViewField_LayoutViewColumn1.TextVisible = False
        '
        'LayoutViewCard1
        '
        Me.LayoutViewCard1.CustomizationFormText = "TemplateCard"
        Me.LayoutViewCard1.GroupBordersVisible = False
        Me.LayoutViewCard1.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.LayoutViewCard1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.layoutViewField_GridColumn2, Me.layoutViewField_GridColumn1, Me.layoutViewField_LayoutViewColumn1})
        Me.LayoutViewCard1.Name = "layoutViewTemplateCard"
        Me.LayoutViewCard1.OptionsItemText.TextToControlDistance = 5
        Me.LayoutViewCard1.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutViewCard1.Text = "TemplateCard"
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.gcTools
        Me.GridView1.Name = "GridView1"
        '
        'mnuRequestSupport
        '
        Me.mnuRequestSupport.Caption = "Submit Support Request"
        Me.mnuRequestSupport.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.mnuRequestSupport.Id = 22
        Me.mnuRequestSupport.ImageOptions.Image = CType(resources.GetObject("mnuRequestSupport.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuRequestSupport.Name = "mnuRequestSupport"
        '
        'btnTestOpenClient
        '
        Me.btnTestOpenClient.Caption = "Open Test Client"
        Me.btnTestOpenClient.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.btnTestOpenClient.Id = 31
        Me.btnTestOpenClient.Name = "btnTestOpenClient"
        '
        'btnTestOpenSale
        '
        Me.btnTestOpenSale.Caption = "Open Test Sale"
        Me.btnTestOpenSale.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.btnTestOpenSale.Id = 43
        Me.btnTestOpenSale.Name = "btnTestOpenSale"
        '
        'mnuAbout
        '
        Me.mnuAbout.Caption = "About"
        Me.mnuAbout.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.mnuAbout.Id = 57
        Me.mnuAbout.ImageOptions.Image = CType(resources.GetObject("mnuAbout.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuAbout.Name = "mnuAbout"
        '
        'mnuSubscriptionReport
        '
        Me.mnuSubscriptionReport.Caption = "Subscription Report"
        Me.mnuSubscriptionReport.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.mnuSubscriptionReport.Id = 82
        Me.mnuSubscriptionReport.Name = "mnuSubscriptionReport"
        '
        'mnuSaleMobileMonitor
        '
        Me.mnuSaleMobileMonitor.Caption = "Mobile Sales Monitor"
        Me.mnuSaleMobileMonitor.CategoryGuid = New System.Guid("d602ec8d-98bb-45f1-8b63-fc894b84c868")
        Me.mnuSaleMobileMonitor.Id = 97
        Me.mnuSaleMobileMonitor.ImageOptions.Image = CType(resources.GetObject("mnuSaleMobileMonitor.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuSaleMobileMonitor.ImageOptions.LargeImage = CType(resources.GetObject("mnuSaleMobileMonitor.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.mnuSaleMobileMonitor.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys))
        Me.mnuSaleMobileMonitor.Name = "mnuSaleMobileMonitor"
        '
        'mnuSaleContractMonitor
        '
        Me.mnuSaleContractMonitor.Caption = "Contract Sales Monitor"
        Me.mnuSaleContractMonitor.CategoryGuid = New System.Guid("d602ec8d-98bb-45f1-8b63-fc894b84c868")
        Me.mnuSaleContractMonitor.Id = 98
        Me.mnuSaleContractMonitor.ImageOptions.Image = CType(resources.GetObject("mnuSaleContractMonitor.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuSaleContractMonitor.ImageOptions.LargeImage = CType(resources.GetObject("mnuSaleContractMonitor.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.mnuSaleContractMonitor.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys))
        Me.mnuSaleContractMonitor.Name = "mnuSaleContractMonitor"
        '
        'mnuTestException
        '
        Me.mnuTestException.Caption = "Throw Test Exception"
        Me.mnuTestException.CategoryGuid = New System.Guid("9883326a-367d-473d-93a1-9f808a9e06e1")
        Me.mnuTestException.Id = 111
        Me.mnuTestException.Name = "mnuTestException"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Open test report designer"
        Me.BarButtonItem2.Id = 128
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "BarButtonItem3"
        Me.BarButtonItem3.Id = 131
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "Purchase Orders"
        Me.BarButtonItem4.Id = 132
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'btnProjectTask
        '
        Me.btnProjectTask.Caption = "Project Task Monitor"
        Me.btnProjectTask.Id = 140
        Me.btnProjectTask.Name = "btnProjectTask"
        '
        'BarHeaderItem1
        '
        Me.BarHeaderItem1.Caption = "BarHeaderItem1"
        Me.BarHeaderItem1.Id = 142
        Me.BarHeaderItem1.Name = "BarHeaderItem1"
        '
        'mnuSmallMenuIcons
        '
        Me.mnuSmallMenuIcons.Caption = "Use Small Menu Icons"
        Me.mnuSmallMenuIcons.Id = 144
        Me.mnuSmallMenuIcons.Name = "mnuSmallMenuIcons"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "Sale CallPlans (Historic Records)"
        Me.BarButtonItem6.Id = 172
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'BarButtonItem9
        '
        Me.BarButtonItem9.Caption = "Open Dealer"
        Me.BarButtonItem9.Id = 196
        Me.BarButtonItem9.Name = "BarButtonItem9"
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'RepositoryItemTextEdit4
        '
        Me.RepositoryItemTextEdit4.AutoHeight = False
        Me.RepositoryItemTextEdit4.Name = "RepositoryItemTextEdit4"
        '
        'RepositoryItemMarqueeProgressBar1
        '
        Me.RepositoryItemMarqueeProgressBar1.Name = "RepositoryItemMarqueeProgressBar1"
        '
        'rtxtPurchaseOrderOpen
        '
        Me.rtxtPurchaseOrderOpen.AutoHeight = False
        Me.rtxtPurchaseOrderOpen.Name = "rtxtPurchaseOrderOpen"
        '
        'BelnorexDockPanelAutoHide1
        '
        Me.BelnorexDockPanelAutoHide1.DockPanel = Nothing
        Me.BelnorexDockPanelAutoHide1.DockWhenClosed = DevExpress.XtraBars.Docking.DockingStyle.Left
        '
        'managerDocument
        '
        Me.managerDocument.BarAndDockingController = Me.controllerBarDock
        Me.managerDocument.MaxThumbnailCount = 100
        Me.managerDocument.MdiParent = Me
        Me.managerDocument.MenuManager = Me.managerBar
        Me.managerDocument.ShowThumbnailsInTaskBar = DevExpress.Utils.DefaultBoolean.[True]
        Me.managerDocument.View = Me.TabbedView1
        Me.managerDocument.ViewCollection.AddRange(New DevExpress.XtraBars.Docking2010.Views.BaseView() {Me.TabbedView1})
        '
        'TabbedView1
        '
        Me.TabbedView1.DocumentProperties.ThumbnailCaptionFormat = "{1}"
        Me.TabbedView1.DocumentProperties.UseFormIconAsDocumentImage = True
        Me.TabbedView1.EnableFreeLayoutMode = DevExpress.Utils.DefaultBoolean.[True]
        '
        'JumpListCategory1
        '
        Me.JumpListCategory1.Caption = "New"
        '
        'managerSplash
        '
        Me.managerSplash.ClosingDelay = 500
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayoutStore = System.Windows.Forms.ImageLayout.Center
        Me.BackgroundImageStore = CType(resources.GetObject("$this.BackgroundImageStore"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(912, 566)
        Me.Controls.Add(Me.hideContainerLeft)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.DoubleBuffered = True
        Me.IconOptions.Icon = CType(resources.GetObject("frmMain.IconOptions.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "belnoRex BMS {version}"
        CType(Me.managerBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rtxtDealerOpen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rtxtSaleOpen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rtxtSaleOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rtxtJobOpen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.controllerBarDock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.managerDock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.hideContainerLeft.ResumeLayout(False)
        Me.ReminderPanel.ResumeLayout(False)
        Me.DockPanel1_Container.ResumeLayout(False)
        Me.pnlTools.ResumeLayout(False)
        Me.ControlContainer1.ResumeLayout(False)
        CType(Me.gcTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lvTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemHyperLinkEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_GridColumn1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_GridColumn2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutViewCard1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMarqueeProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rtxtPurchaseOrderOpen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.managerDocument, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
