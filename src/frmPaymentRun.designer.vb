<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPaymentRun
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
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.gcProcessRCTI = New DevExpress.XtraGrid.GridControl()
        Me.gvProcessRCTI = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.gcLinkedCommissions = New DevExpress.XtraGrid.GridControl()
        Me.gvLinkedCommissions = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.bardockLinked = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.gcSupplierPayments = New DevExpress.XtraGrid.GridControl()
        Me.gvSupplierPayments = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.luCommType = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.bardockCommission = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.chkIsProcessed = New DevExpress.XtraEditors.CheckEdit()
        Me.txtApprovedOn = New DevExpress.XtraEditors.TextEdit()
        Me.txtApprovedBy = New DevExpress.XtraEditors.TextEdit()
        Me.txtConfirmedOn = New DevExpress.XtraEditors.TextEdit()
        Me.txtConfirmedBy = New DevExpress.XtraEditors.TextEdit()
        Me.dteProcessedDate = New DevExpress.XtraEditors.DateEdit()
        Me.chkIsApproved = New DevExpress.XtraEditors.CheckEdit()
        Me.chkIsConfirmed = New DevExpress.XtraEditors.CheckEdit()
        Me.txtRunCode = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciIsApproved = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciApprovedBy = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciConfirmedOn = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciConfirmedBy = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciIsConfirmed = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciProcessedDate = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciRunCode = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TabbedControlGroup1 = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.tabUnpaidCommissions = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabLinkedCommissions = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabProcess = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.colSelect = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.gcProcessRCTI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvProcessRCTI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcLinkedCommissions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvLinkedCommissions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcSupplierPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvSupplierPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luCommType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsProcessed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtApprovedOn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtApprovedBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConfirmedOn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConfirmedBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteProcessedDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteProcessedDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsApproved.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsConfirmed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRunCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciIsApproved, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciApprovedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciConfirmedOn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciConfirmedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciIsConfirmed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciProcessedDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciRunCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabUnpaidCommissions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabLinkedCommissions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabProcess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.gcProcessRCTI)
        Me.LayoutControl1.Controls.Add(Me.gcLinkedCommissions)
        Me.LayoutControl1.Controls.Add(Me.bardockLinked)
        Me.LayoutControl1.Controls.Add(Me.gcSupplierPayments)
        Me.LayoutControl1.Controls.Add(Me.bardockCommission)
        Me.LayoutControl1.Controls.Add(Me.chkIsProcessed)
        Me.LayoutControl1.Controls.Add(Me.txtApprovedOn)
        Me.LayoutControl1.Controls.Add(Me.txtApprovedBy)
        Me.LayoutControl1.Controls.Add(Me.txtConfirmedOn)
        Me.LayoutControl1.Controls.Add(Me.txtConfirmedBy)
        Me.LayoutControl1.Controls.Add(Me.dteProcessedDate)
        Me.LayoutControl1.Controls.Add(Me.chkIsApproved)
        Me.LayoutControl1.Controls.Add(Me.chkIsConfirmed)
        Me.LayoutControl1.Controls.Add(Me.txtRunCode)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 67)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(1190, 747)
        Me.LayoutControl1.TabIndex = 85
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'gcProcessRCTI
        '
        Me.gcProcessRCTI.Location = New System.Drawing.Point(24, 118)
        Me.gcProcessRCTI.MainView = Me.gvProcessRCTI
        Me.gcProcessRCTI.MenuManager = Me.basebarManager
        Me.gcProcessRCTI.Name = "gcProcessRCTI"
        Me.gcProcessRCTI.Size = New System.Drawing.Size(1142, 605)
        Me.gcProcessRCTI.TabIndex = 15
        Me.gcProcessRCTI.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvProcessRCTI})
        '
        'gvProcessRCTI
        '
        Me.gvProcessRCTI.GridControl = Me.gcProcessRCTI
        Me.gvProcessRCTI.Name = "gvProcessRCTI"
        '
        'gcLinkedCommissions
        '
        Me.gcLinkedCommissions.Location = New System.Drawing.Point(24, 145)
        Me.gcLinkedCommissions.MainView = Me.gvLinkedCommissions
        Me.gcLinkedCommissions.MenuManager = Me.basebarManager
        Me.gcLinkedCommissions.Name = "gcLinkedCommissions"
        Me.gcLinkedCommissions.ShowOnlyPredefinedDetails = True
        Me.gcLinkedCommissions.Size = New System.Drawing.Size(1142, 578)
        Me.gcLinkedCommissions.TabIndex = 14
        Me.gcLinkedCommissions.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvLinkedCommissions})
        '
        'gvLinkedCommissions
        '
        Me.gvLinkedCommissions.GridControl = Me.gcLinkedCommissions
        Me.gvLinkedCommissions.Name = "gvLinkedCommissions"
        '
        'bardockLinked
        '
        Me.bardockLinked.CausesValidation = False
        Me.bardockLinked.Location = New System.Drawing.Point(24, 118)
        Me.bardockLinked.Manager = Me.basebarManager
        Me.bardockLinked.Name = "bardockLinked"
        Me.bardockLinked.Size = New System.Drawing.Size(1142, 23)
        Me.bardockLinked.Text = "StandaloneBarDockControl1"
        '
        'gcSupplierPayments
        '
        Me.gcSupplierPayments.Location = New System.Drawing.Point(24, 145)
        Me.gcSupplierPayments.MainView = Me.gvSupplierPayments
        Me.gcSupplierPayments.MenuManager = Me.basebarManager
        Me.gcSupplierPayments.Name = "gcSupplierPayments"
        Me.gcSupplierPayments.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1, Me.luCommType})
        Me.gcSupplierPayments.Size = New System.Drawing.Size(1142, 578)
        Me.gcSupplierPayments.TabIndex = 13
        Me.gcSupplierPayments.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvSupplierPayments})
        '
        'gvSupplierPayments
        '
        Me.gvSupplierPayments.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colSelect})
        Me.gvSupplierPayments.GridControl = Me.gcSupplierPayments
        Me.gvSupplierPayments.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.None, "", Nothing, ""), New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.None, "", Nothing, "")})
        Me.gvSupplierPayments.Name = "gvSupplierPayments"
        Me.gvSupplierPayments.OptionsBehavior.AutoExpandAllGroups = True
        Me.gvSupplierPayments.OptionsView.ColumnAutoWidth = False
        Me.gvSupplierPayments.OptionsView.ShowGroupedColumns = True
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'luCommType
        '
        Me.luCommType.AutoHeight = False
        Me.luCommType.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luCommType.Name = "luCommType"
        '
        'bardockCommission
        '
        Me.bardockCommission.CausesValidation = False
        Me.bardockCommission.Location = New System.Drawing.Point(24, 118)
        Me.bardockCommission.Manager = Me.basebarManager
        Me.bardockCommission.Name = "bardockCommission"
        Me.bardockCommission.Size = New System.Drawing.Size(1142, 23)
        Me.bardockCommission.Text = "StandaloneBarDockControl1"
        '
        'chkIsProcessed
        '
        Me.chkIsProcessed.AutoSizeInLayoutControl = True
        Me.chkIsProcessed.Location = New System.Drawing.Point(596, 12)
        Me.chkIsProcessed.MenuManager = Me.basebarManager
        Me.chkIsProcessed.Name = "chkIsProcessed"
        Me.chkIsProcessed.Properties.Caption = "Processed?"
        Me.chkIsProcessed.Properties.ReadOnly = True
        Me.chkIsProcessed.Size = New System.Drawing.Size(76, 19)
        Me.chkIsProcessed.StyleController = Me.LayoutControl1
        Me.chkIsProcessed.TabIndex = 12
        '
        'txtApprovedOn
        '
        Me.txtApprovedOn.Location = New System.Drawing.Point(758, 60)
        Me.txtApprovedOn.MenuManager = Me.basebarManager
        Me.txtApprovedOn.Name = "txtApprovedOn"
        Me.txtApprovedOn.Properties.ReadOnly = True
        Me.txtApprovedOn.Size = New System.Drawing.Size(420, 20)
        Me.txtApprovedOn.StyleController = Me.LayoutControl1
        Me.txtApprovedOn.TabIndex = 11
        '
        'txtApprovedBy
        '
        Me.txtApprovedBy.Location = New System.Drawing.Point(174, 60)
        Me.txtApprovedBy.MenuManager = Me.basebarManager
        Me.txtApprovedBy.Name = "txtApprovedBy"
        Me.txtApprovedBy.Properties.ReadOnly = True
        Me.txtApprovedBy.Size = New System.Drawing.Size(498, 20)
        Me.txtApprovedBy.StyleController = Me.LayoutControl1
        Me.txtApprovedBy.TabIndex = 10
        '
        'txtConfirmedOn
        '
        Me.txtConfirmedOn.Location = New System.Drawing.Point(758, 36)
        Me.txtConfirmedOn.MenuManager = Me.basebarManager
        Me.txtConfirmedOn.Name = "txtConfirmedOn"
        Me.txtConfirmedOn.Properties.DisplayFormat.FormatString = "ddd dd-MMM-yy HH:mm"
        Me.txtConfirmedOn.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtConfirmedOn.Properties.ReadOnly = True
        Me.txtConfirmedOn.Size = New System.Drawing.Size(420, 20)
        Me.txtConfirmedOn.StyleController = Me.LayoutControl1
        Me.txtConfirmedOn.TabIndex = 9
        '
        'txtConfirmedBy
        '
        Me.txtConfirmedBy.Location = New System.Drawing.Point(174, 36)
        Me.txtConfirmedBy.MenuManager = Me.basebarManager
        Me.txtConfirmedBy.Name = "txtConfirmedBy"
        Me.txtConfirmedBy.Properties.ReadOnly = True
        Me.txtConfirmedBy.Size = New System.Drawing.Size(498, 20)
        Me.txtConfirmedBy.StyleController = Me.LayoutControl1
        Me.txtConfirmedBy.TabIndex = 8
        '
        'dteProcessedDate
        '
        Me.dteProcessedDate.EditValue = Nothing
        Me.dteProcessedDate.Location = New System.Drawing.Point(758, 12)
        Me.dteProcessedDate.MenuManager = Me.basebarManager
        Me.dteProcessedDate.Name = "dteProcessedDate"
        Me.dteProcessedDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteProcessedDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteProcessedDate.Properties.ReadOnly = True
        Me.dteProcessedDate.Size = New System.Drawing.Size(420, 20)
        Me.dteProcessedDate.StyleController = Me.LayoutControl1
        Me.dteProcessedDate.TabIndex = 7
        '
        'chkIsApproved
        '
        Me.chkIsApproved.AutoSizeInLayoutControl = True
        Me.chkIsApproved.Location = New System.Drawing.Point(12, 59)
        Me.chkIsApproved.MenuManager = Me.basebarManager
        Me.chkIsApproved.Name = "chkIsApproved"
        Me.chkIsApproved.Properties.Caption = "Approved?"
        Me.chkIsApproved.Size = New System.Drawing.Size(74, 19)
        Me.chkIsApproved.StyleController = Me.LayoutControl1
        Me.chkIsApproved.TabIndex = 6
        '
        'chkIsConfirmed
        '
        Me.chkIsConfirmed.AutoSizeInLayoutControl = True
        Me.chkIsConfirmed.Location = New System.Drawing.Point(12, 36)
        Me.chkIsConfirmed.MenuManager = Me.basebarManager
        Me.chkIsConfirmed.Name = "chkIsConfirmed"
        Me.chkIsConfirmed.Properties.Caption = "Confirmed?"
        Me.chkIsConfirmed.Size = New System.Drawing.Size(76, 19)
        Me.chkIsConfirmed.StyleController = Me.LayoutControl1
        Me.chkIsConfirmed.TabIndex = 5
        '
        'txtRunCode
        '
        Me.txtRunCode.Location = New System.Drawing.Point(94, 12)
        Me.txtRunCode.MenuManager = Me.basebarManager
        Me.txtRunCode.Name = "txtRunCode"
        Me.txtRunCode.Size = New System.Drawing.Size(498, 20)
        Me.txtRunCode.StyleController = Me.LayoutControl1
        Me.txtRunCode.TabIndex = 4
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciIsApproved, Me.lciApprovedBy, Me.LayoutControlItem4, Me.lciConfirmedOn, Me.lciConfirmedBy, Me.lciIsConfirmed, Me.lciProcessedDate, Me.lciRunCode, Me.LayoutControlItem1, Me.TabbedControlGroup1})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1190, 747)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'lciIsApproved
        '
        Me.lciIsApproved.Control = Me.chkIsApproved
        Me.lciIsApproved.Location = New System.Drawing.Point(0, 47)
        Me.lciIsApproved.Name = "lciIsApproved"
        Me.lciIsApproved.Size = New System.Drawing.Size(80, 25)
        Me.lciIsApproved.TextSize = New System.Drawing.Size(0, 0)
        Me.lciIsApproved.TextVisible = False
        '
        'lciApprovedBy
        '
        Me.lciApprovedBy.Control = Me.txtApprovedBy
        Me.lciApprovedBy.Location = New System.Drawing.Point(80, 48)
        Me.lciApprovedBy.Name = "lciApprovedBy"
        Me.lciApprovedBy.Size = New System.Drawing.Size(584, 24)
        Me.lciApprovedBy.Text = "Approved By:"
        Me.lciApprovedBy.TextSize = New System.Drawing.Size(79, 13)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.txtApprovedOn
        Me.LayoutControlItem4.Location = New System.Drawing.Point(664, 48)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(506, 24)
        Me.LayoutControlItem4.Text = "Approved On:"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(79, 13)
        '
        'lciConfirmedOn
        '
        Me.lciConfirmedOn.Control = Me.txtConfirmedOn
        Me.lciConfirmedOn.Location = New System.Drawing.Point(664, 24)
        Me.lciConfirmedOn.Name = "lciConfirmedOn"
        Me.lciConfirmedOn.Size = New System.Drawing.Size(506, 24)
        Me.lciConfirmedOn.Text = "Confirmed On:"
        Me.lciConfirmedOn.TextSize = New System.Drawing.Size(79, 13)
        '
        'lciConfirmedBy
        '
        Me.lciConfirmedBy.Control = Me.txtConfirmedBy
        Me.lciConfirmedBy.Location = New System.Drawing.Point(80, 24)
        Me.lciConfirmedBy.Name = "lciConfirmedBy"
        Me.lciConfirmedBy.Size = New System.Drawing.Size(584, 24)
        Me.lciConfirmedBy.Text = "Confirmed By:"
        Me.lciConfirmedBy.TextSize = New System.Drawing.Size(79, 13)
        '
        'lciIsConfirmed
        '
        Me.lciIsConfirmed.Control = Me.chkIsConfirmed
        Me.lciIsConfirmed.Location = New System.Drawing.Point(0, 24)
        Me.lciIsConfirmed.Name = "lciIsConfirmed"
        Me.lciIsConfirmed.Size = New System.Drawing.Size(80, 23)
        Me.lciIsConfirmed.TextSize = New System.Drawing.Size(0, 0)
        Me.lciIsConfirmed.TextVisible = False
        '
        'lciProcessedDate
        '
        Me.lciProcessedDate.Control = Me.dteProcessedDate
        Me.lciProcessedDate.Location = New System.Drawing.Point(664, 0)
        Me.lciProcessedDate.Name = "lciProcessedDate"
        Me.lciProcessedDate.Size = New System.Drawing.Size(506, 24)
        Me.lciProcessedDate.Text = "Processed Date:"
        Me.lciProcessedDate.TextSize = New System.Drawing.Size(79, 13)
        '
        'lciRunCode
        '
        Me.lciRunCode.Control = Me.txtRunCode
        Me.lciRunCode.Location = New System.Drawing.Point(0, 0)
        Me.lciRunCode.Name = "lciRunCode"
        Me.lciRunCode.Size = New System.Drawing.Size(584, 24)
        Me.lciRunCode.Text = "Run Code:"
        Me.lciRunCode.TextSize = New System.Drawing.Size(79, 13)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.chkIsProcessed
        Me.LayoutControlItem1.Location = New System.Drawing.Point(584, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(80, 24)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'TabbedControlGroup1
        '
        Me.TabbedControlGroup1.Location = New System.Drawing.Point(0, 72)
        Me.TabbedControlGroup1.Name = "TabbedControlGroup1"
        Me.TabbedControlGroup1.SelectedTabPage = Me.tabUnpaidCommissions
        Me.TabbedControlGroup1.SelectedTabPageIndex = 0
        Me.TabbedControlGroup1.Size = New System.Drawing.Size(1170, 655)
        Me.TabbedControlGroup1.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.tabUnpaidCommissions, Me.tabLinkedCommissions, Me.tabProcess})
        '
        'tabUnpaidCommissions
        '
        Me.tabUnpaidCommissions.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3, Me.LayoutControlItem2})
        Me.tabUnpaidCommissions.Location = New System.Drawing.Point(0, 0)
        Me.tabUnpaidCommissions.Name = "tabUnpaidCommissions"
        Me.tabUnpaidCommissions.Size = New System.Drawing.Size(1146, 609)
        Me.tabUnpaidCommissions.Text = "Supplier Payments"
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.bardockCommission
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(1146, 27)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.gcSupplierPayments
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 27)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(1146, 582)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'tabLinkedCommissions
        '
        Me.tabLinkedCommissions.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem5, Me.LayoutControlItem7})
        Me.tabLinkedCommissions.Location = New System.Drawing.Point(0, 0)
        Me.tabLinkedCommissions.Name = "tabLinkedCommissions"
        Me.tabLinkedCommissions.Size = New System.Drawing.Size(1146, 609)
        Me.tabLinkedCommissions.Text = "Linked Commissions"
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.gcLinkedCommissions
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 27)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(1146, 582)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.bardockLinked
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(1146, 27)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'tabProcess
        '
        Me.tabProcess.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem6})
        Me.tabProcess.Location = New System.Drawing.Point(0, 0)
        Me.tabProcess.Name = "tabProcess"
        Me.tabProcess.Size = New System.Drawing.Size(1146, 609)
        Me.tabProcess.Text = "Processing RCTI's"
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.gcProcessRCTI
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(1146, 609)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'colSelect
        '
        Me.colSelect.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.colSelect.FieldName = "selected"
        Me.colSelect.Name = "colSelect"
        Me.colSelect.UnboundType = DevExpress.Data.UnboundColumnType.[Boolean]
        Me.colSelect.Visible = True
        Me.colSelect.VisibleIndex = 0
        Me.colSelect.Width = 25
        '
        'frmPaymentRun
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1190, 814)
        Me.Controls.Add(Me.LayoutControl1)
        Me.LayoutControl = Me.LayoutControl1
        Me.Name = "frmPaymentRun"
        Me.Text = "Payment Run"
        Me.Controls.SetChildIndex(Me.LayoutControl1, 0)
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.gcProcessRCTI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvProcessRCTI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcLinkedCommissions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvLinkedCommissions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcSupplierPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvSupplierPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luCommType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsProcessed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtApprovedOn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtApprovedBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConfirmedOn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConfirmedBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteProcessedDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteProcessedDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsApproved.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsConfirmed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRunCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciIsApproved, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciApprovedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciConfirmedOn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciConfirmedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciIsConfirmed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciProcessedDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciRunCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabUnpaidCommissions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabLinkedCommissions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabProcess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents txtApprovedOn As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtApprovedBy As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtConfirmedOn As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtConfirmedBy As DevExpress.XtraEditors.TextEdit
    Friend WithEvents dteProcessedDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents chkIsApproved As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkIsConfirmed As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtRunCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciRunCode As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciIsConfirmed As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciIsApproved As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciProcessedDate As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciConfirmedOn As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciConfirmedBy As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciApprovedBy As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents gcSupplierPayments As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvSupplierPayments As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents chkIsProcessed As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents bardockCommission As DevExpress.XtraBars.StandaloneBarDockControl
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents luCommType As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents bardockLinked As DevExpress.XtraBars.StandaloneBarDockControl
    Friend WithEvents gcProcessRCTI As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvProcessRCTI As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gcLinkedCommissions As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvLinkedCommissions As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TabbedControlGroup1 As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents tabUnpaidCommissions As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents tabLinkedCommissions As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents tabProcess As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents colSelect As DevExpress.XtraGrid.Columns.GridColumn
End Class
