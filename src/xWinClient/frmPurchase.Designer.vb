Namespace xWinClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPurchase
    Inherits Belnorex.xUi.BaseDetailForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim LabelControlAppearanceObject1 As DevExpress.XtraEditors.LabelControlAppearanceObject = New DevExpress.XtraEditors.LabelControlAppearanceObject()
        Dim LabelControlAppearanceObject2 As DevExpress.XtraEditors.LabelControlAppearanceObject = New DevExpress.XtraEditors.LabelControlAppearanceObject()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPurchase))
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.adrShip = New BelnorexAddress()
        Me.adrBill = New BelnorexAddress()
        Me.txtBillToPhone = New DevExpress.XtraEditors.TextEdit()
        Me.MainContactPhoneTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.txtEtaComment = New DevExpress.XtraEditors.TextEdit()
        Me.txtCreatedOn = New DevExpress.XtraEditors.TextEdit()
        Me.txtShipToPhone = New DevExpress.XtraEditors.TextEdit()
        Me.txtShipToContact = New DevExpress.XtraEditors.TextEdit()
        Me.txtShipToCompany = New DevExpress.XtraEditors.TextEdit()
        Me.txtBillToCompany = New DevExpress.XtraEditors.TextEdit()
        Me.txtBillToABN = New DevExpress.XtraEditors.TextEdit()
        Me.txtBillToEmail = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.txtBillToFax = New DevExpress.XtraEditors.TextEdit()
        Me.txtBillToContact = New DevExpress.XtraEditors.TextEdit()
        Me.BelnorexGridMaterial1 = New BelnorexGridMaterial()
        Me.luShipTo = New DevExpress.XtraEditors.LookUpEdit()
        Me.luStatus = New Belnorex.xUi.BelnorexLookupEdit()
        Me.luSupplier = New Belnorex.xUi.BelnorexLookupEdit()
        Me.luBillTo = New Belnorex.xUi.BelnorexLookupEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup7 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.BillToPhone = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem27 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup8 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem21 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem22 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup6 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlGroup9 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem24 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem23 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem25 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciEtaComment = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.luPaymentType = New DevExpress.XtraEditors.LookUpEdit()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.txtBillToPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainContactPhoneTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEtaComment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCreatedOn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShipToPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShipToContact.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShipToCompany.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBillToCompany.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBillToABN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBillToEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBillToFax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBillToContact.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luShipTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luSupplier.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luBillTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BillToPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEtaComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luPaymentType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomizationMenu = False
        Me.LayoutControl1.Controls.Add(Me.luPaymentType)
        Me.LayoutControl1.Controls.Add(Me.adrShip)
        Me.LayoutControl1.Controls.Add(Me.adrBill)
        Me.LayoutControl1.Controls.Add(Me.txtBillToPhone)
        Me.LayoutControl1.Controls.Add(Me.MainContactPhoneTextEdit)
        Me.LayoutControl1.Controls.Add(Me.txtEtaComment)
        Me.LayoutControl1.Controls.Add(Me.txtCreatedOn)
        Me.LayoutControl1.Controls.Add(Me.txtShipToPhone)
        Me.LayoutControl1.Controls.Add(Me.txtShipToContact)
        Me.LayoutControl1.Controls.Add(Me.txtShipToCompany)
        Me.LayoutControl1.Controls.Add(Me.txtBillToCompany)
        Me.LayoutControl1.Controls.Add(Me.txtBillToABN)
        Me.LayoutControl1.Controls.Add(Me.txtBillToEmail)
        Me.LayoutControl1.Controls.Add(Me.txtBillToFax)
        Me.LayoutControl1.Controls.Add(Me.txtBillToContact)
        Me.LayoutControl1.Controls.Add(Me.BelnorexGridMaterial1)
        Me.LayoutControl1.Controls.Add(Me.luShipTo)
        Me.LayoutControl1.Controls.Add(Me.luStatus)
        Me.LayoutControl1.Controls.Add(Me.luSupplier)
        Me.LayoutControl1.Controls.Add(Me.luBillTo)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 106)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(785, 630)
        Me.LayoutControl1.TabIndex = 85
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'adrShip
        '
        Me.adrShip.IsReadOnly = False
        Me.adrShip.LabelAppearance = LabelControlAppearanceObject1
        Me.adrShip.Location = New System.Drawing.Point(418, 185)
        Me.adrShip.Name = "adrShip"
        Me.adrShip.Size = New System.Drawing.Size(335, 77)
        Me.adrShip.TabIndex = 34
        Me.adrShip.Text = "Street Address:"
        '
        'adrBill
        '
        Me.adrBill.IsReadOnly = False
        Me.adrBill.LabelAppearance = LabelControlAppearanceObject2
        Me.adrBill.Location = New System.Drawing.Point(24, 185)
        Me.adrBill.Name = "adrBill"
        Me.adrBill.Size = New System.Drawing.Size(337, 77)
        Me.adrBill.TabIndex = 33
        Me.adrBill.Text = "Street Address:"
        '
        'txtBillToPhone
        '
        Me.txtBillToPhone.Location = New System.Drawing.Point(97, 311)
        Me.txtBillToPhone.MenuManager = Me.basebarManager
        Me.txtBillToPhone.Name = "txtBillToPhone"
        Me.txtBillToPhone.Size = New System.Drawing.Size(266, 20)
        Me.txtBillToPhone.StyleController = Me.LayoutControl1
        Me.txtBillToPhone.TabIndex = 32
        '
        'MainContactPhoneTextEdit
        '
        Me.MainContactPhoneTextEdit.Location = New System.Drawing.Point(97, 263)
        Me.MainContactPhoneTextEdit.MenuManager = Me.basebarManager
        Me.MainContactPhoneTextEdit.Name = "MainContactPhoneTextEdit"
        Me.MainContactPhoneTextEdit.Size = New System.Drawing.Size(266, 20)
        Me.MainContactPhoneTextEdit.StyleController = Me.LayoutControl1
        Me.MainContactPhoneTextEdit.TabIndex = 31
        '
        'txtEtaComment
        '
        Me.txtEtaComment.Location = New System.Drawing.Point(479, 68)
        Me.txtEtaComment.MenuManager = Me.basebarManager
        Me.txtEtaComment.Name = "txtEtaComment"
        Me.txtEtaComment.Size = New System.Drawing.Size(282, 20)
        Me.txtEtaComment.StyleController = Me.LayoutControl1
        Me.txtEtaComment.TabIndex = 29
        '
        'txtCreatedOn
        '
        Me.txtCreatedOn.Location = New System.Drawing.Point(479, 44)
        Me.txtCreatedOn.MenuManager = Me.basebarManager
        Me.txtCreatedOn.Name = "txtCreatedOn"
        Me.txtCreatedOn.Properties.DisplayFormat.FormatString = "dd/MM/yy HH:mm"
        Me.txtCreatedOn.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtCreatedOn.Size = New System.Drawing.Size(282, 20)
        Me.txtCreatedOn.StyleController = Me.LayoutControl1
        Me.txtCreatedOn.TabIndex = 28
        '
        'txtShipToPhone
        '
        Me.txtShipToPhone.Location = New System.Drawing.Point(491, 263)
        Me.txtShipToPhone.MenuManager = Me.basebarManager
        Me.txtShipToPhone.Name = "txtShipToPhone"
        Me.txtShipToPhone.Size = New System.Drawing.Size(253, 20)
        Me.txtShipToPhone.StyleController = Me.LayoutControl1
        Me.txtShipToPhone.TabIndex = 25
        '
        'txtShipToContact
        '
        Me.txtShipToContact.Location = New System.Drawing.Point(491, 239)
        Me.txtShipToContact.MenuManager = Me.basebarManager
        Me.txtShipToContact.Name = "txtShipToContact"
        Me.txtShipToContact.Size = New System.Drawing.Size(253, 20)
        Me.txtShipToContact.StyleController = Me.LayoutControl1
        Me.txtShipToContact.TabIndex = 24
        '
        'txtShipToCompany
        '
        Me.txtShipToCompany.Location = New System.Drawing.Point(491, 215)
        Me.txtShipToCompany.MenuManager = Me.basebarManager
        Me.txtShipToCompany.Name = "txtShipToCompany"
        Me.txtShipToCompany.Size = New System.Drawing.Size(253, 20)
        Me.txtShipToCompany.StyleController = Me.LayoutControl1
        Me.txtShipToCompany.TabIndex = 18
        '
        'txtBillToCompany
        '
        Me.txtBillToCompany.Location = New System.Drawing.Point(97, 215)
        Me.txtBillToCompany.MenuManager = Me.basebarManager
        Me.txtBillToCompany.Name = "txtBillToCompany"
        Me.txtBillToCompany.Size = New System.Drawing.Size(266, 20)
        Me.txtBillToCompany.StyleController = Me.LayoutControl1
        Me.txtBillToCompany.TabIndex = 17
        '
        'txtBillToABN
        '
        Me.txtBillToABN.Location = New System.Drawing.Point(97, 239)
        Me.txtBillToABN.MenuManager = Me.basebarManager
        Me.txtBillToABN.Name = "txtBillToABN"
        Me.txtBillToABN.Size = New System.Drawing.Size(266, 20)
        Me.txtBillToABN.StyleController = Me.LayoutControl1
        Me.txtBillToABN.TabIndex = 16
        '
        'txtBillToEmail
        '
        Me.txtBillToEmail.Location = New System.Drawing.Point(97, 359)
        Me.txtBillToEmail.MenuManager = Me.basebarManager
        Me.txtBillToEmail.Name = "txtBillToEmail"
        Me.txtBillToEmail.Size = New System.Drawing.Size(266, 20)
        Me.txtBillToEmail.StyleController = Me.LayoutControl1
        Me.txtBillToEmail.TabIndex = 15
        '
        'txtBillToFax
        '
        Me.txtBillToFax.Location = New System.Drawing.Point(97, 335)
        Me.txtBillToFax.MenuManager = Me.basebarManager
        Me.txtBillToFax.Name = "txtBillToFax"
        Me.txtBillToFax.Size = New System.Drawing.Size(266, 20)
        Me.txtBillToFax.StyleController = Me.LayoutControl1
        Me.txtBillToFax.TabIndex = 14
        '
        'txtBillToContact
        '
        Me.txtBillToContact.Location = New System.Drawing.Point(97, 287)
        Me.txtBillToContact.MenuManager = Me.basebarManager
        Me.txtBillToContact.Name = "txtBillToContact"
        Me.txtBillToContact.Size = New System.Drawing.Size(266, 20)
        Me.txtBillToContact.StyleController = Me.LayoutControl1
        Me.txtBillToContact.TabIndex = 12
        '
        'BelnorexGridMaterial1
        '
        Me.BelnorexGridMaterial1.Collection = Nothing
        Me.BelnorexGridMaterial1.IsReadOnly = False
        Me.BelnorexGridMaterial1.Location = New System.Drawing.Point(12, 273)
        Me.BelnorexGridMaterial1.Mode = BelnorexGridMaterial.GridMaterialModeEnum.Purchase
        Me.BelnorexGridMaterial1.Name = "BelnorexGridMaterial1"
        Me.BelnorexGridMaterial1.NewMaterial = Nothing
        Me.BelnorexGridMaterial1.Size = New System.Drawing.Size(761, 345)
        Me.BelnorexGridMaterial1.TabIndex = 4
        '
        'luShipTo
        '
        Me.luShipTo.Location = New System.Drawing.Point(491, 161)
        Me.luShipTo.MenuManager = Me.basebarManager
        Me.luShipTo.Name = "luShipTo"
        Me.luShipTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luShipTo.Properties.NullText = ""
        Me.luShipTo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.luShipTo.Size = New System.Drawing.Size(270, 20)
        Me.luShipTo.StyleController = Me.LayoutControl1
        ToolTipTitleItem1.Text = "Ship To Dealer"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Select the ship to dealer for this purchase order."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.luShipTo.SuperTip = SuperToolTip1
        Me.luShipTo.TabIndex = 5
        '
        'luStatus
        '
        Me.luStatus.Location = New System.Drawing.Point(97, 44)
        Me.luStatus.MenuManager = Me.basebarManager
        Me.luStatus.Name = "luStatus"
        Me.luStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luStatus.Properties.NullText = ""
        Me.luStatus.Size = New System.Drawing.Size(286, 20)
        Me.luStatus.StyleController = Me.LayoutControl1
        ToolTipTitleItem2.Text = "Purchase Order Status"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Here you can select what the state is of the purchase order. This could be Entered, Sent, Received"
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.luStatus.SuperTip = SuperToolTip2
        Me.luStatus.TabIndex = 27
        '
        'luSupplier
        '
        Me.luSupplier.Location = New System.Drawing.Point(97, 68)
        Me.luSupplier.MenuManager = Me.basebarManager
        Me.luSupplier.Name = "luSupplier"
        Me.luSupplier.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luSupplier.Properties.NullText = ""
        Me.luSupplier.Size = New System.Drawing.Size(286, 20)
        Me.luSupplier.StyleController = Me.LayoutControl1
        ToolTipTitleItem3.Text = "Supplier"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Type the supplier and select from the dropdown list."
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.luSupplier.SuperTip = SuperToolTip3
        Me.luSupplier.TabIndex = 26
        '
        'luBillTo
        '
        Me.luBillTo.Location = New System.Drawing.Point(97, 161)
        Me.luBillTo.MenuManager = Me.basebarManager
        Me.luBillTo.Name = "luBillTo"
        Me.luBillTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luBillTo.Properties.NullText = ""
        Me.luBillTo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.luBillTo.Size = New System.Drawing.Size(274, 20)
        Me.luBillTo.StyleController = Me.LayoutControl1
        ToolTipTitleItem4.Text = "Bill To Dealer"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Select the bill to dealer for this purchase order."
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.luBillTo.SuperTip = SuperToolTip4
        Me.luBillTo.TabIndex = 6
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlGroup2, Me.LayoutControlGroup5, Me.EmptySpaceItem1, Me.LayoutControlGroup9})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(785, 630)
        Me.LayoutControlGroup1.Text = "LayoutControlGroup1"
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.BelnorexGridMaterial1
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 245)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(765, 365)
        Me.LayoutControlItem1.Text = "Order Items"
        Me.LayoutControlItem1.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(69, 13)
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.CustomizationFormText = "Bill To:"
        Me.LayoutControlGroup2.ExpandButtonLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.LayoutControlGroup2.ExpandButtonVisible = True
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3, Me.LayoutControlGroup7, Me.LayoutControlGroup3})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 116)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(375, 129)
        Me.LayoutControlGroup2.Text = "Bill To:"
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.luBillTo
        Me.LayoutControlItem3.CustomizationFormText = "Dealer"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(351, 24)
        Me.LayoutControlItem3.Text = "Dealer"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(69, 13)
        '
        'LayoutControlGroup7
        '
        Me.LayoutControlGroup7.CustomizationFormText = "Details"
        Me.LayoutControlGroup7.ExpandButtonLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.LayoutControlGroup7.ExpandButtonVisible = True
        Me.LayoutControlGroup7.Expanded = False
        Me.LayoutControlGroup7.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem14, Me.LayoutControlItem13, Me.LayoutControlGroup4, Me.LayoutControlItem27})
        Me.LayoutControlGroup7.Location = New System.Drawing.Point(0, 54)
        Me.LayoutControlGroup7.Name = "LayoutControlGroup7"
        Me.LayoutControlGroup7.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.LayoutControlGroup7.Size = New System.Drawing.Size(351, 30)
        Me.LayoutControlGroup7.Text = "Details"
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.txtBillToCompany
        Me.LayoutControlItem14.CustomizationFormText = "Company"
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(343, 24)
        Me.LayoutControlItem14.Text = "Company"
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(69, 13)
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.txtBillToABN
        Me.LayoutControlItem13.CustomizationFormText = "ABN"
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(343, 24)
        Me.LayoutControlItem13.Text = "ABN"
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(69, 13)
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.CustomizationFormText = "Contact Details"
        Me.LayoutControlGroup4.ExpandButtonLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.LayoutControlGroup4.ExpandButtonVisible = True
        Me.LayoutControlGroup4.Expanded = False
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem9, Me.LayoutControlItem11, Me.LayoutControlItem12, Me.BillToPhone})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(343, 30)
        Me.LayoutControlGroup4.Text = "Contact Details"
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.txtBillToContact
        Me.LayoutControlItem9.CustomizationFormText = "Name"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(343, 24)
        Me.LayoutControlItem9.Text = "Name"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(69, 13)
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.txtBillToFax
        Me.LayoutControlItem11.CustomizationFormText = "Fax"
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(343, 24)
        Me.LayoutControlItem11.Text = "Fax"
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(69, 13)
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.txtBillToEmail
        Me.LayoutControlItem12.CustomizationFormText = "Email:"
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(343, 24)
        Me.LayoutControlItem12.Text = "Email:"
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(69, 13)
        '
        'BillToPhone
        '
        Me.BillToPhone.Control = Me.txtBillToPhone
        Me.BillToPhone.CustomizationFormText = "Phone:"
        Me.BillToPhone.Location = New System.Drawing.Point(0, 24)
        Me.BillToPhone.Name = "BillToPhone"
        Me.BillToPhone.Size = New System.Drawing.Size(343, 24)
        Me.BillToPhone.Text = "Phone:"
        Me.BillToPhone.TextSize = New System.Drawing.Size(69, 13)
        '
        'LayoutControlItem27
        '
        Me.LayoutControlItem27.Control = Me.MainContactPhoneTextEdit
        Me.LayoutControlItem27.CustomizationFormText = "Purchasing Phone:"
        Me.LayoutControlItem27.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem27.Name = "LayoutControlItem27"
        Me.LayoutControlItem27.Size = New System.Drawing.Size(343, 24)
        Me.LayoutControlItem27.Text = "Main Phone:"
        Me.LayoutControlItem27.TextSize = New System.Drawing.Size(69, 13)
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.CustomizationFormText = "Address"
        Me.LayoutControlGroup3.ExpandButtonLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.LayoutControlGroup3.ExpandButtonVisible = True
        Me.LayoutControlGroup3.Expanded = False
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(351, 30)
        Me.LayoutControlGroup3.Text = "Address"
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.adrBill
        Me.LayoutControlItem4.CustomizationFormText = "LayoutControlItem4"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(341, 81)
        Me.LayoutControlItem4.Text = "LayoutControlItem4"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextToControlDistance = 0
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlGroup5
        '
        Me.LayoutControlGroup5.CustomizationFormText = "Ship To:"
        Me.LayoutControlGroup5.ExpandButtonLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.LayoutControlGroup5.ExpandButtonVisible = True
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2, Me.LayoutControlGroup8, Me.LayoutControlGroup6})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(394, 116)
        Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(371, 129)
        Me.LayoutControlGroup5.Text = "Ship To:"
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.luShipTo
        Me.LayoutControlItem2.CustomizationFormText = "Dealer"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(347, 24)
        Me.LayoutControlItem2.Text = "Dealer"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(69, 13)
        '
        'LayoutControlGroup8
        '
        Me.LayoutControlGroup8.CustomizationFormText = "Details"
        Me.LayoutControlGroup8.ExpandButtonLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.LayoutControlGroup8.ExpandButtonVisible = True
        Me.LayoutControlGroup8.Expanded = False
        Me.LayoutControlGroup8.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem15, Me.LayoutControlItem21, Me.LayoutControlItem22})
        Me.LayoutControlGroup8.Location = New System.Drawing.Point(0, 54)
        Me.LayoutControlGroup8.Name = "LayoutControlGroup8"
        Me.LayoutControlGroup8.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.LayoutControlGroup8.Size = New System.Drawing.Size(347, 30)
        Me.LayoutControlGroup8.Text = "Details"
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.txtShipToCompany
        Me.LayoutControlItem15.CustomizationFormText = "Company/To"
        Me.LayoutControlItem15.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(330, 24)
        Me.LayoutControlItem15.Text = "Company/To"
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(69, 13)
        '
        'LayoutControlItem21
        '
        Me.LayoutControlItem21.Control = Me.txtShipToContact
        Me.LayoutControlItem21.CustomizationFormText = "Contact"
        Me.LayoutControlItem21.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem21.Name = "LayoutControlItem21"
        Me.LayoutControlItem21.Size = New System.Drawing.Size(330, 24)
        Me.LayoutControlItem21.Text = "Contact"
        Me.LayoutControlItem21.TextSize = New System.Drawing.Size(69, 13)
        '
        'LayoutControlItem22
        '
        Me.LayoutControlItem22.Control = Me.txtShipToPhone
        Me.LayoutControlItem22.CustomizationFormText = "Phone"
        Me.LayoutControlItem22.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem22.Name = "LayoutControlItem22"
        Me.LayoutControlItem22.Size = New System.Drawing.Size(330, 24)
        Me.LayoutControlItem22.Text = "Phone"
        Me.LayoutControlItem22.TextSize = New System.Drawing.Size(69, 13)
        '
        'LayoutControlGroup6
        '
        Me.LayoutControlGroup6.CustomizationFormText = "Address"
        Me.LayoutControlGroup6.ExpandButtonLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.LayoutControlGroup6.ExpandButtonVisible = True
        Me.LayoutControlGroup6.Expanded = False
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem5})
        Me.LayoutControlGroup6.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlGroup6.Name = "LayoutControlGroup6"
        Me.LayoutControlGroup6.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(347, 30)
        Me.LayoutControlGroup6.Text = "Address"
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.adrShip
        Me.LayoutControlItem5.CustomizationFormText = "LayoutControlItem5"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(339, 81)
        Me.LayoutControlItem5.Text = "LayoutControlItem5"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextToControlDistance = 0
        Me.LayoutControlItem5.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(375, 116)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(19, 129)
        Me.EmptySpaceItem1.Text = "EmptySpaceItem1"
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup9
        '
        Me.LayoutControlGroup9.CustomizationFormText = "Purchase Order Status"
        Me.LayoutControlGroup9.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem24, Me.LayoutControlItem23, Me.LayoutControlItem25, Me.lciEtaComment, Me.EmptySpaceItem2, Me.LayoutControlItem6})
        Me.LayoutControlGroup9.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup9.Name = "LayoutControlGroup9"
        Me.LayoutControlGroup9.Size = New System.Drawing.Size(765, 116)
        Me.LayoutControlGroup9.Text = "Purchase Order Details"
        '
        'LayoutControlItem24
        '
        Me.LayoutControlItem24.Control = Me.luStatus
        Me.LayoutControlItem24.CustomizationFormText = "Status"
        Me.LayoutControlItem24.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem24.Name = "LayoutControlItem24"
        Me.LayoutControlItem24.Size = New System.Drawing.Size(363, 24)
        Me.LayoutControlItem24.Text = "Status"
        Me.LayoutControlItem24.TextSize = New System.Drawing.Size(69, 13)
        '
        'LayoutControlItem23
        '
        Me.LayoutControlItem23.Control = Me.luSupplier
        Me.LayoutControlItem23.CustomizationFormText = "Supplier"
        Me.LayoutControlItem23.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem23.Name = "LayoutControlItem23"
        Me.LayoutControlItem23.Size = New System.Drawing.Size(363, 48)
        Me.LayoutControlItem23.Text = "Supplier"
        Me.LayoutControlItem23.TextSize = New System.Drawing.Size(69, 13)
        '
        'LayoutControlItem25
        '
        Me.LayoutControlItem25.Control = Me.txtCreatedOn
        Me.LayoutControlItem25.CustomizationFormText = "Created"
        Me.LayoutControlItem25.Location = New System.Drawing.Point(382, 0)
        Me.LayoutControlItem25.Name = "LayoutControlItem25"
        Me.LayoutControlItem25.Size = New System.Drawing.Size(359, 24)
        Me.LayoutControlItem25.Text = "Created"
        Me.LayoutControlItem25.TextSize = New System.Drawing.Size(69, 13)
        '
        'lciEtaComment
        '
        Me.lciEtaComment.Control = Me.txtEtaComment
        Me.lciEtaComment.CustomizationFormText = "ETA Comment"
        Me.lciEtaComment.Location = New System.Drawing.Point(382, 24)
        Me.lciEtaComment.Name = "lciEtaComment"
        Me.lciEtaComment.Size = New System.Drawing.Size(359, 24)
        Me.lciEtaComment.Text = "ETA Comment"
        Me.lciEtaComment.TextSize = New System.Drawing.Size(69, 13)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.CustomizationFormText = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(363, 0)
        Me.EmptySpaceItem2.MaxSize = New System.Drawing.Size(19, 0)
        Me.EmptySpaceItem2.MinSize = New System.Drawing.Size(19, 10)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(19, 72)
        Me.EmptySpaceItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem2.Text = "EmptySpaceItem2"
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'luPaymentType
        '
        Me.luPaymentType.Location = New System.Drawing.Point(479, 92)
        Me.luPaymentType.MenuManager = Me.basebarManager
        Me.luPaymentType.Name = "luPaymentType"
        Me.luPaymentType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luPaymentType.Properties.NullText = ""
        Me.luPaymentType.Size = New System.Drawing.Size(282, 20)
        Me.luPaymentType.StyleController = Me.LayoutControl1
        Me.luPaymentType.TabIndex = 35
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.luPaymentType
        Me.LayoutControlItem6.CustomizationFormText = "Payment Type"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(382, 48)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(359, 24)
        Me.LayoutControlItem6.Text = "Payment Type"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(69, 13)
        '
        'frmPurchase
        '
        Me.ClientSize = New System.Drawing.Size(785, 736)
        Me.Controls.Add(Me.LayoutControl1)
        Me.HeaderColor = System.Drawing.Color.DarkOrange
        Me.HeaderTitle = "Purchase Order"
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LayoutControl = Me.LayoutControl1
        Me.Name = "frmPurchase"
        Me.Controls.SetChildIndex(Me.LayoutControl1, 0)
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.txtBillToPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainContactPhoneTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEtaComment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCreatedOn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShipToPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShipToContact.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShipToCompany.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBillToCompany.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBillToABN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBillToEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBillToFax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBillToContact.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luShipTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luSupplier.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luBillTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BillToPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciEtaComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luPaymentType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl

    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents BelnorexGridMaterial1 As BelnorexGridMaterial
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtBillToEmail As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents txtBillToFax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtBillToContact As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtBillToCompany As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtBillToABN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtShipToCompany As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlGroup5 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem15 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtShipToPhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtShipToContact As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlGroup6 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem21 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem22 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem23 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents luShipTo As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents txtCreatedOn As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlGroup7 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup8 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem24 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem25 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtEtaComment As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciEtaComment As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MainContactPhoneTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem27 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtBillToPhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BillToPhone As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup9 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents adrShip As BelnorexAddress
    Friend WithEvents adrBill As BelnorexAddress
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents luStatus As Belnorex.xUi.BelnorexLookupEdit
    Friend WithEvents luSupplier As Belnorex.xUi.BelnorexLookupEdit
    Friend WithEvents luBillTo As Belnorex.xUi.BelnorexLookupEdit
    Friend WithEvents luPaymentType As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
End Class
End Namespace
