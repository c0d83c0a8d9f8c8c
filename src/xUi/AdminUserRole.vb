' An admin form for editing user roles. The constructor fills the role list from a title-sorted
' XPO collection, and the Load handler hands that list, the layout items and the add button to
' base-class properties. BindControls runs against the selected record: it binds the title and
' base role, fills the pick lists of roles and dealer groups this role may assign, and rebuilds
' the access tree. In that tree only ValueNode rows can be edited, through a lookup built from
' VisibilityEnum. Changing a parent's value makes each direct child ValueNode refresh itself.
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.Xpo

Namespace xUi
Public Class AdminUserRole
    ''' <summary>
    ''' A typed view of the base class's SelectedRecord, so every read and write goes through the
    ''' same stored record.
    ''' </summary>
    Public Property SelectedRole As UserRole
        Get
            Return Me.SelectedRecord
        End Get
        Set(value As UserRole)
            Me.SelectedRecord = value
        End Set
    End Property
    Protected Overrides Sub BindControls()
        MyBase.BindControls()
        MyBase.Bind(Me.txtTitle, Me.SelectedRole, Belnorex.Data.Objects.UserRole.Fields.Title, Belnorex.xUtils.BindType.Default, "")
        ' The role editor gets the current role directly instead of through a binding. It is
        ' reassigned in SelectedRecord_PropertyChanged when the base role changes.
        Me.BelnorexRoleEditor1.CurrentRole = Me.SelectedRole
        MyBase.Bind(Me.luBase, Me.SelectedRole, New DevExpress.Data.Filtering.OperandProperty("BaseRole"), Belnorex.xUtils.BindType.Lookup, "")
        ' With no role selected, both pick lists keep whatever collections they were last given.
        ' Only the access tree is cleared further down.
        If SelectedRole IsNot Nothing Then
            ' The available side lists every UserRole in the session, unfiltered. The sort added
            ' next orders it by title.
            Me.lstUserRoles.BaseCollection = Me.Session.GetCollection(Of UserRole)(Nothing, False, Nothing, False, False)
            CType(Me.lstUserRoles.BaseCollection, XPBaseCollection).Sorting.Add(New SortProperty(UserRole.Fields.Title, DevExpress.Xpo.DB.SortingDirection.Ascending))

            ' The same title sort is applied to the role's own association collection, so the
            ' chosen side appears in the same order as the available side.
            Me.SelectedRole.AllowedToSetRoles.Sorting.Add(New SortProperty(UserRole.Fields.Title, DevExpress.Xpo.DB.SortingDirection.Ascending))

            ' The chosen side is the role's AllowedToSetRoles collection itself, not a copy built
            ' here.
            Me.lstUserRoles.SelectedCollection = Me.SelectedRole.AllowedToSetRoles


            Me.lstDealerGroups.BaseCollection = Me.Session.GetCollection(Of DealerGroup)(Nothing, False, Nothing, False, False)
            CType(Me.lstDealerGroups.BaseCollection, XPBaseCollection).Sorting.Add(New SortProperty(DealerGroup.Fields.Name, DevExpress.Xpo.DB.SortingDirection.Ascending))

            Me.SelectedRole.AllowedToSetDealerGroups.Sorting.Add(New SortProperty(DealerGroup.Fields.Name, DevExpress.Xpo.DB.SortingDirection.Ascending))

            Me.lstDealerGroups.SelectedCollection = Me.SelectedRole.AllowedToSetDealerGroups


        End If
        ' The base-role lookup shares the role list's data source, which is fRoles once Load has
        ' set RecordListControl. Its items are keyed by ID and shown by Title.
        Me.luBase.Properties.DataSource = Me.RecordListControl.DataSource
        Me.luBase.Properties.ValueMember = "ID"
        Me.luBase.Properties.DisplayMember = "Title"

        ' The access tree is rebuilt on every bind, so it always reflects the role just bound, or
        ' is emptied when there is none.
        InitializeAccessTree()
    End Sub
    Private Sub AdminUserRole_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed

    End Sub
    ''' <summary>
    ''' The base handler runs first. Only a BaseRole change reassigns the role editor, so it can
    ''' refresh against the new base role.
    ''' </summary>
    Protected Overrides Sub SelectedRecord_PropertyChanged(sender As Object, e As ObjectChangeEventArgs)
        MyBase.SelectedRecord_PropertyChanged(sender, e)
        If e.PropertyName = "BaseRole" Then
            Me.BelnorexRoleEditor1.CurrentRole = Me.SelectedRole
        End If
    End Sub
    Private Sub AdminUserRole_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.lstRoles.DisplayMember = Belnorex.Data.Objects.UserRole.Fields.Title.PropertyName
        Me.lstRoles.ValueMember = Belnorex.Data.Objects.UserRole.Fields.ID.PropertyName
        Me.tgMain.SelectedTabPage = Me.tabPermission

        ' ListType and RecordListControl tell the base class which object type and list control
        ' drive record selection. GetSelectedRecord relies on the list's ID value member set
        ' above.
        Me.ListType = GetType(Belnorex.Data.Objects.UserRole)
        Me.RecordListControl = Me.lstRoles
        Me.SaveLayoutItem = Me.lciSave
        Me.SaveCloseLayoutItem = Me.lciSaveClose
        Me.CancelLayoutItem = Me.lciCancel
        Me.DetailGroupLayoutItem = Me.lcgDetail
        Me.AddButtonControl = Me.btnAdd

    End Sub

    ''' <summary>
    ''' Title-sorted collection of all roles in Session, used as lstRoles' data source. GetNewRecord
    ''' adds new roles here so they show in the list at once.
    ''' </summary>
    Private fRoles As XPCollection(Of UserRole)


    Protected Overrides Function GetNewRecord() As Belnorex.Data.Objects.BaseObject
        Dim l As New UserRole(Me.Session)
        Me.fRoles.Add(l)
        Return l
    End Function
    Protected Overrides Function GetSelectedRecord(ByVal ID As Object) As Belnorex.Data.Objects.BaseObject
        ' The ID comes from the list's SelectedValue, whose value member is ID. CInt throws if
        ' that value cannot be converted to an integer.
        Return Me.Session.GetObjectByKey(Of UserRole)(CInt(ID))
    End Function
    Public Sub New()
        MyBase.New()

        Me.InitializeComponent()

        ' The collection is created after InitializeComponent because it is bound straight away to
        ' lstRoles, which must already exist.
        Me.fRoles = New XPCollection(Of UserRole)(Me.Session, Nothing, Belnorex.Data.Objects.UserRole.Fields.Title.ToSortProperty(DevExpress.Xpo.DB.SortingDirection.Ascending))
        Me.lstRoles.DataSource = fRoles
        AccessValueEditor = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Dim lItems As New Generic.List(Of Object)
        ' Each VisibilityEnum member becomes one lookup row: an anonymous object whose ID is the
        ' enum value and whose Title is its name. So an enum with three members gives three
        ' choices.
        For Each l As Object In System.Enum.GetValues(GetType(UserRoleObjectAccess.VisibilityEnum))
            lItems.Add(New With {.ID = l, .Title = System.Enum.GetName(GetType(UserRoleObjectAccess.VisibilityEnum), l)})
        Next
        AccessValueEditor.DataSource = lItems
        AccessValueEditor.ValueMember = "ID"
        AccessValueEditor.DisplayMember = "Title"


    End Sub



    Private Sub lstRoles_MouseClick(sender As Object, e As MouseEventArgs) Handles lstRoles.MouseClick
        ' No menu is shown unless a role is selected in the list.
        If Me.RecordListControl.SelectedItem Is Nothing Then Exit Sub
        If e.Button = MouseButtons.Right Then
            Dim lItem As New DevExpress.Utils.Menu.DXPopupMenu()
            lItem.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Delete", Sub(obj As Object, arg As EventArgs)
                                                                               If XtraMessageBox.Show("Are you sure you wish to delete this role?" & Environment.NewLine & Environment.NewLine & "Any user memberships and permissions assigned to this role will be removed",
                                                                                                      "Confirm deletion of role", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                                                                                   ' The role is looked up again from the list's
                                                                                   ' selected value when the menu item is clicked, not
                                                                                   ' when the menu opened. Only Yes deletes; No and
                                                                                   ' Cancel do nothing.
                                                                                   Dim l As UserRole = TryCast(Me.GetSelectedRecord(Me.RecordListControl.SelectedValue), UserRole)
                                                                                   If l IsNot Nothing Then
                                                                                       l.Delete(True)
                                                                                   End If

                                                                               End If
                                                                           End Sub))
            lItem.ShowPopup(Me.lstRoles, e.Location)
        End If
    End Sub


    Dim AccessValueEditor As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit


    Private Sub InitializeAccessTree()
        ' With no role selected, the tree's data source is set to Nothing so no rows from a
        ' previous role remain.
        If Me.SelectedRole Is Nothing Then
            Me.tlObject.DataSource = Nothing

            Exit Sub
        End If
        ' The tree is built from the session and the role's ID rather than from the role object.
        Dim tree = New AccessRootNode(Me.Session, Me.SelectedRole.ID)
        Me.tlObject.DataSource = tree

    End Sub


    Private Sub TreeList1_CellValueChanged(sender As Object, e As DevExpress.XtraTreeList.CellValueChangedEventArgs) Handles tlObject.CellValueChanged
        If e.Column Is Me.colAccessValue Then
            ' Only a change in the access column on a ValueNode is passed on. Each direct child
            ' ValueNode calls UpdateValue; this handler does not walk deeper levels.
            If TryCast(Me.tlObject.GetDataRecordByNode(e.Node), AccessRootNode.ValueNode) IsNot Nothing Then
                If e.Node.HasChildren Then

                    For Each l As TreeListNode In e.Node.Nodes
                        Dim lTarget As AccessRootNode.ValueNode = TryCast(Me.tlObject.GetDataRecordByNode(l), AccessRootNode.ValueNode)
                        If lTarget IsNot Nothing Then
                            lTarget.UpdateValue()
                        End If
                    Next
                End If

            End If
        End If

    End Sub

    Private Sub TreeList1_CustomNodeCellEdit(sender As Object, e As DevExpress.XtraTreeList.GetCustomNodeCellEditEventArgs) Handles tlObject.CustomNodeCellEdit

    End Sub

    Private Sub TreeList1_CustomNodeCellEditForEditing(sender As Object, e As DevExpress.XtraTreeList.GetCustomNodeCellEditEventArgs) Handles tlObject.CustomNodeCellEditForEditing
        ' The enum lookup is supplied only for editing access cells of ValueNode rows. Other cells
        ' keep their default editor.
        If e.Column Is Me.colAccessValue Then
            If TypeOf Me.tlObject.GetDataRecordByNode(e.Node) Is AccessRootNode.ValueNode Then
                e.RepositoryItem = Me.AccessValueEditor
            End If
        End If
    End Sub

    Private Sub TreeList1_ShowingEditor(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles tlObject.ShowingEditor

        ' Editing is cancelled for every focused row whose record is not a ValueNode, so group
        ' rows stay read-only.
        e.Cancel = Not TypeOf Me.tlObject.GetDataRecordByNode(Me.tlObject.FocusedNode) Is AccessRootNode.ValueNode
    End Sub

    Private Sub LookUpEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles luBase.ButtonClick
        ' A press on the button of kind Combo sets EditValue to Nothing, which clears the bound
        ' BaseRole.
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Combo Then
            Me.luBase.EditValue = Nothing
        End If
    End Sub

    Private Sub luBase_EditValueChanged(sender As Object, e As EventArgs) Handles luBase.EditValueChanged

    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs)

    End Sub
End Class
End Namespace
