<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMobileStock
    Inherits Belnorex.xUi.BaseForm

    'Form overrides dispose to clean up the component list.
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
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMobileStock))
        Me.grdStock = New DevExpress.XtraGrid.GridControl()
        Me.grdvStock = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colBuilding = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLocation = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPart = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSerial = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCostPrice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSellPrice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUnavailable = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSale = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnSale = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.colComment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRef = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCreatedBy = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCreatedOn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLastModifiedBy = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLastModifiedOn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.chkShowSold = New DevExpress.XtraBars.BarButtonItem()
        Me.chkShowUnavailable = New DevExpress.XtraBars.BarButtonItem()
        Me.chkAutoRefresh = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReceiptStock = New DevExpress.XtraBars.BarButtonItem()
        Me.dockMain = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.pnlLoading = New Belnorex.BelnorexLoading()
        Me.BaseMonitorPictureEdit = New DevExpress.XtraEditors.PictureEdit()
        Me.BaseMonitorLabel = New DevExpress.XtraEditors.LabelControl()
        Me.HeaderPanel = New DevExpress.XtraEditors.PanelControl()
        Me.pnlEdit = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.luLocation = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPart = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtCost = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.chkUnavailable = New DevExpress.XtraEditors.CheckEdit()
        Me.lblDescription = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSerial = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.txtRef = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.txtComment = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.pnlAdd = New System.Windows.Forms.TableLayoutPanel()
        Me.grdAdd = New DevExpress.XtraGrid.GridControl()
        Me.grdvAdd = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colAddLocation = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.luAddLocation = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colAddRef = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAddPart = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.txtAddPart = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.colAddCost = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAddSerial = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.btnAddCommit = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAddCancel = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.grdStock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvStock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BaseMonitorPictureEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeaderPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HeaderPanel.SuspendLayout()
        Me.pnlEdit.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.luLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUnavailable.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSerial.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtRef.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAdd.SuspendLayout()
        CType(Me.grdAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luAddLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddPart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdStock
        '
        Me.grdStock.EmbeddedNavigator.Buttons.Append.Visible = False
        Me.grdStock.EmbeddedNavigator.Buttons.CancelEdit.Visible = False
        Me.grdStock.EmbeddedNavigator.Buttons.Edit.Visible = False
        Me.grdStock.EmbeddedNavigator.Buttons.EndEdit.Visible = False
        Me.grdStock.EmbeddedNavigator.Buttons.Remove.Visible = False
        Me.grdStock.EmbeddedNavigator.TextStringFormat = "{1} Stock Items"
        Me.grdStock.Location = New System.Drawing.Point(0, 63)
        Me.grdStock.MainView = Me.grdvStock
        Me.grdStock.Name = "grdStock"
        Me.grdStock.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.btnSale})
        Me.grdStock.ShowOnlyPredefinedDetails = True
        Me.grdStock.Size = New System.Drawing.Size(711, 449)
        Me.grdStock.TabIndex = 0
        Me.grdStock.UseEmbeddedNavigator = True
        Me.grdStock.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvStock})
        '
        'grdvStock
        '
        Me.grdvStock.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colBuilding, Me.colLocation, Me.colPart, Me.colSerial, Me.colCostPrice, Me.colSellPrice, Me.colUnavailable, Me.colSale, Me.colComment, Me.colRef, Me.colCreatedBy, Me.colCreatedOn, Me.colLastModifiedBy, Me.colLastModifiedOn})
        Me.grdvStock.GridControl = Me.grdStock
        Me.grdvStock.GroupCount = 2
        Me.grdvStock.OptionsDetail.EnableMasterViewMode = False
        Me.grdvStock.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.grdvStock.GroupFormat = "{1}: ({2})"
        Me.grdvStock.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.None, "", Nothing, "")})
        Me.grdvStock.Name = "grdvStock"
        Me.grdvStock.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colBuilding, DevExpress.Data.ColumnSortOrder.Ascending), New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colLocation, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'colBuilding
        '
        Me.colBuilding.Caption = "Building"
        Me.colBuilding.Name = "colBuilding"
        '
        'colLocation
        '
        Me.colLocation.Caption = "Location"
        Me.colLocation.Name = "colLocation"
        '
        'colPart
        '
        Me.colPart.Caption = "Mobile"
        Me.colPart.Name = "colPart"
        Me.colPart.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count)})
        Me.colPart.Visible = True
        Me.colPart.VisibleIndex = 0
        '
        'colSerial
        '
        Me.colSerial.Caption = "Serial/IMEI"
        Me.colSerial.Name = "colSerial"
        Me.colSerial.Visible = True
        Me.colSerial.VisibleIndex = 1
        '
        'colCostPrice
        '
        Me.colCostPrice.Caption = "Cost"
        Me.colCostPrice.DisplayFormat.FormatString = "c2"
        Me.colCostPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colCostPrice.Name = "colCostPrice"
        Me.colCostPrice.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "{0:c2}")})
        Me.colCostPrice.Visible = True
        Me.colCostPrice.VisibleIndex = 2
        '
        'colSellPrice
        '
        Me.colSellPrice.Caption = "Sell"
        Me.colSellPrice.DisplayFormat.FormatString = "c2"
        Me.colSellPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colSellPrice.Name = "colSellPrice"
        Me.colSellPrice.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "{0:c2}")})
        Me.colSellPrice.Visible = True
        Me.colSellPrice.VisibleIndex = 3
        '
        'colUnavailable
        '
        Me.colUnavailable.Caption = "Unavail."
        Me.colUnavailable.Name = "colUnavailable"
        Me.colUnavailable.ToolTip = "Is Mobile marked unavailable"
        Me.colUnavailable.Visible = True
        Me.colUnavailable.VisibleIndex = 4
        '
        'colSale
        '
        Me.colSale.Caption = "Sold On"
        Me.colSale.ColumnEdit = Me.btnSale
        Me.colSale.Name = "colSale"
        Me.colSale.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count)})
        Me.colSale.Visible = True
        Me.colSale.VisibleIndex = 5
        '
        'btnSale
        '
        Me.btnSale.AutoHeight = False
        Me.btnSale.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.btnSale.Name = "btnSale"
        Me.btnSale.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'colComment
        '
        Me.colComment.Caption = "Comment"
        Me.colComment.Name = "colComment"
        Me.colComment.Visible = True
        Me.colComment.VisibleIndex = 6
        '
        'colRef
        '
        Me.colRef.Caption = "Ref #"
        Me.colRef.Name = "colRef"
        Me.colRef.ToolTip = "Reference Number"
        Me.colRef.Visible = True
        Me.colRef.VisibleIndex = 7
        '
        'colCreatedBy
        '
        Me.colCreatedBy.Caption = "Created By"
        Me.colCreatedBy.Name = "colCreatedBy"
        '
        'colCreatedOn
        '
        Me.colCreatedOn.Caption = "Created On"
        Me.colCreatedOn.Name = "colCreatedOn"
        '
        'colLastModifiedBy
        '
        Me.colLastModifiedBy.Caption = "Last Modified By"
        Me.colLastModifiedBy.Name = "colLastModifiedBy"
        '
        'colLastModifiedOn
        '
        Me.colLastModifiedOn.Caption = "Last Modified On"
        Me.colLastModifiedOn.Name = "colLastModifiedOn"
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.DockControls.Add(Me.dockMain)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.chkShowSold, Me.chkShowUnavailable, Me.BarButtonItem3, Me.chkAutoRefresh, Me.btnReceiptStock})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 5
        Me.BarManager1.MdiMenuMergeStyle = DevExpress.XtraBars.BarMdiMenuMergeStyle.Never
        '
        'Bar2
        '
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar2.FloatLocation = New System.Drawing.Point(298, 236)
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.chkShowSold, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(Me.chkShowUnavailable), New DevExpress.XtraBars.LinkPersistInfo(Me.chkAutoRefresh, True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem3, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(Me.btnReceiptStock)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DisableClose = True
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.StandaloneBarDockControl = Me.dockMain
        Me.Bar2.Text = "Main menu"
        '
        'chkShowSold
        '
        Me.chkShowSold.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.chkShowSold.Caption = "Show Sold Stock"
        Me.chkShowSold.Id = 0
        Me.chkShowSold.Name = "chkShowSold"
        '
        'chkShowUnavailable
        '
        Me.chkShowUnavailable.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.chkShowUnavailable.Caption = "Show Unavailable Stock"
        Me.chkShowUnavailable.Id = 1
        Me.chkShowUnavailable.Name = "chkShowUnavailable"
        '
        'chkAutoRefresh
        '
        Me.chkAutoRefresh.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.chkAutoRefresh.Caption = "Auto Refresh on Edit Save"
        Me.chkAutoRefresh.Down = True
        Me.chkAutoRefresh.Id = 3
        Me.chkAutoRefresh.Name = "chkAutoRefresh"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Reload"
        Me.BarButtonItem3.ImageOptions.SvgImage = Global.Belnorex.Resources.Images.RefreshSvg
        Me.BarButtonItem3.Id = 2
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'btnReceiptStock
        '
        Me.btnReceiptStock.Caption = "Receipt Mobile Stock"
        Me.btnReceiptStock.Id = 4
        Me.btnReceiptStock.Name = "btnReceiptStock"
        '
        'dockMain
        '
        Me.dockMain.AutoSize = True
        Me.dockMain.CausesValidation = False
        Me.dockMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.dockMain.Location = New System.Drawing.Point(0, 37)
        Me.dockMain.Name = "dockMain"
        Me.dockMain.Size = New System.Drawing.Size(795, 26)
        Me.dockMain.Text = "StandaloneBarDockControl1"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(795, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 524)
        Me.barDockControlBottom.Size = New System.Drawing.Size(795, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 524)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(795, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 524)
        '
        'pnlLoading
        '
        Me.pnlLoading.BackColor = System.Drawing.Color.White
        Me.pnlLoading.ImageSize = 48
        Me.pnlLoading.IsRunnning = False
        Me.pnlLoading.Location = New System.Drawing.Point(451, 185)
        Me.pnlLoading.Name = "pnlLoading"
        Me.pnlLoading.Size = New System.Drawing.Size(226, 139)
        Me.pnlLoading.TabIndex = 5
        Me.pnlLoading.Text = "   Loading..."
        '
        'BaseMonitorPictureEdit
        '
        Me.BaseMonitorPictureEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BaseMonitorPictureEdit.EditValue = Global.Belnorex.Resources.Images.Material32
        Me.BaseMonitorPictureEdit.Location = New System.Drawing.Point(760, 3)
        Me.BaseMonitorPictureEdit.Name = "BaseMonitorPictureEdit"
        Me.BaseMonitorPictureEdit.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.BaseMonitorPictureEdit.Properties.Appearance.Options.UseBackColor = True
        Me.BaseMonitorPictureEdit.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.BaseMonitorPictureEdit.Size = New System.Drawing.Size(32, 32)
        Me.BaseMonitorPictureEdit.TabIndex = 7
        '
        'BaseMonitorLabel
        '
        Me.BaseMonitorLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BaseMonitorLabel.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.BaseMonitorLabel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.BaseMonitorLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.BaseMonitorLabel.Location = New System.Drawing.Point(523, 6)
        Me.BaseMonitorLabel.Name = "BaseMonitorLabel"
        Me.BaseMonitorLabel.Size = New System.Drawing.Size(231, 23)
        Me.BaseMonitorLabel.TabIndex = 0
        Me.BaseMonitorLabel.Text = "Mobile Stock"
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.HeaderPanel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.HeaderPanel.Controls.Add(Me.BaseMonitorPictureEdit)
        Me.HeaderPanel.Controls.Add(Me.BaseMonitorLabel)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderPanel.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.HeaderPanel.LookAndFeel.UseDefaultLookAndFeel = False
        Me.HeaderPanel.Name = "HeaderPanel"
        Me.HeaderPanel.Size = New System.Drawing.Size(795, 37)
        Me.HeaderPanel.TabIndex = 10
        '
        'pnlEdit
        '
        Me.pnlEdit.ColumnCount = 3
        Me.pnlEdit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.pnlEdit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.pnlEdit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.pnlEdit.Controls.Add(Me.TableLayoutPanel2, 1, 1)
        Me.pnlEdit.Location = New System.Drawing.Point(12, 167)
        Me.pnlEdit.Name = "pnlEdit"
        Me.pnlEdit.RowCount = 3
        Me.pnlEdit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.pnlEdit.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.pnlEdit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.pnlEdit.Size = New System.Drawing.Size(325, 318)
        Me.pnlEdit.TabIndex = 15
        Me.pnlEdit.Visible = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.LabelControl1, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelControl2, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.luLocation, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelControl3, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.txtPart, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.txtCost, 1, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelControl4, 0, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.chkUnavailable, 1, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.lblDescription, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelControl5, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.txtSerial, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelControl7, 0, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.PanelControl1, 0, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.txtRef, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelControl6, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.txtComment, 1, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelControl8, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(10, 11)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 11
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(305, 296)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'LabelControl1
        '
        Me.LabelControl1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelControl1.Location = New System.Drawing.Point(3, 127)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Stock Location:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelControl2.Location = New System.Drawing.Point(3, 153)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "Cost Price:"
        '
        'luLocation
        '
        Me.luLocation.Location = New System.Drawing.Point(82, 124)
        Me.luLocation.MenuManager = Me.BarManager1
        Me.luLocation.Name = "luLocation"
        Me.luLocation.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luLocation.Properties.NullText = ""
        Me.luLocation.Size = New System.Drawing.Size(220, 20)
        Me.luLocation.TabIndex = 2
        '
        'LabelControl3
        '
        Me.LabelControl3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelControl3.Location = New System.Drawing.Point(3, 30)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl3.TabIndex = 3
        Me.LabelControl3.Text = "Part:"
        '
        'txtPart
        '
        Me.txtPart.EnterMoveNextControl = True
        Me.txtPart.Location = New System.Drawing.Point(82, 27)
        Me.txtPart.MenuManager = Me.BarManager1
        Me.txtPart.Name = "txtPart"
        Me.txtPart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtPart.Size = New System.Drawing.Size(129, 20)
        Me.txtPart.TabIndex = 4
        Me.txtPart.Tag = "ignore"
        '
        'txtCost
        '
        Me.txtCost.Location = New System.Drawing.Point(82, 150)
        Me.txtCost.MenuManager = Me.BarManager1
        Me.txtCost.Name = "txtCost"
        Me.txtCost.Properties.Mask.EditMask = "c"
        Me.txtCost.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtCost.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtCost.Size = New System.Drawing.Size(75, 20)
        Me.txtCost.TabIndex = 5
        '
        'LabelControl4
        '
        Me.LabelControl4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelControl4.Location = New System.Drawing.Point(3, 179)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl4.TabIndex = 6
        Me.LabelControl4.Text = "Is Unavailable:"
        '
        'chkUnavailable
        '
        Me.chkUnavailable.Location = New System.Drawing.Point(82, 176)
        Me.chkUnavailable.MenuManager = Me.BarManager1
        Me.chkUnavailable.Name = "chkUnavailable"
        Me.chkUnavailable.Properties.Caption = " "
        Me.chkUnavailable.Size = New System.Drawing.Size(75, 19)
        Me.chkUnavailable.TabIndex = 7
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(82, 53)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(91, 13)
        Me.lblDescription.TabIndex = 10
        Me.lblDescription.Text = "<part description>"
        '
        'LabelControl5
        '
        Me.LabelControl5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelControl5.Location = New System.Drawing.Point(3, 75)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl5.TabIndex = 8
        Me.LabelControl5.Text = "Serial/IMEI:"
        '
        'txtSerial
        '
        Me.txtSerial.Location = New System.Drawing.Point(82, 72)
        Me.txtSerial.MenuManager = Me.BarManager1
        Me.txtSerial.Name = "txtSerial"
        Me.txtSerial.Size = New System.Drawing.Size(129, 20)
        Me.txtSerial.TabIndex = 9
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(3, 201)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl7.TabIndex = 12
        Me.LabelControl7.Text = "Comment:"
        '
        'PanelControl1
        '
        Me.PanelControl1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PanelControl1.AutoSize = True
        Me.PanelControl1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.TableLayoutPanel2.SetColumnSpan(Me.PanelControl1, 2)
        Me.PanelControl1.Controls.Add(Me.btnCancel)
        Me.PanelControl1.Controls.Add(Me.btnSave)
        Me.PanelControl1.Location = New System.Drawing.Point(48, 264)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(208, 29)
        Me.PanelControl1.TabIndex = 13
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(130, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(3, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "Save"
        '
        'txtRef
        '
        Me.txtRef.Location = New System.Drawing.Point(82, 98)
        Me.txtRef.MenuManager = Me.BarManager1
        Me.txtRef.Name = "txtRef"
        Me.txtRef.Size = New System.Drawing.Size(129, 20)
        Me.txtRef.TabIndex = 14
        '
        'LabelControl6
        '
        Me.LabelControl6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelControl6.Location = New System.Drawing.Point(3, 101)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl6.TabIndex = 15
        Me.LabelControl6.Text = "Ref #:"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(82, 201)
        Me.txtComment.MenuManager = Me.BarManager1
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(220, 57)
        Me.txtComment.TabIndex = 11
        '
        'LabelControl8
        '
        Me.LabelControl8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.TableLayoutPanel2.SetColumnSpan(Me.LabelControl8, 2)
        Me.LabelControl8.Location = New System.Drawing.Point(80, 3)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(145, 18)
        Me.LabelControl8.TabIndex = 16
        Me.LabelControl8.Text = "Edit Mobile Stock Item"
        '
        'pnlAdd
        '
        Me.pnlAdd.ColumnCount = 1
        Me.pnlAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlAdd.Controls.Add(Me.grdAdd, 0, 1)
        Me.pnlAdd.Controls.Add(Me.TableLayoutPanel3, 0, 0)
        Me.pnlAdd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlAdd.Location = New System.Drawing.Point(0, 63)
        Me.pnlAdd.Name = "pnlAdd"
        Me.pnlAdd.RowCount = 2
        Me.pnlAdd.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.pnlAdd.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlAdd.Size = New System.Drawing.Size(795, 461)
        Me.pnlAdd.TabIndex = 21
        Me.pnlAdd.Visible = False
        '
        'grdAdd
        '
        Me.grdAdd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdAdd.Location = New System.Drawing.Point(3, 38)
        Me.grdAdd.MainView = Me.grdvAdd
        Me.grdAdd.MenuManager = Me.BarManager1
        Me.grdAdd.Name = "grdAdd"
        Me.grdAdd.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.luAddLocation, Me.txtAddPart})
        Me.grdAdd.ShowOnlyPredefinedDetails = True
        Me.grdAdd.Size = New System.Drawing.Size(789, 420)
        Me.grdAdd.TabIndex = 0
        Me.grdAdd.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvAdd})
        '
        'grdvAdd
        '
        Me.grdvAdd.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colAddLocation, Me.colAddRef, Me.colAddPart, Me.colAddCost, Me.colAddSerial})
        Me.grdvAdd.GridControl = Me.grdAdd
        Me.grdvAdd.GroupCount = 1
        Me.grdvAdd.GroupFormat = "{1}: ({2})"
        Me.grdvAdd.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "PartDescription", Nothing, "{0}")})
        Me.grdvAdd.Name = "grdvAdd"
        Me.grdvAdd.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
        Me.grdvAdd.OptionsView.ShowFooter = True
        Me.grdvAdd.OptionsView.ShowGroupedColumns = True
        Me.grdvAdd.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colAddPart, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'colAddLocation
        '
        Me.colAddLocation.Caption = "Location"
        Me.colAddLocation.ColumnEdit = Me.luAddLocation
        Me.colAddLocation.Name = "colAddLocation"
        Me.colAddLocation.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "PartCode", "{0}")})
        Me.colAddLocation.Visible = True
        Me.colAddLocation.VisibleIndex = 0
        '
        'luAddLocation
        '
        Me.luAddLocation.AutoHeight = False
        Me.luAddLocation.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luAddLocation.Name = "luAddLocation"
        Me.luAddLocation.NullText = ""
        '
        'colAddRef
        '
        Me.colAddRef.Caption = "Ref #"
        Me.colAddRef.Name = "colAddRef"
        Me.colAddRef.Visible = True
        Me.colAddRef.VisibleIndex = 1
        '
        'colAddPart
        '
        Me.colAddPart.Caption = "Part"
        Me.colAddPart.ColumnEdit = Me.txtAddPart
        Me.colAddPart.Name = "colAddPart"
        Me.colAddPart.Visible = True
        Me.colAddPart.VisibleIndex = 2
        '
        'txtAddPart
        '
        Me.txtAddPart.AutoHeight = False
        Me.txtAddPart.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtAddPart.Name = "txtAddPart"
        Me.txtAddPart.Tag = "ignore"
        Me.txtAddPart.ValidateOnEnterKey = True
        '
        'colAddCost
        '
        Me.colAddCost.Caption = "Cost"
        Me.colAddCost.DisplayFormat.FormatString = "c2"
        Me.colAddCost.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colAddCost.Name = "colAddCost"
        Me.colAddCost.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Cost", "{0:c2}")})
        Me.colAddCost.Visible = True
        Me.colAddCost.VisibleIndex = 3
        '
        'colAddSerial
        '
        Me.colAddSerial.Caption = "Serial/IMEI"
        Me.colAddSerial.Name = "colAddSerial"
        Me.colAddSerial.Visible = True
        Me.colAddSerial.VisibleIndex = 4
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.AutoSize = True
        Me.TableLayoutPanel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.Controls.Add(Me.LabelControl13, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.btnAddCommit, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.btnAddCancel, 2, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(789, 29)
        Me.TableLayoutPanel3.TabIndex = 1
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.LabelControl13.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(177, 18)
        Me.LabelControl13.TabIndex = 8
        Me.LabelControl13.Text = "Receipt Mobile Phone Stock"
        '
        'btnAddCommit
        '
        Me.btnAddCommit.Location = New System.Drawing.Point(186, 3)
        Me.btnAddCommit.Name = "btnAddCommit"
        Me.btnAddCommit.Size = New System.Drawing.Size(75, 23)
        Me.btnAddCommit.TabIndex = 9
        Me.btnAddCommit.Text = "Commit"
        '
        'btnAddCancel
        '
        Me.btnAddCancel.Location = New System.Drawing.Point(267, 3)
        Me.btnAddCancel.Name = "btnAddCancel"
        Me.btnAddCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnAddCancel.TabIndex = 10
        Me.btnAddCancel.Text = "Cancel"
        '
        'frmMobileStock
        '
        Me.ClientSize = New System.Drawing.Size(795, 524)
        Me.Controls.Add(Me.pnlAdd)
        Me.Controls.Add(Me.pnlLoading)
        Me.Controls.Add(Me.pnlEdit)
        Me.Controls.Add(Me.grdStock)
        Me.Controls.Add(Me.dockMain)
        Me.Controls.Add(Me.HeaderPanel)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMobileStock"
        Me.Text = "Mobile Stock"
        CType(Me.grdStock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvStock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BaseMonitorPictureEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HeaderPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderPanel.ResumeLayout(False)
        Me.pnlEdit.ResumeLayout(False)
        Me.pnlEdit.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        CType(Me.luLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUnavailable.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSerial.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.txtRef.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAdd.ResumeLayout(False)
        Me.pnlAdd.PerformLayout()
        CType(Me.grdAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luAddLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddPart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents grdStock As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdvStock As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents pnlLoading As Belnorex.BelnorexLoading
    Friend WithEvents chkShowSold As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents chkShowUnavailable As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents colBuilding As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLocation As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPart As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSerial As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCostPrice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSellPrice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUnavailable As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSale As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnSale As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents colComment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRef As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCreatedBy As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCreatedOn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLastModifiedBy As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLastModifiedOn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents dockMain As DevExpress.XtraBars.StandaloneBarDockControl
    Friend WithEvents HeaderPanel As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BaseMonitorPictureEdit As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents BaseMonitorLabel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pnlEdit As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents luLocation As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPart As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtCost As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkUnavailable As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSerial As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDescription As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtComment As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtRef As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkAutoRefresh As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents pnlAdd As TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grdAdd As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdvAdd As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colAddLocation As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAddRef As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAddPart As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAddCost As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAddSerial As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnAddCommit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents luAddLocation As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents txtAddPart As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents btnReceiptStock As DevExpress.XtraBars.BarButtonItem
End Class
