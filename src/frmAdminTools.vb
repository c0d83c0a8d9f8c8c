''' <summary>
''' Marks each quote tool created in the form's admin quote-tool editor as global when the editor
''' raises its new-item event.
''' </summary>
Public Class frmAdminTools

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub AdminQuotetool1_OnNewItem(sender As Object, e As EventArgs) Handles AdminQuotetool1.OnNewItem
        ' CType throws InvalidCastException if SelectedRecord is not a QuoteTool.
        Dim tol = CType(AdminQuotetool1.SelectedRecord, Data.Objects.QuoteTool)
        tol.IsGlobal = True
    End Sub

    Private Sub frmAdminTools_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
