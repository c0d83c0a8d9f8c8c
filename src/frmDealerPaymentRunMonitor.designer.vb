<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDealerPaymentRunMonitor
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
        Me.gcPaymentRun = New DevExpress.XtraGrid.GridControl()
        Me.gvPaymentRun = New DevExpress.XtraGrid.Views.Grid.GridView()
        CType(Me.gcPaymentRun, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvPaymentRun, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gcPaymentRun
        '
        Me.gcPaymentRun.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcPaymentRun.Location = New System.Drawing.Point(0, 31)
        Me.gcPaymentRun.MainView = Me.gvPaymentRun
        Me.gcPaymentRun.MenuManager = Me.BarManagerBase
        Me.gcPaymentRun.Name = "gcPaymentRun"
        Me.gcPaymentRun.Size = New System.Drawing.Size(800, 393)
        Me.gcPaymentRun.TabIndex = 12
        Me.gcPaymentRun.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvPaymentRun})
        '
        'gvPaymentRun
        '
        Me.gvPaymentRun.GridControl = Me.gcPaymentRun
        Me.gvPaymentRun.Name = "gvPaymentRun"
        Me.gvPaymentRun.OptionsBehavior.AllowPixelScrolling = DevExpress.Utils.DefaultBoolean.[True]
        Me.gvPaymentRun.OptionsDetail.EnableMasterViewMode = False
        Me.gvPaymentRun.OptionsLayout.Columns.StoreAllOptions = True
        Me.gvPaymentRun.OptionsLayout.LayoutVersion = "5"
        Me.gvPaymentRun.OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.[True]
        Me.gvPaymentRun.OptionsMenu.ShowConditionalFormattingItem = True
        Me.gvPaymentRun.OptionsMenu.ShowFooterItem = True
        Me.gvPaymentRun.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.gvPaymentRun.OptionsView.ColumnAutoWidth = False
        Me.gvPaymentRun.OptionsView.ShowAutoFilterRow = True
        Me.gvPaymentRun.OptionsView.ShowGroupPanel = False
        '
        'frmPaymentRunMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.gcPaymentRun)
        Me.GridControl = Me.gcPaymentRun
        Me.Name = "frmPaymentRunMonitor"
        Me.Text = "Payment Runs"
        Me.Controls.SetChildIndex(Me.gcPaymentRun, 0)
        CType(Me.gcPaymentRun, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvPaymentRun, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gcPaymentRun As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvPaymentRun As DevExpress.XtraGrid.Views.Grid.GridView
End Class
