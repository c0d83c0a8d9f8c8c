' A user control for choosing, adding, inspecting and removing the remote server entries in
' Program.Settings.RemoteHosts, and for switching the client's web proxy flag. On load the list is
' bound to that collection, and it is bound again after each add or remove so it shows the change.
' Every change is written out at once with Settings.Save. A right-click over a row stores its
' index in LastItemIndex, which the popup menu's remove and test commands then use.
Imports Belnorex.Core.Setting

Public Class ctlLoginConfigure
    Private Sub ctlLoginConfigure_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lstServers.DataSource = Program.Settings.RemoteHosts
        lstServers.DisplayMember = "Title"
        CheckEdit1.Checked = Program.Settings.Client.UseWebProxy
    End Sub

    Public ReadOnly Property SelectedServer As IRemoteSiteSetting
        Get
            ' Returns Nothing when no row is selected.
            Return lstServers.SelectedItem
        End Get
    End Property

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        ' The host listens for this event and then reads SelectedServer.
        RaiseEvent ConfigurationComplete()
    End Sub

    Public Event ConfigurationComplete()

    Public Overrides Function GetPreferredSize(proposedSize As Size) As Size
        Return MyBase.GetPreferredSize(proposedSize)
    End Function

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click

        Using frmH As frmServerWizard = New frmServerWizard


            If frmH.ShowDialog() <> DialogResult.Cancel Then

                ' Only XmlRemoteSiteSetting instances are stored directly. Any other result is
                ' copied into a new XmlRemoteSiteSetting through Clone before it is added.
                If TypeOf frmH.ServerSetting Is XmlRemoteSiteSetting Then


                    Program.Settings.RemoteHosts.Add((frmH.ServerSetting))
                Else
                    Dim newSetting As New XmlRemoteSiteSetting
                    newSetting.Clone(frmH.ServerSetting)

                    Program.Settings.RemoteHosts.Add((newSetting))
                End If

                ' Assigning the same collection again makes the list show the newly added entry.
                lstServers.DataSource = Program.Settings.RemoteHosts

                Program.Settings.Save()
            End If
        End Using
    End Sub

    Private Sub lstServers_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lstServers.MouseDoubleClick
        ' IndexFromPoint gives -1 when the double-click lands outside any row, so the wizard opens
        ' only for an actual entry.
        If lstServers.IndexFromPoint(New Point(e.X, e.Y)) > -1 Then


            Using frmH As frmServerWizard = New frmServerWizard(lstServers.GetItem(lstServers.IndexFromPoint(New Point(e.X, e.Y))))
                frmH.ShowDialog()
            End Using
        End If
    End Sub

    Private Sub lstServers_MouseUp(sender As Object, e As MouseEventArgs) Handles lstServers.MouseUp
        If e.Button = MouseButtons.Right Then
            If lstServers.IndexFromPoint(New Point(e.X, e.Y)) > -1 Then
                ' This is set only by a right-click over a row, so it keeps that row's index until
                ' the next one.
                LastItemIndex = lstServers.IndexFromPoint(New Point(e.X, e.Y))
                PopupMenu1.ShowPopup(lstServers.PointToScreen(New Point(e.X, e.Y)))
            End If

        End If
    End Sub
    Private LastItemIndex As Integer

    Private Sub btnRemove_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRemove.ItemClick
        Program.Settings.RemoteHosts.Remove(lstServers.GetItem(LastItemIndex))
        Program.Settings.Save()
        lstServers.DataSource = Program.Settings.RemoteHosts

    End Sub

    Private Sub btnTest_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTest.ItemClick
        Using frmH As frmServerWizard = New frmServerWizard(lstServers.GetItem(LastItemIndex))
            frmH.ShowDialog()
        End Using

    End Sub

    Private Sub CheckEdit1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckEdit1.CheckedChanged
        Program.Settings.Client.UseWebProxy = CheckEdit1.Checked
        Program.Settings.Save()
    End Sub
End Class
