<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserPortalSalesWatchedWidget
    Inherits UserPortalBaseWidget

    'UserControl overrides dispose to clean up the component list.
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
        Me.gridSalesAssigned = New Belnorex.BelnorexGrid()
        Me.lblNoSalesWatched = New DevExpress.XtraEditors.LabelControl()
        Me.SuspendLayout()
        '
        'gridSalesAssigned
        '
        Me.gridSalesAssigned.BarManager = Nothing
        Me.gridSalesAssigned.Collection = Nothing
        Me.gridSalesAssigned.CustomisationKey = "-BelnorexGrid"
        Me.gridSalesAssigned.DataType = Nothing
        Me.gridSalesAssigned.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridSalesAssigned.IsReadOnly = False
        Me.gridSalesAssigned.Location = New System.Drawing.Point(0, 0)
        Me.gridSalesAssigned.Name = "gridSalesAssigned"
        Me.gridSalesAssigned.ShowEmptyGridText = DevExpress.Utils.DefaultBoolean.[True]
        Me.gridSalesAssigned.Size = New System.Drawing.Size(1610, 795)
        Me.gridSalesAssigned.TabIndex = 0
        '
        'lblNoSalesWatched
        '
        Me.lblNoSalesWatched.AllowHtmlString = True
        Me.lblNoSalesWatched.Appearance.FontSizeDelta = 1
        Me.lblNoSalesWatched.Appearance.Options.UseFont = True
        Me.lblNoSalesWatched.Appearance.Options.UseTextOptions = True
        Me.lblNoSalesWatched.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.lblNoSalesWatched.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblNoSalesWatched.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblNoSalesWatched.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblNoSalesWatched.ImageOptions.Alignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNoSalesWatched.ImageOptions.SvgImage = Global.Belnorex.Resources.Images.AnnouncementSvg
        Me.lblNoSalesWatched.ImageOptions.SvgImageSize = New System.Drawing.Size(30, 30)
        Me.lblNoSalesWatched.IndentBetweenImageAndText = 10
        Me.lblNoSalesWatched.Location = New System.Drawing.Point(0, 0)
        Me.lblNoSalesWatched.Name = "lblNoSalesWatched"
        Me.lblNoSalesWatched.Padding = New System.Windows.Forms.Padding(8)
        Me.lblNoSalesWatched.Size = New System.Drawing.Size(1610, 50)
        Me.lblNoSalesWatched.TabIndex = 2
        Me.lblNoSalesWatched.Text = "No Sales currently watched <href=Refresh>(Refresh)</href>"
        Me.lblNoSalesWatched.Visible = False
        '
        'UserPortalSalesWatchedWidget
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblNoSalesWatched)
        Me.Controls.Add(Me.gridSalesAssigned)
        Me.Name = "UserPortalSalesWatchedWidget"
        Me.Size = New System.Drawing.Size(1610, 795)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gridSalesAssigned As BelnorexGrid
    Friend WithEvents lblNoSalesWatched As DevExpress.XtraEditors.LabelControl
End Class
