<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserPortalDealerRateDetailedWidget
    Inherits UserPortalBaseWidget

    Private components As System.ComponentModel.IContainer

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            If (disposing) Then
                RemoveHandler gridBand.GridView.MasterRowGetRelationName, AddressOf gridBand_MasterRowGetRelationName
                RemoveHandler gridBand.GridView.MasterRowGetRelationDisplayCaption, AddressOf gridBand_MasterRowGetRelationDisplayCaption

                RemoveHandler gridBand.GridView.MasterRowGetRelationCount, AddressOf gridBand_MasterRowGetRelationCount
                RemoveHandler gridBand.GridView.MasterRowGetLevelDefaultView, AddressOf gridBand_MasterRowGetLevelDefaultView
                RemoveHandler gridBand.GridView.MasterRowGetChildList, AddressOf gridBand_MasterRowGetChildList
                Me.viewAssignment = Nothing
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.gridBand = New Belnorex.BelnorexGrid()
        Me.errorProvider = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        CType(Me.errorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridBand
        '
        Me.gridBand.BarManager = Nothing
        Me.gridBand.Collection = Nothing
        Me.gridBand.CustomisationKey = "-BelnorexGrid"
        Me.gridBand.DataType = Nothing
        Me.gridBand.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridBand.IsReadOnly = False
        Me.gridBand.Location = New System.Drawing.Point(0, 0)
        Me.gridBand.Name = "gridBand"
        Me.gridBand.ShowEmptyGridText = DevExpress.Utils.DefaultBoolean.[True]
        Me.gridBand.ShowRefreshButton = False
        Me.gridBand.Size = New System.Drawing.Size(1015, 708)
        Me.gridBand.TabIndex = 0
        '
        'UserPortalDealerRateDetailedWidget
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gridBand)
        Me.Name = "UserPortalDealerRateDetailedWidget"
        Me.Size = New System.Drawing.Size(1015, 708)
        CType(Me.errorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gridBand As BelnorexGrid
    Friend WithEvents errorProvider As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider

End Class
