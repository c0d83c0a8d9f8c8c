Namespace xWinClient
Partial Class frmDealer
    Inherits Belnorex.xUi.BaseDetailForm


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDealer))
        Me.LayoutControlGroup9.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem45})
        Me.LayoutControlGroup9.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup9.Name = "LayoutControlGroup9"
        Me.LayoutControlGroup9.Size = New System.Drawing.Size(1224, 471)
        Me.LayoutControlGroup9.Text = "Partner Group Memberships"
        Me.LayoutControlItem45.Control = Me.grdDealer
        Me.LayoutControlItem45.CustomizationFormText = "LayoutControlItem45"
        Me.LayoutControlItem45.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem45.Name = "LayoutControlItem45"
        Me.LayoutControlItem45.Size = New System.Drawing.Size(1224, 471)
        Me.LayoutControlItem45.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem45.TextVisible = False
        '
        'LayoutControlGroup15
        '
        Me.LayoutControlGroup15.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem13})
        Me.LayoutControlGroup15.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup15.Name = "LayoutControlGroup15"
        Me.LayoutControlGroup15.Size = New System.Drawing.Size(1224, 471)
        Me.LayoutControlGroup15.Text = "Bands"
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.gridBand
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(1224, 471)
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem13.TextVisible = False
        '
        'LayoutControlGroup8
        '
        Me.LayoutControlGroup8.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem25, Me.LayoutControlItem26, Me.lciBillFromDealer})
        Me.LayoutControlGroup8.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup8.Name = "LayoutControlGroup8"
        Me.LayoutControlGroup8.Size = New System.Drawing.Size(453, 170)
        Me.LayoutControlGroup8.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.AllowHtmlStringInCaption = True
        Me.LayoutControlItem2.Control = Me.TradingNameEdit
        Me.LayoutControlItem2.CustomizationFormText = "Trading Name"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(429, 24)
        Me.LayoutControlItem2.Text = "<B>Trading Name</B>"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.LegalNameEdit
        Me.LayoutControlItem3.CustomizationFormText = "Legal Name"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(429, 24)
        Me.LayoutControlItem3.Text = "Legal Name"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlItem25
        '
        Me.LayoutControlItem25.Control = Me.ABNEdit
        Me.LayoutControlItem25.CustomizationFormText = "ABN/ARBN:"
        Me.LayoutControlItem25.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem25.Name = "LayoutControlItem25"
        Me.LayoutControlItem25.Size = New System.Drawing.Size(429, 24)
        Me.LayoutControlItem25.Text = "ABN/ARBN:"
        Me.LayoutControlItem25.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlItem26
        '
        Me.LayoutControlItem26.Control = Me.ACNEdit
        Me.LayoutControlItem26.CustomizationFormText = "ACN:"
        Me.LayoutControlItem26.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem26.Name = "LayoutControlItem26"
        Me.LayoutControlItem26.Size = New System.Drawing.Size(429, 24)
        Me.LayoutControlItem26.Text = "ACN:"
        Me.LayoutControlItem26.TextSize = New System.Drawing.Size(130, 13)
        '
        'lciBillFromDealer
        '
        Me.lciBillFromDealer.Control = Me.luBillFromDealer
        Me.lciBillFromDealer.CustomizationFormText = "Default Bill From Partner:"
        Me.lciBillFromDealer.Location = New System.Drawing.Point(0, 96)
        Me.lciBillFromDealer.Name = "lciBillFromDealer"
        Me.lciBillFromDealer.Size = New System.Drawing.Size(429, 50)
        Me.lciBillFromDealer.Text = "Default Bill From Partner:"
        Me.lciBillFromDealer.TextSize = New System.Drawing.Size(130, 13)
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.Location = New System.Drawing.Point(453, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(10, 170)
        '
        'LayoutControlGroup14
        '
        Me.LayoutControlGroup14.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem28, Me.LayoutControlItem29, Me.LayoutControlItem1, Me.LayoutControlItem9, Me.LayoutControlItem8, Me.LayoutControlItem10})
        Me.LayoutControlGroup14.Location = New System.Drawing.Point(463, 0)
        Me.LayoutControlGroup14.Name = "LayoutControlGroup14"
        Me.LayoutControlGroup14.Size = New System.Drawing.Size(412, 170)
        Me.LayoutControlGroup14.TextVisible = False
        '
        'LayoutControlItem28
        '
        Me.LayoutControlItem28.AllowHtmlStringInCaption = True
        Me.LayoutControlItem28.Control = Me.StatusEdit
        Me.LayoutControlItem28.CustomizationFormText = "Type"
        Me.LayoutControlItem28.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem28.Name = "LayoutControlItem28"
        Me.LayoutControlItem28.Size = New System.Drawing.Size(388, 24)
        Me.LayoutControlItem28.Text = "<B>Status</B>"
        Me.LayoutControlItem28.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlItem29
        '
        Me.LayoutControlItem29.AllowHtmlStringInCaption = True
        Me.LayoutControlItem29.Control = Me.TypeEdit
        Me.LayoutControlItem29.CustomizationFormText = "Status"
        Me.LayoutControlItem29.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem29.Name = "LayoutControlItem29"
        Me.LayoutControlItem29.Size = New System.Drawing.Size(388, 24)
        Me.LayoutControlItem29.Text = "<B>Type</B>"
        Me.LayoutControlItem29.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.AllowHtmlStringInCaption = True
        Me.LayoutControlItem1.Control = Me.CodeEdit
        Me.LayoutControlItem1.CustomizationFormText = "Code"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(388, 24)
        Me.LayoutControlItem1.Text = "<B>Code</B>"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.luAccountsOfficer
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(388, 24)
        Me.LayoutControlItem9.Text = "Primary Accounts Officer"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.luSalesCoordinator
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 96)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(388, 24)
        Me.LayoutControlItem8.Text = "Primary Sales Co-Ordinator"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.luDealerPrincipal
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 120)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(388, 26)
        Me.LayoutControlItem10.Text = "Primary Partner Principal"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(130, 13)
        '
        'TabbedControlGroup2
        '
        Me.TabbedControlGroup2.Location = New System.Drawing.Point(875, 0)
        Me.TabbedControlGroup2.Name = "TabbedControlGroup2"
        Me.TabbedControlGroup2.SelectedTabPage = Me.LayoutControlGroup2
        Me.TabbedControlGroup2.Size = New System.Drawing.Size(373, 170)
        Me.TabbedControlGroup2.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup2, Me.LayoutControlGroup3, Me.LayoutControlGroup17})
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.CaptionImageOptions.SvgImage = CType(resources.GetObject("LayoutControlGroup2.CaptionImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlGroup2.CaptionImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem37, Me.lciReportingGroup, Me.lciSalesSolutionManager, Me.lciTechnicalManager, Me.LayoutControlItem46})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(349, 120)
        Me.LayoutControlGroup2.Text = "TBSD Support:"
        '
        'LayoutControlItem37
        '
        Me.LayoutControlItem37.Control = Me.luPartnerSupportManager
        Me.LayoutControlItem37.CustomizationFormText = "Account Manager"
        Me.LayoutControlItem37.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem37.Name = "LayoutControlItem37"
        Me.LayoutControlItem37.Size = New System.Drawing.Size(349, 24)
        Me.LayoutControlItem37.Text = "Partner Support Manager:"
        Me.LayoutControlItem37.TextSize = New System.Drawing.Size(130, 13)
        '
        'lciReportingGroup
        '
        Me.lciReportingGroup.Control = Me.luReportingGroup
        Me.lciReportingGroup.Location = New System.Drawing.Point(0, 0)
        Me.lciReportingGroup.Name = "lciReportingGroup"
        Me.lciReportingGroup.Size = New System.Drawing.Size(349, 24)
        Me.lciReportingGroup.Text = "Reporting Group:"
        Me.lciReportingGroup.TextSize = New System.Drawing.Size(130, 13)
        '
        'lciSalesSolutionManager
        '
        Me.lciSalesSolutionManager.Control = Me.luSalesSolutionsManager
        Me.lciSalesSolutionManager.Location = New System.Drawing.Point(0, 24)
        Me.lciSalesSolutionManager.Name = "lciSalesSolutionManager"
        Me.lciSalesSolutionManager.Size = New System.Drawing.Size(349, 24)
        Me.lciSalesSolutionManager.Text = "Sale Solution Manager:"
        Me.lciSalesSolutionManager.TextSize = New System.Drawing.Size(130, 13)
        '
        'lciTechnicalManager
        '
        Me.lciTechnicalManager.Control = Me.luTechnicalManager
        Me.lciTechnicalManager.Location = New System.Drawing.Point(0, 48)
        Me.lciTechnicalManager.Name = "lciTechnicalManager"
        Me.lciTechnicalManager.Size = New System.Drawing.Size(349, 24)
        Me.lciTechnicalManager.Text = "Technical Manager:"
        Me.lciTechnicalManager.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlItem46
        '
        Me.LayoutControlItem46.Control = Me.luBusinessManager
        Me.LayoutControlItem46.Location = New System.Drawing.Point(0, 96)
        Me.LayoutControlItem46.Name = "LayoutControlItem46"
        Me.LayoutControlItem46.Size = New System.Drawing.Size(349, 24)
        Me.LayoutControlItem46.Text = "Business Manager:"
        Me.LayoutControlItem46.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.CaptionImageOptions.SvgImage = CType(resources.GetObject("LayoutControlGroup3.CaptionImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlGroup3.CaptionImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem35, Me.LayoutControlItem7, Me.LayoutControlItem6, Me.LayoutControlItem5})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(349, 120)
        Me.LayoutControlGroup3.Text = "Telstra"
        '
        'LayoutControlItem35
        '
        Me.LayoutControlItem35.Control = Me.DealerCodeEdit
        Me.LayoutControlItem35.CustomizationFormText = "Carrier Dealer Code"
        Me.LayoutControlItem35.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem35.MaxSize = New System.Drawing.Size(0, 24)
        Me.LayoutControlItem35.MinSize = New System.Drawing.Size(172, 24)
        Me.LayoutControlItem35.Name = "LayoutControlItem35"
        Me.LayoutControlItem35.Size = New System.Drawing.Size(349, 24)
        Me.LayoutControlItem35.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem35.Text = "Telstra Dealer Code:"
        Me.LayoutControlItem35.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.txtTPSACode
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(349, 48)
        Me.LayoutControlItem7.Text = "TPSA Code:"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.txtOnlineServicesCode
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(349, 24)
        Me.LayoutControlItem6.Text = "Online Services Code:"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.txtPremiseCode
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(349, 24)
        Me.LayoutControlItem5.Text = "Premise Code:"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlGroup17
        '
        Me.LayoutControlGroup17.CaptionImageOptions.SvgImage = CType(resources.GetObject("LayoutControlGroup17.CaptionImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlGroup17.CaptionImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.LayoutControlGroup17.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem12, Me.EmptySpaceItem2, Me.LayoutControlItem30, Me.LayoutControlItem53, Me.LayoutControlItem54})
        Me.LayoutControlGroup17.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup17.Name = "LayoutControlGroup17"
        Me.LayoutControlGroup17.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup17.Size = New System.Drawing.Size(349, 120)
        Me.LayoutControlGroup17.Text = "Multipliers"
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.txtMultiplierComplexData
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(349, 24)
        Me.LayoutControlItem12.Text = "Complex Data:"
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(71, 13)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 96)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(349, 24)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem30
        '
        Me.LayoutControlItem30.Control = Me.txtMultiplierFixed
        Me.LayoutControlItem30.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem30.Name = "LayoutControlItem30"
        Me.LayoutControlItem30.Size = New System.Drawing.Size(349, 24)
        Me.LayoutControlItem30.Text = "Fixed:"
        Me.LayoutControlItem30.TextSize = New System.Drawing.Size(71, 13)
        '
        'LayoutControlItem53
        '
        Me.LayoutControlItem53.Control = Me.txtMultiplierMobility
        Me.LayoutControlItem53.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem53.Name = "LayoutControlItem53"
        Me.LayoutControlItem53.Size = New System.Drawing.Size(349, 24)
        Me.LayoutControlItem53.Text = "Mobility:"
        Me.LayoutControlItem53.TextSize = New System.Drawing.Size(71, 13)
        '
        'LayoutControlItem54
        '
        Me.LayoutControlItem54.Control = Me.txtMultiplierTBS
        Me.LayoutControlItem54.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem54.Name = "LayoutControlItem54"
        Me.LayoutControlItem54.Size = New System.Drawing.Size(349, 24)
        Me.LayoutControlItem54.Text = "TBS:"
        Me.LayoutControlItem54.TextSize = New System.Drawing.Size(71, 13)
        '
        'PRITETROMenu
        '
        Me.PRITETROMenu.MenuCaption = "TBS Pricing Tool"
        Me.PRITETROMenu.Name = "PRITETROMenu"
        Me.PRITETROMenu.ShowCaption = True
        '
        'svgImages
        '
        Me.svgImages.Add("fail", "image://svgimages/richedit/clearheaderandfooter.svg")
        Me.svgImages.Add("success", "image://svgimages/content/checkbox.svg")
        '
        'frmDealer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.Category = Belnorex.xUi.BaseForm.FormCategory.Code
        Me.ClientSize = New System.Drawing.Size(1302, 824)
        Me.Controls.Add(Me.LayoutControl1)
        Me.HeaderColor = System.Drawing.Color.LightCoral
        Me.HeaderTitle = "Partner Viewer"
        Me.IconOptions.Icon = CType(resources.GetObject("frmDealer.IconOptions.Icon"), System.Drawing.Icon)
        Me.IconPNG = CType(resources.GetObject("$this.IconPNG"), System.Drawing.Image)
        Me.LayoutControl = Me.LayoutControl1
        Me.LayoutControlTabGroup = Me.TabbedControlGroup1
        Me.Name = "frmDealer"
        Me.Text = "Partner loading..."
        Me.Controls.SetChildIndex(Me.LayoutControl1, 0)
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.luSupplierStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luReferralPartnerStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteTelstraTNDAExpiry.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteTelstraTNDAExpiry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luTelstraTNDAStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteTelstraTPSAExpiry.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteTelstraTPSAExpiry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luTelstraTPSAStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteTelstraTDAExpiry.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteTelstraTDAExpiry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luTelstraTDAStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtP2PStatusComment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luTelstraTPSNAStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteTelstraTPSNAExpiry.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteTelstraTPSNAExpiry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtP2PTerms.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtP2PSignedOn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtP2PSignedBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luP2PExperience.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luP2PStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luTechnicalManager.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luBusinessManager.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luSalesSolutionsManager.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luPaymentStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luReportingGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountingName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luDealerPrincipal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luAccountsOfficer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luSalesCoordinator.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact2PositionEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact1PositionEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact2EmailEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact1EmailEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTPSACode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOnlineServicesCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPremiseCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StoreEmailTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StoreFaxTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StorePhoneTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StorePositionTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StoreContactTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PurchasingEmailTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PurchasingFaxTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PurchasingPhoneTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PurchasingPositionTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PurchasingContactTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDealer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvDealer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rluDealerGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBankAccountNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBankBSB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBankAccountName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBankName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luDealerAdd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luCategoryAdd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstDealer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luPartnerSupportManager.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DealerCodeEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OfficeEmailEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentsEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ACNEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ABNEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact2AltPhoneEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact2PhoneEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact2Edit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact1AltPhoneEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact1PhoneEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact1Edit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OfficeFaxEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OfficePhoneEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LegalNameEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TradingNameEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodeEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UserGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UserGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.VendorGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VendorGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VendorAction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ManufacturerLookup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PRITETROEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VendorTypeLookup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VendorNewEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PRITETRODisabledEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luBillFromDealer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TypeEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMultiplierComplexData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMultiplierFixed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMultiplierMobility.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMultiplierTBS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabContacts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UserGridItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPaymentStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabAgreements, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lgTelstraTDA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTelstraTDAStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTelstraTDAExpiry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lgTelstraTPSA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTelstraTPSAStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTelstraTPSAExpiry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciP2PTerms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciP2PSignedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciP2PExperience, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciP2PStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciP2PStatusComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lgTelstraTNDA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTelstraTNDAStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTelstraTNDAExpiry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lgTelstraTPSNA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTelstraTPSNAExpiry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTelstraTPSNAStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lgSupplier, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSupplierStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lgReferralPartner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciReferralPartnerStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NotesGridItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabVendors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VendorGridItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabAssociates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcilstCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciluCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabAttachment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AttachmentItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciBillFromDealer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciReportingGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSalesSolutionManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTechnicalManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PRITETROMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.svgImages, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
