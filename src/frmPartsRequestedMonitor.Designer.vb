<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPartsRequestedMonitor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPartsRequestedMonitor))
        Me.grdPart = New DevExpress.XtraGrid.GridControl()
        Me.grdvPart = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colSelect = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.chkSelect = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.colLink = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLinkStatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colQuantity = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPreferredSupplier = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.grdPart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvPart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdPart
        '
        Me.grdPart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPart.Location = New System.Drawing.Point(0, 68)
        Me.grdPart.MainView = Me.grdvPart
        Me.grdPart.MenuManager = Me.BarManagerBase
        Me.grdPart.Name = "grdPart"
        Me.grdPart.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.chkSelect})
        Me.grdPart.Size = New System.Drawing.Size(885, 343)
        Me.grdPart.TabIndex = 12
        Me.grdPart.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvPart})
        '
        'grdvPart
        '
        Me.grdvPart.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colSelect, Me.colLink, Me.colLinkStatus, Me.colCode, Me.colDescription, Me.colQuantity, Me.colComment, Me.colPreferredSupplier})
        Me.grdvPart.GridControl = Me.grdPart
        Me.grdvPart.Name = "grdvPart"
        Me.grdvPart.OptionsLayout.Columns.StoreAllOptions = True
        Me.grdvPart.OptionsLayout.LayoutVersion = "4.1"
        Me.grdvPart.OptionsDetail.EnableMasterViewMode = False
        Me.grdvPart.OptionsView.ColumnAutoWidth = False
        Me.grdvPart.OptionsView.ShowAutoFilterRow = True
        Me.grdvPart.OptionsView.ShowGroupPanel = False
        '
        'colSelect
        '
        Me.colSelect.Caption = " "
        Me.colSelect.ColumnEdit = Me.chkSelect
        Me.colSelect.FieldName = "colSelect"
        Me.colSelect.Name = "colSelect"
        Me.colSelect.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colSelect.OptionsColumn.AllowIncrementalSearch = False
        Me.colSelect.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colSelect.OptionsColumn.AllowMove = False
        Me.colSelect.OptionsColumn.AllowShowHide = False
        Me.colSelect.OptionsColumn.AllowSize = False
        Me.colSelect.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colSelect.OptionsColumn.FixedWidth = True
        Me.colSelect.OptionsFilter.AllowAutoFilter = False
        Me.colSelect.OptionsFilter.AllowFilter = False
        Me.colSelect.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        Me.colSelect.UnboundType = DevExpress.Data.UnboundColumnType.[Boolean]
        Me.colSelect.Visible = True
        Me.colSelect.VisibleIndex = 0
        Me.colSelect.Width = 24
        '
        'chkSelect
        '
        Me.chkSelect.AutoHeight = False
        Me.chkSelect.Name = "chkSelect"
        '
        'colLink
        '
        Me.colLink.Caption = "Link"
        Me.colLink.FieldName = "colLink"
        Me.colLink.Name = "colLink"
        Me.colLink.OptionsColumn.AllowFocus = False
        Me.colLink.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.colLink.Visible = True
        Me.colLink.VisibleIndex = 1
        Me.colLink.Width = 64
        '
        'colLinkStatus
        '
        Me.colLinkStatus.Caption = "Link Status"
        Me.colLinkStatus.FieldName = "colLinkStatus"
        Me.colLinkStatus.Name = "colLinkStatus"
        Me.colLinkStatus.OptionsColumn.AllowFocus = False
        Me.colLinkStatus.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.colLinkStatus.Visible = True
        Me.colLinkStatus.VisibleIndex = 2
        Me.colLinkStatus.Width = 77
        '
        'colCode
        '
        Me.colCode.Caption = "Code"
        Me.colCode.Name = "colCode"
        Me.colCode.OptionsColumn.AllowFocus = False
        Me.colCode.Visible = True
        Me.colCode.VisibleIndex = 4
        Me.colCode.Width = 85
        '
        'colDescription
        '
        Me.colDescription.Caption = "Description"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.OptionsColumn.AllowFocus = False
        Me.colDescription.Visible = True
        Me.colDescription.VisibleIndex = 5
        Me.colDescription.Width = 183
        '
        'colQuantity
        '
        Me.colQuantity.Caption = "Qty"
        Me.colQuantity.Name = "colQuantity"
        Me.colQuantity.OptionsColumn.AllowFocus = False
        Me.colQuantity.Visible = True
        Me.colQuantity.VisibleIndex = 3
        Me.colQuantity.Width = 38
        '
        'colComment
        '
        Me.colComment.Caption = "Comment"
        Me.colComment.Name = "colComment"
        Me.colComment.OptionsColumn.AllowFocus = False
        Me.colComment.Visible = True
        Me.colComment.VisibleIndex = 6
        Me.colComment.Width = 234
        '
        'colPreferredSupplier
        '
        Me.colPreferredSupplier.Caption = "Preferred Supplier"
        Me.colPreferredSupplier.Name = "colPreferredSupplier"
        Me.colPreferredSupplier.OptionsColumn.AllowFocus = False
        Me.colPreferredSupplier.Visible = True
        Me.colPreferredSupplier.VisibleIndex = 7
        Me.colPreferredSupplier.Width = 120
        '
        'frmPartsRequestedMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(885, 437)
        Me.Controls.Add(Me.grdPart)
        Me.GridControl = Me.grdPart
        Me.HeaderTitle = "Parts Requested Monitor"
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LoadDataOnOpen = True
        Me.Name = "frmPartsRequestedMonitor"
        Me.Text = "Parts Requested Monitor"
        Me.Controls.SetChildIndex(Me.grdPart, 0)
        CType(Me.grdPart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvPart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSelect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents grdPart As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdvPart As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colLink As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLinkStatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colQuantity As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPreferredSupplier As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSelect As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents chkSelect As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
End Class
