' Builds a DevExpress virtual tree for editing one role's access rows. The constructor reads the
' sale and job lookup tables from the session once and turns each record into a leaf. Each leaf
' holds a pair of lambdas. One looks up the role's UserRoleObjectAccess row for that record and
' the other creates, changes or deletes that row. The TreeList walks the tree through
' IVirtualTreeListData: the root gives Jobs and Sales, each InfoNode gives its fixed child list,
' and each ValueNode reads or writes its Value cell through its lambdas. All reads and writes go
' through the one UnitOfWork passed in, and nothing in this class commits it.
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList

Namespace xUi

    ''' <summary>
    ''' Root of the virtual tree for one role. The constructor builds every node up front, but
    ''' values are not cached. Each read of a Value cell runs a FindObject query against the
    ''' session, so a cell shows what that query returns on its next repaint.
    ''' </summary>
    Public Class AccessRootNode
        Implements DevExpress.XtraTreeList.TreeList.IVirtualTreeListData

        ''' <summary>
        ''' Unit of work shared by every lambda built in the constructor; row lookups, new rows and
        ''' deletions all happen inside it, so they stay pending until the owner of the session
        ''' commits or rolls back.
        ''' </summary>
        Private Session As DevExpress.Xpo.UnitOfWork
        Private RoleId As Integer
        ''' <summary>
        ''' "Sales" branch, built once in the constructor; VirtualTreeGetChildNodes returns this
        ''' same instance on every call.
        ''' </summary>
        Private SaleRoot As InfoNode

        ''' <summary>
        ''' "Jobs" branch, built the same way as SaleRoot; the root lists it before SaleRoot.
        ''' </summary>
        Private JobRoot As InfoNode

        ''' <summary>
        ''' Every lambda below captures this constructor's Session and RoleId parameters, so each
        ''' node stays tied to this role and unit of work for its lifetime. Lookup rows added to the
        ''' database later do not appear until a new AccessRootNode is built.
        ''' </summary>
        Public Sub New(ByVal Session As DevExpress.Xpo.UnitOfWork, ByVal RoleId As Integer)
            Me.Session = Session

            ' One InfoNode per sale status category; this list becomes the children of Sales >
            ' Statuses.
            Dim Nodes = New List(Of InfoNode)()
            ' Nothing as the criteria loads every category, sorted ascending by Order, so the tree
            ' follows the configured category order rather than the titles.
            For Each Category In New DevExpress.Xpo.XPCollection(Of Belnorex.Data.Objects.SaleStatusCategory)(Session, Nothing, New DevExpress.Xpo.SortProperty(Belnorex.Data.Objects.SaleStatusCategory.Fields.Order, DevExpress.Xpo.DB.SortingDirection.Ascending))
                Dim ValueNodes = New List(Of ValueNode(Of Belnorex.Data.Objects.SaleStatus, Belnorex.Data.Objects.UserRoleObjectAccess.VisibilityEnum))()
                ' Statuses come in whatever order the Statuses collection yields them; no sort is
                ' applied here.
                For Each Status In Category.Statuses
                    ' Leaf for one sale status: Nothing for children makes it a leaf, and the two
                    ' lambdas stand in for a stored Value. The outer CType only restates the type
                    ' that New already produces.
                    ValueNodes.Add(CType(New ValueNode(Of Belnorex.Data.Objects.SaleStatus, Belnorex.Data.Objects.UserRoleObjectAccess.VisibilityEnum)(Status.Title,
                        Status,
                        Nothing,
                        Function(stat)
                            ' InTransaction makes FindObject also see objects created, changed or
                            ' deleted in this unit of work but not yet committed, so the cell
                            ' reflects edits made through the tree before saving.
                            Dim item As Data.Objects.UserRoleObjectAccess = Session.FindObject(Of Belnorex.Data.Objects.UserRoleObjectAccess)(DevExpress.Xpo.PersistentCriteriaEvaluationBehavior.InTransaction, _
                                Data.Objects.UserRoleObjectAccess.Fields.Role.ID = New OperandValue(RoleId) And _
                                Data.Objects.UserRoleObjectAccess.Fields.SaleStatus.ID = stat.ID _
                            )
                            ' -1 is the sentinel for "no access row for this role and record"; it
                            ' is converted into VisibilityEnum so that it can travel through the
                            ' same cell as real values.
                            If item Is Nothing Then
                                Return -1
                            Else
                                Return item.Visibility
                            End If

                        End Function _
                        ,
                        Sub(stat, value)
                            ' The setter repeats the lookup instead of reusing a row from an
                            ' earlier read. Because the search is InTransaction, a second edit on
                            ' the same node finds the row the first edit created and changes it
                            ' instead of adding a duplicate.
                            Dim item As Data.Objects.UserRoleObjectAccess = Session.FindObject(Of Belnorex.Data.Objects.UserRoleObjectAccess)(DevExpress.Xpo.PersistentCriteriaEvaluationBehavior.InTransaction, _
                               Data.Objects.UserRoleObjectAccess.Fields.Role.ID = New OperandValue(RoleId) And _
                               Data.Objects.UserRoleObjectAccess.Fields.SaleStatus.ID = stat.ID _
                           )
                            ' Choosing -1 removes the row rather than storing -1. The next read
                            ' then finds nothing and returns -1 again, so the round trip is
                            ' consistent. If no row exists, there is nothing to delete.
                            If value = -1 Then
                                If Not item Is Nothing Then item.Delete(False)
                            Else
                                ' Example: for role 5 and status 12 with no row yet, the first non
                                ' -1 edit creates a row with Role = role 5 and SaleStatus = status
                                ' 12. Later edits only change its Visibility.
                                If item Is Nothing Then
                                    item = New Data.Objects.UserRoleObjectAccess(Session)
                                    ' Role is loaded by key from the same session, so the new row
                                    ' links to an object owned by this unit of work.
                                    item.Role = Session.GetObjectByKey(Of Data.Objects.UserRole)(RoleId)
                                    item.SaleStatus = stat
                                End If
                                ' Runs for new and existing rows alike; the row stays uncommitted
                                ' in Session.
                                item.Visibility = value
                            End If

                        End Sub) _
                        , ValueNode(Of Belnorex.Data.Objects.SaleStatus, Belnorex.Data.Objects.UserRoleObjectAccess.VisibilityEnum))
                    )
                Next
                ' Cast is lazy, but InfoNode's constructor calls ToList on it at once, so the
                ' category's child list is fixed at this point.
                Nodes.Add(New InfoNode(
                          Category.Title,
                          CType(ValueNodes,
                                IEnumerable(Of ValueNode(Of Belnorex.Data.Objects.SaleStatus,
                                                  Belnorex.Data.Objects.UserRoleObjectAccess.VisibilityEnum))).Cast(Of TreeList.IVirtualTreeListData)
                          )
                )
            Next


            ' Leaves for Sales > Categories; these sit directly under that node, with no category
            ' grouping level.
            Dim SaleCategoryRoot As New List(Of ValueNode(Of Belnorex.Data.Objects.SaleCategory, Belnorex.Data.Objects.UserRoleObjectAccess.VisibilityEnum))
            ' All sale categories, sorted by Title. The lambdas follow the same read and write
            ' rules as the status leaves, but match and set the SaleCategory link.
            For Each cat In New DevExpress.Xpo.XPCollection(Of belnorex.Data.Objects.SaleCategory)(Session, Nothing, New DevExpress.Xpo.SortProperty(belnorex.Data.Objects.SaleCategory.Fields.Title, DevExpress.Xpo.DB.SortingDirection.Ascending))
                SaleCategoryRoot.Add(New ValueNode(Of Belnorex.Data.Objects.SaleCategory, Belnorex.Data.Objects.UserRoleObjectAccess.VisibilityEnum)(
                cat.Title,
                cat,
                                     Nothing,
                         Function(stat)
                             Dim item As Data.Objects.UserRoleObjectAccess = Session.FindObject(Of Belnorex.Data.Objects.UserRoleObjectAccess)(DevExpress.Xpo.PersistentCriteriaEvaluationBehavior.InTransaction, _
                                Data.Objects.UserRoleObjectAccess.Fields.Role.ID = New OperandValue(RoleId) And _
                                Data.Objects.UserRoleObjectAccess.Fields.SaleCategory.ID = stat.ID _
                            )
                             If item Is Nothing Then
                                 Return -1
                             Else
                                 Return item.Visibility
                             End If

                         End Function _
                        ,
                        Sub(stat, value)
                            Dim item As Data.Objects.UserRoleObjectAccess = Session.FindObject(Of Belnorex.Data.Objects.UserRoleObjectAccess)(DevExpress.Xpo.PersistentCriteriaEvaluationBehavior.InTransaction, _
                               Data.Objects.UserRoleObjectAccess.Fields.Role.ID = New OperandValue(RoleId) And _
                               Data.Objects.UserRoleObjectAccess.Fields.SaleCategory.ID = stat.ID _
                           )
                            If value = -1 Then
                                If Not item Is Nothing Then item.Delete(False)
                            Else
                                If item Is Nothing Then
                                    item = New Data.Objects.UserRoleObjectAccess(Session)
                                    item.Role = Session.GetObjectByKey(Of Data.Objects.UserRole)(RoleId)
                                    item.SaleCategory = stat
                                End If
                                item.Visibility = value
                            End If

                        End Sub))
            Next
            ' Leaves for Sales > Engagement Types, sorted by Title. The rules are the same as
            ' above, keyed on the SaleEngagementType link.
            Dim EngagementTypeRoot As New List(Of ValueNode(Of Belnorex.Data.Objects.SaleEngagementType, Belnorex.Data.Objects.UserRoleObjectAccess.VisibilityEnum))
            For Each cat In New DevExpress.Xpo.XPCollection(Of Belnorex.Data.Objects.SaleEngagementType)(Session, Nothing, New DevExpress.Xpo.SortProperty(Belnorex.Data.Objects.SaleEngagementType.Fields.Title, DevExpress.Xpo.DB.SortingDirection.Ascending))
                ' Built into a local before being added. This behaves the same as the inline Add
                ' used for the other lookup tables.
                Dim mytype As New ValueNode(Of Belnorex.Data.Objects.SaleEngagementType, Belnorex.Data.Objects.UserRoleObjectAccess.VisibilityEnum)(
                    cat.Title,
                    cat,
                                     Nothing,
                    Function(itm)
                        Dim item As Data.Objects.UserRoleObjectAccess = Session.FindObject(Of Belnorex.Data.Objects.UserRoleObjectAccess)(DevExpress.Xpo.PersistentCriteriaEvaluationBehavior.InTransaction, _
                           Data.Objects.UserRoleObjectAccess.Fields.Role.ID = New OperandValue(RoleId) And _
                           Data.Objects.UserRoleObjectAccess.Fields.SaleEngagementType.ID = itm.ID _
                       )
                        If item Is Nothing Then
                            Return -1
                        Else
                            Return item.Visibility
                        End If

                    End Function _
                    ,
                    Sub(itm, value)
                        Dim item As Data.Objects.UserRoleObjectAccess = Session.FindObject(Of Belnorex.Data.Objects.UserRoleObjectAccess)(DevExpress.Xpo.PersistentCriteriaEvaluationBehavior.InTransaction, _
                          Data.Objects.UserRoleObjectAccess.Fields.Role.ID = New OperandValue(RoleId) And _
                          Data.Objects.UserRoleObjectAccess.Fields.SaleEngagementType.ID = itm.ID _
                      )
                        If value = -1 Then
                            If Not item Is Nothing Then item.Delete(False)
                        Else
                            If item Is Nothing Then
                                item = New Data.Objects.UserRoleObjectAccess(Session)
                                item.Role = Session.GetObjectByKey(Of Data.Objects.UserRole)(RoleId)
                                item.SaleEngagementType = itm
                            End If
                            item.Visibility = value
                        End If

                    End Sub)
                EngagementTypeRoot.Add(mytype)
            Next

            ' The Sales branch always has three children in this order: "Statuses", then
            ' "Categories", then "Engagement Types".
            Dim SaleCatRoots As New List(Of InfoNode)
            ' Nodes holds InfoNodes, so it is cast to the interface the TreeList walks before
            ' InfoNode copies it.
            SaleCatRoots.Add(New InfoNode(
                      "Statuses",
                      CType(Nodes, IEnumerable(Of InfoNode)).Cast(Of TreeList.IVirtualTreeListData)
                      )
            )

            SaleCatRoots.Add(New InfoNode(
                    "Categories",
                    CType(SaleCategoryRoot,
                          IEnumerable(Of ValueNode(Of Belnorex.Data.Objects.SaleCategory, Belnorex.Data.Objects.UserRoleObjectAccess.VisibilityEnum))).Cast(Of TreeList.IVirtualTreeListData)
                    )
            )

            SaleCatRoots.Add(New InfoNode(
                    "Engagement Types",
                    CType(EngagementTypeRoot,
                          IEnumerable(Of ValueNode(Of Belnorex.Data.Objects.SaleEngagementType, Belnorex.Data.Objects.UserRoleObjectAccess.VisibilityEnum))).Cast(Of TreeList.IVirtualTreeListData)
                    )
            )

            ' Sales gets its three children here; from now on SaleRoot is only read.
            SaleRoot = New InfoNode("Sales", CType(SaleCatRoots, IEnumerable(Of InfoNode)).Cast(Of TreeList.IVirtualTreeListData))


            ' Job side: the same shape as Sales, but with only Statuses and Categories and no
            ' engagement-type branch.
            Dim Jobs = New List(Of InfoNode)()
            ' Job status categories, sorted by Order. Each leaf's lambdas match and set the
            ' JobStatus link of UserRoleObjectAccess.
            For Each Category In New DevExpress.Xpo.XPCollection(Of Belnorex.Data.Objects.JobStatusCategory)(Session, Nothing, New DevExpress.Xpo.SortProperty(Belnorex.Data.Objects.JobStatusCategory.Fields.Order, DevExpress.Xpo.DB.SortingDirection.Ascending))
                Dim ValueNodes = New List(Of ValueNode(Of Belnorex.Data.Objects.JobStatus, Belnorex.Data.Objects.UserRoleObjectAccess.VisibilityEnum))()
                For Each Status In Category.Statuses
                    ValueNodes.Add(CType(New ValueNode(Of Belnorex.Data.Objects.JobStatus, Belnorex.Data.Objects.UserRoleObjectAccess.VisibilityEnum)(Status.Title,
                        Status,
                        Nothing,
                        Function(stat)
                            Dim item As Data.Objects.UserRoleObjectAccess = Session.FindObject(Of Belnorex.Data.Objects.UserRoleObjectAccess)(DevExpress.Xpo.PersistentCriteriaEvaluationBehavior.InTransaction, _
                                Data.Objects.UserRoleObjectAccess.Fields.Role.ID = New OperandValue(RoleId) And _
                                Data.Objects.UserRoleObjectAccess.Fields.JobStatus.ID = stat.ID _
                            )
                            If item Is Nothing Then
                                Return -1
                            Else
                                Return item.Visibility
                            End If

                        End Function _
                        ,
                        Sub(stat, value)
                            Dim item As Data.Objects.UserRoleObjectAccess = Session.FindObject(Of Belnorex.Data.Objects.UserRoleObjectAccess)(DevExpress.Xpo.PersistentCriteriaEvaluationBehavior.InTransaction, _
                               Data.Objects.UserRoleObjectAccess.Fields.Role.ID = New OperandValue(RoleId) And _
                               Data.Objects.UserRoleObjectAccess.Fields.JobStatus.ID = stat.ID _
                           )
                            If value = -1 Then
                                If Not item Is Nothing Then item.Delete(False)
                            Else
                                If item Is Nothing Then
                                    item = New Data.Objects.UserRoleObjectAccess(Session)
                                    item.Role = Session.GetObjectByKey(Of Data.Objects.UserRole)(RoleId)
                                    item.JobStatus = stat
                                End If
                                item.Visibility = value
                            End If

                        End Sub) _
                        , ValueNode(Of Belnorex.Data.Objects.JobStatus, Belnorex.Data.Objects.UserRoleObjectAccess.VisibilityEnum))
                    )
                Next
                Jobs.Add(New InfoNode(
                          Category.Title,
                          CType(ValueNodes,
                                IEnumerable(Of ValueNode(Of Belnorex.Data.Objects.JobStatus,
                                                  Belnorex.Data.Objects.UserRoleObjectAccess.VisibilityEnum))).Cast(Of TreeList.IVirtualTreeListData)
                          )
                )
            Next


            ' Leaves for Jobs > Categories, sorted by Title and keyed on the JobCategory link.
            Dim JobCategoryRoot As New List(Of ValueNode(Of Belnorex.Data.Objects.JobCategory, Belnorex.Data.Objects.UserRoleObjectAccess.VisibilityEnum))
            For Each cat In New DevExpress.Xpo.XPCollection(Of belnorex.Data.Objects.JobCategory)(Session, Nothing, New DevExpress.Xpo.SortProperty(belnorex.Data.Objects.JobCategory.Fields.Title, DevExpress.Xpo.DB.SortingDirection.Ascending))
                JobCategoryRoot.Add(New ValueNode(Of Belnorex.Data.Objects.JobCategory, Belnorex.Data.Objects.UserRoleObjectAccess.VisibilityEnum)(
                cat.Title,
                cat,
                                     Nothing,
                         Function(stat)
                             Dim item As Data.Objects.UserRoleObjectAccess = Session.FindObject(Of Belnorex.Data.Objects.UserRoleObjectAccess)(DevExpress.Xpo.PersistentCriteriaEvaluationBehavior.InTransaction, _
                                Data.Objects.UserRoleObjectAccess.Fields.Role.ID = New OperandValue(RoleId) And _
                                Data.Objects.UserRoleObjectAccess.Fields.JobCategory.ID = stat.ID _
                            )
                             If item Is Nothing Then
                                 Return -1
                             Else
                                 Return item.Visibility
                             End If

                         End Function _
                        ,
                        Sub(stat, value)
                            Dim item As Data.Objects.UserRoleObjectAccess = Session.FindObject(Of Belnorex.Data.Objects.UserRoleObjectAccess)(DevExpress.Xpo.PersistentCriteriaEvaluationBehavior.InTransaction, _
                               Data.Objects.UserRoleObjectAccess.Fields.Role.ID = New OperandValue(RoleId) And _
                               Data.Objects.UserRoleObjectAccess.Fields.JobCategory.ID = stat.ID _
                           )
                            If value = -1 Then
                                If Not item Is Nothing Then item.Delete(False)
                            Else
                                If item Is Nothing Then
                                    item = New Data.Objects.UserRoleObjectAccess(Session)
                                    item.Role = Session.GetObjectByKey(Of Data.Objects.UserRole)(RoleId)
                                    item.JobCategory = stat
                                End If
                                item.Visibility = value
                            End If

                        End Sub))
            Next


            ' Fixed order for the Jobs branch: "Statuses" first, then "Categories".
            Dim JobCatRoots As New List(Of InfoNode)
            JobCatRoots.Add(New InfoNode(
                      "Statuses",
                      CType(Jobs, IEnumerable(Of InfoNode)).Cast(Of TreeList.IVirtualTreeListData)
                      )
            )


            JobCatRoots.Add(New InfoNode(
                    "Categories",
                    CType(JobCategoryRoot,
                          IEnumerable(Of ValueNode(Of Belnorex.Data.Objects.JobCategory, Belnorex.Data.Objects.UserRoleObjectAccess.VisibilityEnum))).Cast(Of TreeList.IVirtualTreeListData)
                    )
            )

            ' JobRoot becomes complete only at the end of the constructor. The tree must not read
            ' the root before the constructor has returned.
            JobRoot = New InfoNode("Jobs", CType(JobCatRoots, IEnumerable(Of InfoNode)).Cast(Of TreeList.IVirtualTreeListData))


        End Sub

        ''' <summary>
        ''' Grouping node with a fixed title and a fixed list of children. It has no Value and
        ''' ignores edits.
        ''' </summary>
        Public Class InfoNode
            Implements DevExpress.XtraTreeList.TreeList.IVirtualTreeListData

            Private Title As String

            Private GetCollection As Func(Of IEnumerable(Of DevExpress.XtraTreeList.TreeList.IVirtualTreeListData))

            ''' <summary>
            ''' Own copy of the children taken at construction, so later changes to the caller's
            ''' list or enumerable do not reach the tree.
            ''' </summary>
            Private Collection As IList(Of DevExpress.XtraTreeList.TreeList.IVirtualTreeListData)

            ''' <summary>
            ''' Collection must not be Nothing, because ToList is called on it. An empty sequence
            ''' gives a node that has no children.
            ''' </summary>
            Public Sub New(ByVal Title As String, ByVal Collection As IEnumerable(Of DevExpress.XtraTreeList.TreeList.IVirtualTreeListData))
                Me.Title = Title
                Me.Collection = Collection.ToList()
            End Sub

            ''' <summary>
            ''' Only the Title column gets data; any other column, including Value, stays unset for
            ''' grouping rows.
            ''' </summary>
            Public Sub VirtualTreeGetCellValue(ByVal info As DevExpress.XtraTreeList.VirtualTreeGetCellValueInfo) Implements DevExpress.XtraTreeList.TreeList.IVirtualTreeListData.VirtualTreeGetCellValue
                If info.Column.FieldName = "Title" Then
                    info.CellData = Title
                End If
            End Sub
            ''' <summary>
            ''' List(Of T) implements the non-generic IList, so this cast always succeeds. The same
            ''' list instance is returned on every call.
            ''' </summary>
            Public Sub VirtualTreeGetChildNodes(ByVal info As DevExpress.XtraTreeList.VirtualTreeGetChildNodesInfo) Implements DevExpress.XtraTreeList.TreeList.IVirtualTreeListData.VirtualTreeGetChildNodes
                info.Children = CType(Collection, System.Collections.IList)
            End Sub
            ''' <summary>
            ''' Left empty, so edits to a grouping row's cells are dropped.
            ''' </summary>
            Public Sub VirtualTreeSetCellValue(ByVal info As DevExpress.XtraTreeList.VirtualTreeSetCellValueInfo) Implements DevExpress.XtraTreeList.TreeList.IVirtualTreeListData.VirtualTreeSetCellValue
            End Sub
        End Class

        ''' <summary>
        ''' Non-generic base that holds the title and the change event. Value is not stored, so
        ''' UpdateValue is how a caller tells listeners that the Value cell should be read again.
        ''' </summary>
        Public Class ValueNode
            Implements System.ComponentModel.INotifyPropertyChanged


            Protected Title As String

            Public Sub New(ByVal Title As String)
                Me.Title = Title
            End Sub
            Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

            ''' <summary>
            ''' Raises PropertyChanged for "Value" only; the title is never reported as changed.
            ''' </summary>
            Public Sub UpdateValue()
                OnChanged("Value")
            End Sub

            Private Sub OnChanged(ByVal PropertyName As String)
                RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(PropertyName))
            End Sub
        End Class

        ''' <summary>
        ''' Leaf or branch bound to one persistent object. Value is never cached: every read and
        ''' write goes through the GetValue and SetValue delegates with Obj as the argument.
        ''' </summary>
        Public Class ValueNode(Of TObject As belnorex.Data.Objects.BaseObject, TValue)
            Inherits ValueNode
            Implements DevExpress.XtraTreeList.TreeList.IVirtualTreeListData


            ''' <summary>
            ''' The lookup record that this node stands for; it is passed to both delegates as their
            ''' first argument.
            ''' </summary>
            Private Obj As TObject
            Private Collection As IList(Of DevExpress.XtraTreeList.TreeList.IVirtualTreeListData)
            ''' <summary>
            ''' If either delegate is Nothing, that direction is turned off: Value reads leave the
            ''' cell empty, and Value writes are ignored.
            ''' </summary>
            Private GetValue As Func(Of TObject, TValue)
            Private SetValue As Action(Of TObject, TValue)
            Public Sub New(
                           ByVal Title As String,
                           ByVal Obj As TObject,
                           ByVal Collection As IEnumerable(Of DevExpress.XtraTreeList.TreeList.IVirtualTreeListData),
                           ByVal GetValueFunc As Func(Of TObject, TValue),
                           ByVal SetValueFunc As Action(Of TObject, TValue)
                           )
                MyBase.New(Title)
                Me.Obj = Obj
                ' Leaf nodes pass Nothing here, which leaves Children empty so the tree shows no
                ' belnorex button for them.
                Me.Collection = If(Collection IsNot Nothing, Collection.ToList(), Nothing)

                GetValue = GetValueFunc
                SetValue = SetValueFunc
            End Sub
            ''' <summary>
            ''' Title comes from the base class field. Columns other than Title and Value are left
            ''' unset.
            ''' </summary>
            Public Sub VirtualTreeGetCellValue(ByVal info As DevExpress.XtraTreeList.VirtualTreeGetCellValueInfo) Implements DevExpress.XtraTreeList.TreeList.IVirtualTreeListData.VirtualTreeGetCellValue
                If info.Column.FieldName = "Title" Then
                    info.CellData = Title
                ElseIf info.Column.FieldName = "Value" AndAlso Not GetValue Is Nothing Then
                    ' Runs on every request the TreeList makes for this cell, so the result is
                    ' only as fresh as the last repaint.
                    info.CellData = GetValue(Obj)
                End If
            End Sub
            ''' <summary>
            ''' When Collection is Nothing, Children is set to Nothing, which is what marks the node
            ''' as a leaf.
            ''' </summary>
            Public Sub VirtualTreeGetChildNodes(ByVal info As DevExpress.XtraTreeList.VirtualTreeGetChildNodesInfo) Implements DevExpress.XtraTreeList.TreeList.IVirtualTreeListData.VirtualTreeGetChildNodes
                info.Children = CType(Collection, System.Collections.IList)
            End Sub
            ''' <summary>
            ''' Only edits to the Value column are passed on; Title edits are dropped.
            ''' </summary>
            Public Sub VirtualTreeSetCellValue(ByVal info As DevExpress.XtraTreeList.VirtualTreeSetCellValueInfo) Implements DevExpress.XtraTreeList.TreeList.IVirtualTreeListData.VirtualTreeSetCellValue
                If info.Column.FieldName = "Value" AndAlso Not SetValue Is Nothing Then
                    ' NewCellData is an Object and is narrowed to TValue on this call. A value
                    ' that cannot be converted fails here before the setter runs.
                    SetValue(Obj, info.NewCellData)
                End If

            End Sub
        End Class

        ''' <summary>
        ''' The root row shows the fixed caption "Access Objects" and has no Value.
        ''' </summary>
        Public Sub VirtualTreeGetCellValue(ByVal info As DevExpress.XtraTreeList.VirtualTreeGetCellValueInfo) Implements DevExpress.XtraTreeList.TreeList.IVirtualTreeListData.VirtualTreeGetCellValue
            If info.Column.FieldName = "Title" Then
                info.CellData = "Access Objects"
            End If

        End Sub
        ''' <summary>
        ''' A new list is built on each call, but it always holds the same two branch instances,
        ''' Jobs first and then Sales.
        ''' </summary>
        Public Sub VirtualTreeGetChildNodes(ByVal info As DevExpress.XtraTreeList.VirtualTreeGetChildNodesInfo) Implements DevExpress.XtraTreeList.TreeList.IVirtualTreeListData.VirtualTreeGetChildNodes
            Dim Items As New List(Of DevExpress.XtraTreeList.TreeList.IVirtualTreeListData)
            Items.Add(JobRoot)
            Items.Add(SaleRoot)
            info.Children = CType(Items, System.Collections.IList)
        End Sub
        ''' <summary>
        ''' Left empty, so edits on the root row have no effect.
        ''' </summary>
        Public Sub VirtualTreeSetCellValue(ByVal info As DevExpress.XtraTreeList.VirtualTreeSetCellValueInfo) Implements DevExpress.XtraTreeList.TreeList.IVirtualTreeListData.VirtualTreeSetCellValue
        End Sub
    End Class

End Namespace
