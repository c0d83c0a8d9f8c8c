<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPritetroRDP
    Inherits Belnorex.xUi.BaseForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPritetroRDP))
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.luResolution = New DevExpress.XtraEditors.LookUpEdit()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.BaseDetailUIPictureEdit = New DevExpress.XtraEditors.PictureEdit()
        Me.ToolLabel = New DevExpress.XtraEditors.LabelControl()
        Me.HeaderLabel = New DevExpress.XtraEditors.LabelControl()
        Me.btnSetCurrent = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.luResolution.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BaseDetailUIPictureEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.btnSetCurrent)
        Me.PanelControl1.Controls.Add(Me.luResolution)
        Me.PanelControl1.Controls.Add(Me.SimpleButton1)
        Me.PanelControl1.Controls.Add(Me.BaseDetailUIPictureEdit)
        Me.PanelControl1.Controls.Add(Me.ToolLabel)
        Me.PanelControl1.Controls.Add(Me.HeaderLabel)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(770, 33)
        Me.PanelControl1.TabIndex = 1
        '
        'luResolution
        '
        Me.luResolution.Location = New System.Drawing.Point(210, 8)
        Me.luResolution.Name = "luResolution"
        Me.luResolution.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luResolution.Properties.NullText = ""
        Me.luResolution.Size = New System.Drawing.Size(100, 20)
        Me.luResolution.TabIndex = 67
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Image = CType(resources.GetObject("SimpleButton1.Image"), System.Drawing.Image)
        Me.SimpleButton1.Location = New System.Drawing.Point(38, 3)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(166, 27)
        Me.SimpleButton1.TabIndex = 66
        Me.SimpleButton1.Text = "Download Files from server"
        '
        'BaseDetailUIPictureEdit
        '
        Me.BaseDetailUIPictureEdit.EditValue = resources.GetObject("BaseDetailUIPictureEdit.EditValue")
        Me.BaseDetailUIPictureEdit.Location = New System.Drawing.Point(0, 0)
        Me.BaseDetailUIPictureEdit.Name = "BaseDetailUIPictureEdit"
        Me.BaseDetailUIPictureEdit.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.BaseDetailUIPictureEdit.Properties.Appearance.Options.UseBackColor = True
        Me.BaseDetailUIPictureEdit.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.BaseDetailUIPictureEdit.Size = New System.Drawing.Size(32, 32)
        Me.BaseDetailUIPictureEdit.TabIndex = 3
        '
        'ToolLabel
        '
        Me.ToolLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolLabel.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolLabel.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.ToolLabel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ToolLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.ToolLabel.Location = New System.Drawing.Point(389, 9)
        Me.ToolLabel.Name = "ToolLabel"
        Me.ToolLabel.Size = New System.Drawing.Size(215, 18)
        Me.ToolLabel.TabIndex = 65
        Me.ToolLabel.Tag = ""
        Me.ToolLabel.Text = "<Tool Name Label>"
        '
        'HeaderLabel
        '
        Me.HeaderLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HeaderLabel.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.HeaderLabel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.HeaderLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.HeaderLabel.Location = New System.Drawing.Point(595, 5)
        Me.HeaderLabel.Name = "HeaderLabel"
        Me.HeaderLabel.Size = New System.Drawing.Size(170, 23)
        Me.HeaderLabel.TabIndex = 1
        Me.HeaderLabel.Text = "TBS Pricing Server"
        '
        'btnSetCurrent
        '
        Me.btnSetCurrent.Location = New System.Drawing.Point(316, 6)
        Me.btnSetCurrent.Name = "btnSetCurrent"
        Me.btnSetCurrent.Size = New System.Drawing.Size(67, 23)
        Me.btnSetCurrent.TabIndex = 68
        Me.btnSetCurrent.Text = "Set Current"
        Me.btnSetCurrent.ToolTip = "Set the resolution to the current window size"
        '
        'frmTS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(770, 460)
        Me.Controls.Add(Me.PanelControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmTS"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.luResolution.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BaseDetailUIPictureEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents HeaderLabel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ToolLabel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BaseDetailUIPictureEdit As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents luResolution As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents btnSetCurrent As DevExpress.XtraEditors.SimpleButton
End Class
