<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJobMonitor
    Inherits Belnorex.xUi.BaseMonitor

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJobMonitor))
        Me.grdJob = New DevExpress.XtraGrid.GridControl()
        Me.grdvJob = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colClient = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTechnician = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDealer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAddress = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSuburb = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colContact = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPhone = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSLA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRequiredBy = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCurrentETA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.colCurrentETAComment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConfirmed = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.rbtneOpen = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.filterType = New Belnorex.BelnorexFilterList()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.filterDealer = New Belnorex.BelnorexEntityTreeList()
        Me.filterStatus = New Belnorex.BelnorexFilterList()
        Me.filterDetail = New Belnorex.BelnorexFilterDetail()
        Me.filterDate = New Belnorex.BelnorexFilterDate()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lgFilterDate = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lgFilterDetail = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lgFilterStatus = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lgFilterDealer = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lgFilterType = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterControl1 = New DevExpress.XtraEditors.SplitterControl()
        Me.mnuChangeDate = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.miDate = New DevExpress.XtraBars.BarEditItem()
        Me.rdteDate = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.miPreFilterSave = New DevExpress.XtraBars.BarButtonItem()
        Me.miPreFilterLoad = New DevExpress.XtraBars.BarButtonItem()
        CType(Me.grdJob, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvJob, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbtneOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.filterDealer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lgFilterDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lgFilterDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lgFilterStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lgFilterDealer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lgFilterType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mnuChangeDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdteDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdteDate.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdJob
        '
        Me.grdJob.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdJob.Location = New System.Drawing.Point(256, 63)
        Me.grdJob.MainView = Me.grdvJob
        Me.grdJob.MenuManager = Me.BarManagerBase
        Me.grdJob.Name = "grdJob"
        Me.grdJob.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.rbtneOpen, Me.RepositoryItemDateEdit1})
        Me.grdJob.Size = New System.Drawing.Size(880, 321)
        Me.grdJob.TabIndex = 16
        Me.grdJob.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvJob})
        '
        'grdvJob
        '
        Me.grdvJob.Appearance.FocusedRow.BackColor = System.Drawing.Color.Transparent
        Me.grdvJob.Appearance.FocusedRow.Options.UseBackColor = True
        Me.grdvJob.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID, Me.colDate, Me.colClient, Me.colStatus, Me.colType, Me.colTechnician, Me.colDealer, Me.colAddress, Me.colSuburb, Me.colContact, Me.colPhone, Me.colSLA, Me.colRequiredBy, Me.colCurrentETA, Me.colCurrentETAComment, Me.colConfirmed})
        Me.grdvJob.GridControl = Me.grdJob
        Me.grdvJob.Name = "grdvJob"
        Me.grdvJob.OptionsLayout.Columns.StoreAllOptions = True
        Me.grdvJob.OptionsDetail.EnableMasterViewMode = False
        Me.grdvJob.OptionsLayout.LayoutVersion = "5"
        Me.grdvJob.OptionsView.ColumnAutoWidth = False
        Me.grdvJob.OptionsView.ShowAutoFilterRow = True
        Me.grdvJob.OptionsView.ShowGroupPanel = False
        Me.grdvJob.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colDate, DevExpress.Data.ColumnSortOrder.Descending)})
        '
        'colID
        '
        Me.colID.Caption = "Job #"
        Me.colID.Name = "colID"
        Me.colID.OptionsColumn.AllowEdit = False
        Me.colID.OptionsColumn.AllowFocus = False
        Me.colID.Visible = True
        Me.colID.VisibleIndex = 0
        Me.colID.Width = 83
        '
        'colDate
        '
        Me.colDate.Caption = "Date"
        Me.colDate.Name = "colDate"
        Me.colDate.OptionsColumn.AllowEdit = False
        Me.colDate.OptionsColumn.AllowFocus = False
        Me.colDate.Visible = True
        Me.colDate.VisibleIndex = 1
        Me.colDate.Width = 83
        '
        'colClient
        '
        Me.colClient.Caption = "Site"
        Me.colClient.Name = "colClient"
        Me.colClient.OptionsColumn.AllowEdit = False
        Me.colClient.OptionsColumn.AllowFocus = False
        Me.colClient.Visible = True
        Me.colClient.VisibleIndex = 2
        Me.colClient.Width = 83
        '
        'colStatus
        '
        Me.colStatus.Caption = "Status"
        Me.colStatus.Name = "colStatus"
        Me.colStatus.OptionsColumn.AllowEdit = False
        Me.colStatus.OptionsColumn.AllowFocus = False
        Me.colStatus.Visible = True
        Me.colStatus.VisibleIndex = 3
        Me.colStatus.Width = 83
        '
        'colType
        '
        Me.colType.Caption = "Type"
        Me.colType.Name = "colType"
        Me.colType.OptionsColumn.AllowEdit = False
        Me.colType.OptionsColumn.AllowFocus = False
        Me.colType.Visible = True
        Me.colType.VisibleIndex = 4
        Me.colType.Width = 92
        '
        'colTechnician
        '
        Me.colTechnician.Caption = "Technician"
        Me.colTechnician.Name = "colTechnician"
        Me.colTechnician.OptionsColumn.AllowFocus = False
        Me.colTechnician.Visible = True
        Me.colTechnician.VisibleIndex = 5
        '
        'colDealer
        '
        Me.colDealer.Caption = "Dealer"
        Me.colDealer.Name = "colDealer"
        Me.colDealer.OptionsColumn.AllowFocus = False
        Me.colDealer.Visible = True
        Me.colDealer.VisibleIndex = 6
        '
        'colAddress
        '
        Me.colAddress.Caption = "Address"
        Me.colAddress.Name = "colAddress"
        Me.colAddress.OptionsColumn.AllowFocus = False
        '
        'colSuburb
        '
        Me.colSuburb.Caption = "Suburb"
        Me.colSuburb.Name = "colSuburb"
        Me.colSuburb.OptionsColumn.AllowFocus = False
        Me.colSuburb.Visible = True
        Me.colSuburb.VisibleIndex = 7
        '
        'colContact
        '
        Me.colContact.Caption = "Contact"
        Me.colContact.Name = "colContact"
        Me.colContact.OptionsColumn.AllowFocus = False
        '
        'colPhone
        '
        Me.colPhone.Caption = "Phone"
        Me.colPhone.Name = "colPhone"
        Me.colPhone.OptionsColumn.AllowFocus = False
        '
        'colSLA
        '
        Me.colSLA.Caption = "SLA"
        Me.colSLA.Name = "colSLA"
        Me.colSLA.OptionsColumn.AllowFocus = False
        Me.colSLA.Visible = True
        Me.colSLA.VisibleIndex = 8
        '
        'colRequiredBy
        '
        Me.colRequiredBy.Caption = "Required By"
        Me.colRequiredBy.Name = "colRequiredBy"
        Me.colRequiredBy.OptionsColumn.AllowFocus = False
        Me.colRequiredBy.Visible = True
        Me.colRequiredBy.VisibleIndex = 9
        '
        'colCurrentETA
        '
        Me.colCurrentETA.Caption = "Current ETA"
        Me.colCurrentETA.ColumnEdit = Me.RepositoryItemDateEdit1
        Me.colCurrentETA.DisplayFormat.FormatString = "dd-MM-yy HH:mm"
        Me.colCurrentETA.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.colCurrentETA.Name = "colCurrentETA"
        Me.colCurrentETA.OptionsColumn.AllowFocus = False
        Me.colCurrentETA.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowOnlyInEditor
        Me.colCurrentETA.Visible = True
        Me.colCurrentETA.VisibleIndex = 10
        Me.colCurrentETA.Width = 102
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.DisplayFormat.FormatString = "dd-MM-yy HH:mm"
        Me.RepositoryItemDateEdit1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        Me.RepositoryItemDateEdit1.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'colCurrentETAComment
        '
        Me.colCurrentETAComment.Caption = "ETA Comment"
        Me.colCurrentETAComment.Name = "colCurrentETAComment"
        Me.colCurrentETAComment.OptionsColumn.AllowFocus = False
        Me.colCurrentETAComment.Visible = True
        Me.colCurrentETAComment.VisibleIndex = 12
        '
        'colConfirmed
        '
        Me.colConfirmed.Caption = "Is Confirmed"
        Me.colConfirmed.Name = "colConfirmed"
        Me.colConfirmed.OptionsColumn.AllowFocus = False
        Me.colConfirmed.Visible = True
        Me.colConfirmed.VisibleIndex = 11
        '
        'rbtneOpen
        '
        Me.rbtneOpen.AutoHeight = False
        Me.rbtneOpen.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Open", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject7, "", Nothing, Nothing, True)})
        Me.rbtneOpen.Name = "rbtneOpen"
        Me.rbtneOpen.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.LayoutControl1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl1.Location = New System.Drawing.Point(0, 63)
        Me.PanelControl1.MinimumSize = New System.Drawing.Size(250, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(250, 321)
        Me.PanelControl1.TabIndex = 17
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.filterType)
        Me.LayoutControl1.Controls.Add(Me.LabelControl1)
        Me.LayoutControl1.Controls.Add(Me.filterDealer)
        Me.LayoutControl1.Controls.Add(Me.filterStatus)
        Me.LayoutControl1.Controls.Add(Me.filterDetail)
        Me.LayoutControl1.Controls.Add(Me.filterDate)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(2, 2)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsView.AlwaysScrollActiveControlIntoView = False
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(246, 317)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'filterType
        '
        Me.filterType.IsReadOnly = False
        Me.filterType.Location = New System.Drawing.Point(5, 158)
        Me.filterType.MinimumSize = New System.Drawing.Size(0, 120)
        Me.filterType.Name = "filterType"
        Me.filterType.Size = New System.Drawing.Size(207, 120)
        Me.filterType.TabIndex = 9
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(5, 5)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl1.StyleController = Me.LayoutControl1
        ToolTipTitleItem11.Text = "Pre-Filters"
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = resources.GetString("ToolTipItem1.Text")
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipItem13)
        Me.LabelControl1.SuperTip = SuperToolTip11
        Me.LabelControl1.TabIndex = 8
        Me.LabelControl1.Text = "Pre-Filters"
        '
        'filterDealer
        '
        Me.filterDealer.GroupSuffix = "Jobs"
        Me.filterDealer.IsReadOnly = False
        Me.filterDealer.Location = New System.Drawing.Point(5, 218)
        Me.filterDealer.MinimumSize = New System.Drawing.Size(0, 200)
        Me.filterDealer.Name = "filterDealer"
        Me.filterDealer.OptionsGroup.ShowDealerCategory = True
        Me.filterDealer.OptionsGroup.ShowDealers = True
        Me.filterDealer.OptionsGroup.ShowMy = True
        Me.filterDealer.OptionsGroup.ShowSupervised = True
        Me.filterDealer.OptionsGroup.ShowUserGroups = False
        Me.filterDealer.OptionsGroup.ShowUsers = False
        Me.filterDealer.OptionsUser.AdminGroup = False
        Me.filterDealer.OptionsUser.SalesGroup = True
        Me.filterDealer.OptionsUser.ServiceGroup = False
        Me.filterDealer.ShowCheckBoxes = True
        Me.filterDealer.ShowInactiveDealers = False
        Me.filterDealer.ShowInactiveUsers = False
        Me.filterDealer.ShowReminderCount = False
        Me.filterDealer.Size = New System.Drawing.Size(207, 200)
        Me.filterDealer.TabIndex = 7
        Me.filterDealer.UserMode = Belnorex.BelnorexEntityTreeList.BelnorexEntityTreeListUserMode.Dealer
        '
        'filterStatus
        '
        Me.filterStatus.IsReadOnly = False
        Me.filterStatus.Location = New System.Drawing.Point(5, 128)
        Me.filterStatus.MinimumSize = New System.Drawing.Size(0, 120)
        Me.filterStatus.Name = "filterStatus"
        Me.filterStatus.Size = New System.Drawing.Size(224, 120)
        Me.filterStatus.TabIndex = 6
        '
        'filterDetail
        '
        Me.filterDetail.IsReadOnly = False
        Me.filterDetail.Location = New System.Drawing.Point(5, 188)
        Me.filterDetail.MinimumSize = New System.Drawing.Size(0, 120)
        Me.filterDetail.Name = "filterDetail"
        Me.filterDetail.Size = New System.Drawing.Size(207, 170)
        Me.filterDetail.TabIndex = 5
        '
        'filterDate
        '
        Me.filterDate.IsReadOnly = False
        Me.filterDate.Location = New System.Drawing.Point(11, 49)
        Me.filterDate.Name = "filterDate"
        Me.filterDate.Size = New System.Drawing.Size(224, 69)
        Me.filterDate.TabIndex = 4
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lgFilterDate, Me.lgFilterDetail, Me.lgFilterStatus, Me.lgFilterDealer, Me.EmptySpaceItem2, Me.LayoutControlItem5, Me.lgFilterType})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(246, 317)
        Me.LayoutControlGroup1.Text = "LayoutControlGroup1"
        Me.LayoutControlGroup1.TextVisible = False
        '
        'lgFilterDate
        '
        Me.lgFilterDate.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lgFilterDate.AppearanceGroup.Options.UseFont = True
        Me.lgFilterDate.AppearanceGroup.Options.UseTextOptions = True
        Me.lgFilterDate.AppearanceGroup.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lgFilterDate.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgFilterDate.AppearanceItemCaption.Options.UseFont = True
        Me.lgFilterDate.AppearanceItemCaption.Options.UseTextOptions = True
        Me.lgFilterDate.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lgFilterDate.CustomizationFormText = "Date Filter"
        Me.lgFilterDate.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lgFilterDate.ExpandButtonVisible = True
        Me.lgFilterDate.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1})
        Me.lgFilterDate.Location = New System.Drawing.Point(0, 17)
        Me.lgFilterDate.Name = "lgFilterDate"
        Me.lgFilterDate.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.lgFilterDate.Size = New System.Drawing.Size(240, 106)
        Me.lgFilterDate.Text = "Date Filter"
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.filterDate
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(228, 73)
        Me.LayoutControlItem1.Text = "LayoutControlItem1"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextToControlDistance = 0
        Me.LayoutControlItem1.TextVisible = False
        '
        'lgFilterDetail
        '
        Me.lgFilterDetail.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgFilterDetail.AppearanceGroup.Options.UseFont = True
        Me.lgFilterDetail.AppearanceGroup.Options.UseTextOptions = True
        Me.lgFilterDetail.AppearanceGroup.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lgFilterDetail.CustomizationFormText = "Detail Filter"
        Me.lgFilterDetail.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lgFilterDetail.ExpandButtonVisible = True
        Me.lgFilterDetail.Expanded = False
        Me.lgFilterDetail.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2})
        Me.lgFilterDetail.Location = New System.Drawing.Point(0, 183)
        Me.lgFilterDetail.Name = "lgFilterDetail"
        Me.lgFilterDetail.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.lgFilterDetail.Size = New System.Drawing.Size(240, 30)
        Me.lgFilterDetail.Text = "Detail Filter"
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.filterDetail
        Me.LayoutControlItem2.CustomizationFormText = "LayoutControlItem2"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(211, 174)
        Me.LayoutControlItem2.Text = "LayoutControlItem2"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextToControlDistance = 0
        Me.LayoutControlItem2.TextVisible = False
        '
        'lgFilterStatus
        '
        Me.lgFilterStatus.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgFilterStatus.AppearanceGroup.Options.UseFont = True
        Me.lgFilterStatus.AppearanceGroup.Options.UseTextOptions = True
        Me.lgFilterStatus.AppearanceGroup.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lgFilterStatus.CustomizationFormText = "Status Filter"
        Me.lgFilterStatus.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lgFilterStatus.ExpandButtonVisible = True
        Me.lgFilterStatus.Expanded = False
        Me.lgFilterStatus.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3})
        Me.lgFilterStatus.Location = New System.Drawing.Point(0, 123)
        Me.lgFilterStatus.Name = "lgFilterStatus"
        Me.lgFilterStatus.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.lgFilterStatus.Size = New System.Drawing.Size(240, 30)
        Me.lgFilterStatus.Text = "Status Filter"
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.filterStatus
        Me.LayoutControlItem3.CustomizationFormText = "LayoutControlItem3"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(228, 124)
        Me.LayoutControlItem3.Text = "LayoutControlItem3"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextToControlDistance = 0
        Me.LayoutControlItem3.TextVisible = False
        '
        'lgFilterDealer
        '
        Me.lgFilterDealer.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgFilterDealer.AppearanceGroup.Options.UseFont = True
        Me.lgFilterDealer.AppearanceGroup.Options.UseTextOptions = True
        Me.lgFilterDealer.AppearanceGroup.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lgFilterDealer.CustomizationFormText = "Dealer Filter"
        Me.lgFilterDealer.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lgFilterDealer.ExpandButtonVisible = True
        Me.lgFilterDealer.Expanded = False
        Me.lgFilterDealer.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4})
        Me.lgFilterDealer.Location = New System.Drawing.Point(0, 213)
        Me.lgFilterDealer.Name = "lgFilterDealer"
        Me.lgFilterDealer.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.lgFilterDealer.Size = New System.Drawing.Size(240, 30)
        Me.lgFilterDealer.Text = "Dealer Filter"
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.filterDealer
        Me.LayoutControlItem4.CustomizationFormText = "LayoutControlItem4"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(211, 204)
        Me.LayoutControlItem4.Text = "LayoutControlItem4"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextToControlDistance = 0
        Me.LayoutControlItem4.TextVisible = False
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.CustomizationFormText = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 243)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(240, 68)
        Me.EmptySpaceItem2.Text = "EmptySpaceItem2"
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.LabelControl1
        Me.LayoutControlItem5.CustomizationFormText = "LayoutControlItem5"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(240, 17)
        Me.LayoutControlItem5.Text = "LayoutControlItem5"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextToControlDistance = 0
        Me.LayoutControlItem5.TextVisible = False
        '
        'lgFilterType
        '
        Me.lgFilterType.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgFilterType.AppearanceGroup.Options.UseFont = True
        Me.lgFilterType.AppearanceGroup.Options.UseTextOptions = True
        Me.lgFilterType.AppearanceGroup.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lgFilterType.CustomizationFormText = "Type Filter"
        Me.lgFilterType.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lgFilterType.ExpandButtonVisible = True
        Me.lgFilterType.Expanded = False
        Me.lgFilterType.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem6})
        Me.lgFilterType.Location = New System.Drawing.Point(0, 153)
        Me.lgFilterType.Name = "lgFilterType"
        Me.lgFilterType.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.lgFilterType.Size = New System.Drawing.Size(240, 30)
        Me.lgFilterType.Text = "Type Filter"
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.filterType
        Me.LayoutControlItem6.CustomizationFormText = "LayoutControlItem6"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(211, 124)
        Me.LayoutControlItem6.Text = "LayoutControlItem6"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextToControlDistance = 0
        Me.LayoutControlItem6.TextVisible = False
        '
        'SplitterControl1
        '
        Me.SplitterControl1.Location = New System.Drawing.Point(250, 63)
        Me.SplitterControl1.Name = "SplitterControl1"
        Me.SplitterControl1.Size = New System.Drawing.Size(6, 321)
        Me.SplitterControl1.TabIndex = 18
        Me.SplitterControl1.TabStop = False
        '
        'mnuChangeDate
        '
        Me.mnuChangeDate.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.miDate)})
        Me.mnuChangeDate.Manager = Me.BarManagerBase
        Me.mnuChangeDate.Name = "mnuChangeDate"
        '
        'miDate
        '
        Me.miDate.Edit = Me.rdteDate
        Me.miDate.Id = 47
        Me.miDate.Name = "miDate"
        Me.miDate.Width = 150
        '
        'rdteDate
        '
        Me.rdteDate.AutoHeight = False
        Me.rdteDate.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rdteDate.Name = "rdteDate"
        Me.rdteDate.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'miPreFilterSave
        '
        Me.miPreFilterSave.Caption = "Save Current Filter as Default"
        Me.miPreFilterSave.Id = 47
        Me.miPreFilterSave.Name = "miPreFilterSave"
        '
        'miPreFilterLoad
        '
        Me.miPreFilterLoad.Caption = "Reload Default Filter"
        Me.miPreFilterLoad.Id = 48
        Me.miPreFilterLoad.Name = "miPreFilterLoad"
        '
        'frmJobMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Category = Belnorex.xUi.BaseForm.FormCategory.Monitor
        Me.ClientSize = New System.Drawing.Size(1136, 409)
        Me.Controls.Add(Me.grdJob)
        Me.Controls.Add(Me.SplitterControl1)
        Me.Controls.Add(Me.PanelControl1)
        Me.GridControl = Me.grdJob
        Me.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HeaderTitle = "Job Monitor"
        Me.LoadDataOnOpen = True
        Me.Name = "frmJobMonitor"
        Me.OpenButtonEdit = Me.rbtneOpen
        Me.Text = "Job Monitor"
        Me.Controls.SetChildIndex(Me.PanelControl1, 0)
        Me.Controls.SetChildIndex(Me.SplitterControl1, 0)
        Me.Controls.SetChildIndex(Me.grdJob, 0)
        CType(Me.grdJob, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvJob, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbtneOpen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.filterDealer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lgFilterDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lgFilterDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lgFilterStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lgFilterDealer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lgFilterType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mnuChangeDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdteDate.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdteDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents grdJob As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdvJob As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colClient As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents rbtneOpen As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents filterStatus As Belnorex.BelnorexFilterList
    Friend WithEvents filterDetail As Belnorex.BelnorexFilterDetail
    Friend WithEvents filterDate As Belnorex.BelnorexFilterDate
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lgFilterDate As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lgFilterDetail As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lgFilterStatus As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterControl1 As DevExpress.XtraEditors.SplitterControl
    Friend WithEvents filterDealer As Belnorex.BelnorexEntityTreeList
    Friend WithEvents lgFilterDealer As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents mnuChangeDate As DevExpress.XtraBars.PopupMenu
    Friend WithEvents colTechnician As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDealer As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAddress As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSuburb As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colContact As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPhone As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSLA As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRequiredBy As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCurrentETA As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConfirmed As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents miDate As DevExpress.XtraBars.BarEditItem
    Friend WithEvents rdteDate As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents colCurrentETAComment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents miPreFilterSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents miPreFilterLoad As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents filterType As Belnorex.BelnorexFilterList
    Friend WithEvents lgFilterType As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
End Class
