' Lists users in a grid and edits one user at a time in a flyout panel, with all edits held in the
' widget's shared Session. The grid first builds its default columns, and its completed-load event
' then calls LoadData, which fills the grid and the role lookup; the refresh button repeats that
' load. A row double-click (for users allowed to modify) or the add button (for users allowed to
' create) binds a User from the Session to the editors, stores it in CurrentUser and opens the
' flyout. The flyout's buttons either validate and commit the Session and reload, or drop its
' changes and clear CurrentUser.
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.Xpo
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.Logging
Imports Belnorex.Resources
Imports Belnorex.Security.SecuritySystem
Imports Belnorex.xUi
Imports Belnorex.xUtils

Public Class UserPortalUserDetailedWidget
    Inherits UserPortalBaseWidget

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Text = "User List"
        Image = Images.UserSvg.AddOverlay(OverlayTypeEnum.Add)

    End Sub

    Private Sub gridUsers_RowDoubleClick(sender As Object, e As RowDoubleClickEventArgs) Handles gridUsers.RowDoubleClick
        ' Check that they are allowed to edit
        If (Me.Session.GetUserInfo().IsDealerBmsAdministrator OrElse Allowed([Structure].User.Access.Modify, Me.Session.UserId)) Then
            Dim u As ViewRecord = TryCast(Me.gridUsers.GridView.GetFocusedRow(), ViewRecord)

            If u IsNot Nothing Then
                Me.ShowBusyOverlay()
                Try
                    ' Grid rows are view records, not User objects, so the user is fetched by its
                    ' ID from the widget's Session; edits then stay pending there until a flyout
                    ' button saves or drops them.
                    Dim selectedUser As User = Me.Session.GetObjectByKey(Of User)(u(User.Fields.ID))
                    BindUser(selectedUser)
                    Me.FlyoutPanel1.ShowPopup()
                Catch ex As Exception
                    ' ShowPopup comes after the bind, so a failed fetch or bind is reported and
                    ' the flyout is not opened.
                    ex.Report("UserWidget EditUser Failed")
                Finally
                    Me.HideBusyOverlay()
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Points each editor, the error provider and CurrentUser at the given user, so one flyout
    ''' serves both editing and adding; each call rebinds the editors to the new user.
    ''' </summary>
    Private Sub BindUser(boundUser As User)
        Me.txtFullname.Bind(boundUser, User.Fields.Fullname)
        Me.txtUsername.Bind(boundUser, User.Fields.Username)
        Me.txtPosition.Bind(boundUser, User.Fields.Position)
        Me.txtEmailAddress.Bind(boundUser, User.Fields.EmailAddress)
        Me.txtMobile.Bind(boundUser, User.Fields.Mobile)

        ' Bound as a lookup, whose list of roles is set up by LoadData.
        Me.luRole.Bind(boundUser, User.Fields.Role, BindType.Lookup)
        Me.chkAllowLogin.Bind(boundUser, User.Fields.AllowLogin)
        Me.chkInactive.Bind(boundUser, User.Fields.Inactive)

        Me.chkIsSalesPerson.Bind(boundUser, User.Fields.IsSalesPerson)
        Me.chkIsSalesCoordinator.Bind(boundUser, User.Fields.IsSalesCoordinator)
        Me.chkIsAccountsOfficer.Bind(boundUser, User.Fields.IsAccountsOfficer)
        Me.chkBMSAdministrator.Bind(boundUser, User.Fields.IsDealerBmsAdministrator)
        Me.chkIsDealerPrincipal.Bind(boundUser, User.Fields.IsDealerPrincipal)

        Me.lblLastPasswordChange.Bind(boundUser, User.Fields.LastPasswordChangedDate)
        Me.txtPassword.Bind(boundUser, NameOf(User.Password))

        ' The error provider reads validation errors from the user and flags the matching editors.
        Me.errorProvider.DataSource = boundUser

        ' CurrentUser is the object the save button validates.
        Me.CurrentUser = boundUser

        ' The password box starts read-only with its generate button visible;
        ' txtPassword_ButtonClick reverses both settings once a password is generated.
        Me.txtPassword.Properties.TextEditStyle = TextEditStyles.DisableTextEditor
        Me.txtPassword.Properties.Buttons.Item(0).Visible = True

    End Sub

    Private Sub gridUsers_LoadDefaultViewCompleted(sender As Object, e As EventArgs) Handles gridUsers.LoadDefaultViewCompleted
        Me.LoadData()
    End Sub

    Private Sub btnRefresh_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        Me.LoadData()
    End Sub

    Dim btnRefresh As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Dim btnAdd As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)

    ''' <summary>
    ''' Adds Refresh for everyone, but Add User only for dealer administrators or users with create
    ''' access.
    ''' </summary>
    Protected Overrides Sub Initialise()
        MyBase.Initialise()

        Me.gridUsers.DataType = GetType(User)
        Me.gridUsers.BarManager = Me.BarManager

        btnRefresh = New BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
        Me.gridUsers.Bar.AddItem(btnRefresh)
        btnRefresh.Show("Refresh", Images.RefreshSvg)

        ' The bar items are created at run time, so their handlers are attached here instead of
        ' with Handles.
        AddHandler btnRefresh.ItemClick, AddressOf btnRefresh_ItemClick

        If (Me.Session.GetUserInfo().IsDealerBmsAdministrator OrElse Allowed([Structure].User.Access.Create, Me.Session.UserId)) Then
            btnAdd = New BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
            Me.gridUsers.Bar.AddItem(btnAdd)
            btnAdd.Show("Add User", Images.AddSvg)

            AddHandler btnAdd.ItemClick, AddressOf btnAdd_ItemClick
        End If

    End Sub

    Private Sub btnAdd_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)

        Me.ShowBusyOverlay()

        Try
            Dim newUser As New User(Me.Session)
            ' The new user gets the current user's dealer before binding.
            newUser.Dealer = Me.Session.GetCurrentUser().Dealer

            BindUser(newUser)

            Me.FlyoutPanel1.ShowPopup()

        Catch ex As Exception
            ex.Report("UserWidget AddUser Failed")
        Finally
            Me.HideBusyOverlay()
        End Try

    End Sub

    Public Overrides Sub LoadWidget()
        MyBase.LoadWidget()
    End Sub

    Private Sub gridUsers_LoadDefaultView(sender As Object, e As EventArgs) Handles gridUsers.LoadDefaultView

        gridUsers.Info.AddColumn(User.Fields.AllowLogin,
                 False).ToolTip = "Allows them to be selected in the system but unable to log into BMS"

        Dim col = gridUsers.Info.AddColumn(User.Fields.Inactive,
         False)
        col.ToolTip = "Users are hidden from drop down boxes, effectively no longer at the dealer"
        ' Grouping by Inactive shows active and inactive users in separate groups.
        col.Group()
        col.Group()

        gridUsers.Info.AddColumn(User.Fields.Username, False)
        gridUsers.Info.AddColumn(User.Fields.Fullname, False)
        gridUsers.Info.AddColumn(User.Fields.Position, False)
        gridUsers.Info.AddColumn(User.Fields.Mobile, False)
        gridUsers.Info.AddColumn(User.Fields.EmailAddress, False)


        gridUsers.Info.AddColumn(User.Fields.LastActivityDate, False)
        ' A path through Role shows the role's title instead of its key.
        gridUsers.Info.AddColumn(User.Fields.Role.Title, False)

        gridUsers.Info.AddColumn(User.Fields.IsSalesPerson, False)
        gridUsers.Info.AddColumn(User.Fields.IsSalesCoordinator, False)
        gridUsers.Info.AddColumn(User.Fields.IsAccountsOfficer, False)
        gridUsers.Info.AddColumn(User.Fields.IsDealerPrincipal, False)

        gridUsers.Info.AddColumn(User.Fields.IsDealerBmsAdministrator, False)

    End Sub

    ''' <summary>
    ''' Set by BindUser and cleared on cancel; Nothing means no user is open in the flyout.
    ''' </summary>
    Private CurrentUser As Data.Objects.User

    ''' <summary>
    ''' The password is one symbol, an adjective, a noun passed through ToCamelCase, and eight
    ''' letters or digits. Every part is random.
    ''' </summary>
    Private Sub txtPassword_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtPassword.ButtonClick

        ' ran reads four random bytes as an unsigned 32-bit number and returns its remainder
        ' modulo count, an index from 0 to count-1; if the number is 25 and count is 9, the index
        ' is 7, picking "+" from chars. Count must be above zero, or the Mod fails.
        Dim rng As New System.Security.Cryptography.RNGCryptoServiceProvider()
        Dim ran As Func(Of Integer, Integer) = Function(count As Integer)
                                                   Dim bytes(3) As Byte
                                                   rng.GetBytes(bytes)
                                                   Return CInt(BitConverter.ToUInt32(bytes, 0) Mod CUInt(count))
                                               End Function

        Dim chars As String = "!@#$%&?+*"
        Dim adj = New String() {"red", "blue", "yellow", "orange", "pink", "green", "violet", "purple", "olive", "black", "white"}
        Dim noun = New String() {"eagle", "dog", "fish", "cat", "elephant", "bird", "cow", "goat", "pig", "duck", "snake"}

        Dim str As String = ""

        str += chars.Chars(ran(chars.Length))
        str += adj(ran(adj.Length))
        str += (noun(ran(noun.Length)).ToCamelCase)
        ' Leaves out I, O, l, 0 and 1, giving 57 characters for the eight-character tail.
        Dim tail As String = "ABCDEFGHJKLMNPQRSTUVWXYZabcdefghijkmnopqrstuvwxyz23456789"
        For i As Integer = 1 To 8
            str += tail.Chars(ran(tail.Length))
        Next

        ' The generator is disposed after the last draw, so ran must not be called after this
        ' line.
        rng.Dispose()

        Me.txtPassword.EditValue = str

        ' The box becomes editable and the generate button is hidden, so a password is generated
        ' at most once per bind.
        Me.txtPassword.Properties.TextEditStyle = TextEditStyles.Standard
        Me.txtPassword.Properties.Buttons.Item(0).Visible = False
    End Sub

    Private Sub FlyoutPanel1_ButtonClick(sender As Object, e As FlyoutPanelButtonClickEventArgs) Handles FlyoutPanel1.ButtonClick

        ' Each flyout button's Tag holds a Boolean: True saves, False cancels.
        If CBool(e.Button.Tag) Then

            Dim error1 As ErrorInfo

            ' An invalid user shows its error text and nothing is committed; the flyout stays open
            ' for correction.
            If CurrentUser IsNot Nothing AndAlso CurrentUser.HasErrors Then

                error1 = New ErrorInfo
                CurrentUser.GetError(error1)

                XtraMessageBox.Show("The user is not valid, please check your data before saving" & Environment.NewLine & Environment.NewLine & error1.ErrorText, "Cannot Save", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' Commits every pending change in the Session, then reloads so the grid shows the
            ' saved user.
            Me.Session.CommitChanges()
            LoadData()
            FlyoutPanel1.HidePopup()

        Else
            ' Dropping the Session's changes also discards a new user that was never saved.
            Me.Session.DropChanges()
            Me.Session.RollbackTransaction()
            Me.CurrentUser = Nothing
            FlyoutPanel1.HidePopup()
        End If
    End Sub

    ''' <summary>
    ''' As an Async Sub, callers do not wait for it; the role lookup is set up only after the grid
    ''' load finishes. Roles offered are those whose RolesThatCanSetThis contains any role ID of the
    ''' session user.
    ''' </summary>
    Private Async Sub LoadData()
        Await GridDataHelper.LoadData(Me.gridUsers.GridControl, Me.Session, GetType(Data.Objects.User), GetObjectCriteria(Of Dealer)(Me.Session.UserId, Data.Objects.User.Fields.Dealer), Me.gridUsers.GridView)
        LookupEditSetupProvider.SetupLookupEditAsync(Of UserRole)(Me.luRole, New ContainsOperator(UserRole.Fields.RolesThatCanSetThis, (UserRole.Fields.ID).In(Me.Session.GetUserInfo().RoleIds.ToOperandValueArray)), False, False, False, False)
    End Sub

End Class
