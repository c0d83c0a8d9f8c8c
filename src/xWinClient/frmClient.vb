Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports pririVel.Core.Settings
Imports pririVel.Data
Imports pririVel.Data.Common
Imports pririVel.Data.MSOutlook
Imports DevExpress.XtraBars
Imports DevExpress.Utils
Imports Belnorex.Communication.SMS
Imports Belnorex.Communication.CommListLog
Imports Belnorex.Communication
Imports DevExpress.XtraRichEdit.API.Native
Imports pririVel.Data.Desktop
Imports Belnorex.Diag
Imports DevExpress.XtraCharts
Imports Belnorex.xUi
Imports pririVel.Core.Settings.Data

Namespace xWinClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmClient
    Inherits Belnorex.xUi.BaseDetailForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each Friend WithEvents field below can be named in a Handles clause anywhere in this partial
    ''' class, and any code in the same assembly can read it. Assigning a new instance to one moves
    ''' its Handles-bound event handlers over to that instance.
    ''' </summary>
    Friend WithEvents item0 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem34 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem43 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem24 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtCIDN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciCIDN As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' These three fields are LookUpEdit rather than TextEdit, so each one shows a value chosen
    ''' from a bound list instead of free text.
    ''' </summary>
    Friend WithEvents luTelstraIndustry As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents luTelstraBusinessUnit As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem45 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents luCompanyType As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LayoutControlItem46 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PritetroLinkEdit1 As Belnorex.xUi.PRITETROLinkEdit
    Friend WithEvents LayoutControlItem48 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' txtAEEmail is a HyperLinkEdit, so its text is shown as a link and it raises OpenLink when
    ''' the link is activated. Code that reads or writes it as plain text still goes through
    ''' EditValue, the same as for the TextEdit fields.
    ''' </summary>
    Friend WithEvents txtAEEmail As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents LayoutControlItem49 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup6 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup9 As DevExpress.XtraLayout.LayoutControlGroup
    ''' <summary>
    ''' BelnorexClientView is not namespace-qualified here. It resolves through the Imports at the
    ''' top or the enclosing namespace, so removing an Imports line can break this declaration.
    ''' </summary>
    Friend WithEvents clientParent As BelnorexClientView
    Friend WithEvents lciParentClient As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' The GridControl and GridView are separate fields. Data is bound to gcLinkedClients, while
    ''' the colLink columns and the rbteLinkAction editor belong to gvLinkedClients.
    ''' </summary>
    Friend WithEvents gcLinkedClients As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvLinkedClients As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lcgLinkedClient As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem50 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents tabVendorService As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup14 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents txtDisplayName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem51 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' FlyoutPanelControl1 is the content surface of FlyoutPanel1 in DevExpress. Controls meant to
    ''' appear in the flyout, such as editClient, have to be placed on it.
    ''' </summary>
    Friend WithEvents FlyoutPanel1 As DevExpress.Utils.FlyoutPanel
    Friend WithEvents FlyoutPanelControl1 As DevExpress.Utils.FlyoutPanelControl
    Friend WithEvents editClient As BelnorexClientSimpleEdit
    Friend WithEvents colLinkAction As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A RepositoryItemButtonEdit is an in-place cell editor shared by every row of its column. Its
    ''' ButtonClick handler therefore has to work out the clicked row from the view, not from the
    ''' editor.
    ''' </summary>
    Friend WithEvents rbteLinkAction As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents colLinkDisplayName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLinkTradingName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLinkCIDN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLinkAddress As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLinkContact1DisplayName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLinkContact1Phone As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLinkContact1Mobile As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLinkContact1Email As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' gcSale and gvSale follow the same grid-and-view split as the linked-clients grid.
    ''' </summary>
    Friend WithEvents gcSale As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvSale As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' A StandaloneBarDockControl lets a bar sit at any spot in the layout instead of at a form
    ''' edge.
    ''' </summary>
    Friend WithEvents dockClient As DevExpress.XtraBars.StandaloneBarDockControl
    Friend WithEvents tabSales As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem41 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem53 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents tabInterestLevel As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents BelnorexGridInterestLevels1 As BelnorexGridInterestLevels
    Friend WithEvents LayoutControlItem40 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' Unlike the controls above, the bar and its buttons are Private and not WithEvents. No
    ''' Handles clause can name them, so their click events have to be wired with AddHandler, and
    ''' only this class can reach them.
    ''' </summary>
    Private barSale As DevExpress.XtraBars.Bar
    ''' <summary>
    ''' All four buttons share the generic BelnorexBarItem(Of BarButtonItem) type. Code that wires
    ''' their clicks has to reach the wrapped BarButtonItem through that type.
    ''' </summary>
    Private btnMergeClient As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Private btnSaleNew As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Private btnSaleReload As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Private btnvCard As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)

    ''' <summary>
    ''' gridCustomisation is Private and not WithEvents, so no Handles clause can bind to any event
    ''' it raises.
    ''' </summary>
    Private gridCustomisation As Belnorex.xUi.GridCustomisationHelper

End Class
End Namespace
