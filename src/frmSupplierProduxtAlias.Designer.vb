<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSupplierProduxtAlias
    Inherits xUi.BaseForm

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
        Me.BelnorexGrid1 = New Belnorex.BelnorexGrid()
        Me.SuspendLayout()
        '
        'BelnorexGrid1
        '
        Me.BelnorexGrid1.BarManager = Nothing
        Me.BelnorexGrid1.Collection = Nothing
        Me.BelnorexGrid1.CustomisationKey = "1ef0cd2b-c68b-4279-83c1-a4ccdf63944d"
        Me.BelnorexGrid1.DataType = Nothing
        Me.BelnorexGrid1.IsReadOnly = False
        Me.BelnorexGrid1.Location = New System.Drawing.Point(569, 12)
        Me.BelnorexGrid1.Name = "BelnorexGrid1"
        Me.BelnorexGrid1.ShowEmptyGridText = DevExpress.Utils.DefaultBoolean.[True]
        Me.BelnorexGrid1.ShowRefreshButton = False
        Me.BelnorexGrid1.Size = New System.Drawing.Size(613, 467)
        Me.BelnorexGrid1.TabIndex = 0
        '
        'frmSupplierProduxtAlias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1194, 634)
        Me.Controls.Add(Me.BelnorexGrid1)
        Me.Name = "frmSupplierProduxtAlias"
        Me.Text = "Supplier Product Alias"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BelnorexGrid1 As BelnorexGrid
End Class
