<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlLoginStatus
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides Dispose to clean up the component list.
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
        Me.pnlResults = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.SuspendLayout()
        '
        'pnlResults
        '
        Me.pnlResults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlResults.Location = New System.Drawing.Point(0, 0)
        Me.pnlResults.Name = "pnlResults"
        Me.pnlResults.Padding = New System.Windows.Forms.Padding(5)
        Me.pnlResults.Size = New System.Drawing.Size(350, 200)
        Me.pnlResults.TabIndex = 14
        '
        'ctlLoginStatus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlResults)
        Me.Name = "ctlLoginStatus"
        Me.Size = New System.Drawing.Size(350, 200)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlResults As DevExpress.XtraEditors.XtraScrollableControl
End Class
