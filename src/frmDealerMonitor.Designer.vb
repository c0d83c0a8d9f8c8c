<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmDealerMonitor
    Inherits xUi.BaseMonitor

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
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDealerMonitor))
        Me.OpenDealerButton = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.DealerGrid = New DevExpress.XtraGrid.GridControl()
        Me.DealerGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LayoutViewCard1 = New DevExpress.XtraGrid.Views.Layout.LayoutViewCard()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblLicenseDealer = New DevExpress.XtraEditors.LabelControl()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.filterStatusState = New Belnorex.BelnorexFilterList()
        Me.CheckedListBoxControl1 = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.OpenDealerButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DealerGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DealerGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutViewCard1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.CheckedListBoxControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenDealerButton
        '
        Me.OpenDealerButton.AutoHeight = False
        EditorButtonImageOptions1.EnableTransparency = False
        Me.OpenDealerButton.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Open", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.OpenDealerButton.Name = "OpenDealerButton"
        Me.OpenDealerButton.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'DealerGrid
        '
        Me.DealerGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DealerGrid.Location = New System.Drawing.Point(0, 0)
        Me.DealerGrid.MainView = Me.DealerGridView
        Me.DealerGrid.Name = "DealerGrid"
        Me.DealerGrid.ShowOnlyPredefinedDetails = True
        Me.DealerGrid.Size = New System.Drawing.Size(1113, 455)
        Me.DealerGrid.TabIndex = 4
        Me.DealerGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.DealerGridView})
        '
        'DealerGridView
        '
        Me.DealerGridView.Appearance.FocusedRow.BackColor = System.Drawing.Color.Transparent
        Me.DealerGridView.Appearance.FocusedRow.BorderColor = System.Drawing.Color.Red
        Me.DealerGridView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.DealerGridView.Appearance.FocusedRow.Options.UseBorderColor = True
        Me.DealerGridView.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.DealerGridView.Appearance.Row.Options.UseForeColor = True
        Me.DealerGridView.GridControl = Me.DealerGrid
        Me.DealerGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "ID", Nothing, "{0} Dealers")})
        Me.DealerGridView.Name = "DealerGridView"
        Me.DealerGridView.OptionsBehavior.AllowPixelScrolling = DevExpress.Utils.DefaultBoolean.True
        Me.DealerGridView.OptionsDetail.EnableMasterViewMode = False
        Me.DealerGridView.OptionsLayout.Columns.StoreAllOptions = True
        Me.DealerGridView.OptionsLayout.LayoutVersion = "5"
        Me.DealerGridView.OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.True
        Me.DealerGridView.OptionsMenu.ShowConditionalFormattingItem = True
        Me.DealerGridView.OptionsMenu.ShowFooterItem = True
        Me.DealerGridView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.DealerGridView.OptionsView.ColumnAutoWidth = False
        Me.DealerGridView.OptionsView.ShowAutoFilterRow = True
        Me.DealerGridView.OptionsView.ShowGroupPanel = False
        Me.DealerGridView.OptionsView.ShowIndicator = True
        Me.DealerGridView.OptionsView.ShowVerticalLines = DevExpress.Utils.DefaultBoolean.False
        '
        'LayoutViewCard1
        '
        Me.LayoutViewCard1.CustomizationFormText = "LayoutViewCard1"
        Me.LayoutViewCard1.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.LayoutViewCard1.Name = "LayoutViewCard1"
        Me.LayoutViewCard1.OptionsItemText.TextToControlDistance = 5
        Me.LayoutViewCard1.Text = "LayoutViewCard1"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.Controls.Add(Me.lblLicenseDealer)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 486)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(1306, 19)
        Me.FlowLayoutPanel1.TabIndex = 12
        '
        'lblLicenseDealer
        '
        Me.lblLicenseDealer.AllowHtmlString = True
        Me.lblLicenseDealer.Location = New System.Drawing.Point(3, 3)
        Me.lblLicenseDealer.Name = "lblLicenseDealer"
        Me.lblLicenseDealer.Size = New System.Drawing.Size(141, 13)
        Me.lblLicenseDealer.TabIndex = 0
        Me.lblLicenseDealer.Text = "Partners Licensed: 0 of 0 used"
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
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.DealerGrid)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1306, 455)
        Me.SplitContainerControl1.SplitterPosition = 188
        Me.SplitContainerControl1.TabIndex = 13
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.filterStatusState)
        Me.LayoutControl1.Controls.Add(Me.CheckedListBoxControl1)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(188, 455)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'filterStatusState
        '
        Me.filterStatusState.IsReadOnly = False
        Me.filterStatusState.Location = New System.Drawing.Point(12, 28)
        Me.filterStatusState.Name = "filterStatusState"
        Me.filterStatusState.Size = New System.Drawing.Size(164, 101)
        Me.filterStatusState.TabIndex = 6
        '
        'CheckedListBoxControl1
        '
        Me.CheckedListBoxControl1.CheckOnClick = True
        Me.CheckedListBoxControl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckedListBoxControl1.Location = New System.Drawing.Point(12, 149)
        Me.CheckedListBoxControl1.Name = "CheckedListBoxControl1"
        Me.CheckedListBoxControl1.Size = New System.Drawing.Size(164, 294)
        Me.CheckedListBoxControl1.StyleController = Me.LayoutControl1
        Me.CheckedListBoxControl1.TabIndex = 5
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.True
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2, Me.LayoutControlItem1})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(188, 455)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.CheckedListBoxControl1
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 121)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(168, 314)
        Me.LayoutControlItem2.Text = "Vendors"
        Me.LayoutControlItem2.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(60, 13)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.filterStatusState
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(168, 121)
        Me.LayoutControlItem1.Text = "Status State"
        Me.LayoutControlItem1.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(60, 13)
        '
        'frmDealerMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Category = Belnorex.xUi.BaseForm.FormCategory.Vendor
        Me.ClientSize = New System.Drawing.Size(1306, 531)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.GridControl = Me.DealerGrid
        Me.HeaderColor = System.Drawing.Color.LightCoral
        Me.HeaderTitle = "Partner Manager"
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IconPNG = CType(resources.GetObject("$this.IconPNG"), System.Drawing.Image)
        Me.LoadDataOnOpen = True
        Me.Name = "frmDealerMonitor"
        Me.OpenButtonEdit = Me.OpenDealerButton
        Me.Text = "Partner Manager"
        Me.Controls.SetChildIndex(Me.FlowLayoutPanel1, 0)
        Me.Controls.SetChildIndex(Me.SplitContainerControl1, 0)
        CType(Me.OpenDealerButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DealerGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DealerGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutViewCard1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.CheckedListBoxControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DealerGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents DealerGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutViewCard1 As DevExpress.XtraGrid.Views.Layout.LayoutViewCard
    Friend WithEvents OpenDealerButton As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents lblLicenseDealer As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents CheckedListBoxControl1 As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents filterStatusState As BelnorexFilterList
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
End Class
