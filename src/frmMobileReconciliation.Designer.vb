<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMobileReconciliation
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
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMobileReconciliation))
        Me.grdvPayment = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colPaymentType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.rluCategory = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colPaymentDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.rdteDate = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.colPaymentAmount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.colPaymentComment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.grdMobile = New DevExpress.XtraGrid.GridControl()
        Me.grdvMobile = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colClient = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLegal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSale = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMobileNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPlan = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTerm = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCallspend = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPhone = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIMEI = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPlanGP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPlanGPPaid = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPlanGPBalance = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colReimbursementAmount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colReimbursementPaid = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colReimbursementBalance = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUsageGPPaid = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBonusGPPaid = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTotalDue = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTotalExpectedGPPaid = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTotalBalance = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTotalPayments = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.components = New System.ComponentModel.Container()
        Me.DockManager1 = New DevExpress.XtraBars.Docking.DockManager(Me.components)
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.pnlFilter = New DevExpress.XtraBars.Docking.DockPanel()
        Me.DockPanel1_Container = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.txtClient = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtClientReference = New DevExpress.XtraEditors.ButtonEdit()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.txtPhone = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtSerial = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtProduct = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtMobileNumber = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtReference = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtComment = New DevExpress.XtraEditors.ButtonEdit()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.chkGreaterThanZero = New DevExpress.XtraEditors.CheckEdit()
        Me.chkLessThanZero = New DevExpress.XtraEditors.CheckEdit()
        Me.chkZero = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.chkShowNotSold = New DevExpress.XtraEditors.CheckEdit()
        Me.chkShowWithoutSale = New DevExpress.XtraEditors.CheckEdit()
        Me.BelnorexDockPanelAutoHide1 = New Belnorex.BelnorexDockPanelAutoHide()
        CType(Me.grdvPayment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rluCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdteDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdteDate.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdMobile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvMobile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFilter.SuspendLayout()
        Me.DockPanel1_Container.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtClient.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClientReference.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSerial.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProduct.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMobileNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReference.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.chkGreaterThanZero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkLessThanZero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkZero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.chkShowNotSold.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowWithoutSale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdvPayment
        '
        Me.grdvPayment.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colPaymentType, Me.colPaymentDate, Me.colPaymentAmount, Me.colPaymentComment})
        Me.grdvPayment.GridControl = Me.grdMobile
        Me.grdvPayment.Name = "grdvPayment"
        Me.grdvPayment.OptionsDetail.EnableMasterViewMode = False
        Me.grdvPayment.OptionsView.ColumnAutoWidth = False
        Me.grdvPayment.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
        Me.grdvPayment.OptionsView.ShowGroupPanel = False
        '
        'colPaymentType
        '
        Me.colPaymentType.Caption = "Type"
        Me.colPaymentType.ColumnEdit = Me.rluCategory
        Me.colPaymentType.Name = "colPaymentType"
        Me.colPaymentType.Visible = True
        Me.colPaymentType.VisibleIndex = 0
        '
        'rluCategory
        '
        Me.rluCategory.AutoHeight = False
        Me.rluCategory.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rluCategory.Name = "rluCategory"
        Me.rluCategory.NullText = ""
        '
        'colPaymentDate
        '
        Me.colPaymentDate.Caption = "Date"
        Me.colPaymentDate.ColumnEdit = Me.rdteDate
        Me.colPaymentDate.Name = "colPaymentDate"
        Me.colPaymentDate.Visible = True
        Me.colPaymentDate.VisibleIndex = 1
        '
        'rdteDate
        '
        Me.rdteDate.AutoHeight = False
        Me.rdteDate.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rdteDate.Mask.EditMask = "dd/MM/yy"
        Me.rdteDate.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTimeAdvancingCaret
        Me.rdteDate.Mask.UseMaskAsDisplayFormat = True
        Me.rdteDate.Name = "rdteDate"
        Me.rdteDate.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.DoubleClick
        Me.rdteDate.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'colPaymentAmount
        '
        Me.colPaymentAmount.Caption = "Amount"
        Me.colPaymentAmount.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.colPaymentAmount.Name = "colPaymentAmount"
        Me.colPaymentAmount.Visible = True
        Me.colPaymentAmount.VisibleIndex = 2
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Mask.EditMask = "c2"
        Me.RepositoryItemTextEdit1.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit1.Mask.UseMaskAsDisplayFormat = True
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'colPaymentComment
        '
        Me.colPaymentComment.Caption = "Comment"
        Me.colPaymentComment.Name = "colPaymentComment"
        Me.colPaymentComment.Visible = True
        Me.colPaymentComment.VisibleIndex = 3
        '
        'grdMobile
        '
        Me.grdMobile.Dock = System.Windows.Forms.DockStyle.Fill
        GridLevelNode1.LevelTemplate = Me.grdvPayment
        GridLevelNode1.RelationName = "Payments"
        Me.grdMobile.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.grdMobile.Location = New System.Drawing.Point(203, 68)
        Me.grdMobile.MainView = Me.grdvMobile
        Me.grdMobile.MenuManager = Me.BarManagerBase
        Me.grdMobile.Name = "grdMobile"
        Me.grdMobile.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.rluCategory, Me.rdteDate, Me.RepositoryItemTextEdit1})
        Me.grdMobile.ShowOnlyPredefinedDetails = True
        Me.grdMobile.Size = New System.Drawing.Size(1379, 687)
        Me.grdMobile.TabIndex = 12
        Me.grdMobile.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvMobile, Me.grdvPayment})
        '
        'grdvMobile
        '
        Me.grdvMobile.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colClient, Me.colLegal, Me.colSale, Me.colMobileNumber, Me.colPlan, Me.colTerm, Me.colCallspend, Me.colPhone, Me.colIMEI, Me.colPlanGP, Me.colPlanGPPaid, Me.colPlanGPBalance, Me.colReimbursementAmount, Me.colReimbursementPaid, Me.colReimbursementBalance, Me.colUsageGPPaid, Me.colBonusGPPaid, Me.colTotalDue, Me.colTotalExpectedGPPaid, Me.colTotalBalance, Me.colTotalPayments})
        Me.grdvMobile.GridControl = Me.grdMobile
        Me.grdvMobile.Name = "grdvMobile"
        Me.grdvMobile.OptionsDetail.AllowExpandEmptyDetails = True
        Me.grdvMobile.OptionsLayout.Columns.StoreAllOptions = True
        Me.grdvMobile.OptionsLayout.LayoutVersion = "4.1"
        Me.grdvMobile.OptionsView.ColumnAutoWidth = False
        Me.grdvMobile.OptionsView.ShowAutoFilterRow = True
        Me.grdvMobile.OptionsView.ShowFooter = True
        Me.grdvMobile.OptionsView.ShowGroupPanel = False
        '
        'colClient
        '
        Me.colClient.Caption = "Trading Name"
        Me.colClient.Name = "colClient"
        Me.colClient.OptionsColumn.AllowFocus = False
        Me.colClient.Visible = True
        Me.colClient.VisibleIndex = 0
        '
        'colLegal
        '
        Me.colLegal.Caption = "Legal Name"
        Me.colLegal.Name = "colLegal"
        Me.colLegal.OptionsColumn.AllowFocus = False
        Me.colLegal.Visible = True
        Me.colLegal.VisibleIndex = 1
        '
        'colSale
        '
        Me.colSale.Caption = "Sale"
        Me.colSale.Name = "colSale"
        Me.colSale.OptionsColumn.AllowFocus = False
        Me.colSale.Visible = True
        Me.colSale.VisibleIndex = 2
        '
        'colMobileNumber
        '
        Me.colMobileNumber.Caption = "Mobile #"
        Me.colMobileNumber.Name = "colMobileNumber"
        Me.colMobileNumber.OptionsColumn.AllowFocus = False
        Me.colMobileNumber.Visible = True
        Me.colMobileNumber.VisibleIndex = 3
        '
        'colPlan
        '
        Me.colPlan.Caption = "Plan"
        Me.colPlan.Name = "colPlan"
        Me.colPlan.OptionsColumn.AllowFocus = False
        Me.colPlan.Visible = True
        Me.colPlan.VisibleIndex = 4
        '
        'colTerm
        '
        Me.colTerm.Caption = "Term"
        Me.colTerm.Name = "colTerm"
        Me.colTerm.OptionsColumn.AllowFocus = False
        Me.colTerm.Visible = True
        Me.colTerm.VisibleIndex = 5
        '
        'colCallspend
        '
        Me.colCallspend.Caption = "Callspend"
        Me.colCallspend.Name = "colCallspend"
        Me.colCallspend.OptionsColumn.AllowFocus = False
        Me.colCallspend.Visible = True
        Me.colCallspend.VisibleIndex = 6
        '
        'colPhone
        '
        Me.colPhone.Caption = "Phone"
        Me.colPhone.Name = "colPhone"
        Me.colPhone.OptionsColumn.AllowFocus = False
        Me.colPhone.Visible = True
        Me.colPhone.VisibleIndex = 7
        '
        'colIMEI
        '
        Me.colIMEI.Caption = "Serial/IMEI"
        Me.colIMEI.Name = "colIMEI"
        Me.colIMEI.OptionsColumn.AllowFocus = False
        Me.colIMEI.Visible = True
        Me.colIMEI.VisibleIndex = 8
        '
        'colPlanGP
        '
        Me.colPlanGP.Caption = "Plan GP"
        Me.colPlanGP.DisplayFormat.FormatString = "c2"
        Me.colPlanGP.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colPlanGP.Name = "colPlanGP"
        Me.colPlanGP.OptionsColumn.AllowFocus = False
        Me.colPlanGP.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "{0:c2}")})
        Me.colPlanGP.Visible = True
        Me.colPlanGP.VisibleIndex = 9
        '
        'colPlanGPPaid
        '
        Me.colPlanGPPaid.Caption = "Plan GP Paid"
        Me.colPlanGPPaid.DisplayFormat.FormatString = "c2"
        Me.colPlanGPPaid.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colPlanGPPaid.Name = "colPlanGPPaid"
        Me.colPlanGPPaid.OptionsColumn.AllowFocus = False
        Me.colPlanGPPaid.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "{0:c2}")})
        Me.colPlanGPPaid.Visible = True
        Me.colPlanGPPaid.VisibleIndex = 10
        '
        'colPlanGPBalance
        '
        Me.colPlanGPBalance.Caption = "Plan GP Balance"
        Me.colPlanGPBalance.DisplayFormat.FormatString = "c2"
        Me.colPlanGPBalance.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colPlanGPBalance.Name = "colPlanGPBalance"
        Me.colPlanGPBalance.OptionsColumn.AllowFocus = False
        Me.colPlanGPBalance.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "{0:c2}")})
        Me.colPlanGPBalance.Visible = True
        Me.colPlanGPBalance.VisibleIndex = 11
        '
        'colReimbursementAmount
        '
        Me.colReimbursementAmount.Caption = "Reimbursement Amount"
        Me.colReimbursementAmount.DisplayFormat.FormatString = "c2"
        Me.colReimbursementAmount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colReimbursementAmount.FieldName = "colReimbursementAmount"
        Me.colReimbursementAmount.Name = "colReimbursementAmount"
        Me.colReimbursementAmount.OptionsColumn.AllowFocus = False
        Me.colReimbursementAmount.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "colReimbursementAmount", "{0:c2}")})
        Me.colReimbursementAmount.Visible = True
        Me.colReimbursementAmount.VisibleIndex = 12
        '
        'colReimbursementPaid
        '
        Me.colReimbursementPaid.Caption = "Reimbursement Paid"
        Me.colReimbursementPaid.DisplayFormat.FormatString = "c2"
        Me.colReimbursementPaid.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colReimbursementPaid.FieldName = "colReimbursementPaid"
        Me.colReimbursementPaid.Name = "colReimbursementPaid"
        Me.colReimbursementPaid.OptionsColumn.AllowFocus = False
        Me.colReimbursementPaid.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "colReimbursementPaid", "{0:c2}")})
        Me.colReimbursementPaid.Visible = True
        Me.colReimbursementPaid.VisibleIndex = 13
        '
        'colReimbursementBalance
        '
        Me.colReimbursementBalance.Caption = "Reimbursement Balance"
        Me.colReimbursementBalance.DisplayFormat.FormatString = "c2"
        Me.colReimbursementBalance.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colReimbursementBalance.FieldName = "colReimbursementBalance"
        Me.colReimbursementBalance.Name = "colReimbursementBalance"
        Me.colReimbursementBalance.OptionsColumn.AllowFocus = False
        Me.colReimbursementBalance.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "colReimbursementBalance", "{0:c2}")})
        Me.colReimbursementBalance.Visible = True
        Me.colReimbursementBalance.VisibleIndex = 14
        '
        'colUsageGPPaid
        '
        Me.colUsageGPPaid.Caption = "Usage GP"
        Me.colUsageGPPaid.DisplayFormat.FormatString = "c2"
        Me.colUsageGPPaid.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colUsageGPPaid.Name = "colUsageGPPaid"
        Me.colUsageGPPaid.OptionsColumn.AllowFocus = False
        Me.colUsageGPPaid.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "{0:c2}")})
        Me.colUsageGPPaid.Visible = True
        Me.colUsageGPPaid.VisibleIndex = 15
        '
        'colBonusGPPaid
        '
        Me.colBonusGPPaid.Caption = "Bonus GP"
        Me.colBonusGPPaid.DisplayFormat.FormatString = "c2"
        Me.colBonusGPPaid.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colBonusGPPaid.Name = "colBonusGPPaid"
        Me.colBonusGPPaid.OptionsColumn.AllowFocus = False
        Me.colBonusGPPaid.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "{0:c2}")})
        Me.colBonusGPPaid.Visible = True
        Me.colBonusGPPaid.VisibleIndex = 16
        '
        'colTotalDue
        '
        Me.colTotalDue.Caption = "Total Due (Expected)"
        Me.colTotalDue.DisplayFormat.FormatString = "c2"
        Me.colTotalDue.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTotalDue.Name = "colTotalDue"
        Me.colTotalDue.OptionsColumn.AllowFocus = False
        Me.colTotalDue.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "{0:c2}")})
        Me.colTotalDue.Visible = True
        Me.colTotalDue.VisibleIndex = 17
        Me.colTotalDue.Width = 83
        '
        'colTotalExpectedGPPaid
        '
        Me.colTotalExpectedGPPaid.Caption = "Total Payments (Expected)"
        Me.colTotalExpectedGPPaid.DisplayFormat.FormatString = "c2"
        Me.colTotalExpectedGPPaid.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTotalExpectedGPPaid.Name = "colTotalExpectedGPPaid"
        Me.colTotalExpectedGPPaid.OptionsColumn.AllowFocus = False
        Me.colTotalExpectedGPPaid.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "{0:c2}")})
        Me.colTotalExpectedGPPaid.Visible = True
        Me.colTotalExpectedGPPaid.VisibleIndex = 18
        Me.colTotalExpectedGPPaid.Width = 83
        '
        'colTotalBalance
        '
        Me.colTotalBalance.Caption = "Balance (Expected)"
        Me.colTotalBalance.DisplayFormat.FormatString = "c2"
        Me.colTotalBalance.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTotalBalance.Name = "colTotalBalance"
        Me.colTotalBalance.OptionsColumn.AllowFocus = False
        Me.colTotalBalance.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "{0:c2}")})
        Me.colTotalBalance.Visible = True
        Me.colTotalBalance.VisibleIndex = 19
        '
        'colTotalPayments
        '
        Me.colTotalPayments.Caption = "Total Payments"
        Me.colTotalPayments.DisplayFormat.FormatString = "c2"
        Me.colTotalPayments.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTotalPayments.Name = "colTotalPayments"
        Me.colTotalPayments.OptionsColumn.AllowFocus = False
        Me.colTotalPayments.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "", "{0:c2}")})
        Me.colTotalPayments.Visible = True
        Me.colTotalPayments.VisibleIndex = 20
        '
        'DockManager1
        '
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
        Me.pnlFilter.ID = New System.Guid("621612ec-e371-4ccb-a579-25304e373312")
        Me.pnlFilter.ImageIndex = 0
        Me.pnlFilter.Location = New System.Drawing.Point(0, 68)
        Me.pnlFilter.Name = "pnlFilter"
        Me.pnlFilter.OriginalSize = New System.Drawing.Size(203, 200)
        Me.pnlFilter.Size = New System.Drawing.Size(203, 687)
        Me.pnlFilter.Text = "Filters"
        '
        'DockPanel1_Container
        '
        Me.DockPanel1_Container.Controls.Add(Me.TableLayoutPanel1)
        Me.DockPanel1_Container.Location = New System.Drawing.Point(4, 23)
        Me.DockPanel1_Container.Name = "DockPanel1_Container"
        Me.DockPanel1_Container.Size = New System.Drawing.Size(195, 697)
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
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(195, 456)
        Me.TableLayoutPanel1.TabIndex = 13
        '
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.txtClient)
        Me.GroupControl1.Controls.Add(Me.txtClientReference)
        Me.GroupControl1.Location = New System.Drawing.Point(3, 109)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(189, 78)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "Client Filters"
        '
        'txtClient
        '
        Me.txtClient.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtClient.Location = New System.Drawing.Point(7, 25)
        Me.txtClient.MenuManager = Me.BarManagerBase
        Me.txtClient.Name = "txtClient"
        Me.txtClient.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear, "", -1, True, False, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.txtClient.Properties.NullValuePrompt = "<trading/legal name>"
        Me.txtClient.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtClient.Size = New System.Drawing.Size(177, 20)
        Me.txtClient.TabIndex = 0
        '
        'txtClientReference
        '
        Me.txtClientReference.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtClientReference.Location = New System.Drawing.Point(7, 51)
        Me.txtClientReference.MenuManager = Me.BarManagerBase
        Me.txtClientReference.Name = "txtClientReference"
        Me.txtClientReference.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear, "", -1, True, False, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.txtClientReference.Properties.NullValuePrompt = "<client reference number>"
        Me.txtClientReference.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtClientReference.Size = New System.Drawing.Size(177, 20)
        Me.txtClientReference.TabIndex = 1
        '
        'GroupControl3
        '
        Me.GroupControl3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.Controls.Add(Me.txtPhone)
        Me.GroupControl3.Controls.Add(Me.txtSerial)
        Me.GroupControl3.Controls.Add(Me.txtProduct)
        Me.GroupControl3.Controls.Add(Me.txtMobileNumber)
        Me.GroupControl3.Controls.Add(Me.txtReference)
        Me.GroupControl3.Controls.Add(Me.txtComment)
        Me.GroupControl3.Location = New System.Drawing.Point(3, 193)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(189, 181)
        Me.GroupControl3.TabIndex = 2
        Me.GroupControl3.Text = "Agreement Filters"
        '
        'txtPhone
        '
        Me.txtPhone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPhone.Location = New System.Drawing.Point(7, 77)
        Me.txtPhone.MenuManager = Me.BarManagerBase
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear, "", -1, True, False, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.txtPhone.Properties.NullValuePrompt = "<phone name>"
        Me.txtPhone.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtPhone.Size = New System.Drawing.Size(177, 20)
        Me.txtPhone.TabIndex = 2
        '
        'txtSerial
        '
        Me.txtSerial.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSerial.Location = New System.Drawing.Point(7, 51)
        Me.txtSerial.MenuManager = Me.BarManagerBase
        Me.txtSerial.Name = "txtSerial"
        Me.txtSerial.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear, "", -1, True, False, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, "", Nothing, Nothing, True)})
        Me.txtSerial.Properties.NullValuePrompt = "<serial/IMEI>"
        Me.txtSerial.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtSerial.Size = New System.Drawing.Size(177, 20)
        Me.txtSerial.TabIndex = 1
        '
        'txtProduct
        '
        Me.txtProduct.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProduct.Location = New System.Drawing.Point(7, 103)
        Me.txtProduct.MenuManager = Me.BarManagerBase
        Me.txtProduct.Name = "txtProduct"
        Me.txtProduct.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear, "", -1, True, False, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, "", Nothing, Nothing, True)})
        Me.txtProduct.Properties.NullValuePrompt = "<plan name>"
        Me.txtProduct.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtProduct.Size = New System.Drawing.Size(177, 20)
        Me.txtProduct.TabIndex = 3
        '
        'txtMobileNumber
        '
        Me.txtMobileNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMobileNumber.Location = New System.Drawing.Point(7, 25)
        Me.txtMobileNumber.MenuManager = Me.BarManagerBase
        Me.txtMobileNumber.Name = "txtMobileNumber"
        Me.txtMobileNumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear, "", -1, True, False, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject6, "", Nothing, Nothing, True)})
        Me.txtMobileNumber.Properties.NullValuePrompt = "<mobile number>"
        Me.txtMobileNumber.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtMobileNumber.Size = New System.Drawing.Size(177, 20)
        Me.txtMobileNumber.TabIndex = 0
        '
        'txtReference
        '
        Me.txtReference.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReference.Location = New System.Drawing.Point(7, 129)
        Me.txtReference.MenuManager = Me.BarManagerBase
        Me.txtReference.Name = "txtReference"
        Me.txtReference.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear, "", -1, True, False, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject7, "", Nothing, Nothing, True)})
        Me.txtReference.Properties.NullValuePrompt = "<agreement reference number>"
        Me.txtReference.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtReference.Size = New System.Drawing.Size(177, 20)
        Me.txtReference.TabIndex = 4
        '
        'txtComment
        '
        Me.txtComment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtComment.Location = New System.Drawing.Point(7, 155)
        Me.txtComment.MenuManager = Me.BarManagerBase
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear, "", -1, True, False, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject8, "", Nothing, Nothing, True)})
        Me.txtComment.Properties.NullValuePrompt = "<agreement comment>"
        Me.txtComment.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtComment.Size = New System.Drawing.Size(177, 20)
        Me.txtComment.TabIndex = 5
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
        Me.GroupControl2.Size = New System.Drawing.Size(189, 100)
        Me.GroupControl2.TabIndex = 0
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
        Me.GroupControl4.Controls.Add(Me.chkShowNotSold)
        Me.GroupControl4.Controls.Add(Me.chkShowWithoutSale)
        Me.GroupControl4.Location = New System.Drawing.Point(3, 380)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(189, 73)
        Me.GroupControl4.TabIndex = 3
        Me.GroupControl4.Text = "Data Filters"
        '
        'chkShowNotSold
        '
        Me.chkShowNotSold.Location = New System.Drawing.Point(0, 50)
        Me.chkShowNotSold.MenuManager = Me.BarManagerBase
        Me.chkShowNotSold.Name = "chkShowNotSold"
        Me.chkShowNotSold.Properties.Caption = "Include where Sale not sold"
        Me.chkShowNotSold.Size = New System.Drawing.Size(189, 19)
        Me.chkShowNotSold.TabIndex = 1
        Me.chkShowNotSold.ToolTip = "Include agreements that are added to Sales however they aren't at a Sold status " &
    "as yet"
        '
        'chkShowWithoutSale
        '
        Me.chkShowWithoutSale.Location = New System.Drawing.Point(0, 25)
        Me.chkShowWithoutSale.MenuManager = Me.BarManagerBase
        Me.chkShowWithoutSale.Name = "chkShowWithoutSale"
        Me.chkShowWithoutSale.Properties.Caption = "Include non-sale related"
        Me.chkShowWithoutSale.Size = New System.Drawing.Size(189, 19)
        Me.chkShowWithoutSale.TabIndex = 0
        Me.chkShowWithoutSale.ToolTip = "Include agreements that were added to the Client rather than sold via a Sale (usu" &
    "ally means agreement was signed by someone else"
        '
        'BelnorexDockPanelAutoHide1
        '
        Me.BelnorexDockPanelAutoHide1.DockPanel = Me.pnlFilter
        Me.BelnorexDockPanelAutoHide1.DockWhenClosed = DevExpress.XtraBars.Docking.DockingStyle.Left
        '
        'frmMobileReconciliation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1582, 781)
        Me.Controls.Add(Me.grdMobile)
        Me.Controls.Add(Me.pnlFilter)
        Me.GridControl = Me.grdMobile
        Me.HeaderTitle = "Mobile Reconciliation"
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMobileReconciliation"
        Me.Text = "Mobile Reconciliation"
        Me.Controls.SetChildIndex(Me.pnlFilter, 0)
        Me.Controls.SetChildIndex(Me.grdMobile, 0)
        CType(Me.grdvPayment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rluCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdteDate.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdteDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdMobile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvMobile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFilter.ResumeLayout(False)
        Me.DockPanel1_Container.ResumeLayout(False)
        Me.DockPanel1_Container.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.txtClient.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClientReference.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSerial.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProduct.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMobileNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReference.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.chkGreaterThanZero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkLessThanZero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkZero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.chkShowNotSold.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowWithoutSale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdMobile As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdvMobile As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents DockManager1 As DevExpress.XtraBars.Docking.DockManager
    Friend WithEvents pnlFilter As DevExpress.XtraBars.Docking.DockPanel
    Friend WithEvents DockPanel1_Container As DevExpress.XtraBars.Docking.ControlContainer
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents BelnorexDockPanelAutoHide1 As BelnorexDockPanelAutoHide
    Friend WithEvents grdvPayment As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colSale As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPlanGP As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPlanGPPaid As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUsageGPPaid As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBonusGPPaid As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTotalDue As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTotalExpectedGPPaid As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPaymentType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPaymentDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPaymentAmount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPaymentComment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents rluCategory As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents rdteDate As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents colClient As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLegal As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMobileNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPlan As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTerm As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCallspend As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPhone As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIMEI As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPlanGPBalance As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colReimbursementAmount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colReimbursementPaid As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colReimbursementBalance As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTotalBalance As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTotalPayments As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtClient As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtMobileNumber As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtClientReference As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtProduct As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtReference As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtComment As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkGreaterThanZero As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkLessThanZero As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkZero As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkShowNotSold As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkShowWithoutSale As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtSerial As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtPhone As DevExpress.XtraEditors.ButtonEdit
End Class
