Partial Class frmMain
    Inherits Global.Belnorex.xUi.BaseForm

    Friend WithEvents mnuInventoryNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuOptionsDisplay As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarSubItem6 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnFontNormal As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnFontLarge As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnFontMassive As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuSaleMobileMonitor As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuSaleContractMonitor As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuFormHideHeaders As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents mnuConfigureBMS As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuSupplier As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuSupplierMonitor As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemMarqueeProgressBar1 As DevExpress.XtraEditors.Repository.RepositoryItemMarqueeProgressBar
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents mnuTestException As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuClearCache As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuDealerGroupMonitor As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lblTransport As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents mnuJobNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuJobOpen As DevExpress.XtraBars.BarEditItem
    Friend WithEvents rtxtJobOpen As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents btnMobileStock As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents hideContainerLeft As DevExpress.XtraBars.Docking.AutoHideContainer
    Friend WithEvents mnuPartsRequested As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAccount As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnSkinningDisabled As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BelnorexDockPanelAutoHide1 As Belnorex.BelnorexDockPanelAutoHide
    Friend WithEvents mnuImportClient As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuUserHardware As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuEditReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents TabbedView1 As DevExpress.XtraBars.Docking2010.Views.Tabbed.TabbedView
    Friend WithEvents rtxtPurchaseOrderOpen As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents mnuProject As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuProjectNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents JumpListCategory1 As DevExpress.Utils.Taskbar.JumpListCategory
End Class
