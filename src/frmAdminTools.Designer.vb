<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdminTools
    Inherits Belnorex.xUi.BaseForm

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
        Me.AdminQuotetool1 = New Belnorex.AdminQuotetool()
        Me.SuspendLayout()
        '
        'AdminQuotetool1
        '
        Me.AdminQuotetool1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AdminQuotetool1.IsReadOnly = False
        Me.AdminQuotetool1.Location = New System.Drawing.Point(0, 0)
        Me.AdminQuotetool1.Name = "AdminQuotetool1"
        Me.AdminQuotetool1.Size = New System.Drawing.Size(1119, 709)
        Me.AdminQuotetool1.TabIndex = 0
        '
        'frmAdminTools
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1119, 709)
        Me.Controls.Add(Me.AdminQuotetool1)
        Me.Name = "frmAdminTools"
        Me.Text = "Tool/Link Configuration"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents AdminQuotetool1 As AdminQuotetool
End Class
