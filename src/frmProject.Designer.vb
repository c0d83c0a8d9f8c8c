<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProject
    Inherits xUi.BaseDetailForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim WindowsUIButtonImageOptions1 As DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions = New DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProject))
        Dim WindowsUIButtonImageOptions2 As DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions = New DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions()
        Dim WindowsUIButtonImageOptions7 As DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions = New DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions()
        Dim WindowsUIButtonImageOptions8 As DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions = New DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions()
        Dim WindowsUIButtonImageOptions9 As DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions = New DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions()
        Dim WindowsUIButtonImageOptions10 As DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions = New DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.gridSaleAttachment = New Belnorex.BelnorexGridAttachment()
        Me.BelnorexGridNote1 = New Belnorex.BelnorexGridNoteList()
        Me.lblCompletedBy = New DevExpress.XtraEditors.LabelControl()
        Me.lblCompletedOn = New DevExpress.XtraEditors.LabelControl()
        Me.chkIsCompleted = New DevExpress.XtraEditors.CheckEdit()
        Me.dteCommencement = New DevExpress.XtraEditors.DateEdit()
        Me.dteCompletionEta = New DevExpress.XtraEditors.DateEdit()
        Me.CtlMain1 = New Belnorex.BelnorexClientView()
        Me.gcSales = New DevExpress.XtraGrid.GridControl()
        Me.gvSales = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colSaleID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSaleSite = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSaleDealer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSaleType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSaleStatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSaleSiteAddress = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMaxim = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSaleGP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BelnorexGridProjectTask1 = New Belnorex.xUi.BelnorexGridItemValue()
        Me.btnsSaleLink = New DevExpress.XtraBars.Docking2010.WindowsUIButtonPanel()
        Me.luAssignedTo = New Belnorex.xUi.BelnorexLookupEdit()
        Me.grdNote = New Belnorex.BelnorexGridNoteList()
        Me.txtTitle = New DevExpress.XtraEditors.TextEdit()
        Me.ButtonEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.ButtonEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.TabbedControlGroup1 = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup6 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup7 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem17 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.pnlSaleLink = New DevExpress.Utils.FlyoutPanel()
        Me.FlyoutPanelControl1 = New DevExpress.Utils.FlyoutPanelControl()
        Me.btnsLinkAccept = New DevExpress.XtraBars.Docking2010.WindowsUIButtonPanel()
        Me.txtLinkSale = New DevExpress.XtraEditors.TextEdit()
        Me.luElteraProjectManager = New Belnorex.xUi.BelnorexLookupEdit()
        Me.lciElteraProjectManager = New DevExpress.XtraLayout.LayoutControlItem()
        Me.luDealerContact = New Belnorex.xUi.BelnorexLookupEdit()
        Me.lciDealerContact = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.chkIsCompleted.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteCommencement.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteCommencement.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteCompletionEta.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteCompletionEta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luAssignedTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlSaleLink, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSaleLink.SuspendLayout()
        CType(Me.FlyoutPanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanelControl1.SuspendLayout()
        CType(Me.txtLinkSale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luElteraProjectManager.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciElteraProjectManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luDealerContact.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDealerContact, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.luDealerContact)
        Me.LayoutControl1.Controls.Add(Me.luElteraProjectManager)
        Me.LayoutControl1.Controls.Add(Me.gridSaleAttachment)
        Me.LayoutControl1.Controls.Add(Me.BelnorexGridNote1)
        Me.LayoutControl1.Controls.Add(Me.lblCompletedBy)
        Me.LayoutControl1.Controls.Add(Me.lblCompletedOn)
        Me.LayoutControl1.Controls.Add(Me.chkIsCompleted)
        Me.LayoutControl1.Controls.Add(Me.dteCommencement)
        Me.LayoutControl1.Controls.Add(Me.dteCompletionEta)
        Me.LayoutControl1.Controls.Add(Me.CtlMain1)
        Me.LayoutControl1.Controls.Add(Me.gcSales)
        Me.LayoutControl1.Controls.Add(Me.BelnorexGridProjectTask1)
        Me.LayoutControl1.Controls.Add(Me.btnsSaleLink)
        Me.LayoutControl1.Controls.Add(Me.luAssignedTo)
        Me.LayoutControl1.Controls.Add(Me.grdNote)
        Me.LayoutControl1.Controls.Add(Me.txtTitle)
        Me.LayoutControl1.Controls.Add(Me.ButtonEdit2)
        Me.LayoutControl1.Controls.Add(Me.ButtonEdit1)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 67)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(493, 325, 250, 350)
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(964, 409)
        Me.LayoutControl1.TabIndex = 85
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'gridSaleAttachment
        '
        Me.gridSaleAttachment.DetailItem = Nothing
        Me.gridSaleAttachment.IsReadOnly = False
        Me.gridSaleAttachment.Location = New System.Drawing.Point(425, 46)
        Me.gridSaleAttachment.Name = "gridSaleAttachment"
        Me.gridSaleAttachment.Size = New System.Drawing.Size(515, 339)
        Me.gridSaleAttachment.TabIndex = 22
        '
        'BelnorexGridNote1
        '
        Me.BelnorexGridNote1.Collection = Nothing
        Me.BelnorexGridNote1.IsReadOnly = False
        Me.BelnorexGridNote1.Location = New System.Drawing.Point(425, 46)
        Me.BelnorexGridNote1.MinimumSize = New System.Drawing.Size(430, 0)
        Me.BelnorexGridNote1.Name = "BelnorexGridNote1"
        Me.BelnorexGridNote1.Size = New System.Drawing.Size(515, 339)
        Me.BelnorexGridNote1.TabIndex = 21
        '
        'lblCompletedBy
        '
        Me.lblCompletedBy.Location = New System.Drawing.Point(338, 149)
        Me.lblCompletedBy.Name = "lblCompletedBy"
        Me.lblCompletedBy.Size = New System.Drawing.Size(66, 13)
        Me.lblCompletedBy.StyleController = Me.LayoutControl1
        Me.lblCompletedBy.TabIndex = 20
        Me.lblCompletedBy.Text = "LabelControl2"
        '
        'lblCompletedOn
        '
        Me.lblCompletedOn.Location = New System.Drawing.Point(338, 132)
        Me.lblCompletedOn.Name = "lblCompletedOn"
        Me.lblCompletedOn.Size = New System.Drawing.Size(66, 13)
        Me.lblCompletedOn.StyleController = Me.LayoutControl1
        Me.lblCompletedOn.TabIndex = 19
        Me.lblCompletedOn.Text = "LabelControl1"
        '
        'chkIsCompleted
        '
        Me.chkIsCompleted.Location = New System.Drawing.Point(148, 132)
        Me.chkIsCompleted.MenuManager = Me.baseBarManager
        Me.chkIsCompleted.Name = "chkIsCompleted"
        Me.chkIsCompleted.Properties.Caption = ""
        Me.chkIsCompleted.Size = New System.Drawing.Size(50, 19)
        Me.chkIsCompleted.StyleController = Me.LayoutControl1
        Me.chkIsCompleted.TabIndex = 18
        '
        'dteCommencement
        '
        Me.dteCommencement.EditValue = Nothing
        Me.dteCommencement.Location = New System.Drawing.Point(148, 108)
        Me.dteCommencement.MenuManager = Me.baseBarManager
        Me.dteCommencement.Name = "dteCommencement"
        Me.dteCommencement.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteCommencement.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteCommencement.Size = New System.Drawing.Size(50, 20)
        Me.dteCommencement.StyleController = Me.LayoutControl1
        Me.dteCommencement.TabIndex = 17
        '
        'dteCompletionEta
        '
        Me.dteCompletionEta.EditValue = Nothing
        Me.dteCompletionEta.Location = New System.Drawing.Point(338, 108)
        Me.dteCompletionEta.MenuManager = Me.baseBarManager
        Me.dteCompletionEta.Name = "dteCompletionEta"
        Me.dteCompletionEta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteCompletionEta.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteCompletionEta.Size = New System.Drawing.Size(66, 20)
        Me.dteCompletionEta.StyleController = Me.LayoutControl1
        Me.dteCompletionEta.TabIndex = 16
        '
        'CtlMain1
        '
        Me.CtlMain1.Client = Nothing
        Me.CtlMain1.Collapsed = False
        Me.CtlMain1.IsReadOnly = False
        Me.CtlMain1.Location = New System.Drawing.Point(12, 190)
        Me.CtlMain1.Name = "CtlMain1"
        Me.CtlMain1.Session = Nothing
        Me.CtlMain1.Size = New System.Drawing.Size(392, 186)
        Me.CtlMain1.TabIndex = 15
        Me.CtlMain1.TextCaption = "Site:"
        '
        'gcSales
        '
        Me.gcSales.Location = New System.Drawing.Point(425, 66)
        Me.gcSales.MainView = Me.gvSales
        Me.gcSales.MenuManager = Me.baseBarManager
        Me.gcSales.Name = "gcSales"
        Me.gcSales.Size = New System.Drawing.Size(515, 319)
        Me.gcSales.TabIndex = 12
        Me.gcSales.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvSales})
        '
        'gvSales
        '
        Me.gvSales.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colSaleID, Me.colSaleSite, Me.colSaleDealer, Me.colSaleType, Me.colSaleStatus, Me.colSaleSiteAddress, Me.colMaxim, Me.colSaleGP})
        Me.gvSales.GridControl = Me.gcSales
        Me.gvSales.Name = "gvSales"
        Me.gvSales.OptionsBehavior.Editable = False
        Me.gvSales.OptionsDetail.EnableMasterViewMode = False
        Me.gvSales.OptionsView.ColumnAutoWidth = False
        Me.gvSales.OptionsView.ShowFooter = True
        Me.gvSales.OptionsView.ShowGroupPanel = False
        '
        'colSaleID
        '
        Me.colSaleID.Caption = "#"
        Me.colSaleID.Name = "colSaleID"
        Me.colSaleID.Visible = True
        Me.colSaleID.VisibleIndex = 0
        '
        'colSaleSite
        '
        Me.colSaleSite.Caption = "Site"
        Me.colSaleSite.Name = "colSaleSite"
        Me.colSaleSite.Visible = True
        Me.colSaleSite.VisibleIndex = 1
        '
        'colSaleDealer
        '
        Me.colSaleDealer.Caption = "Dealer"
        Me.colSaleDealer.Name = "colSaleDealer"
        Me.colSaleDealer.Visible = True
        Me.colSaleDealer.VisibleIndex = 2
        '
        'colSaleType
        '
        Me.colSaleType.Caption = "Type"
        Me.colSaleType.Name = "colSaleType"
        Me.colSaleType.Visible = True
        Me.colSaleType.VisibleIndex = 3
        '
        'colSaleStatus
        '
        Me.colSaleStatus.Caption = "Status"
        Me.colSaleStatus.Name = "colSaleStatus"
        Me.colSaleStatus.Visible = True
        Me.colSaleStatus.VisibleIndex = 4
        '
        'colSaleSiteAddress
        '
        Me.colSaleSiteAddress.Caption = "Address"
        Me.colSaleSiteAddress.Name = "colSaleSiteAddress"
        Me.colSaleSiteAddress.Visible = True
        Me.colSaleSiteAddress.VisibleIndex = 5
        '
        'colMaxim
        '
        Me.colMaxim.Caption = "Maxim #"
        Me.colMaxim.Name = "colMaxim"
        Me.colMaxim.Visible = True
        Me.colMaxim.VisibleIndex = 6
        '
        'colSaleGP
        '
        Me.colSaleGP.Caption = "Total GP"
        Me.colSaleGP.DisplayFormat.FormatString = "c2"
        Me.colSaleGP.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colSaleGP.Name = "colSaleGP"
        Me.colSaleGP.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "{0:c2}")})
        Me.colSaleGP.Visible = True
        Me.colSaleGP.VisibleIndex = 7
        '
        'BelnorexGridProjectTask1
        '
        Me.BelnorexGridProjectTask1.Collection = Nothing
        Me.BelnorexGridProjectTask1.IsReadOnly = False
        Me.BelnorexGridProjectTask1.Location = New System.Drawing.Point(425, 46)
        Me.BelnorexGridProjectTask1.Name = "BelnorexGridProjectTask1"
        Me.BelnorexGridProjectTask1.Size = New System.Drawing.Size(515, 339)
        Me.BelnorexGridProjectTask1.TabIndex = 11
        '
        'btnsSaleLink
        '
        WindowsUIButtonImageOptions1.Image = CType(resources.GetObject("WindowsUIButtonImageOptions1.Image"), System.Drawing.Image)
        WindowsUIButtonImageOptions2.Image = CType(resources.GetObject("WindowsUIButtonImageOptions2.Image"), System.Drawing.Image)
        Me.btnsSaleLink.Buttons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraBars.Docking2010.WindowsUIButton("Link Sale", False, WindowsUIButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Link Sale to this Project", -1, True, Nothing, True, False, True, Nothing, -1, False), New DevExpress.XtraBars.Docking2010.WindowsUIButton("Unlink Sale", False, WindowsUIButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, False, Nothing, True, False, True, Nothing, -1, False), New DevExpress.XtraBars.Docking2010.WindowsUISeparator(), New DevExpress.XtraBars.Docking2010.WindowsUIButton("Make Primary", True, WindowsUIButtonImageOptions7, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, False, Nothing, True, False, True, Nothing, -1, False)})
        Me.btnsSaleLink.ContentAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsSaleLink.EnableImageTransparency = True
        Me.btnsSaleLink.Location = New System.Drawing.Point(425, 46)
        Me.btnsSaleLink.Name = "btnsSaleLink"
        Me.btnsSaleLink.Size = New System.Drawing.Size(515, 16)
        Me.btnsSaleLink.TabIndex = 14
        Me.btnsSaleLink.UseButtonBackgroundImages = False
        '
        'luAssignedTo
        '
        Me.luAssignedTo.Location = New System.Drawing.Point(148, 36)
        Me.luAssignedTo.MenuManager = Me.baseBarManager
        Me.luAssignedTo.Name = "luAssignedTo"
        Me.luAssignedTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luAssignedTo.Properties.NullText = ""
        Me.luAssignedTo.Size = New System.Drawing.Size(256, 20)
        Me.luAssignedTo.StyleController = Me.LayoutControl1
        Me.luAssignedTo.TabIndex = 7
        '
        'grdNote
        '
        Me.grdNote.Collection = Nothing
        Me.grdNote.IsReadOnly = False
        Me.grdNote.Location = New System.Drawing.Point(425, 46)
        Me.grdNote.MinimumSize = New System.Drawing.Size(430, 0)
        Me.grdNote.Name = "grdNote"
        Me.grdNote.Size = New System.Drawing.Size(515, 339)
        Me.grdNote.TabIndex = 6
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(148, 12)
        Me.txtTitle.MenuManager = Me.baseBarManager
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Properties.MaxLength = 150
        Me.txtTitle.Size = New System.Drawing.Size(256, 20)
        Me.txtTitle.StyleController = Me.LayoutControl1
        Me.txtTitle.TabIndex = 4
        '
        'ButtonEdit2
        '
        Me.ButtonEdit2.Location = New System.Drawing.Point(338, 166)
        Me.ButtonEdit2.MenuManager = Me.baseBarManager
        Me.ButtonEdit2.Name = "ButtonEdit2"
        Me.ButtonEdit2.Properties.ReadOnly = True
        Me.ButtonEdit2.Size = New System.Drawing.Size(66, 20)
        Me.ButtonEdit2.StyleController = Me.LayoutControl1
        Me.ButtonEdit2.TabIndex = 9
        '
        'ButtonEdit1
        '
        Me.ButtonEdit1.Location = New System.Drawing.Point(148, 166)
        Me.ButtonEdit1.MenuManager = Me.baseBarManager
        Me.ButtonEdit1.Name = "ButtonEdit1"
        Me.ButtonEdit1.Properties.ReadOnly = True
        Me.ButtonEdit1.Size = New System.Drawing.Size(50, 20)
        Me.ButtonEdit1.StyleController = Me.LayoutControl1
        Me.ButtonEdit1.TabIndex = 8
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4, Me.LayoutControlItem1, Me.LayoutControlItem9, Me.SplitterItem1, Me.TabbedControlGroup1, Me.LayoutControlItem12, Me.LayoutControlItem11, Me.LayoutControlItem13, Me.LayoutControlItem6, Me.LayoutControlItem5, Me.LayoutControlItem14, Me.LayoutControlItem15, Me.lciElteraProjectManager, Me.lciDealerContact})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(964, 409)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.luAssignedTo
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(396, 24)
        Me.LayoutControlItem4.Text = "Project Manager:"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(133, 13)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.txtTitle
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(396, 24)
        Me.LayoutControlItem1.Text = "Title:"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(133, 13)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.CtlMain1
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 178)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(396, 211)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.Location = New System.Drawing.Point(396, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(5, 389)
        '
        'TabbedControlGroup1
        '
        Me.TabbedControlGroup1.Location = New System.Drawing.Point(401, 0)
        Me.TabbedControlGroup1.Name = "TabbedControlGroup1"
        Me.TabbedControlGroup1.SelectedTabPage = Me.LayoutControlGroup5
        Me.TabbedControlGroup1.SelectedTabPageIndex = 0
        Me.TabbedControlGroup1.Size = New System.Drawing.Size(543, 389)
        Me.TabbedControlGroup1.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup5, Me.LayoutControlGroup4, Me.LayoutControlGroup3, Me.LayoutControlGroup6, Me.LayoutControlGroup7})
        '
        'LayoutControlGroup5
        '
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem8})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(519, 343)
        Me.LayoutControlGroup5.Text = "Tasks"
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.BelnorexGridProjectTask1
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(519, 343)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem7, Me.LayoutControlItem10})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(519, 343)
        Me.LayoutControlGroup4.Text = "Sales"
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.gcSales
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 20)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(519, 323)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.btnsSaleLink
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(519, 20)
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(519, 343)
        Me.LayoutControlGroup3.Text = "Notes"
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.grdNote
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(519, 343)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlGroup6
        '
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem16})
        Me.LayoutControlGroup6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup6.Name = "LayoutControlGroup6"
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(519, 343)
        Me.LayoutControlGroup6.Text = "Sale Notes"
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.BelnorexGridNote1
        Me.LayoutControlItem16.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem16.Name = "LayoutControlItem16"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(519, 343)
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem16.TextVisible = False
        '
        'LayoutControlGroup7
        '
        Me.LayoutControlGroup7.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem17})
        Me.LayoutControlGroup7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup7.Name = "LayoutControlGroup7"
        Me.LayoutControlGroup7.Size = New System.Drawing.Size(519, 343)
        Me.LayoutControlGroup7.Text = "Sale Attachments"
        '
        'LayoutControlItem17
        '
        Me.LayoutControlItem17.Control = Me.gridSaleAttachment
        Me.LayoutControlItem17.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem17.Name = "LayoutControlItem17"
        Me.LayoutControlItem17.Size = New System.Drawing.Size(519, 343)
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem17.TextVisible = False
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.dteCommencement
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 96)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(190, 24)
        Me.LayoutControlItem12.Text = "Commencement Date:"
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(133, 13)
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.dteCompletionEta
        Me.LayoutControlItem11.Location = New System.Drawing.Point(190, 96)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(206, 24)
        Me.LayoutControlItem11.Text = "Estimated Completion Date:"
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(133, 13)
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.chkIsCompleted
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 120)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(190, 34)
        Me.LayoutControlItem13.Text = "Is Completed:"
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(133, 13)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.ButtonEdit2
        Me.LayoutControlItem6.Location = New System.Drawing.Point(190, 154)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(206, 24)
        Me.LayoutControlItem6.Text = "Primary Dealer:"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(133, 13)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.ButtonEdit1
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 154)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(190, 24)
        Me.LayoutControlItem5.Text = "Primary Sale:"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(133, 13)
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.lblCompletedOn
        Me.LayoutControlItem14.Location = New System.Drawing.Point(190, 120)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(206, 17)
        Me.LayoutControlItem14.Text = "Completed On:"
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(133, 13)
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.lblCompletedBy
        Me.LayoutControlItem15.Location = New System.Drawing.Point(190, 137)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(206, 17)
        Me.LayoutControlItem15.Text = "Completed By:"
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(133, 13)
        '
        'pnlSaleLink
        '
        Me.pnlSaleLink.Controls.Add(Me.FlyoutPanelControl1)
        Me.pnlSaleLink.Location = New System.Drawing.Point(600, 250)
        Me.pnlSaleLink.Name = "pnlSaleLink"
        Me.pnlSaleLink.OwnerControl = Me.btnsSaleLink
        Me.pnlSaleLink.Size = New System.Drawing.Size(89, 51)
        Me.pnlSaleLink.TabIndex = 86
        '
        'FlyoutPanelControl1
        '
        Me.FlyoutPanelControl1.Controls.Add(Me.btnsLinkAccept)
        Me.FlyoutPanelControl1.Controls.Add(Me.txtLinkSale)
        Me.FlyoutPanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlyoutPanelControl1.FlyoutPanel = Me.pnlSaleLink
        Me.FlyoutPanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.FlyoutPanelControl1.Name = "FlyoutPanelControl1"
        Me.FlyoutPanelControl1.Size = New System.Drawing.Size(89, 51)
        Me.FlyoutPanelControl1.TabIndex = 0
        '
        'btnsLinkAccept
        '
        Me.btnsLinkAccept.ButtonInterval = 4
        WindowsUIButtonImageOptions9.Image = CType(resources.GetObject("WindowsUIButtonImageOptions5.Image"), System.Drawing.Image)
        WindowsUIButtonImageOptions10.Image = CType(resources.GetObject("WindowsUIButtonImageOptions6.Image"), System.Drawing.Image)
        Me.btnsLinkAccept.Buttons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraBars.Docking2010.WindowsUIButton("Pin", True, WindowsUIButtonImageOptions8, DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton, "Don't close form when adding sale (allow to add mulitple sales quickly)", -1, True, Nothing, True, False, True, Nothing, -1, False), New DevExpress.XtraBars.Docking2010.WindowsUISeparator(), New DevExpress.XtraBars.Docking2010.WindowsUIButton("OK", False, WindowsUIButtonImageOptions9, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1, False), New DevExpress.XtraBars.Docking2010.WindowsUIButton("Close", False, WindowsUIButtonImageOptions10, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1, False)})
        Me.btnsLinkAccept.ContentAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.btnsLinkAccept.EnableImageTransparency = True
        Me.btnsLinkAccept.Location = New System.Drawing.Point(5, 29)
        Me.btnsLinkAccept.Name = "btnsLinkAccept"
        Me.btnsLinkAccept.Size = New System.Drawing.Size(79, 17)
        Me.btnsLinkAccept.TabIndex = 11
        Me.btnsLinkAccept.Text = "WindowsUIButtonPanel2"
        Me.btnsLinkAccept.UseButtonBackgroundImages = False
        '
        'txtLinkSale
        '
        Me.txtLinkSale.Location = New System.Drawing.Point(5, 3)
        Me.txtLinkSale.MenuManager = Me.baseBarManager
        Me.txtLinkSale.Name = "txtLinkSale"
        Me.txtLinkSale.Properties.NullValuePrompt = "<sale #>"
        Me.txtLinkSale.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtLinkSale.Size = New System.Drawing.Size(79, 20)
        Me.txtLinkSale.TabIndex = 0
        '
        'luElteraProjectManager
        '
        Me.luElteraProjectManager.Location = New System.Drawing.Point(148, 60)
        Me.luElteraProjectManager.MenuManager = Me.baseBarManager
        Me.luElteraProjectManager.Name = "luElteraProjectManager"
        Me.luElteraProjectManager.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luElteraProjectManager.Properties.NullText = ""
        Me.luElteraProjectManager.Size = New System.Drawing.Size(256, 20)
        Me.luElteraProjectManager.StyleController = Me.LayoutControl1
        Me.luElteraProjectManager.TabIndex = 87
        '
        'lciElteraProjectManager
        '
        Me.lciElteraProjectManager.Control = Me.luElteraProjectManager
        Me.lciElteraProjectManager.Location = New System.Drawing.Point(0, 48)
        Me.lciElteraProjectManager.Name = "lciElteraProjectManager"
        Me.lciElteraProjectManager.Size = New System.Drawing.Size(396, 24)
        Me.lciElteraProjectManager.Text = "Eltera Project Manager:"
        Me.lciElteraProjectManager.TextSize = New System.Drawing.Size(133, 13)
        '
        'luDealerContact
        '
        Me.luDealerContact.Location = New System.Drawing.Point(148, 84)
        Me.luDealerContact.MenuManager = Me.baseBarManager
        Me.luDealerContact.Name = "luDealerContact"
        Me.luDealerContact.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luDealerContact.Properties.NullText = ""
        Me.luDealerContact.Size = New System.Drawing.Size(256, 20)
        Me.luDealerContact.StyleController = Me.LayoutControl1
        Me.luDealerContact.TabIndex = 87
        '
        'lciDealerContact
        '
        Me.lciDealerContact.Control = Me.luDealerContact
        Me.lciDealerContact.Location = New System.Drawing.Point(0, 72)
        Me.lciDealerContact.Name = "lciDealerContact"
        Me.lciDealerContact.Size = New System.Drawing.Size(396, 24)
        Me.lciDealerContact.Text = "Dealer Contact:"
        Me.lciDealerContact.TextSize = New System.Drawing.Size(133, 13)
        '
        'frmProject
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(964, 476)
        Me.Controls.Add(Me.pnlSaleLink)
        Me.Controls.Add(Me.LayoutControl1)
        Me.HeaderDetailTitle = "Project"
        Me.LayoutControl = Me.LayoutControl1
        Me.Name = "frmProject"
        Me.Text = "Project"
        Me.TitlePrefix = "Project"
        Me.TitlePrefixShort = "Prj"
        Me.Controls.SetChildIndex(Me.LayoutControl1, 0)
        Me.Controls.SetChildIndex(Me.pnlSaleLink, 0)
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.chkIsCompleted.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteCommencement.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteCommencement.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteCompletionEta.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteCompletionEta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luAssignedTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlSaleLink, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSaleLink.ResumeLayout(False)
        CType(Me.FlyoutPanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanelControl1.ResumeLayout(False)
        CType(Me.txtLinkSale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luElteraProjectManager.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciElteraProjectManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luDealerContact.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDealerContact, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents txtTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TabbedControlGroup1 As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents luAssignedTo As xUi.BelnorexLookupEdit
    Friend WithEvents grdNote As BelnorexGridNoteList
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents BelnorexGridProjectTask1 As xUi.BelnorexGridItemValue
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents gcSales As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvSales As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colSaleID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSaleSite As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSaleDealer As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSaleType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSaleStatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSaleSiteAddress As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMaxim As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnsSaleLink As DevExpress.XtraBars.Docking2010.WindowsUIButtonPanel
    Friend WithEvents ButtonEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents pnlSaleLink As DevExpress.Utils.FlyoutPanel
    Friend WithEvents FlyoutPanelControl1 As DevExpress.Utils.FlyoutPanelControl
    Friend WithEvents txtLinkSale As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnsLinkAccept As DevExpress.XtraBars.Docking2010.WindowsUIButtonPanel
    Friend WithEvents ButtonEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CtlMain1 As BelnorexClientView
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblCompletedBy As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCompletedOn As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkIsCompleted As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents dteCommencement As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dteCompletionEta As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem15 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents BelnorexGridNote1 As BelnorexGridNoteList
    Friend WithEvents LayoutControlGroup6 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem16 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup5 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents gridSaleAttachment As BelnorexGridAttachment
    Friend WithEvents LayoutControlGroup7 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem17 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents colSaleGP As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents luDealerContact As xUi.BelnorexLookupEdit
    Friend WithEvents luElteraProjectManager As xUi.BelnorexLookupEdit
    Friend WithEvents lciElteraProjectManager As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciDealerContact As DevExpress.XtraLayout.LayoutControlItem
End Class
