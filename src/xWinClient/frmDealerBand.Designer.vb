Namespace xWinClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDealerBand
    Inherits Belnorex.xUi.BaseDetailForm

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
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.gvPattern = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colCommissionRateGroup = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGroup = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colData1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colData2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colData3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colData4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colData5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gcPattern = New DevExpress.XtraGrid.GridControl()
        Me.rtxtMultiplier = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.layMain = New DevExpress.XtraLayout.LayoutControl()
        Me.txtMultiplier = New DevExpress.XtraEditors.ButtonEdit()
        Me.lstMultipliers = New DevExpress.XtraEditors.ListBoxControl()
        Me.chkInactive = New DevExpress.XtraEditors.CheckEdit()
        Me.txtCode = New DevExpress.XtraEditors.TextEdit()
        Me.luCategory = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtTitle = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciTitle = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCode = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.colSaleCategoryId = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.rluSaleCategory = New Belnorex.xUi.RepositoryItemBelnorexLookupEdit()
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvPattern, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcPattern, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rtxtMultiplier, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.layMain.SuspendLayout()
        CType(Me.txtMultiplier.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstMultipliers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInactive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luCategory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rluSaleCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gvPattern
        '
        Me.gvPattern.ColumnPanelRowHeight = 35
        Me.gvPattern.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCommissionRateGroup, Me.colGroup, Me.colData1, Me.colData2, Me.colData3, Me.colData4, Me.colData5, Me.colSaleCategoryId})
        Me.gvPattern.GridControl = Me.gcPattern
        Me.gvPattern.Name = "gvPattern"
        Me.gvPattern.OptionsView.ColumnAutoWidth = False
        Me.gvPattern.OptionsView.ShowGroupPanel = False
        '
        'colCommissionRateGroup
        '
        Me.colCommissionRateGroup.AppearanceHeader.Options.UseTextOptions = True
        Me.colCommissionRateGroup.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCommissionRateGroup.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCommissionRateGroup.Caption = "Commission Rate Group"
        Me.colCommissionRateGroup.Name = "colCommissionRateGroup"
        Me.colCommissionRateGroup.Visible = True
        Me.colCommissionRateGroup.VisibleIndex = 0
        Me.colCommissionRateGroup.Width = 95
        '
        'colGroup
        '
        Me.colGroup.AppearanceHeader.Options.UseTextOptions = True
        Me.colGroup.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colGroup.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colGroup.Caption = "Group"
        Me.colGroup.Name = "colGroup"
        Me.colGroup.Visible = True
        Me.colGroup.VisibleIndex = 1
        Me.colGroup.Width = 97
        '
        'colData1
        '
        Me.colData1.AppearanceHeader.Options.UseTextOptions = True
        Me.colData1.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colData1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colData1.Caption = "Data 1"
        Me.colData1.Name = "colData1"
        Me.colData1.Visible = True
        Me.colData1.VisibleIndex = 2
        '
        'colData2
        '
        Me.colData2.AppearanceHeader.Options.UseTextOptions = True
        Me.colData2.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colData2.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colData2.Caption = "Data 2"
        Me.colData2.Name = "colData2"
        Me.colData2.Visible = True
        Me.colData2.VisibleIndex = 3
        '
        'colData3
        '
        Me.colData3.AppearanceHeader.Options.UseTextOptions = True
        Me.colData3.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colData3.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colData3.Caption = "Data 3"
        Me.colData3.Name = "colData3"
        Me.colData3.Visible = True
        Me.colData3.VisibleIndex = 4
        '
        'colData4
        '
        Me.colData4.AppearanceHeader.Options.UseTextOptions = True
        Me.colData4.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colData4.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colData4.Caption = "Data 4"
        Me.colData4.Name = "colData4"
        Me.colData4.Visible = True
        Me.colData4.VisibleIndex = 5
        '
        'colData5
        '
        Me.colData5.AppearanceHeader.Options.UseTextOptions = True
        Me.colData5.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colData5.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colData5.Caption = "Data 5"
        Me.colData5.Name = "colData5"
        Me.colData5.Visible = True
        Me.colData5.VisibleIndex = 6
        '
        'gcPattern
        '
        Me.gcPattern.Location = New System.Drawing.Point(12, 60)
        Me.gcPattern.MainView = Me.gvPattern
        Me.gcPattern.MenuManager = Me.basebarManager
        Me.gcPattern.Name = "gcPattern"
        Me.gcPattern.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.rtxtMultiplier, Me.rluSaleCategory})
        Me.gcPattern.ShowOnlyPredefinedDetails = True
        Me.gcPattern.Size = New System.Drawing.Size(572, 436)
        Me.gcPattern.TabIndex = 7
        Me.gcPattern.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvPattern})
        '
        'rtxtMultiplier
        '
        Me.rtxtMultiplier.AutoHeight = False
        Me.rtxtMultiplier.Mask.BeepOnError = True
        Me.rtxtMultiplier.Mask.EditMask = "n2"
        Me.rtxtMultiplier.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.rtxtMultiplier.Name = "rtxtMultiplier"
        '
        'layMain
        '
        Me.layMain.Controls.Add(Me.txtMultiplier)
        Me.layMain.Controls.Add(Me.lstMultipliers)
        Me.layMain.Controls.Add(Me.chkInactive)
        Me.layMain.Controls.Add(Me.gcPattern)
        Me.layMain.Controls.Add(Me.txtCode)
        Me.layMain.Controls.Add(Me.luCategory)
        Me.layMain.Controls.Add(Me.txtTitle)
        Me.layMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layMain.Location = New System.Drawing.Point(0, 181)
        Me.layMain.Name = "layMain"
        Me.layMain.Root = Me.LayoutControlGroup1
        Me.layMain.Size = New System.Drawing.Size(800, 508)
        Me.layMain.TabIndex = 85
        Me.layMain.Text = "LayoutControl1"
        '
        'txtMultiplier
        '
        Me.txtMultiplier.Location = New System.Drawing.Point(588, 76)
        Me.txtMultiplier.MenuManager = Me.basebarManager
        Me.txtMultiplier.Name = "txtMultiplier"
        EditorButtonImageOptions1.SvgImage = Belnorex.Resources.Images.AddSvg
        EditorButtonImageOptions1.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.txtMultiplier.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtMultiplier.Properties.Mask.EditMask = "n2"
        Me.txtMultiplier.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtMultiplier.Size = New System.Drawing.Size(200, 22)
        Me.txtMultiplier.StyleController = Me.layMain
        Me.txtMultiplier.TabIndex = 10
        '
        'lstMultipliers
        '
        Me.lstMultipliers.Location = New System.Drawing.Point(588, 102)
        Me.lstMultipliers.Name = "lstMultipliers"
        Me.lstMultipliers.Size = New System.Drawing.Size(200, 394)
        Me.lstMultipliers.StyleController = Me.layMain
        Me.lstMultipliers.TabIndex = 9
        '
        'chkInactive
        '
        Me.chkInactive.Location = New System.Drawing.Point(597, 12)
        Me.chkInactive.MenuManager = Me.basebarManager
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Properties.Caption = "Inactive"
        Me.chkInactive.Size = New System.Drawing.Size(191, 19)
        Me.chkInactive.StyleController = Me.layMain
        Me.chkInactive.TabIndex = 8
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(110, 12)
        Me.txtCode.MenuManager = Me.basebarManager
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(93, 20)
        Me.txtCode.StyleController = Me.layMain
        Me.txtCode.TabIndex = 6
        '
        'luCategory
        '
        Me.luCategory.Location = New System.Drawing.Point(110, 36)
        Me.luCategory.MenuManager = Me.basebarManager
        Me.luCategory.Name = "luCategory"
        Me.luCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luCategory.Properties.NullText = ""
        Me.luCategory.Size = New System.Drawing.Size(678, 20)
        Me.luCategory.StyleController = Me.layMain
        Me.luCategory.TabIndex = 5
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(305, 12)
        Me.txtTitle.MenuManager = Me.basebarManager
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(288, 20)
        Me.txtTitle.StyleController = Me.layMain
        Me.txtTitle.TabIndex = 4
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciTitle, Me.LayoutControlItem2, Me.lciCode, Me.LayoutControlItem1, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem5})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(800, 508)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'lciTitle
        '
        Me.lciTitle.Control = Me.txtTitle
        Me.lciTitle.Location = New System.Drawing.Point(195, 0)
        Me.lciTitle.Name = "lciTitle"
        Me.lciTitle.Size = New System.Drawing.Size(390, 24)
        Me.lciTitle.Text = "Title:"
        Me.lciTitle.TextSize = New System.Drawing.Size(95, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.luCategory
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(780, 24)
        Me.LayoutControlItem2.Text = "Category:"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(95, 13)
        '
        'lciCode
        '
        Me.lciCode.Control = Me.txtCode
        Me.lciCode.Location = New System.Drawing.Point(0, 0)
        Me.lciCode.Name = "lciCode"
        Me.lciCode.Size = New System.Drawing.Size(195, 24)
        Me.lciCode.Text = "Code:"
        Me.lciCode.TextSize = New System.Drawing.Size(95, 13)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.gcPattern
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(576, 440)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.chkInactive
        Me.LayoutControlItem3.Location = New System.Drawing.Point(585, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(195, 24)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.lstMultipliers
        Me.LayoutControlItem4.Location = New System.Drawing.Point(576, 90)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(204, 398)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.txtMultiplier
        Me.LayoutControlItem5.Location = New System.Drawing.Point(576, 48)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(204, 42)
        Me.LayoutControlItem5.Text = "Allowable Multipliers"
        Me.LayoutControlItem5.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(95, 13)
        '
        'colSaleCategoryId
        '
        Me.colSaleCategoryId.Caption = "Sale Category"
        Me.colSaleCategoryId.ColumnEdit = Me.rluSaleCategory
        Me.colSaleCategoryId.Name = "colSaleCategoryId"
        Me.colSaleCategoryId.Visible = True
        Me.colSaleCategoryId.VisibleIndex = 7
        '
        'rluSaleCategory
        '
        Me.rluSaleCategory.AutoHeight = False
        Me.rluSaleCategory.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rluSaleCategory.Name = "rluSaleCategory"
        '
        'frmDealerBand
        '
        Me.ClientSize = New System.Drawing.Size(800, 689)
        Me.Controls.Add(Me.layMain)
        Me.LayoutControl = Me.layMain
        Me.Name = "frmDealerBand"
        Me.Text = "Dealer Band"
        Me.Controls.SetChildIndex(Me.layMain, 0)
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvPattern, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcPattern, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rtxtMultiplier, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.layMain.ResumeLayout(False)
        CType(Me.txtMultiplier.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstMultipliers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInactive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rluSaleCategory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents layMain As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents txtTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciTitle As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents luCategory As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciCode As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents gcPattern As DevExpress.XtraGrid.GridControl
    Friend WithEvents rtxtMultiplier As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents gvPattern As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colCommissionRateGroup As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGroup As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colData1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colData2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colData3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colData4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colData5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents chkInactive As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtMultiplier As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents lstMultipliers As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents colSaleCategoryId As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents rluSaleCategory As Belnorex.xUi.RepositoryItemBelnorexLookupEdit
End Class
End Namespace
