Partial Public Class frmJob
    Inherits xUi.BaseDetailForm
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
    Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim SuperToolTip18 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem18 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem18 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem16 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem16 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    '
    'txtActionSell
    '
    Me.txtActionSell.MaximumSize = New System.Drawing.Size(100, 0)
    Me.txtActionSell.MenuManager = Me.basebarManager
    Me.txtActionSell.MinimumSize = New System.Drawing.Size(100, 0)
    Me.txtActionSell.Name = "txtActionSell"
    Me.txtActionSell.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.txtActionSell.Properties.DisplayFormat.FormatString = "c2"
    Me.txtActionSell.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtActionSell.Properties.ReadOnly = True
    Me.txtActionSell.Size = New System.Drawing.Size(100, 18)
    Me.txtActionSell.TabIndex = 88
    '
    'txtTotalCost
    '
    Me.txtTotalCost.Location = New System.Drawing.Point(55, 116)
    Me.txtTotalCost.MaximumSize = New System.Drawing.Size(100, 0)
    Me.txtTotalCost.MenuManager = Me.basebarManager
    Me.txtTotalCost.MinimumSize = New System.Drawing.Size(100, 0)
    Me.txtTotalCost.Name = "txtTotalCost"
    Me.txtTotalCost.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.txtTotalCost.Properties.DisplayFormat.FormatString = "c2"
    Me.txtTotalCost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtTotalCost.Properties.ReadOnly = True
    Me.txtTotalCost.Size = New System.Drawing.Size(100, 18)
    Me.txtTotalCost.TabIndex = 97
    '
    'LabelControl1
    '
    Me.LabelControl1.Location = New System.Drawing.Point(3, 57)
    Me.LabelControl1.Name = "LabelControl1"
    Me.LabelControl1.Size = New System.Drawing.Size(43, 13)
    Me.LabelControl1.TabIndex = 100
    Me.LabelControl1.Text = "Materials"
    '
    'txtExpenseGP
    '
    Me.txtExpenseGP.Location = New System.Drawing.Point(267, 81)
    Me.txtExpenseGP.MaximumSize = New System.Drawing.Size(100, 0)
    Me.txtExpenseGP.MenuManager = Me.basebarManager
    Me.txtExpenseGP.MinimumSize = New System.Drawing.Size(100, 0)
    Me.txtExpenseGP.Name = "txtExpenseGP"
    Me.txtExpenseGP.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.txtExpenseGP.Properties.Appearance.Options.UseFont = True
    Me.txtExpenseGP.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.txtExpenseGP.Properties.DisplayFormat.FormatString = "c2"
    Me.txtExpenseGP.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtExpenseGP.Properties.ReadOnly = True
    Me.txtExpenseGP.Size = New System.Drawing.Size(100, 18)
    Me.txtExpenseGP.TabIndex = 96
    '
    'txtActionGP
    '
    Me.txtActionGP.Location = New System.Drawing.Point(267, 33)
    Me.txtActionGP.MaximumSize = New System.Drawing.Size(100, 0)
    Me.txtActionGP.MenuManager = Me.basebarManager
    Me.txtActionGP.MinimumSize = New System.Drawing.Size(100, 0)
    Me.txtActionGP.Name = "txtActionGP"
    Me.txtActionGP.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.txtActionGP.Properties.Appearance.Options.UseFont = True
    Me.txtActionGP.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.txtActionGP.Properties.DisplayFormat.FormatString = "c2"
    Me.txtActionGP.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtActionGP.Properties.ReadOnly = True
    Me.txtActionGP.Size = New System.Drawing.Size(100, 18)
    Me.txtActionGP.TabIndex = 89
    '
    'txtExpenseSell
    '
    Me.txtExpenseSell.Location = New System.Drawing.Point(161, 81)
    Me.txtExpenseSell.MaximumSize = New System.Drawing.Size(100, 0)
    Me.txtExpenseSell.MenuManager = Me.basebarManager
    Me.txtExpenseSell.MinimumSize = New System.Drawing.Size(100, 0)
    Me.txtExpenseSell.Name = "txtExpenseSell"
    Me.txtExpenseSell.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.txtExpenseSell.Properties.DisplayFormat.FormatString = "c2"
    Me.txtExpenseSell.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtExpenseSell.Properties.ReadOnly = True
    Me.txtExpenseSell.Size = New System.Drawing.Size(100, 18)
    Me.txtExpenseSell.TabIndex = 95
    '
    'txtMaterialCost
    '
    Me.txtMaterialCost.Location = New System.Drawing.Point(55, 57)
    Me.txtMaterialCost.MaximumSize = New System.Drawing.Size(100, 0)
    Me.txtMaterialCost.MenuManager = Me.basebarManager
    Me.txtMaterialCost.MinimumSize = New System.Drawing.Size(100, 0)
    Me.txtMaterialCost.Name = "txtMaterialCost"
    Me.txtMaterialCost.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.txtMaterialCost.Properties.DisplayFormat.FormatString = "c2"
    Me.txtMaterialCost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtMaterialCost.Properties.ReadOnly = True
    Me.txtMaterialCost.Size = New System.Drawing.Size(100, 18)
    Me.txtMaterialCost.TabIndex = 90
    '
    'txtExpenseCost
    '
    Me.txtExpenseCost.Location = New System.Drawing.Point(55, 81)
    Me.txtExpenseCost.MaximumSize = New System.Drawing.Size(100, 0)
    Me.txtExpenseCost.MenuManager = Me.basebarManager
    Me.txtExpenseCost.MinimumSize = New System.Drawing.Size(100, 0)
    Me.txtExpenseCost.Name = "txtExpenseCost"
    Me.txtExpenseCost.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.txtExpenseCost.Properties.DisplayFormat.FormatString = "c2"
    Me.txtExpenseCost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtExpenseCost.Properties.ReadOnly = True
    Me.txtExpenseCost.Size = New System.Drawing.Size(100, 18)
    Me.txtExpenseCost.TabIndex = 94
    '
    'txtMaterialSell
    '
    Me.txtMaterialSell.Location = New System.Drawing.Point(161, 57)
    Me.txtMaterialSell.MaximumSize = New System.Drawing.Size(100, 0)
    Me.txtMaterialSell.MenuManager = Me.basebarManager
    Me.txtMaterialSell.MinimumSize = New System.Drawing.Size(100, 0)
    Me.txtMaterialSell.Name = "txtMaterialSell"
    Me.txtMaterialSell.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.txtMaterialSell.Properties.DisplayFormat.FormatString = "c2"
    Me.txtMaterialSell.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtMaterialSell.Properties.ReadOnly = True
    Me.txtMaterialSell.Size = New System.Drawing.Size(100, 18)
    Me.txtMaterialSell.TabIndex = 91
    '
    'txtMaterialGP
    '
    Me.txtMaterialGP.Location = New System.Drawing.Point(267, 57)
    Me.txtMaterialGP.MaximumSize = New System.Drawing.Size(100, 0)
    Me.txtMaterialGP.MenuManager = Me.basebarManager
    Me.txtMaterialGP.MinimumSize = New System.Drawing.Size(100, 0)
    Me.txtMaterialGP.Name = "txtMaterialGP"
    Me.txtMaterialGP.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.txtMaterialGP.Properties.Appearance.Options.UseFont = True
    Me.txtMaterialGP.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.txtMaterialGP.Properties.DisplayFormat.FormatString = "c2"
    Me.txtMaterialGP.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtMaterialGP.Properties.ReadOnly = True
    Me.txtMaterialGP.Size = New System.Drawing.Size(100, 18)
    Me.txtMaterialGP.TabIndex = 92
    '
    'LabelControl7
    '
    Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.TableLayoutPanel1.SetColumnSpan(Me.LabelControl7, 4)
    Me.LabelControl7.Dock = System.Windows.Forms.DockStyle.Fill
    Me.LabelControl7.LineVisible = True
    Me.LabelControl7.Location = New System.Drawing.Point(3, 105)
    Me.LabelControl7.MaximumSize = New System.Drawing.Size(0, 6)
    Me.LabelControl7.Name = "LabelControl7"
    Me.LabelControl7.Size = New System.Drawing.Size(364, 5)
    Me.LabelControl7.TabIndex = 105
    '
    'LabelControl8
    '
    Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.LabelControl8.Location = New System.Drawing.Point(3, 116)
    Me.LabelControl8.Name = "LabelControl8"
    Me.LabelControl8.Size = New System.Drawing.Size(29, 13)
    Me.LabelControl8.TabIndex = 106
    Me.LabelControl8.Text = "Total"
    '
    'txtQuotedPrice
    '
    Me.txtQuotedPrice.Location = New System.Drawing.Point(114, 391)
    Me.txtQuotedPrice.MenuManager = Me.basebarManager
    Me.txtQuotedPrice.Name = "txtQuotedPrice"
    Me.txtQuotedPrice.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.txtQuotedPrice.Properties.DisplayFormat.FormatString = "c2"
    Me.txtQuotedPrice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtQuotedPrice.Properties.ReadOnly = True
    Me.txtQuotedPrice.Size = New System.Drawing.Size(216, 18)
    Me.txtQuotedPrice.StyleController = Me.lcMain
    ToolTipTitleItem7.Text = "Quote Job Revenue"
    ToolTipItem7.LeftIndent = 6
    ToolTipItem7.Text = "This is the amount allocated from the sale that is attached to this job."
    SuperToolTip7.Items.Add(ToolTipTitleItem7)
    SuperToolTip7.Items.Add(ToolTipItem7)
    Me.txtQuotedPrice.SuperTip = SuperToolTip7
    Me.txtQuotedPrice.TabIndex = 86
    '
    'txtTotalSalePrice
    '
    Me.txtTotalSalePrice.Location = New System.Drawing.Point(114, 369)
    Me.txtTotalSalePrice.MenuManager = Me.basebarManager
    Me.txtTotalSalePrice.Name = "txtTotalSalePrice"
    Me.txtTotalSalePrice.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.txtTotalSalePrice.Properties.DisplayFormat.FormatString = "c2"
    Me.txtTotalSalePrice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtTotalSalePrice.Properties.ReadOnly = True
    Me.txtTotalSalePrice.Size = New System.Drawing.Size(216, 18)
    Me.txtTotalSalePrice.StyleController = Me.lcMain
    ToolTipTitleItem8.Text = "Total Sale Price"
    ToolTipItem8.LeftIndent = 6
    ToolTipItem8.Text = "This is the Total Sale Price from the sale that is attached to this job."
    SuperToolTip8.Items.Add(ToolTipTitleItem8)
    SuperToolTip8.Items.Add(ToolTipItem8)
    Me.txtTotalSalePrice.SuperTip = SuperToolTip8
    Me.txtTotalSalePrice.TabIndex = 85
    '
    'ButtonEdit1
    '
    Me.ButtonEdit1.Location = New System.Drawing.Point(698, 251)
    Me.ButtonEdit1.MenuManager = Me.basebarManager
    Me.ButtonEdit1.Name = "ButtonEdit1"
    Me.ButtonEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "Change", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "View", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
    Me.ButtonEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    Me.ButtonEdit1.Size = New System.Drawing.Size(231, 20)
    Me.ButtonEdit1.StyleController = Me.lcMain
    Me.ButtonEdit1.TabIndex = 84
    '
    'txtContractExpiry
    '
    Me.txtContractExpiry.Location = New System.Drawing.Point(698, 319)
    Me.txtContractExpiry.MenuManager = Me.basebarManager
    Me.txtContractExpiry.Name = "txtContractExpiry"
    Me.txtContractExpiry.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.txtContractExpiry.Properties.ReadOnly = True
    Me.txtContractExpiry.Size = New System.Drawing.Size(231, 18)
    Me.txtContractExpiry.StyleController = Me.lcMain
    ToolTipTitleItem3.Text = "Contract Expiry"
    ToolTipItem3.LeftIndent = 6
    ToolTipItem3.Text = "This shows that date that the contract expires."
    SuperToolTip3.Items.Add(ToolTipTitleItem3)
    SuperToolTip3.Items.Add(ToolTipItem3)
    Me.txtContractExpiry.SuperTip = SuperToolTip3
    Me.txtContractExpiry.TabIndex = 83
    '
    'txtContractCoverage
    '
    Me.txtContractCoverage.Location = New System.Drawing.Point(698, 297)
    Me.txtContractCoverage.MenuManager = Me.basebarManager
    Me.txtContractCoverage.Name = "txtContractCoverage"
    Me.txtContractCoverage.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.txtContractCoverage.Properties.ReadOnly = True
    Me.txtContractCoverage.Size = New System.Drawing.Size(231, 18)
    Me.txtContractCoverage.StyleController = Me.lcMain
    ToolTipTitleItem4.Text = "Contract Coverage"
    ToolTipItem4.LeftIndent = 6
    ToolTipItem4.Text = "This shows the contract coverage for the linked contract. This could be 24/7 or 8x5."
    SuperToolTip4.Items.Add(ToolTipTitleItem4)
    SuperToolTip4.Items.Add(ToolTipItem4)
    Me.txtContractCoverage.SuperTip = SuperToolTip4
    Me.txtContractCoverage.TabIndex = 82
    '
    'CheckEdit1
    '
    Me.CheckEdit1.Location = New System.Drawing.Point(114, 276)
    Me.CheckEdit1.Name = "CheckEdit1"
    Me.CheckEdit1.Properties.Caption = "Is Master Job"
    Me.CheckEdit1.Size = New System.Drawing.Size(216, 19)
    Me.CheckEdit1.StyleController = Me.lcMain
    Me.CheckEdit1.TabIndex = 71
    Me.CheckEdit1.ToolTip = "When you mark this as a Master, this job can have child jobs related to it. This " &
    "would be used for a system install."
    '
    'grdRelatedJobs
    '
    Me.grdRelatedJobs.Location = New System.Drawing.Point(10, 226)
    Me.grdRelatedJobs.MainView = Me.grdvRelatedJobs
    Me.grdRelatedJobs.Name = "grdRelatedJobs"
    Me.grdRelatedJobs.Size = New System.Drawing.Size(924, 291)
    Me.grdRelatedJobs.TabIndex = 70
    Me.grdRelatedJobs.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvRelatedJobs})
    '
    'grdvRelatedJobs
    '
    Me.grdvRelatedJobs.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colRelation, Me.colID, Me.colDate, Me.colCategory, Me.colStatus, Me.colCompleted})
    Me.grdvRelatedJobs.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus
    Me.grdvRelatedJobs.GridControl = Me.grdRelatedJobs
    Me.grdvRelatedJobs.Name = "grdvRelatedJobs"
    Me.grdvRelatedJobs.OptionsBehavior.Editable = False
    Me.grdvRelatedJobs.OptionsDetail.EnableMasterViewMode = False
    Me.grdvRelatedJobs.OptionsSelection.EnableAppearanceFocusedCell = False
    Me.grdvRelatedJobs.OptionsView.ColumnAutoWidth = False
    Me.grdvRelatedJobs.OptionsView.ShowGroupPanel = False
    '
    'colRelation
    '
    Me.colRelation.Caption = "Relation"
    Me.colRelation.FieldName = "colRelation"
    Me.colRelation.Name = "colRelation"
    Me.colRelation.UnboundType = DevExpress.Data.UnboundColumnType.[String]
    Me.colRelation.Visible = True
    Me.colRelation.VisibleIndex = 0
    '
    'colID
    '
    Me.colID.Caption = "Job #"
    Me.colID.Name = "colID"
    Me.colID.Visible = True
    Me.colID.VisibleIndex = 1
    '
    'colDate
    '
    Me.colDate.Caption = "Created"
    Me.colDate.Name = "colDate"
    Me.colDate.Visible = True
    Me.colDate.VisibleIndex = 2
    '
    'colCategory
    '
    Me.colCategory.Caption = "Job Type"
    Me.colCategory.Name = "colCategory"
    Me.colCategory.Visible = True
    Me.colCategory.VisibleIndex = 3
    '
    'colStatus
    '
    Me.colStatus.Caption = "Status"
    Me.colStatus.Name = "colStatus"
    Me.colStatus.Visible = True
    Me.colStatus.VisibleIndex = 4
    '
    'colCompleted
    '
    Me.colCompleted.Caption = "Completed"
    Me.colCompleted.Name = "colCompleted"
    Me.colCompleted.Visible = True
    Me.colCompleted.VisibleIndex = 5
    '
    'BelnorexGridExpense1
    '
    Me.BelnorexGridExpense1.Collection = Nothing
    Me.BelnorexGridExpense1.IsReadOnly = False
    Me.BelnorexGridExpense1.Location = New System.Drawing.Point(10, 226)
    Me.BelnorexGridExpense1.Name = "BelnorexGridExpense1"
    Me.BelnorexGridExpense1.Size = New System.Drawing.Size(924, 291)
    Me.BelnorexGridExpense1.TabIndex = 64
    '
    'BelnorexGridAction1
    '
    Me.BelnorexGridAction1.Collection = Nothing
    Me.BelnorexGridAction1.IsReadOnly = False
    Me.BelnorexGridAction1.Location = New System.Drawing.Point(10, 226)
    Me.BelnorexGridAction1.Name = "BelnorexGridAction1"
    Me.BelnorexGridAction1.Size = New System.Drawing.Size(924, 291)
    Me.BelnorexGridAction1.TabIndex = 62
    '
    'txtVendorEmail
    '
    Me.txtVendorEmail.Location = New System.Drawing.Point(746, 348)
    Me.txtVendorEmail.Name = "txtVendorEmail"
    Me.txtVendorEmail.Properties.SingleClick = False
    Me.txtVendorEmail.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
    Me.txtVendorEmail.Size = New System.Drawing.Size(182, 20)
    Me.txtVendorEmail.StyleController = Me.lcMain
    Me.txtVendorEmail.TabIndex = 61
    '
    'txtVendorFax
    '
    Me.txtVendorFax.Location = New System.Drawing.Point(746, 324)
    Me.txtVendorFax.Name = "txtVendorFax"
    Me.txtVendorFax.Size = New System.Drawing.Size(182, 20)
    Me.txtVendorFax.StyleController = Me.lcMain
    Me.txtVendorFax.TabIndex = 60
    '
    'txtVendorAltPhone
    '
    Me.txtVendorAltPhone.Location = New System.Drawing.Point(746, 300)
    Me.txtVendorAltPhone.Name = "txtVendorAltPhone"
    Me.txtVendorAltPhone.Size = New System.Drawing.Size(182, 20)
    Me.txtVendorAltPhone.StyleController = Me.lcMain
    Me.txtVendorAltPhone.TabIndex = 59
    '
    'txtVendorPhone
    '
    Me.txtVendorPhone.Location = New System.Drawing.Point(746, 276)
    Me.txtVendorPhone.Name = "txtVendorPhone"
    Me.txtVendorPhone.Size = New System.Drawing.Size(182, 20)
    Me.txtVendorPhone.StyleController = Me.lcMain
    Me.txtVendorPhone.TabIndex = 58
    '
    'txtVendorName
    '
    Me.txtVendorName.Location = New System.Drawing.Point(746, 252)
    Me.txtVendorName.Name = "txtVendorName"
    Me.txtVendorName.Size = New System.Drawing.Size(182, 20)
    Me.txtVendorName.StyleController = Me.lcMain
    Me.txtVendorName.TabIndex = 57
    '
    'txtContact2Email
    '
    Me.txtContact2Email.Location = New System.Drawing.Point(427, 348)
    Me.txtContact2Email.Name = "txtContact2Email"
    Me.txtContact2Email.Properties.SingleClick = False
    Me.txtContact2Email.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
    Me.txtContact2Email.Size = New System.Drawing.Size(193, 20)
    Me.txtContact2Email.StyleController = Me.lcMain
    Me.txtContact2Email.TabIndex = 56
    '
    'txtContact2Fax
    '
    Me.txtContact2Fax.Location = New System.Drawing.Point(427, 324)
    Me.txtContact2Fax.Name = "txtContact2Fax"
    Me.txtContact2Fax.Size = New System.Drawing.Size(193, 20)
    Me.txtContact2Fax.StyleController = Me.lcMain
    Me.txtContact2Fax.TabIndex = 55
    '
    'txtContact2AltPhone
    '
    Me.txtContact2AltPhone.Location = New System.Drawing.Point(427, 300)
    Me.txtContact2AltPhone.Name = "txtContact2AltPhone"
    Me.txtContact2AltPhone.Size = New System.Drawing.Size(193, 20)
    Me.txtContact2AltPhone.StyleController = Me.lcMain
    Me.txtContact2AltPhone.TabIndex = 54
    '
    'txtContact2Phone
    '
    Me.txtContact2Phone.Location = New System.Drawing.Point(427, 276)
    Me.txtContact2Phone.Name = "txtContact2Phone"
    Me.txtContact2Phone.Size = New System.Drawing.Size(193, 20)
    Me.txtContact2Phone.StyleController = Me.lcMain
    Me.txtContact2Phone.TabIndex = 53
    '
    'txtContact2Name
    '
    Me.txtContact2Name.Location = New System.Drawing.Point(427, 252)
    Me.txtContact2Name.Name = "txtContact2Name"
    Me.txtContact2Name.Size = New System.Drawing.Size(193, 20)
    Me.txtContact2Name.StyleController = Me.lcMain
    Me.txtContact2Name.TabIndex = 52
    '
    'chkSRSetTravel
    '
    Me.chkSRSetTravel.Location = New System.Drawing.Point(10, 393)
    Me.chkSRSetTravel.Name = "chkSRSetTravel"
    Me.chkSRSetTravel.Properties.Caption = "Set Travel Charge"
    Me.chkSRSetTravel.Size = New System.Drawing.Size(288, 19)
    Me.chkSRSetTravel.StyleController = Me.lcMain
    Me.chkSRSetTravel.TabIndex = 50
    Me.chkSRSetTravel.ToolTip = "Select this if the customer pays a set travel charge for a job and not an hourly " &
    "based charge."
    '
    'txtSRMinimum
    '
    Me.txtSRMinimum.Location = New System.Drawing.Point(114, 369)
    Me.txtSRMinimum.Name = "txtSRMinimum"
    Me.txtSRMinimum.Properties.DisplayFormat.FormatString = "c2"
    Me.txtSRMinimum.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtSRMinimum.Properties.Mask.EditMask = "c"
    Me.txtSRMinimum.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
    Me.txtSRMinimum.Properties.Mask.UseMaskAsDisplayFormat = True
    Me.txtSRMinimum.Size = New System.Drawing.Size(184, 20)
    Me.txtSRMinimum.StyleController = Me.lcMain
    Me.txtSRMinimum.TabIndex = 49
    '
    'txtSRTelAssist
    '
    Me.txtSRTelAssist.Location = New System.Drawing.Point(114, 345)
    Me.txtSRTelAssist.Name = "txtSRTelAssist"
    Me.txtSRTelAssist.Properties.DisplayFormat.FormatString = "c2"
    Me.txtSRTelAssist.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtSRTelAssist.Properties.Mask.EditMask = "c"
    Me.txtSRTelAssist.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
    Me.txtSRTelAssist.Properties.Mask.UseMaskAsDisplayFormat = True
    Me.txtSRTelAssist.Size = New System.Drawing.Size(184, 20)
    Me.txtSRTelAssist.StyleController = Me.lcMain
    Me.txtSRTelAssist.TabIndex = 48
    '
    'txtSRTravelKM
    '
    Me.txtSRTravelKM.Location = New System.Drawing.Point(114, 321)
    Me.txtSRTravelKM.Name = "txtSRTravelKM"
    Me.txtSRTravelKM.Properties.DisplayFormat.FormatString = "c2"
    Me.txtSRTravelKM.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtSRTravelKM.Properties.Mask.EditMask = "c"
    Me.txtSRTravelKM.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
    Me.txtSRTravelKM.Properties.Mask.UseMaskAsDisplayFormat = True
    Me.txtSRTravelKM.Size = New System.Drawing.Size(184, 20)
    Me.txtSRTravelKM.StyleController = Me.lcMain
    Me.txtSRTravelKM.TabIndex = 47
    '
    'txtSRTravel
    '
    Me.txtSRTravel.Location = New System.Drawing.Point(114, 297)
    Me.txtSRTravel.Name = "txtSRTravel"
    Me.txtSRTravel.Properties.DisplayFormat.FormatString = "c2"
    Me.txtSRTravel.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtSRTravel.Properties.Mask.EditMask = "c"
    Me.txtSRTravel.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
    Me.txtSRTravel.Properties.Mask.UseMaskAsDisplayFormat = True
    Me.txtSRTravel.Size = New System.Drawing.Size(184, 20)
    Me.txtSRTravel.StyleController = Me.lcMain
    Me.txtSRTravel.TabIndex = 46
    '
    'txtSRHourly
    '
    Me.txtSRHourly.Location = New System.Drawing.Point(114, 273)
    Me.txtSRHourly.Name = "txtSRHourly"
    Me.txtSRHourly.Properties.DisplayFormat.FormatString = "c2"
    Me.txtSRHourly.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtSRHourly.Properties.Mask.EditMask = "c"
    Me.txtSRHourly.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
    Me.txtSRHourly.Properties.Mask.UseMaskAsDisplayFormat = True
    Me.txtSRHourly.Size = New System.Drawing.Size(184, 20)
    Me.txtSRHourly.StyleController = Me.lcMain
    Me.txtSRHourly.TabIndex = 45
    '
    'txtSRCallout
    '
    Me.txtSRCallout.Location = New System.Drawing.Point(114, 249)
    Me.txtSRCallout.MinimumSize = New System.Drawing.Size(80, 0)
    Me.txtSRCallout.Name = "txtSRCallout"
    Me.txtSRCallout.Properties.DisplayFormat.FormatString = "c2"
    Me.txtSRCallout.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtSRCallout.Properties.Mask.EditMask = "c"
    Me.txtSRCallout.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
    Me.txtSRCallout.Properties.Mask.UseMaskAsDisplayFormat = True
    Me.txtSRCallout.Size = New System.Drawing.Size(184, 20)
    Me.txtSRCallout.StyleController = Me.lcMain
    Me.txtSRCallout.TabIndex = 44
    '
    'chkSR
    '
    Me.chkSR.Location = New System.Drawing.Point(10, 226)
    Me.chkSR.Name = "chkSR"
    Me.chkSR.Properties.Caption = "Special Service Rates"
    Me.chkSR.Size = New System.Drawing.Size(288, 19)
    Me.chkSR.StyleController = Me.lcMain
    Me.chkSR.TabIndex = 43
    Me.chkSR.ToolTip = "Select this if the customer has special service rates. If the customer has an agre" &
    "ement/contract for service that applied special rates this will be seen here."
    '
    'txtCompleted
    '
    Me.txtCompleted.Location = New System.Drawing.Point(552, 121)
    Me.txtCompleted.MinimumSize = New System.Drawing.Size(100, 0)
    Me.txtCompleted.Name = "txtCompleted"
    Me.txtCompleted.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.txtCompleted.Properties.ReadOnly = True
    Me.txtCompleted.Size = New System.Drawing.Size(151, 18)
    Me.txtCompleted.StyleController = Me.lcMain
    Me.txtCompleted.TabIndex = 42
    Me.txtCompleted.ToolTip = "This is where the date and time will appear when you seect Status completed."
    '
    'txtLogged
    '
    Me.txtLogged.Location = New System.Drawing.Point(552, 5)
    Me.txtLogged.MinimumSize = New System.Drawing.Size(100, 0)
    Me.txtLogged.Name = "txtLogged"
    Me.txtLogged.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.txtLogged.Properties.ReadOnly = True
    Me.txtLogged.Size = New System.Drawing.Size(151, 18)
    Me.txtLogged.StyleController = Me.lcMain
    Me.txtLogged.TabIndex = 41
    Me.txtLogged.ToolTip = "This will show the date and time the job was logged in BMS."
    '
    'luWebCategory
    '
    Me.luWebCategory.Location = New System.Drawing.Point(272, 219)
    Me.luWebCategory.Name = "luWebCategory"
    Me.luWebCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
    Me.luWebCategory.Properties.NullText = ""
    Me.luWebCategory.Size = New System.Drawing.Size(115, 20)
    Me.luWebCategory.StyleController = Me.lcMain
    Me.luWebCategory.TabIndex = 40
    '
    'luWebStatus
    '
    Me.luWebStatus.Location = New System.Drawing.Point(272, 219)
    Me.luWebStatus.Name = "luWebStatus"
    Me.luWebStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
    Me.luWebStatus.Properties.NullText = ""
    Me.luWebStatus.Size = New System.Drawing.Size(115, 20)
    Me.luWebStatus.StyleController = Me.lcMain
    Me.luWebStatus.TabIndex = 39
    '
    'txtVendorPartsSentTo
    '
    Me.txtVendorPartsSentTo.Location = New System.Drawing.Point(698, 444)
    Me.txtVendorPartsSentTo.Name = "txtVendorPartsSentTo"
    Me.txtVendorPartsSentTo.Size = New System.Drawing.Size(231, 20)
    Me.txtVendorPartsSentTo.StyleController = Me.lcMain
    ToolTipTitleItem18.Text = "Vendor Parts Sent To"
    ToolTipItem18.LeftIndent = 6
    ToolTipItem18.Text = "If the parts are going to another branch or to the customer's site, then you would type this information in here."
    SuperToolTip18.Items.Add(ToolTipTitleItem18)
    SuperToolTip18.Items.Add(ToolTipItem18)
    Me.txtVendorPartsSentTo.SuperTip = SuperToolTip18
    Me.txtVendorPartsSentTo.TabIndex = 35
    '
    'txtVendorPartsSent
    '
    Me.txtVendorPartsSent.Location = New System.Drawing.Point(698, 468)
    Me.txtVendorPartsSent.Name = "txtVendorPartsSent"
    Me.txtVendorPartsSent.Size = New System.Drawing.Size(231, 20)
    Me.txtVendorPartsSent.StyleController = Me.lcMain
    ToolTipTitleItem16.Text = "Vendor Parts Sent"
    ToolTipItem16.LeftIndent = 6
    ToolTipItem16.Text = "Select the date that the parts were sent."
    SuperToolTip16.Items.Add(ToolTipTitleItem16)
    SuperToolTip16.Items.Add(ToolTipItem16)
    Me.txtVendorPartsSent.SuperTip = SuperToolTip16
    Me.txtVendorPartsSent.TabIndex = 34
    '
    'txtVendorPartsArrived
    '
    Me.txtVendorPartsArrived.Location = New System.Drawing.Point(698, 492)
    Me.txtVendorPartsArrived.Name = "txtVendorPartsArrived"
    Me.txtVendorPartsArrived.Size = New System.Drawing.Size(231, 20)
    Me.txtVendorPartsArrived.StyleController = Me.lcMain
    ToolTipTitleItem14.Text = "Vendor Parts Arrived"
    ToolTipItem14.LeftIndent = 6
    ToolTipItem14.Text = "Select the date that the parts arrived."
    SuperToolTip14.Items.Add(ToolTipTitleItem14)
    SuperToolTip14.Items.Add(ToolTipItem14)
    Me.txtVendorPartsArrived.SuperTip = SuperToolTip14
    Me.txtVendorPartsArrived.TabIndex = 33
    '
    'txtSale
    '
    Me.txtSale.Location = New System.Drawing.Point(114, 325)
    Me.txtSale.Name = "txtSale"
    Me.txtSale.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.txtSale.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "Open Sale", Nothing, Nothing, True)})
    Me.txtSale.Properties.ReadOnly = True
    Me.txtSale.Size = New System.Drawing.Size(216, 18)
    Me.txtSale.StyleController = Me.lcMain
    ToolTipTitleItem12.Text = "Sale#"
    ToolTipItem12.LeftIndent = 6
    ToolTipItem12.Text = "This is the related sale to the job. If you click on the arrow this will open the linked sale."
    SuperToolTip12.Items.Add(ToolTipTitleItem12)
    SuperToolTip12.Items.Add(ToolTipItem12)
    Me.txtSale.SuperTip = SuperToolTip12
    Me.txtSale.TabIndex = 32
    '
    'txtCurrentETAComment
    '
    Me.txtCurrentETAComment.Location = New System.Drawing.Point(552, 97)
    Me.txtCurrentETAComment.Name = "txtCurrentETAComment"
    Me.txtCurrentETAComment.Size = New System.Drawing.Size(151, 20)
    Me.txtCurrentETAComment.StyleController = Me.lcMain
    Me.txtCurrentETAComment.TabIndex = 31
    '
    'txtVendorRef
    '
    Me.txtVendorRef.Location = New System.Drawing.Point(114, 250)
    Me.txtVendorRef.Name = "txtVendorRef"
    Me.txtVendorRef.Size = New System.Drawing.Size(216, 20)
    Me.txtVendorRef.StyleController = Me.lcMain
    ToolTipTitleItem10.Text = "Vendor Ref"
    ToolTipItem10.LeftIndent = 6
    ToolTipItem10.Text = "Enter the vendor's reference number here. Remember that this is also searchable in the monitor."
    SuperToolTip10.Items.Add(ToolTipTitleItem10)
    SuperToolTip10.Items.Add(ToolTipItem10)
    Me.txtVendorRef.SuperTip = SuperToolTip10
    Me.txtVendorRef.TabIndex = 26
    '
    'txtClientRef
    '
    Me.txtClientRef.Location = New System.Drawing.Point(114, 226)
    Me.txtClientRef.Name = "txtClientRef"
    Me.txtClientRef.Size = New System.Drawing.Size(216, 20)
    Me.txtClientRef.StyleController = Me.lcMain
    ToolTipTitleItem11.Text = "Client Ref"
    ToolTipItem11.LeftIndent = 6
    ToolTipItem11.Text = "Here you can enter in a client reference number or another type of reference. Remember that this is searchable from the monitor."
    SuperToolTip11.Items.Add(ToolTipTitleItem11)
    SuperToolTip11.Items.Add(ToolTipItem11)
    Me.txtClientRef.SuperTip = SuperToolTip11
    Me.txtClientRef.TabIndex = 25
    '
    'btneAccount
    '
    Me.btneAccount.Location = New System.Drawing.Point(109, 67)
    Me.btneAccount.Name = "btneAccount"
    Me.btneAccount.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.btneAccount.Properties.Appearance.Options.UseBackColor = True
    Me.btneAccount.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.btneAccount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
    Me.btneAccount.Size = New System.Drawing.Size(329, 18)
    Me.btneAccount.StyleController = Me.lcMain
    Me.btneAccount.TabIndex = 24
    Me.btneAccount.ToolTip = "This will show the current account status of the customer. This is information fro" &
    "m the customer's file in BMS."
    '
    'luDealer
    '
    Me.luDealer.Location = New System.Drawing.Point(817, 5)
    Me.luDealer.Name = "luDealer"
    Me.luDealer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
    Me.luDealer.Properties.NullText = ""
    Me.luDealer.Size = New System.Drawing.Size(122, 20)
    Me.luDealer.StyleController = Me.lcMain
    ToolTipTitleItem2.Text = "Dealer"
    ToolTipItem2.LeftIndent = 6
    ToolTipItem2.Text = "If you have more than one branch or dealer, you can select them here. "
    SuperToolTip2.Items.Add(ToolTipTitleItem2)
    SuperToolTip2.Items.Add(ToolTipItem2)
    Me.luDealer.SuperTip = SuperToolTip2
    Me.luDealer.TabIndex = 23
    '
    'txtContact1Email
    '
    Me.txtContact1Email.Location = New System.Drawing.Point(120, 348)
    Me.txtContact1Email.Name = "txtContact1Email"
    Me.txtContact1Email.Properties.SingleClick = False
    Me.txtContact1Email.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
    Me.txtContact1Email.Size = New System.Drawing.Size(181, 20)
    Me.txtContact1Email.StyleController = Me.lcMain
    Me.txtContact1Email.TabIndex = 22
    '
    'txtContact1Fax
    '
    Me.txtContact1Fax.Location = New System.Drawing.Point(120, 324)
    Me.txtContact1Fax.Name = "txtContact1Fax"
    Me.txtContact1Fax.Size = New System.Drawing.Size(181, 20)
    Me.txtContact1Fax.StyleController = Me.lcMain
    Me.txtContact1Fax.TabIndex = 21
    '
    'txtContact1AltPhone
    '
    Me.txtContact1AltPhone.Location = New System.Drawing.Point(120, 300)
    Me.txtContact1AltPhone.Name = "txtContact1AltPhone"
    Me.txtContact1AltPhone.Size = New System.Drawing.Size(181, 20)
    Me.txtContact1AltPhone.StyleController = Me.lcMain
    Me.txtContact1AltPhone.TabIndex = 20
    '
    'txtContact1Phone
    '
    Me.txtContact1Phone.Location = New System.Drawing.Point(120, 276)
    Me.txtContact1Phone.Name = "txtContact1Phone"
    Me.txtContact1Phone.Size = New System.Drawing.Size(181, 20)
    Me.txtContact1Phone.StyleController = Me.lcMain
    Me.txtContact1Phone.TabIndex = 19
    '
    'txtContact1Name
    '
    Me.txtContact1Name.Location = New System.Drawing.Point(120, 252)
    Me.txtContact1Name.Name = "txtContact1Name"
    Me.txtContact1Name.Size = New System.Drawing.Size(181, 20)
    Me.txtContact1Name.StyleController = Me.lcMain
    Me.txtContact1Name.TabIndex = 18
    '
    'dteRequiredBy
    '
    Me.dteRequiredBy.EditValue = Nothing
    Me.dteRequiredBy.Location = New System.Drawing.Point(552, 49)
    Me.dteRequiredBy.Name = "dteRequiredBy"
    Me.dteRequiredBy.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
    Me.dteRequiredBy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
    Me.dteRequiredBy.Properties.Mask.EditMask = "dd/MM/yy HH:mm"
    Me.dteRequiredBy.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTimeAdvancingCaret
    Me.dteRequiredBy.Properties.Mask.UseMaskAsDisplayFormat = True
    Me.dteRequiredBy.Properties.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.[True]
    Me.dteRequiredBy.Properties.VistaEditTime = DevExpress.Utils.DefaultBoolean.[True]
    Me.dteRequiredBy.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
    Me.dteRequiredBy.Properties.VistaTimeProperties.Mask.EditMask = "HH:mm"
    Me.dteRequiredBy.Properties.VistaTimeProperties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTimeAdvancingCaret
    Me.dteRequiredBy.Size = New System.Drawing.Size(151, 20)
    Me.dteRequiredBy.StyleController = Me.lcMain
    Me.dteRequiredBy.TabIndex = 17
    End Sub
End Class
