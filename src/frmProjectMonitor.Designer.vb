<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjectMonitor
    Inherits Belnorex.xUi.BaseMonitor

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPrimarySale = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAssigned = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTaskStatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMaxim = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCIDN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colOrder = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDealer = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 31)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.MenuManager = Me.BarManagerBase
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(983, 420)
        Me.GridControl1.TabIndex = 12
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID, Me.colTitle, Me.colPrimarySale, Me.colAssigned, Me.colTaskStatus, Me.colMaxim, Me.colCIDN, Me.colOrder, Me.colDealer})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.AllowPixelScrolling = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.AutoExpandAllGroups = True
        Me.GridView1.OptionsDetail.EnableMasterViewMode = False
        Me.GridView1.OptionsLayout.Columns.StoreAllOptions = True
        Me.GridView1.OptionsLayout.LayoutVersion = "5"
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'colID
        '
        Me.colID.Caption = "ID"
        Me.colID.Name = "colID"
        Me.colID.OptionsColumn.AllowFocus = False
        Me.colID.Visible = True
        Me.colID.VisibleIndex = 0
        '
        'colTitle
        '
        Me.colTitle.Caption = "Title"
        Me.colTitle.Name = "colTitle"
        Me.colTitle.OptionsColumn.AllowFocus = False
        Me.colTitle.Visible = True
        Me.colTitle.VisibleIndex = 1
        Me.colTitle.Width = 214
        '
        'colPrimarySale
        '
        Me.colPrimarySale.Caption = "Primary Sale"
        Me.colPrimarySale.Name = "colPrimarySale"
        Me.colPrimarySale.OptionsColumn.AllowFocus = False
        Me.colPrimarySale.Visible = True
        Me.colPrimarySale.VisibleIndex = 2
        Me.colPrimarySale.Width = 99
        '
        'colAssigned
        '
        Me.colAssigned.Caption = "Assigned PM"
        Me.colAssigned.Name = "colAssigned"
        Me.colAssigned.OptionsColumn.AllowFocus = False
        Me.colAssigned.Visible = True
        Me.colAssigned.VisibleIndex = 4
        Me.colAssigned.Width = 159
        '
        'colTaskStatus
        '
        Me.colTaskStatus.Caption = "Task Status"
        Me.colTaskStatus.Name = "colTaskStatus"
        Me.colTaskStatus.OptionsColumn.AllowFocus = False
        Me.colTaskStatus.Visible = True
        Me.colTaskStatus.VisibleIndex = 5
        '
        'colMaxim
        '
        Me.colMaxim.Caption = "Maxim"
        Me.colMaxim.Name = "colMaxim"
        Me.colMaxim.OptionsColumn.AllowFocus = False
        Me.colMaxim.Visible = True
        Me.colMaxim.VisibleIndex = 6
        '
        'colCIDN
        '
        Me.colCIDN.Caption = "CIDN"
        Me.colCIDN.Name = "colCIDN"
        Me.colCIDN.OptionsColumn.AllowFocus = False
        Me.colCIDN.Visible = True
        Me.colCIDN.VisibleIndex = 7
        '
        'colOrder
        '
        Me.colOrder.Caption = "Order"
        Me.colOrder.Name = "colOrder"
        Me.colOrder.OptionsColumn.AllowFocus = False
        Me.colOrder.Visible = True
        Me.colOrder.VisibleIndex = 8
        '
        'colDealer
        '
        Me.colDealer.Caption = "Dealer"
        Me.colDealer.Name = "colDealer"
        Me.colDealer.OptionsColumn.AllowFocus = False
        Me.colDealer.Visible = True
        Me.colDealer.VisibleIndex = 3
        '
        'frmProjectMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(983, 477)
        Me.Controls.Add(Me.GridControl1)
        Me.GridControl = Me.GridControl1
        Me.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.HeaderTitle = "Project Monitor"
        Me.IconPNG = Global.Belnorex.Resources.Images.Project16
        Me.LoadDataOnOpen = True
        Me.Name = "frmProjectMonitor"
        Me.Text = "Project Monitor"
        Me.Controls.SetChildIndex(Me.GridControl1, 0)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPrimarySale As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAssigned As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTaskStatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMaxim As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCIDN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colOrder As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDealer As DevExpress.XtraGrid.Columns.GridColumn
End Class
