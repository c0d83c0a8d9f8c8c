<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPurchaseMonitor
    Inherits Global.Belnorex.xUi.BaseMonitor

    ''' <summary>Required designer variable.</summary>
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.</summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPurchaseMonitor))
        Me.grdMonitor = New DevExpress.XtraGrid.GridControl()
        Me.grdvMonitor = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSupplier = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBillTo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colShipTo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCreated = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Lines = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMaterialTotal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMaterialOrdered = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMaterialArrived = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMaterialBackordered = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTotalCost = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.grdMonitor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvMonitor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdMonitor
        '
        Me.grdMonitor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMonitor.Location = New System.Drawing.Point(0, 63)
        Me.grdMonitor.MainView = Me.grdvMonitor
        Me.grdMonitor.MenuManager = Me.BarManagerBase
        Me.grdMonitor.Name = "grdMonitor"
        Me.grdMonitor.Size = New System.Drawing.Size(589, 256)
        Me.grdMonitor.TabIndex = 12
        Me.grdMonitor.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvMonitor})
        '
        'grdvMonitor
        '
        Me.grdvMonitor.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID, Me.colSupplier, Me.colBillTo, Me.colShipTo, Me.colCreated, Me.colStatus, Me.Lines, Me.colMaterialTotal, Me.colMaterialOrdered, Me.colMaterialArrived, Me.colMaterialBackordered, Me.colTotalCost})
        Me.grdvMonitor.GridControl = Me.grdMonitor
        Me.grdvMonitor.Name = "grdvMonitor"
        Me.grdvMonitor.OptionsLayout.Columns.StoreAllOptions = True
        Me.grdvMonitor.OptionsLayout.LayoutVersion = "5"
        Me.grdvMonitor.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.grdvMonitor.OptionsDetail.EnableMasterViewMode = False
        Me.grdvMonitor.OptionsView.ColumnAutoWidth = False
        Me.grdvMonitor.OptionsView.ShowAutoFilterRow = True
        Me.grdvMonitor.OptionsView.ShowGroupPanel = False
        '
        'colID
        '
        Me.colID.Caption = "POID"
        Me.colID.Name = "colID"
        Me.colID.OptionsColumn.AllowFocus = False
        Me.colID.Visible = True
        Me.colID.VisibleIndex = 0
        '
        'colSupplier
        '
        Me.colSupplier.Caption = "Supplier"
        Me.colSupplier.Name = "colSupplier"
        Me.colSupplier.OptionsColumn.AllowFocus = False
        Me.colSupplier.Visible = True
        Me.colSupplier.VisibleIndex = 1
        '
        'colBillTo
        '
        Me.colBillTo.Caption = "Bill To"
        Me.colBillTo.Name = "colBillTo"
        Me.colBillTo.OptionsColumn.AllowFocus = False
        Me.colBillTo.Visible = True
        Me.colBillTo.VisibleIndex = 2
        '
        'colShipTo
        '
        Me.colShipTo.Caption = "Ship To"
        Me.colShipTo.Name = "colShipTo"
        Me.colShipTo.OptionsColumn.AllowFocus = False
        Me.colShipTo.Visible = True
        Me.colShipTo.VisibleIndex = 3
        '
        'colCreated
        '
        Me.colCreated.Caption = "Created"
        Me.colCreated.Name = "colCreated"
        Me.colCreated.OptionsColumn.AllowFocus = False
        Me.colCreated.Visible = True
        Me.colCreated.VisibleIndex = 4
        '
        'colStatus
        '
        Me.colStatus.Caption = "Status"
        Me.colStatus.Name = "colStatus"
        Me.colStatus.OptionsColumn.AllowFocus = False
        Me.colStatus.Visible = True
        Me.colStatus.VisibleIndex = 5
        '
        'Lines
        '
        Me.Lines.Caption = "Total Lines"
        Me.Lines.Name = "Lines"
        Me.Lines.OptionsColumn.AllowFocus = False
        Me.Lines.Visible = True
        Me.Lines.VisibleIndex = 6
        '
        'colMaterialTotal
        '
        Me.colMaterialTotal.Caption = "Total"
        Me.colMaterialTotal.Name = "colMaterialTotal"
        Me.colMaterialTotal.OptionsColumn.AllowFocus = False
        Me.colMaterialTotal.Visible = True
        Me.colMaterialTotal.VisibleIndex = 7
        '
        'colMaterialOrdered
        '
        Me.colMaterialOrdered.Caption = "Ordered"
        Me.colMaterialOrdered.Name = "colMaterialOrdered"
        Me.colMaterialOrdered.OptionsColumn.AllowFocus = False
        Me.colMaterialOrdered.Visible = True
        Me.colMaterialOrdered.VisibleIndex = 8
        '
        'colMaterialArrived
        '
        Me.colMaterialArrived.Caption = "Arrived"
        Me.colMaterialArrived.Name = "colMaterialArrived"
        Me.colMaterialArrived.OptionsColumn.AllowFocus = False
        Me.colMaterialArrived.Visible = True
        Me.colMaterialArrived.VisibleIndex = 9
        '
        'colMaterialBackordered
        '
        Me.colMaterialBackordered.Caption = "Backordered"
        Me.colMaterialBackordered.Name = "colMaterialBackordered"
        Me.colMaterialBackordered.OptionsColumn.AllowFocus = False
        Me.colMaterialBackordered.Visible = True
        Me.colMaterialBackordered.VisibleIndex = 10
        '
        'colTotalCost
        '
        Me.colTotalCost.Caption = "Cost"
        Me.colTotalCost.DisplayFormat.FormatString = "c2"
        Me.colTotalCost.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTotalCost.Name = "colTotalCost"
        Me.colTotalCost.OptionsColumn.AllowFocus = False
        Me.colTotalCost.Visible = True
        Me.colTotalCost.VisibleIndex = 11
        '
        'frmPurchaseMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(589, 344)
        Me.Controls.Add(Me.grdMonitor)
        Me.GridControl = Me.grdMonitor
        Me.HeaderTitle = "Purchase Order Monitor"
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LoadDataOnOpen = True
        Me.Name = "frmPurchaseMonitor"
        Me.Text = "PO Monitor"
        Me.Controls.SetChildIndex(Me.grdMonitor, 0)
        CType(Me.grdMonitor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvMonitor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#Region "UI"

    Friend WithEvents grdMonitor As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdvMonitor As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colSupplier As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBillTo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colShipTo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCreated As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMaterialTotal As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Lines As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMaterialArrived As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMaterialBackordered As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMaterialOrdered As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTotalCost As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn

#End Region
End Class
