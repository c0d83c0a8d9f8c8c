<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlLogin
  Inherits DevExpress.XtraEditors.XtraUserControl

  'UserControl overrides dispose to clean up the component list.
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlLogin))
    Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
    Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
    Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
    Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Me.txtUsername = New DevExpress.XtraEditors.TextEdit()
    Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
    Me.chkLogFile = New DevExpress.XtraEditors.CheckEdit()
    Me.btnTrace = New DevExpress.XtraEditors.SimpleButton()
    Me.btnDebugServer = New DevExpress.XtraEditors.SimpleButton()
    Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
    Me.HyperlinkLabelControl1 = New DevExpress.XtraEditors.HyperlinkLabelControl()
    Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
    Me.luServer = New DevExpress.XtraEditors.LookUpEdit()
    Me.btnLogin = New DevExpress.XtraEditors.SimpleButton()
    Me.txtPassword = New DevExpress.XtraEditors.ButtonEdit()
    Me.txtServer = New DevExpress.XtraEditors.ButtonEdit()
    Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
    Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
    Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
    Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
    Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
    Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
    Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
    Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
    Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
    Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
    Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
    Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
    Me.lciServer = New DevExpress.XtraLayout.LayoutControlItem()
    Me.lciTrace = New DevExpress.XtraLayout.LayoutControlItem()
    Me.lciLog = New DevExpress.XtraLayout.LayoutControlItem()
    CType(Me.txtUsername.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.LayoutControl1.SuspendLayout()
    CType(Me.chkLogFile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.luServer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtServer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lciServer, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lciTrace, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lciLog, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'txtUsername
    '
    Me.txtUsername.EditValue = ""
    Me.txtUsername.Location = New System.Drawing.Point(87, 68)
    Me.txtUsername.Name = "txtUsername"
    Me.txtUsername.Size = New System.Drawing.Size(347, 24)
    Me.txtUsername.StyleController = Me.LayoutControl1
    Me.txtUsername.TabIndex = 1
    '
    'LayoutControl1
    '
    Me.LayoutControl1.Appearance.Control.FontSizeDelta = 3
    Me.LayoutControl1.Appearance.Control.Options.UseFont = True
    Me.LayoutControl1.Controls.Add(Me.chkLogFile)
    Me.LayoutControl1.Controls.Add(Me.btnTrace)
    Me.LayoutControl1.Controls.Add(Me.btnDebugServer)
    Me.LayoutControl1.Controls.Add(Me.SimpleButton1)
    Me.LayoutControl1.Controls.Add(Me.HyperlinkLabelControl1)
    Me.LayoutControl1.Controls.Add(Me.btnCancel)
    Me.LayoutControl1.Controls.Add(Me.luServer)
    Me.LayoutControl1.Controls.Add(Me.btnLogin)
    Me.LayoutControl1.Controls.Add(Me.txtUsername)
    Me.LayoutControl1.Controls.Add(Me.txtPassword)
    Me.LayoutControl1.Controls.Add(Me.txtServer)
    Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
    Me.LayoutControl1.Name = "LayoutControl1"
    Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(1056, 156, 650, 400))
    Me.LayoutControl1.Root = Me.Root
    Me.LayoutControl1.Size = New System.Drawing.Size(446, 357)
    Me.LayoutControl1.TabIndex = 18
    Me.LayoutControl1.Text = "LayoutControl1"
    '
    'chkLogFile
    '
    Me.chkLogFile.Location = New System.Drawing.Point(12, 235)
    Me.chkLogFile.Name = "chkLogFile"
    Me.chkLogFile.Properties.Caption = "Log to file"
    Me.chkLogFile.Size = New System.Drawing.Size(422, 22)
    Me.chkLogFile.StyleController = Me.LayoutControl1
    Me.chkLogFile.TabIndex = 17
    Me.chkLogFile.Visible = False
    '
    'btnTrace
    '
    Me.btnTrace.Appearance.Options.UseTextOptions = True
    Me.btnTrace.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
    Me.btnTrace.AutoWidthInLayoutControl = True
    Me.btnTrace.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
    Me.btnTrace.ImageOptions.SvgImage = CType(resources.GetObject("btnTrace.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
    Me.btnTrace.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
    Me.btnTrace.Location = New System.Drawing.Point(120, 208)
    Me.btnTrace.Name = "btnTrace"
    Me.btnTrace.Size = New System.Drawing.Size(88, 23)
    Me.btnTrace.StyleController = Me.LayoutControl1
    Me.btnTrace.TabIndex = 15
    Me.btnTrace.Text = "Trace On"
    Me.btnTrace.ToolTip = "Click here to configure servers"
    Me.btnTrace.Visible = False
    '
    'btnDebugServer
    '
    Me.btnDebugServer.Appearance.Options.UseTextOptions = True
    Me.btnDebugServer.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
    Me.btnDebugServer.AutoWidthInLayoutControl = True
    Me.btnDebugServer.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
    Me.btnDebugServer.ImageOptions.SvgImage = CType(resources.GetObject("btnDebugServer.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
    Me.btnDebugServer.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
    Me.btnDebugServer.Location = New System.Drawing.Point(12, 208)
    Me.btnDebugServer.Name = "btnDebugServer"
    Me.btnDebugServer.Size = New System.Drawing.Size(104, 23)
    Me.btnDebugServer.StyleController = Me.LayoutControl1
    Me.btnDebugServer.TabIndex = 14
    Me.btnDebugServer.Text = "Start Server"
    Me.btnDebugServer.ToolTip = "Click here to configure servers"
    Me.btnDebugServer.Visible = False
    '
    'SimpleButton1
    '
    Me.SimpleButton1.Appearance.Options.UseTextOptions = True
    Me.SimpleButton1.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
    Me.SimpleButton1.AutoWidthInLayoutControl = True
    Me.SimpleButton1.ImageOptions.Image = CType(resources.GetObject("SimpleButton1.ImageOptions.Image"), System.Drawing.Image)
    Me.SimpleButton1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
    Me.SimpleButton1.Location = New System.Drawing.Point(12, 181)
    Me.SimpleButton1.Name = "SimpleButton1"
    Me.SimpleButton1.Size = New System.Drawing.Size(87, 23)
    Me.SimpleButton1.StyleController = Me.LayoutControl1
    Me.SimpleButton1.TabIndex = 12
    Me.SimpleButton1.Text = "Configure"
    Me.SimpleButton1.ToolTip = "Click here to configure servers"
    '
    'HyperlinkLabelControl1
    '
    Me.HyperlinkLabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.HyperlinkLabelControl1.Cursor = System.Windows.Forms.Cursors.Hand
    Me.HyperlinkLabelControl1.Location = New System.Drawing.Point(87, 124)
    Me.HyperlinkLabelControl1.Name = "HyperlinkLabelControl1"
    Me.HyperlinkLabelControl1.Size = New System.Drawing.Size(347, 26)
    Me.HyperlinkLabelControl1.StyleController = Me.LayoutControl1
    Me.HyperlinkLabelControl1.TabIndex = 13
    Me.HyperlinkLabelControl1.Text = "Forgot Password/Reset Password"
    '
    'btnCancel
    '
    Me.btnCancel.AutoWidthInLayoutControl = True
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.ImageOptions.SvgImage = CType(resources.GetObject("btnCancel.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
    Me.btnCancel.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
    Me.btnCancel.Location = New System.Drawing.Point(306, 154)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Padding = New System.Windows.Forms.Padding(30, 0, 30, 0)
    Me.btnCancel.Size = New System.Drawing.Size(128, 23)
    Me.btnCancel.StyleController = Me.LayoutControl1
    Me.btnCancel.TabIndex = 4
    Me.btnCancel.Text = "Cancel"
    '
    'luServer
    '
    Me.luServer.Location = New System.Drawing.Point(87, 12)
    Me.luServer.Name = "luServer"
    Me.luServer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.luServer.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Display", "Title", 20, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.[Default], DevExpress.Data.ColumnSortOrder.Ascending, DevExpress.Utils.DefaultBoolean.[Default])})
    Me.luServer.Properties.DisplayMember = "Title"
    Me.luServer.Properties.NullText = ""
    Me.luServer.Size = New System.Drawing.Size(347, 24)
    Me.luServer.StyleController = Me.LayoutControl1
    ToolTipTitleItem1.Appearance.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
    ToolTipTitleItem1.Appearance.Options.UseImage = True
    ToolTipTitleItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
    ToolTipTitleItem1.Text = "BMS Server"
    ToolTipItem1.LeftIndent = 6
    ToolTipItem1.Text = "The BMS Server holds all your records including attachments and quote tools."
    ToolTipTitleItem2.LeftIndent = 6
    ToolTipTitleItem2.Text = "Click the arrow if you need to connect to a different server"
    SuperToolTip1.Items.Add(ToolTipTitleItem1)
    SuperToolTip1.Items.Add(ToolTipItem1)
    SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
    SuperToolTip1.Items.Add(ToolTipTitleItem2)
    Me.luServer.SuperTip = SuperToolTip1
    Me.luServer.TabIndex = 0
    '
    'btnLogin
    '
    Me.btnLogin.AutoWidthInLayoutControl = True
    Me.btnLogin.ImageOptions.SvgImage = CType(resources.GetObject("btnLogin.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
    Me.btnLogin.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
    Me.btnLogin.Location = New System.Drawing.Point(12, 154)
    Me.btnLogin.Name = "btnLogin"
    Me.btnLogin.Padding = New System.Windows.Forms.Padding(30, 0, 30, 0)
    Me.btnLogin.Size = New System.Drawing.Size(119, 23)
    Me.btnLogin.StyleController = Me.LayoutControl1
    Me.btnLogin.TabIndex = 3
    Me.btnLogin.Text = "Login"
    '
    'txtPassword
    '
    Me.txtPassword.EditValue = ""
    Me.txtPassword.Location = New System.Drawing.Point(87, 96)
    Me.txtPassword.Name = "txtPassword"
    EditorButtonImageOptions1.Image = CType(resources.GetObject("EditorButtonImageOptions1.Image"), System.Drawing.Image)
    Me.txtPassword.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
    Me.txtPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
    Me.txtPassword.Properties.UseSystemPasswordChar = True
    Me.txtPassword.Size = New System.Drawing.Size(347, 24)
    Me.txtPassword.StyleController = Me.LayoutControl1
    ToolTipTitleItem3.Text = "BMS Password"
    ToolTipItem2.LeftIndent = 6
    ToolTipItem2.Text = "This is case sensitive, if you are having trouble logging in check if you have Nu" &
    "m Lock on (if you use your keypad) and check if you have Caps Lock on."
    SuperToolTip2.Items.Add(ToolTipTitleItem3)
    SuperToolTip2.Items.Add(ToolTipItem2)
    Me.txtPassword.SuperTip = SuperToolTip2
    Me.txtPassword.TabIndex = 2
    '
    'txtServer
    '
    Me.txtServer.EditValue = "portal.example"
    Me.txtServer.Location = New System.Drawing.Point(87, 40)
    Me.txtServer.Name = "txtServer"
    EditorButtonImageOptions2.SvgImage = CType(resources.GetObject("EditorButtonImageOptions2.SvgImage"), DevExpress.Utils.Svg.SvgImage)
    EditorButtonImageOptions2.SvgImageSize = New System.Drawing.Size(16, 16)
    Me.txtServer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "Change server", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
    Me.txtServer.Properties.Mask.EditMask = "[a-zA-Z_\-0-9\.\/]*"
    Me.txtServer.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
    Me.txtServer.Properties.ReadOnly = True
    Me.txtServer.Size = New System.Drawing.Size(347, 24)
    Me.txtServer.StyleController = Me.LayoutControl1
    Me.txtServer.TabIndex = 18
    Me.txtServer.ToolTip = "portal.example is the default server"
    '
    'Root
    '
    Me.Root.AppearanceItemCaption.FontSizeDelta = 3
    Me.Root.AppearanceItemCaption.Options.UseFont = True
    Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
    Me.Root.GroupBordersVisible = False
    Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup2})
    Me.Root.Name = "Root"
    Me.Root.Size = New System.Drawing.Size(446, 357)
    Me.Root.TextVisible = False
    '
    'LayoutControlGroup2
    '
    Me.LayoutControlGroup2.GroupBordersVisible = False
    Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.EmptySpaceItem1, Me.LayoutControlItem5, Me.EmptySpaceItem3, Me.LayoutControlItem6, Me.LayoutControlItem8, Me.LayoutControlItem7, Me.lciServer, Me.lciTrace, Me.lciLog})
    Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
    Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
    Me.LayoutControlGroup2.Size = New System.Drawing.Size(426, 337)
    '
    'LayoutControlItem1
    '
    Me.LayoutControlItem1.Control = Me.luServer
    Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
    Me.LayoutControlItem1.Name = "LayoutControlItem1"
    Me.LayoutControlItem1.Size = New System.Drawing.Size(426, 28)
    Me.LayoutControlItem1.Text = "Server:"
    Me.LayoutControlItem1.TextSize = New System.Drawing.Size(72, 18)
    Me.LayoutControlItem1.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
    '
    'LayoutControlItem2
    '
    Me.LayoutControlItem2.Control = Me.txtUsername
    Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 56)
    Me.LayoutControlItem2.Name = "LayoutControlItem2"
    Me.LayoutControlItem2.Size = New System.Drawing.Size(426, 28)
    Me.LayoutControlItem2.Text = "Username:"
    Me.LayoutControlItem2.TextSize = New System.Drawing.Size(72, 18)
    '
    'LayoutControlItem3
    '
    Me.LayoutControlItem3.Control = Me.txtPassword
    Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 84)
    Me.LayoutControlItem3.Name = "LayoutControlItem3"
    Me.LayoutControlItem3.Size = New System.Drawing.Size(426, 28)
    Me.LayoutControlItem3.Text = "Password:"
    Me.LayoutControlItem3.TextSize = New System.Drawing.Size(72, 18)
    '
    'LayoutControlItem4
    '
    Me.LayoutControlItem4.Control = Me.HyperlinkLabelControl1
    Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 112)
    Me.LayoutControlItem4.MinSize = New System.Drawing.Size(221, 30)
    Me.LayoutControlItem4.Name = "LayoutControlItem4"
    Me.LayoutControlItem4.Size = New System.Drawing.Size(426, 30)
    Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
    Me.LayoutControlItem4.Text = " "
    Me.LayoutControlItem4.TextSize = New System.Drawing.Size(72, 18)
    '
    'EmptySpaceItem1
    '
    Me.EmptySpaceItem1.AllowHotTrack = False
    Me.EmptySpaceItem1.Location = New System.Drawing.Point(123, 142)
    Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
    Me.EmptySpaceItem1.Size = New System.Drawing.Size(171, 27)
    Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
    '
    'LayoutControlItem5
    '
    Me.LayoutControlItem5.Control = Me.btnLogin
    Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 142)
    Me.LayoutControlItem5.Name = "LayoutControlItem5"
    Me.LayoutControlItem5.Size = New System.Drawing.Size(123, 27)
    Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
    Me.LayoutControlItem5.TextVisible = False
    '
    'EmptySpaceItem3
    '
    Me.EmptySpaceItem3.AllowHotTrack = False
    Me.EmptySpaceItem3.Location = New System.Drawing.Point(0, 249)
    Me.EmptySpaceItem3.MinSize = New System.Drawing.Size(104, 24)
    Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
    Me.EmptySpaceItem3.Size = New System.Drawing.Size(426, 88)
    Me.EmptySpaceItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
    Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
    '
    'LayoutControlItem6
    '
    Me.LayoutControlItem6.Control = Me.btnCancel
    Me.LayoutControlItem6.Location = New System.Drawing.Point(294, 142)
    Me.LayoutControlItem6.Name = "LayoutControlItem6"
    Me.LayoutControlItem6.Size = New System.Drawing.Size(132, 27)
    Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
    Me.LayoutControlItem6.TextVisible = False
    '
    'LayoutControlItem8
    '
    Me.LayoutControlItem8.Control = Me.txtServer
    Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 28)
    Me.LayoutControlItem8.Name = "LayoutControlItem8"
    Me.LayoutControlItem8.Size = New System.Drawing.Size(426, 28)
    Me.LayoutControlItem8.Text = "Server:"
    Me.LayoutControlItem8.TextSize = New System.Drawing.Size(72, 18)
    '
    'LayoutControlItem7
    '
    Me.LayoutControlItem7.Control = Me.SimpleButton1
    Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 169)
    Me.LayoutControlItem7.Name = "LayoutControlItem7"
    Me.LayoutControlItem7.Size = New System.Drawing.Size(426, 27)
    Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
    Me.LayoutControlItem7.TextVisible = False
    Me.LayoutControlItem7.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
    '
    'lciServer
    '
    Me.lciServer.Control = Me.btnDebugServer
    Me.lciServer.Location = New System.Drawing.Point(0, 196)
    Me.lciServer.Name = "lciServer"
    Me.lciServer.Size = New System.Drawing.Size(108, 27)
    Me.lciServer.TextSize = New System.Drawing.Size(0, 0)
    Me.lciServer.TextVisible = False
    Me.lciServer.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
    '
    'lciTrace
    '
    Me.lciTrace.Control = Me.btnTrace
    Me.lciTrace.Location = New System.Drawing.Point(108, 196)
    Me.lciTrace.Name = "lciTrace"
    Me.lciTrace.Size = New System.Drawing.Size(318, 27)
    Me.lciTrace.TextSize = New System.Drawing.Size(0, 0)
    Me.lciTrace.TextVisible = False
    Me.lciTrace.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
    '
    'lciLog
    '
    Me.lciLog.Control = Me.chkLogFile
    Me.lciLog.Location = New System.Drawing.Point(0, 223)
    Me.lciLog.Name = "lciLog"
    Me.lciLog.Size = New System.Drawing.Size(426, 26)
    Me.lciLog.TextSize = New System.Drawing.Size(0, 0)
    Me.lciLog.TextVisible = False
    Me.lciLog.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
    '
    'ctlLogin
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.Controls.Add(Me.LayoutControl1)
    Me.Name = "ctlLogin"
    Me.Size = New System.Drawing.Size(446, 357)
    CType(Me.txtUsername.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.LayoutControl1.ResumeLayout(False)
    CType(Me.chkLogFile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.luServer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtServer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lciServer, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lciTrace, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lciLog, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Public WithEvents luServer As DevExpress.XtraEditors.LookUpEdit
  Public WithEvents txtUsername As DevExpress.XtraEditors.TextEdit
  Public WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
  Public WithEvents btnLogin As DevExpress.XtraEditors.SimpleButton
  Public WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents HyperlinkLabelControl1 As DevExpress.XtraEditors.HyperlinkLabelControl
  Friend WithEvents txtPassword As DevExpress.XtraEditors.ButtonEdit
  Public WithEvents btnDebugServer As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents chkLogFile As DevExpress.XtraEditors.CheckEdit
  Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
  Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
  Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
  Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
  Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lciServer As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lciLog As DevExpress.XtraLayout.LayoutControlItem
  Public WithEvents btnTrace As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents lciTrace As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
  Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents txtServer As DevExpress.XtraEditors.ButtonEdit

End Class
