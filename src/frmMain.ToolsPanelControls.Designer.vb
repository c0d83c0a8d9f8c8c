Imports DevExpress.Charts.Native
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.Utils.Layout
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils.Win
Imports DevExpress.XtraBars
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Filtering
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraReports.Expressions
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraSpreadsheet.Commands
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraTabbedMdi
Imports DevExpress.XtraTreeList

Partial Class frmMain
    Inherits xUi.BaseForm

    Friend WithEvents mnuHideTaskThumbnails As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents pnlTools As DevExpress.XtraBars.Docking.DockPanel
    Friend WithEvents ControlContainer1 As DevExpress.XtraBars.Docking.ControlContainer
    Friend WithEvents gcTools As DevExpress.XtraGrid.GridControl
    Friend WithEvents lvTools As DevExpress.XtraGrid.Views.Layout.LayoutView
    Friend WithEvents colTitle As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents colImage As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents RepositoryItemPictureEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents colDescription As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents layoutViewField_GridColumn1 As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents layoutViewField_GridColumn2 As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents layoutViewField_LayoutViewColumn1 As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents LayoutViewCard1 As DevExpress.XtraGrid.Views.Layout.LayoutViewCard
    Friend WithEvents RepositoryItemHyperLinkEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents mnuSaleOrder As DevExpress.XtraBars.BarEditItem
    Friend WithEvents rtxtSaleOrder As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents btnCompress As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnProjectTask As BarButtonItem
    Friend WithEvents btnMap As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lblState As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarHeaderItem1 As DevExpress.XtraBars.BarHeaderItem
    Friend WithEvents mnuUseSmallMenuIcons As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuSmallMenuIcons As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuHideMenuAnnouncement As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuHideMenuStatistics As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuHideMenuDealers As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuHideMenuClients As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuHideMenuSales As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuHideMenuService As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuHideMenuProject As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuHideMenuInventory As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuHideMenuReports As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuHideMenuSuppliers As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuHideMenuAccounts As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuHideMenuMap As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem2 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnVendorServiceMonitor As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSaleCommissionMonitor As DevExpress.XtraBars.BarButtonItem
End Class
