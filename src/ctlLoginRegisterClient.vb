' Shows this machine's name, user name and public IP, and lets the user ask to register it.
' Loading starts a background IP lookup, and Register stays disabled until the lookup's result
' reaches the label. The host reacts to the Register or Cancel event.
Imports DevExpress.Utils
Imports Belnorex.Core.Setting
Imports Belnorex.Diag
Public Class ctlLoginRegisterClient
    Public Overrides Function GetPreferredSize(proposedSize As Size) As Size
        Return MyBase.GetPreferredSize(proposedSize)
    End Function
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        RaiseEvent Cancel()
    End Sub

    Public Event Cancel()
    Public Event Register(Fullname As String, Comment As String)
    Private Sub ctlLoginRegisterClient_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Disabled first so Register cannot fire before lblIP holds the looked-up address.
        btnRegister.Enabled = False
        lblComputerName.Text = GetComputerName()
        lblUsername.Text = GetComputerUsername()

        ' The lookup runs off the UI thread. The continuation uses Invoke because controls may
        ' only be changed on their owning thread.
        Threading.Tasks.Task.Factory _
            .StartNew(Function() GetCurrentInternetIP(CType(Program.Settings.Client, IProxySetting).UseWebProxy, False, 0), Threading.Tasks.TaskCreationOptions.LongRunning) _
            .ContinueWith(Sub(task)
                              Me.Invoke(Sub()
                                            lblIP.Text = task.Result
                                            btnRegister.Enabled = True
                                        End Sub)
                          End Sub, Threading.Tasks.TaskContinuationOptions.ExecuteSynchronously)
    End Sub

    Private Sub btnRegister_Click(sender As Object, e As EventArgs) Handles btnRegister.Click
        RaiseEvent Register(CStr(txtName.EditValue), CStr(MemoEdit1.EditValue))
    End Sub
End Class
