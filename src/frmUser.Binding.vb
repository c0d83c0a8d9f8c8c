' A detail form for editing one User record. It binds editors, lookups, a skills grid, a notes
' grid, attachments, two address blocks and a supervised-users list to the form's User. It also
' decides which tabs show from how the form was opened and from the current user's rights. The
' handlers share the base form's Session, OpenActions and bound User, and run as the base detail
' form raises its creation, change, property, modified-state and save events. The password editor
' switches between a masked, locked state and a visible, generated-password state.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports DevExpress.Data.Filtering
Imports Belnorex.PRITETRO
Imports DevExpress.Xpo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPivotGrid
Imports DevExpress.Data.PivotGrid
Imports Belnorex.Extensions
Imports Belnorex.Data.Objects
Imports System.Linq
Imports Belnorex.Helpers
Imports DevExpress.Xpo.Metadata
Imports Belnorex.Resources
Imports Belnorex.xUtils


Partial Public Class frmUser
    Inherits xUi.BaseDetailForm

    ''' <summary>
    ''' Both constructors hand their arguments to the base form before InitializeComponent builds
    ''' the designer controls. One passes a key plus optional open actions, the other an already
    ''' loaded object.
    ''' </summary>
    Public Sub New(ByVal ID As Object, Optional ByVal OpenActions As Actions.FormActionCollection = Nothing)
        MyBase.New(ID, OpenActions)
        Me.InitializeComponent()

    End Sub

    Public Sub New(ByVal detailItem As Data.Objects.BaseObject)
        MyBase.New(detailItem)
        Me.InitializeComponent()


    End Sub

    ''' <summary>
    ''' The title falls back to the base form's title while no User is bound, so a form without an
    ''' item still gets a caption.
    ''' </summary>
    Protected Overrides Function GetTitle() As String
        If Me.User IsNot Nothing Then
            Return Me.User.Fullname
        End If
        Return MyBase.GetTitle()
    End Function

    ''' <summary>
    ''' When the form was opened to create a user under a dealer, the new user's Dealer is set to
    ''' the object whose key is that action's Data. Any exception from the lookup or assignment is
    ''' swallowed, so creation goes on with no dealer set.
    ''' </summary>
    Private Sub frmUser_ItemCreated() Handles Me.ItemCreated
        If Me.OpenActions.Exists(Of Actions.ActionNewWithDealer) Then
            Try
                Me.User.Dealer = Me.Session.GetObjectByKey(Of Dealer)(Me.OpenActions.Get(Of Actions.ActionNewWithDealer).Data)
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' A view action of the Notes type opens the notes tab. A view action of any other type leaves
    ''' the designer's selected tab, and no view action selects the details tab.
    ''' </summary>
    Private Sub FrmUser_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Me.OpenActions.Exists(Of Actions.ActionView) Then
            Select Case Me.OpenActions.Get(Of Actions.ActionView).ItemType
                Case Actions.ActionView.ItemTypeEnum.Notes
                    Me.tabgroupMain.SelectedTabPage = tabNotes
            End Select
        Else
            Me.tabgroupMain.SelectedTabPage = Me.tabDetails
        End If

        ' The two tabs are hidden only when both checks fail. For example, a super user without
        ' the admin permission still sees them.
        If (Not Me.Session.GetUserInfo(False).IsSuperUser) AndAlso (Not Security.SecuritySystem.Structure.User.Admin.Allowed(Me.Session.UserId)) Then
            tabDetailsAdvanced.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            tabSupervises.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        End If
    End Sub

    ''' <summary>
    ''' Lookups load asynchronously. The dealer group and role lookups list only entries whose
    ''' RolesThatCanSetThis collection holds one of the current user's role IDs. For example, a user
    ''' in roles 3 and 5 sees a role only if role 3 or role 5 may set it.
    ''' </summary>
    Protected Overrides Sub SetupLookups()
        SetupLookupEditAsync(Of Dealer)(Me.luDealer, Nothing, False, False, False)
        SetupLookupEditAsync(Of DealerGroup)(Me.luDealerGroup, New ContainsOperator(DealerGroup.Fields.RolesThatCanSetThis, UserRole.Fields.ID.In(Session.GetUserInfo(False).RoleIds.ToOperandValueArray)), False, True, False)
        SetupLookupEditAsync(Of User)(Me.luUsersToSupervise, Nothing, False, False, False)
        SetupLookupEditAsync(Of UserRole)(Me.luRole, New ContainsOperator(UserRole.Fields.RolesThatCanSetThis, UserRole.Fields.ID.In(Session.GetUserInfo(False).RoleIds.ToOperandValueArray)), False, False, False)
        SetupLookupEditAsync(Of UserSkill)(Me.rluSkill, Nothing, False, False, False)
    End Sub

    ''' <summary>
    ''' Runs each time a different item is bound, so every control that is not bound through
    ''' BindControls is re-pointed at the new User's collections and fields here.
    ''' </summary>
    Protected Sub Form_ItemChanged() Handles MyBase.ItemChanged
        If Me.User IsNot Nothing Then
            Me.liSupervises.DataSource = Me.User.Supervises
            Me.liSupervises.DisplayMember = User.Fields.Fullname.PropertyName
            ' The value member names the object itself rather than a key property, so list entries
            ' stand for the same User objects held in Supervises.
            Me.liSupervises.ValueMember = "This"

            ' Both address blocks receive TaxNumber as their last field. The postal block differs
            ' only in using the Mailing fields.
            Me.adrAddress.BindObject(Me.User, User.Fields.Address1, User.Fields.Address2, User.Fields.Suburb, User.Fields.State, User.Fields.PostCode, User.Fields.TaxNumber)
            Me.adrPostal.BindObject(Me.User, User.Fields.MailingAddress1, User.Fields.MailingAddress2, User.Fields.MailingSuburb, User.Fields.MailingState, User.Fields.MailingPostCode, User.Fields.TaxNumber)

            Me.grdAttachments.DetailItem = Me.User
            Me.grdNotes.Collection = Me.User.Notes
            Me.grdSkill.DataSource = Me.User.Skills

            ' A note is scrolled into view only for a Notes view action whose Data is present and
            ' numeric. For example, Data of 42 passes IsNumeric and is handed to the notes grid,
            ' while non-numeric Data is ignored.
            If Me.OpenActions.Exists(Of Actions.ActionView) AndAlso Me.OpenActions.Get(Of Actions.ActionView).ItemType = Actions.ActionView.ItemTypeEnum.Notes AndAlso Me.OpenActions.Get(Of Actions.ActionView).Data IsNot Nothing AndAlso IsNumeric(Me.OpenActions.Get(Of Actions.ActionView).Data) Then
                Me.grdNotes.MakeNoteVisible(Me.OpenActions.Get(Of Actions.ActionView).Data)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Delegates to the notes grid so that callers holding only the base form can still reveal a
    ''' note.
    ''' </summary>
    Public Overrides Sub MakeNoteVisible(Note As Note)
        Me.grdNotes.MakeNoteVisible(Note)
    End Sub

    ''' <summary>
    ''' Maps each editor to a User field through the base form's Bind. The password editor is bound
    ''' by the literal property name "Password", and the dealer and dealer group lookups use the
    ''' overload that takes a boolean instead of a BindType.
    ''' </summary>
    Protected Overrides Sub BindControls()
        Me.Bind(Me.txtRepName, Data.Objects.User.Fields.Fullname, BindType.Normal, Nothing, False, Nothing)

        Me.Bind(Me.txtuserName, Data.Objects.User.Fields.Username, BindType.Normal, Nothing, False, Nothing)
        Me.Bind(Me.txtInitials, Data.Objects.User.Fields.Initials, BindType.Normal, Nothing, False, Nothing)
        Me.Bind(Me.txtPassword, "Password", False, Nothing, False, Nothing)

        Me.Bind(Me.luDealerGroup, Data.Objects.User.Fields.DealerGroup, True, Nothing, False, Nothing)
        Me.Bind(Me.luDealer, Data.Objects.User.Fields.Dealer, True, Nothing, False, Nothing)
        Me.Bind(Me.txtPosition, Data.Objects.User.Fields.Position, BindType.Normal, Nothing, False, Nothing)
        Me.Bind(Me.chkAccountsOfficer, Data.Objects.User.Fields.IsAccountsOfficer, BindType.Normal, Nothing, False, Nothing)
        Me.Bind(Me.chkSalesCoordinator, Data.Objects.User.Fields.IsSalesCoordinator, BindType.Normal, Nothing, False, Nothing)
        Me.Bind(Me.chkDealerPrincipal, Data.Objects.User.Fields.IsDealerPrincipal, BindType.Normal, Nothing, False, Nothing)
        Me.Bind(Me.chkBmsAdministrator, Data.Objects.User.Fields.IsDealerBmsAdministrator, BindType.Normal, Nothing, False, Nothing)
        Me.Bind(chkIsP2PCoOrd, Data.Objects.User.Fields.IsP2PCoordinator, BindType.Normal, Nothing, False, Nothing)
        Me.Bind(chkP2PSuper, Data.Objects.User.Fields.IsP2PSupervisor, BindType.Normal, Nothing, False, Nothing)

        Me.Bind(Me.luRole, Data.Objects.User.Fields.Role, BindType.Lookup, Nothing, False, Nothing)
        ' Binds the form's own HeaderDetailTitle property, so the header follows Fullname as it is
        ' edited.
        Me.Bind(Me, "HeaderDetailTitle", Data.Objects.User.Fields.Fullname, BindType.Normal, False, Nothing)
        Me.Bind(Me.chkIgnoreBroadcastAnnouncements, Data.Objects.User.Fields.IgnoreBroadcastAnnouncements, BindType.Normal, Nothing, False, Nothing)
        Me.Bind(Me.chkIsSalesPerson, Data.Objects.User.Fields.IsSalesPerson, BindType.Normal, Nothing, False, Nothing)
        Me.Bind(Me.chkAllowLogin, Data.Objects.User.Fields.AllowLogin, BindType.Normal, Nothing, False, Nothing)
        Me.Bind(Me.chkInactive, Data.Objects.User.Fields.Inactive, BindType.Normal, Nothing, False, Nothing)


        Me.Bind(Me.optGender, Data.Objects.User.Fields.Gender, BindType.Normal, Nothing, False, Nothing)

        Me.Bind(Me.txtHourlyCost, Data.Objects.User.Fields.HourlyCost, BindType.Normal, Nothing, False, Nothing)
        Me.Bind(Me.txtHourlySell, Data.Objects.User.Fields.HourlyCharge, BindType.Normal, Nothing, False, Nothing)
        Me.Bind(Me.dteDateOfBirth, Data.Objects.User.Fields.DateOfBirth, BindType.Normal, Nothing, False, Nothing)
        Me.Bind(Me.lblAge, Data.Objects.User.Fields.Age, BindType.Normal, Nothing, False, Nothing)

        Me.Bind(Me.txtPhone, Data.Objects.User.Fields.Phone, BindType.Normal, Nothing, False, Nothing)
        Me.Bind(Me.txtAltPhone, Data.Objects.User.Fields.Mobile, BindType.Normal, Nothing, False, Nothing)
        Me.Bind(Me.txtFax, Data.Objects.User.Fields.Fax, BindType.Normal, Nothing, False, Nothing)

        Me.Bind(Me.txtEmailAddress, Data.Objects.User.Fields.EmailAddress, BindType.Normal, Nothing, False, Nothing)
        Me.Bind(Me.txtEmailENS, Data.Objects.User.Fields.EmailAddressENS, BindType.Normal, Nothing, False, Nothing)
        Me.Bind(Me.lblLastPasswordChange, Data.Objects.User.Fields.LastPasswordChangedDate, BindType.Normal, Nothing, False, Nothing)
        Me.Bind(Me.LabelControl1, Data.Objects.User.Fields.LastActivityDate, BindType.Normal, Nothing, False, Nothing)

        Me.Bind(Me.dteStarted, Data.Objects.User.Fields.EmploymentStarted, BindType.Normal, Nothing, False, Nothing)
        Me.Bind(Me.dteTerminated, Data.Objects.User.Fields.EmploymentTerminated, BindType.Normal, Nothing, False, Nothing)

        Me.Bind(Me.txtTaxFileNumber, Data.Objects.User.Fields.TaxNumber, BindType.Normal, Nothing, False, Nothing)

        Me.Bind(Me.txtSuperProvider, Data.Objects.User.Fields.SuperannuationProvider, BindType.Normal, Nothing, False, Nothing)
        Me.Bind(Me.txtSuperReference, Data.Objects.User.Fields.SuperannuationReference, BindType.Normal, Nothing, False, Nothing)
        Me.Bind(Me.txtBankProvider, Data.Objects.User.Fields.BankCompany, BindType.Normal, Nothing, False, Nothing)
        Me.Bind(Me.txtBankAccountName, Data.Objects.User.Fields.BankAccountName, BindType.Normal, Nothing, False, Nothing)
        Me.Bind(Me.txtBankBSB, Data.Objects.User.Fields.BankBsb, BindType.Normal, Nothing, False, Nothing)
        Me.Bind(Me.txtBankAccountNumber, Data.Objects.User.Fields.BankAccountNumber, BindType.Normal, Nothing, False, Nothing)

        Me.Bind(Me.txtNotes, Data.Objects.User.Fields.GeneralNotes, BindType.Normal, Nothing, False, Nothing)

        ' The skills grid columns bind to UserSkillEntry fields, the rows of User.Skills assigned
        ' in Form_ItemChanged. Only the Skill column is bound as a lookup.
        Me.colSkill.Bind(UserSkillEntry.Fields.Skill, BindType.Lookup)
        Me.colSkillAcquired.Bind(UserSkillEntry.Fields.AcquiredOn, BindType.Normal)
        Me.colSkillExpires.Bind(UserSkillEntry.Fields.ExpiresOn, BindType.Normal)
        Me.colSkillDescription.Bind(UserSkillEntry.Fields.Description, BindType.Normal)
        Me.colSkillComment.Bind(UserSkillEntry.Fields.Comment, BindType.Normal)
        Me.colSkillReference.Bind(UserSkillEntry.Fields.Reference, BindType.Normal)
        Me.colSkillInactive.Bind(UserSkillEntry.Fields.Inactive, BindType.Normal)

    End Sub

    Private Sub UpdateTitles()
        ' New items get a fixed caption and header. Saved items get formatted ones.
        If Me.DetailItem.IsNew Then
            Me.Text = "New User"
            Me.HeaderID = "New User"
        Else
            Me.Text = String.Format("User: {0} ", User.Fields.Fullname)
            Me.HeaderID = String.Format("User #: {0}", User.Fields.ID)

        End If

    End Sub

    ''' <summary>
    ''' The chosen EditValue is used as a key. If it resolves to no User, whether from an empty
    ''' selection or an unknown key, an exception is thrown and nothing is added.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles btnSuperviseeAdd.Click
        Dim supervisee = Me.Session.GetObjectByKey(Of User)(Me.luUsersToSupervise.EditValue)
        If supervisee IsNot Nothing Then
            Me.User.Supervises.Add(supervisee)
        Else
            Throw New Exception("Invalid state, btnAddUserToSupervise_Click, luUsersToSupervise was nothing")
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking removes the selected supervisee from the collection. With nothing selected,
    ''' it does nothing.
    ''' </summary>
    Private Sub liSupervises_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles liSupervises.MouseDoubleClick
        Dim selectedUser = Me.liSupervises.SelectedItem
        If selectedUser IsNot Nothing Then
            Me.User.Supervises.Remove(selectedUser)
        End If

    End Sub

    ''' <summary>
    ''' Only a change to Fullname refreshes the title, since GetTitle derives it from that field.
    ''' </summary>
    Private Sub frmUser_ItemPropertyChanged(sender As Object, e As ObjectChangeEventArgs) Handles Me.ItemPropertyChanged
        If User.Fields.Fullname.Is(e.PropertyName) Then
            UpdateTitle()
        End If

    End Sub

    ''' <summary>
    ''' Button index 0 clears the date only after a Yes answer. No and Cancel both leave the value
    ''' unchanged.
    ''' </summary>
    Private Sub dteDateOfBirth_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles dteDateOfBirth.ButtonClick
        If e.Button.Index = 0 Then
            If XtraMessageBox.Show("Do you wish to clear this value?", "Clear Value", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = DialogResult.Yes Then
                Me.dteDateOfBirth.EditValue = Nothing
            End If
        End If
    End Sub

    Private Sub dteDateOfBirth_EditValueChanged(sender As Object, e As EventArgs) Handles dteDateOfBirth.EditValueChanged

    End Sub

    ''' <summary>
    ''' Only row menus over data rows get a Delete entry. Group rows and other menu types fail these
    ''' checks.
    ''' </summary>
    Private Sub grdvSkill_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles grdvSkill.PopupMenuShowing
        If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Row Then
            If Me.grdvSkill.IsDataRow(e.HitInfo.RowHandle) Then
                ' The row handle is captured when the menu opens, so the delete removes the row
                ' that was right-clicked even if focus moves before the item is chosen.
                Dim rowHandle As Integer = e.HitInfo.RowHandle
                DirectCast(e.Menu, DevExpress.Utils.Menu.DXSubMenuItem).Items.Add((New DevExpress.Utils.Menu.DXMenuItem("Delete", Sub(menuSender, menuArgs)
                                                                                                                                       If XtraMessageBox.Show("Are you sure you wish to delete this entry?", "Delete Skill Entry", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = DialogResult.Yes Then
                                                                                                                                           Me.grdvSkill.DeleteRow(rowHandle)
                                                                                                                                       End If
                                                                                                                                   End Sub)))
            End If

        End If

    End Sub

    ''' <summary>
    ''' Once the item is no longer modified, the password editor returns to its locked state. Text
    ''' editing is disabled, so a new password can only come from the button.
    ''' </summary>
    Private Sub frmUser_ItemModifiedStateChanged() Handles MyBase.ItemModifiedStateChanged

        If Not Me.ItemModified = True Then
            Me.txtPassword.Properties.Buttons(0).Visible = True
            Me.txtPassword.Properties.Buttons(0).ImageOptions.SvgImage = Nothing
            Me.txtPassword.Properties.TextEditStyle = TextEditStyles.DisableTextEditor
            ' The designer's mask and the button's empty tooltip come back after a generated password.
            Me.txtPassword.Properties.PasswordChar = "*"c
            Me.txtPassword.Properties.Buttons(0).ToolTip = ""
        End If

    End Sub
    ''' <summary>
    ''' The button puts a random password in the editor, which BindControls bound to the Password
    ''' property. Setting PasswordChar to ChrW(0) and turning off UseSystemPasswordChar are both
    ''' needed to show the text unmasked. The button then shows a refresh icon, so each later click
    ''' replaces the password with another.
    ''' </summary>
    Private Sub txtPassword_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtPassword.ButtonClick
        Me.txtPassword.EditValue = PasswordHelper.GetRandomPassword()
        Me.txtPassword.Properties.TextEditStyle = TextEditStyles.Standard
        Me.txtPassword.Properties.PasswordChar = ChrW(0)
        Me.txtPassword.Properties.UseSystemPasswordChar = False

        Me.txtPassword.Properties.Buttons(0).ImageOptions.SvgImageSize = New Size(14, 14)
        Me.txtPassword.Properties.Buttons(0).ImageOptions.SvgImage = Resources.Images.RefreshSvg
        Me.txtPassword.Properties.Buttons(0).ToolTip = "Create another password"
    End Sub

    Private Sub frmUser_ItemSaved() Handles MyBase.ItemSaved

    End Sub
End Class
