<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPart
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
        Me.components = New System.ComponentModel.Container()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPart))
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.chkTax = New DevExpress.XtraEditors.CheckEdit()
        Me.chkMajorHardware = New DevExpress.XtraEditors.CheckEdit()
        Me.luSupplier = New DevExpress.XtraEditors.LookUpEdit()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblObsoleteTimestamp = New DevExpress.XtraEditors.LabelControl()
        Me.lblObsoleteBy = New DevExpress.XtraEditors.LabelControl()
        Me.lblObsoleteOn = New DevExpress.XtraEditors.LabelControl()
        Me.txtBarcode = New DevExpress.XtraEditors.ButtonEdit()
        Me.lstBarcode = New DevExpress.XtraEditors.ListBoxControl()
        Me.lstCategory = New BelnorexListEdit()
        Me.chkMobilePrepaid = New DevExpress.XtraEditors.CheckEdit()
        Me.chkMobilePhone = New DevExpress.XtraEditors.CheckEdit()
        Me.txtObsoleteComment = New DevExpress.XtraEditors.MemoEdit()
        Me.txtSupercededBy = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblSupercededByDescription = New DevExpress.XtraEditors.LabelControl()
        Me.txtDescription = New DevExpress.XtraEditors.TextEdit()
        Me.txtUnitCost = New DevExpress.XtraEditors.TextEdit()
        Me.txtUnitSell = New DevExpress.XtraEditors.TextEdit()
        Me.txtUnitRRP = New DevExpress.XtraEditors.TextEdit()
        Me.txtComment = New DevExpress.XtraEditors.MemoEdit()
        Me.txtCode = New DevExpress.XtraEditors.TextEdit()
        Me.chkObsolete = New DevExpress.XtraEditors.CheckEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciCode = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDescription = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lcgMobilePrepaid = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.tabCategory = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabBarcode = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabDetail = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciUnitCost = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciUnitSell = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciUnitRRP = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciMobilePhone = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciMobilePrepaid = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciObsolete = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgObsolete = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciObsoleteComment = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSupercededBy = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSupercededByDescription = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleSeparator1 = New DevExpress.XtraLayout.SimpleSeparator()
        Me.SimpleSeparator2 = New DevExpress.XtraLayout.SimpleSeparator()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem5 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.chkTax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMajorHardware.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luSupplier.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.txtBarcode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstBarcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMobilePrepaid.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMobilePhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtObsoleteComment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSupercededBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnitCost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnitSell.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnitRRP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkObsolete.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgMobilePrepaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabBarcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciUnitCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciUnitSell, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciUnitRRP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMobilePhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMobilePrepaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciObsolete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgObsolete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciObsoleteComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSupercededBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSupercededByDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleSeparator2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomizationMenu = False
        Me.LayoutControl1.Controls.Add(Me.chkTax)
        Me.LayoutControl1.Controls.Add(Me.chkMajorHardware)
        Me.LayoutControl1.Controls.Add(Me.luSupplier)
        Me.LayoutControl1.Controls.Add(Me.FlowLayoutPanel1)
        Me.LayoutControl1.Controls.Add(Me.txtBarcode)
        Me.LayoutControl1.Controls.Add(Me.lstBarcode)
        Me.LayoutControl1.Controls.Add(Me.lstCategory)
        Me.LayoutControl1.Controls.Add(Me.chkMobilePrepaid)
        Me.LayoutControl1.Controls.Add(Me.chkMobilePhone)
        Me.LayoutControl1.Controls.Add(Me.txtObsoleteComment)
        Me.LayoutControl1.Controls.Add(Me.txtSupercededBy)
        Me.LayoutControl1.Controls.Add(Me.lblSupercededByDescription)
        Me.LayoutControl1.Controls.Add(Me.txtDescription)
        Me.LayoutControl1.Controls.Add(Me.txtUnitCost)
        Me.LayoutControl1.Controls.Add(Me.txtUnitSell)
        Me.LayoutControl1.Controls.Add(Me.txtUnitRRP)
        Me.LayoutControl1.Controls.Add(Me.txtComment)
        Me.LayoutControl1.Controls.Add(Me.txtCode)
        Me.LayoutControl1.Controls.Add(Me.chkObsolete)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 106)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(677, 482)
        Me.LayoutControl1.TabIndex = 73
        '
        'chkTax
        '
        Me.chkTax.Location = New System.Drawing.Point(17, 33)
        Me.chkTax.MenuManager = Me.basebarManager
        Me.chkTax.Name = "chkTax"
        Me.chkTax.Properties.Caption = "Is Taxable"
        Me.chkTax.Size = New System.Drawing.Size(180, 19)
        Me.chkTax.StyleController = Me.LayoutControl1
        ToolTipTitleItem1.Text = "Is Taxable"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Tick this if tax (such as GST) is applied to the part."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.chkTax.SuperTip = SuperToolTip1
        Me.chkTax.TabIndex = 24
        '
        'chkMajorHardware
        '
        Me.chkMajorHardware.Location = New System.Drawing.Point(211, -39)
        Me.chkMajorHardware.MenuManager = Me.basebarManager
        Me.chkMajorHardware.Name = "chkMajorHardware"
        Me.chkMajorHardware.Properties.Caption = "Major Hardware"
        Me.chkMajorHardware.Size = New System.Drawing.Size(128, 19)
        Me.chkMajorHardware.StyleController = Me.LayoutControl1
        ToolTipTitleItem2.Appearance.Image = Global.Belnorex.Resources.Images.Info24
        ToolTipTitleItem2.Appearance.Options.UseImage = True
        ToolTipTitleItem2.Image = Global.Belnorex.Resources.Images.Info24
        ToolTipTitleItem2.Text = "Is this Major Hardware?"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Marking the part as major hardware allows for easy searching for 'main' equipment" &
    ", allowing you to filter out other minor components easily"
        ToolTipTitleItem3.LeftIndent = 6
        ToolTipTitleItem3.Text = "This is not a requirement"
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.Items.Add(ToolTipTitleItem3)
        Me.chkMajorHardware.SuperTip = SuperToolTip2
        Me.chkMajorHardware.TabIndex = 23
        '
        'luSupplier
        '
        Me.luSupplier.Location = New System.Drawing.Point(466, -122)
        Me.luSupplier.MenuManager = Me.basebarManager
        Me.luSupplier.Name = "luSupplier"
        Me.luSupplier.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.luSupplier.Properties.NullText = ""
        Me.luSupplier.Size = New System.Drawing.Size(182, 20)
        Me.luSupplier.StyleController = Me.LayoutControl1
        ToolTipTitleItem4.Text = "Preferred Supplier"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Select the preferred supplier for the part. This will be the supplier you purchas" &
    "e the part from most. "
        SuperToolTip3.Items.Add(ToolTipTitleItem4)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.luSupplier.SuperTip = SuperToolTip3
        Me.luSupplier.TabIndex = 22
        '
        'FlowLayoutPanel1
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.FlowLayoutPanel1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.FlowLayoutPanel1.Controls.Add(Me.lblObsoleteTimestamp)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblObsoleteBy)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblObsoleteOn)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(354, 81)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(288, 20)
        Me.FlowLayoutPanel1.TabIndex = 21
        '
        'lblObsoleteTimestamp
        '
        Me.lblObsoleteTimestamp.Location = New System.Drawing.Point(3, 3)
        Me.lblObsoleteTimestamp.Name = "lblObsoleteTimestamp"
        Me.lblObsoleteTimestamp.Size = New System.Drawing.Size(62, 13)
        Me.lblObsoleteTimestamp.TabIndex = 2
        Me.lblObsoleteTimestamp.Text = "Obsolete by:"
        '
        'lblObsoleteBy
        '
        Me.lblObsoleteBy.Location = New System.Drawing.Point(71, 3)
        Me.lblObsoleteBy.Name = "lblObsoleteBy"
        Me.lblObsoleteBy.Size = New System.Drawing.Size(66, 13)
        Me.lblObsoleteBy.TabIndex = 0
        Me.lblObsoleteBy.Text = "LabelControl1"
        '
        'lblObsoleteOn
        '
        Me.lblObsoleteOn.Location = New System.Drawing.Point(143, 3)
        Me.lblObsoleteOn.Name = "lblObsoleteOn"
        Me.lblObsoleteOn.Size = New System.Drawing.Size(66, 13)
        Me.lblObsoleteOn.TabIndex = 1
        Me.lblObsoleteOn.Text = "LabelControl2"
        '
        'txtBarcode
        '
        Me.txtBarcode.Location = New System.Drawing.Point(18, 390)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus, "Click to add new barcode", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close, "Cancel", -1, True, False, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.txtBarcode.Properties.ReadOnly = True
        Me.txtBarcode.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtBarcode.Size = New System.Drawing.Size(624, 20)
        Me.txtBarcode.StyleController = Me.LayoutControl1
        Me.txtBarcode.TabIndex = 20
        '
        'lstBarcode
        '
        Me.lstBarcode.Location = New System.Drawing.Point(18, 414)
        Me.lstBarcode.MinimumSize = New System.Drawing.Size(0, 50)
        Me.lstBarcode.Name = "lstBarcode"
        Me.lstBarcode.Size = New System.Drawing.Size(624, 50)
        Me.lstBarcode.StyleController = Me.LayoutControl1
        Me.lstBarcode.TabIndex = 19
        '
        'lstCategory
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.lstCategory, DevExpress.Utils.DefaultBoolean.[Default])
        Me.lstCategory.BaseCollection = Nothing
        Me.lstCategory.IsReadOnly = False
        Me.lstCategory.Location = New System.Drawing.Point(18, 150)
        Me.lstCategory.MinimumSize = New System.Drawing.Size(0, 120)
        Me.lstCategory.Name = "lstCategory"
        Me.lstCategory.SelectedCollection = Nothing
        Me.lstCategory.Size = New System.Drawing.Size(624, 120)
        ToolTipTitleItem5.Text = "Categories"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Categories can help with searching for compatible parts when putting together a q" &
    "uote. "
        SuperToolTip4.Items.Add(ToolTipTitleItem5)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.DefaultToolTipController1.SetSuperTip(Me.lstCategory, SuperToolTip4)
        Me.lstCategory.TabIndex = 18
        '
        'chkMobilePrepaid
        '
        Me.chkMobilePrepaid.EditValue = True
        Me.chkMobilePrepaid.Location = New System.Drawing.Point(216, 32)
        Me.chkMobilePrepaid.Name = "chkMobilePrepaid"
        Me.chkMobilePrepaid.Properties.Caption = "Is Prepaid"
        Me.chkMobilePrepaid.Size = New System.Drawing.Size(90, 19)
        Me.chkMobilePrepaid.StyleController = Me.LayoutControl1
        Me.chkMobilePrepaid.TabIndex = 17
        Me.chkMobilePrepaid.ToolTip = "If this is checked, then the mobile phone won't appear as a selection for any MRO" &
    "/Phone Plans"
        '
        'chkMobilePhone
        '
        Me.chkMobilePhone.Location = New System.Drawing.Point(216, 9)
        Me.chkMobilePhone.Name = "chkMobilePhone"
        Me.chkMobilePhone.Properties.Caption = "Is Mobile Phone"
        Me.chkMobilePhone.Size = New System.Drawing.Size(118, 19)
        Me.chkMobilePhone.StyleController = Me.LayoutControl1
        Me.chkMobilePhone.TabIndex = 16
        '
        'txtObsoleteComment
        '
        Me.txtObsoleteComment.Location = New System.Drawing.Point(354, 4)
        Me.txtObsoleteComment.MinimumSize = New System.Drawing.Size(0, 30)
        Me.txtObsoleteComment.Name = "txtObsoleteComment"
        Me.txtObsoleteComment.Size = New System.Drawing.Size(288, 30)
        Me.txtObsoleteComment.StyleController = Me.LayoutControl1
        ToolTipTitleItem6.Text = "Obsolete Comment"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "Type in a comment. This could be that the part is discontinued or if the part has " &
    "been replaced by another part."
        SuperToolTip5.Items.Add(ToolTipTitleItem6)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.txtObsoleteComment.SuperTip = SuperToolTip5
        Me.txtObsoleteComment.TabIndex = 13
        Me.txtObsoleteComment.ToolTip = "displayed to user when selecting this part"
        '
        'txtSupercededBy
        '
        Me.txtSupercededBy.EnterMoveNextControl = True
        Me.txtSupercededBy.Location = New System.Drawing.Point(449, 40)
        Me.txtSupercededBy.Name = "txtSupercededBy"
        Me.txtSupercededBy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtSupercededBy.Size = New System.Drawing.Size(193, 20)
        Me.txtSupercededBy.StyleController = Me.LayoutControl1
        ToolTipTitleItem7.Text = "Superceded By"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = resources.GetString("ToolTipItem6.Text")
        SuperToolTip6.Items.Add(ToolTipTitleItem7)
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.txtSupercededBy.SuperTip = SuperToolTip6
        Me.txtSupercededBy.TabIndex = 12
        Me.txtSupercededBy.Tag = "ignore"
        '
        'lblSupercededByDescription
        '
        Me.lblSupercededByDescription.AutoEllipsis = True
        Me.lblSupercededByDescription.Location = New System.Drawing.Point(449, 64)
        Me.lblSupercededByDescription.Name = "lblSupercededByDescription"
        Me.lblSupercededByDescription.Size = New System.Drawing.Size(68, 13)
        Me.lblSupercededByDescription.StyleController = Me.LayoutControl1
        Me.lblSupercededByDescription.TabIndex = 15
        Me.lblSupercededByDescription.Text = "<description>"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(107, -98)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(541, 20)
        Me.txtDescription.StyleController = Me.LayoutControl1
        ToolTipTitleItem8.Text = "Description"
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "Type in a basic description of the part."
        SuperToolTip7.Items.Add(ToolTipTitleItem8)
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.txtDescription.SuperTip = SuperToolTip7
        Me.txtDescription.TabIndex = 5
        '
        'txtUnitCost
        '
        Me.txtUnitCost.Location = New System.Drawing.Point(112, -39)
        Me.txtUnitCost.MaximumSize = New System.Drawing.Size(85, 0)
        Me.txtUnitCost.MinimumSize = New System.Drawing.Size(85, 0)
        Me.txtUnitCost.Name = "txtUnitCost"
        Me.txtUnitCost.Properties.Appearance.ForeColor = System.Drawing.Color.Brown
        Me.txtUnitCost.Properties.Appearance.Options.UseForeColor = True
        Me.txtUnitCost.Properties.DisplayFormat.FormatString = "c2"
        Me.txtUnitCost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtUnitCost.Properties.Mask.EditMask = "c2"
        Me.txtUnitCost.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtUnitCost.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtUnitCost.Size = New System.Drawing.Size(85, 20)
        Me.txtUnitCost.StyleController = Me.LayoutControl1
        Me.txtUnitCost.TabIndex = 6
        '
        'txtUnitSell
        '
        Me.txtUnitSell.Location = New System.Drawing.Point(112, -15)
        Me.txtUnitSell.MaximumSize = New System.Drawing.Size(85, 0)
        Me.txtUnitSell.MinimumSize = New System.Drawing.Size(85, 0)
        Me.txtUnitSell.Name = "txtUnitSell"
        Me.txtUnitSell.Properties.Appearance.ForeColor = System.Drawing.Color.DodgerBlue
        Me.txtUnitSell.Properties.Appearance.Options.UseForeColor = True
        Me.txtUnitSell.Properties.DisplayFormat.FormatString = "c2"
        Me.txtUnitSell.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtUnitSell.Properties.Mask.EditMask = "c2"
        Me.txtUnitSell.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtUnitSell.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtUnitSell.Size = New System.Drawing.Size(85, 20)
        Me.txtUnitSell.StyleController = Me.LayoutControl1
        Me.txtUnitSell.TabIndex = 7
        '
        'txtUnitRRP
        '
        Me.txtUnitRRP.Location = New System.Drawing.Point(112, 9)
        Me.txtUnitRRP.MaximumSize = New System.Drawing.Size(85, 0)
        Me.txtUnitRRP.MinimumSize = New System.Drawing.Size(85, 0)
        Me.txtUnitRRP.Name = "txtUnitRRP"
        Me.txtUnitRRP.Properties.Appearance.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtUnitRRP.Properties.Appearance.Options.UseForeColor = True
        Me.txtUnitRRP.Properties.DisplayFormat.FormatString = "c2"
        Me.txtUnitRRP.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtUnitRRP.Properties.Mask.EditMask = "c2"
        Me.txtUnitRRP.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtUnitRRP.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtUnitRRP.Size = New System.Drawing.Size(85, 20)
        Me.txtUnitRRP.StyleController = Me.LayoutControl1
        Me.txtUnitRRP.TabIndex = 8
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(18, 324)
        Me.txtComment.MinimumSize = New System.Drawing.Size(0, 30)
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(624, 30)
        Me.txtComment.StyleController = Me.LayoutControl1
        ToolTipTitleItem9.Text = "Important Notes"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Are displayed to user when part used in Job or Sale"
        SuperToolTip8.Items.Add(ToolTipTitleItem9)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.txtComment.SuperTip = SuperToolTip8
        Me.txtComment.TabIndex = 9
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(107, -122)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.txtCode.Size = New System.Drawing.Size(164, 20)
        Me.txtCode.StyleController = Me.LayoutControl1
        ToolTipTitleItem10.Text = "Code"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "Type in the code that will be used for the part."
        SuperToolTip9.Items.Add(ToolTipTitleItem10)
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.txtCode.SuperTip = SuperToolTip9
        Me.txtCode.TabIndex = 4
        '
        'chkObsolete
        '
        Me.chkObsolete.AutoSizeInLayoutControl = True
        Me.chkObsolete.Location = New System.Drawing.Point(348, -64)
        Me.chkObsolete.MaximumSize = New System.Drawing.Size(100, 0)
        Me.chkObsolete.MinimumSize = New System.Drawing.Size(100, 0)
        Me.chkObsolete.Name = "chkObsolete"
        Me.chkObsolete.Properties.Caption = "Is Obsolete?"
        Me.chkObsolete.Size = New System.Drawing.Size(100, 19)
        Me.chkObsolete.StyleController = Me.LayoutControl1
        ToolTipTitleItem11.Text = "Is Obsolete"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "Tick this to mark a part as obsolete."
        SuperToolTip10.Items.Add(ToolTipTitleItem11)
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.chkObsolete.SuperTip = SuperToolTip10
        Me.chkObsolete.TabIndex = 11
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "Root"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciCode, Me.lciDescription, Me.EmptySpaceItem1, Me.EmptySpaceItem3, Me.lcgMobilePrepaid, Me.tabCategory, Me.tabBarcode, Me.tabDetail, Me.LayoutControlItem6, Me.LayoutControlGroup2, Me.EmptySpaceItem4, Me.LayoutControlGroup3, Me.lciObsolete, Me.lcgObsolete, Me.EmptySpaceItem2, Me.EmptySpaceItem5})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, -134)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(660, 616)
        Me.LayoutControlGroup1.Text = "Root"
        Me.LayoutControlGroup1.TextVisible = False
        '
        'lciCode
        '
        Me.lciCode.Control = Me.txtCode
        Me.lciCode.CustomizationFormText = "LayoutControlItem1"
        Me.lciCode.Location = New System.Drawing.Point(0, 0)
        Me.lciCode.MaxSize = New System.Drawing.Size(263, 24)
        Me.lciCode.MinSize = New System.Drawing.Size(263, 24)
        Me.lciCode.Name = "lciCode"
        Me.lciCode.Size = New System.Drawing.Size(263, 24)
        Me.lciCode.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciCode.Text = "Code:"
        Me.lciCode.TextSize = New System.Drawing.Size(91, 13)
        '
        'lciDescription
        '
        Me.lciDescription.Control = Me.txtDescription
        Me.lciDescription.CustomizationFormText = "Description:"
        Me.lciDescription.Location = New System.Drawing.Point(0, 24)
        Me.lciDescription.Name = "lciDescription"
        Me.lciDescription.Size = New System.Drawing.Size(640, 24)
        Me.lciDescription.Text = "Description:"
        Me.lciDescription.TextSize = New System.Drawing.Size(91, 13)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(263, 0)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(96, 24)
        Me.EmptySpaceItem1.Text = "EmptySpaceItem1"
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.CustomizationFormText = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(0, 236)
        Me.EmptySpaceItem3.MaxSize = New System.Drawing.Size(0, 10)
        Me.EmptySpaceItem3.MinSize = New System.Drawing.Size(10, 10)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(640, 10)
        Me.EmptySpaceItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem3.Text = "EmptySpaceItem3"
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'lcgMobilePrepaid
        '
        Me.lcgMobilePrepaid.CustomizationFormText = "lcgMobilePrepaid"
        Me.lcgMobilePrepaid.GroupBordersVisible = False
        Me.lcgMobilePrepaid.Location = New System.Drawing.Point(0, 235)
        Me.lcgMobilePrepaid.Name = "lcgMobilePrepaid"
        Me.lcgMobilePrepaid.Size = New System.Drawing.Size(640, 1)
        Me.lcgMobilePrepaid.Text = "lcgMobilePrepaid"
        '
        'tabCategory
        '
        Me.tabCategory.CustomizationFormText = "Categories"
        Me.tabCategory.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1})
        Me.tabCategory.Location = New System.Drawing.Point(0, 246)
        Me.tabCategory.Name = "tabCategory"
        Me.tabCategory.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.tabCategory.Size = New System.Drawing.Size(640, 156)
        Me.tabCategory.Text = "Categories"
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.lstCategory
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(628, 124)
        Me.LayoutControlItem1.Text = "LayoutControlItem1"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextToControlDistance = 0
        Me.LayoutControlItem1.TextVisible = False
        '
        'tabBarcode
        '
        Me.tabBarcode.CustomizationFormText = "Barcodes"
        Me.tabBarcode.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2, Me.LayoutControlItem4})
        Me.tabBarcode.Location = New System.Drawing.Point(0, 486)
        Me.tabBarcode.Name = "tabBarcode"
        Me.tabBarcode.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.tabBarcode.Size = New System.Drawing.Size(640, 110)
        Me.tabBarcode.Text = "Barcodes"
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.lstBarcode
        Me.LayoutControlItem2.CustomizationFormText = "LayoutControlItem2"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(628, 54)
        Me.LayoutControlItem2.Text = "LayoutControlItem2"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextToControlDistance = 0
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.txtBarcode
        Me.LayoutControlItem4.CustomizationFormText = "Add Barcode:"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(628, 24)
        Me.LayoutControlItem4.Text = "Add Barcode:"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextToControlDistance = 0
        Me.LayoutControlItem4.TextVisible = False
        '
        'tabDetail
        '
        Me.tabDetail.CustomizationFormText = "Details"
        Me.tabDetail.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3})
        Me.tabDetail.Location = New System.Drawing.Point(0, 402)
        Me.tabDetail.Name = "tabDetail"
        Me.tabDetail.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.tabDetail.Size = New System.Drawing.Size(640, 84)
        Me.tabDetail.Text = "Details"
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.txtComment
        Me.LayoutControlItem3.CustomizationFormText = "LayoutControlItem3"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(628, 52)
        Me.LayoutControlItem3.Text = "Important Notes:"
        Me.LayoutControlItem3.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem3.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(83, 13)
        Me.LayoutControlItem3.TextToControlDistance = 5
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.luSupplier
        Me.LayoutControlItem6.CustomizationFormText = "Preferred Supplier:"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(359, 0)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(281, 24)
        Me.LayoutControlItem6.Text = "Preferred Supplier:"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(91, 13)
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.CustomizationFormText = "Pricing"
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciUnitCost, Me.lciUnitSell, Me.lciUnitRRP, Me.LayoutControlItem8})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 58)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(194, 125)
        Me.LayoutControlGroup2.Text = "Pricing"
        '
        'lciUnitCost
        '
        Me.lciUnitCost.Control = Me.txtUnitCost
        Me.lciUnitCost.CustomizationFormText = "Unit Cost:"
        Me.lciUnitCost.Location = New System.Drawing.Point(0, 0)
        Me.lciUnitCost.Name = "lciUnitCost"
        Me.lciUnitCost.Size = New System.Drawing.Size(184, 24)
        Me.lciUnitCost.Text = "Unit Cost:"
        Me.lciUnitCost.TextSize = New System.Drawing.Size(91, 13)
        '
        'lciUnitSell
        '
        Me.lciUnitSell.Control = Me.txtUnitSell
        Me.lciUnitSell.CustomizationFormText = "Unit Sell:"
        Me.lciUnitSell.Location = New System.Drawing.Point(0, 24)
        Me.lciUnitSell.Name = "lciUnitSell"
        Me.lciUnitSell.Size = New System.Drawing.Size(184, 24)
        Me.lciUnitSell.Text = "Unit Sell:"
        Me.lciUnitSell.TextSize = New System.Drawing.Size(91, 13)
        '
        'lciUnitRRP
        '
        Me.lciUnitRRP.Control = Me.txtUnitRRP
        Me.lciUnitRRP.CustomizationFormText = "Unit RRP:"
        Me.lciUnitRRP.Location = New System.Drawing.Point(0, 48)
        Me.lciUnitRRP.Name = "lciUnitRRP"
        Me.lciUnitRRP.Size = New System.Drawing.Size(184, 24)
        Me.lciUnitRRP.Text = "Unit RRP:"
        Me.lciUnitRRP.TextSize = New System.Drawing.Size(91, 13)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.chkTax
        Me.LayoutControlItem8.CustomizationFormText = "LayoutControlItem8"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(184, 23)
        Me.LayoutControlItem8.Text = "LayoutControlItem8"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextToControlDistance = 0
        Me.LayoutControlItem8.TextVisible = False
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.AllowHotTrack = False
        Me.EmptySpaceItem4.CustomizationFormText = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(0, 183)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(194, 52)
        Me.EmptySpaceItem4.Text = "EmptySpaceItem4"
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.CustomizationFormText = "Options"
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem7, Me.LayoutControlGroup4})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(194, 58)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(142, 129)
        Me.LayoutControlGroup3.Text = "Options"
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.chkMajorHardware
        Me.LayoutControlItem7.CustomizationFormText = "LayoutControlItem7"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(132, 23)
        Me.LayoutControlItem7.Text = "LayoutControlItem7"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextToControlDistance = 0
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.CustomizationFormText = "Mobiles"
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciMobilePhone, Me.lciMobilePrepaid})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 23)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(132, 76)
        Me.LayoutControlGroup4.Text = "Mobiles"
        '
        'lciMobilePhone
        '
        Me.lciMobilePhone.Control = Me.chkMobilePhone
        Me.lciMobilePhone.CustomizationFormText = "lciMobilePhone"
        Me.lciMobilePhone.Location = New System.Drawing.Point(0, 0)
        Me.lciMobilePhone.MaxSize = New System.Drawing.Size(122, 23)
        Me.lciMobilePhone.MinSize = New System.Drawing.Size(122, 23)
        Me.lciMobilePhone.Name = "lciMobilePhone"
        Me.lciMobilePhone.Size = New System.Drawing.Size(122, 23)
        Me.lciMobilePhone.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciMobilePhone.Text = "lciMobilePhone"
        Me.lciMobilePhone.TextSize = New System.Drawing.Size(0, 0)
        Me.lciMobilePhone.TextToControlDistance = 0
        Me.lciMobilePhone.TextVisible = False
        '
        'lciMobilePrepaid
        '
        Me.lciMobilePrepaid.Control = Me.chkMobilePrepaid
        Me.lciMobilePrepaid.CustomizationFormText = "lciMobilePrepaid"
        Me.lciMobilePrepaid.Location = New System.Drawing.Point(0, 23)
        Me.lciMobilePrepaid.MaxSize = New System.Drawing.Size(94, 23)
        Me.lciMobilePrepaid.MinSize = New System.Drawing.Size(94, 23)
        Me.lciMobilePrepaid.Name = "lciMobilePrepaid"
        Me.lciMobilePrepaid.Size = New System.Drawing.Size(122, 23)
        Me.lciMobilePrepaid.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciMobilePrepaid.Text = "lciMobilePrepaid"
        Me.lciMobilePrepaid.TextSize = New System.Drawing.Size(0, 0)
        Me.lciMobilePrepaid.TextToControlDistance = 0
        Me.lciMobilePrepaid.TextVisible = False
        '
        'lciObsolete
        '
        Me.lciObsolete.Control = Me.chkObsolete
        Me.lciObsolete.CustomizationFormText = "lciObsolete"
        Me.lciObsolete.Location = New System.Drawing.Point(336, 58)
        Me.lciObsolete.MaxSize = New System.Drawing.Size(104, 0)
        Me.lciObsolete.MinSize = New System.Drawing.Size(104, 24)
        Me.lciObsolete.Name = "lciObsolete"
        Me.lciObsolete.Size = New System.Drawing.Size(304, 24)
        Me.lciObsolete.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciObsolete.Text = "lciObsolete"
        Me.lciObsolete.TextSize = New System.Drawing.Size(0, 0)
        Me.lciObsolete.TextToControlDistance = 0
        Me.lciObsolete.TextVisible = False
        '
        'lcgObsolete
        '
        Me.lcgObsolete.CustomizationFormText = "Obsolete Information"
        Me.lcgObsolete.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciObsoleteComment, Me.lciSupercededBy, Me.lciSupercededByDescription, Me.SimpleSeparator1, Me.SimpleSeparator2, Me.LayoutControlItem5})
        Me.lcgObsolete.Location = New System.Drawing.Point(336, 82)
        Me.lcgObsolete.Name = "lcgObsolete"
        Me.lcgObsolete.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.lcgObsolete.Size = New System.Drawing.Size(304, 153)
        Me.lcgObsolete.Text = "Obsolete Information"
        Me.lcgObsolete.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'lciObsoleteComment
        '
        Me.lciObsoleteComment.Control = Me.txtObsoleteComment
        Me.lciObsoleteComment.CustomizationFormText = "Obsolete Comment (displayed to user when selecting this part)"
        Me.lciObsoleteComment.Location = New System.Drawing.Point(0, 0)
        Me.lciObsoleteComment.Name = "lciObsoleteComment"
        Me.lciObsoleteComment.Size = New System.Drawing.Size(292, 52)
        Me.lciObsoleteComment.Text = "Obsolete Comment"
        Me.lciObsoleteComment.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lciObsoleteComment.TextLocation = DevExpress.Utils.Locations.Top
        Me.lciObsoleteComment.TextSize = New System.Drawing.Size(91, 13)
        Me.lciObsoleteComment.TextToControlDistance = 5
        '
        'lciSupercededBy
        '
        Me.lciSupercededBy.Control = Me.txtSupercededBy
        Me.lciSupercededBy.CustomizationFormText = "Superceded By:"
        Me.lciSupercededBy.Location = New System.Drawing.Point(0, 54)
        Me.lciSupercededBy.Name = "lciSupercededBy"
        Me.lciSupercededBy.Size = New System.Drawing.Size(292, 24)
        Me.lciSupercededBy.Text = "Superceded By:"
        Me.lciSupercededBy.TextSize = New System.Drawing.Size(91, 13)
        '
        'lciSupercededByDescription
        '
        Me.lciSupercededByDescription.Control = Me.lblSupercededByDescription
        Me.lciSupercededByDescription.CustomizationFormText = "lciSupercededByDescription"
        Me.lciSupercededByDescription.Location = New System.Drawing.Point(0, 78)
        Me.lciSupercededByDescription.Name = "lciSupercededByDescription"
        Me.lciSupercededByDescription.Size = New System.Drawing.Size(292, 17)
        Me.lciSupercededByDescription.Text = " "
        Me.lciSupercededByDescription.TextSize = New System.Drawing.Size(91, 13)
        '
        'SimpleSeparator1
        '
        Me.SimpleSeparator1.AllowHotTrack = False
        Me.SimpleSeparator1.CustomizationFormText = "SimpleSeparator1"
        Me.SimpleSeparator1.Location = New System.Drawing.Point(0, 52)
        Me.SimpleSeparator1.Name = "SimpleSeparator1"
        Me.SimpleSeparator1.Size = New System.Drawing.Size(292, 2)
        Me.SimpleSeparator1.Text = "SimpleSeparator1"
        '
        'SimpleSeparator2
        '
        Me.SimpleSeparator2.AllowHotTrack = False
        Me.SimpleSeparator2.CustomizationFormText = "SimpleSeparator2"
        Me.SimpleSeparator2.Location = New System.Drawing.Point(0, 119)
        Me.SimpleSeparator2.Name = "SimpleSeparator2"
        Me.SimpleSeparator2.Size = New System.Drawing.Size(292, 2)
        Me.SimpleSeparator2.Text = "SimpleSeparator2"
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.FlowLayoutPanel1
        Me.LayoutControlItem5.CustomizationFormText = "LayoutControlItem5"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 95)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(292, 24)
        Me.LayoutControlItem5.Text = "LayoutControlItem5"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextToControlDistance = 0
        Me.LayoutControlItem5.TextVisible = False
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.CustomizationFormText = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(194, 187)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(142, 48)
        Me.EmptySpaceItem2.Text = "EmptySpaceItem2"
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem5
        '
        Me.EmptySpaceItem5.AllowHotTrack = False
        Me.EmptySpaceItem5.CustomizationFormText = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(0, 48)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(640, 10)
        Me.EmptySpaceItem5.Text = "EmptySpaceItem5"
        Me.EmptySpaceItem5.TextSize = New System.Drawing.Size(0, 0)
        '
        'DefaultToolTipController1
        '
        '
        '
        '
        Me.DefaultToolTipController1.DefaultController.AllowHtmlText = True
        Me.DefaultToolTipController1.DefaultController.AutoPopDelay = 10000
        Me.DefaultToolTipController1.DefaultController.Rounded = True
        Me.DefaultToolTipController1.DefaultController.ShowBeak = True
        Me.DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        '
        'frmPart
        '
        Me.ClientSize = New System.Drawing.Size(677, 588)
        Me.Controls.Add(Me.LayoutControl1)
        Me.HeaderColor = System.Drawing.Color.RosyBrown
        Me.HeaderTitle = "Part Viewer"
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IconPNG = CType(resources.GetObject("$this.IconPNG"), System.Drawing.Image)
        Me.LayoutControl = Me.LayoutControl1
        Me.Name = "frmPart"
        Me.Text = "Part loading..."
        Me.Controls.SetChildIndex(Me.LayoutControl1, 0)
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.chkTax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMajorHardware.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luSupplier.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        CType(Me.txtBarcode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstBarcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMobilePrepaid.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMobilePhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtObsoleteComment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSupercededBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnitCost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnitSell.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnitRRP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkObsolete.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgMobilePrepaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabBarcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciUnitCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciUnitSell, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciUnitRRP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciMobilePhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciMobilePrepaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciObsolete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgObsolete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciObsoleteComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSupercededBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSupercededByDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents txtCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciCode As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtDescription As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciDescription As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents txtComment As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtUnitRRP As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtUnitSell As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtUnitCost As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciUnitCost As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciUnitSell As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciUnitRRP As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents lblSupercededByDescription As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtObsoleteComment As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtSupercededBy As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents chkObsolete As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtBarcode As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents lstBarcode As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lstCategory As BelnorexListEdit
    Friend WithEvents chkMobilePrepaid As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkMobilePhone As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lciMobilePhone As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgMobilePrepaid As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents lciMobilePrepaid As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciObsolete As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents lblObsoleteTimestamp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblObsoleteBy As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblObsoleteOn As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents tabCategory As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgObsolete As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciObsoleteComment As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciSupercededBy As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciSupercededByDescription As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleSeparator1 As DevExpress.XtraLayout.SimpleSeparator
    Friend WithEvents SimpleSeparator2 As DevExpress.XtraLayout.SimpleSeparator
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents tabBarcode As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents tabDetail As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents chkMajorHardware As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents luSupplier As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EmptySpaceItem4 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController
    Friend WithEvents EmptySpaceItem5 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents chkTax As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
End Class
