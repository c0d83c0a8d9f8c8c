<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSaleMobileMonitor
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSaleMobileMonitor))
    Me.grdMobile = New DevExpress.XtraGrid.GridControl()
    Me.grdvMobile = New DevExpress.XtraGrid.Views.Grid.GridView()
    Me.colSaleID = New DevExpress.XtraGrid.Columns.GridColumn()
    Me.colSaleDate = New DevExpress.XtraGrid.Columns.GridColumn()
    Me.colContractDate = New DevExpress.XtraGrid.Columns.GridColumn()
    Me.colMobileNumber = New DevExpress.XtraGrid.Columns.GridColumn()
    Me.colPlan = New DevExpress.XtraGrid.Columns.GridColumn()
    Me.colTerm = New DevExpress.XtraGrid.Columns.GridColumn()
    Me.colCallspend = New DevExpress.XtraGrid.Columns.GridColumn()
    Me.colMRORate = New DevExpress.XtraGrid.Columns.GridColumn()
    Me.colMROTerm = New DevExpress.XtraGrid.Columns.GridColumn()
    Me.colPlanGP = New DevExpress.XtraGrid.Columns.GridColumn()
    Me.colTotalGP = New DevExpress.XtraGrid.Columns.GridColumn()
    Me.colTotalSalePrice = New DevExpress.XtraGrid.Columns.GridColumn()
    Me.colAccessorySalePrice = New DevExpress.XtraGrid.Columns.GridColumn()
    Me.colAccessoryGP = New DevExpress.XtraGrid.Columns.GridColumn()
    Me.colPhoneSalePrice = New DevExpress.XtraGrid.Columns.GridColumn()
    Me.colPhoneGP = New DevExpress.XtraGrid.Columns.GridColumn()
    Me.colPhone = New DevExpress.XtraGrid.Columns.GridColumn()
    Me.colPhoneSerial = New DevExpress.XtraGrid.Columns.GridColumn()
    Me.colStockLocation = New DevExpress.XtraGrid.Columns.GridColumn()
    Me.colSalesPerson = New DevExpress.XtraGrid.Columns.GridColumn()
    Me.colClient = New DevExpress.XtraGrid.Columns.GridColumn()
    Me.colClientLegal = New DevExpress.XtraGrid.Columns.GridColumn()
    Me.colSaleStatus = New DevExpress.XtraGrid.Columns.GridColumn()
    Me.colCategory = New DevExpress.XtraGrid.Columns.GridColumn()
    Me.colSaleCategory = New DevExpress.XtraGrid.Columns.GridColumn()
    Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
    Me.txtOrderNumber = New DevExpress.XtraEditors.TextEdit()
    Me.filterUser = New Belnorex.BelnorexEntityTreeList()
    Me.filterDetails = New Belnorex.BelnorexFilterDetail()
    Me.txtMobileSerialFilter = New DevExpress.XtraEditors.TextEdit()
    Me.txtMobileNumberFilter = New DevExpress.XtraEditors.TextEdit()
    Me.filterDealer = New Belnorex.BelnorexEntityTreeList()
    Me.filterDate = New Belnorex.BelnorexFilterDate()
    Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
    Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
    Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
    Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
    Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
    Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
    Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
    Me.lcgRepDealerFilter = New DevExpress.XtraLayout.LayoutControlGroup()
    Me.ltcMain = New DevExpress.XtraLayout.TabbedControlGroup()
    Me.tabFilterRep = New DevExpress.XtraLayout.LayoutControlGroup()
    Me.filterRep = New DevExpress.XtraLayout.LayoutControlItem()
    Me.tabFilterDealer = New DevExpress.XtraLayout.LayoutControlGroup()
    Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
    Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
    Me.lciOrder = New DevExpress.XtraLayout.LayoutControlItem()
    Me.SplitterControl1 = New DevExpress.XtraEditors.SplitterControl()
    CType(Me.grdMobile, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.grdvMobile, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.LayoutControl1.SuspendLayout()
    CType(Me.txtOrderNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtMobileSerialFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtMobileNumberFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lcgRepDealerFilter, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ltcMain, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tabFilterRep, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.filterRep, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tabFilterDealer, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lciOrder, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'grdMobile
    '
    Me.grdMobile.Dock = System.Windows.Forms.DockStyle.Fill
    Me.grdMobile.Location = New System.Drawing.Point(251, 68)
    Me.grdMobile.MainView = Me.grdvMobile
    Me.grdMobile.MenuManager = Me.BarManagerBase
    Me.grdMobile.Name = "grdMobile"
    Me.grdMobile.Size = New System.Drawing.Size(622, 369)
    Me.grdMobile.TabIndex = 16
    Me.grdMobile.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvMobile})
    '
    'grdvMobile
    '
    Me.grdvMobile.Appearance.FocusedCell.BackColor = System.Drawing.Color.Transparent
    Me.grdvMobile.Appearance.FocusedCell.Options.UseBackColor = True
    Me.grdvMobile.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colSaleID, Me.colSaleDate, Me.colContractDate, Me.colMobileNumber, Me.colPlan, Me.colTerm, Me.colCallspend, Me.colMRORate, Me.colMROTerm, Me.colPlanGP, Me.colTotalGP, Me.colTotalSalePrice, Me.colAccessorySalePrice, Me.colAccessoryGP, Me.colPhoneSalePrice, Me.colPhoneGP, Me.colPhone, Me.colPhoneSerial, Me.colStockLocation, Me.colSalesPerson, Me.colClient, Me.colClientLegal, Me.colSaleStatus, Me.colCategory, Me.colSaleCategory})
    Me.grdvMobile.GridControl = Me.grdMobile
    Me.grdvMobile.GroupFormat = "[#image]{1}: ({2})"
    Me.grdvMobile.Name = "grdvMobile"
    Me.grdvMobile.OptionsDetail.EnableMasterViewMode = False
    Me.grdvMobile.OptionsBehavior.Editable = False
    Me.grdvMobile.OptionsLayout.Columns.StoreAllOptions = True
    Me.grdvMobile.OptionsLayout.LayoutVersion = "4.1"
    Me.grdvMobile.OptionsView.ColumnAutoWidth = False
    Me.grdvMobile.OptionsView.ShowAutoFilterRow = True
    '
    'colSaleID
    '
    Me.colSaleID.Caption = "Sale #"
    Me.colSaleID.Name = "colSaleID"
    Me.colSaleID.OptionsColumn.AllowFocus = False
    Me.colSaleID.Visible = True
    Me.colSaleID.VisibleIndex = 0
    '
    'colSaleDate
    '
    Me.colSaleDate.Caption = "Sale Date"
    Me.colSaleDate.Name = "colSaleDate"
    Me.colSaleDate.OptionsColumn.AllowFocus = False
    Me.colSaleDate.Visible = True
    Me.colSaleDate.VisibleIndex = 1
    '
    'colContractDate
    '
    Me.colContractDate.Caption = "Contract Date"
    Me.colContractDate.Name = "colContractDate"
    Me.colContractDate.OptionsColumn.AllowFocus = False
    '
    'colMobileNumber
    '
    Me.colMobileNumber.Caption = "Mobile #"
    Me.colMobileNumber.Name = "colMobileNumber"
    Me.colMobileNumber.OptionsColumn.AllowFocus = False
    Me.colMobileNumber.Visible = True
    Me.colMobileNumber.VisibleIndex = 2
    '
    'colPlan
    '
    Me.colPlan.Caption = "Plan"
    Me.colPlan.Name = "colPlan"
    Me.colPlan.OptionsColumn.AllowFocus = False
    Me.colPlan.Visible = True
    Me.colPlan.VisibleIndex = 10
    '
    'colTerm
    '
    Me.colTerm.Caption = "Term"
    Me.colTerm.Name = "colTerm"
    Me.colTerm.OptionsColumn.AllowFocus = False
    Me.colTerm.Visible = True
    Me.colTerm.VisibleIndex = 9
    '
    'colCallspend
    '
    Me.colCallspend.Caption = "Call Spend"
    Me.colCallspend.Name = "colCallspend"
    Me.colCallspend.OptionsColumn.AllowFocus = False
    Me.colCallspend.Visible = True
    Me.colCallspend.VisibleIndex = 8
    '
    'colMRORate
    '
    Me.colMRORate.Caption = "MRO"
    Me.colMRORate.Name = "colMRORate"
    Me.colMRORate.OptionsColumn.AllowFocus = False
    Me.colMRORate.Visible = True
    Me.colMRORate.VisibleIndex = 3
    '
    'colMROTerm
    '
    Me.colMROTerm.Caption = "MRO Term"
    Me.colMROTerm.Name = "colMROTerm"
    Me.colMROTerm.OptionsColumn.AllowFocus = False
    '
    'colPlanGP
    '
    Me.colPlanGP.Caption = "Plan GP"
    Me.colPlanGP.Name = "colPlanGP"
    Me.colPlanGP.OptionsColumn.AllowFocus = False
    '
    'colTotalGP
    '
    Me.colTotalGP.Caption = "Total GP"
    Me.colTotalGP.Name = "colTotalGP"
    Me.colTotalGP.OptionsColumn.AllowFocus = False
    '
    'colTotalSalePrice
    '
    Me.colTotalSalePrice.Caption = "Total Sale Price"
    Me.colTotalSalePrice.Name = "colTotalSalePrice"
    Me.colTotalSalePrice.OptionsColumn.AllowFocus = False
    '
    'colAccessorySalePrice
    '
    Me.colAccessorySalePrice.Caption = "Accessory Sale Price"
    Me.colAccessorySalePrice.Name = "colAccessorySalePrice"
    Me.colAccessorySalePrice.OptionsColumn.AllowFocus = False
    '
    'colAccessoryGP
    '
    Me.colAccessoryGP.Caption = "Accessory GP"
    Me.colAccessoryGP.Name = "colAccessoryGP"
    Me.colAccessoryGP.OptionsColumn.AllowFocus = False
    '
    'colPhoneSalePrice
    '
    Me.colPhoneSalePrice.Caption = "Phone Sale Price"
    Me.colPhoneSalePrice.Name = "colPhoneSalePrice"
    Me.colPhoneSalePrice.OptionsColumn.AllowFocus = False
    '
    'colPhoneGP
    '
    Me.colPhoneGP.Caption = "Phone GP"
    Me.colPhoneGP.Name = "colPhoneGP"
    Me.colPhoneGP.OptionsColumn.AllowFocus = False
    '
    'colPhone
    '
    Me.colPhone.Caption = "Phone"
    Me.colPhone.Name = "colPhone"
    Me.colPhone.OptionsColumn.AllowFocus = False
    Me.colPhone.Visible = True
    Me.colPhone.VisibleIndex = 7
    '
    'colPhoneSerial
    '
    Me.colPhoneSerial.Caption = "Phone SN"
    Me.colPhoneSerial.Name = "colPhoneSerial"
    Me.colPhoneSerial.OptionsColumn.AllowFocus = False
    Me.colPhoneSerial.Visible = True
    Me.colPhoneSerial.VisibleIndex = 6
    '
    'colStockLocation
    '
    Me.colStockLocation.Caption = "Phone Stock"
    Me.colStockLocation.Name = "colStockLocation"
    Me.colStockLocation.OptionsColumn.AllowFocus = False
    '
    'colSalesPerson
    '
    Me.colSalesPerson.Caption = "Sales Rep"
    Me.colSalesPerson.Name = "colSalesPerson"
    Me.colSalesPerson.OptionsColumn.AllowFocus = False
    Me.colSalesPerson.Visible = True
    Me.colSalesPerson.VisibleIndex = 5
    '
    'colClient
    '
    Me.colClient.Caption = "Client Name"
    Me.colClient.Name = "colClient"
    Me.colClient.OptionsColumn.AllowFocus = False
    Me.colClient.Visible = True
    Me.colClient.VisibleIndex = 4
    '
    'colClientLegal
    '
    Me.colClientLegal.Caption = "Client Legal Name"
    Me.colClientLegal.Name = "colClientLegal"
    Me.colClientLegal.OptionsColumn.AllowFocus = False
    '
    'colSaleStatus
    '
    Me.colSaleStatus.Caption = "Status"
    Me.colSaleStatus.Name = "colSaleStatus"
    Me.colSaleStatus.OptionsColumn.AllowFocus = False
    Me.colSaleStatus.Visible = True
    Me.colSaleStatus.VisibleIndex = 11
    '
    'colCategory
    '
    Me.colCategory.Caption = "Contract Type"
    Me.colCategory.Name = "colCategory"
    Me.colCategory.OptionsColumn.AllowFocus = False
    Me.colCategory.Visible = True
    Me.colCategory.VisibleIndex = 12
    '
    'colSaleCategory
    '
    Me.colSaleCategory.Caption = "Sale Type"
    Me.colSaleCategory.Name = "colSaleCategory"
    Me.colSaleCategory.OptionsColumn.AllowFocus = False
    Me.colSaleCategory.Visible = True
    Me.colSaleCategory.VisibleIndex = 13
    '
    'LayoutControl1
    '
    Me.LayoutControl1.Controls.Add(Me.txtOrderNumber)
    Me.LayoutControl1.Controls.Add(Me.filterUser)
    Me.LayoutControl1.Controls.Add(Me.filterDetails)
    Me.LayoutControl1.Controls.Add(Me.txtMobileSerialFilter)
    Me.LayoutControl1.Controls.Add(Me.txtMobileNumberFilter)
    Me.LayoutControl1.Controls.Add(Me.filterDealer)
    Me.LayoutControl1.Controls.Add(Me.filterDate)
    Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Left
    Me.LayoutControl1.Location = New System.Drawing.Point(0, 68)
    Me.LayoutControl1.Name = "LayoutControl1"
    Me.LayoutControl1.Root = Me.LayoutControlGroup1
    Me.LayoutControl1.Size = New System.Drawing.Size(246, 369)
    Me.LayoutControl1.TabIndex = 17
    Me.LayoutControl1.Text = "LayoutControl1"
    '
    'txtOrderNumber
    '
    Me.txtOrderNumber.Location = New System.Drawing.Point(85, 75)
    Me.txtOrderNumber.MenuManager = Me.BarManagerBase
    Me.txtOrderNumber.Name = "txtOrderNumber"
    Me.txtOrderNumber.Size = New System.Drawing.Size(157, 20)
    Me.txtOrderNumber.StyleController = Me.LayoutControl1
    Me.txtOrderNumber.TabIndex = 10
    '
    'filterUser
    '
    Me.filterUser.GroupSuffix = "Sales"
    Me.filterUser.IsReadOnly = False
    Me.filterUser.Location = New System.Drawing.Point(10, 238)
    Me.filterUser.MinimumSize = New System.Drawing.Size(0, 100)
    Me.filterUser.Name = "filterUser"
    Me.filterUser.OptionsGroup.ShowDealers = True
    Me.filterUser.OptionsGroup.ShowDealerCategory = True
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
    Me.filterUser.Size = New System.Drawing.Size(197, 100)
    Me.filterUser.TabIndex = 8
    Me.filterUser.UserMode = Belnorex.BelnorexEntityTreeList.BelnorexEntityTreeListUserMode.All
    '
    'filterDetails
    '
    Me.filterDetails.IsReadOnly = False
    Me.filterDetails.Location = New System.Drawing.Point(7, 181)
    Me.filterDetails.MinimumSize = New System.Drawing.Size(0, 100)
    Me.filterDetails.Name = "filterDetails"
    Me.filterDetails.Size = New System.Drawing.Size(156, 147)
    Me.filterDetails.TabIndex = 7
    '
    'txtMobileSerialFilter
    '
    Me.txtMobileSerialFilter.Location = New System.Drawing.Point(85, 51)
    Me.txtMobileSerialFilter.MenuManager = Me.BarManagerBase
    Me.txtMobileSerialFilter.Name = "txtMobileSerialFilter"
    Me.txtMobileSerialFilter.Size = New System.Drawing.Size(157, 20)
    Me.txtMobileSerialFilter.StyleController = Me.LayoutControl1
    Me.txtMobileSerialFilter.TabIndex = 5
    '
    'txtMobileNumberFilter
    '
    Me.txtMobileNumberFilter.Location = New System.Drawing.Point(85, 27)
    Me.txtMobileNumberFilter.MenuManager = Me.BarManagerBase
    Me.txtMobileNumberFilter.Name = "txtMobileNumberFilter"
    Me.txtMobileNumberFilter.Size = New System.Drawing.Size(157, 20)
    Me.txtMobileNumberFilter.StyleController = Me.LayoutControl1
    Me.txtMobileNumberFilter.TabIndex = 4
    '
    'filterDealer
    '
    Me.filterDealer.GroupSuffix = "Sales"
    Me.filterDealer.IsReadOnly = False
    Me.filterDealer.Location = New System.Drawing.Point(10, 238)
    Me.filterDealer.Name = "filterDealer"
    Me.filterDealer.OptionsGroup.ShowDealers = True
    Me.filterDealer.OptionsGroup.ShowDealerCategory = True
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
    Me.filterDealer.Size = New System.Drawing.Size(197, 100)
    Me.filterDealer.TabIndex = 9
    Me.filterDealer.UserMode = Belnorex.BelnorexEntityTreeList.BelnorexEntityTreeListUserMode.All
    '
    'filterDate
    '
    Me.filterDate.IsReadOnly = False
    Me.filterDate.Location = New System.Drawing.Point(7, 99)
    Me.filterDate.MinimumSize = New System.Drawing.Size(235, 0)
    Me.filterDate.Name = "filterDate"
    Me.filterDate.Size = New System.Drawing.Size(235, 78)
    Me.filterDate.TabIndex = 6
    '
    'LayoutControlGroup1
    '
    Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
    Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
    Me.LayoutControlGroup1.GroupBordersVisible = False
    Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup2})
    Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
    Me.LayoutControlGroup1.Name = "Root"
    Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
    Me.LayoutControlGroup1.Size = New System.Drawing.Size(249, 352)
    Me.LayoutControlGroup1.Text = "Root"
    Me.LayoutControlGroup1.TextVisible = False
    '
    'LayoutControlGroup2
    '
    Me.LayoutControlGroup2.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.LayoutControlGroup2.AppearanceGroup.Options.UseFont = True
    Me.LayoutControlGroup2.AppearanceGroup.Options.UseTextOptions = True
    Me.LayoutControlGroup2.AppearanceGroup.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
    Me.LayoutControlGroup2.CustomizationFormText = "General Filters"
    Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3, Me.LayoutControlItem2, Me.LayoutControlItem1, Me.LayoutControlGroup3, Me.lcgRepDealerFilter, Me.SplitterItem1, Me.lciOrder})
    Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
    Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
    Me.LayoutControlGroup2.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
    Me.LayoutControlGroup2.Size = New System.Drawing.Size(249, 352)
    Me.LayoutControlGroup2.Text = "General Filters"
    '
    'LayoutControlItem3
    '
    Me.LayoutControlItem3.Control = Me.filterDate
    Me.LayoutControlItem3.CustomizationFormText = "LayoutControlItem3"
    Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 72)
    Me.LayoutControlItem3.Name = "LayoutControlItem3"
    Me.LayoutControlItem3.Size = New System.Drawing.Size(239, 82)
    Me.LayoutControlItem3.Text = "LayoutControlItem3"
    Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
    Me.LayoutControlItem3.TextToControlDistance = 0
    Me.LayoutControlItem3.TextVisible = False
    '
    'LayoutControlItem2
    '
    Me.LayoutControlItem2.Control = Me.txtMobileSerialFilter
    Me.LayoutControlItem2.CustomizationFormText = "Mobile Serial:"
    Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 24)
    Me.LayoutControlItem2.Name = "LayoutControlItem2"
    Me.LayoutControlItem2.Size = New System.Drawing.Size(239, 24)
    Me.LayoutControlItem2.Text = "Mobile Serial:"
    Me.LayoutControlItem2.TextSize = New System.Drawing.Size(74, 13)
    '
    'LayoutControlItem1
    '
    Me.LayoutControlItem1.Control = Me.txtMobileNumberFilter
    Me.LayoutControlItem1.CustomizationFormText = "Mobile Number:"
    Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
    Me.LayoutControlItem1.Name = "LayoutControlItem1"
    Me.LayoutControlItem1.Size = New System.Drawing.Size(239, 24)
    Me.LayoutControlItem1.Text = "Mobile Number:"
    Me.LayoutControlItem1.TextSize = New System.Drawing.Size(74, 13)
    '
    'LayoutControlGroup3
    '
    Me.LayoutControlGroup3.CustomizationFormText = "Details Filter"
    Me.LayoutControlGroup3.ExpandButtonLocation = DevExpress.Utils.GroupElementLocation.AfterText
    Me.LayoutControlGroup3.ExpandButtonVisible = True
    Me.LayoutControlGroup3.Expanded = False
    Me.LayoutControlGroup3.ExpandOnDoubleClick = True
    Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4})
    Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 154)
    Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
    Me.LayoutControlGroup3.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
    Me.LayoutControlGroup3.Size = New System.Drawing.Size(239, 29)
    Me.LayoutControlGroup3.Text = "Details Filter"
    '
    'LayoutControlItem4
    '
    Me.LayoutControlItem4.Control = Me.filterDetails
    Me.LayoutControlItem4.CustomizationFormText = "LayoutControlItem4"
    Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 0)
    Me.LayoutControlItem4.Name = "LayoutControlItem4"
    Me.LayoutControlItem4.Size = New System.Drawing.Size(160, 151)
    Me.LayoutControlItem4.Text = "LayoutControlItem4"
    Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
    Me.LayoutControlItem4.TextToControlDistance = 0
    Me.LayoutControlItem4.TextVisible = False
    '
    'lcgRepDealerFilter
    '
    Me.lcgRepDealerFilter.CustomizationFormText = "Sale Rep/Dealer Filter"
    Me.lcgRepDealerFilter.ExpandButtonLocation = DevExpress.Utils.GroupElementLocation.AfterText
    Me.lcgRepDealerFilter.ExpandButtonVisible = True
    Me.lcgRepDealerFilter.Expanded = False
    Me.lcgRepDealerFilter.ExpandOnDoubleClick = True
    Me.lcgRepDealerFilter.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.ltcMain})
    Me.lcgRepDealerFilter.Location = New System.Drawing.Point(0, 188)
    Me.lcgRepDealerFilter.Name = "lcgRepDealerFilter"
    Me.lcgRepDealerFilter.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
    Me.lcgRepDealerFilter.Size = New System.Drawing.Size(239, 134)
    Me.lcgRepDealerFilter.Text = "Sale Rep/Dealer Filter"
    '
    'ltcMain
    '
    Me.ltcMain.CustomizationFormText = "TabbedControlGroup1"
    Me.ltcMain.Location = New System.Drawing.Point(0, 0)
    Me.ltcMain.Name = "ltcMain"
    Me.ltcMain.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
    Me.ltcMain.SelectedTabPage = Me.tabFilterRep
    Me.ltcMain.SelectedTabPageIndex = 0
    Me.ltcMain.Size = New System.Drawing.Size(209, 134)
    Me.ltcMain.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.tabFilterRep, Me.tabFilterDealer})
    Me.ltcMain.Text = "ltcMain"
    '
    'tabFilterRep
    '
    Me.tabFilterRep.CustomizationFormText = "Sales Rep"
    Me.tabFilterRep.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.filterRep})
    Me.tabFilterRep.Location = New System.Drawing.Point(0, 0)
    Me.tabFilterRep.Name = "tabFilterRep"
    Me.tabFilterRep.Size = New System.Drawing.Size(135, 104)
    Me.tabFilterRep.Text = "Sales Rep"
    '
    'filterRep
    '
    Me.filterRep.Control = Me.filterUser
    Me.filterRep.CustomizationFormText = "filterRep"
    Me.filterRep.Location = New System.Drawing.Point(0, 0)
    Me.filterRep.Name = "filterRep"
    Me.filterRep.Size = New System.Drawing.Size(201, 104)
    Me.filterRep.Text = "filterRep"
    Me.filterRep.TextSize = New System.Drawing.Size(0, 0)
    Me.filterRep.TextToControlDistance = 0
    Me.filterRep.TextVisible = False
    '
    'tabFilterDealer
    '
    Me.tabFilterDealer.CustomizationFormText = "Dealer"
    Me.tabFilterDealer.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem6})
    Me.tabFilterDealer.Location = New System.Drawing.Point(0, 0)
    Me.tabFilterDealer.Name = "tabFilterDealer"
    Me.tabFilterDealer.Size = New System.Drawing.Size(135, 104)
    Me.tabFilterDealer.Text = "Dealer"
    '
    'LayoutControlItem6
    '
    Me.LayoutControlItem6.Control = Me.filterDealer
    Me.LayoutControlItem6.CustomizationFormText = "LayoutControlItem6"
    Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 0)
    Me.LayoutControlItem6.Name = "LayoutControlItem6"
    Me.LayoutControlItem6.Size = New System.Drawing.Size(201, 104)
    Me.LayoutControlItem6.Text = "LayoutControlItem6"
    Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
    Me.LayoutControlItem6.TextToControlDistance = 0
    Me.LayoutControlItem6.TextVisible = False
    '
    'SplitterItem1
    '
    Me.SplitterItem1.AllowHotTrack = True
    Me.SplitterItem1.CustomizationFormText = "SplitterItem1"
    Me.SplitterItem1.Location = New System.Drawing.Point(0, 183)
    Me.SplitterItem1.Name = "SplitterItem1"
    Me.SplitterItem1.Size = New System.Drawing.Size(239, 5)
    '
    'lciOrder
    '
    Me.lciOrder.Control = Me.txtOrderNumber
    Me.lciOrder.CustomizationFormText = "Order #:"
    Me.lciOrder.Location = New System.Drawing.Point(0, 48)
    Me.lciOrder.Name = "lciOrder"
    Me.lciOrder.Size = New System.Drawing.Size(239, 24)
    Me.lciOrder.Text = "Order #:"
    Me.lciOrder.TextSize = New System.Drawing.Size(74, 13)
    '
    'SplitterControl1
    '
    Me.SplitterControl1.Location = New System.Drawing.Point(246, 68)
    Me.SplitterControl1.Name = "SplitterControl1"
    Me.SplitterControl1.Size = New System.Drawing.Size(5, 369)
    Me.SplitterControl1.TabIndex = 18
    Me.SplitterControl1.TabStop = False
    '
    'frmSaleMobileMonitor
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.ClientSize = New System.Drawing.Size(873, 463)
    Me.Controls.Add(Me.grdMobile)
    Me.Controls.Add(Me.SplitterControl1)
    Me.Controls.Add(Me.LayoutControl1)
    Me.GridControl = Me.grdMobile
    Me.HeaderTitle = "Mobile Sales Monitor"
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.IconPNG = CType(resources.GetObject("$this.IconPNG"), System.Drawing.Image)
    Me.Name = "frmSaleMobileMonitor"
    Me.Text = "Mobile Sales Monitor"
    Me.Controls.SetChildIndex(Me.LayoutControl1, 0)
    Me.Controls.SetChildIndex(Me.SplitterControl1, 0)
    Me.Controls.SetChildIndex(Me.grdMobile, 0)

    CType(Me.grdMobile, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.grdvMobile, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.LayoutControl1.ResumeLayout(False)
    CType(Me.txtOrderNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtMobileSerialFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtMobileNumberFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lcgRepDealerFilter, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ltcMain, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tabFilterRep, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.filterRep, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tabFilterDealer, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lciOrder, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

End Sub

    Friend WithEvents grdMobile As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdvMobile As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colSaleID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSaleDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colContractDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMobileNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPlan As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTerm As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCallspend As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMRORate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMROTerm As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPlanGP As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTotalGP As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTotalSalePrice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAccessorySalePrice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAccessoryGP As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPhoneSalePrice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPhoneGP As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPhone As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPhoneSerial As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStockLocation As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSalesPerson As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colClient As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colClientLegal As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents SplitterControl1 As DevExpress.XtraEditors.SplitterControl
    Friend WithEvents txtMobileSerialFilter As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMobileNumberFilter As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents filterDate As BelnorexFilterDate
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents filterDetails As BelnorexFilterDetail
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents filterUser As BelnorexEntityTreeList
    Friend WithEvents filterDealer As BelnorexEntityTreeList
    Friend WithEvents lcgRepDealerFilter As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents ltcMain As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents tabFilterRep As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents filterRep As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents tabFilterDealer As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents colSaleStatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCategory As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSaleCategory As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtOrderNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciOrder As DevExpress.XtraLayout.LayoutControlItem

End Class
