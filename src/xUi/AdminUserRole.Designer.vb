Namespace xUi
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdminUserRole
    Inherits Belnorex.AdminDetailBase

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
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.lstUserRoles = New Belnorex.BelnorexListEdit()
        Me.lstDealerGroups = New Belnorex.BelnorexListEdit()
        Me.luBase = New DevExpress.XtraEditors.LookUpEdit()
        Me.tlObject = New DevExpress.XtraTreeList.TreeList()
        Me.colAccessTitle = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colAccessValue = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.btnSaveClose = New DevExpress.XtraEditors.SimpleButton()
        Me.BelnorexRoleEditor1 = New BelnorexRoleEditor()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.txtTitle = New DevExpress.XtraEditors.TextEdit()
        Me.btnAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.lstRoles = New DevExpress.XtraEditors.ListBoxControl()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.lcgDetail = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lciSave = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCancel = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSaveClose = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tgMain = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.tabObjectAccess = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabPermission = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabDealerGroups = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabUserRoles = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.luBase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tlObject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstRoles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSaveClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tgMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabObjectAccess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabPermission, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabDealerGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabUserRoles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.lstUserRoles)
        Me.LayoutControl1.Controls.Add(Me.lstDealerGroups)
        Me.LayoutControl1.Controls.Add(Me.luBase)
        Me.LayoutControl1.Controls.Add(Me.tlObject)
        Me.LayoutControl1.Controls.Add(Me.btnSaveClose)
        Me.LayoutControl1.Controls.Add(Me.BelnorexRoleEditor1)
        Me.LayoutControl1.Controls.Add(Me.btnCancel)
        Me.LayoutControl1.Controls.Add(Me.txtTitle)
        Me.LayoutControl1.Controls.Add(Me.btnAdd)
        Me.LayoutControl1.Controls.Add(Me.lstRoles)
        Me.LayoutControl1.Controls.Add(Me.btnSave)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(825, 768)
        Me.LayoutControl1.TabIndex = 26
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'lstUserRoles
        '
        Me.lstUserRoles.BaseCollection = Nothing
        Me.lstUserRoles.DisplayMember = ""
        Me.lstUserRoles.IsReadOnly = False
        Me.lstUserRoles.Location = New System.Drawing.Point(268, 132)
        Me.lstUserRoles.Name = "lstUserRoles"
        Me.lstUserRoles.SelectedCollection = Nothing
        Me.lstUserRoles.Size = New System.Drawing.Size(546, 625)
        Me.lstUserRoles.TabIndex = 16
        '
        'lstDealerGroups
        '
        Me.lstDealerGroups.BaseCollection = Nothing
        Me.lstDealerGroups.DisplayMember = ""
        Me.lstDealerGroups.IsReadOnly = False
        Me.lstDealerGroups.Location = New System.Drawing.Point(268, 132)
        Me.lstDealerGroups.Name = "lstDealerGroups"
        Me.lstDealerGroups.SelectedCollection = Nothing
        Me.lstDealerGroups.Size = New System.Drawing.Size(546, 625)
        Me.lstDealerGroups.TabIndex = 15
        '
        'luBase
        '
        Me.luBase.Location = New System.Drawing.Point(315, 76)
        Me.luBase.Name = "luBase"
        Me.luBase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.luBase.Properties.NullText = "<no base>"
        Me.luBase.Size = New System.Drawing.Size(502, 20)
        Me.luBase.StyleController = Me.LayoutControl1
        Me.luBase.TabIndex = 14
        '
        'tlObject
        '
        Me.tlObject.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.colAccessTitle, Me.colAccessValue})
        Me.tlObject.Cursor = System.Windows.Forms.Cursors.Default
        Me.tlObject.Location = New System.Drawing.Point(268, 132)
        Me.tlObject.Name = "tlObject"
        Me.tlObject.Size = New System.Drawing.Size(546, 625)
        Me.tlObject.TabIndex = 13
        '
        'colAccessTitle
        '
        Me.colAccessTitle.Caption = "Title"
        Me.colAccessTitle.FieldName = "Title"
        Me.colAccessTitle.Name = "colAccessTitle"
        Me.colAccessTitle.Visible = True
        Me.colAccessTitle.VisibleIndex = 0
        '
        'colAccessValue
        '
        Me.colAccessValue.Caption = "Access"
        Me.colAccessValue.FieldName = "Value"
        Me.colAccessValue.Name = "colAccessValue"
        Me.colAccessValue.Visible = True
        Me.colAccessValue.VisibleIndex = 1
        '
        'btnSaveClose
        '
        Me.btnSaveClose.Location = New System.Drawing.Point(445, 5)
        Me.btnSaveClose.Name = "btnSaveClose"
        Me.btnSaveClose.Size = New System.Drawing.Size(196, 22)
        Me.btnSaveClose.StyleController = Me.LayoutControl1
        Me.btnSaveClose.TabIndex = 12
        Me.btnSaveClose.Text = "Save && Close"
        '
        'BelnorexRoleEditor1
        '
        Me.BelnorexRoleEditor1.CurrentRole = Nothing
        Me.BelnorexRoleEditor1.IsReadOnly = False
        Me.BelnorexRoleEditor1.Location = New System.Drawing.Point(266, 130)
        Me.BelnorexRoleEditor1.Name = "BelnorexRoleEditor1"
        Me.BelnorexRoleEditor1.Size = New System.Drawing.Size(550, 629)
        Me.BelnorexRoleEditor1.TabIndex = 11
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(645, 5)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(175, 22)
        Me.btnCancel.StyleController = Me.LayoutControl1
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(315, 46)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(502, 20)
        Me.txtTitle.StyleController = Me.LayoutControl1
        Me.txtTitle.TabIndex = 7
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(5, 5)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(243, 22)
        Me.btnAdd.StyleController = Me.LayoutControl1
        Me.btnAdd.TabIndex = 5
        Me.btnAdd.Text = "Add New User Role"
        '
        'lstRoles
        '
        Me.lstRoles.Location = New System.Drawing.Point(5, 31)
        Me.lstRoles.Name = "lstRoles"
        Me.lstRoles.Size = New System.Drawing.Size(243, 732)
        Me.lstRoles.StyleController = Me.LayoutControl1
        Me.lstRoles.TabIndex = 4
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(262, 5)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(179, 22)
        Me.btnSave.StyleController = Me.LayoutControl1
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "Save"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.SplitterItem1, Me.lcgDetail})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(825, 768)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.lstRoles
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(247, 736)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.btnAdd
        Me.LayoutControlItem2.CustomizationFormText = "LayoutControlItem2"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(247, 26)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.CustomizationFormText = "SplitterItem1"
        Me.SplitterItem1.Location = New System.Drawing.Point(247, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(10, 762)
        '
        'lcgDetail
        '
        Me.lcgDetail.CustomizationFormText = "LayoutControlGroup2"
        Me.lcgDetail.GroupBordersVisible = False
        Me.lcgDetail.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4, Me.EmptySpaceItem3, Me.lciSave, Me.lciCancel, Me.lciSaveClose, Me.tgMain, Me.LayoutControlItem5})
        Me.lcgDetail.Location = New System.Drawing.Point(257, 0)
        Me.lcgDetail.Name = "lcgDetail"
        Me.lcgDetail.Size = New System.Drawing.Size(562, 762)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.txtTitle
        Me.LayoutControlItem4.CustomizationFormText = "Title:"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 38)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem4.Size = New System.Drawing.Size(562, 30)
        Me.LayoutControlItem4.Text = "Title:"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(47, 13)
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.CustomizationFormText = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(0, 26)
        Me.EmptySpaceItem3.MaxSize = New System.Drawing.Size(0, 12)
        Me.EmptySpaceItem3.MinSize = New System.Drawing.Size(10, 12)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(562, 12)
        Me.EmptySpaceItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'lciSave
        '
        Me.lciSave.ContentVisible = False
        Me.lciSave.Control = Me.btnSave
        Me.lciSave.CustomizationFormText = "Save"
        Me.lciSave.Location = New System.Drawing.Point(0, 0)
        Me.lciSave.Name = "lciSave"
        Me.lciSave.Size = New System.Drawing.Size(183, 26)
        Me.lciSave.Text = "Save"
        Me.lciSave.TextSize = New System.Drawing.Size(0, 0)
        Me.lciSave.TextVisible = False
        '
        'lciCancel
        '
        Me.lciCancel.ContentVisible = False
        Me.lciCancel.Control = Me.btnCancel
        Me.lciCancel.CustomizationFormText = "lciCancel"
        Me.lciCancel.Location = New System.Drawing.Point(383, 0)
        Me.lciCancel.Name = "lciCancel"
        Me.lciCancel.Size = New System.Drawing.Size(179, 26)
        Me.lciCancel.TextSize = New System.Drawing.Size(0, 0)
        Me.lciCancel.TextVisible = False
        '
        'lciSaveClose
        '
        Me.lciSaveClose.ContentVisible = False
        Me.lciSaveClose.Control = Me.btnSaveClose
        Me.lciSaveClose.CustomizationFormText = "lciSaveClose"
        Me.lciSaveClose.Location = New System.Drawing.Point(183, 0)
        Me.lciSaveClose.Name = "lciSaveClose"
        Me.lciSaveClose.Size = New System.Drawing.Size(200, 26)
        Me.lciSaveClose.TextSize = New System.Drawing.Size(0, 0)
        Me.lciSaveClose.TextVisible = False
        '
        'tgMain
        '
        Me.tgMain.CustomizationFormText = "TabbedControlGroup1"
        Me.tgMain.Location = New System.Drawing.Point(0, 98)
        Me.tgMain.Name = "tgMain"
        Me.tgMain.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.tgMain.SelectedTabPage = Me.tabObjectAccess
        Me.tgMain.Size = New System.Drawing.Size(562, 664)
        Me.tgMain.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.tabPermission, Me.tabObjectAccess, Me.tabDealerGroups, Me.tabUserRoles})
        '
        'tabObjectAccess
        '
        Me.tabObjectAccess.CustomizationFormText = "Object Restrictions"
        Me.tabObjectAccess.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem7})
        Me.tabObjectAccess.Location = New System.Drawing.Point(0, 0)
        Me.tabObjectAccess.Name = "tabObjectAccess"
        Me.tabObjectAccess.Size = New System.Drawing.Size(550, 629)
        Me.tabObjectAccess.Text = "Object Access"
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.tlObject
        Me.LayoutControlItem7.CustomizationFormText = "LayoutControlItem7"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(550, 629)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'tabPermission
        '
        Me.tabPermission.CustomizationFormText = "Permissions"
        Me.tabPermission.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem6})
        Me.tabPermission.Location = New System.Drawing.Point(0, 0)
        Me.tabPermission.Name = "tabPermission"
        Me.tabPermission.Size = New System.Drawing.Size(550, 629)
        Me.tabPermission.Text = "Permissions"
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.BelnorexRoleEditor1
        Me.LayoutControlItem6.CustomizationFormText = "Permissions:"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlItem6.Size = New System.Drawing.Size(550, 629)
        Me.LayoutControlItem6.Text = "Permissions:"
        Me.LayoutControlItem6.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'tabDealerGroups
        '
        Me.tabDealerGroups.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3})
        Me.tabDealerGroups.Location = New System.Drawing.Point(0, 0)
        Me.tabDealerGroups.Name = "tabDealerGroups"
        Me.tabDealerGroups.Size = New System.Drawing.Size(550, 629)
        Me.tabDealerGroups.Text = "Dealer Groups Assignable"
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.lstDealerGroups
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(550, 629)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'tabUserRoles
        '
        Me.tabUserRoles.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem8})
        Me.tabUserRoles.Location = New System.Drawing.Point(0, 0)
        Me.tabUserRoles.Name = "tabUserRoles"
        Me.tabUserRoles.Size = New System.Drawing.Size(550, 629)
        Me.tabUserRoles.Text = "User Roles Assignable"
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.lstUserRoles
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(550, 629)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.luBase
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 68)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem5.Size = New System.Drawing.Size(562, 30)
        Me.LayoutControlItem5.Text = "Base Role"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(47, 13)
        '
        'AdminUserRole
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControl1)
        Me.Name = "AdminUserRole"
        Me.Size = New System.Drawing.Size(825, 796)
        Me.Controls.SetChildIndex(Me.LayoutControl1, 0)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.luBase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tlObject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstRoles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSaveClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tgMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabObjectAccess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabPermission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabDealerGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabUserRoles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lstRoles As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents lcgDetail As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents lciSave As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCancel As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents BelnorexRoleEditor1 As BelnorexRoleEditor
    Friend WithEvents btnSaveClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lciSaveClose As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents tgMain As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents tabObjectAccess As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents tabPermission As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents tlObject As DevExpress.XtraTreeList.TreeList
    Friend WithEvents colAccessTitle As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colAccessValue As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents luBase As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents tabDealerGroups As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lstUserRoles As BelnorexListEdit
    Friend WithEvents lstDealerGroups As BelnorexListEdit
    Friend WithEvents tabUserRoles As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
End Class
End Namespace
