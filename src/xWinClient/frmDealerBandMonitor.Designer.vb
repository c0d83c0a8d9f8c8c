Namespace xWinClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDealerBandMonitor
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
        Me.gcBand = New DevExpress.XtraGrid.GridControl()
        Me.gvBand = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.FlyoutPanel1 = New DevExpress.Utils.FlyoutPanel()
        Me.FlyoutPanelControl1 = New DevExpress.Utils.FlyoutPanelControl()
        Me.AdminDealerBandCategory1 = New Belnorex.AdminDealerBandCategory()
        Me.btnCloseCategoryEditor = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.gcBand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvBand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanel1.SuspendLayout()
        CType(Me.FlyoutPanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanelControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gcBand
        '
        Me.gcBand.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcBand.Location = New System.Drawing.Point(0, 31)
        Me.gcBand.MainView = Me.gvBand
        Me.gcBand.MenuManager = Me.BarManagerBase
        Me.gcBand.Name = "gcBand"
        Me.gcBand.ShowOnlyPredefinedDetails = True
        Me.gcBand.Size = New System.Drawing.Size(800, 393)
        Me.gcBand.TabIndex = 12
        Me.gcBand.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvBand})
        '
        'gvBand
        '
        Me.gvBand.GridControl = Me.gcBand
        Me.gvBand.Name = "gvBand"
        Me.gvBand.OptionsBehavior.AllowPixelScrolling = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvBand.OptionsDetail.EnableMasterViewMode = False
        Me.gvBand.OptionsLayout.Columns.StoreAllOptions = True
        Me.gvBand.OptionsLayout.LayoutVersion = "5"
        Me.gvBand.OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvBand.OptionsMenu.ShowConditionalFormattingItem = True
        Me.gvBand.OptionsMenu.ShowFooterItem = True
        Me.gvBand.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.gvBand.OptionsView.ColumnAutoWidth = False
        Me.gvBand.OptionsView.ShowAutoFilterRow = True
        Me.gvBand.OptionsView.ShowGroupPanel = False
        '
        'FlyoutPanel1
        '
        Me.FlyoutPanel1.Controls.Add(Me.FlyoutPanelControl1)
        Me.FlyoutPanel1.Location = New System.Drawing.Point(304, 162)
        Me.FlyoutPanel1.Name = "FlyoutPanel1"
        Me.FlyoutPanel1.OwnerControl = Me
        Me.FlyoutPanel1.Size = New System.Drawing.Size(150, 150)
        Me.FlyoutPanel1.TabIndex = 13
        '
        'FlyoutPanelControl1
        '
        Me.FlyoutPanelControl1.Controls.Add(Me.AdminDealerBandCategory1)
        Me.FlyoutPanelControl1.Controls.Add(Me.btnCloseCategoryEditor)
        Me.FlyoutPanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlyoutPanelControl1.FlyoutPanel = Me.FlyoutPanel1
        Me.FlyoutPanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.FlyoutPanelControl1.Name = "FlyoutPanelControl1"
        Me.FlyoutPanelControl1.Size = New System.Drawing.Size(150, 150)
        Me.FlyoutPanelControl1.TabIndex = 0
        '
        'AdminDealerBandCategory1
        '
        Me.AdminDealerBandCategory1.AdditionalCriteria = Nothing
        Me.AdminDealerBandCategory1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AdminDealerBandCategory1.IsReadOnly = False
        Me.AdminDealerBandCategory1.Location = New System.Drawing.Point(2, 25)
        Me.AdminDealerBandCategory1.Name = "AdminDealerBandCategory1"
        Me.AdminDealerBandCategory1.Size = New System.Drawing.Size(146, 123)
        Me.AdminDealerBandCategory1.TabIndex = 0
        '
        'btnCloseCategoryEditor
        '
        Me.btnCloseCategoryEditor.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnCloseCategoryEditor.Location = New System.Drawing.Point(2, 2)
        Me.btnCloseCategoryEditor.Name = "btnCloseCategoryEditor"
        Me.btnCloseCategoryEditor.Size = New System.Drawing.Size(146, 23)
        Me.btnCloseCategoryEditor.TabIndex = 1
        Me.btnCloseCategoryEditor.Text = "FINISH EDITING DEALER BAND CATEGORIES (CLOSE THIS EDITOR DOWN)"
        '
        'frmDealerBandMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.FlyoutPanel1)
        Me.Controls.Add(Me.gcBand)
        Me.GridControl = Me.gcBand
        Me.Name = "frmDealerBandMonitor"
        Me.Text = "Dealer Band Monitor"
        Me.Controls.SetChildIndex(Me.gcBand, 0)
        Me.Controls.SetChildIndex(Me.FlyoutPanel1, 0)
        CType(Me.gcBand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvBand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanel1.ResumeLayout(False)
        CType(Me.FlyoutPanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanelControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gcBand As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvBand As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents FlyoutPanel1 As DevExpress.Utils.FlyoutPanel
    Friend WithEvents FlyoutPanelControl1 As DevExpress.Utils.FlyoutPanelControl
    Friend WithEvents AdminDealerBandCategory1 As AdminDealerBandCategory
    Friend WithEvents btnCloseCategoryEditor As DevExpress.XtraEditors.SimpleButton
End Class
End Namespace
