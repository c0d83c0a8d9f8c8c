Partial Public Class frmSale
    Inherits xUi.BaseDetailForm
    Implements IAttachmentCollectionProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSale))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions6 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject21 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject22 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject24 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions7 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject25 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject26 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject27 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject28 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.txtEstimatedGrossProfitMonthlyRecurring.MenuManager = Me.basebarManager
        Me.txtEstimatedGrossProfitMonthlyRecurring.Name = "txtEstimatedGrossProfitMonthlyRecurring"
        Me.txtEstimatedGrossProfitMonthlyRecurring.Properties.DisplayFormat.FormatString = "c0"
        Me.txtEstimatedGrossProfitMonthlyRecurring.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtEstimatedGrossProfitMonthlyRecurring.Properties.Mask.EditMask = "c0"
        Me.txtEstimatedGrossProfitMonthlyRecurring.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtEstimatedGrossProfitMonthlyRecurring.Size = New System.Drawing.Size(124, 20)
        Me.txtEstimatedGrossProfitMonthlyRecurring.StyleController = Me.layMain
        Me.txtEstimatedGrossProfitMonthlyRecurring.TabIndex = 180
        '
        'txtEstimatedGrossProfitOnceOff
        '
        Me.txtEstimatedGrossProfitOnceOff.Location = New System.Drawing.Point(556, 328)
        Me.txtEstimatedGrossProfitOnceOff.MenuManager = Me.basebarManager
        Me.txtEstimatedGrossProfitOnceOff.Name = "txtEstimatedGrossProfitOnceOff"
        Me.txtEstimatedGrossProfitOnceOff.Properties.DisplayFormat.FormatString = "c0"
        Me.txtEstimatedGrossProfitOnceOff.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtEstimatedGrossProfitOnceOff.Properties.Mask.EditMask = "c0"
        Me.txtEstimatedGrossProfitOnceOff.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtEstimatedGrossProfitOnceOff.Size = New System.Drawing.Size(124, 20)
        Me.txtEstimatedGrossProfitOnceOff.StyleController = Me.layMain
        Me.txtEstimatedGrossProfitOnceOff.TabIndex = 179
        '
        'luExpectation
        '
        Me.luExpectation.Location = New System.Drawing.Point(544, 247)
        Me.luExpectation.MenuManager = Me.basebarManager
        Me.luExpectation.Name = "luExpectation"
        Me.luExpectation.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luExpectation.Size = New System.Drawing.Size(148, 20)
        Me.luExpectation.StyleController = Me.layMain
        Me.luExpectation.TabIndex = 186
        '
        'luConfidence
        '
        Me.luConfidence.Location = New System.Drawing.Point(544, 223)
        Me.luConfidence.MenuManager = Me.basebarManager
        Me.luConfidence.Name = "luConfidence"
        Me.luConfidence.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luConfidence.Size = New System.Drawing.Size(148, 20)
        Me.luConfidence.StyleController = Me.layMain
        Me.luConfidence.TabIndex = 185
        '
        'txtTotalMaterialGP
        '
        Me.txtTotalMaterialGP.Location = New System.Drawing.Point(521, 118)
        Me.txtTotalMaterialGP.MenuManager = Me.basebarManager
        Me.txtTotalMaterialGP.Name = "txtTotalMaterialGP"
        Me.txtTotalMaterialGP.Properties.DisplayFormat.FormatString = "c2"
        Me.txtTotalMaterialGP.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtTotalMaterialGP.Properties.ReadOnly = True
        Me.txtTotalMaterialGP.Size = New System.Drawing.Size(822, 20)
        Me.txtTotalMaterialGP.StyleController = Me.layMain
        Me.txtTotalMaterialGP.TabIndex = 184
        '
        'txtTotalMaterialSell
        '
        Me.txtTotalMaterialSell.Location = New System.Drawing.Point(521, 94)
        Me.txtTotalMaterialSell.MenuManager = Me.basebarManager
        Me.txtTotalMaterialSell.Name = "txtTotalMaterialSell"
        Me.txtTotalMaterialSell.Properties.DisplayFormat.FormatString = "c2"
        Me.txtTotalMaterialSell.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtTotalMaterialSell.Properties.ReadOnly = True
        Me.txtTotalMaterialSell.Size = New System.Drawing.Size(822, 20)
        Me.txtTotalMaterialSell.StyleController = Me.layMain
        Me.txtTotalMaterialSell.TabIndex = 183
        '
        'txtTotalMaterialCost
        '
        Me.txtTotalMaterialCost.Location = New System.Drawing.Point(521, 70)
        Me.txtTotalMaterialCost.MenuManager = Me.basebarManager
        Me.txtTotalMaterialCost.Name = "txtTotalMaterialCost"
        Me.txtTotalMaterialCost.Properties.DisplayFormat.FormatString = "c2"
        Me.txtTotalMaterialCost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtTotalMaterialCost.Properties.ReadOnly = True
        Me.txtTotalMaterialCost.Size = New System.Drawing.Size(822, 20)
        Me.txtTotalMaterialCost.StyleController = Me.layMain
        Me.txtTotalMaterialCost.TabIndex = 182
        '
        'txtEstimatedSalePriceContractValue
        '
        Me.txtEstimatedSalePriceContractValue.Location = New System.Drawing.Point(556, 424)
        Me.txtEstimatedSalePriceContractValue.MenuManager = Me.basebarManager
        Me.txtEstimatedSalePriceContractValue.Name = "txtEstimatedSalePriceContractValue"
        Me.txtEstimatedSalePriceContractValue.Properties.DisplayFormat.FormatString = "c0"
        Me.txtEstimatedSalePriceContractValue.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtEstimatedSalePriceContractValue.Properties.ReadOnly = True
        Me.txtEstimatedSalePriceContractValue.Size = New System.Drawing.Size(124, 20)
        Me.txtEstimatedSalePriceContractValue.StyleController = Me.layMain
        Me.txtEstimatedSalePriceContractValue.TabIndex = 181
        '
        'txtEstimatedSalePriceTerm
        '
        Me.txtEstimatedSalePriceTerm.Location = New System.Drawing.Point(556, 400)
        Me.txtEstimatedSalePriceTerm.MenuManager = Me.basebarManager
        Me.txtEstimatedSalePriceTerm.Name = "txtEstimatedSalePriceTerm"
        Me.txtEstimatedSalePriceTerm.Properties.DisplayFormat.FormatString = "n0"
        Me.txtEstimatedSalePriceTerm.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtEstimatedSalePriceTerm.Properties.Mask.EditMask = "n0"
        Me.txtEstimatedSalePriceTerm.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtEstimatedSalePriceTerm.Size = New System.Drawing.Size(124, 20)
        Me.txtEstimatedSalePriceTerm.StyleController = Me.layMain
        Me.txtEstimatedSalePriceTerm.TabIndex = 180
        '
        'txtEstimatedSalePriceMonthlyRecurring
        '
        Me.txtEstimatedSalePriceMonthlyRecurring.Location = New System.Drawing.Point(556, 352)
        Me.txtEstimatedSalePriceMonthlyRecurring.MenuManager = Me.basebarManager
        Me.txtEstimatedSalePriceMonthlyRecurring.Name = "txtEstimatedSalePriceMonthlyRecurring"
        Me.txtEstimatedSalePriceMonthlyRecurring.Properties.DisplayFormat.FormatString = "c0"
        Me.txtEstimatedSalePriceMonthlyRecurring.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtEstimatedSalePriceMonthlyRecurring.Properties.Mask.EditMask = "c0"
        Me.txtEstimatedSalePriceMonthlyRecurring.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtEstimatedSalePriceMonthlyRecurring.Size = New System.Drawing.Size(124, 20)
        Me.txtEstimatedSalePriceMonthlyRecurring.StyleController = Me.layMain
        Me.txtEstimatedSalePriceMonthlyRecurring.TabIndex = 179
        '
        'txtEstimatedSalePriceOnceOff
        '
        Me.txtEstimatedSalePriceOnceOff.Location = New System.Drawing.Point(556, 304)
        Me.txtEstimatedSalePriceOnceOff.MenuManager = Me.basebarManager
        Me.txtEstimatedSalePriceOnceOff.Name = "txtEstimatedSalePriceOnceOff"
        Me.txtEstimatedSalePriceOnceOff.Properties.DisplayFormat.FormatString = "c0"
        Me.txtEstimatedSalePriceOnceOff.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtEstimatedSalePriceOnceOff.Properties.Mask.EditMask = "c0"
        Me.txtEstimatedSalePriceOnceOff.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtEstimatedSalePriceOnceOff.Size = New System.Drawing.Size(124, 20)
        Me.txtEstimatedSalePriceOnceOff.StyleController = Me.layMain
        Me.txtEstimatedSalePriceOnceOff.TabIndex = 178
        '
        'tlProductGroup
        '
        Me.tlProductGroup.Location = New System.Drawing.Point(163, 533)
        Me.tlProductGroup.MenuManager = Me.basebarManager
        Me.tlProductGroup.Name = "tlProductGroup"
        Me.tlProductGroup.Properties.AllowParentSelection = False
        Me.tlProductGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.tlProductGroup.Properties.DataSource = Nothing
        Me.tlProductGroup.Properties.ImageChild = Nothing
        Me.tlProductGroup.Properties.ImageCollapsed = Nothing
        Me.tlProductGroup.Properties.ImageExpanded = Nothing
        Me.tlProductGroup.Properties.ShowCheckBoxes = False
        Me.tlProductGroup.Properties.ShowPopupCloseButton = False
        Me.tlProductGroup.Size = New System.Drawing.Size(224, 20)
        Me.tlProductGroup.StyleController = Me.layMain
        Me.tlProductGroup.TabIndex = 177
        '
        'tlLeadSource
        '
        Me.tlLeadSource.Location = New System.Drawing.Point(163, 509)
        Me.tlLeadSource.MenuManager = Me.basebarManager
        Me.tlLeadSource.Name = "tlLeadSource"
        Me.tlLeadSource.Properties.AllowParentSelection = False
        Me.tlLeadSource.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.tlLeadSource.Properties.DataSource = Nothing
        Me.tlLeadSource.Properties.ImageChild = Nothing
        Me.tlLeadSource.Properties.ImageCollapsed = Nothing
        Me.tlLeadSource.Properties.ImageExpanded = Nothing
        Me.tlLeadSource.Properties.ShowCheckBoxes = False
        Me.tlLeadSource.Properties.ShowPopupCloseButton = False
        Me.tlLeadSource.Size = New System.Drawing.Size(224, 20)
        Me.tlLeadSource.StyleController = Me.layMain
        Me.tlLeadSource.TabIndex = 176
        '
        'txtTotalAnnualRetailRevenueProposed
        '
        Me.txtTotalAnnualRetailRevenueProposed.Location = New System.Drawing.Point(568, 505)
        Me.txtTotalAnnualRetailRevenueProposed.MenuManager = Me.basebarManager
        Me.txtTotalAnnualRetailRevenueProposed.MinimumSize = New System.Drawing.Size(70, 0)
        Me.txtTotalAnnualRetailRevenueProposed.Name = "txtTotalAnnualRetailRevenueProposed"
        Me.txtTotalAnnualRetailRevenueProposed.Properties.DisplayFormat.FormatString = "c0"
        Me.txtTotalAnnualRetailRevenueProposed.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtTotalAnnualRetailRevenueProposed.Properties.Mask.EditMask = "\d+"
        Me.txtTotalAnnualRetailRevenueProposed.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtTotalAnnualRetailRevenueProposed.Properties.Mask.ShowPlaceHolders = False
        Me.txtTotalAnnualRetailRevenueProposed.Size = New System.Drawing.Size(100, 20)
        Me.txtTotalAnnualRetailRevenueProposed.StyleController = Me.layMain
        Me.txtTotalAnnualRetailRevenueProposed.TabIndex = 175
        '
        'txtTotalRetainedEarningsProposed
        '
        Me.txtTotalRetainedEarningsProposed.Location = New System.Drawing.Point(568, 529)
        Me.txtTotalRetainedEarningsProposed.MenuManager = Me.basebarManager
        Me.txtTotalRetainedEarningsProposed.MinimumSize = New System.Drawing.Size(70, 0)
        Me.txtTotalRetainedEarningsProposed.Name = "txtTotalRetainedEarningsProposed"
        Me.txtTotalRetainedEarningsProposed.Properties.DisplayFormat.FormatString = "c0"
        Me.txtTotalRetainedEarningsProposed.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtTotalRetainedEarningsProposed.Properties.Mask.EditMask = "\d+"
        Me.txtTotalRetainedEarningsProposed.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtTotalRetainedEarningsProposed.Properties.Mask.ShowPlaceHolders = False
        Me.txtTotalRetainedEarningsProposed.Size = New System.Drawing.Size(100, 20)
        Me.txtTotalRetainedEarningsProposed.StyleController = Me.layMain
        Me.txtTotalRetainedEarningsProposed.TabIndex = 174
        '
        'gridFinancials
        '
        Me.gridFinancials.BarManager = Me.basebarManager
        Me.gridFinancials.Collection = Nothing
        Me.gridFinancials.CustomisationKey = "6c868623-8b91-4466-b4f8-ab83d8807fab"
        Me.gridFinancials.DataType = Nothing
        Me.gridFinancials.IsReadOnly = False
        Me.gridFinancials.Location = New System.Drawing.Point(13, 247)
        Me.gridFinancials.Name = "gridFinancials"
        Me.gridFinancials.ShowEmptyGridText = DevExpress.Utils.DefaultBoolean.[True]
        Me.gridFinancials.ShowRefreshButton = False
        Me.gridFinancials.Size = New System.Drawing.Size(1339, 441)
        Me.gridFinancials.TabIndex = 173
        '
        'txtSolutionProposed
        '
        Me.txtSolutionProposed.Location = New System.Drawing.Point(708, 258)
        Me.txtSolutionProposed.MinimumSize = New System.Drawing.Size(0, 100)
        Me.txtSolutionProposed.Name = "txtSolutionProposed"
        Me.txtSolutionProposed.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtSolutionProposed.Properties.Appearance.Options.UseBackColor = True
        Me.txtSolutionProposed.Size = New System.Drawing.Size(632, 418)
        Me.txtSolutionProposed.StyleController = Me.layMain
        Me.txtSolutionProposed.TabIndex = 87
        '
        'txtSolutionRisks
        '
        Me.txtSolutionRisks.Location = New System.Drawing.Point(708, 258)
        Me.txtSolutionRisks.MinimumSize = New System.Drawing.Size(0, 100)
        Me.txtSolutionRisks.Name = "txtSolutionRisks"
        Me.txtSolutionRisks.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtSolutionRisks.Properties.Appearance.Options.UseBackColor = True
        Me.txtSolutionRisks.Size = New System.Drawing.Size(632, 418)
        Me.txtSolutionRisks.StyleController = Me.layMain
        Me.txtSolutionRisks.TabIndex = 87
        '
        'txtSolutionCurrentState
        '
        Me.txtSolutionCurrentState.Location = New System.Drawing.Point(708, 258)
        Me.txtSolutionCurrentState.MinimumSize = New System.Drawing.Size(0, 100)
        Me.txtSolutionCurrentState.Name = "txtSolutionCurrentState"
        Me.txtSolutionCurrentState.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtSolutionCurrentState.Properties.Appearance.Options.UseBackColor = True
        Me.txtSolutionCurrentState.Size = New System.Drawing.Size(632, 418)
        Me.txtSolutionCurrentState.StyleController = Me.layMain
        Me.txtSolutionCurrentState.TabIndex = 87
        '
        'txtDealerStatusComment
        '
        Me.txtDealerStatusComment.Location = New System.Drawing.Point(13, 240)
        Me.txtDealerStatusComment.MenuManager = Me.basebarManager
        Me.txtDealerStatusComment.Name = "txtDealerStatusComment"
        Me.txtDealerStatusComment.Size = New System.Drawing.Size(382, 20)
        Me.txtDealerStatusComment.StyleController = Me.layMain
        Me.txtDealerStatusComment.TabIndex = 172
        Me.txtDealerStatusComment.ToolTip = "This is for a dealer to be able to have their own comment " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "about the status o" &
    "r progress of a sale, it is a simple note, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "any correspondance about the sale " &
    "needs to be put in " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sale Notes"
        '
        'gridSaleCommission
        '
        Me.gridSaleCommission.BarManager = Me.basebarManager
        Me.gridSaleCommission.Collection = Nothing
        Me.gridSaleCommission.CustomisationKey = "097d263f-a33c-41d4-8b62-6790e7e2abe8"
        Me.gridSaleCommission.DataType = Nothing
        Me.gridSaleCommission.IsReadOnly = False
        Me.gridSaleCommission.Location = New System.Drawing.Point(25, 256)
        Me.gridSaleCommission.Name = "gridSaleCommission"
        Me.gridSaleCommission.ShowEmptyGridText = DevExpress.Utils.DefaultBoolean.[True]
        Me.gridSaleCommission.ShowRefreshButton = False
        Me.gridSaleCommission.Size = New System.Drawing.Size(1315, 174)
        Me.gridSaleCommission.TabIndex = 169
        '
        'txtSupportReference
        '
        Me.txtSupportReference.Location = New System.Drawing.Point(508, 142)
        Me.txtSupportReference.MenuManager = Me.basebarManager
        Me.txtSupportReference.Name = "txtSupportReference"
        Me.txtSupportReference.Size = New System.Drawing.Size(411, 20)
        Me.txtSupportReference.StyleController = Me.layMain
        Me.txtSupportReference.TabIndex = 171
        '
        'gridVendorCommission
        '
        Me.gridVendorCommission.BarManager = Me.basebarManager
        Me.gridVendorCommission.Collection = Nothing
        Me.gridVendorCommission.CustomisationKey = "b1ffda4f-b90f-4d7b-b36b-47d35d44e531"
        Me.gridVendorCommission.DataType = Nothing
        Me.gridVendorCommission.IsReadOnly = False
        Me.gridVendorCommission.Location = New System.Drawing.Point(25, 258)
        Me.gridVendorCommission.Name = "gridVendorCommission"
        Me.gridVendorCommission.ShowEmptyGridText = DevExpress.Utils.DefaultBoolean.[True]
        Me.gridVendorCommission.ShowRefreshButton = False
        Me.gridVendorCommission.Size = New System.Drawing.Size(1315, 398)
        Me.gridVendorCommission.TabIndex = 170
        '
        'luStatusPayment
        '
        Me.luStatusPayment.Location = New System.Drawing.Point(155, 125)
        Me.luStatusPayment.MenuManager = Me.basebarManager
        Me.luStatusPayment.Name = "luStatusPayment"
        Me.luStatusPayment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luStatusPayment.Properties.NullText = ""
        Me.luStatusPayment.Size = New System.Drawing.Size(247, 20)
        Me.luStatusPayment.StyleController = Me.layMain
        Me.luStatusPayment.TabIndex = 158
        '
        'dteSaleReady
        '
        Me.dteSaleReady.EditValue = Nothing
        Me.dteSaleReady.Location = New System.Drawing.Point(497, 94)
        Me.dteSaleReady.Name = "dteSaleReady"
        Me.dteSaleReady.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteSaleReady.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dteSaleReady.Size = New System.Drawing.Size(438, 20)
        Me.dteSaleReady.StyleController = Me.layMain
        Me.dteSaleReady.TabIndex = 87
        '
        'txtEngagementType
        '
        Me.txtEngagementType.Location = New System.Drawing.Point(573, 70)
        Me.txtEngagementType.MenuManager = Me.basebarManager
        Me.txtEngagementType.Name = "txtEngagementType"
        Me.txtEngagementType.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        EditorButtonImageOptions1.SvgImage = CType(resources.GetObject("EditorButtonImageOptions1.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions1.SvgImageSize = New System.Drawing.Size(14, 14)
        Me.txtEngagementType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, True, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "Change Engagement Type", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtEngagementType.Properties.ReadOnly = True
        Me.txtEngagementType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.txtEngagementType.Size = New System.Drawing.Size(716, 20)
        Me.txtEngagementType.StyleController = Me.layMain
        Me.txtEngagementType.TabIndex = 165
        '
        'picEngagementType
        '
        Me.picEngagementType.Location = New System.Drawing.Point(1293, 70)
        Me.picEngagementType.MaximumSize = New System.Drawing.Size(50, 0)
        Me.picEngagementType.MenuManager = Me.basebarManager
        Me.picEngagementType.MinimumSize = New System.Drawing.Size(50, 0)
        Me.picEngagementType.Name = "picEngagementType"
        Me.picEngagementType.Properties.AllowFocused = False
        Me.picEngagementType.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.picEngagementType.Properties.Appearance.Options.UseBackColor = True
        Me.picEngagementType.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.picEngagementType.Properties.PictureAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.picEngagementType.Properties.ReadOnly = True
        Me.picEngagementType.Properties.ShowMenu = False
        Me.picEngagementType.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.picEngagementType.Size = New System.Drawing.Size(50, 100)
        Me.picEngagementType.StyleController = Me.layMain
        Me.picEngagementType.TabIndex = 164
        '
        'gridReportingAssignment
        '
        Me.gridReportingAssignment.BarManager = Me.basebarManager
        Me.gridReportingAssignment.Collection = Nothing
        Me.gridReportingAssignment.CustomisationKey = "frmSale-ReportingAssignment"
        Me.gridReportingAssignment.DataType = Nothing
        Me.gridReportingAssignment.IsReadOnly = False
        Me.gridReportingAssignment.Location = New System.Drawing.Point(25, 258)
        Me.gridReportingAssignment.MinimumSize = New System.Drawing.Size(0, 100)
        Me.gridReportingAssignment.Name = "gridReportingAssignment"
        Me.gridReportingAssignment.ShowEmptyGridText = DevExpress.Utils.DefaultBoolean.[True]
        Me.gridReportingAssignment.ShowRefreshButton = False
        Me.gridReportingAssignment.Size = New System.Drawing.Size(1315, 398)
        Me.gridReportingAssignment.TabIndex = 161
        '
        'BelnorexGridVendorServiceQualification1
        '
        Me.BelnorexGridVendorServiceQualification1.Collection = Nothing
        Me.BelnorexGridVendorServiceQualification1.IsReadOnly = False
        Me.BelnorexGridVendorServiceQualification1.Location = New System.Drawing.Point(25, 235)
        Me.BelnorexGridVendorServiceQualification1.MinimumSize = New System.Drawing.Size(430, 0)
        Me.BelnorexGridVendorServiceQualification1.Name = "BelnorexGridVendorServiceQualification1"
        Me.BelnorexGridVendorServiceQualification1.Size = New System.Drawing.Size(1315, 441)
        Me.BelnorexGridVendorServiceQualification1.TabIndex = 160
        '
        'txtNCPRef
        '
        Me.txtNCPRef.Location = New System.Drawing.Point(1003, 118)
        Me.txtNCPRef.Name = "txtNCPRef"
        Me.txtNCPRef.Size = New System.Drawing.Size(340, 20)
        Me.txtNCPRef.StyleController = Me.layMain
        ToolTipTitleItem1.Text = "Client Reference"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "This section can be used to put in a purchase order number that has been supplied" &
    " by the customer."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.txtNCPRef.SuperTip = SuperToolTip1
        Me.txtNCPRef.TabIndex = 88
        Me.txtNCPRef.ToolTip = "Client Ref # is the customers Purchase Order Number or some other detail that the" &
    " customer might use to ""reference"" this sale to their own systems"
        '
        'luTechnicalManager
        '
        Me.luTechnicalManager.Location = New System.Drawing.Point(577, 142)
        Me.luTechnicalManager.Name = "luTechnicalManager"
        Me.luTechnicalManager.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.luTechnicalManager.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luTechnicalManager.Properties.NullText = ""
        Me.luTechnicalManager.Size = New System.Drawing.Size(766, 20)
        Me.luTechnicalManager.StyleController = Me.layMain
        Me.luTechnicalManager.TabIndex = 111
        Me.luTechnicalManager.ToolTip = "Use this to assign a marketer to the sale. This will tie in with the Fees."
        '
        'luProjectManager
        '
        Me.luProjectManager.Location = New System.Drawing.Point(577, 94)
        Me.luProjectManager.Name = "luProjectManager"
        Me.luProjectManager.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.luProjectManager.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luProjectManager.Properties.NullText = ""
        Me.luProjectManager.Size = New System.Drawing.Size(766, 20)
        Me.luProjectManager.StyleController = Me.layMain
        Me.luProjectManager.TabIndex = 111
        Me.luProjectManager.ToolTip = "Use this to assign a marketer to the sale. This will tie in with the Fees."
        '
        'gridDealerPayments
        '
        Me.gridDealerPayments.BarManager = Me.basebarManager
        Me.gridDealerPayments.Collection = Nothing
        Me.gridDealerPayments.CustomisationKey = "frmSale-gridDealerPayments"
        Me.gridDealerPayments.DataType = Nothing
        Me.gridDealerPayments.IsReadOnly = False
        Me.gridDealerPayments.Location = New System.Drawing.Point(25, 479)
        Me.gridDealerPayments.Name = "gridDealerPayments"
        Me.gridDealerPayments.ShowEmptyGridText = DevExpress.Utils.DefaultBoolean.[True]
        Me.gridDealerPayments.ShowRefreshButton = False
        Me.gridDealerPayments.Size = New System.Drawing.Size(1315, 197)
        Me.gridDealerPayments.TabIndex = 88
        '
        'gridSupplierPayments
        '
        Me.gridSupplierPayments.BarManager = Me.basebarManager
        Me.gridSupplierPayments.Collection = Nothing
        Me.gridSupplierPayments.CustomisationKey = "frmSale-gridSupplierPayments"
        Me.gridSupplierPayments.DataType = Nothing
        Me.gridSupplierPayments.IsReadOnly = False
        Me.gridSupplierPayments.Location = New System.Drawing.Point(25, 258)
        Me.gridSupplierPayments.Name = "gridSupplierPayments"
        Me.gridSupplierPayments.ShowEmptyGridText = DevExpress.Utils.DefaultBoolean.[True]
        Me.gridSupplierPayments.ShowRefreshButton = False
        Me.gridSupplierPayments.Size = New System.Drawing.Size(1315, 398)
        Me.gridSupplierPayments.TabIndex = 88
        '
        'luCommissionPaymentStatus
        '
        Me.luCommissionPaymentStatus.Location = New System.Drawing.Point(163, 485)
        Me.luCommissionPaymentStatus.MenuManager = Me.basebarManager
        Me.luCommissionPaymentStatus.Name = "luCommissionPaymentStatus"
        Me.luCommissionPaymentStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luCommissionPaymentStatus.Properties.NullText = ""
        Me.luCommissionPaymentStatus.Size = New System.Drawing.Size(224, 20)
        Me.luCommissionPaymentStatus.StyleController = Me.layMain
        Me.luCommissionPaymentStatus.TabIndex = 157
        '
        'dteReadyToOrder
        '
        Me.dteReadyToOrder.EditValue = Nothing
        Me.dteReadyToOrder.Location = New System.Drawing.Point(497, 118)
        Me.dteReadyToOrder.MenuManager = Me.basebarManager
        Me.dteReadyToOrder.Name = "dteReadyToOrder"
        Me.dteReadyToOrder.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteReadyToOrder.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteReadyToOrder.Size = New System.Drawing.Size(438, 20)
        Me.dteReadyToOrder.StyleController = Me.layMain
        Me.dteReadyToOrder.TabIndex = 153
        '
        'gridMobile
        '
        Me.gridMobile.Collection = Nothing
        Me.gridMobile.IsReadOnly = True
        Me.gridMobile.Location = New System.Drawing.Point(13, 223)
        Me.gridMobile.Name = "gridMobile"
        Me.gridMobile.Size = New System.Drawing.Size(1339, 465)
        Me.gridMobile.TabIndex = 145
        '
        'gridCallplan
        '
        Me.gridCallplan.AllowNew = False
        Me.gridCallplan.AllowQuickEdit = True
        Me.gridCallplan.Collection = Nothing
        Me.gridCallplan.IsReadOnly = True
        Me.gridCallplan.LastPaymentDate = New Date(2018, 6, 18, 12, 32, 42, 260)
        Me.gridCallplan.Location = New System.Drawing.Point(13, 223)
        Me.gridCallplan.Name = "gridCallplan"
        Me.gridCallplan.ReconciliationMode = False
        Me.gridCallplan.ShowGrossProfit = True
        Me.gridCallplan.ShowSoldOn = False
        Me.gridCallplan.Size = New System.Drawing.Size(1339, 465)
        Me.gridCallplan.TabIndex = 144
        '
        'tluStatus
        '
        Me.tluStatus.Location = New System.Drawing.Point(155, 101)
        Me.tluStatus.MenuManager = Me.basebarManager
        Me.tluStatus.Name = "tluStatus"
        Me.tluStatus.Properties.AllowParentSelection = False
        Me.tluStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.tluStatus.Properties.DataSource = Nothing
        Me.tluStatus.Properties.ImageChild = Nothing
        Me.tluStatus.Properties.ImageCollapsed = Nothing
        Me.tluStatus.Properties.ImageExpanded = Nothing
        Me.tluStatus.Properties.ShowCheckBoxes = False
        Me.tluStatus.Properties.ShowPopupCloseButton = False
        Me.tluStatus.Size = New System.Drawing.Size(247, 20)
        Me.tluStatus.StyleController = Me.layMain
        Me.tluStatus.TabIndex = 130
        '
        'btneProjectNumber
        '
        Me.btneProjectNumber.Location = New System.Drawing.Point(573, 120)
        Me.btneProjectNumber.Name = "btneProjectNumber"
        Me.btneProjectNumber.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        EditorButtonImageOptions2.Image = CType(resources.GetObject("EditorButtonImageOptions2.Image"), System.Drawing.Image)
        Me.btneProjectNumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OK, "", -1, True, True, True, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.btneProjectNumber.Properties.ReadOnly = True
        Me.btneProjectNumber.Size = New System.Drawing.Size(716, 18)
        Me.btneProjectNumber.StyleController = Me.layMain
        Me.btneProjectNumber.TabIndex = 85
        Me.btneProjectNumber.ToolTip = "This shows the linked Sale Job. You can click on the arrow and open it from here." &
    ""
        '
        'gcDealerAssignment
        '
        Me.gcDealerAssignment.Location = New System.Drawing.Point(428, 70)
        Me.gcDealerAssignment.MainView = Me.gvDealerAssignment
        Me.gcDealerAssignment.MenuManager = Me.basebarManager
        Me.gcDealerAssignment.MinimumSize = New System.Drawing.Size(0, 100)
        Me.gcDealerAssignment.Name = "gcDealerAssignment"
        Me.gcDealerAssignment.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1, Me.rluDealType, Me.RepositoryItemButtonEdit1, Me.rbteAssignmentType})
        Me.gcDealerAssignment.ShowOnlyPredefinedDetails = True
        Me.gcDealerAssignment.Size = New System.Drawing.Size(915, 100)
        Me.gcDealerAssignment.TabIndex = 140
        Me.gcDealerAssignment.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvDealerAssignment})
        '
        'gvDealerAssignment
        '
        Me.gvDealerAssignment.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colDealer, Me.colSalesPerson, Me.colPercent, Me.colIsPrimary, Me.colIsReferral, Me.colIsAuthorised, Me.colIsServiceDelivery, Me.colIsServiceContractor, Me.colType, Me.colEdit})
        Me.gvDealerAssignment.GridControl = Me.gcDealerAssignment
        Me.gvDealerAssignment.Name = "gvDealerAssignment"
        Me.gvDealerAssignment.OptionsView.ColumnAutoWidth = False
        Me.gvDealerAssignment.OptionsView.ShowGroupPanel = False
        '
        'colDealer
        '
        Me.colDealer.Caption = "Dealer"
        Me.colDealer.Name = "colDealer"
        Me.colDealer.OptionsColumn.AllowEdit = False
        Me.colDealer.Visible = True
        Me.colDealer.VisibleIndex = 0
        '
        'colSalesPerson
        '
        Me.colSalesPerson.Caption = "Sales Person"
        Me.colSalesPerson.Name = "colSalesPerson"
        Me.colSalesPerson.OptionsColumn.AllowEdit = False
        Me.colSalesPerson.Visible = True
        Me.colSalesPerson.VisibleIndex = 1
        '
        'colPercent
        '
        Me.colPercent.Caption = "Percent"
        Me.colPercent.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.colPercent.DisplayFormat.FormatString = "p0"
        Me.colPercent.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colPercent.Name = "colPercent"
        Me.colPercent.Visible = True
        Me.colPercent.VisibleIndex = 2
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Mask.BeepOnError = True
        Me.RepositoryItemTextEdit1.Mask.EditMask = "p1"
        Me.RepositoryItemTextEdit1.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'colIsPrimary
        '
        Me.colIsPrimary.Caption = "Is Primary"
        Me.colIsPrimary.Name = "colIsPrimary"
        Me.colIsPrimary.ToolTip = "Is the primary partner that manages the sales process and the relationship with t" &
    "he client"
        '
        'colIsReferral
        '
        Me.colIsReferral.Caption = "Is Referral"
        Me.colIsReferral.Name = "colIsReferral"
        Me.colIsReferral.ToolTip = "Is the referral partner of the sale (introduced the opportunity)"
        '
        'colIsAuthorised
        '
        Me.colIsAuthorised.Caption = "Is Authorised"
        Me.colIsAuthorised.Name = "colIsAuthorised"
        Me.colIsAuthorised.ToolTip = "Is the authorised partner of the sale"
        '
        'colIsServiceDelivery
        '
        Me.colIsServiceDelivery.Caption = "Is Service Delivery"
        Me.colIsServiceDelivery.Name = "colIsServiceDelivery"
        Me.colIsServiceDelivery.ToolTip = "Is the partner who is managing the delivery of this service"
        '
        'colIsServiceContractor
        '
        Me.colIsServiceContractor.Caption = "Is Service Contractor"
        Me.colIsServiceContractor.Name = "colIsServiceContractor"
        '
        'colType
        '
        Me.colType.Caption = "Type"
        Me.colType.ColumnEdit = Me.rbteAssignmentType
        Me.colType.Name = "colType"
        Me.colType.OptionsColumn.AllowEdit = False
        Me.colType.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        Me.colType.Visible = True
        Me.colType.VisibleIndex = 3
        Me.colType.Width = 174
        '
        'rbteAssignmentType
        '
        Me.rbteAssignmentType.AutoHeight = False
        EditorButtonImageOptions3.SvgImage = CType(resources.GetObject("EditorButtonImageOptions3.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions4.SvgImage = CType(resources.GetObject("EditorButtonImageOptions4.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions5.SvgImage = CType(resources.GetObject("EditorButtonImageOptions5.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions6.SvgImage = CType(resources.GetObject("EditorButtonImageOptions6.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions7.SvgImage = CType(resources.GetObject("EditorButtonImageOptions7.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.rbteAssignmentType.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, True, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", "scon", Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, True, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", "sdel", Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, True, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", "auth", Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, True, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", "pri", Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, True, EditorButtonImageOptions7, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "", "ref", Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.rbteAssignmentType.Name = "rbteAssignmentType"
        Me.rbteAssignmentType.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'colEdit
        '
        Me.colEdit.Caption = "Allow Edit?"
        Me.colEdit.FieldName = "AllowEdit"
        Me.colEdit.Name = "colEdit"
        Me.colEdit.Visible = True
        Me.colEdit.VisibleIndex = 4
        '
        'rluDealType
        '
        Me.rluDealType.AutoHeight = False
        Me.rluDealType.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rluDealType.Name = "rluDealType"
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"

    End Sub


End Class
