' Widget that sets only its "Tasks Assigned" caption and task icon.
Imports DevExpress.XtraLayout

Public Class UserPortalTasksAssignedWidget
    Inherits Belnorex.UserPortalBaseWidget
    Public Sub New()
        InitializeComponent()
        Me.Text = "Tasks Assigned"
        Me.Image = Resources.Images.TaskSvg
    End Sub
End Class
