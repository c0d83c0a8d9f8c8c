Namespace xWinClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDealerGroup
    Inherits Belnorex.xUi.BaseDetailForm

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
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.grdUser = New DevExpress.XtraGrid.GridControl()
        Me.grdvUser = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colUserDealer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUser = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.grdDealer = New DevExpress.XtraGrid.GridControl()
        Me.grdvDealer = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colDealer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDealerCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.txtDescription = New DevExpress.XtraEditors.TextEdit()
        Me.txtTitle = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TabbedControlGroup1 = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.basebarManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.grdUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDealer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvDealer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barDockControlTop
        '
        Me.barDockControlTop.Size = New System.Drawing.Size(711, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 476)
        Me.barDockControlBottom.Size = New System.Drawing.Size(711, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 476)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.Location = New System.Drawing.Point(711, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 476)
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.SimpleButton1)
        Me.LayoutControl1.Controls.Add(Me.grdUser)
        Me.LayoutControl1.Controls.Add(Me.grdDealer)
        Me.LayoutControl1.Controls.Add(Me.txtDescription)
        Me.LayoutControl1.Controls.Add(Me.txtTitle)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 181)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(711, 295)
        Me.LayoutControl1.TabIndex = 79
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'grdUser
        '
        Me.grdUser.Location = New System.Drawing.Point(24, 94)
        Me.grdUser.MainView = Me.grdvUser
        Me.grdUser.Name = "grdUser"
        Me.grdUser.Size = New System.Drawing.Size(663, 177)
        Me.grdUser.TabIndex = 7
        Me.grdUser.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvUser})
        '
        'grdvUser
        '
        Me.grdvUser.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colUserDealer, Me.colUser})
        Me.grdvUser.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.grdvUser.GridControl = Me.grdUser
        Me.grdvUser.Name = "grdvUser"
        Me.grdvUser.OptionsBehavior.Editable = False
        Me.grdvUser.OptionsDetail.EnableMasterViewMode = False
        Me.grdvUser.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.grdvUser.OptionsSelection.MultiSelect = True
        Me.grdvUser.OptionsView.ShowGroupPanel = False
        '
        'colUserDealer
        '
        Me.colUserDealer.Caption = "Dealer"
        Me.colUserDealer.Name = "colUserDealer"
        Me.colUserDealer.Visible = True
        Me.colUserDealer.VisibleIndex = 1
        '
        'colUser
        '
        Me.colUser.Caption = "User"
        Me.colUser.Name = "colUser"
        Me.colUser.ToolTip = "Type in a username and select from the dropdown list. This can add a specific us" &
    "er to be able to see this dealer group."
        Me.colUser.Visible = True
        Me.colUser.VisibleIndex = 0
        '
        'grdDealer
        '
        Me.grdDealer.Location = New System.Drawing.Point(24, 120)
        Me.grdDealer.MainView = Me.grdvDealer
        Me.grdDealer.Name = "grdDealer"
        Me.grdDealer.Size = New System.Drawing.Size(663, 151)
        Me.grdDealer.TabIndex = 6
        Me.grdDealer.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvDealer})
        '
        'grdvDealer
        '
        Me.grdvDealer.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colDealer, Me.colDealerCode})
        Me.grdvDealer.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.grdvDealer.GridControl = Me.grdDealer
        Me.grdvDealer.Name = "grdvDealer"
        Me.grdvDealer.OptionsBehavior.Editable = False
        Me.grdvDealer.OptionsDetail.EnableMasterViewMode = False
        Me.grdvDealer.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.grdvDealer.OptionsSelection.MultiSelect = True
        Me.grdvDealer.OptionsView.ShowGroupPanel = False
        '
        'colDealer
        '
        Me.colDealer.Caption = "Dealer"
        Me.colDealer.Name = "colDealer"
        Me.colDealer.ToolTip = "Type in a dealer and select from the dropdown list. "
        Me.colDealer.Visible = True
        Me.colDealer.VisibleIndex = 0
        '
        'colDealerCode
        '
        Me.colDealerCode.Caption = "Code"
        Me.colDealerCode.Name = "colDealerCode"
        Me.colDealerCode.Visible = True
        Me.colDealerCode.VisibleIndex = 1
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(72, 36)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Properties.MaxLength = 50
        Me.txtDescription.Size = New System.Drawing.Size(627, 20)
        Me.txtDescription.StyleController = Me.LayoutControl1
        ToolTipTitleItem1.Text = "Description"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "You can put in a brief description of what this dealer group is used for. "
        ToolTipTitleItem2.LeftIndent = 6
        ToolTipTitleItem2.Text = "Example: This group will show all southern dealers from Rockhampton down to the " &
    "Sunshine Coast."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.Items.Add(ToolTipTitleItem2)
        Me.txtDescription.SuperTip = SuperToolTip1
        Me.txtDescription.TabIndex = 5
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(72, 12)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Properties.MaxLength = 50
        Me.txtTitle.Size = New System.Drawing.Size(627, 20)
        Me.txtTitle.StyleController = Me.LayoutControl1
        Me.txtTitle.TabIndex = 4
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.TabbedControlGroup1})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(711, 295)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.txtTitle
        Me.LayoutControlItem1.CustomizationFormText = "Title:"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(691, 24)
        Me.LayoutControlItem1.Text = "Title:"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(57, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.txtDescription
        Me.LayoutControlItem2.CustomizationFormText = "Description:"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(691, 24)
        Me.LayoutControlItem2.Text = "Description:"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(57, 13)
        '
        'TabbedControlGroup1
        '
        Me.TabbedControlGroup1.CustomizationFormText = "TabbedControlGroup1"
        Me.TabbedControlGroup1.Location = New System.Drawing.Point(0, 48)
        Me.TabbedControlGroup1.Name = "TabbedControlGroup1"
        Me.TabbedControlGroup1.SelectedTabPage = Me.LayoutControlGroup2
        Me.TabbedControlGroup1.Size = New System.Drawing.Size(691, 227)
        Me.TabbedControlGroup1.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup2, Me.LayoutControlGroup3})
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.CustomizationFormText = "Users who are members of this group"
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(667, 181)
        Me.LayoutControlGroup3.Text = "Users who are members of this group"
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.grdUser
        Me.LayoutControlItem4.CustomizationFormText = "LayoutControlItem4"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(667, 181)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.CustomizationFormText = "Dealers that are included in this group"
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3, Me.LayoutControlItem5})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(667, 181)
        Me.LayoutControlGroup2.Text = "Dealers that are included in this group"
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.grdDealer
        Me.LayoutControlItem3.CustomizationFormText = "LayoutControlItem3"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(667, 155)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'SimpleButton1
        '
        Me.SimpleButton1.AutoWidthInLayoutControl = True
        Me.SimpleButton1.Location = New System.Drawing.Point(24, 94)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(62, 22)
        Me.SimpleButton1.StyleController = Me.LayoutControl1
        Me.SimpleButton1.TabIndex = 8
        Me.SimpleButton1.Text = "Add Dealer"
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.SimpleButton1
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(667, 26)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'frmDealerGroup
        '
        Me.ClientSize = New System.Drawing.Size(711, 476)
        Me.Controls.Add(Me.LayoutControl1)
        Me.HeaderColor = System.Drawing.Color.LightCoral
        Me.HeaderTitle = "Dealer Group"
        Me.LayoutControl = Me.LayoutControl1
        Me.LayoutControlTabGroup = Me.TabbedControlGroup1
        Me.Name = "frmDealerGroup"
        Me.Text = "Dealer Group"
        Me.Controls.SetChildIndex(Me.barDockControlTop, 0)
        Me.Controls.SetChildIndex(Me.barDockControlBottom, 0)
        Me.Controls.SetChildIndex(Me.barDockControlRight, 0)
        Me.Controls.SetChildIndex(Me.barDockControlLeft, 0)
        Me.Controls.SetChildIndex(Me.LayoutControl1, 0)
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.basebarManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.grdUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDealer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvDealer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents grdUser As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdvUser As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents grdDealer As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdvDealer As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtDescription As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TabbedControlGroup1 As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents colUser As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDealer As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDealerCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUserDealer As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
End Class
End Namespace
