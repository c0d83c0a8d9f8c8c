<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDealerGroupMonitor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDealerGroupMonitor))
        Me.grdDealerGroup = New DevExpress.XtraGrid.GridControl()
        Me.grdvDealerGroup = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDealerCount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUserCount = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.grdDealerGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvDealerGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdDealerGroup
        '
        Me.grdDealerGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdDealerGroup.Location = New System.Drawing.Point(0, 68)
        Me.grdDealerGroup.MainView = Me.grdvDealerGroup
        Me.grdDealerGroup.MenuManager = Me.BarManagerBase
        Me.grdDealerGroup.Name = "grdDealerGroup"
        Me.grdDealerGroup.Size = New System.Drawing.Size(589, 250)
        Me.grdDealerGroup.TabIndex = 12
        Me.grdDealerGroup.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvDealerGroup})
        '
        'grdvDealerGroup
        '
        Me.grdvDealerGroup.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colName, Me.colDealerCount, Me.colUserCount})
        Me.grdvDealerGroup.GridControl = Me.grdDealerGroup
        Me.grdvDealerGroup.Name = "grdvDealerGroup"
        Me.grdvDealerGroup.OptionsLayout.Columns.StoreAllOptions = True
        Me.grdvDealerGroup.OptionsDetail.EnableMasterViewMode = False
        Me.grdvDealerGroup.OptionsLayout.LayoutVersion = "4.1"
        Me.grdvDealerGroup.OptionsView.ColumnAutoWidth = False
        Me.grdvDealerGroup.OptionsView.ShowAutoFilterRow = True
        '
        'colName
        '
        Me.colName.Caption = "Name"
        Me.colName.Name = "colName"
        Me.colName.OptionsColumn.AllowFocus = False
        Me.colName.Visible = True
        Me.colName.VisibleIndex = 0
        Me.colName.Width = 126
        '
        'colDealerCount
        '
        Me.colDealerCount.Caption = "Dealer Count"
        Me.colDealerCount.Name = "colDealerCount"
        Me.colDealerCount.OptionsColumn.AllowFocus = False
        Me.colDealerCount.Visible = True
        Me.colDealerCount.VisibleIndex = 1
        '
        'colUserCount
        '
        Me.colUserCount.Caption = "User Count"
        Me.colUserCount.Name = "colUserCount"
        Me.colUserCount.OptionsColumn.AllowFocus = False
        Me.colUserCount.Visible = True
        Me.colUserCount.VisibleIndex = 2
        '
        'frmDealerGroupMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(589, 344)
        Me.Controls.Add(Me.grdDealerGroup)
        Me.GridControl = Me.grdDealerGroup
        Me.HeaderColor = System.Drawing.Color.LightCoral
        Me.HeaderTitle = "Dealer Group Monitor"
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IconPNG = Global.Belnorex.Resources.Images.Dealer16
        Me.LoadDataOnOpen = True
        Me.Name = "frmDealerGroupMonitor"
        Me.Text = "Dealer Groups"
        Me.Controls.SetChildIndex(Me.grdDealerGroup, 0)
        CType(Me.grdDealerGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvDealerGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdDealerGroup As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdvDealerGroup As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDealerCount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUserCount As DevExpress.XtraGrid.Columns.GridColumn
End Class
