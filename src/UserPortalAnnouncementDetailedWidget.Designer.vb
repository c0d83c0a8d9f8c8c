<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserPortalAnnouncementDetailedWidget
    Inherits UserPortalBaseWidget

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
        Me.RichEditControl1 = New DevExpress.XtraRichEdit.RichEditControl()
        Me.pnlHeader = New DevExpress.XtraEditors.PanelControl()
        Me.lblFrom = New DevExpress.XtraEditors.LabelControl()
        Me.pnlDate = New DevExpress.XtraEditors.PanelControl()
        Me.lblSentOn = New DevExpress.XtraEditors.LabelControl()
        Me.lblSentOnTitle = New DevExpress.XtraEditors.LabelControl()
        Me.pnlTo = New DevExpress.XtraEditors.PanelControl()
        Me.lblTo = New DevExpress.XtraEditors.LabelControl()
        Me.lblToTitle = New DevExpress.XtraEditors.LabelControl()
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
        Me.pnlLoading = New DevExpress.XtraWaitForm.ProgressPanel()
        CType(Me.pnlHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeader.SuspendLayout()
        CType(Me.pnlDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDate.SuspendLayout()
        CType(Me.pnlTo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTo.SuspendLayout()
        Me.SuspendLayout()
        '
        'RichEditControl1
        '
        Me.RichEditControl1.ActiveViewType = DevExpress.XtraRichEdit.RichEditViewType.Simple
        Me.RichEditControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichEditControl1.LayoutUnit = DevExpress.XtraRichEdit.DocumentLayoutUnit.Pixel
        Me.RichEditControl1.Location = New System.Drawing.Point(0, 70)
        Me.RichEditControl1.Name = "RichEditControl1"
        Me.RichEditControl1.Options.Hyperlinks.ModifierKeys = System.Windows.Forms.Keys.None
        Me.RichEditControl1.ReadOnly = True
        Me.RichEditControl1.Size = New System.Drawing.Size(951, 652)
        Me.RichEditControl1.TabIndex = 9
        Me.RichEditControl1.Views.SimpleView.Padding = New System.Windows.Forms.Padding(4, 4, 4, 0)
        '
        'pnlHeader
        '
        Me.pnlHeader.AutoSize = True
        Me.pnlHeader.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlHeader.Controls.Add(Me.lblFrom)
        Me.pnlHeader.Controls.Add(Me.pnlDate)
        Me.pnlHeader.Controls.Add(Me.pnlTo)
        Me.pnlHeader.Controls.Add(Me.lblTitle)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.MinimumSize = New System.Drawing.Size(0, 20)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(951, 70)
        Me.pnlHeader.TabIndex = 10
        '
        'lblFrom
        '
        Me.lblFrom.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblFrom.Appearance.Options.UseFont = True
        Me.lblFrom.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblFrom.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblFrom.Location = New System.Drawing.Point(2, 22)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblFrom.Size = New System.Drawing.Size(947, 20)
        Me.lblFrom.TabIndex = 3
        Me.lblFrom.Text = "<announced by>"
        '
        'pnlDate
        '
        Me.pnlDate.AutoSize = True
        Me.pnlDate.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlDate.Controls.Add(Me.lblSentOn)
        Me.pnlDate.Controls.Add(Me.lblSentOnTitle)
        Me.pnlDate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDate.Location = New System.Drawing.Point(2, 42)
        Me.pnlDate.Name = "pnlDate"
        Me.pnlDate.Size = New System.Drawing.Size(947, 13)
        Me.pnlDate.TabIndex = 6
        '
        'lblSentOn
        '
        Me.lblSentOn.AllowHtmlString = True
        Me.lblSentOn.Appearance.Options.UseTextOptions = True
        Me.lblSentOn.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lblSentOn.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Both
        Me.lblSentOn.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSentOn.Location = New System.Drawing.Point(35, 0)
        Me.lblSentOn.Name = "lblSentOn"
        Me.lblSentOn.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblSentOn.Size = New System.Drawing.Size(912, 13)
        Me.lblSentOn.TabIndex = 4
        Me.lblSentOn.Text = "<date announced>"
        '
        'lblSentOnTitle
        '
        Me.lblSentOnTitle.AllowHtmlString = True
        Me.lblSentOnTitle.Appearance.Options.UseTextOptions = True
        Me.lblSentOnTitle.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lblSentOnTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblSentOnTitle.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblSentOnTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblSentOnTitle.Name = "lblSentOnTitle"
        Me.lblSentOnTitle.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblSentOnTitle.Size = New System.Drawing.Size(35, 13)
        Me.lblSentOnTitle.TabIndex = 5
        Me.lblSentOnTitle.Text = "Date:"
        '
        'pnlTo
        '
        Me.pnlTo.AutoSize = True
        Me.pnlTo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlTo.Controls.Add(Me.lblTo)
        Me.pnlTo.Controls.Add(Me.lblToTitle)
        Me.pnlTo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTo.Location = New System.Drawing.Point(2, 55)
        Me.pnlTo.Name = "pnlTo"
        Me.pnlTo.Size = New System.Drawing.Size(947, 13)
        Me.pnlTo.TabIndex = 5
        '
        'lblTo
        '
        Me.lblTo.AllowHtmlString = True
        Me.lblTo.Appearance.Options.UseTextOptions = True
        Me.lblTo.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lblTo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Both
        Me.lblTo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTo.Location = New System.Drawing.Point(35, 0)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblTo.Size = New System.Drawing.Size(912, 13)
        Me.lblTo.TabIndex = 4
        Me.lblTo.Text = "<sent to>"
        '
        'lblToTitle
        '
        Me.lblToTitle.AllowHtmlString = True
        Me.lblToTitle.Appearance.Options.UseTextOptions = True
        Me.lblToTitle.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lblToTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblToTitle.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblToTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblToTitle.Name = "lblToTitle"
        Me.lblToTitle.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblToTitle.Size = New System.Drawing.Size(35, 13)
        Me.lblToTitle.TabIndex = 5
        Me.lblToTitle.Text = "To:"
        '
        'lblTitle
        '
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Appearance.Options.UseFont = True
        Me.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblTitle.Location = New System.Drawing.Point(2, 2)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.lblTitle.Size = New System.Drawing.Size(947, 20)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "<announcement title>"
        '
        'pnlLoading
        '
        Me.pnlLoading.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnlLoading.Appearance.Options.UseBackColor = True
        Me.pnlLoading.BarAnimationElementThickness = 2
        Me.pnlLoading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlLoading.Location = New System.Drawing.Point(0, 0)
        Me.pnlLoading.Name = "pnlLoading"
        Me.pnlLoading.Size = New System.Drawing.Size(951, 722)
        Me.pnlLoading.TabIndex = 11
        Me.pnlLoading.Text = "ProgressPanel1"
        Me.pnlLoading.WaitAnimationType = DevExpress.Utils.Animation.WaitingAnimatorType.Bar
        '
        'UserPortalAnnouncementDetailedWidget
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.RichEditControl1)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.pnlLoading)
        Me.Name = "UserPortalAnnouncementDetailedWidget"
        Me.Size = New System.Drawing.Size(951, 722)
        CType(Me.pnlHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlHeader.PerformLayout()
        CType(Me.pnlDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDate.ResumeLayout(False)
        CType(Me.pnlTo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTo.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RichEditControl1 As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents pnlHeader As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblFrom As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pnlDate As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblSentOn As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSentOnTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pnlTo As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblTo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblToTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pnlLoading As DevExpress.XtraWaitForm.ProgressPanel
End Class
