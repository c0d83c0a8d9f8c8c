<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNoteActivity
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
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNoteActivity))
        Me.LayoutViewCard1 = New DevExpress.XtraGrid.Views.Layout.LayoutViewCard()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl()
        Me.cboQuarterYear = New DevExpress.XtraEditors.DateEdit()
        Me.rdoSelectedQuarter = New DevExpress.XtraEditors.RadioGroup()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboMonth = New DevExpress.XtraEditors.DateEdit()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.lblFinancialYearEnd = New DevExpress.XtraEditors.LabelControl()
        Me.cboFinancialYear = New DevExpress.XtraEditors.DateEdit()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.dteStartDate = New DevExpress.XtraEditors.DateEdit()
        Me.dteEndDate = New DevExpress.XtraEditors.DateEdit()
        Me.cboCalendarYear = New DevExpress.XtraEditors.DateEdit()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.xtpUsers = New DevExpress.XtraTab.XtraTabPage()
        Me.TreeListEntity1 = New BelnorexEntityTreeList()
        Me.xtpDealers = New DevExpress.XtraTab.XtraTabPage()
        Me.TreeListEntity2 = New BelnorexEntityTreeList()
        Me.txtClientNameFilter = New DevExpress.XtraEditors.TextEdit()
        Me.cboDateFilter = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCalendar = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCustom = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFinancial = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciMonth = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciQuarter = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterControl1 = New DevExpress.XtraEditors.SplitterControl()
        Me.grdNote = New DevExpress.XtraGrid.GridControl()
        Me.grdvNote = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colNoteDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colClient = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDealer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPerson = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNote = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colReminderOn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colReminderFor = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colReminderNote = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colReminderDone = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.rbtneOpen = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        CType(Me.LayoutViewCard1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.cboQuarterYear.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboQuarterYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdoSelectedQuarter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMonth.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMonth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.cboFinancialYear.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFinancialYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.dteStartDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteStartDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteEndDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteEndDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCalendarYear.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCalendarYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.xtpUsers.SuspendLayout()
        CType(Me.TreeListEntity1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpDealers.SuspendLayout()
        CType(Me.TreeListEntity2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClientNameFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDateFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCalendar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCustom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFinancial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciQuarter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdNote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvNote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbtneOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.PanelControl2.Location = New System.Drawing.Point(0, 68)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(225, 682)
        Me.PanelControl2.TabIndex = 8
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.TextEdit1)
        Me.LayoutControl1.Controls.Add(Me.PanelControl5)
        Me.LayoutControl1.Controls.Add(Me.cboMonth)
        Me.LayoutControl1.Controls.Add(Me.PanelControl4)
        Me.LayoutControl1.Controls.Add(Me.PanelControl3)
        Me.LayoutControl1.Controls.Add(Me.cboCalendarYear)
        Me.LayoutControl1.Controls.Add(Me.XtraTabControl1)
        Me.LayoutControl1.Controls.Add(Me.txtClientNameFilter)
        Me.LayoutControl1.Controls.Add(Me.cboDateFilter)
        Me.LayoutControl1.Controls.Add(Me.LabelControl4)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(2, 2)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(221, 678)
        Me.LayoutControl1.TabIndex = 40
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'TextEdit1
        '
        Me.TextEdit1.Location = New System.Drawing.Point(76, 56)
        Me.TextEdit1.MenuManager = Me.BarManagerBase
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit1.StyleController = Me.LayoutControl1
        Me.TextEdit1.TabIndex = 43
        '
        'PanelControl5
        '
        Me.PanelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl5.Controls.Add(Me.cboQuarterYear)
        Me.PanelControl5.Controls.Add(Me.rdoSelectedQuarter)
        Me.PanelControl5.Controls.Add(Me.Label2)
        Me.PanelControl5.Location = New System.Drawing.Point(5, 221)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(211, 45)
        Me.PanelControl5.TabIndex = 42
        '
        'cboQuarterYear
        '
        Me.cboQuarterYear.EditValue = Nothing
        Me.cboQuarterYear.Location = New System.Drawing.Point(4, 21)
        Me.cboQuarterYear.MenuManager = Me.BarManagerBase
        Me.cboQuarterYear.Name = "cboQuarterYear"
        Me.cboQuarterYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboQuarterYear.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.cboQuarterYear.Properties.CalendarView = DevExpress.XtraEditors.Repository.CalendarView.Vista
        Me.cboQuarterYear.Properties.DisplayFormat.FormatString = "yyyy"
        Me.cboQuarterYear.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.cboQuarterYear.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboQuarterYear.Properties.VistaCalendarInitialViewStyle = DevExpress.XtraEditors.VistaCalendarInitialViewStyle.YearsGroupView
        Me.cboQuarterYear.Properties.VistaCalendarViewStyle = DevExpress.XtraEditors.VistaCalendarViewStyle.YearsGroupView
        Me.cboQuarterYear.Properties.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cboQuarterYear.Size = New System.Drawing.Size(58, 20)
        Me.cboQuarterYear.TabIndex = 42
        '
        'rdoSelectedQuarter
        '
        Me.rdoSelectedQuarter.Location = New System.Drawing.Point(69, 3)
        Me.rdoSelectedQuarter.Name = "rdoSelectedQuarter"
        Me.rdoSelectedQuarter.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdoSelectedQuarter.Properties.Appearance.Options.UseBackColor = True
        Me.rdoSelectedQuarter.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdoSelectedQuarter.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "First"), New DevExpress.XtraEditors.Controls.RadioGroupItem(2, "Second"), New DevExpress.XtraEditors.Controls.RadioGroupItem(3, "Third"), New DevExpress.XtraEditors.Controls.RadioGroupItem(4, "Forth")})
        Me.rdoSelectedQuarter.Size = New System.Drawing.Size(137, 43)
        Me.rdoSelectedQuarter.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(0, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Year"
        '
        'cboMonth
        '
        Me.cboMonth.EditValue = ""
        Me.cboMonth.Location = New System.Drawing.Point(76, 104)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboMonth.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.cboMonth.Properties.CalendarView = DevExpress.XtraEditors.Repository.CalendarView.Vista
        Me.cboMonth.Properties.DisplayFormat.FormatString = "MMMM yyyy"
        Me.cboMonth.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.cboMonth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboMonth.Properties.VistaCalendarInitialViewStyle = DevExpress.XtraEditors.VistaCalendarInitialViewStyle.YearView
        Me.cboMonth.Properties.VistaCalendarViewStyle = CType((DevExpress.XtraEditors.VistaCalendarViewStyle.YearView Or DevExpress.XtraEditors.VistaCalendarViewStyle.YearsGroupView), DevExpress.XtraEditors.VistaCalendarViewStyle)
        Me.cboMonth.Properties.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cboMonth.Size = New System.Drawing.Size(140, 20)
        Me.cboMonth.StyleController = Me.LayoutControl1
        Me.cboMonth.TabIndex = 30
        '
        'PanelControl4
        '
        Me.PanelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl4.Controls.Add(Me.lblFinancialYearEnd)
        Me.PanelControl4.Controls.Add(Me.cboFinancialYear)
        Me.PanelControl4.Location = New System.Drawing.Point(5, 195)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(211, 22)
        Me.PanelControl4.TabIndex = 41
        '
        'lblFinancialYearEnd
        '
        Me.lblFinancialYearEnd.Location = New System.Drawing.Point(153, 4)
        Me.lblFinancialYearEnd.Name = "lblFinancialYearEnd"
        Me.lblFinancialYearEnd.Size = New System.Drawing.Size(31, 13)
        Me.lblFinancialYearEnd.TabIndex = 1
        Me.lblFinancialYearEnd.Text = "/ 2010"
        '
        'cboFinancialYear
        '
        Me.cboFinancialYear.EditValue = Nothing
        Me.cboFinancialYear.Location = New System.Drawing.Point(72, 1)
        Me.cboFinancialYear.MenuManager = Me.BarManagerBase
        Me.cboFinancialYear.Name = "cboFinancialYear"
        Me.cboFinancialYear.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.cboFinancialYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFinancialYear.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.cboFinancialYear.Properties.CalendarView = DevExpress.XtraEditors.Repository.CalendarView.Vista
        Me.cboFinancialYear.Properties.DisplayFormat.FormatString = "yyyy"
        Me.cboFinancialYear.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.cboFinancialYear.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboFinancialYear.Properties.VistaCalendarInitialViewStyle = DevExpress.XtraEditors.VistaCalendarInitialViewStyle.YearsGroupView
        Me.cboFinancialYear.Properties.VistaCalendarViewStyle = DevExpress.XtraEditors.VistaCalendarViewStyle.YearsGroupView
        Me.cboFinancialYear.Properties.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cboFinancialYear.Size = New System.Drawing.Size(77, 20)
        Me.cboFinancialYear.TabIndex = 0
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.LabelControl8)
        Me.PanelControl3.Controls.Add(Me.LabelControl7)
        Me.PanelControl3.Controls.Add(Me.dteStartDate)
        Me.PanelControl3.Controls.Add(Me.dteEndDate)
        Me.PanelControl3.Location = New System.Drawing.Point(5, 152)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(211, 39)
        Me.PanelControl3.TabIndex = 40
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(110, 1)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl8.TabIndex = 35
        Me.LabelControl8.Text = "End Date" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(6, 1)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl7.TabIndex = 34
        Me.LabelControl7.Text = "Start Date"
        '
        'dteStartDate
        '
        Me.dteStartDate.EditValue = Nothing
        Me.dteStartDate.Location = New System.Drawing.Point(5, 17)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteStartDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dteStartDate.Size = New System.Drawing.Size(95, 20)
        Me.dteStartDate.TabIndex = 32
        '
        'dteEndDate
        '
        Me.dteEndDate.EditValue = Nothing
        Me.dteEndDate.Location = New System.Drawing.Point(109, 17)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteEndDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dteEndDate.Size = New System.Drawing.Size(95, 20)
        Me.dteEndDate.TabIndex = 33
        '
        'cboCalendarYear
        '
        Me.cboCalendarYear.EditValue = Nothing
        Me.cboCalendarYear.Location = New System.Drawing.Point(76, 128)
        Me.cboCalendarYear.MenuManager = Me.BarManagerBase
        Me.cboCalendarYear.Name = "cboCalendarYear"
        Me.cboCalendarYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCalendarYear.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.cboCalendarYear.Properties.CalendarView = DevExpress.XtraEditors.Repository.CalendarView.Vista
        Me.cboCalendarYear.Properties.DisplayFormat.FormatString = "yyyy"
        Me.cboCalendarYear.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.cboCalendarYear.Properties.EditFormat.FormatString = "yyyy"
        Me.cboCalendarYear.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.cboCalendarYear.Properties.Mask.EditMask = "yyyy"
        Me.cboCalendarYear.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboCalendarYear.Properties.VistaCalendarInitialViewStyle = DevExpress.XtraEditors.VistaCalendarInitialViewStyle.YearsGroupView
        Me.cboCalendarYear.Properties.VistaCalendarViewStyle = DevExpress.XtraEditors.VistaCalendarViewStyle.YearsGroupView
        Me.cboCalendarYear.Properties.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cboCalendarYear.Size = New System.Drawing.Size(140, 20)
        Me.cboCalendarYear.StyleController = Me.LayoutControl1
        Me.cboCalendarYear.TabIndex = 0
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(5, 270)
        Me.XtraTabControl1.MinimumSize = New System.Drawing.Size(200, 220)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.xtpUsers
        Me.XtraTabControl1.Size = New System.Drawing.Size(211, 403)
        Me.XtraTabControl1.TabIndex = 39
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpUsers, Me.xtpDealers})
        '
        'xtpUsers
        '
        Me.xtpUsers.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.xtpUsers.Controls.Add(Me.TreeListEntity1)
        Me.xtpUsers.Name = "xtpUsers"
        Me.xtpUsers.Size = New System.Drawing.Size(205, 375)
        Me.xtpUsers.Text = "Users"
        '
        'TreeListEntity1
        '
        Me.TreeListEntity1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeListEntity1.GroupSuffix = "Notes"
        Me.TreeListEntity1.IsReadOnly = False
        Me.TreeListEntity1.Location = New System.Drawing.Point(0, 0)
        Me.TreeListEntity1.MinimumSize = New System.Drawing.Size(200, 200)
        Me.TreeListEntity1.Name = "TreeListEntity1"
        Me.TreeListEntity1.OptionsGroup.ShowDealerCategory = True
        Me.TreeListEntity1.OptionsGroup.ShowDealers = True
        Me.TreeListEntity1.OptionsGroup.ShowMy = True
        Me.TreeListEntity1.OptionsGroup.ShowSupervised = True
        Me.TreeListEntity1.OptionsGroup.ShowUserGroups = False
        Me.TreeListEntity1.OptionsGroup.ShowUsers = True
        Me.TreeListEntity1.OptionsUser.AdminGroup = False
        Me.TreeListEntity1.OptionsUser.SalesGroup = True
        Me.TreeListEntity1.OptionsUser.ServiceGroup = False
        Me.TreeListEntity1.ShowCheckBoxes = True
        Me.TreeListEntity1.ShowInactiveDealers = False
        Me.TreeListEntity1.ShowInactiveUsers = False
        Me.TreeListEntity1.ShowReminderCount = False
        Me.TreeListEntity1.ShowRemindersUpUntil = New Date(0L)
        Me.TreeListEntity1.Size = New System.Drawing.Size(205, 375)
        Me.TreeListEntity1.TabIndex = 38
        Me.TreeListEntity1.UserMode = BelnorexEntityTreeList.BelnorexEntityTreeListUserMode.Sales
        '
        'xtpDealers
        '
        Me.xtpDealers.Controls.Add(Me.TreeListEntity2)
        Me.xtpDealers.Name = "xtpDealers"
        Me.xtpDealers.Size = New System.Drawing.Size(205, 375)
        Me.xtpDealers.Text = "Dealers"
        '
        'TreeListEntity2
        '
        Me.TreeListEntity2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeListEntity2.GroupSuffix = "Notes"
        Me.TreeListEntity2.IsReadOnly = False
        Me.TreeListEntity2.Location = New System.Drawing.Point(0, 0)
        Me.TreeListEntity2.Name = "TreeListEntity2"
        Me.TreeListEntity2.OptionsGroup.ShowDealerCategory = True
        Me.TreeListEntity2.OptionsGroup.ShowDealers = True
        Me.TreeListEntity2.OptionsGroup.ShowMy = True
        Me.TreeListEntity2.OptionsGroup.ShowSupervised = False
        Me.TreeListEntity2.OptionsGroup.ShowUserGroups = False
        Me.TreeListEntity2.OptionsGroup.ShowUsers = False
        Me.TreeListEntity2.OptionsUser.AdminGroup = False
        Me.TreeListEntity2.OptionsUser.SalesGroup = True
        Me.TreeListEntity2.OptionsUser.ServiceGroup = False
        Me.TreeListEntity2.ShowCheckBoxes = True
        Me.TreeListEntity2.ShowInactiveDealers = False
        Me.TreeListEntity2.ShowInactiveUsers = False
        Me.TreeListEntity2.ShowReminderCount = False
        Me.TreeListEntity2.ShowRemindersUpUntil = New Date(0L)
        Me.TreeListEntity2.Size = New System.Drawing.Size(205, 375)
        Me.TreeListEntity2.TabIndex = 39
        Me.TreeListEntity2.UserMode = BelnorexEntityTreeList.BelnorexEntityTreeListUserMode.Sales
        '
        'txtClientNameFilter
        '
        Me.txtClientNameFilter.Location = New System.Drawing.Point(76, 32)
        Me.txtClientNameFilter.Name = "txtClientNameFilter"
        Me.txtClientNameFilter.Size = New System.Drawing.Size(140, 20)
        Me.txtClientNameFilter.StyleController = Me.LayoutControl1
        Me.txtClientNameFilter.TabIndex = 25
        '
        'cboDateFilter
        '
        Me.cboDateFilter.EditValue = "Monthly"
        Me.cboDateFilter.Location = New System.Drawing.Point(76, 80)
        Me.cboDateFilter.Name = "cboDateFilter"
        Me.cboDateFilter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDateFilter.Properties.Items.AddRange(New Object() {"Monthly", "Quarterly", "Financial Year", "Calender Year", "Custom", "Show All"})
        Me.cboDateFilter.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboDateFilter.Size = New System.Drawing.Size(140, 20)
        Me.cboDateFilter.StyleController = Me.LayoutControl1
        Me.cboDateFilter.TabIndex = 31
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Location = New System.Drawing.Point(5, 5)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(106, 23)
        Me.LabelControl4.StyleController = Me.LayoutControl1
        Me.LabelControl4.TabIndex = 4
        Me.LabelControl4.Text = "Filter Criteria"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem3, Me.LayoutControlItem5, Me.LayoutControlItem9, Me.lciCalendar, Me.lciCustom, Me.lciFinancial, Me.lciMonth, Me.lciQuarter, Me.LayoutControlItem2})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(221, 678)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.LabelControl4
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(215, 27)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.txtClientNameFilter
        Me.LayoutControlItem3.CustomizationFormText = "Client"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 27)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(215, 24)
        Me.LayoutControlItem3.Text = "Client"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(68, 13)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.cboDateFilter
        Me.LayoutControlItem5.CustomizationFormText = "Date"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 75)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(215, 24)
        Me.LayoutControlItem5.Text = "Date Filter"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(68, 13)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.XtraTabControl1
        Me.LayoutControlItem9.CustomizationFormText = "LayoutControlItem9"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 265)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(215, 407)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'lciCalendar
        '
        Me.lciCalendar.Control = Me.cboCalendarYear
        Me.lciCalendar.CustomizationFormText = "Calendar Year"
        Me.lciCalendar.Location = New System.Drawing.Point(0, 123)
        Me.lciCalendar.Name = "lciCalendar"
        Me.lciCalendar.ShowInCustomizationForm = False
        Me.lciCalendar.Size = New System.Drawing.Size(215, 24)
        Me.lciCalendar.Text = "Calendar Year"
        Me.lciCalendar.TextSize = New System.Drawing.Size(68, 13)
        Me.lciCalendar.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'lciCustom
        '
        Me.lciCustom.Control = Me.PanelControl3
        Me.lciCustom.CustomizationFormText = "lciCustom"
        Me.lciCustom.Location = New System.Drawing.Point(0, 147)
        Me.lciCustom.MaxSize = New System.Drawing.Size(0, 43)
        Me.lciCustom.MinSize = New System.Drawing.Size(104, 43)
        Me.lciCustom.Name = "lciCustom"
        Me.lciCustom.ShowInCustomizationForm = False
        Me.lciCustom.Size = New System.Drawing.Size(215, 43)
        Me.lciCustom.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciCustom.TextSize = New System.Drawing.Size(0, 0)
        Me.lciCustom.TextVisible = False
        Me.lciCustom.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'lciFinancial
        '
        Me.lciFinancial.Control = Me.PanelControl4
        Me.lciFinancial.CustomizationFormText = "lciFinancial"
        Me.lciFinancial.Location = New System.Drawing.Point(0, 190)
        Me.lciFinancial.MaxSize = New System.Drawing.Size(0, 26)
        Me.lciFinancial.MinSize = New System.Drawing.Size(104, 26)
        Me.lciFinancial.Name = "lciFinancial"
        Me.lciFinancial.ShowInCustomizationForm = False
        Me.lciFinancial.Size = New System.Drawing.Size(215, 26)
        Me.lciFinancial.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciFinancial.TextSize = New System.Drawing.Size(0, 0)
        Me.lciFinancial.TextVisible = False
        Me.lciFinancial.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'lciMonth
        '
        Me.lciMonth.Control = Me.cboMonth
        Me.lciMonth.CustomizationFormText = "Month"
        Me.lciMonth.Location = New System.Drawing.Point(0, 99)
        Me.lciMonth.Name = "lciMonth"
        Me.lciMonth.ShowInCustomizationForm = False
        Me.lciMonth.Size = New System.Drawing.Size(215, 24)
        Me.lciMonth.Text = "Month"
        Me.lciMonth.TextSize = New System.Drawing.Size(68, 13)
        '
        'lciQuarter
        '
        Me.lciQuarter.Control = Me.PanelControl5
        Me.lciQuarter.CustomizationFormText = "lciQuarter"
        Me.lciQuarter.Location = New System.Drawing.Point(0, 216)
        Me.lciQuarter.MaxSize = New System.Drawing.Size(0, 49)
        Me.lciQuarter.MinSize = New System.Drawing.Size(104, 49)
        Me.lciQuarter.Name = "lciQuarter"
        Me.lciQuarter.ShowInCustomizationForm = False
        Me.lciQuarter.Size = New System.Drawing.Size(215, 49)
        Me.lciQuarter.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciQuarter.TextSize = New System.Drawing.Size(0, 0)
        Me.lciQuarter.TextVisible = False
        Me.lciQuarter.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.TextEdit1
        Me.LayoutControlItem2.CustomizationFormText = "Note contains"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 51)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(215, 24)
        Me.LayoutControlItem2.Text = "Note contains"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(68, 13)
        '
        'SplitterControl1
        '
        Me.SplitterControl1.Location = New System.Drawing.Point(225, 68)
        Me.SplitterControl1.Name = "SplitterControl1"
        Me.SplitterControl1.Size = New System.Drawing.Size(5, 682)
        Me.SplitterControl1.TabIndex = 10
        Me.SplitterControl1.TabStop = False
        '
        'grdNote
        '
        Me.grdNote.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdNote.Location = New System.Drawing.Point(230, 68)
        Me.grdNote.MainView = Me.grdvNote
        Me.grdNote.MenuManager = Me.BarManagerBase
        Me.grdNote.Name = "grdNote"
        Me.grdNote.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.rbtneOpen})
        Me.grdNote.Size = New System.Drawing.Size(721, 682)
        Me.grdNote.TabIndex = 16
        Me.grdNote.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvNote})
        '
        'grdvNote
        '
        Me.grdvNote.Appearance.FocusedRow.BackColor = System.Drawing.Color.Transparent
        Me.grdvNote.Appearance.FocusedRow.Options.UseBackColor = True
        Me.grdvNote.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colNoteDate, Me.colClient, Me.colDealer, Me.colPerson, Me.colNote, Me.colReminderOn, Me.colReminderFor, Me.colReminderNote, Me.colReminderDone})
        Me.grdvNote.GridControl = Me.grdNote
        Me.grdvNote.Name = "grdvNote"
        Me.grdvNote.OptionsBehavior.AllowPixelScrolling = DevExpress.Utils.DefaultBoolean.[True]
        Me.grdvNote.OptionsDetail.EnableMasterViewMode = False
        Me.grdvNote.OptionsLayout.Columns.StoreAllOptions = True
        Me.grdvNote.OptionsLayout.LayoutVersion = "5"
        Me.grdvNote.OptionsView.ColumnAutoWidth = False
        Me.grdvNote.OptionsView.ShowAutoFilterRow = True
        Me.grdvNote.OptionsView.ShowGroupPanel = False
        '
        'colNoteDate
        '
        Me.colNoteDate.Caption = "Note Date"
        Me.colNoteDate.DisplayFormat.FormatString = "g"
        Me.colNoteDate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colNoteDate.Name = "colNoteDate"
        Me.colNoteDate.OptionsColumn.AllowFocus = False
        Me.colNoteDate.Visible = True
        Me.colNoteDate.VisibleIndex = 0
        Me.colNoteDate.Width = 80
        '
        'colClient
        '
        Me.colClient.Caption = "Title"
        Me.colClient.Name = "colClient"
        Me.colClient.OptionsColumn.AllowFocus = False
        Me.colClient.Visible = True
        Me.colClient.VisibleIndex = 1
        Me.colClient.Width = 147
        '
        'colDealer
        '
        Me.colDealer.Caption = "Dealer"
        Me.colDealer.Name = "colDealer"
        Me.colDealer.OptionsColumn.AllowFocus = False
        Me.colDealer.Width = 71
        '
        'colPerson
        '
        Me.colPerson.Caption = "Person"
        Me.colPerson.Name = "colPerson"
        Me.colPerson.OptionsColumn.AllowFocus = False
        Me.colPerson.Visible = True
        Me.colPerson.VisibleIndex = 2
        Me.colPerson.Width = 67
        '
        'colNote
        '
        Me.colNote.Caption = "Note"
        Me.colNote.Name = "colNote"
        Me.colNote.OptionsColumn.AllowFocus = False
        Me.colNote.Visible = True
        Me.colNote.VisibleIndex = 3
        Me.colNote.Width = 67
        '
        'colReminderOn
        '
        Me.colReminderOn.Caption = "Reminder On"
        Me.colReminderOn.Name = "colReminderOn"
        Me.colReminderOn.OptionsColumn.AllowFocus = False
        Me.colReminderOn.Visible = True
        Me.colReminderOn.VisibleIndex = 4
        Me.colReminderOn.Width = 67
        '
        'colReminderFor
        '
        Me.colReminderFor.Caption = "Reminder For"
        Me.colReminderFor.Name = "colReminderFor"
        Me.colReminderFor.OptionsColumn.AllowFocus = False
        Me.colReminderFor.Visible = True
        Me.colReminderFor.VisibleIndex = 5
        Me.colReminderFor.Width = 67
        '
        'colReminderNote
        '
        Me.colReminderNote.Caption = "Reminder Note"
        Me.colReminderNote.Name = "colReminderNote"
        Me.colReminderNote.OptionsColumn.AllowFocus = False
        Me.colReminderNote.Visible = True
        Me.colReminderNote.VisibleIndex = 6
        Me.colReminderNote.Width = 102
        '
        'colReminderDone
        '
        Me.colReminderDone.Caption = "Done?"
        Me.colReminderDone.Name = "colReminderDone"
        Me.colReminderDone.OptionsColumn.AllowFocus = False
        Me.colReminderDone.OptionsColumn.FixedWidth = True
        Me.colReminderDone.Visible = True
        Me.colReminderDone.VisibleIndex = 7
        Me.colReminderDone.Width = 46
        '
        'rbtneOpen
        '
        Me.rbtneOpen.AutoHeight = False
        Me.rbtneOpen.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Open", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.rbtneOpen.Name = "rbtneOpen"
        Me.rbtneOpen.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'frmNoteActivity
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(951, 776)
        Me.Controls.Add(Me.grdNote)
        Me.Controls.Add(Me.SplitterControl1)
        Me.Controls.Add(Me.PanelControl2)
        Me.GridControl = Me.grdNote
        Me.HeaderTitle = "Note Activity"
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IconPNG = CType(resources.GetObject("$this.IconPNG"), System.Drawing.Image)
        Me.LoadDataOnOpen = True
        Me.Name = "frmNoteActivity"
        Me.Text = "NoteActivity"
        Me.Controls.SetChildIndex(Me.PanelControl2, 0)
        Me.Controls.SetChildIndex(Me.SplitterControl1, 0)
        Me.Controls.SetChildIndex(Me.grdNote, 0)
        CType(Me.LayoutViewCard1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        Me.PanelControl5.PerformLayout()
        CType(Me.cboQuarterYear.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboQuarterYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdoSelectedQuarter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMonth.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMonth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        Me.PanelControl4.PerformLayout()
        CType(Me.cboFinancialYear.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFinancialYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.dteStartDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteStartDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteEndDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteEndDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCalendarYear.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCalendarYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.xtpUsers.ResumeLayout(False)
        CType(Me.TreeListEntity1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpDealers.ResumeLayout(False)
        CType(Me.TreeListEntity2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClientNameFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDateFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCalendar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCustom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFinancial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciQuarter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdNote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvNote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbtneOpen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LayoutViewCard1 As DevExpress.XtraGrid.Views.Layout.LayoutViewCard
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtClientNameFilter As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cboMonth As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dteEndDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dteStartDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cboDateFilter As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents rdoSelectedQuarter As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TreeListEntity1 As BelnorexEntityTreeList
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents xtpUsers As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents xtpDealers As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TreeListEntity2 As BelnorexEntityTreeList
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterControl1 As DevExpress.XtraEditors.SplitterControl
    Friend WithEvents lblFinancialYearEnd As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboFinancialYear As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cboCalendarYear As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cboQuarterYear As DevExpress.XtraEditors.DateEdit
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lciCalendar As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCustom As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciFinancial As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lciMonth As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciQuarter As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents grdNote As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdvNote As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents rbtneOpen As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents colNoteDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colClient As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDealer As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPerson As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNote As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colReminderOn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colReminderFor As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colReminderNote As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colReminderDone As DevExpress.XtraGrid.Columns.GridColumn
End Class
