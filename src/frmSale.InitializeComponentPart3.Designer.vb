Partial Class frmSale
    Inherits Belnorex.xUi.BaseDetailForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSale))
        Dim EditorButtonImageOptions8 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject29 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject30 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject31 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject32 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions9 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject33 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject34 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject35 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject36 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions10 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject37 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject38 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject39 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject40 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions11 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject41 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject42 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject43 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject44 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions12 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject45 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject46 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject47 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject48 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions13 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject49 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject50 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject51 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject52 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions14 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject53 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject54 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject55 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject56 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.RepositoryItemButtonEdit1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.gridVendorService.AllowNew = True
        Me.gridVendorService.Collection = Nothing
        Me.gridVendorService.DealerCommissionView = Nothing
        Me.gridVendorService.DealerPaymentView = Nothing
        Me.gridVendorService.IsReadOnly = False
        Me.gridVendorService.Location = New System.Drawing.Point(13, 223)
        Me.gridVendorService.Name = "gridVendorService"
        Me.gridVendorService.ShowMobile = True
        Me.gridVendorService.Size = New System.Drawing.Size(1339, 465)
        Me.gridVendorService.TabIndex = 139
        Me.gridVendorService.VendorCommissionView = Nothing
        Me.gridVendorService.VendorPaymentView = Nothing
        '
        'dteFinalisedDate
        '
        Me.dteFinalisedDate.EditValue = Nothing
        Me.dteFinalisedDate.Location = New System.Drawing.Point(1008, 118)
        Me.dteFinalisedDate.Name = "dteFinalisedDate"
        Me.dteFinalisedDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteFinalisedDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dteFinalisedDate.Size = New System.Drawing.Size(335, 20)
        Me.dteFinalisedDate.StyleController = Me.layMain
        Me.dteFinalisedDate.TabIndex = 138
        '
        'dteProvisionedDate
        '
        Me.dteProvisionedDate.EditValue = Nothing
        Me.dteProvisionedDate.Location = New System.Drawing.Point(1008, 70)
        Me.dteProvisionedDate.Name = "dteProvisionedDate"
        Me.dteProvisionedDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteProvisionedDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dteProvisionedDate.Size = New System.Drawing.Size(335, 20)
        Me.dteProvisionedDate.StyleController = Me.layMain
        Me.dteProvisionedDate.TabIndex = 137
        '
        'dteSubmissionDate
        '
        Me.dteSubmissionDate.EditValue = Nothing
        Me.dteSubmissionDate.Location = New System.Drawing.Point(497, 142)
        Me.dteSubmissionDate.Name = "dteSubmissionDate"
        Me.dteSubmissionDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteSubmissionDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dteSubmissionDate.Size = New System.Drawing.Size(438, 20)
        Me.dteSubmissionDate.StyleController = Me.layMain
        Me.dteSubmissionDate.TabIndex = 85
        '
        'PritetroLinkEdit1
        '
        Me.PritetroLinkEdit1.Location = New System.Drawing.Point(158, 405)
        Me.PritetroLinkEdit1.MenuManager = Me.basebarManager
        Me.PritetroLinkEdit1.Name = "PritetroLinkEdit1"
        EditorButtonImageOptions8.Image = CType(resources.GetObject("EditorButtonImageOptions8.Image"), System.Drawing.Image)
        EditorButtonImageOptions9.Image = CType(resources.GetObject("EditorButtonImageOptions9.Image"), System.Drawing.Image)
        Me.PritetroLinkEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Update PRITETRO Tools", -1, True, True, False, EditorButtonImageOptions8, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject29, SerializableAppearanceObject30, SerializableAppearanceObject31, SerializableAppearanceObject32, "Update the linked PRITETRO Tools with the current Client information", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "View PRITETRO Links", -1, True, True, False, EditorButtonImageOptions9, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject33, SerializableAppearanceObject34, SerializableAppearanceObject35, SerializableAppearanceObject36, "View the PRITETRO tools linked to this client", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.PritetroLinkEdit1.Properties.Session = Nothing
        Me.PritetroLinkEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.PritetroLinkEdit1.Size = New System.Drawing.Size(237, 24)
        Me.PritetroLinkEdit1.StyleController = Me.layMain
        Me.PritetroLinkEdit1.TabIndex = 136
        '
        'txtOrderNumber
        '
        Me.txtOrderNumber.Location = New System.Drawing.Point(508, 118)
        Me.txtOrderNumber.Name = "txtOrderNumber"
        Me.txtOrderNumber.Size = New System.Drawing.Size(411, 20)
        Me.txtOrderNumber.StyleController = Me.layMain
        ToolTipTitleItem5.Text = "Client Reference"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "This section can be used to put in a purchase order number that has been supplied" & _
    " by the customer."
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.txtOrderNumber.SuperTip = SuperToolTip5
        Me.txtOrderNumber.TabIndex = 86
        Me.txtOrderNumber.ToolTip = "Client Ref # is the customers Purchase Order Number or some other detail that the" & _
    " customer might use to ""reference"" this sale to their own systems"
        '
        'txtTRNReference
        '
        Me.txtTRNReference.Location = New System.Drawing.Point(508, 94)
        Me.txtTRNReference.Name = "txtTRNReference"
        Me.txtTRNReference.Size = New System.Drawing.Size(411, 20)
        Me.txtTRNReference.StyleController = Me.layMain
        ToolTipTitleItem6.Text = "Client Reference"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "This section can be used to put in a purchase order number that has been supplied" & _
    " by the customer."
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.txtTRNReference.SuperTip = SuperToolTip6
        Me.txtTRNReference.TabIndex = 85
        Me.txtTRNReference.ToolTip = "Client Ref # is the customers Purchase Order Number or some other detail that the" & _
    " customer might use to ""reference"" this sale to their own systems"
        '
        'gridTasks
        '
        Me.gridTasks.Collection = Nothing
        Me.gridTasks.IsReadOnly = False
        Me.gridTasks.Location = New System.Drawing.Point(13, 223)
        Me.gridTasks.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gridTasks.Name = "gridTasks"
        Me.gridTasks.Size = New System.Drawing.Size(1339, 465)
        Me.gridTasks.TabIndex = 134
        '
        'txtMaxim
        '
        Me.txtMaxim.Location = New System.Drawing.Point(1003, 70)
        Me.txtMaxim.MenuManager = Me.basebarManager
        Me.txtMaxim.Name = "txtMaxim"
        Me.txtMaxim.Size = New System.Drawing.Size(340, 20)
        Me.txtMaxim.StyleController = Me.layMain
        Me.txtMaxim.TabIndex = 132
        '
        'txtInvoiceReference
        '
        Me.txtInvoiceReference.Location = New System.Drawing.Point(508, 70)
        Me.txtInvoiceReference.MenuManager = Me.basebarManager
        Me.txtInvoiceReference.Name = "txtInvoiceReference"
        Me.txtInvoiceReference.Size = New System.Drawing.Size(411, 20)
        Me.txtInvoiceReference.StyleController = Me.layMain
        Me.txtInvoiceReference.TabIndex = 128
        '
        'txtAccountStatus
        '
        Me.txtAccountStatus.Location = New System.Drawing.Point(1003, 142)
        Me.txtAccountStatus.MenuManager = Me.basebarManager
        Me.txtAccountStatus.Name = "txtAccountStatus"
        Me.txtAccountStatus.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtAccountStatus.Size = New System.Drawing.Size(340, 18)
        Me.txtAccountStatus.StyleController = Me.layMain
        Me.txtAccountStatus.TabIndex = 123
        '
        'GridJobNotes
        '
        Me.GridJobNotes.Collection = Nothing
        Me.GridJobNotes.IsReadOnly = False
        Me.GridJobNotes.Location = New System.Drawing.Point(25, 253)
        Me.GridJobNotes.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GridJobNotes.MinimumSize = New System.Drawing.Size(430, 0)
        Me.GridJobNotes.Name = "GridJobNotes"
        Me.GridJobNotes.Size = New System.Drawing.Size(1009, 610)
        Me.GridJobNotes.TabIndex = 118
        '
        'GridSaleNotes
        '
        Me.GridSaleNotes.Collection = Nothing
        Me.GridSaleNotes.IsReadOnly = False
        Me.GridSaleNotes.Location = New System.Drawing.Point(13, 223)
        Me.GridSaleNotes.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GridSaleNotes.MinimumSize = New System.Drawing.Size(430, 0)
        Me.GridSaleNotes.Name = "GridSaleNotes"
        Me.GridSaleNotes.Size = New System.Drawing.Size(1339, 465)
        Me.GridSaleNotes.TabIndex = 102
        '
        'GridClientNotes
        '
        Me.GridClientNotes.Collection = Nothing
        Me.GridClientNotes.IsReadOnly = False
        Me.GridClientNotes.Location = New System.Drawing.Point(13, 223)
        Me.GridClientNotes.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GridClientNotes.MinimumSize = New System.Drawing.Size(430, 225)
        Me.GridClientNotes.Name = "GridClientNotes"
        Me.GridClientNotes.Size = New System.Drawing.Size(1339, 465)
        Me.GridClientNotes.TabIndex = 100
        '
        'GridAttachment1
        '
        Me.GridAttachment1.DetailItem = Nothing
        Me.GridAttachment1.IsReadOnly = False
        Me.GridAttachment1.Location = New System.Drawing.Point(13, 223)
        Me.GridAttachment1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GridAttachment1.Name = "GridAttachment1"
        Me.GridAttachment1.Size = New System.Drawing.Size(1339, 465)
        Me.GridAttachment1.TabIndex = 99
        '
        'txtGrossMarginDifferential
        '
        Me.txtGrossMarginDifferential.Location = New System.Drawing.Point(686, 402)
        Me.txtGrossMarginDifferential.Name = "txtGrossMarginDifferential"
        Me.txtGrossMarginDifferential.Size = New System.Drawing.Size(336, 20)
        Me.txtGrossMarginDifferential.StyleController = Me.layMain
        Me.txtGrossMarginDifferential.TabIndex = 88
        '
        'txtProgressiveGrossMargin
        '
        Me.txtProgressiveGrossMargin.Location = New System.Drawing.Point(686, 378)
        Me.txtProgressiveGrossMargin.Name = "txtProgressiveGrossMargin"
        Me.txtProgressiveGrossMargin.Size = New System.Drawing.Size(336, 20)
        Me.txtProgressiveGrossMargin.StyleController = Me.layMain
        Me.txtProgressiveGrossMargin.TabIndex = 87
        '
        'LabelControl9
        '
        Me.LabelControl9.LineVisible = True
        Me.LabelControl9.Location = New System.Drawing.Point(543, 337)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(479, 13)
        Me.LabelControl9.StyleController = Me.layMain
        Me.LabelControl9.TabIndex = 86
        '
        'txtTotalCost
        '
        Me.txtTotalCost.Location = New System.Drawing.Point(686, 354)
        Me.txtTotalCost.Name = "txtTotalCost"
        Me.txtTotalCost.Size = New System.Drawing.Size(336, 20)
        Me.txtTotalCost.StyleController = Me.layMain
        Me.txtTotalCost.TabIndex = 85
        '
        'txtExpenseCost
        '
        Me.txtExpenseCost.Location = New System.Drawing.Point(686, 313)
        Me.txtExpenseCost.Name = "txtExpenseCost"
        Me.txtExpenseCost.Size = New System.Drawing.Size(336, 20)
        Me.txtExpenseCost.StyleController = Me.layMain
        Me.txtExpenseCost.TabIndex = 84
        '
        'txtTechname
        '
        Me.txtTechname.Location = New System.Drawing.Point(180, 385)
        Me.txtTechname.Name = "txtTechname"
        Me.txtTechname.Size = New System.Drawing.Size(335, 20)
        Me.txtTechname.StyleController = Me.layMain
        Me.txtTechname.TabIndex = 83
        '
        'dteCompletedDate
        '
        Me.dteCompletedDate.EditValue = Nothing
        Me.dteCompletedDate.Location = New System.Drawing.Point(180, 289)
        Me.dteCompletedDate.Name = "dteCompletedDate"
        Me.dteCompletedDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteCompletedDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dteCompletedDate.Size = New System.Drawing.Size(335, 20)
        Me.dteCompletedDate.StyleController = Me.layMain
        Me.dteCompletedDate.TabIndex = 82
        '
        'txtCurrentETA
        '
        Me.txtCurrentETA.Location = New System.Drawing.Point(180, 313)
        Me.txtCurrentETA.Name = "txtCurrentETA"
        Me.txtCurrentETA.Size = New System.Drawing.Size(335, 20)
        Me.txtCurrentETA.StyleController = Me.layMain
        Me.txtCurrentETA.TabIndex = 81
        '
        'txtStatus
        '
        Me.txtStatus.Location = New System.Drawing.Point(180, 337)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(335, 20)
        Me.txtStatus.StyleController = Me.layMain
        Me.txtStatus.TabIndex = 80
        '
        'txtQuotedPrice
        '
        Me.txtQuotedPrice.Location = New System.Drawing.Point(180, 265)
        Me.txtQuotedPrice.Name = "txtQuotedPrice"
        Me.txtQuotedPrice.Size = New System.Drawing.Size(335, 20)
        Me.txtQuotedPrice.StyleController = Me.layMain
        Me.txtQuotedPrice.TabIndex = 79
        '
        'txtType
        '
        Me.txtType.Location = New System.Drawing.Point(180, 361)
        Me.txtType.Name = "txtType"
        Me.txtType.Size = New System.Drawing.Size(335, 20)
        Me.txtType.StyleController = Me.layMain
        Me.txtType.TabIndex = 78
        '
        'txtActionCost
        '
        Me.txtActionCost.Location = New System.Drawing.Point(686, 265)
        Me.txtActionCost.Name = "txtActionCost"
        Me.txtActionCost.Size = New System.Drawing.Size(336, 20)
        Me.txtActionCost.StyleController = Me.layMain
        Me.txtActionCost.TabIndex = 77
        '
        'txtMaterialCost
        '
        Me.txtMaterialCost.Location = New System.Drawing.Point(686, 289)
        Me.txtMaterialCost.Name = "txtMaterialCost"
        Me.txtMaterialCost.Size = New System.Drawing.Size(336, 20)
        Me.txtMaterialCost.StyleController = Me.layMain
        Me.txtMaterialCost.TabIndex = 76
        '
        'txtJobNote
        '
        Me.txtJobNote.Location = New System.Drawing.Point(25, 791)
        Me.txtJobNote.Name = "txtJobNote"
        Me.txtJobNote.Size = New System.Drawing.Size(1009, 72)
        Me.txtJobNote.StyleController = Me.layMain
        Me.txtJobNote.TabIndex = 74
        '
        'txtJobDescription
        '
        Me.txtJobDescription.Location = New System.Drawing.Point(25, 463)
        Me.txtJobDescription.Name = "txtJobDescription"
        Me.txtJobDescription.Size = New System.Drawing.Size(1009, 299)
        Me.txtJobDescription.StyleController = Me.layMain
        Me.txtJobDescription.TabIndex = 73
        '
        'txtSaleComments
        '
        Me.txtSaleComments.Location = New System.Drawing.Point(13, 290)
        Me.txtSaleComments.MinimumSize = New System.Drawing.Size(0, 50)
        Me.txtSaleComments.Name = "txtSaleComments"
        Me.txtSaleComments.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtSaleComments.Properties.Appearance.Options.UseBackColor = True
        Me.txtSaleComments.Size = New System.Drawing.Size(382, 111)
        Me.txtSaleComments.StyleController = Me.layMain
        Me.txtSaleComments.TabIndex = 72
        '
        'dteInstallDate
        '
        Me.dteInstallDate.EditValue = Nothing
        Me.dteInstallDate.Location = New System.Drawing.Point(1008, 94)
        Me.dteInstallDate.Name = "dteInstallDate"
        Me.dteInstallDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteInstallDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dteInstallDate.Size = New System.Drawing.Size(335, 20)
        Me.dteInstallDate.StyleController = Me.layMain
        Me.dteInstallDate.TabIndex = 56
        '
        'txtPONReference
        '
        Me.txtPONReference.Location = New System.Drawing.Point(1003, 94)
        Me.txtPONReference.Name = "txtPONReference"
        Me.txtPONReference.Size = New System.Drawing.Size(340, 20)
        Me.txtPONReference.StyleController = Me.layMain
        ToolTipTitleItem7.Text = "Client Reference"
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "This section can be used to put in a purchase order number that has been supplied" & _
    " by the customer."
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.txtPONReference.SuperTip = SuperToolTip7
        Me.txtPONReference.TabIndex = 16
        Me.txtPONReference.ToolTip = "Client Ref # is the customers Purchase Order Number or some other detail that the" & _
    " customer might use to ""reference"" this sale to their own systems"
        '
        'grdMaterial
        '
        Me.grdMaterial.Collection = Nothing
        Me.grdMaterial.IsReadOnly = False
        Me.grdMaterial.Location = New System.Drawing.Point(13, 223)
        Me.grdMaterial.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grdMaterial.MinimumSize = New System.Drawing.Size(0, 300)
        Me.grdMaterial.Name = "grdMaterial"
        Me.grdMaterial.NewMaterial = Nothing
        Me.grdMaterial.Size = New System.Drawing.Size(1339, 465)
        Me.grdMaterial.TabIndex = 43
        '
        'dteSaleDate
        '
        Me.dteSaleDate.EditValue = Nothing
        Me.dteSaleDate.Location = New System.Drawing.Point(497, 70)
        Me.dteSaleDate.Name = "dteSaleDate"
        Me.dteSaleDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteSaleDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dteSaleDate.Size = New System.Drawing.Size(438, 20)
        Me.dteSaleDate.StyleController = Me.layMain
        Me.dteSaleDate.TabIndex = 39
        '
        'ClientDisplay
        '
        Me.ClientDisplay.Client = Nothing
        Me.ClientDisplay.Collapsed = True
        Me.ClientDisplay.IsReadOnly = False
        Me.ClientDisplay.Location = New System.Drawing.Point(10, 32)
        Me.ClientDisplay.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ClientDisplay.Name = "ClientDisplay"
        Me.ClientDisplay.Session = Nothing
        Me.ClientDisplay.Size = New System.Drawing.Size(392, 65)
        Me.ClientDisplay.TabIndex = 7
        Me.ClientDisplay.TextCaption = "Site:"
        '
        'luFinance
        '
        Me.luFinance.Location = New System.Drawing.Point(163, 558)
        Me.luFinance.Name = "luFinance"
        Me.luFinance.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luFinance.Properties.NullText = ""
        Me.luFinance.Size = New System.Drawing.Size(224, 20)
        Me.luFinance.StyleController = Me.layMain
        Me.luFinance.TabIndex = 13
        '
        'luDealerManager
        '
        Me.luDealerManager.Location = New System.Drawing.Point(577, 70)
        Me.luDealerManager.Name = "luDealerManager"
        Me.luDealerManager.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.luDealerManager.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luDealerManager.Properties.NullText = ""
        Me.luDealerManager.Size = New System.Drawing.Size(766, 20)
        Me.luDealerManager.StyleController = Me.layMain
        Me.luDealerManager.TabIndex = 109
        '
        'luProjectCoordinator
        '
        Me.luProjectCoordinator.Location = New System.Drawing.Point(577, 118)
        Me.luProjectCoordinator.Name = "luProjectCoordinator"
        Me.luProjectCoordinator.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.luProjectCoordinator.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luProjectCoordinator.Properties.NullText = ""
        Me.luProjectCoordinator.Size = New System.Drawing.Size(766, 20)
        Me.luProjectCoordinator.StyleController = Me.layMain
        Me.luProjectCoordinator.TabIndex = 110
        Me.luProjectCoordinator.ToolTip = "Use this to assign a marketer to the sale. This will tie in with the Fees."
        '
        'txtCategory
        '
        Me.txtCategory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCategory.EditValue = ""
        Me.txtCategory.Location = New System.Drawing.Point(573, 94)
        Me.txtCategory.Name = "txtCategory"
        Me.txtCategory.Properties.AllowFocused = False
        Me.txtCategory.Properties.Appearance.FontSizeDelta = 2
        Me.txtCategory.Properties.Appearance.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.txtCategory.Properties.Appearance.Options.UseFont = True
        Me.txtCategory.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCategory.Properties.Appearance.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisPath
        Me.txtCategory.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        EditorButtonImageOptions10.SvgImage = CType(resources.GetObject("EditorButtonImageOptions10.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions10.SvgImageSize = New System.Drawing.Size(14, 14)
        Me.txtCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, True, EditorButtonImageOptions10, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject37, SerializableAppearanceObject38, SerializableAppearanceObject39, SerializableAppearanceObject40, "Change Category", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtCategory.Properties.ReadOnly = True
        Me.txtCategory.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.txtCategory.Size = New System.Drawing.Size(716, 22)
        Me.txtCategory.StyleController = Me.layMain
        Me.txtCategory.TabIndex = 86
        '
        'txtMultiplierOverride
        '
        Me.txtMultiplierOverride.Location = New System.Drawing.Point(163, 457)
        Me.txtMultiplierOverride.MenuManager = Me.basebarManager
        Me.txtMultiplierOverride.Name = "txtMultiplierOverride"
        Me.txtMultiplierOverride.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        EditorButtonImageOptions12.SvgImage = CType(resources.GetObject("EditorButtonImageOptions12.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions12.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.txtMultiplierOverride.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear, "", -1, True, True, True, EditorButtonImageOptions11, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject41, SerializableAppearanceObject42, SerializableAppearanceObject43, SerializableAppearanceObject44, "Remove override", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions12, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject45, SerializableAppearanceObject46, SerializableAppearanceObject47, SerializableAppearanceObject48, "Set Multiplier Override", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtMultiplierOverride.Properties.NullText = "No Override"
        Me.txtMultiplierOverride.Properties.NullValuePrompt = "No Override"
        Me.txtMultiplierOverride.Size = New System.Drawing.Size(224, 24)
        Me.txtMultiplierOverride.StyleController = Me.layMain
        Me.txtMultiplierOverride.TabIndex = 168
        '
        'txtDealer
        '
        Me.txtDealer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDealer.Location = New System.Drawing.Point(573, 142)
        Me.txtDealer.Name = "txtDealer"
        Me.txtDealer.Properties.AllowFocused = False
        Me.txtDealer.Properties.Appearance.FontSizeDelta = 1
        Me.txtDealer.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtDealer.Properties.Appearance.Options.UseFont = True
        Me.txtDealer.Properties.Appearance.Options.UseForeColor = True
        Me.txtDealer.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDealer.Properties.Appearance.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisPath
        Me.txtDealer.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        EditorButtonImageOptions13.SvgImage = CType(resources.GetObject("EditorButtonImageOptions13.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions13.SvgImageSize = New System.Drawing.Size(14, 14)
        EditorButtonImageOptions14.SvgImage = CType(resources.GetObject("EditorButtonImageOptions14.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions14.SvgImageSize = New System.Drawing.Size(14, 14)
        Me.txtDealer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, True, EditorButtonImageOptions13, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject49, SerializableAppearanceObject50, SerializableAppearanceObject51, SerializableAppearanceObject52, "Change primary dealer", "change", Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions14, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject53, SerializableAppearanceObject54, SerializableAppearanceObject55, SerializableAppearanceObject56, "Show Details", "info", Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtDealer.Properties.ReadOnly = True
        Me.txtDealer.Size = New System.Drawing.Size(716, 20)
        Me.txtDealer.StyleController = Me.layMain
        Me.txtDealer.TabIndex = 85
        '
        'tabInstallComments
        '
        Me.tabInstallComments.CaptionImageOptions.Image = CType(resources.GetObject("tabInstallComments.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.tabInstallComments.CustomizationFormText = "Install Comments"
        Me.tabInstallComments.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.TabbedControlGroup1})
        Me.tabInstallComments.Location = New System.Drawing.Point(0, 0)
        Me.tabInstallComments.Name = "tabInstallComments"
        Me.tabInstallComments.OptionsItemText.TextToControlDistance = 4
        Me.tabInstallComments.OptionsPrint.AppearanceGroupCaption.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.tabInstallComments.OptionsPrint.AppearanceGroupCaption.Options.UseFont = True
        Me.tabInstallComments.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.tabInstallComments.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.tabInstallComments.Size = New System.Drawing.Size(1037, 663)
        Me.tabInstallComments.Text = "Install Comments"
        Me.tabInstallComments.TextVisible = False
        '
        'TabbedControlGroup1
        '
        Me.TabbedControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.TabbedControlGroup1.Name = "TabbedControlGroup1"
        Me.TabbedControlGroup1.SelectedTabPage = Me.LayoutControlGroup13
        Me.TabbedControlGroup1.Size = New System.Drawing.Size(1037, 663)
        Me.TabbedControlGroup1.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup13, Me.tabNotesJob})
        '
        'LayoutControlGroup13
        '
        Me.LayoutControlGroup13.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem56, Me.LayoutControlItem55, Me.LayoutControlGroup19, Me.LayoutControlGroup18})
        Me.LayoutControlGroup13.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup13.Name = "LayoutControlGroup13"
        Me.LayoutControlGroup13.Size = New System.Drawing.Size(1013, 614)
        Me.LayoutControlGroup13.Text = "Details"
        '
        'LayoutControlItem56
        '
        Me.LayoutControlItem56.Control = Me.txtJobNote
        Me.LayoutControlItem56.CustomizationFormText = "Job Note (optionally printable with job sheet, this could be detailed informatio" & _
    "n collected during the sales process)"
        Me.LayoutControlItem56.Location = New System.Drawing.Point(0, 513)
        Me.LayoutControlItem56.Name = "LayoutControlItem56"
        Me.LayoutControlItem56.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlItem56.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.LayoutControlItem56.Size = New System.Drawing.Size(1013, 101)
        Me.LayoutControlItem56.Text = "Job Note (optionally printable with job sheet, this could be detailed informatio" & _
    "n collected during the sales process)"
        Me.LayoutControlItem56.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem56.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem56.TextSize = New System.Drawing.Size(50, 20)
        Me.LayoutControlItem56.TextToControlDistance = 5
        '
        'LayoutControlItem55
        '
        Me.LayoutControlItem55.Control = Me.txtJobDescription
        Me.LayoutControlItem55.CustomizationFormText = "Job Description( short summary of job to be performed, printed on job sheet)"
        Me.LayoutControlItem55.Location = New System.Drawing.Point(0, 185)
        Me.LayoutControlItem55.Name = "LayoutControlItem55"
        Me.LayoutControlItem55.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlItem55.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.LayoutControlItem55.Size = New System.Drawing.Size(1013, 328)
        Me.LayoutControlItem55.Text = "Job Description( short summary of job to be performed, printed on job sheet)"
        Me.LayoutControlItem55.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem55.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem55.TextSize = New System.Drawing.Size(50, 20)
        Me.LayoutControlItem55.TextToControlDistance = 5
        '
        'LayoutControlGroup19
        '
        Me.LayoutControlGroup19.CustomizationFormText = "LayoutControlGroup19"
        Me.LayoutControlGroup19.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem59, Me.LayoutControlItem60, Me.LayoutControlItem61, Me.LayoutControlItem62, Me.LayoutControlItem63, Me.LayoutControlItem64})
        Me.LayoutControlGroup19.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup19.Name = "LayoutControlGroup19"
        Me.LayoutControlGroup19.OptionsItemText.TextToControlDistance = 4
        Me.LayoutControlGroup19.OptionsPrint.AppearanceGroupCaption.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlGroup19.OptionsPrint.AppearanceGroupCaption.Options.UseFont = True
        Me.LayoutControlGroup19.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlGroup19.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.LayoutControlGroup19.Size = New System.Drawing.Size(506, 185)
        Me.LayoutControlGroup19.TextVisible = False
        '
        'LayoutControlItem59
        '
        Me.LayoutControlItem59.Control = Me.txtType
        Me.LayoutControlItem59.CustomizationFormText = "Type"
        Me.LayoutControlItem59.Location = New System.Drawing.Point(0, 96)
        Me.LayoutControlItem59.Name = "LayoutControlItem59"
        Me.LayoutControlItem59.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlItem59.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.LayoutControlItem59.Size = New System.Drawing.Size(482, 24)
        Me.LayoutControlItem59.Text = "Type"
        Me.LayoutControlItem59.TextSize = New System.Drawing.Size(121, 13)
        '
        'LayoutControlItem60
        '
        Me.LayoutControlItem60.Control = Me.txtQuotedPrice
        Me.LayoutControlItem60.CustomizationFormText = "Quoted Price"
        Me.LayoutControlItem60.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem60.Name = "LayoutControlItem60"
        Me.LayoutControlItem60.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlItem60.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.LayoutControlItem60.Size = New System.Drawing.Size(482, 24)
        Me.LayoutControlItem60.Text = "Quoted Price"
        Me.LayoutControlItem60.TextSize = New System.Drawing.Size(121, 13)
        '
        'LayoutControlItem61
        '
        Me.LayoutControlItem61.Control = Me.txtStatus
        Me.LayoutControlItem61.CustomizationFormText = "Status"
        Me.LayoutControlItem61.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem61.Name = "LayoutControlItem61"
        Me.LayoutControlItem61.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlItem61.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.LayoutControlItem61.Size = New System.Drawing.Size(482, 24)
        Me.LayoutControlItem61.Text = "Status"
        Me.LayoutControlItem61.TextSize = New System.Drawing.Size(121, 13)
        '
        'LayoutControlItem62
        '
        Me.LayoutControlItem62.Control = Me.txtCurrentETA
        Me.LayoutControlItem62.CustomizationFormText = "Current ETA"
        Me.LayoutControlItem62.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem62.Name = "LayoutControlItem62"
        Me.LayoutControlItem62.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlItem62.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.LayoutControlItem62.Size = New System.Drawing.Size(482, 24)
        Me.LayoutControlItem62.Text = "Current ETA"
        Me.LayoutControlItem62.TextSize = New System.Drawing.Size(121, 13)
        '
        'LayoutControlItem63
        '
        Me.LayoutControlItem63.Control = Me.dteCompletedDate
        Me.LayoutControlItem63.CustomizationFormText = "Completed Date"
        Me.LayoutControlItem63.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem63.Name = "LayoutControlItem63"
        Me.LayoutControlItem63.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlItem63.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.LayoutControlItem63.Size = New System.Drawing.Size(482, 24)
        Me.LayoutControlItem63.Text = "Completed Date"
        Me.LayoutControlItem63.TextSize = New System.Drawing.Size(121, 13)
        '
        'LayoutControlItem64
        '
        Me.LayoutControlItem64.Control = Me.txtTechname
        Me.LayoutControlItem64.CustomizationFormText = "Tech Name"
        Me.LayoutControlItem64.Location = New System.Drawing.Point(0, 120)
        Me.LayoutControlItem64.Name = "LayoutControlItem64"
        Me.LayoutControlItem64.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlItem64.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.LayoutControlItem64.Size = New System.Drawing.Size(482, 41)
        Me.LayoutControlItem64.Text = "Tech Name"
        Me.LayoutControlItem64.TextSize = New System.Drawing.Size(121, 13)
        '
        'LayoutControlGroup18
        '
        Me.LayoutControlGroup18.CustomizationFormText = "LayoutControlGroup18"
    End Sub

End Class
