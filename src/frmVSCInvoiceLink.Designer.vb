<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVSCInvoiceLink
    Inherits Belnorex.xUi.BaseForm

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
        Me.components = New System.ComponentModel.Container()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.lcMain = New DevExpress.XtraLayout.LayoutControl()
        Me.btnSearchClients = New DevExpress.XtraEditors.SimpleButton()
        Me.btnLinkToNewSale = New DevExpress.XtraEditors.SimpleButton()
        Me.btnLinkToNewVendorService = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSearchIdentifiersSales = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSearchOrdersSale = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSearchIdentifiersService = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSearchOrdersServices = New DevExpress.XtraEditors.SimpleButton()
        Me.gridSale = New Belnorex.BelnorexGrid()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.txtMultiplier = New DevExpress.XtraEditors.TextEdit()
        Me.txtPaymentPercent = New DevExpress.XtraEditors.TextEdit()
        Me.txtQuantity = New DevExpress.XtraEditors.TextEdit()
        Me.txtBaseRem = New DevExpress.XtraEditors.TextEdit()
        Me.txtAmountPaid = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.gridVendorService = New Belnorex.BelnorexGrid()
        Me.txtProvisionDate = New DevExpress.XtraEditors.TextEdit()
        Me.txtSubmissionDate = New DevExpress.XtraEditors.TextEdit()
        Me.txtOrderLineNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtOrderNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtServiceNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtProduct = New DevExpress.XtraEditors.TextEdit()
        Me.txtCustomer = New DevExpress.XtraEditors.TextEdit()
        Me.txtItemId = New DevExpress.XtraEditors.TextEdit()
        Me.txtInvoiceNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtAssignedDealer = New DevExpress.XtraEditors.ButtonEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciTxtInvoiceNumber = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTxtAssignedDealer = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTxtCustomer = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTxtItemId = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciTxtQuantity = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTxtBaseRem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTxtPaymentPercent = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTxtMultiplier = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTxtAmountPaid = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup6 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciTxtProvisionDate = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTxtSubmissionDate = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTxtOrderLineNumber = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTxtOrderNumber = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTxtServiceNumber = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTxtProduct = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTextEdit1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgSales = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgVendorCommissions = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciGridVendorCommission = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgLink = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlGroup7 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup8 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.txtComment = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.lcMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.lcMain.SuspendLayout()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMultiplier.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPaymentPercent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuantity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBaseRem.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAmountPaid.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProvisionDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubmissionDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOrderLineNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOrderNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtServiceNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProduct.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtItemId.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAssignedDealer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTxtInvoiceNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTxtAssignedDealer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTxtCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTxtItemId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTxtQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTxtBaseRem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTxtPaymentPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTxtMultiplier, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTxtAmountPaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTxtProvisionDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTxtSubmissionDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTxtOrderLineNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTxtOrderNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTxtServiceNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTxtProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgVendorCommissions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciGridVendorCommission, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgLink, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lcMain
        '
        Me.lcMain.Controls.Add(Me.txtComment)
        Me.lcMain.Controls.Add(Me.LabelControl1)
        Me.lcMain.Controls.Add(Me.btnSearchClients)
        Me.lcMain.Controls.Add(Me.btnLinkToNewSale)
        Me.lcMain.Controls.Add(Me.btnLinkToNewVendorService)
        Me.lcMain.Controls.Add(Me.btnSearchIdentifiersSales)
        Me.lcMain.Controls.Add(Me.btnSearchOrdersSale)
        Me.lcMain.Controls.Add(Me.btnSearchIdentifiersService)
        Me.lcMain.Controls.Add(Me.btnSearchOrdersServices)
        Me.lcMain.Controls.Add(Me.gridSale)
        Me.lcMain.Controls.Add(Me.txtMultiplier)
        Me.lcMain.Controls.Add(Me.txtPaymentPercent)
        Me.lcMain.Controls.Add(Me.txtQuantity)
        Me.lcMain.Controls.Add(Me.txtBaseRem)
        Me.lcMain.Controls.Add(Me.txtAmountPaid)
        Me.lcMain.Controls.Add(Me.TextEdit1)
        Me.lcMain.Controls.Add(Me.gridVendorService)
        Me.lcMain.Controls.Add(Me.txtProvisionDate)
        Me.lcMain.Controls.Add(Me.txtSubmissionDate)
        Me.lcMain.Controls.Add(Me.txtOrderLineNumber)
        Me.lcMain.Controls.Add(Me.txtOrderNumber)
        Me.lcMain.Controls.Add(Me.txtServiceNumber)
        Me.lcMain.Controls.Add(Me.txtProduct)
        Me.lcMain.Controls.Add(Me.txtCustomer)
        Me.lcMain.Controls.Add(Me.txtItemId)
        Me.lcMain.Controls.Add(Me.txtInvoiceNumber)
        Me.lcMain.Controls.Add(Me.txtAssignedDealer)
        Me.lcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lcMain.Location = New System.Drawing.Point(0, 0)
        Me.lcMain.Name = "lcMain"
        Me.lcMain.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(2858, 630, 650, 400)
        Me.lcMain.Root = Me.LayoutControlGroup1
        Me.lcMain.Size = New System.Drawing.Size(1636, 1118)
        Me.lcMain.TabIndex = 0
        Me.lcMain.Text = "LayoutControl1"
        '
        'btnSearchClients
        '
        Me.btnSearchClients.AutoWidthInLayoutControl = True
        Me.btnSearchClients.Location = New System.Drawing.Point(792, 450)
        Me.btnSearchClients.Name = "btnSearchClients"
        Me.btnSearchClients.Size = New System.Drawing.Size(136, 22)
        Me.btnSearchClients.StyleController = Me.lcMain
        Me.btnSearchClients.TabIndex = 25
        Me.btnSearchClients.Text = "2.3 Search Client for Sales"
        '
        'btnLinkToNewSale
        '
        Me.btnLinkToNewSale.AutoWidthInLayoutControl = True
        Me.btnLinkToNewSale.Location = New System.Drawing.Point(1113, 450)
        Me.btnLinkToNewSale.Name = "btnLinkToNewSale"
        Me.btnLinkToNewSale.Size = New System.Drawing.Size(89, 22)
        Me.btnLinkToNewSale.StyleController = Me.lcMain
        Me.btnLinkToNewSale.TabIndex = 24
        Me.btnLinkToNewSale.Text = "Link To New Sale"
        '
        'btnLinkToNewVendorService
        '
        Me.btnLinkToNewVendorService.AutoWidthInLayoutControl = True
        Me.btnLinkToNewVendorService.Location = New System.Drawing.Point(956, 450)
        Me.btnLinkToNewVendorService.Name = "btnLinkToNewVendorService"
        Me.btnLinkToNewVendorService.Size = New System.Drawing.Size(139, 22)
        Me.btnLinkToNewVendorService.StyleController = Me.lcMain
        Me.btnLinkToNewVendorService.TabIndex = 23
        Me.btnLinkToNewVendorService.Text = "Link to New Vendor Service"
        '
        'btnSearchIdentifiersSales
        '
        Me.btnSearchIdentifiersSales.AutoWidthInLayoutControl = True
        Me.btnSearchIdentifiersSales.Location = New System.Drawing.Point(484, 450)
        Me.btnSearchIdentifiersSales.Name = "btnSearchIdentifiersSales"
        Me.btnSearchIdentifiersSales.Size = New System.Drawing.Size(158, 22)
        Me.btnSearchIdentifiersSales.StyleController = Me.lcMain
        Me.btnSearchIdentifiersSales.TabIndex = 21
        Me.btnSearchIdentifiersSales.Text = "2.1 Search Identifiers for Sales"
        '
        'btnSearchOrdersSale
        '
        Me.btnSearchOrdersSale.AutoWidthInLayoutControl = True
        Me.btnSearchOrdersSale.Location = New System.Drawing.Point(646, 450)
        Me.btnSearchOrdersSale.Name = "btnSearchOrdersSale"
        Me.btnSearchOrdersSale.Size = New System.Drawing.Size(142, 22)
        Me.btnSearchOrdersSale.StyleController = Me.lcMain
        Me.btnSearchOrdersSale.TabIndex = 20
        Me.btnSearchOrdersSale.Text = "2.2 Search Orders for Sales"
        '
        'btnSearchIdentifiersService
        '
        Me.btnSearchIdentifiersService.AutoWidthInLayoutControl = True
        Me.btnSearchIdentifiersService.Location = New System.Drawing.Point(48, 450)
        Me.btnSearchIdentifiersService.Name = "btnSearchIdentifiersService"
        Me.btnSearchIdentifiersService.Size = New System.Drawing.Size(210, 22)
        Me.btnSearchIdentifiersService.StyleController = Me.lcMain
        Me.btnSearchIdentifiersService.TabIndex = 19
        Me.btnSearchIdentifiersService.Text = "1.1 Search Identifiers for Vendor Services"
        '
        'btnSearchOrdersServices
        '
        Me.btnSearchOrdersServices.AutoWidthInLayoutControl = True
        Me.btnSearchOrdersServices.Location = New System.Drawing.Point(262, 450)
        Me.btnSearchOrdersServices.Name = "btnSearchOrdersServices"
        Me.btnSearchOrdersServices.Size = New System.Drawing.Size(194, 22)
        Me.btnSearchOrdersServices.StyleController = Me.lcMain
        Me.btnSearchOrdersServices.TabIndex = 18
        Me.btnSearchOrdersServices.Text = "1.2 Search Orders for Vendor Services"
        '
        'gridSale
        '
        Me.gridSale.BarManager = Me.BarManager1
        Me.gridSale.Collection = Nothing
        Me.gridSale.CustomisationKey = "frmVSCInvoiceLink-gridSale"
        Me.gridSale.DataType = Nothing
        Me.gridSale.IsReadOnly = False
        Me.gridSale.Location = New System.Drawing.Point(36, 976)
        Me.gridSale.MinimumSize = New System.Drawing.Size(0, 400)
        Me.gridSale.Name = "gridSale"
        Me.gridSale.Size = New System.Drawing.Size(1547, 400)
        Me.gridSale.TabIndex = 17
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.MaxItemId = 0
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1636, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 1118)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1636, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 1118)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1636, 0)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 1118)
        '
        'txtMultiplier
        '
        Me.txtMultiplier.Location = New System.Drawing.Point(920, 240)
        Me.txtMultiplier.Name = "txtMultiplier"
        Me.txtMultiplier.Properties.DisplayFormat.FormatString = "n2"
        Me.txtMultiplier.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtMultiplier.Properties.ReadOnly = True
        Me.txtMultiplier.Size = New System.Drawing.Size(663, 20)
        Me.txtMultiplier.StyleController = Me.lcMain
        Me.txtMultiplier.TabIndex = 12
        '
        'txtPaymentPercent
        '
        Me.txtPaymentPercent.Location = New System.Drawing.Point(920, 216)
        Me.txtPaymentPercent.Name = "txtPaymentPercent"
        Me.txtPaymentPercent.Properties.DisplayFormat.FormatString = "p0"
        Me.txtPaymentPercent.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtPaymentPercent.Properties.ReadOnly = True
        Me.txtPaymentPercent.Size = New System.Drawing.Size(663, 20)
        Me.txtPaymentPercent.StyleController = Me.lcMain
        Me.txtPaymentPercent.TabIndex = 12
        '
        'txtQuantity
        '
        Me.txtQuantity.Location = New System.Drawing.Point(920, 168)
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Properties.DisplayFormat.FormatString = "n0"
        Me.txtQuantity.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtQuantity.Properties.ReadOnly = True
        Me.txtQuantity.Size = New System.Drawing.Size(663, 20)
        Me.txtQuantity.StyleController = Me.lcMain
        Me.txtQuantity.TabIndex = 12
        '
        'txtBaseRem
        '
        Me.txtBaseRem.Location = New System.Drawing.Point(920, 192)
        Me.txtBaseRem.Name = "txtBaseRem"
        Me.txtBaseRem.Properties.DisplayFormat.FormatString = "c2"
        Me.txtBaseRem.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtBaseRem.Properties.ReadOnly = True
        Me.txtBaseRem.Size = New System.Drawing.Size(663, 20)
        Me.txtBaseRem.StyleController = Me.lcMain
        Me.txtBaseRem.TabIndex = 11
        '
        'txtAmountPaid
        '
        Me.txtAmountPaid.Location = New System.Drawing.Point(920, 264)
        Me.txtAmountPaid.Name = "txtAmountPaid"
        Me.txtAmountPaid.Properties.DisplayFormat.FormatString = "c2"
        Me.txtAmountPaid.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtAmountPaid.Properties.ReadOnly = True
        Me.txtAmountPaid.Size = New System.Drawing.Size(663, 20)
        Me.txtAmountPaid.StyleController = Me.lcMain
        Me.txtAmountPaid.TabIndex = 10
        '
        'TextEdit1
        '
        Me.TextEdit1.Location = New System.Drawing.Point(133, 168)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.ReadOnly = True
        Me.TextEdit1.Size = New System.Drawing.Size(662, 20)
        Me.TextEdit1.StyleController = Me.lcMain
        Me.TextEdit1.TabIndex = 9
        '
        'gridVendorService
        '
        Me.gridVendorService.BarManager = Me.BarManager1
        Me.gridVendorService.Collection = Nothing
        Me.gridVendorService.CustomisationKey = "frmVSCInvoiceLink-gridVendorCommission"
        Me.gridVendorService.DataType = Nothing
        Me.gridVendorService.IsReadOnly = False
        Me.gridVendorService.Location = New System.Drawing.Point(36, 530)
        Me.gridVendorService.MinimumSize = New System.Drawing.Size(0, 400)
        Me.gridVendorService.Name = "gridVendorService"
        Me.gridVendorService.Size = New System.Drawing.Size(1547, 400)
        Me.gridVendorService.TabIndex = 16
        '
        'txtProvisionDate
        '
        Me.txtProvisionDate.Location = New System.Drawing.Point(133, 312)
        Me.txtProvisionDate.Name = "txtProvisionDate"
        Me.txtProvisionDate.Properties.ReadOnly = True
        Me.txtProvisionDate.Size = New System.Drawing.Size(662, 20)
        Me.txtProvisionDate.StyleController = Me.lcMain
        Me.txtProvisionDate.TabIndex = 13
        '
        'txtSubmissionDate
        '
        Me.txtSubmissionDate.Location = New System.Drawing.Point(133, 288)
        Me.txtSubmissionDate.Name = "txtSubmissionDate"
        Me.txtSubmissionDate.Properties.ReadOnly = True
        Me.txtSubmissionDate.Size = New System.Drawing.Size(662, 20)
        Me.txtSubmissionDate.StyleController = Me.lcMain
        Me.txtSubmissionDate.TabIndex = 12
        '
        'txtOrderLineNumber
        '
        Me.txtOrderLineNumber.Location = New System.Drawing.Point(133, 264)
        Me.txtOrderLineNumber.Name = "txtOrderLineNumber"
        Me.txtOrderLineNumber.Properties.ReadOnly = True
        Me.txtOrderLineNumber.Size = New System.Drawing.Size(662, 20)
        Me.txtOrderLineNumber.StyleController = Me.lcMain
        Me.txtOrderLineNumber.TabIndex = 11
        '
        'txtOrderNumber
        '
        Me.txtOrderNumber.Location = New System.Drawing.Point(133, 240)
        Me.txtOrderNumber.Name = "txtOrderNumber"
        Me.txtOrderNumber.Properties.ReadOnly = True
        Me.txtOrderNumber.Size = New System.Drawing.Size(662, 20)
        Me.txtOrderNumber.StyleController = Me.lcMain
        Me.txtOrderNumber.TabIndex = 10
        '
        'txtServiceNumber
        '
        Me.txtServiceNumber.Location = New System.Drawing.Point(133, 216)
        Me.txtServiceNumber.Name = "txtServiceNumber"
        Me.txtServiceNumber.Properties.ReadOnly = True
        Me.txtServiceNumber.Size = New System.Drawing.Size(662, 20)
        Me.txtServiceNumber.StyleController = Me.lcMain
        Me.txtServiceNumber.TabIndex = 9
        '
        'txtProduct
        '
        Me.txtProduct.Location = New System.Drawing.Point(133, 192)
        Me.txtProduct.Name = "txtProduct"
        Me.txtProduct.Properties.ReadOnly = True
        Me.txtProduct.Size = New System.Drawing.Size(662, 20)
        Me.txtProduct.StyleController = Me.lcMain
        Me.txtProduct.TabIndex = 8
        '
        'txtCustomer
        '
        Me.txtCustomer.Location = New System.Drawing.Point(121, 90)
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.Properties.ReadOnly = True
        Me.txtCustomer.Size = New System.Drawing.Size(1474, 20)
        Me.txtCustomer.StyleController = Me.lcMain
        Me.txtCustomer.TabIndex = 7
        '
        'txtItemId
        '
        Me.txtItemId.Location = New System.Drawing.Point(908, 42)
        Me.txtItemId.Name = "txtItemId"
        Me.txtItemId.Properties.ReadOnly = True
        Me.txtItemId.Size = New System.Drawing.Size(687, 20)
        Me.txtItemId.StyleController = Me.lcMain
        Me.txtItemId.TabIndex = 5
        '
        'txtInvoiceNumber
        '
        Me.txtInvoiceNumber.Location = New System.Drawing.Point(121, 42)
        Me.txtInvoiceNumber.Name = "txtInvoiceNumber"
        Me.txtInvoiceNumber.Properties.ReadOnly = True
        Me.txtInvoiceNumber.Size = New System.Drawing.Size(686, 20)
        Me.txtInvoiceNumber.StyleController = Me.lcMain
        Me.txtInvoiceNumber.TabIndex = 4
        '
        'txtAssignedDealer
        '
        Me.txtAssignedDealer.Location = New System.Drawing.Point(121, 66)
        Me.txtAssignedDealer.Name = "txtAssignedDealer"
        Me.txtAssignedDealer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Change", -1, True, True, True, ButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtAssignedDealer.Properties.ReadOnly = True
        Me.txtAssignedDealer.Size = New System.Drawing.Size(1474, 20)
        Me.txtAssignedDealer.StyleController = Me.lcMain
        Me.txtAssignedDealer.TabIndex = 6
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem1, Me.LayoutControlGroup2, Me.LayoutControlGroup3})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1619, 1422)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 1392)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(1599, 10)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciTxtInvoiceNumber, Me.lciTxtAssignedDealer, Me.lciTxtCustomer, Me.lciTxtItemId, Me.LayoutControlGroup5, Me.LayoutControlGroup6, Me.LayoutControlItem10})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(1599, 348)
        Me.LayoutControlGroup2.Text = "Invoice Item Details:"
        '
        'lciTxtInvoiceNumber
        '
        Me.lciTxtInvoiceNumber.Control = Me.txtInvoiceNumber
        Me.lciTxtInvoiceNumber.Location = New System.Drawing.Point(0, 0)
        Me.lciTxtInvoiceNumber.Name = "lciTxtInvoiceNumber"
        Me.lciTxtInvoiceNumber.Size = New System.Drawing.Size(787, 24)
        Me.lciTxtInvoiceNumber.Text = "Invoice:"
        Me.lciTxtInvoiceNumber.TextSize = New System.Drawing.Size(94, 13)
        '
        'lciTxtAssignedDealer
        '
        Me.lciTxtAssignedDealer.Control = Me.txtAssignedDealer
        Me.lciTxtAssignedDealer.Location = New System.Drawing.Point(0, 24)
        Me.lciTxtAssignedDealer.Name = "lciTxtAssignedDealer"
        Me.lciTxtAssignedDealer.Size = New System.Drawing.Size(1575, 24)
        Me.lciTxtAssignedDealer.Text = "Assigned Dealer:"
        Me.lciTxtAssignedDealer.TextSize = New System.Drawing.Size(94, 13)
        '
        'lciTxtCustomer
        '
        Me.lciTxtCustomer.Control = Me.txtCustomer
        Me.lciTxtCustomer.Location = New System.Drawing.Point(0, 48)
        Me.lciTxtCustomer.Name = "lciTxtCustomer"
        Me.lciTxtCustomer.Size = New System.Drawing.Size(1575, 24)
        Me.lciTxtCustomer.Text = "Customer:"
        Me.lciTxtCustomer.TextSize = New System.Drawing.Size(94, 13)
        '
        'lciTxtItemId
        '
        Me.lciTxtItemId.Control = Me.txtItemId
        Me.lciTxtItemId.Location = New System.Drawing.Point(787, 0)
        Me.lciTxtItemId.Name = "lciTxtItemId"
        Me.lciTxtItemId.Size = New System.Drawing.Size(788, 24)
        Me.lciTxtItemId.Text = "Item ID:"
        Me.lciTxtItemId.TextSize = New System.Drawing.Size(94, 13)
        '
        'LayoutControlGroup5
        '
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciTxtQuantity, Me.lciTxtBaseRem, Me.lciTxtPaymentPercent, Me.lciTxtMultiplier, Me.lciTxtAmountPaid})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(787, 96)
        Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(788, 210)
        Me.LayoutControlGroup5.Text = "Payment"
        '
        'lciTxtQuantity
        '
        Me.lciTxtQuantity.Control = Me.txtQuantity
        Me.lciTxtQuantity.Location = New System.Drawing.Point(0, 0)
        Me.lciTxtQuantity.Name = "lciTxtQuantity"
        Me.lciTxtQuantity.Size = New System.Drawing.Size(764, 24)
        Me.lciTxtQuantity.Text = "Quantity"
        Me.lciTxtQuantity.TextSize = New System.Drawing.Size(94, 13)
        '
        'lciTxtBaseRem
        '
        Me.lciTxtBaseRem.Control = Me.txtBaseRem
        Me.lciTxtBaseRem.Location = New System.Drawing.Point(0, 24)
        Me.lciTxtBaseRem.Name = "lciTxtBaseRem"
        Me.lciTxtBaseRem.Size = New System.Drawing.Size(764, 24)
        Me.lciTxtBaseRem.Text = "Base Rem"
        Me.lciTxtBaseRem.TextSize = New System.Drawing.Size(94, 13)
        '
        'lciTxtPaymentPercent
        '
        Me.lciTxtPaymentPercent.Control = Me.txtPaymentPercent
        Me.lciTxtPaymentPercent.Location = New System.Drawing.Point(0, 48)
        Me.lciTxtPaymentPercent.Name = "lciTxtPaymentPercent"
        Me.lciTxtPaymentPercent.Size = New System.Drawing.Size(764, 24)
        Me.lciTxtPaymentPercent.Text = "Payment Percent"
        Me.lciTxtPaymentPercent.TextSize = New System.Drawing.Size(94, 13)
        '
        'lciTxtMultiplier
        '
        Me.lciTxtMultiplier.Control = Me.txtMultiplier
        Me.lciTxtMultiplier.Location = New System.Drawing.Point(0, 72)
        Me.lciTxtMultiplier.Name = "lciTxtMultiplier"
        Me.lciTxtMultiplier.Size = New System.Drawing.Size(764, 24)
        Me.lciTxtMultiplier.Text = "Mulitplier"
        Me.lciTxtMultiplier.TextSize = New System.Drawing.Size(94, 13)
        '
        'lciTxtAmountPaid
        '
        Me.lciTxtAmountPaid.Control = Me.txtAmountPaid
        Me.lciTxtAmountPaid.Location = New System.Drawing.Point(0, 96)
        Me.lciTxtAmountPaid.Name = "lciTxtAmountPaid"
        Me.lciTxtAmountPaid.Size = New System.Drawing.Size(764, 72)
        Me.lciTxtAmountPaid.Text = "Amount Paid:"
        Me.lciTxtAmountPaid.TextSize = New System.Drawing.Size(94, 13)
        '
        'LayoutControlGroup6
        '
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciTxtProvisionDate, Me.lciTxtSubmissionDate, Me.lciTxtOrderLineNumber, Me.lciTxtOrderNumber, Me.lciTxtServiceNumber, Me.lciTxtProduct, Me.lciTextEdit1})
        Me.LayoutControlGroup6.Location = New System.Drawing.Point(0, 96)
        Me.LayoutControlGroup6.Name = "LayoutControlGroup6"
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(787, 210)
        Me.LayoutControlGroup6.Text = "Service Details"
        '
        'lciTxtProvisionDate
        '
        Me.lciTxtProvisionDate.Control = Me.txtProvisionDate
        Me.lciTxtProvisionDate.Location = New System.Drawing.Point(0, 144)
        Me.lciTxtProvisionDate.Name = "lciTxtProvisionDate"
        Me.lciTxtProvisionDate.Size = New System.Drawing.Size(763, 24)
        Me.lciTxtProvisionDate.Text = "Provision Date:"
        Me.lciTxtProvisionDate.TextSize = New System.Drawing.Size(94, 13)
        '
        'lciTxtSubmissionDate
        '
        Me.lciTxtSubmissionDate.Control = Me.txtSubmissionDate
        Me.lciTxtSubmissionDate.Location = New System.Drawing.Point(0, 120)
        Me.lciTxtSubmissionDate.Name = "lciTxtSubmissionDate"
        Me.lciTxtSubmissionDate.Size = New System.Drawing.Size(763, 24)
        Me.lciTxtSubmissionDate.Text = "Submission Date:"
        Me.lciTxtSubmissionDate.TextSize = New System.Drawing.Size(94, 13)
        '
        'lciTxtOrderLineNumber
        '
        Me.lciTxtOrderLineNumber.Control = Me.txtOrderLineNumber
        Me.lciTxtOrderLineNumber.Location = New System.Drawing.Point(0, 96)
        Me.lciTxtOrderLineNumber.Name = "lciTxtOrderLineNumber"
        Me.lciTxtOrderLineNumber.Size = New System.Drawing.Size(763, 24)
        Me.lciTxtOrderLineNumber.Text = "Order Line Number:"
        Me.lciTxtOrderLineNumber.TextSize = New System.Drawing.Size(94, 13)
        '
        'lciTxtOrderNumber
        '
        Me.lciTxtOrderNumber.Control = Me.txtOrderNumber
        Me.lciTxtOrderNumber.Location = New System.Drawing.Point(0, 72)
        Me.lciTxtOrderNumber.Name = "lciTxtOrderNumber"
        Me.lciTxtOrderNumber.Size = New System.Drawing.Size(763, 24)
        Me.lciTxtOrderNumber.Text = "Order Number:"
        Me.lciTxtOrderNumber.TextSize = New System.Drawing.Size(94, 13)
        '
        'lciTxtServiceNumber
        '
        Me.lciTxtServiceNumber.Control = Me.txtServiceNumber
        Me.lciTxtServiceNumber.Location = New System.Drawing.Point(0, 48)
        Me.lciTxtServiceNumber.Name = "lciTxtServiceNumber"
        Me.lciTxtServiceNumber.Size = New System.Drawing.Size(763, 24)
        Me.lciTxtServiceNumber.Text = "Service Number:"
        Me.lciTxtServiceNumber.TextSize = New System.Drawing.Size(94, 13)
        '
        'lciTxtProduct
        '
        Me.lciTxtProduct.Control = Me.txtProduct
        Me.lciTxtProduct.Location = New System.Drawing.Point(0, 24)
        Me.lciTxtProduct.Name = "lciTxtProduct"
        Me.lciTxtProduct.Size = New System.Drawing.Size(763, 24)
        Me.lciTxtProduct.Text = "Product:"
        Me.lciTxtProduct.TextSize = New System.Drawing.Size(94, 13)
        '
        'lciTextEdit1
        '
        Me.lciTextEdit1.Control = Me.TextEdit1
        Me.lciTextEdit1.Location = New System.Drawing.Point(0, 0)
        Me.lciTextEdit1.Name = "lciTextEdit1"
        Me.lciTextEdit1.Size = New System.Drawing.Size(763, 24)
        Me.lciTextEdit1.Text = "Product Code:"
        Me.lciTextEdit1.TextSize = New System.Drawing.Size(94, 13)
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgSales, Me.lcgVendorCommissions, Me.LayoutControlGroup4})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 348)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(1599, 1044)
        Me.LayoutControlGroup3.Text = "Link To Sale"
        '
        'lcgSales
        '
        Me.lcgSales.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1})
        Me.lcgSales.Location = New System.Drawing.Point(0, 556)
        Me.lcgSales.Name = "lcgSales"
        Me.lcgSales.Size = New System.Drawing.Size(1575, 446)
        Me.lcgSales.Text = "Sales Results"
        Me.lcgSales.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.gridSale
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(1551, 404)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'lcgVendorCommissions
        '
        Me.lcgVendorCommissions.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciGridVendorCommission})
        Me.lcgVendorCommissions.Location = New System.Drawing.Point(0, 110)
        Me.lcgVendorCommissions.Name = "lcgVendorCommissions"
        Me.lcgVendorCommissions.Size = New System.Drawing.Size(1575, 446)
        Me.lcgVendorCommissions.Text = "Existing Vendor Service Results"
        Me.lcgVendorCommissions.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'lciGridVendorCommission
        '
        Me.lciGridVendorCommission.Control = Me.gridVendorService
        Me.lciGridVendorCommission.Location = New System.Drawing.Point(0, 0)
        Me.lciGridVendorCommission.Name = "lciGridVendorCommission"
        Me.lciGridVendorCommission.Size = New System.Drawing.Size(1551, 404)
        Me.lciGridVendorCommission.TextSize = New System.Drawing.Size(0, 0)
        Me.lciGridVendorCommission.TextVisible = False
        '
        'lcgLink
        '
        Me.lcgLink.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem6})
        Me.lcgLink.Location = New System.Drawing.Point(908, 0)
        Me.lcgLink.Name = "lcgLink"
        Me.lcgLink.Size = New System.Drawing.Size(274, 68)
        Me.lcgLink.Text = "Step 3"
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.btnLinkToNewSale
        Me.LayoutControlItem8.Location = New System.Drawing.Point(157, 0)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(93, 26)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.btnLinkToNewVendorService
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(143, 26)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem2, Me.LayoutControlGroup7, Me.LayoutControlGroup8, Me.lcgLink})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(1575, 110)
        Me.LayoutControlGroup4.Text = "Search for Existing Commission"
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.btnSearchOrdersServices
        Me.LayoutControlItem2.Location = New System.Drawing.Point(214, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(198, 26)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.btnSearchIdentifiersService
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(214, 26)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.btnSearchOrdersSale
        Me.LayoutControlItem4.Location = New System.Drawing.Point(162, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(146, 26)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.btnSearchIdentifiersSales
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(162, 26)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.btnSearchClients
        Me.LayoutControlItem9.Location = New System.Drawing.Point(308, 0)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(140, 26)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(1182, 0)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(369, 68)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup7
        '
        Me.LayoutControlGroup7.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2, Me.LayoutControlItem3})
        Me.LayoutControlGroup7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup7.Name = "LayoutControlGroup7"
        Me.LayoutControlGroup7.Size = New System.Drawing.Size(436, 68)
        Me.LayoutControlGroup7.Text = "Step 1"
        '
        'LayoutControlGroup8
        '
        Me.LayoutControlGroup8.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4, Me.LayoutControlItem9, Me.LayoutControlItem5})
        Me.LayoutControlGroup8.Location = New System.Drawing.Point(436, 0)
        Me.LayoutControlGroup8.Name = "LayoutControlGroup8"
        Me.LayoutControlGroup8.Size = New System.Drawing.Size(472, 68)
        Me.LayoutControlGroup8.Text = "Step 2"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(1099, 450)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(10, 13)
        Me.LabelControl1.StyleController = Me.lcMain
        Me.LabelControl1.TabIndex = 26
        Me.LabelControl1.Text = "or"
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.LabelControl1
        Me.LayoutControlItem6.ControlAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.LayoutControlItem6.Location = New System.Drawing.Point(143, 0)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(14, 26)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(121, 114)
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Properties.ReadOnly = True
        Me.txtComment.Size = New System.Drawing.Size(1474, 20)
        Me.txtComment.StyleController = Me.lcMain
        Me.txtComment.TabIndex = 10
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.txtComment
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(1575, 24)
        Me.LayoutControlItem10.Text = "Comment:"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(94, 13)
        '
        'frmVSCInvoiceLink
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1636, 1118)
        Me.Controls.Add(Me.lcMain)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "frmVSCInvoiceLink"
        Me.Text = "Link Invoice Item"
        CType(Me.lcMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.lcMain.ResumeLayout(False)
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMultiplier.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPaymentPercent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuantity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBaseRem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmountPaid.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProvisionDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubmissionDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOrderLineNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOrderNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtServiceNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProduct.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtItemId.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAssignedDealer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTxtInvoiceNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTxtAssignedDealer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTxtCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTxtItemId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTxtQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTxtBaseRem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTxtPaymentPercent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTxtMultiplier, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTxtAmountPaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTxtProvisionDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTxtSubmissionDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTxtOrderLineNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTxtOrderNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTxtServiceNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTxtProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgVendorCommissions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciGridVendorCommission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgLink, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lcMain As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents txtSubmissionDate As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtOrderLineNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtOrderNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtServiceNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtProduct As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCustomer As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtItemId As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtInvoiceNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciTxtInvoiceNumber As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents lciTxtItemId As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTxtAssignedDealer As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTxtCustomer As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTxtProduct As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTxtServiceNumber As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTxtOrderNumber As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTxtOrderLineNumber As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTxtSubmissionDate As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtProvisionDate As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciTxtProvisionDate As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents gridVendorService As Belnorex.BelnorexGrid
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents lciGridVendorCommission As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtMultiplier As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPaymentPercent As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtQuantity As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtBaseRem As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAmountPaid As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlGroup5 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciTxtQuantity As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTxtBaseRem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTxtPaymentPercent As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTxtMultiplier As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTxtAmountPaid As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup6 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciTextEdit1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtAssignedDealer As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents lcgVendorCommissions As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents gridSale As Belnorex.BelnorexGrid
    Friend WithEvents lcgSales As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnLinkToNewSale As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnLinkToNewVendorService As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSearchIdentifiersSales As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSearchOrdersSale As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSearchIdentifiersService As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSearchOrdersServices As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lcgLink As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnSearchClients As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtComment As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlGroup7 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup8 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
End Class
