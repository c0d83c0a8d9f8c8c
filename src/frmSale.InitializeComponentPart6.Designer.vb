Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Partial Class frmSale
    Inherits xUi.BaseDetailForm

#Region " Windows Form Designer generated code "
    'Required by the Windows Form Designer
    <DebuggerStepThrough>
    Private Sub InitializeComponentPart6()
        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSale))
        Dim buttonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim buttonImageOptions4 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim buttonImageOptions5 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim buttonImageOptions6 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.LayoutControlItem36.Control = Me.txtPONReference
        Me.LayoutControlItem36.CustomizationFormText = "Client Reference: "
        Me.LayoutControlItem36.Location = New System.Drawing.Point(0, 65)
        Me.LayoutControlItem36.Name = "LayoutControlItem36"
        Me.LayoutControlItem36.Size = New System.Drawing.Size(782, 30)
        Me.LayoutControlItem36.Text = "Client Reference: "
        Me.LayoutControlItem36.TextSize = New System.Drawing.Size(89, 13)
        Me.LayoutControlGroup8.CustomizationFormText = "LayoutControlGroup4"
        Me.LayoutControlGroup8.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem41})
        Me.LayoutControlGroup8.Location = New System.Drawing.Point(0, 23)
        Me.LayoutControlGroup8.Name = "LayoutControlGroup8"
        Me.LayoutControlGroup8.OptionsItemText.TextToControlDistance = 5
        Me.LayoutControlGroup8.Size = New System.Drawing.Size(257, 99)
        Me.LayoutControlItem41.Control = Me.ClientDisplay
        Me.LayoutControlItem41.CustomizationFormText = "LayoutControlItem4"
        Me.LayoutControlItem41.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem41.Name = "LayoutControlItem41"
        Me.LayoutControlItem41.Size = New System.Drawing.Size(249, 74)
        Me.LayoutControlItem41.Text = "Site:"
        Me.LayoutControlItem41.TextSize = New System.Drawing.Size(89, 13)
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 118)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(467, 261)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.CustomizationFormText = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(0, 84)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(380, 469)
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LabelControl1.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(0, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl5.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(0, 13)
        Me.LabelControl5.TabIndex = 0
        Me.LayoutControlItem28.CustomizationFormText = "LayoutControlItem28"
        Me.LayoutControlItem28.Location = New System.Drawing.Point(163, 47)
        Me.LayoutControlItem28.Name = "LayoutControlItem28"
        Me.LayoutControlItem28.Size = New System.Drawing.Size(164, 24)
        Me.LayoutControlItem28.TextSize = New System.Drawing.Size(50, 20)
        Me.pnlAssignment.Controls.Add(Me.FlyoutPanelControl1)
        Me.pnlAssignment.Location = New System.Drawing.Point(631, 774)
        Me.pnlAssignment.Name = "pnlAssignment"
        Me.pnlAssignment.Options.AnchorType = DevExpress.Utils.Win.PopupToolWindowAnchor.Bottom
        Me.pnlAssignment.Options.AnimationType = DevExpress.Utils.Win.PopupToolWindowAnimation.None
        Me.pnlAssignment.Options.CloseOnOuterClick = True
        Me.pnlAssignment.OptionsButtonPanel.ButtonPanelLocation = DevExpress.Utils.FlyoutPanelButtonPanelLocation.Bottom
        buttonImageOptions3.SvgImage = CType(resources.GetObject("ButtonImageOptions3.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        buttonImageOptions3.SvgImageSize = New System.Drawing.Size(16, 16)
        buttonImageOptions4.SvgImage = CType(resources.GetObject("ButtonImageOptions4.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        buttonImageOptions4.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.pnlAssignment.OptionsButtonPanel.Buttons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.Utils.PeekFormButton("Save", True, buttonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, 1, -1, False), New DevExpress.Utils.PeekFormButton("Cancel", True, buttonImageOptions4, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, 0, -1, False)})
        Me.pnlAssignment.OptionsButtonPanel.ShowButtonPanel = True
        Me.pnlAssignment.OwnerControl = Me.gcDealerAssignment
        Me.pnlAssignment.Padding = New System.Windows.Forms.Padding(0, 0, 0, 30)
        Me.pnlAssignment.Size = New System.Drawing.Size(272, 202)
        Me.pnlAssignment.TabIndex = 85
        Me.FlyoutPanelControl1.Controls.Add(Me.LayoutControl1)
        Me.FlyoutPanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlyoutPanelControl1.FlyoutPanel = Me.pnlAssignment
        Me.FlyoutPanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.FlyoutPanelControl1.Name = "FlyoutPanelControl1"
        Me.FlyoutPanelControl1.Size = New System.Drawing.Size(272, 172)
        Me.FlyoutPanelControl1.TabIndex = 0
        Me.LayoutControl1.Controls.Add(Me.chkPrimary)
        Me.LayoutControl1.Controls.Add(Me.luDealType)
        Me.LayoutControl1.Controls.Add(Me.txtPercent)
        Me.LayoutControl1.Controls.Add(Me.luSalePerson)
        Me.LayoutControl1.Controls.Add(Me.luDealer)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(2, 2)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup20
        Me.LayoutControl1.Size = New System.Drawing.Size(268, 168)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        Me.chkPrimary.AutoSizeInLayoutControl = True
        Me.chkPrimary.Location = New System.Drawing.Point(185, 60)
        Me.chkPrimary.MenuManager = Me.basebarManager
        Me.chkPrimary.Name = "chkPrimary"
        Me.chkPrimary.Properties.Caption = "Is Primary"
        Me.chkPrimary.Size = New System.Drawing.Size(71, 20)
        Me.chkPrimary.StyleController = Me.LayoutControl1
        Me.chkPrimary.TabIndex = 8
        Me.luDealType.Location = New System.Drawing.Point(71, 84)
        Me.luDealType.MenuManager = Me.basebarManager
        Me.luDealType.Name = "luDealType"
        Me.luDealType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.luDealType.Size = New System.Drawing.Size(185, 20)
        Me.luDealType.StyleController = Me.LayoutControl1
        Me.luDealType.TabIndex = 7
        Me.txtPercent.Location = New System.Drawing.Point(71, 60)
        Me.txtPercent.MenuManager = Me.basebarManager
        Me.txtPercent.Name = "txtPercent"
        Me.txtPercent.Properties.Mask.BeepOnError = True
        Me.txtPercent.Properties.Mask.EditMask = "p1"
        Me.txtPercent.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtPercent.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtPercent.Size = New System.Drawing.Size(110, 20)
        Me.txtPercent.StyleController = Me.LayoutControl1
        Me.txtPercent.TabIndex = 6
        Me.luSalePerson.Location = New System.Drawing.Point(71, 36)
        Me.luSalePerson.MenuManager = Me.basebarManager
        Me.luSalePerson.Name = "luSalePerson"
        Me.luSalePerson.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.luSalePerson.Properties.NullText = ""
        Me.luSalePerson.Properties.NullValuePrompt = "Select Sales Person"
        Me.luSalePerson.Size = New System.Drawing.Size(185, 20)
        Me.luSalePerson.StyleController = Me.LayoutControl1
        Me.luSalePerson.TabIndex = 5
        Me.luDealer.Location = New System.Drawing.Point(71, 12)
        Me.luDealer.MenuManager = Me.basebarManager
        Me.luDealer.Name = "luDealer"
        Me.luDealer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.luDealer.Properties.NullText = ""
        Me.luDealer.Properties.NullValuePrompt = "Select Dealer"
        Me.luDealer.Size = New System.Drawing.Size(185, 20)
        Me.luDealer.StyleController = Me.LayoutControl1
        Me.luDealer.TabIndex = 4
        Me.LayoutControlGroup20.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup20.GroupBordersVisible = False
        Me.LayoutControlGroup20.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem18, Me.EmptySpaceItem4, Me.LayoutControlItem31, Me.LayoutControlItem32, Me.lciType, Me.LayoutControlItem5})
        Me.LayoutControlGroup20.Name = "LayoutControlGroup20"
        Me.LayoutControlGroup20.Size = New System.Drawing.Size(268, 168)
        Me.LayoutControlGroup20.TextVisible = False
        Me.LayoutControlItem18.Control = Me.luDealer
        Me.LayoutControlItem18.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem18.Name = "LayoutControlItem18"
        Me.LayoutControlItem18.Size = New System.Drawing.Size(248, 24)
        Me.LayoutControlItem18.Text = "Dealer"
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(56, 13)
        Me.EmptySpaceItem4.AllowHotTrack = False
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(0, 96)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(248, 52)
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem31.Control = Me.luSalePerson
        Me.LayoutControlItem31.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem31.Name = "LayoutControlItem31"
        Me.LayoutControlItem31.Size = New System.Drawing.Size(248, 24)
        Me.LayoutControlItem31.Text = "Sale Person"
        Me.LayoutControlItem31.TextSize = New System.Drawing.Size(56, 13)
        Me.LayoutControlItem32.Control = Me.txtPercent
        Me.LayoutControlItem32.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem32.Name = "LayoutControlItem32"
        Me.LayoutControlItem32.Size = New System.Drawing.Size(173, 24)
        Me.LayoutControlItem32.Text = "Percent"
        Me.LayoutControlItem32.TextSize = New System.Drawing.Size(56, 13)
        Me.lciType.Control = Me.luDealType
        Me.lciType.Location = New System.Drawing.Point(0, 72)
        Me.lciType.Name = "lciType"
        Me.lciType.Size = New System.Drawing.Size(248, 24)
        Me.lciType.Text = "Type"
        Me.lciType.TextSize = New System.Drawing.Size(56, 13)
        Me.LayoutControlItem5.Control = Me.chkPrimary
        Me.LayoutControlItem5.Location = New System.Drawing.Point(173, 48)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(75, 24)
        Me.LayoutControlItem5.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextToControlDistance = 0
        Me.LayoutControlItem5.TextVisible = False
        Me.pnlSaleCommission.Controls.Add(Me.FlyoutPanelControl2)
        Me.pnlSaleCommission.Location = New System.Drawing.Point(155, 759)
        Me.pnlSaleCommission.Name = "pnlSaleCommission"
        Me.pnlSaleCommission.Options.AnchorType = DevExpress.Utils.Win.PopupToolWindowAnchor.Bottom
        Me.pnlSaleCommission.Options.CloseOnOuterClick = True
        Me.pnlSaleCommission.OptionsButtonPanel.ButtonPanelLocation = DevExpress.Utils.FlyoutPanelButtonPanelLocation.Bottom
        buttonImageOptions5.SvgImage = CType(resources.GetObject("ButtonImageOptions5.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        buttonImageOptions5.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.pnlSaleCommission.OptionsButtonPanel.Buttons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.Utils.PeekFormButton("OK", True, buttonImageOptions5, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, 1, -1, False)})
        Me.pnlSaleCommission.OptionsButtonPanel.ShowButtonPanel = True
        Me.pnlSaleCommission.OwnerControl = Me
        Me.pnlSaleCommission.Padding = New System.Windows.Forms.Padding(0, 0, 0, 30)
        Me.pnlSaleCommission.Size = New System.Drawing.Size(458, 407)
        Me.pnlSaleCommission.TabIndex = 86
        Me.FlyoutPanelControl2.Controls.Add(Me.editSaleCommission)
        Me.FlyoutPanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlyoutPanelControl2.FlyoutPanel = Me.pnlSaleCommission
        Me.FlyoutPanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.FlyoutPanelControl2.Name = "FlyoutPanelControl2"
        Me.FlyoutPanelControl2.Size = New System.Drawing.Size(458, 377)
        Me.FlyoutPanelControl2.TabIndex = 0
        Me.editSaleCommission.AppearanceTitle.FontSizeDelta = 3
        Me.editSaleCommission.AppearanceTitle.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.editSaleCommission.AppearanceTitle.Options.UseFont = True
        Me.editSaleCommission.Dock = System.Windows.Forms.DockStyle.Fill
        Me.editSaleCommission.Location = New System.Drawing.Point(2, 2)
        Me.editSaleCommission.Name = "editSaleCommission"
        Me.editSaleCommission.SaleCommission = Nothing
        Me.editSaleCommission.ShowTitle = True
        Me.editSaleCommission.Size = New System.Drawing.Size(454, 373)
        Me.editSaleCommission.TabIndex = 0
        Me.editSaleCommission.Text = "Sale Commission"
        Me.LabelControl2.AllowHtmlString = True
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.WordWrap = WordWrap.NoWrap
        Me.LabelControl2.AutoSizeMode = LabelAutoSizeMode.Vertical
        Me.LabelControl2.Dock = DockStyle.Top
        Me.LabelControl2.Location = New Point(0, 0)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New Size(454, 182)
        Me.LabelControl2.TabIndex = 87
        Me.LabelControl2.Text = resources.GetString("LabelControl2.Text")
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl2)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(2, 2)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(454, 204)
        Me.XtraScrollableControl1.TabIndex = 88
        Me.panelPaymentHelp.Controls.Add(Me.FlyoutPanelControl3)
        Me.panelPaymentHelp.Location = New System.Drawing.Point(956, 791)
        Me.panelPaymentHelp.Name = "panelPaymentHelp"
        Me.panelPaymentHelp.OptionsButtonPanel.ButtonPanelLocation = DevExpress.Utils.FlyoutPanelButtonPanelLocation.Bottom
        buttonImageOptions6.SvgImage = CType(resources.GetObject("ButtonImageOptions6.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        buttonImageOptions6.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.panelPaymentHelp.OptionsButtonPanel.Buttons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.Utils.PeekFormButton("OK", True, buttonImageOptions6, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1, False)})
        Me.panelPaymentHelp.OptionsButtonPanel.ShowButtonPanel = True
        Me.panelPaymentHelp.Padding = New System.Windows.Forms.Padding(0, 0, 0, 30)
        Me.panelPaymentHelp.Size = New System.Drawing.Size(458, 238)
        Me.panelPaymentHelp.TabIndex = 89
        Me.FlyoutPanelControl3.Controls.Add(Me.XtraScrollableControl1)
        Me.FlyoutPanelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlyoutPanelControl3.FlyoutPanel = Me.panelPaymentHelp
        Me.FlyoutPanelControl3.Location = New System.Drawing.Point(0, 0)
        Me.FlyoutPanelControl3.Name = "FlyoutPanelControl3"
        Me.FlyoutPanelControl3.Size = New System.Drawing.Size(458, 208)
        Me.FlyoutPanelControl3.TabIndex = 0
        Me.AdornerUIManager1.Elements.Add(Me.highlightGuide)
        Me.AdornerUIManager1.Owner = Me
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Category = xUi.BaseForm.FormCategory.Main
        Me.ClientSize = New System.Drawing.Size(1476, 1068)
        Me.Controls.Add(Me.panelPaymentHelp)
        Me.Controls.Add(Me.pnlSaleCommission)
        Me.Controls.Add(Me.pnlAssignment)
        Me.Controls.Add(Me.layMain)
        Me.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.HeaderTitle = "Sales File Viewer"
        Me.IconOptions.Icon = CType(resources.GetObject("frmSale.IconOptions.Icon"), System.Drawing.Icon)
        Me.IconPNG = CType(resources.GetObject("$this.IconPNG"), System.Drawing.Image)
        Me.LayoutControl = Me.layMain
        Me.LayoutControlTabGroup = Me.tabgroupMain
        Me.Name = "frmSale"
        Me.Tag = "Sale #: {0}"
        Me.Text = "Sale loading..."
        Me.TitlePrefix = "Sale"
        Me.TitlePrefixShort = "SF"
        Me.Controls.SetChildIndex(Me.layMain, 0)
        Me.Controls.SetChildIndex(Me.pnlAssignment, 0)
        Me.Controls.SetChildIndex(Me.pnlSaleCommission, 0)
        Me.Controls.SetChildIndex(Me.panelPaymentHelp, 0)
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.layMain.ResumeLayout(False)
        CType(Me.txtTotalDealerPayments.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEstimatedGrossProfitContractValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEstimatedGrossProfitMonthlyRecurring.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEstimatedGrossProfitOnceOff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luExpectation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luConfidence.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalMaterialGP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalMaterialSell.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalMaterialCost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEstimatedSalePriceContractValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEstimatedSalePriceTerm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEstimatedSalePriceMonthlyRecurring.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEstimatedSalePriceOnceOff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tlProductGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tlLeadSource.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalAnnualRetailRevenueProposed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalRetainedEarningsProposed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSolutionProposed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSolutionRisks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSolutionCurrentState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDealerStatusComment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSupportReference.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luStatusPayment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteSaleReady.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteSaleReady.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngagementType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEngagementType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNCPRef.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luTechnicalManager.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luProjectManager.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luCommissionPaymentStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteReadyToOrder.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteReadyToOrder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tluStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btneProjectNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcDealerAssignment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvDealerAssignment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbteAssignmentType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rluDealType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteFinalisedDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteFinalisedDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteProvisionedDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteProvisionedDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteSubmissionDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteSubmissionDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PritetroLinkEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOrderNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTRNReference.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxim.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceReference.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrossMarginDifferential.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProgressiveGrossMargin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalCost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExpenseCost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTechname.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteCompletedDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteCompletedDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCurrentETA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuotedPrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtActionCost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaterialCost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJobNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJobDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSaleComments.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteInstallDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteInstallDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPONReference.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteSaleDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteSaleDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luFinance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luDealerManager.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luProjectCoordinator.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMultiplierOverride.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDealer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabInstallComments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem63, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem66, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem67, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem68, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem69, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabNotesJob, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabgroupMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabFinancialSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lgDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCommissionPaymentStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciLeadSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPRITETROLink, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDealerStatusComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgEstimate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciEstimatedSalePriceContractValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciEstimatedSalePriceOnceOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciEstimatedSalePriceMonthlyRecurring, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciEstimatedSalePriceTerm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTotalAnnualRetailRevenueProposed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTotalRetainedEarningsProposed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabTask, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabMaterial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabContract, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabServiceQualification, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgSQ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabNotesSale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabNotesClient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabAttachments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabSaleCommission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lgDealerPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgSaleCommission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabVendorCommission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lgSupplierCommissionPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgMobile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgCallplan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCallplan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tgTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgSaleType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDealer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciEngagementType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciProjectNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSaleDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciReadyToOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSubmissionDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciProvisionedDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFinalisedDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgReference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInvoiceReference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciMaxim, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciNCPRef, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSupportReference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgUserAssignments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPartnerSupportManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciProjectManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgSaleDealerAssignment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTotalMaterialCostPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTotalMaterialSellPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTotalMaterialGrossProfit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciStatusPayment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlAssignment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAssignment.ResumeLayout(False)
        CType(Me.FlyoutPanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanelControl1.ResumeLayout(False)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.chkPrimary.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luDealType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPercent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luSalePerson.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luDealer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlSaleCommission, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSaleCommission.ResumeLayout(False)
        CType(Me.FlyoutPanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanelControl2.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.panelPaymentHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelPaymentHelp.ResumeLayout(False)
        CType(Me.FlyoutPanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanelControl3.ResumeLayout(False)
        CType(Me.AdornerUIManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


#End Region
End Class
