Partial Class frmSale
    Inherits Belnorex.xUi.BaseDetailForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSale))
        Me.LayoutControlGroup18.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem58, Me.LayoutControlItem57, Me.LayoutControlItem65, Me.LayoutControlItem66, Me.LayoutControlItem67, Me.LayoutControlItem68, Me.LayoutControlItem69})
        Me.LayoutControlGroup18.Location = New System.Drawing.Point(506, 0)
        Me.LayoutControlGroup18.Name = "LayoutControlGroup18"
        Me.LayoutControlGroup18.OptionsItemText.TextToControlDistance = 4
        Me.LayoutControlGroup18.OptionsPrint.AppearanceGroupCaption.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlGroup18.OptionsPrint.AppearanceGroupCaption.Options.UseFont = True
        Me.LayoutControlGroup18.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlGroup18.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.LayoutControlGroup18.Size = New System.Drawing.Size(507, 185)
        Me.LayoutControlGroup18.TextVisible = False
        '
        'LayoutControlItem58
        '
        Me.LayoutControlItem58.Control = Me.txtActionCost
        Me.LayoutControlItem58.CustomizationFormText = "Action Cost"
        Me.LayoutControlItem58.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem58.Name = "LayoutControlItem58"
        Me.LayoutControlItem58.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlItem58.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.LayoutControlItem58.Size = New System.Drawing.Size(483, 24)
        Me.LayoutControlItem58.Text = "Action Cost"
        Me.LayoutControlItem58.TextSize = New System.Drawing.Size(121, 13)
        '
        'LayoutControlItem57
        '
        Me.LayoutControlItem57.Control = Me.txtMaterialCost
        Me.LayoutControlItem57.CustomizationFormText = "Material Cost"
        Me.LayoutControlItem57.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem57.Name = "LayoutControlItem57"
        Me.LayoutControlItem57.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlItem57.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.LayoutControlItem57.Size = New System.Drawing.Size(483, 24)
        Me.LayoutControlItem57.Text = "Material Cost"
        Me.LayoutControlItem57.TextSize = New System.Drawing.Size(121, 13)
        '
        'LayoutControlItem65
        '
        Me.LayoutControlItem65.Control = Me.txtExpenseCost
        Me.LayoutControlItem65.CustomizationFormText = "Expense Cost"
        Me.LayoutControlItem65.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem65.Name = "LayoutControlItem65"
        Me.LayoutControlItem65.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlItem65.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.LayoutControlItem65.Size = New System.Drawing.Size(483, 24)
        Me.LayoutControlItem65.Text = "Expense Cost"
        Me.LayoutControlItem65.TextSize = New System.Drawing.Size(121, 13)
        '
        'LayoutControlItem66
        '
        Me.LayoutControlItem66.Control = Me.txtTotalCost
        Me.LayoutControlItem66.CustomizationFormText = "Total Cost"
        Me.LayoutControlItem66.Location = New System.Drawing.Point(0, 89)
        Me.LayoutControlItem66.Name = "LayoutControlItem66"
        Me.LayoutControlItem66.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlItem66.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.LayoutControlItem66.Size = New System.Drawing.Size(483, 24)
        Me.LayoutControlItem66.Text = "Total Cost"
        Me.LayoutControlItem66.TextSize = New System.Drawing.Size(121, 13)
        '
        'LayoutControlItem67
        '
        Me.LayoutControlItem67.Control = Me.LabelControl9
        Me.LayoutControlItem67.CustomizationFormText = "LayoutControlItem67"
        Me.LayoutControlItem67.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem67.Name = "LayoutControlItem67"
        Me.LayoutControlItem67.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlItem67.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.LayoutControlItem67.Size = New System.Drawing.Size(483, 17)
        Me.LayoutControlItem67.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem67.TextVisible = False
        '
        'LayoutControlItem68
        '
        Me.LayoutControlItem68.Control = Me.txtProgressiveGrossMargin
        Me.LayoutControlItem68.CustomizationFormText = "Progressive Gross Margin"
        Me.LayoutControlItem68.Location = New System.Drawing.Point(0, 113)
        Me.LayoutControlItem68.Name = "LayoutControlItem68"
        Me.LayoutControlItem68.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlItem68.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.LayoutControlItem68.Size = New System.Drawing.Size(483, 24)
        Me.LayoutControlItem68.Text = "Progressive Gross Margin"
        Me.LayoutControlItem68.TextSize = New System.Drawing.Size(121, 13)
        '
        'LayoutControlItem69
        '
        Me.LayoutControlItem69.Control = Me.txtGrossMarginDifferential
        Me.LayoutControlItem69.CustomizationFormText = "Gross Margin Diffrential"
        Me.LayoutControlItem69.Location = New System.Drawing.Point(0, 137)
        Me.LayoutControlItem69.Name = "LayoutControlItem69"
        Me.LayoutControlItem69.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlItem69.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.LayoutControlItem69.Size = New System.Drawing.Size(483, 24)
        Me.LayoutControlItem69.Text = "Gross Margin Diffrential"
        Me.LayoutControlItem69.TextSize = New System.Drawing.Size(121, 13)
        '
        'tabNotesJob
        '
        Me.tabNotesJob.CaptionImageOptions.Image = CType(resources.GetObject("tabNotesJob.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.tabNotesJob.CustomizationFormText = "Job Notes"
        Me.tabNotesJob.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem50})
        Me.tabNotesJob.Location = New System.Drawing.Point(0, 0)
        Me.tabNotesJob.Name = "tabNotesJob"
        Me.tabNotesJob.OptionsItemText.TextToControlDistance = 4
        Me.tabNotesJob.OptionsPrint.AppearanceGroupCaption.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.tabNotesJob.OptionsPrint.AppearanceGroupCaption.Options.UseFont = True
        Me.tabNotesJob.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.tabNotesJob.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.tabNotesJob.OptionsToolTip.ToolTip = "If there is a job that is linked to the sale, the job notes will be visable here."
        Me.tabNotesJob.OptionsToolTip.ToolTipTitle = "Job Notes"
        Me.tabNotesJob.Size = New System.Drawing.Size(1013, 614)
        Me.tabNotesJob.Text = "Job Notes"
        Me.tabNotesJob.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'LayoutControlItem50
        '
        Me.LayoutControlItem50.Control = Me.GridJobNotes
        Me.LayoutControlItem50.CustomizationFormText = "LayoutControlItem50"
        Me.LayoutControlItem50.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem50.Name = "LayoutControlItem50"
        Me.LayoutControlItem50.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlItem50.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.LayoutControlItem50.Size = New System.Drawing.Size(1013, 614)
        Me.LayoutControlItem50.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem50.TextVisible = False
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "Top Group"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.tabgroupMain, Me.LayoutControlGroup5})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.OptionsItemText.TextToControlDistance = 4
        Me.LayoutControlGroup1.OptionsPrint.AppearanceGroupCaption.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlGroup1.OptionsPrint.AppearanceGroupCaption.Options.UseFont = True
        Me.LayoutControlGroup1.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlGroup1.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(4, 4, 4, 4)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1365, 701)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'tabgroupMain
        '
        Me.tabgroupMain.CustomizationFormText = "Main Tab Group"
        Me.tabgroupMain.Location = New System.Drawing.Point(0, 184)
        Me.tabgroupMain.Name = "tabgroupMain"
        Me.tabgroupMain.Padding = New DevExpress.XtraLayout.Utils.Padding(4, 4, 4, 4)
        Me.tabgroupMain.SelectedTabPage = Me.tabVendorCommission
        Me.tabgroupMain.Size = New System.Drawing.Size(1357, 509)
        Me.tabgroupMain.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lgDetail, Me.tabFinancialSummary, Me.tabTask, Me.tabMaterial, Me.tabContract, Me.tabServiceQualification, Me.tabNotesSale, Me.tabNotesClient, Me.tabAttachments, Me.tabSaleCommission, Me.tabVendorCommission, Me.lcgMobile, Me.lcgCallplan})
        '
        'tabFinancialSummary
        '
        Me.tabFinancialSummary.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem35, Me.EmptySpaceItem6, Me.LayoutControlItem47, Me.LayoutControlItem48})
        Me.tabFinancialSummary.Location = New System.Drawing.Point(0, 0)
        Me.tabFinancialSummary.Name = "tabFinancialSummary"
        Me.tabFinancialSummary.Size = New System.Drawing.Size(1343, 469)
        Me.tabFinancialSummary.Text = "Financial Summary"
        '
        'LayoutControlItem35
        '
        Me.LayoutControlItem35.Control = Me.gridFinancials
        Me.LayoutControlItem35.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem35.Name = "LayoutControlItem35"
        Me.LayoutControlItem35.Size = New System.Drawing.Size(1343, 445)
        Me.LayoutControlItem35.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem35.TextVisible = False
        '
        'EmptySpaceItem6
        '
        Me.EmptySpaceItem6.AllowHotTrack = False
        Me.EmptySpaceItem6.Location = New System.Drawing.Point(421, 0)
        Me.EmptySpaceItem6.Name = "EmptySpaceItem6"
        Me.EmptySpaceItem6.Size = New System.Drawing.Size(922, 24)
        Me.EmptySpaceItem6.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem47
        '
        Me.LayoutControlItem47.AllowHtmlStringInCaption = True
        Me.LayoutControlItem47.Control = Me.txtTotalDealerPayments
        Me.LayoutControlItem47.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem47.Name = "LayoutControlItem47"
        Me.LayoutControlItem47.Size = New System.Drawing.Size(282, 24)
        Me.LayoutControlItem47.Text = "Total Dealer Payments Made:"
        Me.LayoutControlItem47.TextSize = New System.Drawing.Size(141, 13)
        '
        'LayoutControlItem48
        '
        Me.LayoutControlItem48.Control = Me.LabelControl3
        Me.LayoutControlItem48.Location = New System.Drawing.Point(282, 0)
        Me.LayoutControlItem48.Name = "LayoutControlItem48"
        Me.LayoutControlItem48.Size = New System.Drawing.Size(139, 24)
        Me.LayoutControlItem48.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem48.TextVisible = False
        '
        'lgDetail
        '
        Me.lgDetail.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup21, Me.lciPRITETROLink, Me.LayoutControlItem52, Me.lciDealerStatusComment, Me.TabbedControlGroup3, Me.lcgEstimate, Me.EmptySpaceItem8, Me.EmptySpaceItem5, Me.LayoutControlItem2, Me.LayoutControlItem9})
        Me.lgDetail.Location = New System.Drawing.Point(0, 0)
        Me.lgDetail.Name = "lgDetail"
        Me.lgDetail.Size = New System.Drawing.Size(1343, 469)
        Me.lgDetail.Text = "Details"
        '
        'LayoutControlGroup21
        '
        Me.LayoutControlGroup21.CaptionImageOptions.Image = CType(resources.GetObject("LayoutControlGroup21.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.LayoutControlGroup21.CustomizationFormText = "Details:"
        Me.LayoutControlGroup21.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.LayoutControlGroup21.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem7, Me.SimpleSeparator7, Me.lciCommissionPaymentStatus, Me.LayoutControlItem15, Me.lciLeadSource, Me.LayoutControlItem3})
        Me.LayoutControlGroup21.Location = New System.Drawing.Point(0, 208)
        Me.LayoutControlGroup21.Name = "LayoutControlGroup21"
        Me.LayoutControlGroup21.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup21.OptionsItemText.TextToControlDistance = 4
        Me.LayoutControlGroup21.OptionsPrint.AppearanceGroupCaption.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlGroup21.OptionsPrint.AppearanceGroupCaption.Options.UseFont = True
        Me.LayoutControlGroup21.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlGroup21.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.LayoutControlGroup21.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 2, 2)
        Me.LayoutControlGroup21.Size = New System.Drawing.Size(386, 156)
        Me.LayoutControlGroup21.Text = "Details:"
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.luFinance
        Me.LayoutControlItem7.CustomizationFormText = "Finance: "
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 101)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlItem7.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.LayoutControlItem7.Size = New System.Drawing.Size(370, 24)
        Me.LayoutControlItem7.Text = "Finance: "
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(138, 13)
        '
        'SimpleSeparator7
        '
        Me.SimpleSeparator7.AllowHotTrack = False
        Me.SimpleSeparator7.CustomizationFormText = "SimpleSeparator7"
        Me.SimpleSeparator7.Location = New System.Drawing.Point(0, 100)
        Me.SimpleSeparator7.Name = "SimpleSeparator7"
        Me.SimpleSeparator7.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.SimpleSeparator7.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.SimpleSeparator7.Size = New System.Drawing.Size(370, 1)
        Me.SimpleSeparator7.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        '
        'lciCommissionPaymentStatus
        '
        Me.lciCommissionPaymentStatus.Control = Me.luCommissionPaymentStatus
        Me.lciCommissionPaymentStatus.CustomizationFormText = "Dealer Payment Override:"
        Me.lciCommissionPaymentStatus.Location = New System.Drawing.Point(0, 28)
        Me.lciCommissionPaymentStatus.Name = "lciCommissionPaymentStatus"
        Me.lciCommissionPaymentStatus.Size = New System.Drawing.Size(370, 24)
        Me.lciCommissionPaymentStatus.Text = "Commission Payment Status:"
        Me.lciCommissionPaymentStatus.TextSize = New System.Drawing.Size(138, 13)
        Me.lciCommissionPaymentStatus.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.txtMultiplierOverride
        Me.LayoutControlItem15.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(370, 28)
        Me.LayoutControlItem15.Text = "Sale Multiplier Override:"
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(138, 13)
        '
        'lciLeadSource
        '
        Me.lciLeadSource.Control = Me.tlLeadSource
        Me.lciLeadSource.Location = New System.Drawing.Point(0, 52)
        Me.lciLeadSource.Name = "lciLeadSource"
        Me.lciLeadSource.Size = New System.Drawing.Size(370, 24)
        Me.lciLeadSource.Text = "Lead Source:"
        Me.lciLeadSource.TextSize = New System.Drawing.Size(138, 13)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.tlProductGroup
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 76)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(370, 24)
        Me.LayoutControlItem3.Text = "Product Group:"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(138, 13)
        '
        'lciPRITETROLink
        '
        Me.lciPRITETROLink.Control = Me.PritetroLinkEdit1
        Me.lciPRITETROLink.CustomizationFormText = "Site Client PRITETRO Link:"
        Me.lciPRITETROLink.Location = New System.Drawing.Point(0, 182)
        Me.lciPRITETROLink.MaxSize = New System.Drawing.Size(386, 26)
        Me.lciPRITETROLink.MinSize = New System.Drawing.Size(386, 26)
        Me.lciPRITETROLink.Name = "lciPRITETROLink"
        Me.lciPRITETROLink.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lciPRITETROLink.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.lciPRITETROLink.Size = New System.Drawing.Size(386, 26)
        Me.lciPRITETROLink.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciPRITETROLink.Text = "Site Client PRITETRO Link:"
        Me.lciPRITETROLink.TextSize = New System.Drawing.Size(141, 13)
        '
        'LayoutControlItem52
        '
        Me.LayoutControlItem52.Control = Me.txtSaleComments
        Me.LayoutControlItem52.CustomizationFormText = "This comment is copied to the job note but is not set to printable, this is prima" &
    "rily for internal information that we do not want on job sheets."
        Me.LayoutControlItem52.Location = New System.Drawing.Point(0, 41)
        Me.LayoutControlItem52.Name = "LayoutControlItem52"
        Me.LayoutControlItem52.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlItem52.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.LayoutControlItem52.Size = New System.Drawing.Size(386, 141)
        Me.LayoutControlItem52.Text = "Sale Comment, Brief description of Sale"
        Me.LayoutControlItem52.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem52.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem52.TextSize = New System.Drawing.Size(50, 20)
        Me.LayoutControlItem52.TextToControlDistance = 6
        '
        'lciDealerStatusComment
        '
        Me.lciDealerStatusComment.Control = Me.txtDealerStatusComment
        Me.lciDealerStatusComment.Location = New System.Drawing.Point(0, 0)
        Me.lciDealerStatusComment.Name = "lciDealerStatusComment"
        Me.lciDealerStatusComment.Size = New System.Drawing.Size(386, 41)
        Me.lciDealerStatusComment.Text = "Dealer Status Comment"
        Me.lciDealerStatusComment.TextLocation = DevExpress.Utils.Locations.Top
        Me.lciDealerStatusComment.TextSize = New System.Drawing.Size(141, 13)
        '
        'TabbedControlGroup3
        '
        Me.TabbedControlGroup3.Location = New System.Drawing.Point(683, 0)
        Me.TabbedControlGroup3.Name = "TabbedControlGroup3"
        Me.TabbedControlGroup3.SelectedTabPage = Me.LayoutControlGroup4
        Me.TabbedControlGroup3.Size = New System.Drawing.Size(660, 469)
        Me.TabbedControlGroup3.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup4, Me.LayoutControlGroup2, Me.LayoutControlGroup6})
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem33})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(636, 422)
        Me.LayoutControlGroup4.Text = "Solution Proposed"
        '
        'LayoutControlItem33
        '
        Me.LayoutControlItem33.Control = Me.txtSolutionProposed
        Me.LayoutControlItem33.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem33.Name = "LayoutControlItem33"
        Me.LayoutControlItem33.Size = New System.Drawing.Size(636, 422)
        Me.LayoutControlItem33.Text = "Solution Proposed:"
        Me.LayoutControlItem33.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem33.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem33.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem27})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(636, 422)
        Me.LayoutControlGroup2.Text = "Solution Current State"
        '
        'LayoutControlItem27
        '
        Me.LayoutControlItem27.Control = Me.txtSolutionCurrentState
        Me.LayoutControlItem27.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem27.Name = "LayoutControlItem27"
        Me.LayoutControlItem27.Size = New System.Drawing.Size(636, 422)
        Me.LayoutControlItem27.Text = "Solution Current State:"
        Me.LayoutControlItem27.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem27.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem27.TextVisible = False
        '
        'LayoutControlGroup6
        '
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem30})
        Me.LayoutControlGroup6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup6.Name = "LayoutControlGroup6"
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(636, 422)
        Me.LayoutControlGroup6.Text = "Solution Risks/Highlights"
        '
        'LayoutControlItem30
        '
        Me.LayoutControlItem30.Control = Me.txtSolutionRisks
        Me.LayoutControlItem30.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem30.Name = "LayoutControlItem30"
        Me.LayoutControlItem30.Size = New System.Drawing.Size(636, 422)
        Me.LayoutControlItem30.Text = "Solution Risks/Highlights:"
        Me.LayoutControlItem30.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem30.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem30.TextVisible = False
        '
        'lcgEstimate
        '
        Me.lcgEstimate.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciEstimatedSalePriceContractValue, Me.lciEstimatedSalePriceOnceOff, Me.lciEstimatedSalePriceMonthlyRecurring, Me.lciEstimatedSalePriceTerm, Me.LayoutControlGroup10, Me.LayoutControlItem40, Me.LayoutControlItem42, Me.LayoutControlItem46})
        Me.lcgEstimate.Location = New System.Drawing.Point(386, 48)
        Me.lcgEstimate.Name = "lcgEstimate"
        Me.lcgEstimate.Size = New System.Drawing.Size(297, 306)
        Me.lcgEstimate.Text = "Estimates"
        '
        'lciEstimatedSalePriceContractValue
        '
        Me.lciEstimatedSalePriceContractValue.Control = Me.txtEstimatedSalePriceContractValue
        Me.lciEstimatedSalePriceContractValue.Location = New System.Drawing.Point(0, 120)
        Me.lciEstimatedSalePriceContractValue.Name = "lciEstimatedSalePriceContractValue"
        Me.lciEstimatedSalePriceContractValue.Size = New System.Drawing.Size(273, 24)
        Me.lciEstimatedSalePriceContractValue.Text = "Total Contract Value:"
        Me.lciEstimatedSalePriceContractValue.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciEstimatedSalePriceOnceOff
        '
        Me.lciEstimatedSalePriceOnceOff.Control = Me.txtEstimatedSalePriceOnceOff
        Me.lciEstimatedSalePriceOnceOff.Location = New System.Drawing.Point(0, 0)
        Me.lciEstimatedSalePriceOnceOff.MaxSize = New System.Drawing.Size(273, 24)
        Me.lciEstimatedSalePriceOnceOff.MinSize = New System.Drawing.Size(273, 24)
        Me.lciEstimatedSalePriceOnceOff.Name = "lciEstimatedSalePriceOnceOff"
        Me.lciEstimatedSalePriceOnceOff.Size = New System.Drawing.Size(273, 24)
        Me.lciEstimatedSalePriceOnceOff.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciEstimatedSalePriceOnceOff.Text = "Once Off:"
        Me.lciEstimatedSalePriceOnceOff.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciEstimatedSalePriceMonthlyRecurring
        '
        Me.lciEstimatedSalePriceMonthlyRecurring.Control = Me.txtEstimatedSalePriceMonthlyRecurring
        Me.lciEstimatedSalePriceMonthlyRecurring.Location = New System.Drawing.Point(0, 48)
        Me.lciEstimatedSalePriceMonthlyRecurring.Name = "lciEstimatedSalePriceMonthlyRecurring"
        Me.lciEstimatedSalePriceMonthlyRecurring.Size = New System.Drawing.Size(273, 24)
        Me.lciEstimatedSalePriceMonthlyRecurring.Text = "Monthly Recurring:"
        Me.lciEstimatedSalePriceMonthlyRecurring.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciEstimatedSalePriceTerm
        '
        Me.lciEstimatedSalePriceTerm.Control = Me.txtEstimatedSalePriceTerm
        Me.lciEstimatedSalePriceTerm.Location = New System.Drawing.Point(0, 96)
        Me.lciEstimatedSalePriceTerm.Name = "lciEstimatedSalePriceTerm"
        Me.lciEstimatedSalePriceTerm.Size = New System.Drawing.Size(273, 24)
        Me.lciEstimatedSalePriceTerm.Text = "Contract Term:"
        Me.lciEstimatedSalePriceTerm.TextSize = New System.Drawing.Size(141, 13)
        '
        'LayoutControlGroup10
        '
        Me.LayoutControlGroup10.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciTotalAnnualRetailRevenueProposed, Me.lciTotalRetainedEarningsProposed})
        Me.LayoutControlGroup10.Location = New System.Drawing.Point(0, 168)
        Me.LayoutControlGroup10.Name = "LayoutControlGroup10"
        Me.LayoutControlGroup10.Size = New System.Drawing.Size(273, 93)
        Me.LayoutControlGroup10.Text = "Telstra Contracts"
        '
        'lciTotalAnnualRetailRevenueProposed
        '
        Me.lciTotalAnnualRetailRevenueProposed.Control = Me.txtTotalAnnualRetailRevenueProposed
        Me.lciTotalAnnualRetailRevenueProposed.Location = New System.Drawing.Point(0, 0)
        Me.lciTotalAnnualRetailRevenueProposed.Name = "lciTotalAnnualRetailRevenueProposed"
        Me.lciTotalAnnualRetailRevenueProposed.Size = New System.Drawing.Size(249, 24)
        Me.lciTotalAnnualRetailRevenueProposed.Text = "Total Annual Retail Proposed"
        Me.lciTotalAnnualRetailRevenueProposed.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciTotalRetainedEarningsProposed
        '
        Me.lciTotalRetainedEarningsProposed.Control = Me.txtTotalRetainedEarningsProposed
        Me.lciTotalRetainedEarningsProposed.Location = New System.Drawing.Point(0, 24)
        Me.lciTotalRetainedEarningsProposed.Name = "lciTotalRetainedEarningsProposed"
        Me.lciTotalRetainedEarningsProposed.Size = New System.Drawing.Size(249, 24)
        Me.lciTotalRetainedEarningsProposed.Text = "Total RE Proposed"
        Me.lciTotalRetainedEarningsProposed.TextSize = New System.Drawing.Size(141, 13)
        '
        'LayoutControlItem40
        '
        Me.LayoutControlItem40.Control = Me.txtEstimatedGrossProfitOnceOff
        Me.LayoutControlItem40.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem40.Name = "LayoutControlItem40"
        Me.LayoutControlItem40.Size = New System.Drawing.Size(273, 24)
        Me.LayoutControlItem40.Text = "GP Once Off:"
        Me.LayoutControlItem40.TextSize = New System.Drawing.Size(141, 13)
        '
        'LayoutControlItem42
        '
        Me.LayoutControlItem42.Control = Me.txtEstimatedGrossProfitMonthlyRecurring
        Me.LayoutControlItem42.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem42.Name = "LayoutControlItem42"
        Me.LayoutControlItem42.Size = New System.Drawing.Size(273, 24)
        Me.LayoutControlItem42.Text = "GP Monthly Recurring:"
        Me.LayoutControlItem42.TextSize = New System.Drawing.Size(141, 13)
        '
        'LayoutControlItem46
        '
        Me.LayoutControlItem46.Control = Me.txtEstimatedGrossProfitContractValue
        Me.LayoutControlItem46.Location = New System.Drawing.Point(0, 144)
        Me.LayoutControlItem46.Name = "LayoutControlItem46"
        Me.LayoutControlItem46.Size = New System.Drawing.Size(273, 24)
        Me.LayoutControlItem46.Text = "Total Contract GP:"
        Me.LayoutControlItem46.TextSize = New System.Drawing.Size(141, 13)
        '
        'EmptySpaceItem8
        '
        Me.EmptySpaceItem8.AllowHotTrack = False
        Me.EmptySpaceItem8.Location = New System.Drawing.Point(0, 364)
        Me.EmptySpaceItem8.Name = "EmptySpaceItem8"
        Me.EmptySpaceItem8.Size = New System.Drawing.Size(683, 105)
        Me.EmptySpaceItem8.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem5
        '
        Me.EmptySpaceItem5.AllowHotTrack = False
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(386, 354)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(297, 10)
        Me.EmptySpaceItem5.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.luConfidence
        Me.LayoutControlItem2.Location = New System.Drawing.Point(386, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(297, 24)
        Me.LayoutControlItem2.Text = "Sale Confidence:"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(141, 13)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.luExpectation
        Me.LayoutControlItem9.Location = New System.Drawing.Point(386, 24)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(297, 24)
        Me.LayoutControlItem9.Text = "Closure Expectation:"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(141, 13)
        '
        'tabTask
        '
        Me.tabTask.CaptionImageOptions.SvgImage = CType(resources.GetObject("tabTask.CaptionImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.tabTask.CaptionImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.tabTask.CustomizationFormText = "Project Tasks"
        Me.tabTask.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem21})
        Me.tabTask.Location = New System.Drawing.Point(0, 0)
        Me.tabTask.Name = "tabTask"
        Me.tabTask.OptionsItemText.TextToControlDistance = 4
        Me.tabTask.OptionsPrint.AppearanceGroupCaption.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.tabTask.OptionsPrint.AppearanceGroupCaption.Options.UseFont = True
        Me.tabTask.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.tabTask.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.tabTask.Size = New System.Drawing.Size(1343, 469)
        Me.tabTask.Text = "Data"
        Me.tabTask.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'LayoutControlItem21
        '
        Me.LayoutControlItem21.Control = Me.gridTasks
        Me.LayoutControlItem21.CustomizationFormText = "LayoutControlItem21"
        Me.LayoutControlItem21.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem21.Name = "LayoutControlItem21"
        Me.LayoutControlItem21.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlItem21.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.LayoutControlItem21.Size = New System.Drawing.Size(1343, 469)
        Me.LayoutControlItem21.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem21.TextVisible = False
        '
        'tabMaterial
        '
        Me.tabMaterial.CaptionImageOptions.SvgImage = CType(resources.GetObject("tabMaterial.CaptionImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.tabMaterial.CaptionImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.tabMaterial.CustomizationFormText = "Materials"
        Me.tabMaterial.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem24})
        Me.tabMaterial.Location = New System.Drawing.Point(0, 0)
        Me.tabMaterial.Name = "tabMaterial"
        Me.tabMaterial.OptionsItemText.TextToControlDistance = 4
        Me.tabMaterial.OptionsPrint.AppearanceGroupCaption.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.tabMaterial.OptionsPrint.AppearanceGroupCaption.Options.UseFont = True
        Me.tabMaterial.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.tabMaterial.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.tabMaterial.OptionsToolTip.ToolTip = "In this section add materials to your sale."
        Me.tabMaterial.OptionsToolTip.ToolTipTitle = "Materials"
        Me.tabMaterial.Size = New System.Drawing.Size(1343, 469)
        Me.tabMaterial.Text = "Materials"
        '
        'LayoutControlItem24
        '
        Me.LayoutControlItem24.Control = Me.grdMaterial
        Me.LayoutControlItem24.CustomizationFormText = "LayoutControlItem24"
        Me.LayoutControlItem24.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem24.Name = "LayoutControlItem24"
        Me.LayoutControlItem24.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlItem24.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.LayoutControlItem24.Size = New System.Drawing.Size(1343, 469)
        Me.LayoutControlItem24.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem24.TextVisible = False
        '
        'tabContract
        '
        Me.tabContract.CaptionImageOptions.SvgImage = CType(resources.GetObject("tabContract.CaptionImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.tabContract.CaptionImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.tabContract.CustomizationFormText = "Agreements/Contracts"
        Me.tabContract.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem6})
        Me.tabContract.Location = New System.Drawing.Point(0, 0)
        Me.tabContract.Name = "tabContract"
        Me.tabContract.OptionsItemText.TextToControlDistance = 4
        Me.tabContract.OptionsPrint.AppearanceGroupCaption.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.tabContract.OptionsPrint.AppearanceGroupCaption.Options.UseFont = True
        Me.tabContract.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.tabContract.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.tabContract.OptionsToolTip.ToolTip = "In this section you can sell new contracts and agreements."
        Me.tabContract.OptionsToolTip.ToolTipTitle = "Agreements/Contracts"
        Me.tabContract.Size = New System.Drawing.Size(1343, 469)
        Me.tabContract.Text = "Contracts"
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.gridVendorService
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(1343, 469)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'tabServiceQualification
        '
        Me.tabServiceQualification.CaptionImageOptions.SvgImage = CType(resources.GetObject("tabServiceQualification.CaptionImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.tabServiceQualification.CaptionImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.tabServiceQualification.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgSQ})
        Me.tabServiceQualification.Location = New System.Drawing.Point(0, 0)
        Me.tabServiceQualification.Name = "tabServiceQualification"
        Me.tabServiceQualification.Size = New System.Drawing.Size(1343, 469)
        Me.tabServiceQualification.Text = "Service Qualifications"
        '
        'lcgSQ
        '
        Me.lcgSQ.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem34})
        Me.lcgSQ.Location = New System.Drawing.Point(0, 0)
        Me.lcgSQ.Name = "lcgSQ"
        Me.lcgSQ.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.lcgSQ.Size = New System.Drawing.Size(1343, 469)
        Me.lcgSQ.TextVisible = False
        '
        'LayoutControlItem34
        '
        Me.LayoutControlItem34.Control = Me.BelnorexGridVendorServiceQualification1
        Me.LayoutControlItem34.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem34.Name = "LayoutControlItem34"
        Me.LayoutControlItem34.Size = New System.Drawing.Size(1319, 445)
        Me.LayoutControlItem34.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem34.TextVisible = False
        '
        'tabNotesSale
        '
        Me.tabNotesSale.CaptionImageOptions.SvgImage = CType(resources.GetObject("tabNotesSale.CaptionImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.tabNotesSale.CaptionImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.tabNotesSale.CustomizationFormText = "Sale Notes"
        Me.tabNotesSale.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem22})
        Me.tabNotesSale.Location = New System.Drawing.Point(0, 0)
        Me.tabNotesSale.Name = "tabNotesSale"
        Me.tabNotesSale.OptionsItemText.TextToControlDistance = 4
        Me.tabNotesSale.OptionsPrint.AppearanceGroupCaption.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.tabNotesSale.OptionsPrint.AppearanceGroupCaption.Options.UseFont = True
        Me.tabNotesSale.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.tabNotesSale.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.tabNotesSale.OptionsToolTip.ToolTip = "Any communication or tasks related tot he sale can be entered in here. Remember t" &
    "hese can be used as reminders."
        Me.tabNotesSale.OptionsToolTip.ToolTipTitle = "Sale Notes"
        Me.tabNotesSale.Size = New System.Drawing.Size(1343, 469)
        Me.tabNotesSale.Text = "Sale Notes"
        '
        'LayoutControlItem22
        '
        Me.LayoutControlItem22.Control = Me.GridSaleNotes
        Me.LayoutControlItem22.CustomizationFormText = "Sale Notes"
        Me.LayoutControlItem22.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem22.Name = "LayoutControlItem22"
        Me.LayoutControlItem22.OptionsPrint.AppearanceItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LayoutControlItem22.OptionsPrint.AppearanceItem.Options.UseFont = True
        Me.LayoutControlItem22.Size = New System.Drawing.Size(1343, 469)
        Me.LayoutControlItem22.Text = "Sale Notes"
        Me.LayoutControlItem22.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem22.TextVisible = False
        '
        'tabNotesClient
        '
        Me.tabNotesClient.CaptionImageOptions.SvgImage = CType(resources.GetObject("tabNotesClient.CaptionImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.tabNotesClient.CaptionImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.tabNotesClient.CustomizationFormText = "LayoutControlGroup14"
        Me.tabNotesClient.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem13})
        Me.tabNotesClient.Location = New System.Drawing.Point(0, 0)
        Me.tabNotesClient.Name = "tabNotesClient"
        Me.tabNotesClient.OptionsItemText.TextToControlDistance = 4
        Me.tabNotesClient.OptionsPrint.AppearanceGroupCaption.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.tabNotesClient.OptionsPrint.AppearanceGroupCaption.Options.UseFont = True
    End Sub

End Class
