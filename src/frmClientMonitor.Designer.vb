<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClientMonitor
    Inherits xUi.BaseMonitor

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
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClientMonitor))
        Me.rbtneOpen = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.ClientGrid = New DevExpress.XtraGrid.GridControl()
        Me.ClientGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LayoutViewCard1 = New DevExpress.XtraGrid.Views.Layout.LayoutViewCard()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.tlInterestLevel = New Belnorex.xUi.TreeListPopupEdit()
        Me.tlLeadSource = New Belnorex.xUi.TreeListPopupEdit()
        Me.tlProductGroup = New Belnorex.xUi.TreeListPopupEdit()
        Me.txtReference = New DevExpress.XtraEditors.TextEdit()
        Me.BmsFilterControl1 = New BelnorexFilterDetail()
        Me.TreeListEntity1 = New BelnorexEntityTreeList()
        Me.txtClientNameFilter = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgDealer = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.lgInterestLevels = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciLeadSource = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciProductGroup = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciInterestLevel = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterControl1 = New DevExpress.XtraEditors.SplitterControl()
        Me.dteFollowUpOn = New DevExpress.XtraEditors.DateEdit()
        Me.lciFollowUpOn = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.rbtneOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClientGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClientGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutViewCard1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.tlInterestLevel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tlLeadSource.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tlProductGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReference.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TreeListEntity1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClientNameFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgDealer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lgInterestLevels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLeadSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciProductGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInterestLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteFollowUpOn.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteFollowUpOn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFollowUpOn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rbtneOpen
        '
        Me.rbtneOpen.AutoHeight = False
        EditorButtonImageOptions1.EnableTransparency = False
        Me.rbtneOpen.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.[Default], "Open", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.rbtneOpen.Name = "rbtneOpen"
        Me.rbtneOpen.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'ClientGrid
        '
        Me.ClientGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ClientGrid.Location = New System.Drawing.Point(262, 24)
        Me.ClientGrid.MainView = Me.ClientGridView
        Me.ClientGrid.Name = "ClientGrid"
        Me.ClientGrid.ShowOnlyPredefinedDetails = True
        Me.ClientGrid.Size = New System.Drawing.Size(726, 555)
        Me.ClientGrid.TabIndex = 11
        Me.ClientGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.ClientGridView})
        '
        'ClientGridView
        '
        Me.ClientGridView.Appearance.FocusedRow.BackColor = System.Drawing.Color.Transparent
        Me.ClientGridView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.ClientGridView.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.ClientGridView.Appearance.Row.Options.UseForeColor = True
        Me.ClientGridView.ColumnPanelRowHeight = 2
        Me.ClientGridView.DetailVerticalIndent = 1
        Me.ClientGridView.FixedLineWidth = 3
        Me.ClientGridView.GridControl = Me.ClientGrid
        Me.ClientGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "ID", Nothing, "{0} Clients")})
        Me.ClientGridView.Name = "ClientGridView"
        Me.ClientGridView.OptionsBehavior.AllowPixelScrolling = DevExpress.Utils.DefaultBoolean.[False]
        Me.ClientGridView.OptionsCustomization.AllowRowSizing = True
        Me.ClientGridView.OptionsDetail.EnableMasterViewMode = False
        Me.ClientGridView.OptionsLayout.Columns.StoreAllOptions = True
        Me.ClientGridView.OptionsLayout.LayoutVersion = "5"
        Me.ClientGridView.OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.[False]
        Me.ClientGridView.OptionsMenu.ShowConditionalFormattingItem = True
        Me.ClientGridView.OptionsMenu.ShowFooterItem = True
        Me.ClientGridView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.ClientGridView.OptionsView.ColumnAutoWidth = False
        Me.ClientGridView.OptionsView.ShowAutoFilterRow = True
        Me.ClientGridView.OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowForFocusedRow
        Me.ClientGridView.OptionsView.ShowGroupPanel = False
        Me.ClientGridView.RowSeparatorHeight = 2
        '
        'LayoutViewCard1
        '
        Me.LayoutViewCard1.CustomizationFormText = "LayoutViewCard1"
        Me.LayoutViewCard1.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.LayoutViewCard1.Name = "LayoutViewCard1"
        Me.LayoutViewCard1.OptionsItemText.TextToControlDistance = 5
        Me.LayoutViewCard1.Text = "LayoutViewCard1"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.LayoutControl1)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl2.Location = New System.Drawing.Point(0, 24)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(252, 555)
        Me.PanelControl2.TabIndex = 7
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.dteFollowUpOn)
        Me.LayoutControl1.Controls.Add(Me.tlInterestLevel)
        Me.LayoutControl1.Controls.Add(Me.tlLeadSource)
        Me.LayoutControl1.Controls.Add(Me.tlProductGroup)
        Me.LayoutControl1.Controls.Add(Me.txtReference)
        Me.LayoutControl1.Controls.Add(Me.BmsFilterControl1)
        Me.LayoutControl1.Controls.Add(Me.TreeListEntity1)
        Me.LayoutControl1.Controls.Add(Me.txtClientNameFilter)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(2, 2)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(248, 551)
        Me.LayoutControl1.TabIndex = 15
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'tlInterestLevel
        '
        Me.tlInterestLevel.Location = New System.Drawing.Point(118, 138)
        Me.tlInterestLevel.MenuManager = Me.BarManagerBase
        Me.tlInterestLevel.Name = "tlInterestLevel"
        Me.tlInterestLevel.Properties.AllowParentSelection = False
        Me.tlInterestLevel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.tlInterestLevel.Properties.DataSource = Nothing
        Me.tlInterestLevel.Properties.ImageChild = Nothing
        Me.tlInterestLevel.Properties.ImageCollapsed = Nothing
        Me.tlInterestLevel.Properties.ImageExpanded = Nothing
        Me.tlInterestLevel.Properties.ShowCheckBoxes = True
        Me.tlInterestLevel.Properties.ShowPopupCloseButton = False
        Me.tlInterestLevel.Size = New System.Drawing.Size(116, 20)
        Me.tlInterestLevel.StyleController = Me.LayoutControl1
        Me.tlInterestLevel.TabIndex = 16
        '
        'tlLeadSource
        '
        Me.tlLeadSource.Location = New System.Drawing.Point(118, 162)
        Me.tlLeadSource.MenuManager = Me.BarManagerBase
        Me.tlLeadSource.Name = "tlLeadSource"
        Me.tlLeadSource.Properties.AllowParentSelection = False
        Me.tlLeadSource.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.tlLeadSource.Properties.DataSource = Nothing
        Me.tlLeadSource.Properties.ImageChild = Nothing
        Me.tlLeadSource.Properties.ImageCollapsed = Nothing
        Me.tlLeadSource.Properties.ImageExpanded = Nothing
        Me.tlLeadSource.Properties.ShowCheckBoxes = True
        Me.tlLeadSource.Properties.ShowPopupCloseButton = False
        Me.tlLeadSource.Size = New System.Drawing.Size(116, 20)
        Me.tlLeadSource.StyleController = Me.LayoutControl1
        Me.tlLeadSource.TabIndex = 14
        '
        'tlProductGroup
        '
        Me.tlProductGroup.Location = New System.Drawing.Point(118, 114)
        Me.tlProductGroup.MenuManager = Me.BarManagerBase
        Me.tlProductGroup.Name = "tlProductGroup"
        Me.tlProductGroup.Properties.AllowParentSelection = False
        Me.tlProductGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.tlProductGroup.Properties.DataSource = Nothing
        Me.tlProductGroup.Properties.ImageChild = Nothing
        Me.tlProductGroup.Properties.ImageCollapsed = Nothing
        Me.tlProductGroup.Properties.ImageExpanded = Nothing
        Me.tlProductGroup.Properties.ShowCheckBoxes = True
        Me.tlProductGroup.Properties.ShowPopupCloseButton = False
        Me.tlProductGroup.Size = New System.Drawing.Size(116, 20)
        Me.tlProductGroup.StyleController = Me.LayoutControl1
        Me.tlProductGroup.TabIndex = 13
        '
        'txtReference
        '
        Me.txtReference.Location = New System.Drawing.Point(111, 52)
        Me.txtReference.MenuManager = Me.BarManagerBase
        Me.txtReference.Name = "txtReference"
        Me.txtReference.Size = New System.Drawing.Size(130, 20)
        Me.txtReference.StyleController = Me.LayoutControl1
        Me.txtReference.TabIndex = 12
        '
        'BmsFilterControl1
        '
        Me.BmsFilterControl1.IsReadOnly = False
        Me.BmsFilterControl1.Location = New System.Drawing.Point(2, 222)
        Me.BmsFilterControl1.MinimumSize = New System.Drawing.Size(0, 100)
        Me.BmsFilterControl1.Name = "BmsFilterControl1"
        Me.BmsFilterControl1.Size = New System.Drawing.Size(234, 256)
        Me.BmsFilterControl1.TabIndex = 11
        '
        'TreeListEntity1
        '
        Me.TreeListEntity1.GroupSuffix = "clients"
        Me.TreeListEntity1.IsReadOnly = False
        Me.TreeListEntity1.Location = New System.Drawing.Point(2, 262)
        Me.TreeListEntity1.MinimumSize = New System.Drawing.Size(200, 200)
        Me.TreeListEntity1.Name = "TreeListEntity1"
        Me.TreeListEntity1.OptionsGroup.ShowDealerCategory = True
        Me.TreeListEntity1.OptionsGroup.ShowDealers = True
        Me.TreeListEntity1.OptionsGroup.ShowMy = True
        Me.TreeListEntity1.OptionsGroup.ShowSupervised = False
        Me.TreeListEntity1.OptionsGroup.ShowUserGroups = False
        Me.TreeListEntity1.OptionsGroup.ShowUsers = False
        Me.TreeListEntity1.OptionsUser.AdminGroup = False
        Me.TreeListEntity1.OptionsUser.SalesGroup = True
        Me.TreeListEntity1.OptionsUser.ServiceGroup = False
        Me.TreeListEntity1.ShowCheckBoxes = True
        Me.TreeListEntity1.ShowInactiveDealers = False
        Me.TreeListEntity1.ShowInactiveUsers = False
        Me.TreeListEntity1.ShowReminderCount = False
        Me.TreeListEntity1.ShowRemindersUpUntil = New Date(CType(0, Long))
        Me.TreeListEntity1.Size = New System.Drawing.Size(234, 256)
        Me.TreeListEntity1.TabIndex = 10
        Me.TreeListEntity1.UserMode = BelnorexEntityTreeList.BelnorexEntityTreeListUserMode.Normal
        '
        'txtClientNameFilter
        '
        Me.txtClientNameFilter.Location = New System.Drawing.Point(111, 28)
        Me.txtClientNameFilter.Name = "txtClientNameFilter"
        Me.txtClientNameFilter.Size = New System.Drawing.Size(130, 20)
        Me.txtClientNameFilter.StyleController = Me.LayoutControl1
        Me.txtClientNameFilter.TabIndex = 1
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup2, Me.LayoutControlGroup3, Me.lcgDealer, Me.SplitterItem1, Me.lgInterestLevels})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(248, 551)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlGroup2.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup2.AppearanceGroup.Options.UseTextOptions = True
        Me.LayoutControlGroup2.AppearanceGroup.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LayoutControlGroup2.CustomizationFormText = "Advanced Filter"
        Me.LayoutControlGroup2.ExpandButtonVisible = True
        Me.LayoutControlGroup2.Expanded = False
        Me.LayoutControlGroup2.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 220)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(248, 30)
        Me.LayoutControlGroup2.Text = "Detail Filters"
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.BmsFilterControl1
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(238, 260)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlGroup3.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup3.AppearanceGroup.Options.UseTextOptions = True
        Me.LayoutControlGroup3.AppearanceGroup.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LayoutControlGroup3.CustomizationFormText = "General Filters"
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem5, Me.LayoutControlItem2})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(248, 79)
        Me.LayoutControlGroup3.Text = "General Filter"
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.txtClientNameFilter
        Me.LayoutControlItem5.CustomizationFormText = "Client Name"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(238, 24)
        Me.LayoutControlItem5.Text = "Client Name"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(101, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.txtReference
        Me.LayoutControlItem2.CustomizationFormText = "Reference"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(238, 24)
        Me.LayoutControlItem2.Text = "Reference"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(101, 13)
        '
        'lcgDealer
        '
        Me.lcgDealer.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lcgDealer.AppearanceGroup.Options.UseFont = True
        Me.lcgDealer.AppearanceGroup.Options.UseTextOptions = True
        Me.lcgDealer.AppearanceGroup.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lcgDealer.CustomizationFormText = "House Account Filtering"
        Me.lcgDealer.ExpandButtonVisible = True
        Me.lcgDealer.Expanded = False
        Me.lcgDealer.ExpandOnDoubleClick = True
        Me.lcgDealer.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgDealer.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem9})
        Me.lcgDealer.Location = New System.Drawing.Point(0, 260)
        Me.lcgDealer.Name = "lcgDealer"
        Me.lcgDealer.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.lcgDealer.Size = New System.Drawing.Size(248, 291)
        Me.lcgDealer.Text = "Dealer Filter"
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.TreeListEntity1
        Me.LayoutControlItem9.CustomizationFormText = "LayoutControlItem9"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(238, 260)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.CustomizationFormText = "SplitterItem1"
        Me.SplitterItem1.Location = New System.Drawing.Point(0, 250)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(248, 10)
        '
        'lgInterestLevels
        '
        Me.lgInterestLevels.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lgInterestLevels.AppearanceGroup.Options.UseFont = True
        Me.lgInterestLevels.AppearanceGroup.Options.UseTextOptions = True
        Me.lgInterestLevels.AppearanceGroup.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lgInterestLevels.ExpandButtonVisible = True
        Me.lgInterestLevels.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lgInterestLevels.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciLeadSource, Me.lciProductGroup, Me.lciInterestLevel, Me.lciFollowUpOn})
        Me.lgInterestLevels.Location = New System.Drawing.Point(0, 79)
        Me.lgInterestLevels.Name = "lgInterestLevels"
        Me.lgInterestLevels.Size = New System.Drawing.Size(248, 141)
        Me.lgInterestLevels.Text = "Interest Levels"
        '
        'lciLeadSource
        '
        Me.lciLeadSource.Control = Me.tlLeadSource
        Me.lciLeadSource.Location = New System.Drawing.Point(0, 48)
        Me.lciLeadSource.Name = "lciLeadSource"
        Me.lciLeadSource.Size = New System.Drawing.Size(224, 24)
        Me.lciLeadSource.Text = "Lead Source"
        Me.lciLeadSource.TextSize = New System.Drawing.Size(101, 13)
        '
        'lciProductGroup
        '
        Me.lciProductGroup.Control = Me.tlProductGroup
        Me.lciProductGroup.Location = New System.Drawing.Point(0, 0)
        Me.lciProductGroup.Name = "lciProductGroup"
        Me.lciProductGroup.Size = New System.Drawing.Size(224, 24)
        Me.lciProductGroup.Text = "Product Group"
        Me.lciProductGroup.TextSize = New System.Drawing.Size(101, 13)
        '
        'lciInterestLevel
        '
        Me.lciInterestLevel.Control = Me.tlInterestLevel
        Me.lciInterestLevel.Location = New System.Drawing.Point(0, 24)
        Me.lciInterestLevel.Name = "lciInterestLevel"
        Me.lciInterestLevel.Size = New System.Drawing.Size(224, 24)
        Me.lciInterestLevel.Text = "Interest Level"
        Me.lciInterestLevel.TextSize = New System.Drawing.Size(101, 13)
        '
        'SplitterControl1
        '
        Me.SplitterControl1.Location = New System.Drawing.Point(252, 24)
        Me.SplitterControl1.Name = "SplitterControl1"
        Me.SplitterControl1.Size = New System.Drawing.Size(10, 555)
        Me.SplitterControl1.TabIndex = 12
        Me.SplitterControl1.TabStop = False
        '
        'dteFollowUpOn
        '
        Me.dteFollowUpOn.EditValue = Nothing
        Me.dteFollowUpOn.Location = New System.Drawing.Point(118, 186)
        Me.dteFollowUpOn.MenuManager = Me.BarManagerBase
        Me.dteFollowUpOn.Name = "dteFollowUpOn"
        Me.dteFollowUpOn.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteFollowUpOn.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteFollowUpOn.Properties.DisplayFormat.FormatString = "dd-MM-yy"
        Me.dteFollowUpOn.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dteFollowUpOn.Properties.Mask.EditMask = "dd-MM-yy"
        Me.dteFollowUpOn.Size = New System.Drawing.Size(116, 20)
        Me.dteFollowUpOn.StyleController = Me.LayoutControl1
        Me.dteFollowUpOn.TabIndex = 17
        '
        'lciFollowUpOn
        '
        Me.lciFollowUpOn.Control = Me.dteFollowUpOn
        Me.lciFollowUpOn.Location = New System.Drawing.Point(0, 72)
        Me.lciFollowUpOn.Name = "lciFollowUpOn"
        Me.lciFollowUpOn.Size = New System.Drawing.Size(224, 24)
        Me.lciFollowUpOn.Text = "Follow Up On prior to"
        Me.lciFollowUpOn.TextLocation = DevExpress.Utils.Locations.Left
        Me.lciFollowUpOn.TextSize = New System.Drawing.Size(101, 13)
        '
        'frmClientMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Category = Belnorex.xUi.BaseForm.FormCategory.Client
        Me.ClientSize = New System.Drawing.Size(988, 604)
        Me.Controls.Add(Me.ClientGrid)
        Me.Controls.Add(Me.SplitterControl1)
        Me.Controls.Add(Me.PanelControl2)
        Me.GridControl = Me.ClientGrid
        Me.HeaderColor = System.Drawing.Color.DarkGray
        Me.HeaderTitle = "Client Monitor"
        Me.IconOptions.Icon = CType(resources.GetObject("frmClientMonitor.IconOptions.Icon"), System.Drawing.Icon)
        Me.IconPNG = CType(resources.GetObject("$this.IconPNG"), System.Drawing.Image)
        Me.LoadDataOnOpen = True
        Me.Name = "frmClientMonitor"
        Me.OpenButtonEdit = Me.rbtneOpen
        Me.Text = "Client Monitor"
        Me.Controls.SetChildIndex(Me.PanelControl2, 0)
        Me.Controls.SetChildIndex(Me.SplitterControl1, 0)
        Me.Controls.SetChildIndex(Me.ClientGrid, 0)
        CType(Me.rbtneOpen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClientGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClientGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutViewCard1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.tlInterestLevel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tlLeadSource.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tlProductGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReference.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TreeListEntity1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClientNameFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgDealer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lgInterestLevels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciLeadSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciProductGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInterestLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteFollowUpOn.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteFollowUpOn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFollowUpOn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ClientGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents ClientGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutViewCard1 As DevExpress.XtraGrid.Views.Layout.LayoutViewCard
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtClientNameFilter As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TreeListEntity1 As BelnorexEntityTreeList
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterControl1 As DevExpress.XtraEditors.SplitterControl
    Friend WithEvents BmsFilterControl1 As BelnorexFilterDetail
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcgDealer As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents rbtneOpen As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents txtReference As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents tlProductGroup As xUi.TreeListPopupEdit
    Friend WithEvents lciProductGroup As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents tlLeadSource As xUi.TreeListPopupEdit
    Friend WithEvents lciLeadSource As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lgInterestLevels As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents tlInterestLevel As xUi.TreeListPopupEdit
    Friend WithEvents lciInterestLevel As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents dteFollowUpOn As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lciFollowUpOn As DevExpress.XtraLayout.LayoutControlItem
End Class
