<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInventoryMonitor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInventoryMonitor))
        Me.grdInventory = New DevExpress.XtraGrid.GridControl()
        Me.grdvInventory = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUnitCost = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUnitSell = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUnitRRP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSupplier = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colObsolete = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSupercededBy = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsMobile = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLastModifiedBy = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLastModifiedOn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCreatedBy = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCreatedOn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.chkContains = New DevExpress.XtraEditors.CheckEdit()
        Me.optType = New DevExpress.XtraEditors.RadioGroup()
        Me.chkObsolete = New DevExpress.XtraEditors.CheckEdit()
        Me.txtCode = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterControl1 = New DevExpress.XtraEditors.SplitterControl()
        CType(Me.grdInventory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvInventory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.chkContains.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkObsolete.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdInventory
        '
        Me.grdInventory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdInventory.Location = New System.Drawing.Point(220, 63)
        Me.grdInventory.MainView = Me.grdvInventory
        Me.grdInventory.MenuManager = Me.BarManagerBase
        Me.grdInventory.Name = "grdInventory"
        Me.grdInventory.Size = New System.Drawing.Size(731, 317)
        Me.grdInventory.TabIndex = 16
        Me.grdInventory.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvInventory})
        '
        'grdvInventory
        '
        Me.grdvInventory.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID, Me.colCode, Me.colDescription, Me.colUnitCost, Me.colUnitSell, Me.colUnitRRP, Me.colSupplier, Me.colObsolete, Me.colSupercededBy, Me.colIsMobile, Me.colLastModifiedBy, Me.colLastModifiedOn, Me.colCreatedBy, Me.colCreatedOn})
        Me.grdvInventory.GridControl = Me.grdInventory
        Me.grdvInventory.Name = "grdvInventory"
        Me.grdvInventory.OptionsLayout.Columns.StoreAllOptions = True
        Me.grdvInventory.OptionsLayout.LayoutVersion = "4.1"
        Me.grdvInventory.OptionsDetail.EnableMasterViewMode = False
        Me.grdvInventory.OptionsView.ColumnAutoWidth = False
        Me.grdvInventory.OptionsView.ShowAutoFilterRow = True
        Me.grdvInventory.OptionsView.ShowGroupPanel = False
        '
        'colID
        '
        Me.colID.Caption = "ID"
        Me.colID.Name = "colID"
        Me.colID.OptionsColumn.AllowFocus = False
        Me.colID.OptionsColumn.ShowInCustomizationForm = False
        '
        'colCode
        '
        Me.colCode.Caption = "Code"
        Me.colCode.Name = "colCode"
        Me.colCode.OptionsColumn.AllowFocus = False
        Me.colCode.Visible = True
        Me.colCode.VisibleIndex = 0
        Me.colCode.Width = 83
        '
        'colDescription
        '
        Me.colDescription.Caption = "Description"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.OptionsColumn.AllowFocus = False
        Me.colDescription.Visible = True
        Me.colDescription.VisibleIndex = 1
        Me.colDescription.Width = 220
        '
        'colUnitCost
        '
        Me.colUnitCost.Caption = "Unit Cost"
        Me.colUnitCost.DisplayFormat.FormatString = "c2"
        Me.colUnitCost.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colUnitCost.Name = "colUnitCost"
        Me.colUnitCost.OptionsColumn.AllowFocus = False
        Me.colUnitCost.Visible = True
        Me.colUnitCost.VisibleIndex = 2
        Me.colUnitCost.Width = 63
        '
        'colUnitSell
        '
        Me.colUnitSell.Caption = "Unit Sell"
        Me.colUnitSell.DisplayFormat.FormatString = "c2"
        Me.colUnitSell.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colUnitSell.Name = "colUnitSell"
        Me.colUnitSell.OptionsColumn.AllowFocus = False
        Me.colUnitSell.Visible = True
        Me.colUnitSell.VisibleIndex = 4
        Me.colUnitSell.Width = 63
        '
        'colUnitRRP
        '
        Me.colUnitRRP.Caption = "Unit RRP"
        Me.colUnitRRP.DisplayFormat.FormatString = "c2"
        Me.colUnitRRP.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colUnitRRP.Name = "colUnitRRP"
        Me.colUnitRRP.OptionsColumn.AllowFocus = False
        Me.colUnitRRP.Visible = True
        Me.colUnitRRP.VisibleIndex = 3
        Me.colUnitRRP.Width = 73
        '
        'colSupplier
        '
        Me.colSupplier.Caption = "Primary Supplier"
        Me.colSupplier.Name = "colSupplier"
        Me.colSupplier.OptionsColumn.AllowFocus = False
        Me.colSupplier.Visible = True
        Me.colSupplier.VisibleIndex = 5
        Me.colSupplier.Width = 89
        '
        'colObsolete
        '
        Me.colObsolete.Caption = "Is Obsolete?"
        Me.colObsolete.Name = "colObsolete"
        Me.colObsolete.OptionsColumn.AllowFocus = False
        Me.colObsolete.Width = 63
        '
        'colSupercededBy
        '
        Me.colSupercededBy.Caption = "Superceded By"
        Me.colSupercededBy.Name = "colSupercededBy"
        Me.colSupercededBy.OptionsColumn.AllowFocus = False
        Me.colSupercededBy.Width = 63
        '
        'colIsMobile
        '
        Me.colIsMobile.Caption = "Is Mobile Phone?"
        Me.colIsMobile.Name = "colIsMobile"
        Me.colIsMobile.OptionsColumn.AllowFocus = False
        Me.colIsMobile.Visible = True
        Me.colIsMobile.VisibleIndex = 6
        Me.colIsMobile.Width = 92
        '
        'colLastModifiedBy
        '
        Me.colLastModifiedBy.Caption = "Modified By"
        Me.colLastModifiedBy.Name = "colLastModifiedBy"
        Me.colLastModifiedBy.OptionsColumn.AllowFocus = False
        '
        'colLastModifiedOn
        '
        Me.colLastModifiedOn.Caption = "Modified On"
        Me.colLastModifiedOn.Name = "colLastModifiedOn"
        Me.colLastModifiedOn.OptionsColumn.AllowFocus = False
        '
        'colCreatedBy
        '
        Me.colCreatedBy.Caption = "Created By"
        Me.colCreatedBy.Name = "colCreatedBy"
        Me.colCreatedBy.OptionsColumn.AllowFocus = False
        '
        'colCreatedOn
        '
        Me.colCreatedOn.Caption = "Created On"
        Me.colCreatedOn.Name = "colCreatedOn"
        Me.colCreatedOn.OptionsColumn.AllowFocus = False
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.chkContains)
        Me.LayoutControl1.Controls.Add(Me.optType)
        Me.LayoutControl1.Controls.Add(Me.chkObsolete)
        Me.LayoutControl1.Controls.Add(Me.txtCode)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 63)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(214, 317)
        Me.LayoutControl1.TabIndex = 17
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'chkContains
        '
        Me.chkContains.EditValue = True
        Me.chkContains.Location = New System.Drawing.Point(12, 120)
        Me.chkContains.MenuManager = Me.BarManagerBase
        Me.chkContains.Name = "chkContains"
        Me.chkContains.Properties.Caption = "Search anywhere in field"
        Me.chkContains.Size = New System.Drawing.Size(190, 19)
        Me.chkContains.StyleController = Me.LayoutControl1
        Me.chkContains.TabIndex = 8
        '
        'optType
        '
        Me.optType.EditValue = 0
        Me.optType.Location = New System.Drawing.Point(12, 36)
        Me.optType.MaximumSize = New System.Drawing.Size(0, 80)
        Me.optType.MenuManager = Me.BarManagerBase
        Me.optType.Name = "optType"
        Me.optType.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.optType.Properties.Appearance.Options.UseBackColor = True
        Me.optType.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.optType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0, "Code && Description"), New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "Code Only"), New DevExpress.XtraEditors.Controls.RadioGroupItem(2, "Description Only")})
        Me.optType.Size = New System.Drawing.Size(190, 80)
        Me.optType.StyleController = Me.LayoutControl1
        Me.optType.TabIndex = 7
        '
        'chkObsolete
        '
        Me.chkObsolete.Location = New System.Drawing.Point(12, 143)
        Me.chkObsolete.MenuManager = Me.BarManagerBase
        Me.chkObsolete.Name = "chkObsolete"
        Me.chkObsolete.Properties.Caption = "Show Obsolete Parts"
        Me.chkObsolete.Size = New System.Drawing.Size(190, 19)
        Me.chkObsolete.StyleController = Me.LayoutControl1
        Me.chkObsolete.TabIndex = 6
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(53, 12)
        Me.txtCode.MenuManager = Me.BarManagerBase
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(149, 20)
        Me.txtCode.StyleController = Me.LayoutControl1
        Me.txtCode.TabIndex = 4
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem3, Me.LayoutControlItem2, Me.LayoutControlItem4})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(214, 317)
        Me.LayoutControlGroup1.Text = "LayoutControlGroup1"
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.txtCode
        Me.LayoutControlItem1.CustomizationFormText = "Code:"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(194, 24)
        Me.LayoutControlItem1.Text = "Search:"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(37, 13)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.chkObsolete
        Me.LayoutControlItem3.CustomizationFormText = "LayoutControlItem3"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 131)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(194, 166)
        Me.LayoutControlItem3.Text = "LayoutControlItem3"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextToControlDistance = 0
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.optType
        Me.LayoutControlItem2.CustomizationFormText = "LayoutControlItem2"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(194, 84)
        Me.LayoutControlItem2.Text = "LayoutControlItem2"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextToControlDistance = 0
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.chkContains
        Me.LayoutControlItem4.CustomizationFormText = "LayoutControlItem4"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 108)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(194, 23)
        Me.LayoutControlItem4.Text = "LayoutControlItem4"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextToControlDistance = 0
        Me.LayoutControlItem4.TextVisible = False
        '
        'SplitterControl1
        '
        Me.SplitterControl1.Location = New System.Drawing.Point(214, 63)
        Me.SplitterControl1.Name = "SplitterControl1"
        Me.SplitterControl1.Size = New System.Drawing.Size(6, 317)
        Me.SplitterControl1.TabIndex = 18
        Me.SplitterControl1.TabStop = False
        '
        'frmInventoryMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(951, 405)
        Me.Controls.Add(Me.grdInventory)
        Me.Controls.Add(Me.SplitterControl1)
        Me.Controls.Add(Me.LayoutControl1)
        Me.GridControl = Me.grdInventory
        Me.HeaderColor = System.Drawing.Color.RosyBrown
        Me.HeaderTitle = "Inventory Monitor"
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IconPNG = CType(resources.GetObject("$this.IconPNG"), System.Drawing.Image)
        Me.LoadDataOnOpen = True
        Me.Name = "frmInventoryMonitor"
        Me.Text = "Inventory"
        Me.Controls.SetChildIndex(Me.LayoutControl1, 0)
        Me.Controls.SetChildIndex(Me.SplitterControl1, 0)
        Me.Controls.SetChildIndex(Me.grdInventory, 0)
        CType(Me.grdInventory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvInventory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.chkContains.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkObsolete.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents grdInventory As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdvInventory As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUnitCost As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUnitSell As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUnitRRP As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSupplier As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colObsolete As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSupercededBy As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsMobile As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLastModifiedBy As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLastModifiedOn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCreatedBy As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCreatedOn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents txtCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterControl1 As DevExpress.XtraEditors.SplitterControl
    Friend WithEvents chkObsolete As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents chkContains As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optType As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
End Class
