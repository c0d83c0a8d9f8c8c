<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSaleMobileContractPhoneSelect
    Inherits Belnorex.xUi.BaseForm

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
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.grdPhone = New DevExpress.XtraGrid.GridControl()
        Me.grdvPhone = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colPhone = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStockLocation = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSerial = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStockCount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSold = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUnavailable = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCost = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSell = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.chkUnavailable = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSoldStock = New DevExpress.XtraEditors.CheckEdit()
        Me.pnlStock = New System.Windows.Forms.FlowLayoutPanel()
        CType(Me.grdPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUnavailable.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSoldStock.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStock.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdPhone
        '
        Me.grdPhone.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPhone.Location = New System.Drawing.Point(0, 25)
        Me.grdPhone.MainView = Me.grdvPhone
        Me.grdPhone.Name = "grdPhone"
        Me.grdPhone.ShowOnlyPredefinedDetails = True
        Me.grdPhone.Size = New System.Drawing.Size(874, 539)
        Me.grdPhone.TabIndex = 0
        Me.grdPhone.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvPhone})
        '
        'grdvPhone
        '
        Me.grdvPhone.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colPhone, Me.colStockLocation, Me.colSerial, Me.colStockCount, Me.colSold, Me.colUnavailable, Me.colCost, Me.colSell})
        Me.grdvPhone.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.grdvPhone.GridControl = Me.grdPhone
        Me.grdvPhone.Name = "grdvPhone"
        Me.grdvPhone.OptionsBehavior.Editable = False
        Me.grdvPhone.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.grdvPhone.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.grdvPhone.OptionsSelection.EnableAppearanceHideSelection = False
        Me.grdvPhone.OptionsDetail.EnableMasterViewMode = False
        Me.grdvPhone.OptionsView.AutoCalcPreviewLineCount = True
        Me.grdvPhone.OptionsView.ColumnAutoWidth = False
        Me.grdvPhone.OptionsView.ShowGroupPanel = False
        '
        'colPhone
        '
        Me.colPhone.Caption = "Phone"
        Me.colPhone.Name = "colPhone"
        Me.colPhone.Visible = True
        Me.colPhone.VisibleIndex = 0
        Me.colPhone.Width = 275
        '
        'colStockLocation
        '
        Me.colStockLocation.Caption = "Stock Location"
        Me.colStockLocation.Name = "colStockLocation"
        '
        'colSerial
        '
        Me.colSerial.Caption = "Serial/EMEI"
        Me.colSerial.Name = "colSerial"
        '
        'colStockCount
        '
        Me.colStockCount.Caption = "Stock Count"
        Me.colStockCount.Name = "colStockCount"
        '
        'colSold
        '
        Me.colSold.Caption = "Sold"
        Me.colSold.Name = "colSold"
        '
        'colUnavailable
        '
        Me.colUnavailable.Caption = "Unavailable"
        Me.colUnavailable.Name = "colUnavailable"
        '
        'colCost
        '
        Me.colCost.Caption = "Cost"
        Me.colCost.DisplayFormat.FormatString = "c2"
        Me.colCost.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colCost.Name = "colCost"
        '
        'colSell
        '
        Me.colSell.Caption = "Sell"
        Me.colSell.DisplayFormat.FormatString = "c2"
        Me.colSell.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colSell.Name = "colSell"
        '
        'chkUnavailable
        '
        Me.chkUnavailable.Location = New System.Drawing.Point(114, 3)
        Me.chkUnavailable.Name = "chkUnavailable"
        Me.chkUnavailable.Properties.Caption = "Show Unavailable Stock"
        Me.chkUnavailable.Size = New System.Drawing.Size(149, 19)
        ToolTipTitleItem1.Text = "Show Unavailable Stock"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Show stock that has been previously purchased but is unavailable. "
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.chkUnavailable.SuperTip = SuperToolTip1
        Me.chkUnavailable.TabIndex = 1
        '
        'chkSoldStock
        '
        Me.chkSoldStock.Location = New System.Drawing.Point(3, 3)
        Me.chkSoldStock.Name = "chkSoldStock"
        Me.chkSoldStock.Properties.Caption = "Show Sold Stock"
        Me.chkSoldStock.Size = New System.Drawing.Size(105, 19)
        ToolTipTitleItem2.Text = "Show Sold Stock"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Show stock that is currently in a sold state."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.chkSoldStock.SuperTip = SuperToolTip2
        Me.chkSoldStock.TabIndex = 0
        '
        'pnlStock
        '
        Me.pnlStock.AutoSize = True
        Me.pnlStock.Controls.Add(Me.chkSoldStock)
        Me.pnlStock.Controls.Add(Me.chkUnavailable)
        Me.pnlStock.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlStock.Location = New System.Drawing.Point(0, 0)
        Me.pnlStock.Name = "pnlStock"
        Me.pnlStock.Size = New System.Drawing.Size(874, 25)
        Me.pnlStock.TabIndex = 2
        '
        'frmSaleMobileContractPhoneSelect
        '
        Me.ClientSize = New System.Drawing.Size(874, 564)
        Me.Controls.Add(Me.grdPhone)
        Me.Controls.Add(Me.pnlStock)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "frmSaleMobileContractPhoneSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Phone"
        CType(Me.grdPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUnavailable.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSoldStock.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStock.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdPhone As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdvPhone As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents chkSoldStock As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents colPhone As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStockLocation As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSerial As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStockCount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSold As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents chkUnavailable As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents colUnavailable As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCost As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSell As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents pnlStock As FlowLayoutPanel
End Class
