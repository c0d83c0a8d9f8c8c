<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvoiceImporter
    Inherits System.Windows.Forms.Form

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
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.chkLocal = New DevExpress.XtraEditors.CheckEdit()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.lstMessages = New DevExpress.XtraEditors.ListBoxControl()
        Me.lblLastProgress = New DevExpress.XtraEditors.LabelControl()
        Me.lblError = New DevExpress.XtraEditors.LabelControl()
        Me.gcLog = New DevExpress.XtraGrid.GridControl()
        Me.gvLog = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colRow = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colProduct = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCustomer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colImported = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNewItem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFoundCommission = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPossibleMatches = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colError = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.prgMain = New DevExpress.XtraEditors.ProgressBarControl()
        Me.btnStart = New DevExpress.XtraEditors.SimpleButton()
        Me.ButtonEdit1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciProgress = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciLogs = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciStart = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciError = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciLastProgress = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciMessages = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCancel = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.chkLocal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstMessages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcLog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvLog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.prgMain.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLogs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciError, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLastProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMessages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.chkLocal)
        Me.LayoutControl1.Controls.Add(Me.btnCancel)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit1)
        Me.LayoutControl1.Controls.Add(Me.lstMessages)
        Me.LayoutControl1.Controls.Add(Me.lblLastProgress)
        Me.LayoutControl1.Controls.Add(Me.lblError)
        Me.LayoutControl1.Controls.Add(Me.gcLog)
        Me.LayoutControl1.Controls.Add(Me.prgMain)
        Me.LayoutControl1.Controls.Add(Me.btnStart)
        Me.LayoutControl1.Controls.Add(Me.ButtonEdit1)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(921, 494)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'chkLocal
        '
        Me.chkLocal.AutoSizeInLayoutControl = True
        Me.chkLocal.EditValue = True
        Me.chkLocal.Location = New System.Drawing.Point(815, 38)
        Me.chkLocal.Name = "chkLocal"
        Me.chkLocal.Properties.Caption = "Process Locally"
        Me.chkLocal.Size = New System.Drawing.Size(94, 19)
        Me.chkLocal.StyleController = Me.LayoutControl1
        Me.chkLocal.TabIndex = 14
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(832, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(77, 22)
        Me.btnCancel.StyleController = Me.LayoutControl1
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "Cancel"
        '
        'CheckEdit1
        '
        Me.CheckEdit1.AutoSizeInLayoutControl = True
        Me.CheckEdit1.EditValue = True
        Me.CheckEdit1.Location = New System.Drawing.Point(705, 38)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Properties.Caption = "Auto Scroll Result"
        Me.CheckEdit1.Size = New System.Drawing.Size(106, 19)
        Me.CheckEdit1.StyleController = Me.LayoutControl1
        Me.CheckEdit1.TabIndex = 12
        '
        'lstMessages
        '
        Me.lstMessages.Location = New System.Drawing.Point(12, 100)
        Me.lstMessages.Name = "lstMessages"
        Me.lstMessages.Size = New System.Drawing.Size(897, 74)
        Me.lstMessages.StyleController = Me.LayoutControl1
        Me.lstMessages.TabIndex = 11
        '
        'lblLastProgress
        '
        Me.lblLastProgress.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblLastProgress.Location = New System.Drawing.Point(12, 38)
        Me.lblLastProgress.Name = "lblLastProgress"
        Me.lblLastProgress.Size = New System.Drawing.Size(689, 13)
        Me.lblLastProgress.StyleController = Me.LayoutControl1
        Me.lblLastProgress.TabIndex = 10
        Me.lblLastProgress.Text = "LabelControl1"
        '
        'lblError
        '
        Me.lblError.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblError.Appearance.Options.UseForeColor = True
        Me.lblError.Location = New System.Drawing.Point(12, 83)
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(66, 13)
        Me.lblError.StyleController = Me.LayoutControl1
        Me.lblError.TabIndex = 9
        Me.lblError.Text = "LabelControl1"
        '
        'gcLog
        '
        Me.gcLog.Location = New System.Drawing.Point(12, 178)
        Me.gcLog.MainView = Me.gvLog
        Me.gcLog.Name = "gcLog"
        Me.gcLog.Size = New System.Drawing.Size(897, 304)
        Me.gcLog.TabIndex = 8
        Me.gcLog.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvLog})
        '
        'gvLog
        '
        Me.gvLog.ColumnPanelRowHeight = 40
        Me.gvLog.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colRow, Me.colProduct, Me.colCustomer, Me.colImported, Me.colNewItem, Me.colFoundCommission, Me.colPossibleMatches, Me.colError})
        Me.gvLog.GridControl = Me.gcLog
        Me.gvLog.Name = "gvLog"
        Me.gvLog.OptionsView.ColumnAutoWidth = False
        Me.gvLog.OptionsView.ShowAutoFilterRow = True
        Me.gvLog.OptionsView.ShowGroupPanel = False
        '
        'colRow
        '
        Me.colRow.AppearanceHeader.Options.UseTextOptions = True
        Me.colRow.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colRow.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colRow.Caption = "Row"
        Me.colRow.FieldName = "Line"
        Me.colRow.Name = "colRow"
        Me.colRow.Visible = True
        Me.colRow.VisibleIndex = 0
        Me.colRow.Width = 51
        '
        'colProduct
        '
        Me.colProduct.AppearanceHeader.Options.UseTextOptions = True
        Me.colProduct.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colProduct.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colProduct.Caption = "Product"
        Me.colProduct.FieldName = "Product"
        Me.colProduct.Name = "colProduct"
        Me.colProduct.Visible = True
        Me.colProduct.VisibleIndex = 2
        '
        'colCustomer
        '
        Me.colCustomer.AppearanceHeader.Options.UseTextOptions = True
        Me.colCustomer.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCustomer.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCustomer.Caption = "Customer"
        Me.colCustomer.FieldName = "Customer"
        Me.colCustomer.Name = "colCustomer"
        Me.colCustomer.Visible = True
        Me.colCustomer.VisibleIndex = 3
        Me.colCustomer.Width = 239
        '
        'colImported
        '
        Me.colImported.AppearanceHeader.Options.UseTextOptions = True
        Me.colImported.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colImported.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colImported.Caption = "Imported"
        Me.colImported.FieldName = "Imported"
        Me.colImported.Name = "colImported"
        Me.colImported.Visible = True
        Me.colImported.VisibleIndex = 1
        '
        'colNewItem
        '
        Me.colNewItem.AppearanceHeader.Options.UseTextOptions = True
        Me.colNewItem.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colNewItem.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colNewItem.Caption = "New Item"
        Me.colNewItem.FieldName = "IsNewItem"
        Me.colNewItem.Name = "colNewItem"
        Me.colNewItem.Visible = True
        Me.colNewItem.VisibleIndex = 4
        '
        'colFoundCommission
        '
        Me.colFoundCommission.AppearanceHeader.Options.UseTextOptions = True
        Me.colFoundCommission.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colFoundCommission.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colFoundCommission.Caption = "Found Commission?"
        Me.colFoundCommission.FieldName = "FoundCommission"
        Me.colFoundCommission.Name = "colFoundCommission"
        Me.colFoundCommission.Visible = True
        Me.colFoundCommission.VisibleIndex = 5
        '
        'colPossibleMatches
        '
        Me.colPossibleMatches.AppearanceHeader.Options.UseTextOptions = True
        Me.colPossibleMatches.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colPossibleMatches.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPossibleMatches.Caption = "Possible Matches"
        Me.colPossibleMatches.FieldName = "NumberServicesFound"
        Me.colPossibleMatches.Name = "colPossibleMatches"
        Me.colPossibleMatches.Visible = True
        Me.colPossibleMatches.VisibleIndex = 6
        '
        'colError
        '
        Me.colError.AppearanceCell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.colError.AppearanceCell.Options.UseForeColor = True
        Me.colError.AppearanceHeader.Options.UseTextOptions = True
        Me.colError.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colError.Caption = "Error"
        Me.colError.FieldName = "ErrorDescription"
        Me.colError.Name = "colError"
        Me.colError.Visible = True
        Me.colError.VisibleIndex = 7
        Me.colError.Width = 131
        '
        'prgMain
        '
        Me.prgMain.Location = New System.Drawing.Point(12, 61)
        Me.prgMain.Name = "prgMain"
        Me.prgMain.ShowProgressInTaskBar = True
        Me.prgMain.Size = New System.Drawing.Size(897, 18)
        Me.prgMain.StyleController = Me.LayoutControl1
        Me.prgMain.TabIndex = 7
        '
        'btnStart
        '
        Me.btnStart.Enabled = False
        Me.btnStart.Location = New System.Drawing.Point(760, 12)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(68, 22)
        Me.btnStart.StyleController = Me.LayoutControl1
        Me.btnStart.TabIndex = 6
        Me.btnStart.Text = "Start Import"
        '
        'ButtonEdit1
        '
        Me.ButtonEdit1.Location = New System.Drawing.Point(90, 12)
        Me.ButtonEdit1.Name = "ButtonEdit1"
        Me.ButtonEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.ButtonEdit1.Properties.Appearance.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.ButtonEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ButtonEdit1.Size = New System.Drawing.Size(666, 20)
        Me.ButtonEdit1.StyleController = Me.LayoutControl1
        Me.ButtonEdit1.TabIndex = 4
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.lciProgress, Me.lciLogs, Me.lciStart, Me.lciError, Me.lciLastProgress, Me.lciMessages, Me.LayoutControlItem2, Me.lciCancel, Me.LayoutControlItem3})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(921, 494)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.ButtonEdit1
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(748, 26)
        Me.LayoutControlItem1.Text = "Telstra Invoice:"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(75, 13)
        '
        'lciProgress
        '
        Me.lciProgress.Control = Me.prgMain
        Me.lciProgress.Location = New System.Drawing.Point(0, 49)
        Me.lciProgress.Name = "lciProgress"
        Me.lciProgress.Size = New System.Drawing.Size(901, 22)
        Me.lciProgress.TextSize = New System.Drawing.Size(0, 0)
        Me.lciProgress.TextVisible = False
        Me.lciProgress.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'lciLogs
        '
        Me.lciLogs.Control = Me.gcLog
        Me.lciLogs.Location = New System.Drawing.Point(0, 166)
        Me.lciLogs.Name = "lciLogs"
        Me.lciLogs.Size = New System.Drawing.Size(901, 308)
        Me.lciLogs.TextSize = New System.Drawing.Size(0, 0)
        Me.lciLogs.TextVisible = False
        Me.lciLogs.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'lciStart
        '
        Me.lciStart.Control = Me.btnStart
        Me.lciStart.Location = New System.Drawing.Point(748, 0)
        Me.lciStart.Name = "lciStart"
        Me.lciStart.Size = New System.Drawing.Size(72, 26)
        Me.lciStart.TextSize = New System.Drawing.Size(0, 0)
        Me.lciStart.TextVisible = False
        '
        'lciError
        '
        Me.lciError.Control = Me.lblError
        Me.lciError.Location = New System.Drawing.Point(0, 71)
        Me.lciError.Name = "lciError"
        Me.lciError.Size = New System.Drawing.Size(901, 17)
        Me.lciError.TextSize = New System.Drawing.Size(0, 0)
        Me.lciError.TextVisible = False
        Me.lciError.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'lciLastProgress
        '
        Me.lciLastProgress.Control = Me.lblLastProgress
        Me.lciLastProgress.Location = New System.Drawing.Point(0, 26)
        Me.lciLastProgress.Name = "lciLastProgress"
        Me.lciLastProgress.Size = New System.Drawing.Size(693, 23)
        Me.lciLastProgress.TextSize = New System.Drawing.Size(0, 0)
        Me.lciLastProgress.TextVisible = False
        Me.lciLastProgress.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'lciMessages
        '
        Me.lciMessages.Control = Me.lstMessages
        Me.lciMessages.Location = New System.Drawing.Point(0, 88)
        Me.lciMessages.Name = "lciMessages"
        Me.lciMessages.Size = New System.Drawing.Size(901, 78)
        Me.lciMessages.TextSize = New System.Drawing.Size(0, 0)
        Me.lciMessages.TextVisible = False
        Me.lciMessages.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.CheckEdit1
        Me.LayoutControlItem2.ControlAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.LayoutControlItem2.Location = New System.Drawing.Point(693, 26)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(110, 23)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'lciCancel
        '
        Me.lciCancel.Control = Me.btnCancel
        Me.lciCancel.Location = New System.Drawing.Point(820, 0)
        Me.lciCancel.Name = "lciCancel"
        Me.lciCancel.Size = New System.Drawing.Size(81, 26)
        Me.lciCancel.TextSize = New System.Drawing.Size(0, 0)
        Me.lciCancel.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.chkLocal
        Me.LayoutControlItem3.Location = New System.Drawing.Point(803, 26)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(98, 23)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'frmInvoiceImporter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(921, 494)
        Me.Controls.Add(Me.LayoutControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "frmInvoiceImporter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Invoice Importer"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.chkLocal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstMessages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcLog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvLog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.prgMain.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciProgress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciLogs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciError, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciLastProgress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciMessages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents ButtonEdit1 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnStart As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lciStart As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents gcLog As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvLog As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colRow As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colProduct As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCustomer As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colImported As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents prgMain As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents lciProgress As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciLogs As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblError As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lciError As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents colNewItem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFoundCommission As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPossibleMatches As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents lblLastProgress As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lciLastProgress As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lstMessages As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lciMessages As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lciCancel As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents colError As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents chkLocal As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
End Class
