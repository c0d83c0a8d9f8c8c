<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserPortalUserDetailedWidget
    Inherits Belnorex.UserPortalBaseWidget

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
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.gridUsers = New Belnorex.BelnorexGrid()
        Me.FlyoutPanel1 = New DevExpress.Utils.FlyoutPanel()
        Me.FlyoutPanelControl1 = New DevExpress.Utils.FlyoutPanelControl()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.lblLastPasswordChange = New DevExpress.XtraEditors.LabelControl()
        Me.chkIsDealerPrincipal = New DevExpress.XtraEditors.CheckEdit()
        Me.chkIsSalesCoordinator = New DevExpress.XtraEditors.CheckEdit()
        Me.chkIsAccountsOfficer = New DevExpress.XtraEditors.CheckEdit()
        Me.chkIsSalesPerson = New DevExpress.XtraEditors.CheckEdit()
        Me.chkInactive = New DevExpress.XtraEditors.CheckEdit()
        Me.chkAllowLogin = New DevExpress.XtraEditors.CheckEdit()
        Me.luRole = New Belnorex.xUi.BelnorexLookupEdit()
        Me.txtEmailAddress = New DevExpress.XtraEditors.TextEdit()
        Me.txtMobile = New DevExpress.XtraEditors.TextEdit()
        Me.txtPosition = New DevExpress.XtraEditors.TextEdit()
        Me.txtFullname = New DevExpress.XtraEditors.TextEdit()
        Me.txtUsername = New DevExpress.XtraEditors.TextEdit()
        Me.txtPassword = New DevExpress.XtraEditors.ButtonEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciUsername = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lciFullname = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPosition = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciMobile = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciRole = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciEmailAddress = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAllowLogin = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciInactive = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciIsSalesPerson = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciIsAccountsOfficer = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciIsSalesCoordinator = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciIsDealerPrincipal = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.errorProvider = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.chkBMSAdministrator = New DevExpress.XtraEditors.CheckEdit()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleSeparator1 = New DevExpress.XtraLayout.SimpleSeparator()
        Me.SimpleSeparator2 = New DevExpress.XtraLayout.SimpleSeparator()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanel1.SuspendLayout()
        CType(Me.FlyoutPanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanelControl1.SuspendLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.chkIsDealerPrincipal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsSalesCoordinator.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsAccountsOfficer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsSalesPerson.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInactive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAllowLogin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luRole.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmailAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMobile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPosition.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFullname.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUsername.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciUsername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFullname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMobile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciRole, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEmailAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAllowLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInactive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciIsSalesPerson, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciIsAccountsOfficer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciIsSalesCoordinator, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciIsDealerPrincipal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBMSAdministrator.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleSeparator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridUsers
        '
        Me.gridUsers.BarManager = Nothing
        Me.gridUsers.Collection = Nothing
        Me.gridUsers.CustomisationKey = "-BelnorexGrid"
        Me.gridUsers.DataType = Nothing
        Me.gridUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridUsers.IsReadOnly = False
        Me.gridUsers.Location = New System.Drawing.Point(0, 0)
        Me.gridUsers.Name = "gridUsers"
        Me.gridUsers.ShowEmptyGridText = DevExpress.Utils.DefaultBoolean.[True]
        Me.gridUsers.Size = New System.Drawing.Size(1015, 708)
        Me.gridUsers.TabIndex = 0
        '
        'FlyoutPanel1
        '
        Me.FlyoutPanel1.Controls.Add(Me.FlyoutPanelControl1)
        Me.FlyoutPanel1.Location = New System.Drawing.Point(229, 153)
        Me.FlyoutPanel1.Name = "FlyoutPanel1"
        Me.FlyoutPanel1.Options.AnchorType = DevExpress.Utils.Win.PopupToolWindowAnchor.Center
        Me.FlyoutPanel1.Options.AnimationType = DevExpress.Utils.Win.PopupToolWindowAnimation.None
        Me.FlyoutPanel1.OptionsButtonPanel.ButtonPanelLocation = DevExpress.Utils.FlyoutPanelButtonPanelLocation.Bottom
        ButtonImageOptions1.SvgImage = Global.Belnorex.Resources.Images.OkSvg
        ButtonImageOptions1.SvgImageSize = New System.Drawing.Size(24, 24)
        ButtonImageOptions2.SvgImage = Global.Belnorex.Resources.Images.CancelSvg
        ButtonImageOptions2.SvgImageSize = New System.Drawing.Size(24, 24)
        Me.FlyoutPanel1.OptionsButtonPanel.Buttons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.Utils.PeekFormButton("Save", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, True, -1, False), New DevExpress.Utils.PeekFormButton("Cancel", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, False, -1, False)})
        Me.FlyoutPanel1.OptionsButtonPanel.ShowButtonPanel = True
        Me.FlyoutPanel1.OwnerControl = Me
        Me.FlyoutPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 30)
        Me.FlyoutPanel1.Size = New System.Drawing.Size(486, 416)
        Me.FlyoutPanel1.TabIndex = 1
        '
        'FlyoutPanelControl1
        '
        Me.FlyoutPanelControl1.Controls.Add(Me.LayoutControl1)
        Me.FlyoutPanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlyoutPanelControl1.FlyoutPanel = Me.FlyoutPanel1
        Me.FlyoutPanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.FlyoutPanelControl1.Name = "FlyoutPanelControl1"
        Me.FlyoutPanelControl1.Size = New System.Drawing.Size(486, 386)
        Me.FlyoutPanelControl1.TabIndex = 0
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.chkBMSAdministrator)
        Me.LayoutControl1.Controls.Add(Me.lblLastPasswordChange)
        Me.LayoutControl1.Controls.Add(Me.chkIsDealerPrincipal)
        Me.LayoutControl1.Controls.Add(Me.chkIsSalesCoordinator)
        Me.LayoutControl1.Controls.Add(Me.chkIsAccountsOfficer)
        Me.LayoutControl1.Controls.Add(Me.chkIsSalesPerson)
        Me.LayoutControl1.Controls.Add(Me.chkInactive)
        Me.LayoutControl1.Controls.Add(Me.chkAllowLogin)
        Me.LayoutControl1.Controls.Add(Me.luRole)
        Me.LayoutControl1.Controls.Add(Me.txtEmailAddress)
        Me.LayoutControl1.Controls.Add(Me.txtMobile)
        Me.LayoutControl1.Controls.Add(Me.txtPosition)
        Me.LayoutControl1.Controls.Add(Me.txtFullname)
        Me.LayoutControl1.Controls.Add(Me.txtUsername)
        Me.LayoutControl1.Controls.Add(Me.txtPassword)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(2, 2)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(482, 382)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'lblLastPasswordChange
        '
        Me.lblLastPasswordChange.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblLastPasswordChange.Location = New System.Drawing.Point(316, 180)
        Me.lblLastPasswordChange.Name = "lblLastPasswordChange"
        Me.lblLastPasswordChange.Size = New System.Drawing.Size(154, 13)
        Me.lblLastPasswordChange.StyleController = Me.LayoutControl1
        Me.lblLastPasswordChange.TabIndex = 17
        Me.lblLastPasswordChange.Text = "-"
        '
        'chkIsDealerPrincipal
        '
        Me.chkIsDealerPrincipal.Location = New System.Drawing.Point(12, 298)
        Me.chkIsDealerPrincipal.Name = "chkIsDealerPrincipal"
        Me.chkIsDealerPrincipal.Properties.Caption = "Is Dealer Principal"
        Me.chkIsDealerPrincipal.Size = New System.Drawing.Size(227, 19)
        Me.chkIsDealerPrincipal.StyleController = Me.LayoutControl1
        Me.chkIsDealerPrincipal.TabIndex = 15
        '
        'chkIsSalesCoordinator
        '
        Me.chkIsSalesCoordinator.Location = New System.Drawing.Point(12, 275)
        Me.chkIsSalesCoordinator.Name = "chkIsSalesCoordinator"
        Me.chkIsSalesCoordinator.Properties.Caption = "Is Sales Co-ordinator"
        Me.chkIsSalesCoordinator.Size = New System.Drawing.Size(227, 19)
        Me.chkIsSalesCoordinator.StyleController = Me.LayoutControl1
        Me.chkIsSalesCoordinator.TabIndex = 14
        '
        'chkIsAccountsOfficer
        '
        Me.chkIsAccountsOfficer.Location = New System.Drawing.Point(12, 252)
        Me.chkIsAccountsOfficer.Name = "chkIsAccountsOfficer"
        Me.chkIsAccountsOfficer.Properties.Caption = "Is Accounts Officer"
        Me.chkIsAccountsOfficer.Size = New System.Drawing.Size(227, 19)
        Me.chkIsAccountsOfficer.StyleController = Me.LayoutControl1
        Me.chkIsAccountsOfficer.TabIndex = 13
        '
        'chkIsSalesPerson
        '
        Me.chkIsSalesPerson.Location = New System.Drawing.Point(12, 229)
        Me.chkIsSalesPerson.Name = "chkIsSalesPerson"
        Me.chkIsSalesPerson.Properties.Caption = "Is Sales Person"
        Me.chkIsSalesPerson.Size = New System.Drawing.Size(227, 19)
        Me.chkIsSalesPerson.StyleController = Me.LayoutControl1
        Me.chkIsSalesPerson.TabIndex = 12
        '
        'chkInactive
        '
        Me.chkInactive.Location = New System.Drawing.Point(12, 179)
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Properties.Caption = "Inactive (Hide User)"
        Me.chkInactive.Size = New System.Drawing.Size(227, 19)
        Me.chkInactive.StyleController = Me.LayoutControl1
        Me.chkInactive.TabIndex = 11
        '
        'chkAllowLogin
        '
        Me.chkAllowLogin.Location = New System.Drawing.Point(12, 156)
        Me.chkAllowLogin.Name = "chkAllowLogin"
        Me.chkAllowLogin.Properties.Caption = "Allow Login?"
        Me.chkAllowLogin.Size = New System.Drawing.Size(227, 19)
        Me.chkAllowLogin.StyleController = Me.LayoutControl1
        Me.chkAllowLogin.TabIndex = 10
        '
        'luRole
        '
        Me.luRole.Location = New System.Drawing.Point(85, 132)
        Me.luRole.Name = "luRole"
        Me.luRole.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luRole.Properties.NullText = "<No Role Selected>"
        Me.luRole.Size = New System.Drawing.Size(385, 20)
        Me.luRole.StyleController = Me.LayoutControl1
        Me.luRole.TabIndex = 9
        '
        'txtEmailAddress
        '
        Me.txtEmailAddress.Location = New System.Drawing.Point(85, 84)
        Me.txtEmailAddress.Name = "txtEmailAddress"
        Me.txtEmailAddress.Size = New System.Drawing.Size(385, 20)
        Me.txtEmailAddress.StyleController = Me.LayoutControl1
        Me.txtEmailAddress.TabIndex = 8
        '
        'txtMobile
        '
        Me.txtMobile.Location = New System.Drawing.Point(85, 108)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(385, 20)
        Me.txtMobile.StyleController = Me.LayoutControl1
        Me.txtMobile.TabIndex = 7
        '
        'txtPosition
        '
        Me.txtPosition.Location = New System.Drawing.Point(85, 60)
        Me.txtPosition.Name = "txtPosition"
        Me.txtPosition.Size = New System.Drawing.Size(385, 20)
        Me.txtPosition.StyleController = Me.LayoutControl1
        Me.txtPosition.TabIndex = 6
        '
        'txtFullname
        '
        Me.txtFullname.Location = New System.Drawing.Point(85, 36)
        Me.txtFullname.Name = "txtFullname"
        Me.txtFullname.Size = New System.Drawing.Size(385, 20)
        Me.txtFullname.StyleController = Me.LayoutControl1
        Me.txtFullname.TabIndex = 5
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(85, 12)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(385, 20)
        Me.txtUsername.StyleController = Me.LayoutControl1
        Me.txtUsername.TabIndex = 4
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(316, 156)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Reset Password", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtPassword.Properties.EditValueChangedDelay = 500
        Me.txtPassword.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.txtPassword.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtPassword.Size = New System.Drawing.Size(154, 20)
        Me.txtPassword.StyleController = Me.LayoutControl1
        Me.txtPassword.TabIndex = 18
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciUsername, Me.EmptySpaceItem1, Me.lciFullname, Me.lciPosition, Me.lciMobile, Me.lciRole, Me.lciEmailAddress, Me.lciAllowLogin, Me.lciInactive, Me.lciIsSalesPerson, Me.lciIsAccountsOfficer, Me.lciIsSalesCoordinator, Me.lciIsDealerPrincipal, Me.LayoutControlItem14, Me.LayoutControlItem1, Me.LayoutControlItem2, Me.SimpleSeparator1, Me.SimpleSeparator2})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(482, 382)
        Me.Root.TextVisible = False
        '
        'lciUsername
        '
        Me.lciUsername.Control = Me.txtUsername
        Me.lciUsername.Location = New System.Drawing.Point(0, 0)
        Me.lciUsername.Name = "lciUsername"
        Me.lciUsername.Size = New System.Drawing.Size(462, 24)
        Me.lciUsername.Text = "Username"
        Me.lciUsername.TextSize = New System.Drawing.Size(70, 13)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(231, 185)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(231, 177)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'lciFullname
        '
        Me.lciFullname.Control = Me.txtFullname
        Me.lciFullname.Location = New System.Drawing.Point(0, 24)
        Me.lciFullname.Name = "lciFullname"
        Me.lciFullname.Size = New System.Drawing.Size(462, 24)
        Me.lciFullname.Text = "Fullname"
        Me.lciFullname.TextSize = New System.Drawing.Size(70, 13)
        '
        'lciPosition
        '
        Me.lciPosition.Control = Me.txtPosition
        Me.lciPosition.Location = New System.Drawing.Point(0, 48)
        Me.lciPosition.Name = "lciPosition"
        Me.lciPosition.Size = New System.Drawing.Size(462, 24)
        Me.lciPosition.Text = "Position"
        Me.lciPosition.TextSize = New System.Drawing.Size(70, 13)
        '
        'lciMobile
        '
        Me.lciMobile.Control = Me.txtMobile
        Me.lciMobile.Location = New System.Drawing.Point(0, 96)
        Me.lciMobile.Name = "lciMobile"
        Me.lciMobile.Size = New System.Drawing.Size(462, 24)
        Me.lciMobile.Text = "Mobile"
        Me.lciMobile.TextSize = New System.Drawing.Size(70, 13)
        '
        'lciRole
        '
        Me.lciRole.Control = Me.luRole
        Me.lciRole.Location = New System.Drawing.Point(0, 120)
        Me.lciRole.Name = "lciRole"
        Me.lciRole.Size = New System.Drawing.Size(462, 24)
        Me.lciRole.Text = "Security Role"
        Me.lciRole.TextSize = New System.Drawing.Size(70, 13)
        '
        'lciEmailAddress
        '
        Me.lciEmailAddress.Control = Me.txtEmailAddress
        Me.lciEmailAddress.Location = New System.Drawing.Point(0, 72)
        Me.lciEmailAddress.Name = "lciEmailAddress"
        Me.lciEmailAddress.Size = New System.Drawing.Size(462, 24)
        Me.lciEmailAddress.Text = "Email Address"
        Me.lciEmailAddress.TextSize = New System.Drawing.Size(70, 13)
        '
        'lciAllowLogin
        '
        Me.lciAllowLogin.Control = Me.chkAllowLogin
        Me.lciAllowLogin.Location = New System.Drawing.Point(0, 144)
        Me.lciAllowLogin.Name = "lciAllowLogin"
        Me.lciAllowLogin.Size = New System.Drawing.Size(231, 23)
        Me.lciAllowLogin.TextSize = New System.Drawing.Size(0, 0)
        Me.lciAllowLogin.TextVisible = False
        '
        'lciInactive
        '
        Me.lciInactive.Control = Me.chkInactive
        Me.lciInactive.Location = New System.Drawing.Point(0, 167)
        Me.lciInactive.Name = "lciInactive"
        Me.lciInactive.Size = New System.Drawing.Size(231, 23)
        Me.lciInactive.TextSize = New System.Drawing.Size(0, 0)
        Me.lciInactive.TextVisible = False
        '
        'lciIsSalesPerson
        '
        Me.lciIsSalesPerson.Control = Me.chkIsSalesPerson
        Me.lciIsSalesPerson.Location = New System.Drawing.Point(0, 217)
        Me.lciIsSalesPerson.Name = "lciIsSalesPerson"
        Me.lciIsSalesPerson.Size = New System.Drawing.Size(231, 23)
        Me.lciIsSalesPerson.TextSize = New System.Drawing.Size(0, 0)
        Me.lciIsSalesPerson.TextVisible = False
        '
        'lciIsAccountsOfficer
        '
        Me.lciIsAccountsOfficer.Control = Me.chkIsAccountsOfficer
        Me.lciIsAccountsOfficer.Location = New System.Drawing.Point(0, 240)
        Me.lciIsAccountsOfficer.Name = "lciIsAccountsOfficer"
        Me.lciIsAccountsOfficer.Size = New System.Drawing.Size(231, 23)
        Me.lciIsAccountsOfficer.TextSize = New System.Drawing.Size(0, 0)
        Me.lciIsAccountsOfficer.TextVisible = False
        '
        'lciIsSalesCoordinator
        '
        Me.lciIsSalesCoordinator.Control = Me.chkIsSalesCoordinator
        Me.lciIsSalesCoordinator.Location = New System.Drawing.Point(0, 263)
        Me.lciIsSalesCoordinator.Name = "lciIsSalesCoordinator"
        Me.lciIsSalesCoordinator.Size = New System.Drawing.Size(231, 23)
        Me.lciIsSalesCoordinator.TextSize = New System.Drawing.Size(0, 0)
        Me.lciIsSalesCoordinator.TextVisible = False
        '
        'lciIsDealerPrincipal
        '
        Me.lciIsDealerPrincipal.Control = Me.chkIsDealerPrincipal
        Me.lciIsDealerPrincipal.Location = New System.Drawing.Point(0, 286)
        Me.lciIsDealerPrincipal.Name = "lciIsDealerPrincipal"
        Me.lciIsDealerPrincipal.Size = New System.Drawing.Size(231, 76)
        Me.lciIsDealerPrincipal.TextSize = New System.Drawing.Size(0, 0)
        Me.lciIsDealerPrincipal.TextVisible = False
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.lblLastPasswordChange
        Me.LayoutControlItem14.Location = New System.Drawing.Point(231, 168)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(231, 17)
        Me.LayoutControlItem14.Text = "Last Changed:"
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(70, 13)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.txtPassword
        Me.LayoutControlItem1.Location = New System.Drawing.Point(231, 144)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(231, 24)
        Me.LayoutControlItem1.Text = "Password"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(70, 13)
        '
        'errorProvider
        '
        Me.errorProvider.ContainerControl = Me.LayoutControl1
        '
        'chkBMSAdministrator
        '
        Me.chkBMSAdministrator.Location = New System.Drawing.Point(12, 204)
        Me.chkBMSAdministrator.Name = "chkBMSAdministrator"
        Me.chkBMSAdministrator.Properties.Caption = "Is BMS Administrator"
        Me.chkBMSAdministrator.Size = New System.Drawing.Size(227, 19)
        Me.chkBMSAdministrator.StyleController = Me.LayoutControl1
        Me.chkBMSAdministrator.TabIndex = 19
        Me.chkBMSAdministrator.ToolTip = "Is the user allowed to edit User information" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Please Note: Can only edit people of their role or under)"
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.chkBMSAdministrator
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 192)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(231, 23)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'SimpleSeparator1
        '
        Me.SimpleSeparator1.AllowHotTrack = False
        Me.SimpleSeparator1.Location = New System.Drawing.Point(0, 190)
        Me.SimpleSeparator1.Name = "SimpleSeparator1"
        Me.SimpleSeparator1.Size = New System.Drawing.Size(231, 2)
        '
        'SimpleSeparator2
        '
        Me.SimpleSeparator2.AllowHotTrack = False
        Me.SimpleSeparator2.Location = New System.Drawing.Point(0, 215)
        Me.SimpleSeparator2.Name = "SimpleSeparator2"
        Me.SimpleSeparator2.Size = New System.Drawing.Size(231, 2)
        '
        'UserPortalUserDetailedWidget
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.FlyoutPanel1)
        Me.Controls.Add(Me.gridUsers)
        Me.Name = "UserPortalUserDetailedWidget"
        Me.Size = New System.Drawing.Size(1015, 708)
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanel1.ResumeLayout(False)
        CType(Me.FlyoutPanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanelControl1.ResumeLayout(False)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.chkIsDealerPrincipal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsSalesCoordinator.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsAccountsOfficer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsSalesPerson.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInactive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAllowLogin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luRole.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmailAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMobile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPosition.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFullname.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUsername.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciUsername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFullname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPosition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciMobile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciRole, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciEmailAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAllowLogin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInactive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciIsSalesPerson, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciIsAccountsOfficer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciIsSalesCoordinator, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciIsDealerPrincipal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBMSAdministrator.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gridUsers As BelnorexGrid
    Friend WithEvents FlyoutPanel1 As DevExpress.Utils.FlyoutPanel
    Friend WithEvents FlyoutPanelControl1 As DevExpress.Utils.FlyoutPanelControl
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents txtFullname As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtUsername As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciUsername As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents lciFullname As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblLastPasswordChange As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkIsDealerPrincipal As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkIsSalesCoordinator As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkIsAccountsOfficer As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkIsSalesPerson As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkInactive As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkAllowLogin As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents luRole As Belnorex.xUi.BelnorexLookupEdit
    Friend WithEvents txtEmailAddress As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMobile As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPosition As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciPosition As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciMobile As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciRole As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciEmailAddress As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciAllowLogin As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciInactive As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciIsSalesPerson As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciIsAccountsOfficer As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciIsSalesCoordinator As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciIsDealerPrincipal As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents errorProvider As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents txtPassword As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents chkBMSAdministrator As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleSeparator1 As DevExpress.XtraLayout.SimpleSeparator
    Friend WithEvents SimpleSeparator2 As DevExpress.XtraLayout.SimpleSeparator
End Class
