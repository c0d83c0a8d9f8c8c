<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSupplierMonitor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSupplierMonitor))
        Me.grdSupplier = New DevExpress.XtraGrid.GridControl()
        Me.grdvSupplier = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colCompany = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPhone = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFax = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colWebsite = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.grdSupplier, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvSupplier, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdSupplier
        '
        Me.grdSupplier.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdSupplier.Location = New System.Drawing.Point(0, 63)
        Me.grdSupplier.MainView = Me.grdvSupplier
        Me.grdSupplier.MenuManager = Me.BarManagerBase
        Me.grdSupplier.Name = "grdSupplier"
        Me.grdSupplier.Size = New System.Drawing.Size(589, 256)
        Me.grdSupplier.TabIndex = 12
        Me.grdSupplier.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvSupplier})
        '
        'grdvSupplier
        '
        Me.grdvSupplier.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCompany, Me.colPhone, Me.colFax, Me.colWebsite})
        Me.grdvSupplier.GridControl = Me.grdSupplier
        Me.grdvSupplier.Name = "grdvSupplier"
        Me.grdvSupplier.OptionsLayout.Columns.StoreAllOptions = True
        Me.grdvSupplier.OptionsDetail.EnableMasterViewMode = False
        Me.grdvSupplier.OptionsLayout.LayoutVersion = "5"
        Me.grdvSupplier.OptionsView.ColumnAutoWidth = False
        Me.grdvSupplier.OptionsView.ShowAutoFilterRow = True
        '
        'colCompany
        '
        Me.colCompany.Caption = "Company"
        Me.colCompany.Name = "colCompany"
        Me.colCompany.OptionsColumn.AllowFocus = False
        Me.colCompany.Visible = True
        Me.colCompany.VisibleIndex = 0
        Me.colCompany.Width = 290
        '
        'colPhone
        '
        Me.colPhone.Caption = "Phone"
        Me.colPhone.Name = "colPhone"
        Me.colPhone.OptionsColumn.AllowFocus = False
        Me.colPhone.Visible = True
        Me.colPhone.VisibleIndex = 1
        Me.colPhone.Width = 92
        '
        'colFax
        '
        Me.colFax.Caption = "Fax"
        Me.colFax.Name = "colFax"
        Me.colFax.OptionsColumn.AllowFocus = False
        Me.colFax.Visible = True
        Me.colFax.VisibleIndex = 2
        Me.colFax.Width = 92
        '
        'colWebsite
        '
        Me.colWebsite.Caption = "Website"
        Me.colWebsite.Name = "colWebsite"
        Me.colWebsite.OptionsColumn.AllowFocus = False
        Me.colWebsite.Visible = True
        Me.colWebsite.VisibleIndex = 3
        Me.colWebsite.Width = 94
        '
        'frmSupplierMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(589, 344)
        Me.Controls.Add(Me.grdSupplier)
        Me.GridControl = Me.grdSupplier
        Me.HeaderTitle = "Supplier Monitor"
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LoadDataOnOpen = True
        Me.Name = "frmSupplierMonitor"
        Me.Text = "Supplier Monitor"
        Me.Controls.SetChildIndex(Me.grdSupplier, 0)
        CType(Me.grdSupplier, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvSupplier, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdSupplier As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdvSupplier As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colCompany As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPhone As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFax As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWebsite As DevExpress.XtraGrid.Columns.GridColumn
End Class
