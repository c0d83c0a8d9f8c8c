' A grid monitor for user records that builds on a base monitor form. It names the persistent type
' and default columns, adds a toolbar toggle for inactive users, and gives each row a context menu
' that flips login permission and four role flags. At load, PrepareRoleMenus reads the roles in
' the background and fills two role menus: a toolbar sub-menu that re-roles every filtered row in
' bulk, and a shared item list that admins see as a Set Role submenu on a single row. The role
' items find their row through PopupMenuRowHandle, which is set when the popup opens. Each action
' that succeeds ends with LoadData, so the grid always shows the saved state.
Imports DevExpress.Utils.Menu
Imports DevExpress.Xpo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraTreeList.Nodes
Imports Belnorex.Core
Imports Belnorex.Core.Setting
Imports Belnorex.Extensions
Imports Belnorex.xUtils
Imports Microsoft.AspNet.SignalR.Client.Hubs
Imports Belnorex.Communication
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' Session, LoadData, GridCustomisation, RequiredFields, IncludeInactiveRecords and
''' GetFilteredRecords all come from the base monitor and are used here without being redefined.
''' </summary>
Public Class frmUserMonitor
    Inherits xUi.BaseMonitor

    ''' <summary>
    ''' Gives the base monitor the persistent type this grid lists; every field referenced below is
    ''' a member of it.
    ''' </summary>
    Public Overrides Function MonitorType() As Type
        Return GetType(Data.Objects.User)
    End Function

    ''' <summary>
    ''' Fourteen default columns, added in this order; Dealer.TradingName and DealerGroup.Name are
    ''' paths through related objects rather than columns of the user itself.
    ''' </summary>
    Protected Overrides Sub SetupDefaultView()
        Me.GridCustomisation.AddColumn(Data.Objects.User.Fields.ID, False, BindType.None, Nothing)
        Me.GridCustomisation.AddColumn(Data.Objects.User.Fields.Username, False, BindType.None, Nothing)
        Me.GridCustomisation.AddColumn(Data.Objects.User.Fields.Fullname, False, BindType.None, Nothing)
        Me.GridCustomisation.AddColumn(Data.Objects.User.Fields.Position, False, BindType.None, Nothing)
        Me.GridCustomisation.AddColumn(Data.Objects.User.Fields.Dealer.TradingName, False, BindType.None, Nothing)
        Me.GridCustomisation.AddColumn(Data.Objects.User.Fields.DealerGroup.Name, False, BindType.None, Nothing)
        Me.GridCustomisation.AddColumn(Data.Objects.User.Fields.LastActivityDate, False, BindType.None, Nothing)
        Me.GridCustomisation.AddColumn(Data.Objects.User.Fields.Inactive, False, BindType.None, Nothing)
        Me.GridCustomisation.AddColumn(Data.Objects.User.Fields.IsSalesPerson, False, BindType.None, Nothing)
        Me.GridCustomisation.AddColumn(Data.Objects.User.Fields.IsSalesCoordinator, False, BindType.None, Nothing)
        Me.GridCustomisation.AddColumn(Data.Objects.User.Fields.IsAccountsOfficer, False, BindType.None, Nothing)
        Me.GridCustomisation.AddColumn(Data.Objects.User.Fields.IsDealerPrincipal, False, BindType.None, Nothing)
        Me.GridCustomisation.AddColumn(Data.Objects.User.Fields.IsTechnician, False, BindType.None, Nothing)
        Me.GridCustomisation.AddColumn(Data.Objects.User.Fields.AllowLogin, False, BindType.None, Nothing)
    End Sub

    Private Sub frmUserMonitor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The toggle's check state is read at click time and copied into IncludeInactiveRecords
        ' before reloading, so checking it includes inactive users in the next load and unchecking
        ' excludes them again.
        With Me.AddToolbarButton(Of BarCheckItem)(New BarCheckItem)
            .Show("Show Inactive Users")
            .Item.Name = "mnuShowInactiveUsers"
            AddHandler .ItemClick, Sub(barmanager, args)
                                       Me.IncludeInactiveRecords = CType(args.Item, BarCheckItem).Checked
                                       LoadData()
                                   End Sub
        End With
        ' The context menu and the batch update index each ViewRecord by ID and by the flag
        ' fields, so those fields are registered here alongside the visible columns.
        Me.RequiredFields.Add(Data.Objects.User.Fields.AllowLogin)
        Me.RequiredFields.Add(Data.Objects.User.Fields.IsTechnician)
        Me.RequiredFields.Add(Data.Objects.User.Fields.IsSalesPerson)
        Me.RequiredFields.Add(Data.Objects.User.Fields.IsSalesCoordinator)
        Me.RequiredFields.Add(Data.Objects.User.Fields.IsAccountsOfficer)
        Me.RequiredFields.Add(Data.Objects.User.Fields.IsDealerPrincipal)
        Me.RequiredFields.Add(Data.Objects.User.Fields.ID)

        ' The sub-menu is added with no entries; PrepareRoleMenus adds one button per role after
        ' the roles arrive. SetSecurity ties it to the user-admin permission of the current
        ' session.
        Me.AddToolbarButton(Of BarSubItem)(btnChangeRoles)
        btnChangeRoles.SetSecurity(Security.SecuritySystem.Structure.User.Admin, Session)
        btnChangeRoles.Show("Batch assign Role", Resources.Images.Lock16)

        ' Started without awaiting, so the form finishes loading at once. Until the task
        ' completes, the toolbar sub-menu and the Set Role popup hold no role entries.
        DoNotAwait(PrepareRoleMenus())

    End Sub

    Protected Overrides Sub OnAfterLoadData()
        MyBase.OnAfterLoadData()

    End Sub

    ''' <summary>
    ''' Bulk-assigns one role to every row that currently passes the grid filter. Only a Yes answer
    ''' proceeds; No and Cancel both leave the data unchanged.
    ''' </summary>
    Private Sub ChangeAllVisibleUserstoRole(role As Data.Objects.UserRole)

        If XtraMessageBox.Show(String.Format("IMPORTANT INFORMATION{0}{0}This will set ALL users currently visible in the User Monitor to the Role of {1}{0}{0}Are you sure you wish to do this?", System.Environment.NewLine, role.Title), "Batch Modify Records", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning) = DialogResult.Yes Then
            ' The progress form stays up for the whole loop, and the Finally block closes it
            ' whether the updates succeed or fail.
            SplashScreenManager.ShowForm(GetType(frmWaitProgress))
            SplashScreenManager.Default.SetWaitFormDescription("Processing ...")
            Try
                Dim currentObj As Integer = 1
                Dim page = Session.GetObjectByKey(Of Data.Objects.UserRole)(role.ID)
                Dim col As List(Of ViewRecord) = Me.GetFilteredRecords

                ' Progress runs from 1 to the row count. With 3 filtered rows the maximum is 3,
                ' and the loop reports 1 of 3, 2 of 3 and 3 of 3, setting the value to 1, 2 and 3.
                SplashScreenManager.Default.SendCommand(frmWaitProgress.WaitFormCommand.SetMaximum, col.Count)
                For Each view As ViewRecord In col
                    SplashScreenManager.Default.SetWaitFormDescription(String.Format("Updaing user {0} of {1}", currentObj, col.Count))
                    SplashScreenManager.Default.SendCommand(frmWaitProgress.WaitFormCommand.SetValue, currentObj)
                    ' Writes the Role column straight to the table, one statement per user, keyed
                    ' by the ID taken from the grid row. Only the role's ID is used here, so it
                    ' does not matter that the role object came from another session.
                    Dim stat = CType(Session, Data.BelnorexSession).ExecuteNonQuery(String.Format("UPDATE tblUser SET Role = {0} WHERE ID = {1}", role.ID, view(Data.Objects.User.Fields.ID)))
                    currentObj = currentObj + 1
                Next

                ' Cleared because the statements above change rows directly in the table, so the
                ' reload below should not be served from stale cached objects.
                CommunicationModule.CurrentBmsClient.CacheManager.ClearCache()

                LoadData()

            Catch ex As Exception
                XtraMessageBox.Show("Error Occurred: " & ex.ToFullMessage)
            Finally
                SplashScreenManager.CloseForm(False)
            End Try
        End If


    End Sub

    ''' <summary>
    ''' Builds the row context menu each time it opens, and only when the click lands on a data row.
    ''' Each flag gets a single item whose label and action are the reverse of the row's current
    ''' value. The lambdas capture that row's ViewRecord, and when clicked they re-fetch the User by
    ''' ID in the form's Session, set the flag, save and reload.
    ''' </summary>
    Private Sub UserGridView_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles UserGridView.PopupMenuShowing

        If e.HitInfo.InRow = True Then
            Dim row As ViewRecord = Me.UserGridView.GetRow(e.HitInfo.RowHandle)
            If row IsNot Nothing Then
                'Add Role Menu
                If Security.SecuritySystem.Structure.User.Admin.Allowed(Me.Session.UserId) Then
                    ' The shared role items are built once and cannot capture a row, so the handle
                    ' of the row under the cursor is stored here for them to read when clicked.
                    PopupMenuRowHandle = e.HitInfo.RowHandle
                    Dim roleMenu As New DXSubMenuItem("Set Role")
                    ' Re-parents the same DXMenuItem instances into a new Set Role submenu every
                    ' time the menu opens; no new role items are created per popup.
                    Me.PopupMenuItems.ForEach(Sub(m) roleMenu.Items.Add(m))
                    e.Menu.Items.Add(roleMenu)
                End If

                ' For example, a row whose AllowLogin is True shows only Deny Login, and clicking
                ' it saves AllowLogin as False.
                If CBool(row(Data.Objects.User.Fields.AllowLogin)) Then
                    e.Menu.Items.Add(New DXMenuItem("Deny Login", Sub(s, a)
                                                                      Dim usr As Data.Objects.User = Session.GetObjectByKey(Of Data.Objects.User)(row(Data.Objects.User.Fields.ID))
                                                                      usr.AllowLogin = False
                                                                      usr.Save(True, False, False)
                                                                      LoadData()
                                                                  End Sub))
                Else
                    e.Menu.Items.Add(New DXMenuItem("Allow Login", Sub(s, a)
                                                                       Dim usr As Data.Objects.User = Session.GetObjectByKey(Of Data.Objects.User)(row(Data.Objects.User.Fields.ID))
                                                                       usr.AllowLogin = True
                                                                       usr.Save(True, False, False)
                                                                       LoadData()
                                                                   End Sub))
                End If

                If CBool(row(Data.Objects.User.Fields.IsSalesPerson)) Then
                    e.Menu.Items.Add(New DXMenuItem("Remove Sale Person Assignment", Sub(s, a)
                                                                                         Dim usr As Data.Objects.User = Session.GetObjectByKey(Of Data.Objects.User)(row(Data.Objects.User.Fields.ID))
                                                                                         usr.IsSalesPerson = False
                                                                                         usr.Save(True, False, False)
                                                                                         LoadData()
                                                                                     End Sub))
                Else
                    e.Menu.Items.Add(New DXMenuItem("Add Sale Person Assignment", Sub(s, a)
                                                                                      Dim usr As Data.Objects.User = Session.GetObjectByKey(Of Data.Objects.User)(row(Data.Objects.User.Fields.ID))
                                                                                      usr.IsSalesPerson = True
                                                                                      usr.Save(True, False, False)
                                                                                      LoadData()
                                                                                  End Sub))
                End If

                If CBool(row(Data.Objects.User.Fields.IsSalesCoordinator)) Then
                    e.Menu.Items.Add(New DXMenuItem("Remove Sales Coordinator Assignment", Sub(s, a)
                                                                                               Dim usr As Data.Objects.User = Session.GetObjectByKey(Of Data.Objects.User)(row(Data.Objects.User.Fields.ID))
                                                                                               usr.IsSalesCoordinator = False
                                                                                               usr.Save(True, False, False)
                                                                                               LoadData()
                                                                                           End Sub))
                Else
                    e.Menu.Items.Add(New DXMenuItem("Add Sales Coordinator Assignment", Sub(s, a)
                                                                                            Dim usr As Data.Objects.User = Session.GetObjectByKey(Of Data.Objects.User)(row(Data.Objects.User.Fields.ID))
                                                                                            usr.IsSalesCoordinator = True
                                                                                            usr.Save(True, False, False)
                                                                                            LoadData()
                                                                                        End Sub))
                End If

                If CBool(row(Data.Objects.User.Fields.IsAccountsOfficer)) Then
                    e.Menu.Items.Add(New DXMenuItem("Remove Accounts Officer Assignment", Sub(s, a)
                                                                                              Dim usr As Data.Objects.User = Session.GetObjectByKey(Of Data.Objects.User)(row(Data.Objects.User.Fields.ID))
                                                                                              usr.IsAccountsOfficer = False
                                                                                              usr.Save(True, False, False)
                                                                                              LoadData()
                                                                                          End Sub))
                Else
                    e.Menu.Items.Add(New DXMenuItem("Add Accounts Officer Assignment", Sub(s, a)
                                                                                           Dim usr As Data.Objects.User = Session.GetObjectByKey(Of Data.Objects.User)(row(Data.Objects.User.Fields.ID))
                                                                                           usr.IsAccountsOfficer = True
                                                                                           usr.Save(True, False, False)
                                                                                           LoadData()
                                                                                       End Sub))
                End If

                If CBool(row(Data.Objects.User.Fields.IsDealerPrincipal)) Then
                    e.Menu.Items.Add(New DXMenuItem("Remove Dealer Principal Assignment", Sub(s, a)
                                                                                              Dim usr As Data.Objects.User = Session.GetObjectByKey(Of Data.Objects.User)(row(Data.Objects.User.Fields.ID))
                                                                                              usr.IsDealerPrincipal = False
                                                                                              usr.Save(True, False, False)
                                                                                              LoadData()
                                                                                          End Sub))
                Else
                    e.Menu.Items.Add(New DXMenuItem("Add Dealer Principal Assignment", Sub(s, a)
                                                                                           Dim usr As Data.Objects.User = Session.GetObjectByKey(Of Data.Objects.User)(row(Data.Objects.User.Fields.ID))
                                                                                           usr.IsDealerPrincipal = True
                                                                                           usr.Save(True, False, False)
                                                                                           LoadData()
                                                                                       End Sub))
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Toolbar sub-menu for batch role changes; it starts empty and PrepareRoleMenus fills it with
    ''' one button per role.
    ''' </summary>
    Dim btnChangeRoles As BelnorexBarItem(Of BarSubItem)
    ''' <summary>
    ''' Filled once by PrepareRoleMenus and reused by every context menu an admin opens.
    ''' </summary>
    Dim PopupMenuItems As List(Of DXMenuItem) = New List(Of DXMenuItem)
    ''' <summary>
    ''' Row handle of the most recent admin popup. It is read by the role items when clicked, not
    ''' when the menu opens.
    ''' </summary>
    Dim PopupMenuRowHandle As Integer

    ''' <summary>
    ''' Loads the roles on a thread-pool task with a session of its own, so the form's Session is
    ''' never touched off the UI thread. The roles are sorted ascending by Title and copied to a
    ''' List before that session is disposed. After the Await, the menu building runs back on the UI
    ''' thread, because the task was started from the form's Load handler.
    ''' </summary>
    Async Function PrepareRoleMenus() As Task
        For Each role In Await Task.Run(Function()
                                            Using roleSession = Data.DataModule.CreateSession()
                                                Dim roles As DevExpress.Xpo.XPCollection(Of Data.Objects.UserRole) = roleSession.GetCollection(Of Data.Objects.UserRole)(Nothing, False, Nothing, False, False)
                                                roles.Sorting.Add(New SortProperty(New DevExpress.Data.Filtering.OperandProperty("Title"), DevExpress.Xpo.DB.SortingDirection.Ascending))
                                                ' Reading Count makes the collection load on the
                                                ' worker thread, while its session is still open.
                                                Dim noop = roles.Count
                                                Return New List(Of Data.Objects.UserRole)(roles)
                                            End Using
                                        End Function)
            ' Each handler captures its own role copy. Only Title and ID are read from it later,
            ' because its session is already disposed by then.
            Dim thisRole = role
            Dim menuItem As New BarButtonItem(Me.BarManagerBase, thisRole.Title)
            AddHandler menuItem.ItemClick, Sub(s, a) ChangeAllVisibleUserstoRole(thisRole)
            btnChangeRoles.Item.AddItem(menuItem)

            Me.PopupMenuItems.Add(New DXMenuItem(thisRole.Title, Sub(s, a)
                                                                     ' Resolves the user at click time from the stored
                                                                     ' row handle rather than from the row that existed
                                                                     ' when the item was built.
                                                                     Dim usrid As ViewRecord = Me.UserGridView.GetRow(PopupMenuRowHandle)
                                                                     Dim usr As Data.Objects.User = Me.Session.GetObjectByKey(Of Data.Objects.User)(usrid(Data.Objects.User.Fields.ID))
                                                                     ' The role is re-fetched by ID in the form's
                                                                     ' Session, so the assigned object belongs to the
                                                                     ' same session as the user being saved.
                                                                     usr.Role = Me.Session.GetObjectByKey(Of Data.Objects.UserRole)(thisRole.ID)
                                                                     usr.Save(True, False, False)
                                                                     Me.LoadData()
                                                                 End Sub))
        Next

    End Function

End Class
