<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class AdminSaleStatusNotification
    Inherits AdminBase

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdminSaleStatusNotification))
        Me.grdAdmin = New DevExpress.XtraGrid.GridControl()
        Me.grdvAdmin = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colStatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colObsolete = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BelnorexLoading1 = New Belnorex.BelnorexLoading()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCancel = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.chkReminder = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSendENS = New DevExpress.XtraEditors.CheckEdit()
        Me.txtComment = New DevExpress.XtraEditors.MemoEdit()
        Me.txtMessage = New DevExpress.XtraEditors.MemoEdit()
        Me.chkSalesPerson = New DevExpress.XtraEditors.CheckEdit()
        Me.chkPartnerSupportManager = New DevExpress.XtraEditors.CheckEdit()
        Me.chkPartnerSupportAccounts = New DevExpress.XtraEditors.CheckEdit()
        Me.chkDealerSalesCoordinators = New DevExpress.XtraEditors.CheckEdit()
        Me.chkDealerPrincipals = New DevExpress.XtraEditors.CheckEdit()
        Me.chkDealerAccountOfficers = New DevExpress.XtraEditors.CheckEdit()
        Me.luStatus = New DevExpress.XtraEditors.LookUpEdit()
        Me.WindowsUIButtonPanel1 = New DevExpress.XtraBars.Docking2010.WindowsUIButtonPanel()
        Me.lstUsers = New DevExpress.XtraEditors.ListBoxControl()
        Me.txtReminderDays = New DevExpress.XtraEditors.TextEdit()
        Me.chkInactive = New DevExpress.XtraEditors.CheckEdit()
        Me.txtTitle = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterControl1 = New DevExpress.XtraEditors.SplitterControl()
        CType(Me.grdAdmin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvAdmin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.chkReminder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSendENS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMessage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSalesPerson.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPartnerSupportManager.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPartnerSupportAccounts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDealerSalesCoordinators.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDealerPrincipals.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDealerAccountOfficers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReminderDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInactive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdAdmin
        '
        Me.grdAdmin.Dock = System.Windows.Forms.DockStyle.Left
        Me.grdAdmin.EmbeddedNavigator.Buttons.Edit.Visible = False
        Me.grdAdmin.EmbeddedNavigator.Buttons.Remove.Visible = False
        Me.grdAdmin.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grdAdmin.Location = New System.Drawing.Point(0, 40)
        Me.grdAdmin.MainView = Me.grdvAdmin
        Me.grdAdmin.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grdAdmin.Name = "grdAdmin"
        Me.grdAdmin.ShowOnlyPredefinedDetails = True
        Me.grdAdmin.Size = New System.Drawing.Size(344, 641)
        Me.grdAdmin.TabIndex = 0
        Me.grdAdmin.UseEmbeddedNavigator = True
        Me.grdAdmin.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvAdmin})
        '
        'grdvAdmin
        '
        Me.grdvAdmin.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colStatus, Me.colTitle, Me.colObsolete})
        Me.grdvAdmin.GridControl = Me.grdAdmin
        Me.grdvAdmin.Name = "grdvAdmin"
        Me.grdvAdmin.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.grdvAdmin.OptionsBehavior.Editable = False
        Me.grdvAdmin.OptionsDetail.EnableMasterViewMode = False
        Me.grdvAdmin.OptionsView.ColumnAutoWidth = False
        Me.grdvAdmin.OptionsView.ShowAutoFilterRow = True
        Me.grdvAdmin.OptionsView.ShowGroupPanel = False
        '
        'colStatus
        '
        Me.colStatus.Caption = "Status"
        Me.colStatus.Name = "colStatus"
        Me.colStatus.Visible = True
        Me.colStatus.VisibleIndex = 0
        '
        'colTitle
        '
        Me.colTitle.Caption = "Title"
        Me.colTitle.Name = "colTitle"
        Me.colTitle.Visible = True
        Me.colTitle.VisibleIndex = 1
        '
        'colObsolete
        '
        Me.colObsolete.Caption = "Inactive"
        Me.colObsolete.Name = "colObsolete"
        Me.colObsolete.Visible = True
        Me.colObsolete.VisibleIndex = 2
        Me.colObsolete.Width = 72
        '
        'BelnorexLoading1
        '
        Me.BelnorexLoading1.BackColor = System.Drawing.Color.White
        Me.BelnorexLoading1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BelnorexLoading1.ImageSize = 48
        Me.BelnorexLoading1.IsRunnning = False
        Me.BelnorexLoading1.Location = New System.Drawing.Point(0, 49)
        Me.BelnorexLoading1.Margin = New System.Windows.Forms.Padding(5)
        Me.BelnorexLoading1.Name = "BelnorexLoading1"
        Me.BelnorexLoading1.Size = New System.Drawing.Size(419, 270)
        Me.BelnorexLoading1.TabIndex = 1
        Me.BelnorexLoading1.Text = "   Loading..."
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnSave, Me.btnCancel, Me.BarButtonItem1})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 3
        '
        'Bar2
        '
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSave, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnCancel, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DisableClose = True
        Me.Bar2.OptionsBar.DisableCustomization = True
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "New"
        Me.BarButtonItem1.Id = 2
        Me.BarButtonItem1.ImageOptions.Image = CType(resources.GetObject("BarButtonItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem1.Name = "BarButtonItem1"
        Me.BarButtonItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save Changes"
        Me.btnSave.Enabled = False
        Me.btnSave.Id = 0
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.Name = "btnSave"
        '
        'btnCancel
        '
        Me.btnCancel.Caption = "Cancel Changes"
        Me.btnCancel.Enabled = False
        Me.btnCancel.Id = 1
        Me.btnCancel.ImageOptions.Image = CType(resources.GetObject("btnCancel.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCancel.Name = "btnCancel"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlTop.Size = New System.Drawing.Size(1042, 40)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 681)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1042, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 40)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 641)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1042, 40)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 641)
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.chkReminder)
        Me.LayoutControl1.Controls.Add(Me.chkSendENS)
        Me.LayoutControl1.Controls.Add(Me.txtComment)
        Me.LayoutControl1.Controls.Add(Me.txtMessage)
        Me.LayoutControl1.Controls.Add(Me.chkSalesPerson)
        Me.LayoutControl1.Controls.Add(Me.chkPartnerSupportManager)
        Me.LayoutControl1.Controls.Add(Me.chkPartnerSupportAccounts)
        Me.LayoutControl1.Controls.Add(Me.chkDealerSalesCoordinators)
        Me.LayoutControl1.Controls.Add(Me.chkDealerPrincipals)
        Me.LayoutControl1.Controls.Add(Me.chkDealerAccountOfficers)
        Me.LayoutControl1.Controls.Add(Me.luStatus)
        Me.LayoutControl1.Controls.Add(Me.WindowsUIButtonPanel1)
        Me.LayoutControl1.Controls.Add(Me.lstUsers)
        Me.LayoutControl1.Controls.Add(Me.txtReminderDays)
        Me.LayoutControl1.Controls.Add(Me.chkInactive)
        Me.LayoutControl1.Controls.Add(Me.txtTitle)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(350, 40)
        Me.LayoutControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1087, 133, 250, 350)
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(692, 641)
        Me.LayoutControl1.TabIndex = 6
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'chkReminder
        '
        Me.chkReminder.Location = New System.Drawing.Point(435, 98)
        Me.chkReminder.MenuManager = Me.BarManager1
        Me.chkReminder.Name = "chkReminder"
        Me.chkReminder.Properties.Caption = "Set Reminder"
        Me.chkReminder.Size = New System.Drawing.Size(220, 20)
        Me.chkReminder.StyleController = Me.LayoutControl1
        Me.chkReminder.TabIndex = 22
        '
        'chkSendENS
        '
        Me.chkSendENS.Location = New System.Drawing.Point(435, 72)
        Me.chkSendENS.MenuManager = Me.BarManager1
        Me.chkSendENS.Name = "chkSendENS"
        Me.chkSendENS.Properties.Caption = "Send ENS"
        Me.chkSendENS.Size = New System.Drawing.Size(220, 20)
        Me.chkSendENS.StyleController = Me.LayoutControl1
        Me.chkSendENS.TabIndex = 21
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(185, 180)
        Me.txtComment.MenuManager = Me.BarManager1
        Me.txtComment.MinimumSize = New System.Drawing.Size(0, 50)
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(470, 50)
        Me.txtComment.StyleController = Me.LayoutControl1
        Me.txtComment.TabIndex = 20
        '
        'txtMessage
        '
        Me.txtMessage.Location = New System.Drawing.Point(185, 124)
        Me.txtMessage.MenuManager = Me.BarManager1
        Me.txtMessage.MinimumSize = New System.Drawing.Size(0, 50)
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Size = New System.Drawing.Size(470, 50)
        Me.txtMessage.StyleController = Me.LayoutControl1
        Me.txtMessage.TabIndex = 19
        '
        'chkSalesPerson
        '
        Me.chkSalesPerson.Location = New System.Drawing.Point(31, 274)
        Me.chkSalesPerson.MenuManager = Me.BarManager1
        Me.chkSalesPerson.Name = "chkSalesPerson"
        Me.chkSalesPerson.Properties.Caption = "Sales Person"
        Me.chkSalesPerson.Size = New System.Drawing.Size(609, 20)
        Me.chkSalesPerson.StyleController = Me.LayoutControl1
        Me.chkSalesPerson.TabIndex = 18
        '
        'chkPartnerSupportManager
        '
        Me.chkPartnerSupportManager.Location = New System.Drawing.Point(31, 457)
        Me.chkPartnerSupportManager.MenuManager = Me.BarManager1
        Me.chkPartnerSupportManager.Name = "chkPartnerSupportManager"
        Me.chkPartnerSupportManager.Properties.Caption = "Partner Support Manager"
        Me.chkPartnerSupportManager.Size = New System.Drawing.Size(609, 20)
        Me.chkPartnerSupportManager.StyleController = Me.LayoutControl1
        Me.chkPartnerSupportManager.TabIndex = 16
        '
        'chkPartnerSupportAccounts
        '
        Me.chkPartnerSupportAccounts.Location = New System.Drawing.Point(31, 431)
        Me.chkPartnerSupportAccounts.MenuManager = Me.BarManager1
        Me.chkPartnerSupportAccounts.Name = "chkPartnerSupportAccounts"
        Me.chkPartnerSupportAccounts.Properties.Caption = "Partner Support Accounts"
        Me.chkPartnerSupportAccounts.Size = New System.Drawing.Size(609, 20)
        Me.chkPartnerSupportAccounts.StyleController = Me.LayoutControl1
        Me.chkPartnerSupportAccounts.TabIndex = 15
        '
        'chkDealerSalesCoordinators
        '
        Me.chkDealerSalesCoordinators.Location = New System.Drawing.Point(31, 352)
        Me.chkDealerSalesCoordinators.MenuManager = Me.BarManager1
        Me.chkDealerSalesCoordinators.Name = "chkDealerSalesCoordinators"
        Me.chkDealerSalesCoordinators.Properties.Caption = "Dealer Sales Coordinators"
        Me.chkDealerSalesCoordinators.Size = New System.Drawing.Size(609, 20)
        Me.chkDealerSalesCoordinators.StyleController = Me.LayoutControl1
        Me.chkDealerSalesCoordinators.TabIndex = 14
        '
        'chkDealerPrincipals
        '
        Me.chkDealerPrincipals.Location = New System.Drawing.Point(31, 326)
        Me.chkDealerPrincipals.MenuManager = Me.BarManager1
        Me.chkDealerPrincipals.Name = "chkDealerPrincipals"
        Me.chkDealerPrincipals.Properties.Caption = "Dealer Principals"
        Me.chkDealerPrincipals.Size = New System.Drawing.Size(609, 20)
        Me.chkDealerPrincipals.StyleController = Me.LayoutControl1
        Me.chkDealerPrincipals.TabIndex = 13
        '
        'chkDealerAccountOfficers
        '
        Me.chkDealerAccountOfficers.Location = New System.Drawing.Point(31, 300)
        Me.chkDealerAccountOfficers.MenuManager = Me.BarManager1
        Me.chkDealerAccountOfficers.Name = "chkDealerAccountOfficers"
        Me.chkDealerAccountOfficers.Properties.Caption = "Dealer Accounts Officers"
        Me.chkDealerAccountOfficers.Size = New System.Drawing.Size(609, 20)
        Me.chkDealerAccountOfficers.StyleController = Me.LayoutControl1
        Me.chkDealerAccountOfficers.TabIndex = 12
        '
        'luStatus
        '
        Me.luStatus.Location = New System.Drawing.Point(185, 16)
        Me.luStatus.MenuManager = Me.BarManager1
        Me.luStatus.Name = "luStatus"
        Me.luStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luStatus.Properties.NullText = ""
        Me.luStatus.Properties.NullValuePrompt = "<select status ...>"
        Me.luStatus.Size = New System.Drawing.Size(276, 22)
        Me.luStatus.StyleController = Me.LayoutControl1
        Me.luStatus.TabIndex = 10
        '
        'WindowsUIButtonPanel1
        '
        Me.WindowsUIButtonPanel1.ButtonInterval = 4
        Me.WindowsUIButtonPanel1.Buttons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraBars.Docking2010.WindowsUIButton("Add", CType(resources.GetObject("WindowsUIButtonPanel1.Buttons"), System.Drawing.Image), -1, DevExpress.XtraBars.Docking2010.ImageLocation.[Default], DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", False, -1, True, Nothing, True, False, True, Nothing, Nothing, -1, False, False), New DevExpress.XtraBars.Docking2010.WindowsUIButton("Remove", CType(resources.GetObject("WindowsUIButtonPanel1.Buttons1"), System.Drawing.Image), -1, DevExpress.XtraBars.Docking2010.ImageLocation.[Default], DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", False, -1, False, Nothing, True, False, True, Nothing, Nothing, -1, False, False)})
        Me.WindowsUIButtonPanel1.ContentAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.WindowsUIButtonPanel1.EnableImageTransparency = True
        Me.WindowsUIButtonPanel1.Location = New System.Drawing.Point(16, 723)
        Me.WindowsUIButtonPanel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.WindowsUIButtonPanel1.Name = "WindowsUIButtonPanel1"
        Me.WindowsUIButtonPanel1.Size = New System.Drawing.Size(639, 16)
        Me.WindowsUIButtonPanel1.TabIndex = 9
        Me.WindowsUIButtonPanel1.Text = "WindowsUIButtonPanel1"
        Me.WindowsUIButtonPanel1.UseButtonBackgroundImages = False
        '
        'lstUsers
        '
        Me.lstUsers.ContextButtonOptions.AllowGlyphSkinning = True
        Me.lstUsers.ContextButtonOptions.AllowHtmlText = True
        Me.lstUsers.ContextButtonOptions.AnimationType = DevExpress.Utils.ContextAnimationType.OutAnimation
        Me.lstUsers.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstUsers.Location = New System.Drawing.Point(16, 517)
        Me.lstUsers.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lstUsers.MinimumSize = New System.Drawing.Size(0, 200)
        Me.lstUsers.Name = "lstUsers"
        Me.lstUsers.Size = New System.Drawing.Size(639, 200)
        Me.lstUsers.StyleController = Me.LayoutControl1
        Me.lstUsers.TabIndex = 8
        '
        'txtReminderDays
        '
        Me.txtReminderDays.Location = New System.Drawing.Point(185, 72)
        Me.txtReminderDays.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtReminderDays.MenuManager = Me.BarManager1
        Me.txtReminderDays.Name = "txtReminderDays"
        Me.txtReminderDays.Properties.DisplayFormat.FormatString = "n0"
        Me.txtReminderDays.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtReminderDays.Size = New System.Drawing.Size(244, 22)
        Me.txtReminderDays.StyleController = Me.LayoutControl1
        Me.txtReminderDays.TabIndex = 7
        '
        'chkInactive
        '
        Me.chkInactive.Location = New System.Drawing.Point(467, 16)
        Me.chkInactive.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkInactive.MenuManager = Me.BarManager1
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Properties.Caption = "Inactive"
        Me.chkInactive.Size = New System.Drawing.Size(188, 20)
        Me.chkInactive.StyleController = Me.LayoutControl1
        Me.chkInactive.TabIndex = 5
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(185, 44)
        Me.txtTitle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTitle.MenuManager = Me.BarManager1
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(470, 22)
        Me.txtTitle.StyleController = Me.LayoutControl1
        Me.txtTitle.TabIndex = 4
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem4, Me.LayoutControlItem7, Me.LayoutControlGroup2, Me.LayoutControlItem6, Me.LayoutControlGroup3, Me.LayoutControlItem5, Me.LayoutControlItem8, Me.LayoutControlItem14, Me.LayoutControlItem16, Me.LayoutControlItem2, Me.LayoutControlItem3})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(671, 755)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.txtTitle
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 28)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(645, 28)
        Me.LayoutControlItem1.Text = "Title:"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(166, 16)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.txtReminderDays
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 56)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(419, 52)
        Me.LayoutControlItem4.Text = "Days for Reminder:"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(166, 16)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.luStatus
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(451, 28)
        Me.LayoutControlItem7.Text = "Status:"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(166, 16)
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem10, Me.LayoutControlItem9, Me.LayoutControlItem11, Me.LayoutControlItem15})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 220)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.OptionsItemText.TextToControlDistance = 4
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(645, 157)
        Me.LayoutControlGroup2.Text = "Dealer Contacts"
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.chkDealerPrincipals
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(615, 26)
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.chkDealerAccountOfficers
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(615, 26)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.chkDealerSalesCoordinators
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 78)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(615, 26)
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextVisible = False
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.chkSalesPerson
        Me.LayoutControlItem15.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(615, 26)
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem15.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.WindowsUIButtonPanel1
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 707)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(645, 22)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem12, Me.LayoutControlItem13})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 377)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.OptionsItemText.TextToControlDistance = 4
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(645, 105)
        Me.LayoutControlGroup3.Text = "TBSD"
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.chkPartnerSupportAccounts
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(615, 26)
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextVisible = False
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.chkPartnerSupportManager
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(615, 26)
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem13.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.lstUsers
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 482)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(645, 225)
        Me.LayoutControlItem5.Text = "Specific Users"
        Me.LayoutControlItem5.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(166, 16)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.txtMessage
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 108)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(645, 56)
        Me.LayoutControlItem8.Text = "Message"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(166, 16)
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.txtComment
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 164)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(645, 56)
        Me.LayoutControlItem14.Text = "Comment (Notes, not visible)"
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(166, 16)
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.chkSendENS
        Me.LayoutControlItem16.Location = New System.Drawing.Point(419, 56)
        Me.LayoutControlItem16.Name = "LayoutControlItem16"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(226, 26)
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem16.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.chkInactive
        Me.LayoutControlItem2.Location = New System.Drawing.Point(451, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(194, 28)
        Me.LayoutControlItem2.Text = "Inactive:"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.chkReminder
        Me.LayoutControlItem3.Location = New System.Drawing.Point(419, 82)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(226, 26)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'SplitterControl1
        '
        Me.SplitterControl1.Location = New System.Drawing.Point(344, 40)
        Me.SplitterControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SplitterControl1.Name = "SplitterControl1"
        Me.SplitterControl1.Size = New System.Drawing.Size(6, 641)
        Me.SplitterControl1.TabIndex = 7
        Me.SplitterControl1.TabStop = False
        '
        'AdminSaleStatusNotification
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Controls.Add(Me.SplitterControl1)
        Me.Controls.Add(Me.grdAdmin)
        Me.Controls.Add(Me.BelnorexLoading1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "AdminSaleStatusNotification"
        Me.Size = New System.Drawing.Size(1042, 681)
        CType(Me.grdAdmin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvAdmin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.chkReminder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSendENS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMessage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSalesPerson.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPartnerSupportManager.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPartnerSupportAccounts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDealerSalesCoordinators.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDealerPrincipals.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDealerAccountOfficers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReminderDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInactive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdAdmin As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdvAdmin As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BelnorexLoading1 As BelnorexLoading
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCancel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents colTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colObsolete As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents txtReminderDays As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkInactive As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterControl1 As DevExpress.XtraEditors.SplitterControl
    Friend WithEvents lstUsers As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents WindowsUIButtonPanel1 As DevExpress.XtraBars.Docking2010.WindowsUIButtonPanel
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents colStatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents luStatus As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents chkDealerSalesCoordinators As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkDealerPrincipals As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkDealerAccountOfficers As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents chkSalesPerson As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkPartnerSupportManager As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkPartnerSupportAccounts As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem15 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents chkSendENS As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtComment As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtMessage As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem16 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents chkReminder As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
End Class
