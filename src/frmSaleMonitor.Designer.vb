<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSaleMonitor
    Inherits Belnorex.xUi.BaseMonitor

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSaleMonitor))
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions4 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions5 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.rbtneOpen = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.LayoutViewCard1 = New DevExpress.XtraGrid.Views.Layout.LayoutViewCard()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.txtReferenceNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtServiceNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtClient = New DevExpress.XtraEditors.TextEdit()
        Me.DropDownButton1 = New DevExpress.XtraEditors.DropDownButton()
        Me.filterDetail = New Belnorex.BelnorexFilterControl()
        Me.filterStatus = New Belnorex.BelnorexFilterList()
        Me.filterCategory = New Belnorex.BelnorexFilterList()
        Me.filterDate = New Belnorex.BelnorexFilterDate()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.xtpUsers = New DevExpress.XtraTab.XtraTabPage()
        Me.filterUser = New Belnorex.BelnorexEntityTreeList()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.luFilterPerson = New DevExpress.XtraEditors.LookUpEdit()
        Me.xtpDealers = New DevExpress.XtraTab.XtraTabPage()
        Me.filterDealer = New Belnorex.BelnorexEntityTreeList()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.filterVendor = New Belnorex.BelnorexFilterList()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lgFilterGeneral = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lgFilterStatus = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lgFilterType = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lgFilterUser = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lgFilterDetail = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.gcSale = New DevExpress.XtraGrid.GridControl()
        Me.gvSale = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.tgMain = New DevExpress.XtraTab.XtraTabControl()
        Me.tabGrid = New DevExpress.XtraTab.XtraTabPage()
        Me.tabPivot = New DevExpress.XtraTab.XtraTabPage()
        Me.gvPivot = New Belnorex.BelnorexPivotGrid()
        CType(Me.BarManagerBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbtneOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutViewCard1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.txtReferenceNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtServiceNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClient.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.xtpUsers.SuspendLayout()
        CType(Me.filterUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.luFilterPerson.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpDealers.SuspendLayout()
        CType(Me.filterDealer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lgFilterGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lgFilterStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lgFilterType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lgFilterUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lgFilterDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcSale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvSale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.tgMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tgMain.SuspendLayout()
        Me.tabGrid.SuspendLayout()
        Me.tabPivot.SuspendLayout()
        Me.SuspendLayout()
        '
        'barMainBase
        '
        Me.barMainBase.OptionsBar.AllowQuickCustomization = False
        Me.barMainBase.OptionsBar.DisableClose = True
        Me.barMainBase.OptionsBar.DisableCustomization = True
        Me.barMainBase.OptionsBar.DrawDragBorder = False
        Me.barMainBase.OptionsBar.UseWholeRow = True
        '
        'barStatusBase
        '
        Me.barStatusBase.OptionsBar.AllowQuickCustomization = False
        Me.barStatusBase.OptionsBar.DrawDragBorder = False
        Me.barStatusBase.OptionsBar.UseWholeRow = True
        '
        'RefreshButton
        '
        Me.RefreshButton.ImageOptions.SvgImage = CType(resources.GetObject("RefreshButton.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        '
        'rbtneOpen
        '
        Me.rbtneOpen.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Open", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.rbtneOpen.Name = "rbtneOpen"
        Me.rbtneOpen.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'LayoutViewCard1
        '
        Me.LayoutViewCard1.CustomizationFormText = "LayoutViewCard1"
        Me.LayoutViewCard1.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.LayoutViewCard1.Name = "LayoutViewCard1"
        Me.LayoutViewCard1.OptionsItemText.TextToControlDistance = 5
        Me.LayoutViewCard1.Text = "LayoutViewCard1"
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.txtReferenceNumber)
        Me.LayoutControl1.Controls.Add(Me.txtServiceNumber)
        Me.LayoutControl1.Controls.Add(Me.txtClient)
        Me.LayoutControl1.Controls.Add(Me.DropDownButton1)
        Me.LayoutControl1.Controls.Add(Me.filterDetail)
        Me.LayoutControl1.Controls.Add(Me.filterStatus)
        Me.LayoutControl1.Controls.Add(Me.filterCategory)
        Me.LayoutControl1.Controls.Add(Me.filterDate)
        Me.LayoutControl1.Controls.Add(Me.XtraTabControl1)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.MinimumSize = New System.Drawing.Size(150, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(220, 1069)
        Me.LayoutControl1.TabIndex = 40
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'txtReferenceNumber
        '
        Me.txtReferenceNumber.Location = New System.Drawing.Point(71, 79)
        Me.txtReferenceNumber.MenuManager = Me.BarManagerBase
        Me.txtReferenceNumber.Name = "txtReferenceNumber"
        Me.txtReferenceNumber.Size = New System.Drawing.Size(142, 20)
        Me.txtReferenceNumber.StyleController = Me.LayoutControl1
        Me.txtReferenceNumber.TabIndex = 51
        Me.txtReferenceNumber.ToolTip = "Will search the Reference, Order, Maxim, TRN and PON reference fields of a sale. " &
    "Will also search Vendor and Task values for the Reference."
        '
        'txtServiceNumber
        '
        Me.txtServiceNumber.Location = New System.Drawing.Point(71, 55)
        Me.txtServiceNumber.MenuManager = Me.BarManagerBase
        Me.txtServiceNumber.Name = "txtServiceNumber"
        Me.txtServiceNumber.Size = New System.Drawing.Size(142, 20)
        Me.txtServiceNumber.StyleController = Me.LayoutControl1
        Me.txtServiceNumber.TabIndex = 50
        Me.txtServiceNumber.ToolTip = "Will search Contracts for the Service Number"
        '
        'txtClient
        '
        Me.txtClient.Location = New System.Drawing.Point(71, 31)
        Me.txtClient.MenuManager = Me.BarManagerBase
        Me.txtClient.Name = "txtClient"
        Me.txtClient.Size = New System.Drawing.Size(142, 20)
        Me.txtClient.StyleController = Me.LayoutControl1
        Me.txtClient.TabIndex = 49
        Me.txtClient.ToolTip = "Will search Client Legal Name, Trading Name, Display Name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If has a Head Client will also sear" &
    "ch the header client as well."
        '
        'DropDownButton1
        '
        Me.DropDownButton1.DropDownArrowStyle = DevExpress.XtraEditors.DropDownArrowStyle.Hide
        Me.DropDownButton1.Location = New System.Drawing.Point(2, 185)
        Me.DropDownButton1.MenuManager = Me.BarManagerBase
        Me.DropDownButton1.Name = "DropDownButton1"
        Me.DropDownButton1.Size = New System.Drawing.Size(213, 22)
        Me.DropDownButton1.StyleController = Me.LayoutControl1
        Me.DropDownButton1.TabIndex = 48
        Me.DropDownButton1.Text = "Add Quick detail filters ..."
        '
        'filterDetail
        '
        Me.filterDetail.AllowAggregateEditing = DevExpress.XtraEditors.FilterControlAllowAggregateEditing.AggregateWithCondition
        Me.filterDetail.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.filterDetail.DataType = Nothing
        Me.filterDetail.Location = New System.Drawing.Point(2, 211)
        Me.filterDetail.MinimumSize = New System.Drawing.Size(0, 200)
        Me.filterDetail.Name = "filterDetail"
        Me.filterDetail.Size = New System.Drawing.Size(213, 200)
        Me.filterDetail.TabIndex = 47
        Me.filterDetail.Text = "BelnorexFilterControl1"
        '
        'filterStatus
        '
        Me.filterStatus.IsReadOnly = False
        Me.filterStatus.Location = New System.Drawing.Point(7, 247)
        Me.filterStatus.MinimumSize = New System.Drawing.Size(0, 150)
        Me.filterStatus.Name = "filterStatus"
        Me.filterStatus.Size = New System.Drawing.Size(206, 284)
        Me.filterStatus.TabIndex = 46
        '
        'filterCategory
        '
        Me.filterCategory.IsReadOnly = False
        Me.filterCategory.Location = New System.Drawing.Point(7, 569)
        Me.filterCategory.MinimumSize = New System.Drawing.Size(0, 150)
        Me.filterCategory.Name = "filterCategory"
        Me.filterCategory.Size = New System.Drawing.Size(206, 460)
        Me.filterCategory.TabIndex = 45
        '
        'filterDate
        '
        Me.filterDate.DateFilter = Belnorex.BelnorexFilterDate.FilterDateTypeEnum.Year
        Me.filterDate.DateValue = ""
        Me.filterDate.IsReadOnly = False
        Me.filterDate.Location = New System.Drawing.Point(7, 103)
        Me.filterDate.Name = "filterDate"
        Me.filterDate.Size = New System.Drawing.Size(206, 73)
        Me.filterDate.TabIndex = 44
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(2, 1038)
        Me.XtraTabControl1.MinimumSize = New System.Drawing.Size(200, 220)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.xtpUsers
        Me.XtraTabControl1.Size = New System.Drawing.Size(214, 220)
        Me.XtraTabControl1.TabIndex = 39
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpUsers, Me.xtpDealers, Me.XtraTabPage1})
        '
        'xtpUsers
        '
        Me.xtpUsers.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.xtpUsers.Controls.Add(Me.filterUser)
        Me.xtpUsers.Controls.Add(Me.TableLayoutPanel1)
        Me.xtpUsers.Name = "xtpUsers"
        Me.xtpUsers.Size = New System.Drawing.Size(208, 192)
        Me.xtpUsers.Text = "Person"
        '
        'filterUser
        '
        Me.filterUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.filterUser.GroupSuffix = "Sales"
        Me.filterUser.IsReadOnly = False
        Me.filterUser.Location = New System.Drawing.Point(0, 26)
        Me.filterUser.MinimumSize = New System.Drawing.Size(200, 200)
        Me.filterUser.Name = "filterUser"
        Me.filterUser.OptionsGroup.ShowDealerCategory = True
        Me.filterUser.OptionsGroup.ShowDealers = True
        Me.filterUser.OptionsGroup.ShowMy = True
        Me.filterUser.OptionsGroup.ShowSupervised = True
        Me.filterUser.OptionsGroup.ShowUserGroups = False
        Me.filterUser.OptionsGroup.ShowUsers = True
        Me.filterUser.OptionsUser.AdminGroup = False
        Me.filterUser.OptionsUser.SalesGroup = True
        Me.filterUser.OptionsUser.ServiceGroup = False
        Me.filterUser.ShowCheckBoxes = True
        Me.filterUser.ShowInactiveDealers = False
        Me.filterUser.ShowInactiveUsers = False
        Me.filterUser.ShowReminderCount = False
        Me.filterUser.ShowRemindersUpUntil = New Date(CType(0, Long))
        Me.filterUser.Size = New System.Drawing.Size(208, 200)
        Me.filterUser.TabIndex = 38
        Me.filterUser.UserMode = Belnorex.BelnorexEntityTreeList.BelnorexEntityTreeListUserMode.All
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.5098!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 75.4902!))
        Me.TableLayoutPanel1.Controls.Add(Me.LabelControl1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.luFilterPerson, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(208, 26)
        Me.TableLayoutPanel1.TabIndex = 49
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl1.TabIndex = 48
        Me.LabelControl1.Text = "Filter By:"
        '
        'luFilterPerson
        '
        Me.luFilterPerson.Dock = System.Windows.Forms.DockStyle.Fill
        Me.luFilterPerson.Location = New System.Drawing.Point(53, 3)
        Me.luFilterPerson.MenuManager = Me.BarManagerBase
        Me.luFilterPerson.Name = "luFilterPerson"
        Me.luFilterPerson.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luFilterPerson.Properties.NullText = ""
        Me.luFilterPerson.Size = New System.Drawing.Size(152, 20)
        Me.luFilterPerson.TabIndex = 47
        '
        'xtpDealers
        '
        Me.xtpDealers.Controls.Add(Me.filterDealer)
        Me.xtpDealers.Name = "xtpDealers"
        Me.xtpDealers.Size = New System.Drawing.Size(208, 192)
        Me.xtpDealers.Text = "Dealers"
        '
        'filterDealer
        '
        Me.filterDealer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.filterDealer.GroupSuffix = "Sales"
        Me.filterDealer.IsReadOnly = False
        Me.filterDealer.Location = New System.Drawing.Point(0, 0)
        Me.filterDealer.Name = "filterDealer"
        Me.filterDealer.OptionsGroup.ShowDealerCategory = True
        Me.filterDealer.OptionsGroup.ShowDealers = True
        Me.filterDealer.OptionsGroup.ShowMy = True
        Me.filterDealer.OptionsGroup.ShowSupervised = False
        Me.filterDealer.OptionsGroup.ShowUserGroups = False
        Me.filterDealer.OptionsGroup.ShowUsers = False
        Me.filterDealer.OptionsUser.AdminGroup = False
        Me.filterDealer.OptionsUser.SalesGroup = True
        Me.filterDealer.OptionsUser.ServiceGroup = False
        Me.filterDealer.ShowCheckBoxes = True
        Me.filterDealer.ShowInactiveDealers = False
        Me.filterDealer.ShowInactiveUsers = False
        Me.filterDealer.ShowReminderCount = False
        Me.filterDealer.ShowRemindersUpUntil = New Date(CType(0, Long))
        Me.filterDealer.Size = New System.Drawing.Size(208, 192)
        Me.filterDealer.TabIndex = 39
        Me.filterDealer.UserMode = Belnorex.BelnorexEntityTreeList.BelnorexEntityTreeListUserMode.All
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.filterVendor)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(208, 192)
        Me.XtraTabPage1.Text = "Vendors"
        '
        'filterVendor
        '
        Me.filterVendor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.filterVendor.IsReadOnly = False
        Me.filterVendor.Location = New System.Drawing.Point(0, 0)
        Me.filterVendor.Name = "filterVendor"
        Me.filterVendor.Size = New System.Drawing.Size(208, 192)
        Me.filterVendor.TabIndex = 0
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lgFilterGeneral, Me.lgFilterStatus, Me.lgFilterType, Me.lgFilterUser, Me.lgFilterDetail})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(220, 1069)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'lgFilterGeneral
        '
        Me.lgFilterGeneral.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lgFilterGeneral.AppearanceGroup.Options.UseFont = True
        Me.lgFilterGeneral.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Filter On", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton, "", 1, True, Nothing, True, True, True, Nothing, -1)})
        Me.lgFilterGeneral.CustomizationFormText = "General Filters"
        Me.lgFilterGeneral.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lgFilterGeneral.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem7, Me.LayoutControlItem8})
        Me.lgFilterGeneral.Location = New System.Drawing.Point(0, 0)
        Me.lgFilterGeneral.Name = "lgFilterGeneral"
        Me.lgFilterGeneral.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.lgFilterGeneral.Size = New System.Drawing.Size(220, 183)
        Me.lgFilterGeneral.Text = "General Filters"
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.filterDate
        Me.LayoutControlItem2.CustomizationFormText = "LayoutControlItem2"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(210, 77)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.txtClient
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(210, 24)
        Me.LayoutControlItem3.Text = "Client Name:"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(61, 13)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.txtServiceNumber
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(210, 24)
        Me.LayoutControlItem7.Text = "Service #:"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(61, 13)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.txtReferenceNumber
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(210, 24)
        Me.LayoutControlItem8.Text = "Ref #:"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(61, 13)
        '
        'lgFilterStatus
        '
        Me.lgFilterStatus.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgFilterStatus.AppearanceGroup.Options.UseFont = True
        Me.lgFilterStatus.CaptionImageOptions.Location = DevExpress.Utils.GroupElementLocation.BeforeText
        Me.lgFilterStatus.CaptionImageOptions.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.lgFilterStatus.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Filter On", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton, "", 1, True, Nothing, True, True, True, Nothing, -1)})
        Me.lgFilterStatus.CustomizationFormText = "Status Filter"
        Me.lgFilterStatus.ExpandOnDoubleClick = True
        Me.lgFilterStatus.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lgFilterStatus.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4})
        Me.lgFilterStatus.Location = New System.Drawing.Point(0, 216)
        Me.lgFilterStatus.Name = "lgFilterStatus"
        Me.lgFilterStatus.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.lgFilterStatus.Size = New System.Drawing.Size(220, 322)
        Me.lgFilterStatus.Text = "Status Filter"
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.filterStatus
        Me.LayoutControlItem4.CustomizationFormText = "LayoutControlItem4"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(210, 288)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'lgFilterType
        '
        Me.lgFilterType.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgFilterType.AppearanceGroup.Options.UseFont = True
        Me.lgFilterType.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Filter On", True, ButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton, "", 1, True, Nothing, True, True, True, Nothing, -1)})
        Me.lgFilterType.CustomizationFormText = "Type Filter"
        Me.lgFilterType.ExpandOnDoubleClick = True
        Me.lgFilterType.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lgFilterType.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem5})
        Me.lgFilterType.Location = New System.Drawing.Point(0, 538)
        Me.lgFilterType.Name = "lgFilterType"
        Me.lgFilterType.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.lgFilterType.Size = New System.Drawing.Size(220, 498)
        Me.lgFilterType.Text = "Type Filter"
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.filterCategory
        Me.LayoutControlItem5.CustomizationFormText = "LayoutControlItem5"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(210, 464)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'lgFilterUser
        '
        Me.lgFilterUser.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgFilterUser.AppearanceGroup.Options.UseFont = True
        Me.lgFilterUser.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Filter On", True, ButtonImageOptions4, DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton, "", 1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lgFilterUser.CustomizationFormText = "User/Dealer Filter"
        Me.lgFilterUser.Expanded = False
        Me.lgFilterUser.ExpandOnDoubleClick = True
        Me.lgFilterUser.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lgFilterUser.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem9})
        Me.lgFilterUser.Location = New System.Drawing.Point(0, 1036)
        Me.lgFilterUser.Name = "lgFilterUser"
        Me.lgFilterUser.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.lgFilterUser.Size = New System.Drawing.Size(220, 33)
        Me.lgFilterUser.Text = "Person/Dealer Filter"
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.XtraTabControl1
        Me.LayoutControlItem9.CustomizationFormText = "LayoutControlItem9"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(218, 224)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'lgFilterDetail
        '
        Me.lgFilterDetail.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgFilterDetail.AppearanceGroup.Options.UseFont = True
        Me.lgFilterDetail.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Filter On", True, ButtonImageOptions5, DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton, "", 1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lgFilterDetail.CustomizationFormText = "Advanced Filtering"
        Me.lgFilterDetail.Expanded = False
        Me.lgFilterDetail.ExpandOnDoubleClick = True
        Me.lgFilterDetail.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lgFilterDetail.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem6, Me.LayoutControlItem1})
        Me.lgFilterDetail.Location = New System.Drawing.Point(0, 183)
        Me.lgFilterDetail.Name = "lgFilterDetail"
        Me.lgFilterDetail.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.lgFilterDetail.Size = New System.Drawing.Size(220, 33)
        Me.lgFilterDetail.Text = "Details Filter"
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.filterDetail
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(217, 204)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.DropDownButton1
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(217, 26)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'gcSale
        '
        Me.gcSale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcSale.Location = New System.Drawing.Point(0, 0)
        Me.gcSale.MainView = Me.gvSale
        Me.gcSale.MenuManager = Me.BarManagerBase
        Me.gcSale.Name = "gcSale"
        Me.gcSale.Size = New System.Drawing.Size(1832, 1041)
        Me.gcSale.TabIndex = 12
        Me.gcSale.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvSale})
        '
        'gvSale
        '
        Me.gvSale.GridControl = Me.gcSale
        Me.gvSale.Name = "gvSale"
        Me.gvSale.OptionsBehavior.AllowPixelScrolling = DevExpress.Utils.DefaultBoolean.[True]
        Me.gvSale.OptionsDetail.EnableMasterViewMode = False
        Me.gvSale.OptionsLayout.Columns.StoreAllOptions = True
        Me.gvSale.OptionsLayout.LayoutVersion = "5"
        Me.gvSale.OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.[True]
        Me.gvSale.OptionsMenu.ShowConditionalFormattingItem = True
        Me.gvSale.OptionsMenu.ShowFooterItem = True
        Me.gvSale.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.gvSale.OptionsView.ColumnAutoWidth = False
        Me.gvSale.OptionsView.ShowAutoFilterRow = True
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 31)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LayoutControl1)
        Me.SplitContainerControl1.Panel1.MinSize = 220
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.tgMain)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(2063, 1069)
        Me.SplitContainerControl1.SplitterPosition = 150
        Me.SplitContainerControl1.TabIndex = 13
        '
        'tgMain
        '
        Me.tgMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgMain.Location = New System.Drawing.Point(0, 0)
        Me.tgMain.Name = "tgMain"
        Me.tgMain.SelectedTabPage = Me.tabGrid
        Me.tgMain.Size = New System.Drawing.Size(1838, 1069)
        Me.tgMain.TabIndex = 0
        Me.tgMain.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabGrid, Me.tabPivot})
        '
        'tabGrid
        '
        Me.tabGrid.Controls.Add(Me.gcSale)
        Me.tabGrid.Name = "tabGrid"
        Me.tabGrid.Size = New System.Drawing.Size(1832, 1041)
        Me.tabGrid.Text = "Standard Grid"
        '
        'tabPivot
        '
        Me.tabPivot.Controls.Add(Me.gvPivot)
        Me.tabPivot.Name = "tabPivot"
        Me.tabPivot.Size = New System.Drawing.Size(1832, 1041)
        Me.tabPivot.Text = "Pivot Grid"
        '
        'gvPivot
        '
        Me.gvPivot.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gvPivot.GridCustomisation = Nothing
        Me.gvPivot.IsReadOnly = False
        Me.gvPivot.Location = New System.Drawing.Point(0, 0)
        Me.gvPivot.Name = "gvPivot"
        Me.gvPivot.Size = New System.Drawing.Size(1832, 1041)
        Me.gvPivot.TabIndex = 0
        '
        'frmSaleMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Category = Belnorex.xUi.BaseForm.FormCategory.Sale_Monitor
        Me.ClientSize = New System.Drawing.Size(2063, 1126)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.GridControl = Me.gcSale
        Me.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.HeaderTitle = "Sale Monitor"
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IconPNG = CType(resources.GetObject("$this.IconPNG"), System.Drawing.Image)
        Me.LoadDataOnOpen = True
        Me.Name = "frmSaleMonitor"
        Me.OpenButtonEdit = Me.rbtneOpen
        Me.Text = "Sale Monitor"
        Me.Controls.SetChildIndex(Me.SplitContainerControl1, 0)
        CType(Me.BarManagerBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbtneOpen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutViewCard1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.txtReferenceNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtServiceNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClient.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.xtpUsers.ResumeLayout(False)
        Me.xtpUsers.PerformLayout()
        CType(Me.filterUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.luFilterPerson.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpDealers.ResumeLayout(False)
        CType(Me.filterDealer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lgFilterGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lgFilterStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lgFilterType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lgFilterUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lgFilterDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcSale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvSale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.tgMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tgMain.ResumeLayout(False)
        Me.tabGrid.ResumeLayout(False)
        Me.tabPivot.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LayoutViewCard1 As DevExpress.XtraGrid.Views.Layout.LayoutViewCard
    Friend WithEvents filterUser As BelnorexEntityTreeList
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents xtpUsers As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents xtpDealers As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents filterDealer As BelnorexEntityTreeList
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents rbtneOpen As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents lgFilterGeneral As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lgFilterStatus As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lgFilterType As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lgFilterUser As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lgFilterDetail As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents filterDate As BelnorexFilterDate
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents filterStatus As BelnorexFilterList
    Friend WithEvents filterCategory As BelnorexFilterList
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents luFilterPerson As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents filterVendor As BelnorexFilterList
    Friend WithEvents gcSale As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvSale As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents filterDetail As BelnorexFilterControl
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DropDownButton1 As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtReferenceNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtServiceNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtClient As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents tgMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabGrid As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabPivot As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents gvPivot As BelnorexPivotGrid
End Class
