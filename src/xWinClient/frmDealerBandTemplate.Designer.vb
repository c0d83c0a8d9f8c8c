Namespace xWinClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmDealerBandTemplate
    Inherits xUi.BaseDetailForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.gridDealers = New Belnorex.BelnorexGrid()
        Me.luGroup = New Belnorex.xUi.BelnorexLookupEdit()
        Me.gridBand = New Belnorex.BelnorexGrid()
        Me.txtTitle = New DevExpress.XtraEditors.TextEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabMain = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.tabDealersAssigned = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabBandAssignments = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciBandAssignments = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.luGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabDealersAssigned, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabBandAssignments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciBandAssignments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.gridDealers)
        Me.LayoutControl1.Controls.Add(Me.luGroup)
        Me.LayoutControl1.Controls.Add(Me.gridBand)
        Me.LayoutControl1.Controls.Add(Me.txtTitle)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 181)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(800, 437)
        Me.LayoutControl1.TabIndex = 86
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'gridDealers
        '
        Me.gridDealers.BarManager = Nothing
        Me.gridDealers.Collection = Nothing
        Me.gridDealers.CustomisationKey = "eeab4189-91c9-44d0-9d18-470966f10421"
        Me.gridDealers.DataType = Nothing
        Me.gridDealers.IsReadOnly = False
        Me.gridDealers.Location = New System.Drawing.Point(24, 70)
        Me.gridDealers.Name = "gridDealers"
        Me.gridDealers.ShowEmptyGridText = DevExpress.Utils.DefaultBoolean.[True]
        Me.gridDealers.ShowRefreshButton = False
        Me.gridDealers.Size = New System.Drawing.Size(752, 343)
        Me.gridDealers.TabIndex = 7
        '
        'luGroup
        '
        Me.luGroup.Location = New System.Drawing.Point(438, 12)
        Me.luGroup.MenuManager = Me.basebarManager
        Me.luGroup.Name = "luGroup"
        Me.luGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)})
        Me.luGroup.Size = New System.Drawing.Size(350, 20)
        Me.luGroup.StyleController = Me.LayoutControl1
        Me.luGroup.TabIndex = 6
        '
        'gridBand
        '
        Me.gridBand.BarManager = Nothing
        Me.gridBand.Collection = Nothing
        Me.gridBand.CustomisationKey = "62ddd396-3a3a-4a24-bba7-e93201b78af4"
        Me.gridBand.DataType = Nothing
        Me.gridBand.IsReadOnly = False
        Me.gridBand.Location = New System.Drawing.Point(24, 70)
        Me.gridBand.Name = "gridBand"
        Me.gridBand.ShowEmptyGridText = DevExpress.Utils.DefaultBoolean.[True]
        Me.gridBand.ShowRefreshButton = False
        Me.gridBand.Size = New System.Drawing.Size(752, 343)
        Me.gridBand.TabIndex = 5
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(48, 12)
        Me.txtTitle.MenuManager = Me.basebarManager
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(350, 20)
        Me.txtTitle.StyleController = Me.LayoutControl1
        Me.txtTitle.TabIndex = 4
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem3, Me.tabMain})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(800, 437)
        Me.Root.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.txtTitle
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(390, 24)
        Me.LayoutControlItem1.Text = "Title:"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(33, 13)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.luGroup
        Me.LayoutControlItem3.Location = New System.Drawing.Point(390, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(390, 24)
        Me.LayoutControlItem3.Text = "Group:"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(33, 13)
        '
        'tabMain
        '
        Me.tabMain.Location = New System.Drawing.Point(0, 24)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedTabPage = Me.tabBandAssignments
        Me.tabMain.Size = New System.Drawing.Size(780, 393)
        Me.tabMain.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.tabBandAssignments, Me.tabDealersAssigned})
        Me.tabMain.Text = "Band Assignments"
        '
        'tabDealersAssigned
        '
        Me.tabDealersAssigned.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2})
        Me.tabDealersAssigned.Location = New System.Drawing.Point(0, 0)
        Me.tabDealersAssigned.Name = "tabDealersAssigned"
        Me.tabDealersAssigned.Size = New System.Drawing.Size(756, 347)
        Me.tabDealersAssigned.Text = "Dealers Assigned"
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.gridDealers
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(756, 347)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'tabBandAssignments
        '
        Me.tabBandAssignments.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciBandAssignments})
        Me.tabBandAssignments.Location = New System.Drawing.Point(0, 0)
        Me.tabBandAssignments.Name = "tabBandAssignments"
        Me.tabBandAssignments.Size = New System.Drawing.Size(756, 347)
        Me.tabBandAssignments.Text = "Band Assignments"
        '
        'lciBandAssignments
        '
        Me.lciBandAssignments.Control = Me.gridBand
        Me.lciBandAssignments.Location = New System.Drawing.Point(0, 0)
        Me.lciBandAssignments.Name = "lciBandAssignments"
        Me.lciBandAssignments.Size = New System.Drawing.Size(756, 347)
        Me.lciBandAssignments.Text = "Band Assignments"
        Me.lciBandAssignments.TextSize = New System.Drawing.Size(0, 0)
        Me.lciBandAssignments.TextVisible = False
        '
        'frmDealerBandTemplate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 618)
        Me.Controls.Add(Me.LayoutControl1)
        Me.LayoutControl = Me.LayoutControl1
        Me.LayoutControlTabGroup = Me.tabMain
        Me.Name = "frmDealerBandTemplate"
        Me.Text = "frmDealerBandTemplate"
        Me.Controls.SetChildIndex(Me.LayoutControl1, 0)
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.luGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabDealersAssigned, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabBandAssignments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciBandAssignments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents gridBand As Belnorex.BelnorexGrid
    Friend WithEvents txtTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents luGroup As xUi.BelnorexLookupEdit
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents tabMain As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents tabDealersAssigned As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents tabBandAssignments As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciBandAssignments As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents gridDealers As Belnorex.BelnorexGrid
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem

End Class
End Namespace
