' Declares the controls of a job detail form built on BaseDetailForm. These include text editors,
' labels, lookups, a status popup, layout groups and items, two dock panels holding tab controls,
' an image collection, an attachment grid and three toolbar buttons. Friend WithEvents fields can
' be handled with Handles clauses in any part of this partial class. The private bar items at the
' end cannot, and need AddHandler instead.
Imports EWSoftware.PDI.Data
Imports Belnorex.xUi


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmJob
    Inherits Belnorex.xUi.BaseDetailForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets other code in the project read or set these editors directly. WithEvents lets
    ''' their events be bound with Handles.
    ''' </summary>
    Friend WithEvents txtActionGP As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtActionSell As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtActionCost As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tabSummary As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LayoutControlItem24 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtContractType As DevExpress.XtraEditors.TextEdit
    Friend WithEvents colRelation As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents lgSale As DevExpress.XtraLayout.LayoutControlGroup
    ''' <summary>
    ''' A DockManager manages the form's dock panels. Each DockPanel field below is declared next to
    ''' a ControlContainer field, because a dock panel keeps its child controls in such a container.
    ''' </summary>
    Friend WithEvents DockManager1 As DevExpress.XtraBars.Docking.DockManager
    Friend WithEvents BarAndDockingController1 As DevExpress.XtraBars.BarAndDockingController
    Friend WithEvents DockPanel2 As DevExpress.XtraBars.Docking.DockPanel
    Friend WithEvents DockPanel2_Container As DevExpress.XtraBars.Docking.ControlContainer
    Friend WithEvents XtraTabControl2 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage5 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage6 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage7 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DockPanel1 As DevExpress.XtraBars.Docking.DockPanel
    Friend WithEvents DockPanel1_Container As DevExpress.XtraBars.Docking.ControlContainer
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    ''' <summary>
    ''' An ImageCollection holds images that other controls can refer to by index.
    ''' </summary>
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents XtraTabPage8 As DevExpress.XtraTab.XtraTabPage
    ''' <summary>
    ''' Declared with the custom BelnorexGridAttachment type rather than a stock DevExpress grid, so
    ''' its behaviour comes from that type.
    ''' </summary>
    Friend WithEvents grdSaleAttachment As BelnorexGridAttachment
    ''' <summary>
    ''' An AutoHideContainer holds dock panels that are collapsed against a form edge and slide out
    ''' when needed.
    ''' </summary>
    Friend WithEvents hideContainerBottom As DevExpress.XtraBars.Docking.AutoHideContainer
    ''' <summary>
    ''' Unlike luCategory, luVendor and the other lookups, this is the stock DevExpress LookUpEdit
    ''' rather than BelnorexLookupEdit. Code written against BelnorexLookupEdit does not cover it.
    ''' </summary>
    Friend WithEvents luBillFromDealer As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lciBillFromDealer As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtInvoiceReference As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciInvoiceReference As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' Uses the Belnorex.xUi TreeListPopupEdit rather than a lookup editor, so code that handles
    ''' lookups does not apply to it.
    ''' </summary>
    Friend WithEvents tluStatus As Belnorex.xUi.TreeListPopupEdit
    Friend WithEvents LayoutControlItem25 As DevExpress.XtraLayout.LayoutControlItem

    ''' <summary>
    ''' These are private and not WithEvents, so no Handles clause can bind to them; their events
    ''' must be attached with AddHandler. Each wraps a DevExpress BarButtonItem in the generic
    ''' BelnorexBarItem type.
    ''' </summary>
    Private btnConfirmJob As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Private btnJobSchedule As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Private btnClipboardJobDetail As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
End Class
