<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class UserPortalBaseWidget
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If Me.WidgetView IsNot Nothing Then
                RemoveHandler Me.WidgetView.MaximizedControlLoaded, AddressOf WidgetView_MaximizedControlLoaded
                RemoveHandler Me.WidgetView.MaximizedControlReleasing, AddressOf WidgetView_MaximizedControlReleasing
                RemoveHandler Me.WidgetView.QueryMaximizedControl, AddressOf WidgetView_QueryMaximizedControl

                RemoveHandler Me.WidgetView.DocumentActivated, AddressOf WidgetView_DocumentActivated
                RemoveHandler Me.WidgetView.BeginSizing, AddressOf WidgetView_BeginSizing
            End If

            If Me.fSession IsNot Nothing Then
                Me.fSession.Dispose()
            End If
            Me.fBarManager = Nothing
            Me.fWidgetDocument = Nothing
            Me.fFilterDealer = Nothing
            Me.fFilterDealerGroup = Nothing
            Me.fFilterUser = Nothing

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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    End Sub

End Class
