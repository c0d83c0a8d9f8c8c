<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class AdminVendorServiceProducts
    Inherits AdminBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdminVendorServiceProducts))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Me.gvCommission = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colCommDelay = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCommSaleCommission = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCommVendorCommission = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCommCount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCommMonthInterval = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCommPercent = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCommEffectiveFrom = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCommEffectiveTill = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCommComment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gcProduct = New DevExpress.XtraGrid.GridControl()
        Me.gvProduct = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGroup = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCategory = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPlanDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTerm = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTotalVendorCommission = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTotalSaleCommission = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colObsolete = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colObsoleteOn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCreatedOn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCreatedBy = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colImportRef = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCancel = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnObsoleteVisible = New DevExpress.XtraBars.BarButtonItem()
        Me.btnShowObsolete = New DevExpress.XtraBars.BarCheckItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BelnorexLoading1 = New Belnorex.BelnorexLoading()
        CType(Me.gvCommission, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gvCommission
        '
        Me.gvCommission.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCommDelay, Me.colCommSaleCommission, Me.colCommVendorCommission, Me.colCommCount, Me.colCommMonthInterval, Me.colCommPercent, Me.colCommEffectiveFrom, Me.colCommEffectiveTill, Me.colCommComment})
        Me.gvCommission.GridControl = Me.gcProduct
        Me.gvCommission.Name = "gvCommission"
        '
        'colCommDelay
        '
        Me.colCommDelay.Caption = "Delay"
        Me.colCommDelay.Name = "colCommDelay"
        Me.colCommDelay.ToolTip = "FIrst payment delay (in months)"
        Me.colCommDelay.Visible = True
        Me.colCommDelay.VisibleIndex = 0
        Me.colCommDelay.Width = 128
        '
        'colCommSaleCommission
        '
        Me.colCommSaleCommission.Caption = "Base Sale Commssion"
        Me.colCommSaleCommission.Name = "colCommSaleCommission"
        Me.colCommSaleCommission.Visible = True
        Me.colCommSaleCommission.VisibleIndex = 1
        Me.colCommSaleCommission.Width = 128
        '
        'colCommVendorCommission
        '
        Me.colCommVendorCommission.Caption = "Base Vendor Commission"
        Me.colCommVendorCommission.Name = "colCommVendorCommission"
        Me.colCommVendorCommission.Visible = True
        Me.colCommVendorCommission.VisibleIndex = 2
        Me.colCommVendorCommission.Width = 128
        '
        'colCommCount
        '
        Me.colCommCount.Caption = "Payment Count"
        Me.colCommCount.Name = "colCommCount"
        Me.colCommCount.Visible = True
        Me.colCommCount.VisibleIndex = 3
        Me.colCommCount.Width = 128
        '
        'colCommMonthInterval
        '
        Me.colCommMonthInterval.Caption = "Month Interval"
        Me.colCommMonthInterval.Name = "colCommMonthInterval"
        Me.colCommMonthInterval.Visible = True
        Me.colCommMonthInterval.VisibleIndex = 4
        Me.colCommMonthInterval.Width = 101
        '
        'colCommPercent
        '
        Me.colCommPercent.Caption = "Percent"
        Me.colCommPercent.Name = "colCommPercent"
        Me.colCommPercent.Visible = True
        Me.colCommPercent.VisibleIndex = 5
        Me.colCommPercent.Width = 63
        '
        'colCommEffectiveFrom
        '
        Me.colCommEffectiveFrom.Caption = "Effective From"
        Me.colCommEffectiveFrom.Name = "colCommEffectiveFrom"
        Me.colCommEffectiveFrom.Visible = True
        Me.colCommEffectiveFrom.VisibleIndex = 6
        Me.colCommEffectiveFrom.Width = 157
        '
        'colCommEffectiveTill
        '
        Me.colCommEffectiveTill.Caption = "Effective Till"
        Me.colCommEffectiveTill.Name = "colCommEffectiveTill"
        Me.colCommEffectiveTill.Visible = True
        Me.colCommEffectiveTill.VisibleIndex = 7
        Me.colCommEffectiveTill.Width = 157
        '
        'colCommComment
        '
        Me.colCommComment.Caption = "Comment"
        Me.colCommComment.Name = "colCommComment"
        Me.colCommComment.Visible = True
        Me.colCommComment.VisibleIndex = 8
        Me.colCommComment.Width = 168
        '
        'gcProduct
        '
        Me.gcProduct.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcProduct.EmbeddedNavigator.Buttons.Edit.Visible = False
        Me.gcProduct.EmbeddedNavigator.Buttons.Remove.Visible = False
        GridLevelNode1.LevelTemplate = Me.gvCommission
        GridLevelNode1.RelationName = "Commission"
        Me.gcProduct.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.gcProduct.Location = New System.Drawing.Point(0, 32)
        Me.gcProduct.MainView = Me.gvProduct
        Me.gcProduct.Name = "gcProduct"
        Me.gcProduct.ShowOnlyPredefinedDetails = True
        Me.gcProduct.Size = New System.Drawing.Size(1176, 568)
        Me.gcProduct.TabIndex = 4
        Me.gcProduct.UseEmbeddedNavigator = True
        Me.gcProduct.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvProduct, Me.gvCommission})
        '
        'gvProduct
        '
        Me.gvProduct.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.gvProduct.Appearance.HeaderPanel.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.gvProduct.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.gvProduct.ColumnPanelRowHeight = 45
        Me.gvProduct.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCode, Me.colGroup, Me.colCategory, Me.colPlanDescription, Me.colTerm, Me.colTotalVendorCommission, Me.colTotalSaleCommission, Me.colObsolete, Me.colObsoleteOn, Me.colCreatedOn, Me.colCreatedBy, Me.colImportRef})
        Me.gvProduct.GridControl = Me.gcProduct
        Me.gvProduct.Name = "gvProduct"
        Me.gvProduct.OptionsDetail.EnableMasterViewMode = False
        Me.gvProduct.OptionsView.ColumnAutoWidth = False
        Me.gvProduct.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
        Me.gvProduct.OptionsView.ShowAutoFilterRow = True
        Me.gvProduct.OptionsView.ShowGroupPanel = False
        '
        'colCode
        '
        Me.colCode.Caption = "Code"
        Me.colCode.Name = "colCode"
        Me.colCode.Visible = True
        Me.colCode.VisibleIndex = 0
        Me.colCode.Width = 48
        '
        'colGroup
        '
        Me.colGroup.Caption = "Group"
        Me.colGroup.Name = "colGroup"
        Me.colGroup.Visible = True
        Me.colGroup.VisibleIndex = 1
        Me.colGroup.Width = 46
        '
        'colCategory
        '
        Me.colCategory.Caption = "Category"
        Me.colCategory.Name = "colCategory"
        Me.colCategory.Visible = True
        Me.colCategory.VisibleIndex = 2
        Me.colCategory.Width = 59
        '
        'colPlanDescription
        '
        Me.colPlanDescription.Caption = "Title"
        Me.colPlanDescription.Name = "colPlanDescription"
        Me.colPlanDescription.Visible = True
        Me.colPlanDescription.VisibleIndex = 4
        Me.colPlanDescription.Width = 174
        '
        'colTerm
        '
        Me.colTerm.Caption = "Term"
        Me.colTerm.DisplayFormat.FormatString = "n0"
        Me.colTerm.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTerm.Name = "colTerm"
        Me.colTerm.Visible = True
        Me.colTerm.VisibleIndex = 3
        '
        'colTotalVendorCommission
        '
        Me.colTotalVendorCommission.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTotalVendorCommission.Caption = "Vendor Commissions"
        Me.colTotalVendorCommission.DisplayFormat.FormatString = "c2"
        Me.colTotalVendorCommission.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTotalVendorCommission.Name = "colTotalVendorCommission"
        Me.colTotalVendorCommission.Visible = True
        Me.colTotalVendorCommission.VisibleIndex = 5
        '
        'colTotalSaleCommission
        '
        Me.colTotalSaleCommission.Caption = "Sale Commissions"
        Me.colTotalSaleCommission.DisplayFormat.FormatString = "c2"
        Me.colTotalSaleCommission.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTotalSaleCommission.Name = "colTotalSaleCommission"
        Me.colTotalSaleCommission.Visible = True
        Me.colTotalSaleCommission.VisibleIndex = 6
        Me.colTotalSaleCommission.Width = 76
        '
        'colObsolete
        '
        Me.colObsolete.Caption = "Obsolete"
        Me.colObsolete.Name = "colObsolete"
        Me.colObsolete.Visible = True
        Me.colObsolete.VisibleIndex = 7
        Me.colObsolete.Width = 52
        '
        'colObsoleteOn
        '
        Me.colObsoleteOn.Caption = "Obsolete On"
        Me.colObsoleteOn.Name = "colObsoleteOn"
        Me.colObsoleteOn.Visible = True
        Me.colObsoleteOn.VisibleIndex = 8
        '
        'colCreatedOn
        '
        Me.colCreatedOn.Caption = "Created On"
        Me.colCreatedOn.Name = "colCreatedOn"
        Me.colCreatedOn.Visible = True
        Me.colCreatedOn.VisibleIndex = 9
        '
        'colCreatedBy
        '
        Me.colCreatedBy.Caption = "Created By"
        Me.colCreatedBy.Name = "colCreatedBy"
        Me.colCreatedBy.Visible = True
        Me.colCreatedBy.VisibleIndex = 10
        '
        'colImportRef
        '
        Me.colImportRef.Caption = "Import Ref"
        Me.colImportRef.Name = "colImportRef"
        Me.colImportRef.Visible = True
        Me.colImportRef.VisibleIndex = 11
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnSave, Me.btnCancel, Me.btnObsoleteVisible, Me.BarButtonItem1, Me.BarSubItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.btnShowObsolete})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 10
        '
        'Bar2
        '
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSave, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnCancel, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarSubItem1, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnObsoleteVisible, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnShowObsolete, True)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DisableClose = True
        Me.Bar2.OptionsBar.DisableCustomization = True
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save Changes"
        Me.btnSave.Enabled = False
        Me.btnSave.Id = 0
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.Name = "btnSave"
        '
        'btnCancel
        '
        Me.btnCancel.Caption = "Cancel Changes"
        Me.btnCancel.Enabled = False
        Me.btnCancel.Id = 1
        Me.btnCancel.ImageOptions.Image = CType(resources.GetObject("btnCancel.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCancel.Name = "btnCancel"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "Import"
        Me.BarSubItem1.Id = 6
        Me.BarSubItem1.ImageOptions.Image = CType(resources.GetObject("BarSubItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarSubItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem2, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3, True)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Import Sheet..."
        Me.BarButtonItem2.Id = 7
        Me.BarButtonItem2.ImageOptions.Image = CType(resources.GetObject("BarButtonItem2.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem2.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem2.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem2.Name = "BarButtonItem2"
        ToolTipTitleItem1.Text = "Import Sheet"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Once filling out an import sheet template with the necessary data, click this to i" &
    "mport the sheet into BMS."
        ToolTipTitleItem2.Appearance.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipTitleItem2.Appearance.Options.UseImage = True
        ToolTipTitleItem2.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipTitleItem2.LeftIndent = 6
        ToolTipTitleItem2.Text = "Note: The sheet should be in the format as exported in the command below" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Export new import" &
    " template)"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipTitleItem2)
        Me.BarButtonItem2.SuperTip = SuperToolTip1
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Export new import template"
        Me.BarButtonItem3.Id = 8
        Me.BarButtonItem3.ImageOptions.Image = CType(resources.GetObject("BarButtonItem3.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem3.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem3.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'btnObsoleteVisible
        '
        Me.btnObsoleteVisible.Caption = "Obsolete All"
        Me.btnObsoleteVisible.Id = 3
        Me.btnObsoleteVisible.ImageOptions.Image = CType(resources.GetObject("btnObsoleteVisible.ImageOptions.Image"), System.Drawing.Image)
        Me.btnObsoleteVisible.ImageOptions.LargeImage = CType(resources.GetObject("btnObsoleteVisible.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnObsoleteVisible.Name = "btnObsoleteVisible"
        '
        'btnShowObsolete
        '
        Me.btnShowObsolete.Caption = "Show Obsolete"
        Me.btnShowObsolete.Id = 9
        Me.btnShowObsolete.Name = "btnShowObsolete"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1176, 32)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 600)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1176, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 32)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 568)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1176, 32)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 568)
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Create/Save Import Template"
        Me.BarButtonItem1.Id = 5
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BelnorexLoading1
        '
        Me.BelnorexLoading1.BackColor = System.Drawing.Color.White
        Me.BelnorexLoading1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BelnorexLoading1.ImageSize = 48
        Me.BelnorexLoading1.IsRunnning = False
        Me.BelnorexLoading1.Location = New System.Drawing.Point(221, 191)
        Me.BelnorexLoading1.Name = "BelnorexLoading1"
        Me.BelnorexLoading1.Size = New System.Drawing.Size(359, 219)
        Me.BelnorexLoading1.TabIndex = 9
        Me.BelnorexLoading1.Text = "   Loading..."
        '
        'AdminVendorServiceProducts
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.BelnorexLoading1)
        Me.Controls.Add(Me.gcProduct)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "AdminVendorServiceProducts"
        Me.Size = New System.Drawing.Size(1176, 600)
        CType(Me.gvCommission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCancel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnObsoleteVisible As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnShowObsolete As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents gcProduct As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvProduct As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGroup As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCategory As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPlanDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTerm As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTotalVendorCommission As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTotalSaleCommission As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colObsolete As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colObsoleteOn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCreatedOn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCreatedBy As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colImportRef As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BelnorexLoading1 As Belnorex.BelnorexLoading
    Friend WithEvents gvCommission As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colCommDelay As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCommSaleCommission As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCommVendorCommission As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCommCount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCommMonthInterval As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCommPercent As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCommEffectiveFrom As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCommEffectiveTill As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCommComment As DevExpress.XtraGrid.Columns.GridColumn
End Class
