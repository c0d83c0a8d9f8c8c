<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserPortalPaymentHeldWidget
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
        Me.gridPaymentHeld = New Global.Belnorex.BelnorexGrid()
        Me.SuspendLayout()
        '
        'gridPaymentHeld
        '
        Me.gridPaymentHeld.BarManager = Nothing
        Me.gridPaymentHeld.Collection = Nothing
        Me.gridPaymentHeld.CustomisationKey = "UserPortalPaymentHeldWidget"
        Me.gridPaymentHeld.DataType = Nothing
        Me.gridPaymentHeld.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridPaymentHeld.IsReadOnly = False
        Me.gridPaymentHeld.Location = New System.Drawing.Point(0, 0)
        Me.gridPaymentHeld.Name = "gridPaymentHeld"
        Me.gridPaymentHeld.Size = New System.Drawing.Size(150, 150)
        Me.gridPaymentHeld.TabIndex = 0
        '
        'UserPortalPaymentHeldWidget
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gridPaymentHeld)
        Me.Name = "UserPortalPaymentHeldWidget"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gridPaymentHeld As BelnorexGrid
End Class
