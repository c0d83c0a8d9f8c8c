<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class frmStart
    Inherits DevExpress.XtraEditors.XtraForm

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStart))
        Me.lblVersion = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.lblAction = New DevExpress.XtraEditors.LabelControl()
        Me.tmrLoading = New System.Windows.Forms.Timer(Me.components)
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.lblVersionRev = New DevExpress.XtraEditors.LabelControl()
        Me.lblLoading = New DevExpress.XtraEditors.LabelControl()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.PictureEdit3 = New DevExpress.XtraEditors.PictureEdit()
        Me.PictureEdit4 = New DevExpress.XtraEditors.PictureEdit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.PictureEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblVersion
        '
        Me.lblVersion.AllowHtmlString = True
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.Appearance.FontSizeDelta = 5
        Me.lblVersion.Appearance.Options.UseBackColor = True
        Me.lblVersion.Appearance.Options.UseFont = True
        Me.lblVersion.Location = New System.Drawing.Point(271, 2)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(49, 22)
        Me.lblVersion.TabIndex = 1
        Me.lblVersion.Text = "v2.5.1"
        '
        'LabelControl3
        '
        Me.LabelControl3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(325, 432)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(213, 18)
        Me.LabelControl3.TabIndex = 3
        Me.LabelControl3.Text = "Copyright © Northwind Traders 2009"
        '
        'lblAction
        '
        Me.lblAction.AllowHtmlString = True
        Me.lblAction.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblAction.Appearance.Options.UseFont = True
        Me.lblAction.Appearance.Options.UseTextOptions = True
        Me.lblAction.Appearance.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.lblAction.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lblAction.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblAction.AutoEllipsis = True
        Me.lblAction.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblAction.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAction.Location = New System.Drawing.Point(0, 0)
        Me.lblAction.Name = "lblAction"
        Me.lblAction.Size = New System.Drawing.Size(477, 270)
        Me.lblAction.TabIndex = 10
        Me.lblAction.Text = "loading..."
        '
        'tmrLoading
        '
        Me.tmrLoading.Enabled = True
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.TablePanel1.SetColumn(Me.PanelControl1, 0)
        Me.TablePanel1.SetColumnSpan(Me.PanelControl1, 2)
        Me.PanelControl1.Controls.Add(Me.lblAction)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(3, 125)
        Me.PanelControl1.Name = "PanelControl1"
        Me.TablePanel1.SetRow(Me.PanelControl1, 2)
        Me.PanelControl1.Size = New System.Drawing.Size(477, 270)
        Me.PanelControl1.TabIndex = 20
        '
        'lblVersionRev
        '
        Me.lblVersionRev.AllowHtmlString = True
        Me.lblVersionRev.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersionRev.Appearance.FontSizeDelta = 2
        Me.lblVersionRev.Appearance.Options.UseBackColor = True
        Me.lblVersionRev.Appearance.Options.UseFont = True
        Me.lblVersionRev.Appearance.Options.UseTextOptions = True
        Me.lblVersionRev.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblVersionRev.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.lblVersionRev.Location = New System.Drawing.Point(326, 4)
        Me.lblVersionRev.Name = "lblVersionRev"
        Me.lblVersionRev.Size = New System.Drawing.Size(20, 17)
        Me.lblVersionRev.TabIndex = 21
        Me.lblVersionRev.Text = "rev" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lblVersionRev.Visible = False
        '
        'lblLoading
        '
        Me.lblLoading.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblLoading.Location = New System.Drawing.Point(535, 180)
        Me.lblLoading.Name = "lblLoading"
        Me.lblLoading.Size = New System.Drawing.Size(127, 92)
        Me.lblLoading.TabIndex = 22
        '
        'TablePanel1
        '
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 55.0!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.PanelControl1)
        Me.TablePanel1.Controls.Add(Me.StackPanel1)
        Me.TablePanel1.Controls.Add(Me.PictureEdit3)
        Me.TablePanel1.Controls.Add(Me.PictureEdit4)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 0)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TablePanel1.Name = "TablePanel1"
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(483, 398)
        Me.TablePanel1.TabIndex = 24
        '
        'StackPanel1
        '
        Me.StackPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TablePanel1.SetColumn(Me.StackPanel1, 1)
        Me.StackPanel1.Controls.Add(Me.lblVersionRev)
        Me.StackPanel1.Controls.Add(Me.lblVersion)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(111, 96)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.TablePanel1.SetRow(Me.StackPanel1, 1)
        Me.StackPanel1.Size = New System.Drawing.Size(349, 26)
        Me.StackPanel1.TabIndex = 25
        '
        'PictureEdit3
        '
        Me.TablePanel1.SetColumn(Me.PictureEdit3, 0)
        Me.PictureEdit3.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.PictureEdit3.EditValue = CType(resources.GetObject("PictureEdit3.EditValue"), Object)
        Me.PictureEdit3.Location = New System.Drawing.Point(3, 3)
        Me.PictureEdit3.Name = "PictureEdit3"
        Me.PictureEdit3.Properties.AllowFocused = False
        Me.PictureEdit3.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit3.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit3.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit3.Properties.PictureAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.PictureEdit3.Properties.ShowZoomSubMenu = DevExpress.Utils.DefaultBoolean.[False]
        Me.PictureEdit3.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.TablePanel1.SetRow(Me.PictureEdit3, 0)
        Me.TablePanel1.SetRowSpan(Me.PictureEdit3, 2)
        Me.PictureEdit3.Size = New System.Drawing.Size(105, 116)
        Me.PictureEdit3.TabIndex = 18
        '
        'PictureEdit4
        '
        Me.TablePanel1.SetColumn(Me.PictureEdit4, 1)
        Me.PictureEdit4.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.PictureEdit4.EditValue = CType(resources.GetObject("PictureEdit4.EditValue"), Object)
        Me.PictureEdit4.Location = New System.Drawing.Point(114, 3)
        Me.PictureEdit4.Name = "PictureEdit4"
        Me.PictureEdit4.Properties.AllowFocused = False
        Me.PictureEdit4.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit4.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit4.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit4.Properties.PictureAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.PictureEdit4.Properties.ShowMenu = False
        Me.PictureEdit4.Properties.ShowZoomSubMenu = DevExpress.Utils.DefaultBoolean.[False]
        Me.PictureEdit4.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.TablePanel1.SetRow(Me.PictureEdit4, 0)
        Me.PictureEdit4.Size = New System.Drawing.Size(352, 90)
        Me.PictureEdit4.TabIndex = 22
        '
        'frmStart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(483, 398)
        Me.ControlBox = False
        Me.Controls.Add(Me.TablePanel1)
        Me.Controls.Add(Me.lblLoading)
        Me.Controls.Add(Me.LabelControl3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.IconOptions.Icon = CType(resources.GetObject("frmStart.IconOptions.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStart"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        Me.StackPanel1.PerformLayout()
        CType(Me.PictureEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblVersion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAction As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tmrLoading As System.Windows.Forms.Timer
    Friend WithEvents lblVersionRev As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblLoading As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents PictureEdit3 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents PictureEdit4 As DevExpress.XtraEditors.PictureEdit
End Class
