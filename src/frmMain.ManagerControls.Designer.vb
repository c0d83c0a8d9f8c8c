Imports DevExpress.XtraBars
Imports Belnorex.Licensing

Partial Class frmMain
    Inherits Belnorex.xUi.BaseForm

Friend WithEvents btnSupplierCommissionInvoiceMonitor As DevExpress.XtraBars.BarButtonItem
Friend WithEvents btnSupplierCommissionPaymentMonitor As DevExpress.XtraBars.BarButtonItem
Friend WithEvents btnVendorServiceCommissionMonitor As DevExpress.XtraBars.BarButtonItem
Friend WithEvents btnDealerBand As DevExpress.XtraBars.BarButtonItem
Friend WithEvents btnPaymentRunMonitor As DevExpress.XtraBars.BarButtonItem
Friend WithEvents btnRCTIMonitor As DevExpress.XtraBars.BarButtonItem
Friend WithEvents mnuClientRecent As BarHeaderItem
Friend WithEvents mnuSaleRecent As BarHeaderItem
Friend WithEvents mnuDealerRecent As BarHeaderItem

    Friend WithEvents BarButtonItem5 As BarButtonItem

    Friend WithEvents BarButtonItem6 As BarButtonItem
    Friend WithEvents BarButtonItem7 As BarButtonItem
    Friend WithEvents btnSUMaintenance As BarButtonItem
    Friend WithEvents btnDealerPayment As BarButtonItem
    Friend WithEvents BarHeaderItem2 As BarHeaderItem
    Friend WithEvents BarHeaderItem4 As BarHeaderItem
    Friend WithEvents BarHeaderItem3 As BarHeaderItem
    Friend WithEvents mnuUseLegacyTBSPTRDPClient As BarButtonItem
    Friend WithEvents mnuPRITETRO As BarSubItem
    Friend WithEvents btnPaymentPortal As BarButtonItem
    Friend WithEvents btnPartnerHub As BarButtonItem
    Friend WithEvents btnVendorServiceQualificationMonitor As BarButtonItem
    Friend WithEvents SkinPallette As BarButtonItem
    Public WithEvents managerBar As DevExpress.XtraBars.BarManager
    Public WithEvents managerDock As DevExpress.XtraBars.Docking.DockManager
    Public WithEvents controllerBarDock As DevExpress.XtraBars.BarAndDockingController
    Public WithEvents managerDocument As DevExpress.XtraBars.Docking2010.DocumentManager
    Public WithEvents managerSplash As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents btnKiaImporter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTabSize As DevExpress.XtraBars.BarSubItem
    Friend WithEvents chkTabSizeNoLimit As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents chkTabSizeSmall As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents chkTabSizeStandard As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents debugInfo As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnDealerBandAssignmentMonitor As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnProductEditor As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem8 As BarButtonItem
    Friend WithEvents mnuDoTestException As BarButtonItem
    Friend WithEvents mnuDealerOpen As BarEditItem
    Friend WithEvents rtxtDealerOpen As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BarButtonItem9 As BarButtonItem
End Class
