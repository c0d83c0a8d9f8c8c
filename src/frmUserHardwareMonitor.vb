' Lists UserHardware records in a grid and lets permitted users change their authorisation and
' access state from the row's right-click menu. SetupDefaultView binds the columns and registers
' the IsAuthorised and IsAccessDenied flags, which the popup handler reads from each row's record
' to decide which actions to offer. Each action reloads the object by its ID into the form's
' session, changes one property, saves it and calls LoadData so the grid and later menus show the
' new state. Opening a row in a detail view is turned off at load, and OpenRow does nothing.
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils.Menu
Imports DevExpress.Xpo
Imports DevExpress.XtraGrid.Views.Grid
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.Security

Public Class frmUserHardwareMonitor
    Inherits xUi.BaseMonitor

    ''' <summary>
    ''' Tells the base monitor which persistent type this grid lists.
    ''' </summary>
    Public Overrides Function MonitorType() As System.Type
        Return GetType(Data.Objects.UserHardware)
    End Function


    Protected Overrides Sub SetupDefaultView()
        ' Inside the With block, members written with a leading dot resolve to
        ' UserHardware.Fields. The first three bindings spell out the full path, and two of them
        ' reach through related user objects to their Fullname.
        With Data.Objects.UserHardware.Fields
            colRequestingUser.Bind(UserHardware.Fields.ConnectedBy.Fullname)
            colAuthorisedBy.Bind(UserHardware.Fields.AuthorisedBy.Fullname)
            colAuthorisedOn.Bind(UserHardware.Fields.AuthorisedOn)
            colComment.Bind(.Description)
            colComputerName.Bind(.WindowsComputerName)
            colComputerUser.Bind(.WindowsUsername)
            colIP.Bind(.IPAddress)
            colIsAuthorised.Bind(.IsAuthorised)
            colIsDenied.Bind(.IsAccessDenied)
            colProvidedName.Bind(.Fullname)
            colCreatedOn.Bind(.CreatedOn)
        End With
        ' The popup menu reads these two flags from each row record to choose its items, so they
        ' are registered here as well as being bound to columns.
        RequiredFields.Add(UserHardware.Fields.IsAuthorised)
        RequiredFields.Add(UserHardware.Fields.IsAccessDenied)
    End Sub


    Protected Overrides Sub OpenRow(ByVal rowHandle As Integer)

    End Sub
    
    Private Sub UserGridView_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GridView1.PopupMenuShowing

        ' Only clicks on a row add items; clicks on headers or empty space leave the menu
        ' unchanged.
        If e.HitInfo.InRow Then
            Dim oView As ViewRecord = GridView.GetRow(e.HitInfo.RowHandle)
            If Not oView Is Nothing Then
                ' Without this permission for the session's user, no items are added and the menu
                ' is shown without them.
                If Allowed(SecuritySystem.Structure.Administration.UserHardware, Session.UserId) Then
                    ' The menu is built from two independent choices, one driven by IsAuthorised
                    ' and one by IsAccessDenied. For example, a row that is authorised but denied
                    ' offers "Unauthorise Hardware" and "Allow Access".
                    If oView.Item(UserHardware.Fields.IsAuthorised) Then
                        e.Menu.Items.Add(New DXMenuItem("Unauthorise Hardware", New EventHandler(Sub(s, a)
                                                                                                          ' Each click handler fetches the object again by the
                                                                                                          ' row's ID rather than editing the grid's record.
                                                                                                          ' This handler unauthorises by clearing
                                                                                                          ' AuthorisedBy, without writing the IsAuthorised
                                                                                                          ' flag.
                                                                                                          Dim oHardware = Session.GetObjectByKey(Of UserHardware)(oView.Item(UserHardware.Fields.ID))
                                                                                                          oHardware.AuthorisedBy = Nothing
                                                                                                          ' After the save, LoadData refreshes the grid so
                                                                                                          ' that the next menu built for this row reflects the
                                                                                                          ' new flag values.
                                                                                                          oHardware.Save(True, False, False)
                                                                                                          LoadData()
                                                                                                      End Sub)))
                    Else
                        e.Menu.Items.Add(New DXMenuItem("Authorise Hardware", New EventHandler(Sub(s, a)
                                                                                                          Dim oHardware = Session.GetObjectByKey(Of UserHardware)(oView.Item(UserHardware.Fields.ID))
                                                                                                          ' Authorising records the session's current user as
                                                                                                          ' AuthorisedBy.
                                                                                                          oHardware.AuthorisedBy = Session.GetCurrentUser()
                                                                                                          oHardware.Save(True, False, False)
                                                                                                          LoadData()
                                                                                                      End Sub)))
                    End If
                    If oView.Item(UserHardware.Fields.IsAccessDenied) Then
                        e.Menu.Items.Add(New DXMenuItem("Allow Access", New EventHandler(Sub(s, a)
                                                                                                          Dim oHardware = Session.GetObjectByKey(Of UserHardware)(oView.Item(UserHardware.Fields.ID))
                                                                                                          ' Access is changed by writing IsAccessDenied
                                                                                                          ' directly, unlike authorisation, which goes through
                                                                                                          ' AuthorisedBy.
                                                                                                          oHardware.IsAccessDenied = False
                                                                                                          oHardware.Save(True, False, False)
                                                                                                          LoadData()
                                                                                                      End Sub)))

                    Else
                        e.Menu.Items.Add(New DXMenuItem("Deny Access", New EventHandler(Sub(s, a)
                                                                                                          Dim oHardware = Session.GetObjectByKey(Of UserHardware)(oView.Item(UserHardware.Fields.ID))
                                                                                                          oHardware.IsAccessDenied = True
                                                                                                          oHardware.Save(True, False, False)
                                                                                                          LoadData()
                                                                                                      End Sub)))

                    End If
                End If
            End If
        End If


    End Sub

    Private Sub frmUserHardwareMonitor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Stops rows from opening a detail view, which matches the empty OpenRow override.
        AllowDetailOpen = False
    End Sub
End Class
