<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAgreementReconciliation
    Inherits xUi.BaseMonitor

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
        Me.components = New System.ComponentModel.Container()
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAgreementReconciliation))
        Me.grdvPayments = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colPaymentType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.rluPaymentType = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colPaymentDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.colPaymentAmount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPaymentComment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.grdCallplan = New DevExpress.XtraGrid.GridControl()
        Me.grdvCallplan = New DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView()
        Me.bandClient = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.colDealer = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colClient = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colClientLegal = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colSale = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.bandFinance = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.colProduct = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colStarted = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colTotalMonths = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colEnds = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gridBand2 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.colSalePrice = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colTotalRevenue = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colUpfrontAmount = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colInstallmentAmount = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colInstallmentCount = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colInstallmentInterval = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colInstallmentEnds = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gridBand1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.colMonthsActive = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colCurrentRevenue = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colPaymentCount = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colPayments = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colBalance = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colAgreementType = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.DockManager1 = New DevExpress.XtraBars.Docking.DockManager(Me.components)
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.pnlFilter = New DevExpress.XtraBars.Docking.DockPanel()
        Me.DockPanel1_Container = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.txtClient = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtPhone = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtClientReference = New DevExpress.XtraEditors.ButtonEdit()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.txtProduct = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtReference = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtComment = New DevExpress.XtraEditors.ButtonEdit()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.chkGreaterThanZero = New DevExpress.XtraEditors.CheckEdit()
        Me.chkLessThanZero = New DevExpress.XtraEditors.CheckEdit()
        Me.chkZero = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.pnlahFilter = New Belnorex.BelnorexDockPanelAutoHide(Me.components)
        Me.BelnorexFilterList1 = New Belnorex.BelnorexFilterList()
        CType(Me.grdvPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rluPaymentType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCallplan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvCallplan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFilter.SuspendLayout()
        Me.DockPanel1_Container.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtClient.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClientReference.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.txtProduct.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReference.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.chkGreaterThanZero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkLessThanZero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkZero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdvPayments
        '
        Me.grdvPayments.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colPaymentType, Me.colPaymentDate, Me.colPaymentAmount, Me.colPaymentComment})
        Me.grdvPayments.GridControl = Me.grdCallplan
        Me.grdvPayments.Name = "grdvPayments"
        Me.grdvPayments.OptionsDetail.EnableMasterViewMode = False
        Me.grdvPayments.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
        Me.grdvPayments.OptionsView.ShowGroupPanel = False
        Me.grdvPayments.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colPaymentDate, DevExpress.Data.ColumnSortOrder.Descending)})
        '
        'colPaymentType
        '
        Me.colPaymentType.Caption = "Type"
        Me.colPaymentType.ColumnEdit = Me.rluPaymentType
        Me.colPaymentType.Name = "colPaymentType"
        Me.colPaymentType.OptionsColumn.FixedWidth = True
        Me.colPaymentType.Visible = True
        Me.colPaymentType.VisibleIndex = 0
        Me.colPaymentType.Width = 108
        '
        'rluPaymentType
        '
        Me.rluPaymentType.AutoHeight = False
        Me.rluPaymentType.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rluPaymentType.Name = "rluPaymentType"
        Me.rluPaymentType.NullText = ""
        '
        'colPaymentDate
        '
        Me.colPaymentDate.Caption = "Date"
        Me.colPaymentDate.ColumnEdit = Me.RepositoryItemDateEdit1
        Me.colPaymentDate.DisplayFormat.FormatString = "dd/MM/yy"
        Me.colPaymentDate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colPaymentDate.Name = "colPaymentDate"
        Me.colPaymentDate.OptionsColumn.FixedWidth = True
        Me.colPaymentDate.Visible = True
        Me.colPaymentDate.VisibleIndex = 1
        Me.colPaymentDate.Width = 93
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemDateEdit1.Mask.EditMask = "dd/MM/yy"
        Me.RepositoryItemDateEdit1.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTimeAdvancingCaret
        Me.RepositoryItemDateEdit1.Mask.UseMaskAsDisplayFormat = True
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        '
        'colPaymentAmount
        '
        Me.colPaymentAmount.Caption = "Amount"
        Me.colPaymentAmount.DisplayFormat.FormatString = "c2"
        Me.colPaymentAmount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colPaymentAmount.Name = "colPaymentAmount"
        Me.colPaymentAmount.OptionsColumn.FixedWidth = True
        Me.colPaymentAmount.Visible = True
        Me.colPaymentAmount.VisibleIndex = 2
        Me.colPaymentAmount.Width = 99
        '
        'colPaymentComment
        '
        Me.colPaymentComment.Caption = "Comment"
        Me.colPaymentComment.Name = "colPaymentComment"
        Me.colPaymentComment.Visible = True
        Me.colPaymentComment.VisibleIndex = 3
        Me.colPaymentComment.Width = 1056
        '
        'grdCallplan
        '
        Me.grdCallplan.Dock = System.Windows.Forms.DockStyle.Fill
        GridLevelNode1.LevelTemplate = Me.grdvPayments
        GridLevelNode1.RelationName = "Payments"
        Me.grdCallplan.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.grdCallplan.Location = New System.Drawing.Point(211, 31)
        Me.grdCallplan.MainView = Me.grdvCallplan
        Me.grdCallplan.MenuManager = Me.BarManagerBase
        Me.grdCallplan.Name = "grdCallplan"
        Me.grdCallplan.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemDateEdit1, Me.rluPaymentType})
        Me.grdCallplan.Size = New System.Drawing.Size(1822, 559)
        Me.grdCallplan.TabIndex = 0
        Me.grdCallplan.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvCallplan, Me.grdvPayments})
        '
        'grdvCallplan
        '
        Me.grdvCallplan.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.bandClient, Me.bandFinance, Me.gridBand2, Me.gridBand1})
        Me.grdvCallplan.ColumnPanelRowHeight = 35
        Me.grdvCallplan.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.colProduct, Me.colTotalRevenue, Me.colCurrentRevenue, Me.colPayments, Me.colBalance, Me.colPaymentCount, Me.colMonthsActive, Me.colStarted, Me.colTotalMonths, Me.colEnds, Me.colClient, Me.colClientLegal, Me.colSale, Me.colSalePrice, Me.colInstallmentEnds, Me.colInstallmentAmount, Me.colInstallmentCount, Me.colInstallmentInterval, Me.colUpfrontAmount, Me.colDealer, Me.colAgreementType})
        Me.grdvCallplan.GridControl = Me.grdCallplan
        Me.grdvCallplan.Name = "grdvCallplan"
        Me.grdvCallplan.OptionsBehavior.AllowPixelScrolling = DevExpress.Utils.DefaultBoolean.[True]
        Me.grdvCallplan.OptionsDetail.AllowExpandEmptyDetails = True
        Me.grdvCallplan.OptionsDetail.EnableMasterViewMode = False
        Me.grdvCallplan.OptionsDetail.SmartDetailExpandButtonMode = DevExpress.XtraGrid.Views.Grid.DetailExpandButtonMode.AlwaysEnabled
        Me.grdvCallplan.OptionsLayout.Columns.StoreAllOptions = True
        Me.grdvCallplan.OptionsLayout.LayoutVersion = "5"
        Me.grdvCallplan.OptionsView.ShowAutoFilterRow = True
        Me.grdvCallplan.OptionsView.ShowFooter = True
        Me.grdvCallplan.OptionsView.ShowGroupPanel = False
        '
        'bandClient
        '
        Me.bandClient.Caption = "Client\Sale"
        Me.bandClient.Columns.Add(Me.colDealer)
        Me.bandClient.Columns.Add(Me.colClient)
        Me.bandClient.Columns.Add(Me.colClientLegal)
        Me.bandClient.Columns.Add(Me.colSale)
        Me.bandClient.Name = "bandClient"
        Me.bandClient.VisibleIndex = 0
        Me.bandClient.Width = 300
        '
        'colDealer
        '
        Me.colDealer.AppearanceHeader.Options.UseTextOptions = True
        Me.colDealer.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDealer.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colDealer.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colDealer.Caption = "Dealer"
        Me.colDealer.Name = "colDealer"
        Me.colDealer.OptionsColumn.AllowFocus = False
        Me.colDealer.Visible = True
        '
        'colClient
        '
        Me.colClient.AppearanceHeader.Options.UseTextOptions = True
        Me.colClient.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colClient.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colClient.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colClient.Caption = "Client"
        Me.colClient.Name = "colClient"
        Me.colClient.OptionsColumn.AllowFocus = False
        Me.colClient.Visible = True
        '
        'colClientLegal
        '
        Me.colClientLegal.AppearanceHeader.Options.UseTextOptions = True
        Me.colClientLegal.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colClientLegal.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colClientLegal.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colClientLegal.Caption = "Client Legal"
        Me.colClientLegal.Name = "colClientLegal"
        Me.colClientLegal.OptionsColumn.AllowFocus = False
        Me.colClientLegal.Visible = True
        '
        'colSale
        '
        Me.colSale.AppearanceHeader.Options.UseTextOptions = True
        Me.colSale.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colSale.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colSale.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colSale.Caption = "Sale"
        Me.colSale.Name = "colSale"
        Me.colSale.OptionsColumn.AllowFocus = False
        Me.colSale.Visible = True
        '
        'bandFinance
        '
        Me.bandFinance.Caption = "Agreement Info"
        Me.bandFinance.Columns.Add(Me.colProduct)
        Me.bandFinance.Columns.Add(Me.colStarted)
        Me.bandFinance.Columns.Add(Me.colTotalMonths)
        Me.bandFinance.Columns.Add(Me.colEnds)
        Me.bandFinance.Name = "bandFinance"
        Me.bandFinance.VisibleIndex = 1
        Me.bandFinance.Width = 300
        '
        'colProduct
        '
        Me.colProduct.AppearanceHeader.Options.UseTextOptions = True
        Me.colProduct.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colProduct.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colProduct.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colProduct.Caption = "Product"
        Me.colProduct.Name = "colProduct"
        Me.colProduct.OptionsColumn.AllowFocus = False
        Me.colProduct.Visible = True
        '
        'colStarted
        '
        Me.colStarted.AppearanceHeader.Options.UseTextOptions = True
        Me.colStarted.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colStarted.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colStarted.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colStarted.Caption = "Started"
        Me.colStarted.Name = "colStarted"
        Me.colStarted.OptionsColumn.AllowFocus = False
        Me.colStarted.Visible = True
        '
        'colTotalMonths
        '
        Me.colTotalMonths.AppearanceHeader.Options.UseTextOptions = True
        Me.colTotalMonths.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTotalMonths.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colTotalMonths.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colTotalMonths.Caption = "Total Months"
        Me.colTotalMonths.Name = "colTotalMonths"
        Me.colTotalMonths.OptionsColumn.AllowFocus = False
        Me.colTotalMonths.Visible = True
        '
        'colEnds
        '
        Me.colEnds.AppearanceHeader.Options.UseTextOptions = True
        Me.colEnds.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colEnds.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colEnds.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colEnds.Caption = "Ends"
        Me.colEnds.Name = "colEnds"
        Me.colEnds.OptionsColumn.AllowFocus = False
        Me.colEnds.Visible = True
        '
        'gridBand2
        '
        Me.gridBand2.Caption = "Pricing Information"
        Me.gridBand2.Columns.Add(Me.colSalePrice)
        Me.gridBand2.Columns.Add(Me.colTotalRevenue)
        Me.gridBand2.Columns.Add(Me.colUpfrontAmount)
        Me.gridBand2.Columns.Add(Me.colInstallmentAmount)
        Me.gridBand2.Columns.Add(Me.colInstallmentCount)
        Me.gridBand2.Columns.Add(Me.colInstallmentInterval)
        Me.gridBand2.Columns.Add(Me.colInstallmentEnds)
        Me.gridBand2.Name = "gridBand2"
        Me.gridBand2.VisibleIndex = 2
        Me.gridBand2.Width = 643
        '
        'colSalePrice
        '
        Me.colSalePrice.AppearanceHeader.Options.UseTextOptions = True
        Me.colSalePrice.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colSalePrice.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colSalePrice.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colSalePrice.Caption = "Sale Price"
        Me.colSalePrice.DisplayFormat.FormatString = "c2"
        Me.colSalePrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colSalePrice.Name = "colSalePrice"
        Me.colSalePrice.OptionsColumn.AllowFocus = False
        Me.colSalePrice.Visible = True
        Me.colSalePrice.Width = 67
        '
        'colTotalRevenue
        '
        Me.colTotalRevenue.AppearanceHeader.Options.UseTextOptions = True
        Me.colTotalRevenue.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTotalRevenue.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colTotalRevenue.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colTotalRevenue.Caption = "Total Revenue"
        Me.colTotalRevenue.DisplayFormat.FormatString = "c2"
        Me.colTotalRevenue.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTotalRevenue.Name = "colTotalRevenue"
        Me.colTotalRevenue.OptionsColumn.AllowFocus = False
        Me.colTotalRevenue.Visible = True
        Me.colTotalRevenue.Width = 84
        '
        'colUpfrontAmount
        '
        Me.colUpfrontAmount.AppearanceHeader.Options.UseTextOptions = True
        Me.colUpfrontAmount.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colUpfrontAmount.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colUpfrontAmount.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colUpfrontAmount.Caption = "Upfront Amount"
        Me.colUpfrontAmount.DisplayFormat.FormatString = "c2"
        Me.colUpfrontAmount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colUpfrontAmount.Name = "colUpfrontAmount"
        Me.colUpfrontAmount.OptionsColumn.AllowFocus = False
        Me.colUpfrontAmount.Visible = True
        Me.colUpfrontAmount.Width = 90
        '
        'colInstallmentAmount
        '
        Me.colInstallmentAmount.AppearanceHeader.Options.UseTextOptions = True
        Me.colInstallmentAmount.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colInstallmentAmount.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colInstallmentAmount.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colInstallmentAmount.Caption = "Installment Amount"
        Me.colInstallmentAmount.DisplayFormat.FormatString = "c2"
        Me.colInstallmentAmount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colInstallmentAmount.Name = "colInstallmentAmount"
        Me.colInstallmentAmount.OptionsColumn.AllowFocus = False
        Me.colInstallmentAmount.Visible = True
        Me.colInstallmentAmount.Width = 95
        '
        'colInstallmentCount
        '
        Me.colInstallmentCount.AppearanceHeader.Options.UseTextOptions = True
        Me.colInstallmentCount.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colInstallmentCount.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colInstallmentCount.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colInstallmentCount.Caption = "Installment Count"
        Me.colInstallmentCount.Name = "colInstallmentCount"
        Me.colInstallmentCount.OptionsColumn.AllowFocus = False
        Me.colInstallmentCount.Visible = True
        Me.colInstallmentCount.Width = 90
        '
        'colInstallmentInterval
        '
        Me.colInstallmentInterval.AppearanceHeader.Options.UseTextOptions = True
        Me.colInstallmentInterval.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colInstallmentInterval.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colInstallmentInterval.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colInstallmentInterval.Caption = "Installment Interval"
        Me.colInstallmentInterval.Name = "colInstallmentInterval"
        Me.colInstallmentInterval.OptionsColumn.AllowFocus = False
        Me.colInstallmentInterval.Visible = True
        Me.colInstallmentInterval.Width = 147
        '
        'colInstallmentEnds
        '
        Me.colInstallmentEnds.AppearanceHeader.Options.UseTextOptions = True
        Me.colInstallmentEnds.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colInstallmentEnds.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colInstallmentEnds.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colInstallmentEnds.Caption = "Installment Ends"
        Me.colInstallmentEnds.Name = "colInstallmentEnds"
        Me.colInstallmentEnds.OptionsColumn.AllowFocus = False
        Me.colInstallmentEnds.Visible = True
        Me.colInstallmentEnds.Width = 70
        '
        'gridBand1
        '
        Me.gridBand1.Caption = "Finances"
        Me.gridBand1.Columns.Add(Me.colMonthsActive)
        Me.gridBand1.Columns.Add(Me.colCurrentRevenue)
        Me.gridBand1.Columns.Add(Me.colPaymentCount)
        Me.gridBand1.Columns.Add(Me.colPayments)
        Me.gridBand1.Columns.Add(Me.colBalance)
        Me.gridBand1.Name = "gridBand1"
        Me.gridBand1.VisibleIndex = 3
        Me.gridBand1.Width = 375
        '
        'colMonthsActive
        '
        Me.colMonthsActive.Caption = "Months Active"
        Me.colMonthsActive.Name = "colMonthsActive"
        Me.colMonthsActive.OptionsColumn.AllowFocus = False
        '
        'colCurrentRevenue
        '
        Me.colCurrentRevenue.AppearanceHeader.Options.UseTextOptions = True
        Me.colCurrentRevenue.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCurrentRevenue.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colCurrentRevenue.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colCurrentRevenue.Caption = "Expected Revenue"
        Me.colCurrentRevenue.DisplayFormat.FormatString = "c2"
        Me.colCurrentRevenue.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colCurrentRevenue.Name = "colCurrentRevenue"
        Me.colCurrentRevenue.OptionsColumn.AllowFocus = False
        Me.colCurrentRevenue.Visible = True
        Me.colCurrentRevenue.Width = 114
        '
        'colPaymentCount
        '
        Me.colPaymentCount.AppearanceHeader.Options.UseTextOptions = True
        Me.colPaymentCount.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPaymentCount.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colPaymentCount.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colPaymentCount.Caption = "Payments Made"
        Me.colPaymentCount.Name = "colPaymentCount"
        Me.colPaymentCount.OptionsColumn.AllowFocus = False
        Me.colPaymentCount.Visible = True
        Me.colPaymentCount.Width = 97
        '
        'colPayments
        '
        Me.colPayments.AppearanceHeader.Options.UseTextOptions = True
        Me.colPayments.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPayments.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colPayments.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colPayments.Caption = "Payments To Date"
        Me.colPayments.DisplayFormat.FormatString = "c2"
        Me.colPayments.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colPayments.Name = "colPayments"
        Me.colPayments.OptionsColumn.AllowFocus = False
        Me.colPayments.Visible = True
        Me.colPayments.Width = 106
        '
        'colBalance
        '
        Me.colBalance.AppearanceHeader.Options.UseTextOptions = True
        Me.colBalance.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colBalance.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.colBalance.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colBalance.Caption = "Balance"
        Me.colBalance.DisplayFormat.FormatString = "c2"
        Me.colBalance.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colBalance.Name = "colBalance"
        Me.colBalance.OptionsColumn.AllowFocus = False
        Me.colBalance.Visible = True
        Me.colBalance.Width = 58
        '
        'colAgreementType
        '
        Me.colAgreementType.Caption = "Type"
        Me.colAgreementType.Name = "colAgreementType"
        Me.colAgreementType.OptionsColumn.AllowFocus = False
        Me.colAgreementType.Visible = True
        '
        'DockManager1
        '
        Me.DockManager1.AutoHideSpeed = 300
        Me.DockManager1.DockingOptions.HideImmediatelyOnAutoHide = True
        Me.DockManager1.DockingOptions.ShowCaptionImage = True
        Me.DockManager1.Form = Me
        Me.DockManager1.Images = Me.ImageCollection1
        Me.DockManager1.RootPanels.AddRange(New DevExpress.XtraBars.Docking.DockPanel() {Me.pnlFilter})
        Me.DockManager1.TopZIndexControls.AddRange(New String() {"DevExpress.XtraBars.BarDockControl", "DevExpress.XtraBars.StandaloneBarDockControl", "System.Windows.Forms.StatusBar", "DevExpress.XtraBars.Ribbon.RibbonStatusBar", "DevExpress.XtraBars.Ribbon.RibbonControl"})
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ImageCollection1.Images.SetKeyName(0, "funnel.png")
        '
        'pnlFilter
        '
        Me.pnlFilter.Controls.Add(Me.DockPanel1_Container)
        Me.pnlFilter.Dock = DevExpress.XtraBars.Docking.DockingStyle.Left
        Me.pnlFilter.FloatSize = New System.Drawing.Size(332, 505)
        Me.pnlFilter.ID = New System.Guid("2074e486-6bf6-4f62-b70d-dfc17d0c80af")
        Me.pnlFilter.ImageOptions.ImageIndex = 0
        Me.pnlFilter.Location = New System.Drawing.Point(0, 31)
        Me.pnlFilter.Name = "pnlFilter"
        Me.pnlFilter.OriginalSize = New System.Drawing.Size(211, 200)
        Me.pnlFilter.Size = New System.Drawing.Size(211, 559)
        Me.pnlFilter.Text = "Filters"
        '
        'DockPanel1_Container
        '
        Me.DockPanel1_Container.AutoScroll = True
        Me.DockPanel1_Container.Controls.Add(Me.TableLayoutPanel1)
        Me.DockPanel1_Container.Location = New System.Drawing.Point(4, 24)
        Me.DockPanel1_Container.Name = "DockPanel1_Container"
        Me.DockPanel1_Container.Size = New System.Drawing.Size(202, 531)
        Me.DockPanel1_Container.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.GroupControl1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupControl3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupControl2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupControl4, 0, 3)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(202, 505)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.txtClient)
        Me.GroupControl1.Controls.Add(Me.txtPhone)
        Me.GroupControl1.Controls.Add(Me.txtClientReference)
        Me.GroupControl1.Location = New System.Drawing.Point(3, 109)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(196, 102)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Client Filters"
        '
        'txtClient
        '
        Me.txtClient.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtClient.Location = New System.Drawing.Point(7, 25)
        Me.txtClient.MenuManager = Me.BarManagerBase
        Me.txtClient.Name = "txtClient"
        Me.txtClient.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear, "", -1, True, False, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtClient.Properties.NullValuePrompt = "<trading/legal name>"
        Me.txtClient.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtClient.Size = New System.Drawing.Size(184, 20)
        Me.txtClient.TabIndex = 0
        '
        'txtPhone
        '
        Me.txtPhone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPhone.Location = New System.Drawing.Point(7, 51)
        Me.txtPhone.MenuManager = Me.BarManagerBase
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear, "", -1, True, False, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtPhone.Properties.NullValuePrompt = "<phone>"
        Me.txtPhone.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtPhone.Size = New System.Drawing.Size(184, 20)
        Me.txtPhone.TabIndex = 1
        '
        'txtClientReference
        '
        Me.txtClientReference.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtClientReference.Location = New System.Drawing.Point(7, 77)
        Me.txtClientReference.MenuManager = Me.BarManagerBase
        Me.txtClientReference.Name = "txtClientReference"
        Me.txtClientReference.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear, "", -1, True, False, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtClientReference.Properties.NullValuePrompt = "<client reference number>"
        Me.txtClientReference.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtClientReference.Size = New System.Drawing.Size(184, 20)
        Me.txtClientReference.TabIndex = 2
        '
        'GroupControl3
        '
        Me.GroupControl3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.Controls.Add(Me.txtProduct)
        Me.GroupControl3.Controls.Add(Me.txtReference)
        Me.GroupControl3.Controls.Add(Me.txtComment)
        Me.GroupControl3.Location = New System.Drawing.Point(3, 217)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(196, 102)
        Me.GroupControl3.TabIndex = 2
        Me.GroupControl3.Text = "Agreement Filters"
        '
        'txtProduct
        '
        Me.txtProduct.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProduct.Location = New System.Drawing.Point(7, 25)
        Me.txtProduct.MenuManager = Me.BarManagerBase
        Me.txtProduct.Name = "txtProduct"
        Me.txtProduct.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear, "", -1, True, False, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtProduct.Properties.NullValuePrompt = "<product>"
        Me.txtProduct.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtProduct.Size = New System.Drawing.Size(184, 20)
        Me.txtProduct.TabIndex = 0
        '
        'txtReference
        '
        Me.txtReference.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReference.Location = New System.Drawing.Point(7, 51)
        Me.txtReference.MenuManager = Me.BarManagerBase
        Me.txtReference.Name = "txtReference"
        Me.txtReference.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear, "", -1, True, False, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtReference.Properties.NullValuePrompt = "<agreement reference number>"
        Me.txtReference.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtReference.Size = New System.Drawing.Size(184, 20)
        Me.txtReference.TabIndex = 1
        '
        'txtComment
        '
        Me.txtComment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtComment.Location = New System.Drawing.Point(7, 77)
        Me.txtComment.MenuManager = Me.BarManagerBase
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear, "", -1, True, False, False, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtComment.Properties.NullValuePrompt = "<agreement comment>"
        Me.txtComment.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtComment.Size = New System.Drawing.Size(184, 20)
        Me.txtComment.TabIndex = 2
        '
        'GroupControl2
        '
        Me.GroupControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.chkGreaterThanZero)
        Me.GroupControl2.Controls.Add(Me.chkLessThanZero)
        Me.GroupControl2.Controls.Add(Me.chkZero)
        Me.GroupControl2.Location = New System.Drawing.Point(3, 3)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(196, 100)
        Me.GroupControl2.TabIndex = 1
        Me.GroupControl2.Text = "Balance Filters"
        '
        'chkGreaterThanZero
        '
        Me.chkGreaterThanZero.EditValue = True
        Me.chkGreaterThanZero.Location = New System.Drawing.Point(5, 75)
        Me.chkGreaterThanZero.MenuManager = Me.BarManagerBase
        Me.chkGreaterThanZero.Name = "chkGreaterThanZero"
        Me.chkGreaterThanZero.Properties.Caption = "Show greater than $0 balance"
        Me.chkGreaterThanZero.Size = New System.Drawing.Size(190, 19)
        Me.chkGreaterThanZero.TabIndex = 2
        '
        'chkLessThanZero
        '
        Me.chkLessThanZero.Location = New System.Drawing.Point(5, 25)
        Me.chkLessThanZero.MenuManager = Me.BarManagerBase
        Me.chkLessThanZero.Name = "chkLessThanZero"
        Me.chkLessThanZero.Properties.Caption = "Show less than $0 balance"
        Me.chkLessThanZero.Size = New System.Drawing.Size(190, 19)
        Me.chkLessThanZero.TabIndex = 0
        '
        'chkZero
        '
        Me.chkZero.Location = New System.Drawing.Point(5, 50)
        Me.chkZero.MenuManager = Me.BarManagerBase
        Me.chkZero.Name = "chkZero"
        Me.chkZero.Properties.Caption = "Show $0 balance"
        Me.chkZero.Size = New System.Drawing.Size(176, 19)
        Me.chkZero.TabIndex = 1
        '
        'GroupControl4
        '
        Me.GroupControl4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl4.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl4.AppearanceCaption.Options.UseFont = True
        Me.GroupControl4.Controls.Add(Me.BelnorexFilterList1)
        Me.GroupControl4.Location = New System.Drawing.Point(3, 325)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(196, 177)
        Me.GroupControl4.TabIndex = 3
        Me.GroupControl4.Text = "Sale Status Filter"
        '
        'pnlahFilter
        '
        Me.pnlahFilter.DockPanel = Me.pnlFilter
        Me.pnlahFilter.DockWhenClosed = DevExpress.XtraBars.Docking.DockingStyle.Left
        '
        'BelnorexFilterList1
        '
        Me.BelnorexFilterList1.IsReadOnly = False
        Me.BelnorexFilterList1.Location = New System.Drawing.Point(5, 23)
        Me.BelnorexFilterList1.Name = "BelnorexFilterList1"
        Me.BelnorexFilterList1.Size = New System.Drawing.Size(186, 150)
        Me.BelnorexFilterList1.TabIndex = 0
        '
        'frmAgreementReconciliation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(2033, 616)
        Me.Controls.Add(Me.grdCallplan)
        Me.Controls.Add(Me.pnlFilter)
        Me.GridControl = Me.grdCallplan
        Me.HeaderTitle = "Agreement Reconciliation"
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAgreementReconciliation"
        Me.Text = "Agreement Reconciliation"
        Me.Controls.SetChildIndex(Me.pnlFilter, 0)
        Me.Controls.SetChildIndex(Me.grdCallplan, 0)
        CType(Me.grdvPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rluPaymentType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCallplan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvCallplan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFilter.ResumeLayout(False)
        Me.DockPanel1_Container.ResumeLayout(False)
        Me.DockPanel1_Container.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.txtClient.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClientReference.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.txtProduct.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReference.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.chkGreaterThanZero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkLessThanZero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkZero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdCallplan As DevExpress.XtraGrid.GridControl
    Friend WithEvents DockManager1 As DevExpress.XtraBars.Docking.DockManager
    Friend WithEvents pnlFilter As DevExpress.XtraBars.Docking.DockPanel
    Friend WithEvents DockPanel1_Container As DevExpress.XtraBars.Docking.ControlContainer
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents grdvCallplan As DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView
    Friend WithEvents colClient As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colClientLegal As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colSale As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colProduct As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colTotalRevenue As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colStarted As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colTotalMonths As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colEnds As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colMonthsActive As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colCurrentRevenue As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colPaymentCount As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colPayments As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colBalance As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colSalePrice As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colUpfrontAmount As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colInstallmentAmount As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colInstallmentCount As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colInstallmentInterval As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colInstallmentEnds As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents pnlahFilter As BelnorexDockPanelAutoHide
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkGreaterThanZero As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkLessThanZero As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkZero As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents bandClient As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents colDealer As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents bandFinance As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents gridBand2 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents gridBand1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents txtClient As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtPhone As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtClientReference As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtProduct As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtReference As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtComment As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents grdvPayments As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colPaymentType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents rluPaymentType As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents colPaymentDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents colPaymentAmount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPaymentComment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAgreementType As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents BelnorexFilterList1 As BelnorexFilterList
End Class
