' Declares the controls and private fields of the sale detail form, which derives from
' BaseDetailForm and implements IAttachmentCollectionProvider. Because the class is Partial, these
' members merge with every other Partial frmSale declaration into one type. The Friend WithEvents
' controls can be targeted by Handles clauses elsewhere in the class. The plain Dim fields hold
' toolbar buttons, sub-menus, a grid editor and status state, and stay Nothing or default until
' some other member of the class assigns them.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid

Imports Belnorex.Reports
Imports Belnorex.Data.Extensions
Imports Belnorex.Core.Extensions
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.Licensing
Imports Belnorex.Data_AddIns
Imports Belnorex.xUi
Imports Belnorex.Communication
Imports Belnorex.Core.Objects
Imports DevExpress.Office.Utils
Imports Belnorex.Outlook
Imports EWSoftware.PDI.Data
Imports DevExpress.Xpo
Imports PririVel.Core
Imports PririVel.Core.Desktop.Utils
Imports PririVel.Data
Imports PririVel.Data.Addins
Imports PririVel.Data.Desktop
Imports PririVel.Reports

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSale
    Inherits Belnorex.xUi.BaseDetailForm
    Implements IAttachmentCollectionProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The two TextEdits hold the once-off and monthly recurring estimated sale prices. The layout
    ''' items below place them, and the contract value and term items, inside the lcgEstimate group.
    ''' </summary>
    Friend WithEvents txtEstimatedSalePriceMonthlyRecurring As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtEstimatedSalePriceOnceOff As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcgEstimate As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciEstimatedSalePriceContractValue As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciEstimatedSalePriceOnceOff As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciEstimatedSalePriceMonthlyRecurring As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciEstimatedSalePriceTerm As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup10 As DevExpress.XtraLayout.LayoutControlGroup
    ''' <summary>
    ''' Material totals for cost, sell and gross profit, each shown in its own TextEdit. They are
    ''' hosted by LayoutControlGroup11, with EmptySpaceItem7 and EmptySpaceItem8 as padding.
    ''' </summary>
    Friend WithEvents txtTotalMaterialGP As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTotalMaterialSell As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTotalMaterialCost As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlGroup11 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciTotalMaterialCostPrice As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem7 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents lciTotalMaterialSellPrice As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTotalMaterialGrossProfit As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem8 As DevExpress.XtraLayout.EmptySpaceItem
    ''' <summary>
    ''' Both lookups use the xUi.BelnorexLookupEdit type rather than a stock DevExpress editor.
    ''' LayoutControlItem2 and LayoutControlItem9 are the layout cells that hold them.
    ''' </summary>
    Friend WithEvents luExpectation As xUi.BelnorexLookupEdit
    Friend WithEvents luConfidence As xUi.BelnorexLookupEdit
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' Estimated gross profit is split the same three ways as the sale price: once-off, monthly
    ''' recurring and contract value.
    ''' </summary>
    Friend WithEvents txtEstimatedGrossProfitContractValue As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtEstimatedGrossProfitMonthlyRecurring As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtEstimatedGrossProfitOnceOff As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem40 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem42 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem46 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' A single TextEdit holds the total dealer payments. LayoutControlItem47 places it in the
    ''' layout.
    ''' </summary>
    Friend WithEvents txtTotalDealerPayments As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem47 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' The flyout panel wraps a scrollable control holding LabelControl2. Its content sits in
    ''' FlyoutPanelControl3.
    ''' </summary>
    Friend WithEvents panelPaymentHelp As DevExpress.Utils.FlyoutPanel
    Friend WithEvents FlyoutPanelControl3 As DevExpress.Utils.FlyoutPanelControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' The AdornerUIManager owns visual effects drawn over the form. highlightGuide is a Guide
    ''' element, and guides belong to such a manager.
    ''' </summary>
    Friend WithEvents AdornerUIManager1 As DevExpress.Utils.VisualEffects.AdornerUIManager
    Friend WithEvents highlightGuide As DevExpress.Utils.VisualEffects.Guide
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LayoutControlItem48 As DevExpress.XtraLayout.LayoutControlItem

#Region " Private fields and properties "

#Region " Variables "

    ''' <summary>
    ''' A class-level Dim is Private, so these fields are reachable only from frmSale code.
    ''' _saleCompleted starts as False until some member sets it.
    ''' </summary>
    Dim OriginalStatus As SaleStatus
    Dim _saleCompleted As Boolean

    ''' <summary>
    ''' These button wrappers are not declared WithEvents, so no Handles clause can bind to them.
    ''' Any click handling has to be wired with AddHandler after a wrapper is assigned, and each one
    ''' stays Nothing until then.
    ''' </summary>
    Dim btnApproveSale As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Dim btnCompleteSale As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Dim btnDeleteSale As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Dim btnInstallJob As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Dim btnCreateNewRelatedSale As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Dim btnLockLeadSource As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Dim btnPRITETROLink As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Dim btnPRITETROShow As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Dim btnPRITETROUpdate As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Dim btnWatchSale As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Dim btnNewSaleReportingAssignment As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Dim btnUpdateAgreementFigures As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Dim btnViewBillingReport As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)

    ''' <summary>
    ''' These hold the bar sub-menu wrappers, typed for BarSubItem instead of BarButtonItem. Like
    ''' the buttons, each is Nothing until assigned.
    ''' </summary>
    Dim mnuApplicationQuoteTools As BelnorexBarItem(Of DevExpress.XtraBars.BarSubItem)
    Dim mnuBrochures As BelnorexBarItem(Of DevExpress.XtraBars.BarSubItem)
    Dim mnuDirectQuoteTools As BelnorexBarItem(Of DevExpress.XtraBars.BarSubItem)
    Dim mnuInstallQuoteTools As BelnorexBarItem(Of DevExpress.XtraBars.BarSubItem)
    Dim mnuLinks As BelnorexBarItem(Of DevExpress.XtraBars.BarSubItem)
    Dim mnuProject As BelnorexBarItem(Of DevExpress.XtraBars.BarSubItem)
    Dim mnuQuotes As BelnorexBarItem(Of DevExpress.XtraBars.BarSubItem)
    Dim mnuTBSPricingTools As BelnorexBarItem(Of DevExpress.XtraBars.BarSubItem)
    Dim mnuTBSVendorTools As BelnorexBarItem(Of DevExpress.XtraBars.BarSubItem)

    ''' <summary>
    ''' A RepositoryItemBelnorexLookupEdit is a repository item, which is the kind of in-place
    ''' editor a grid column can use.
    ''' </summary>
    Dim fSaleSolutionUserEdit As Belnorex.xUi.RepositoryItemBelnorexLookupEdit
    ''' <summary>
    ''' This is a plain SimpleButton field without WithEvents, so any Click handler for it must be
    ''' added with AddHandler.
    ''' </summary>
    Dim adornerCloseButton As DevExpress.XtraEditors.SimpleButton

#End Region

#End Region

End Class
