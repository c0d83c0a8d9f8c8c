' Admin editor for sale workflows, organised by engagement type and sale category, built on a base
' record-list form whose record type is SaleCategoryWorkflow. Selection flows down one chain: the
' engagement lookup fills the category list, a category fills the workflow list, a workflow fills
' its actions, an action fills its "all" and "any" required-process lists, and one of those shows
' its task process and ordered items. Each Selected* property setter rebinds its own editors and
' clears or rebinds the levels below it. All objects are created and loaded in the form's shared
' Session. RefreshLookups resets the whole chain and refuses to run while the selected workflow
' has unsaved changes.
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraLayout
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraBars
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Views.Base
Imports Belnorex.Data.Objects
Imports DevExpress.XtraGrid.Views.Grid
Imports Belnorex.xUtils
Imports Belnorex.xUi
Imports Belnorex.Extensions
Imports Belnorex.Data.Utils.CriteriaBuilder
Imports DevExpress.Utils.DragDrop
Imports DevExpress.Xpo
Imports DevExpress.Xpo.DB

Public Class AdminSaleWorkflow

    ''' <summary>
    ''' Backing fields for the Selected* properties. Assign through the properties so the dependent
    ''' panels and lists are rebound.
    ''' </summary>
    Private fSelectedTaskProcess As TaskProcess
    Private fSelectedWorkflowAction As SaleCategoryWorkflowAction
    Private fCurrentSelectedWorkflow As SaleCategoryWorkflow
    Private fSelectedSaleEngagementType As SaleEngagementType
    Private _additionalCriteria As CriteriaOperator

    Private fSelectedSaleCategory As SaleCategory

    Private fSelectedWorkflowActionProcess As SaleCategoryWorkflowActionProcess


    Protected Overrides Sub BindControls()
        MyBase.BindControls()
    End Sub

    ''' <summary>
    ''' Runs only at runtime, not in the designer. It tells the base form which list holds the
    ''' records and which layout items act as save, cancel and save-and-close. The display member
    ''' set here is replaced by StatusDisplayName once a category is chosen.
    ''' </summary>
    Private Sub AdminQuotetool_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If DesignMode = False Then
            Me.RequireFilter = False
            ListType = GetType(SaleCategoryWorkflow)
            lstStatusSelect.DisplayMember = SaleCategoryWorkflow.Fields.Status.Title.PropertyName
            lstStatusSelect.ValueMember = SaleCategoryWorkflow.Fields.ID.PropertyName
            RefreshLookups()
            RecordListControl = lstStatusSelect
            SaveLayoutItem = Me.lciSave
            CancelLayoutItem = Me.lciCancel
            SaveCloseLayoutItem = Me.lciSaveClose
            DetailGroupLayoutItem = Me.lcgDetail
        End If
    End Sub


    ''' <summary>
    ''' Clears the selection chain from the deepest level up: action process, action, workflow, then
    ''' engagement and category. It then drops the identity map so later loads return fresh
    ''' instances, re-initialises the three lookups and restores the previous engagement. Example:
    ''' with engagement 5 selected, 5 is captured, the lookup is cleared, then EditValue is set to
    ''' 5, and the change handler reloads type 5. With nothing selected, -1 is restored, which the
    ''' handler treats as no selection.
    ''' </summary>
    Private Sub RefreshLookups()
        ' With no workflow selected the null-conditional yields Nothing, which If treats as False,
        ' so the refresh continues.
        If SelectedWorkflow?.IsModified Then
            XtraMessageBox.Show("Save or cancel changes to workflow first")
            Exit Sub
        End If
        SelectedWorkflowActionProcess = Nothing
        SelectedWorkflowAction = Nothing
        SelectedWorkflow = Nothing
        lstStatusSelect.DataSource = Nothing
        lstCategoryFilter.DataSource = Nothing
        Dim engagementSelectionID As Integer = -1
        If SelectedSaleEngagementType IsNot Nothing Then
            engagementSelectionID = SelectedSaleEngagementType.ID
        End If
        SelectedSaleEngagementType = Nothing
        SelectedSaleCategory = Nothing
        luEngagementFilter.EditValue = Nothing
        Session.DropIdentityMap()
        xUtils.LookupEditSetupProvider.SetupLookupEditAsync(Of SaleStatus)(luWorkflowStatus, Nothing, False, False, True, False)
        xUtils.LookupEditSetupProvider.SetupLookupEditAsync(Of SaleStatus)(luActionToStatus, Nothing, False, False, True, False)
        xUtils.LookupEditSetupProvider.SetupLookupEditAsync(Of SaleEngagementType)(luEngagementFilter, Nothing, False, False, True, False)
        luEngagementFilter.EditValue = engagementSelectionID
    End Sub
    Public Property AdditionalCriteria As CriteriaOperator
        Get
            Return _additionalCriteria
        End Get
        Set(value As CriteriaOperator)
            _additionalCriteria = value
        End Set
    End Property
    ''' <summary>
    ''' While a category is selected, limits workflows to that category and to the engagement type
    ''' held in the lookup. Otherwise it falls back to the base criteria. CInt turns a Nothing
    ''' EditValue into 0.
    ''' </summary>
    Protected Overrides Function GetCriteria() As CriteriaOperator
        If lstCategoryFilter.SelectedItem IsNot Nothing Then
            Dim selectedCategory As SaleCategory = TryCast(lstCategoryFilter.SelectedItem, SaleCategory)
            If selectedCategory IsNot Nothing Then
                Return ((SaleCategoryWorkflow.Fields.Category.ID = selectedCategory.ID.ToOperandValue()) And (SaleCategoryWorkflow.Fields.EngagementType.ID = CInt(luEngagementFilter.EditValue).ToOperandValue()))
            End If

        End If
        Return MyBase.GetCriteria()
    End Function

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click

    End Sub

    ''' <summary>
    ''' A right-click opens a one-item popup menu at the cursor position inside the category list.
    ''' </summary>
    Private Sub lstCategory_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstCategoryFilter.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim popMenu As New DXPopupStandardMenu(New DXPopupMenu)
            With popMenu.Menu
                .Items.Add(New DXMenuItem("Delete", Sub(menuitem, arg) Exit Sub, Resources.Images.Delete16))
            End With
            popMenu.Show(Me.lstCategoryFilter, e.Location)
        End If
    End Sub
    ''' <summary>
    ''' A non-null value requires SelectedSaleEngagementType to be set, because the category's
    ''' Workflows collection is filtered to that engagement's ID. The filter is stored on the
    ''' collection itself. Header button 0 (the new-workflow button) is shown only while a category
    ''' is selected.
    ''' </summary>
    Private Property SelectedSaleCategory As SaleCategory
        Get
            Return fSelectedSaleCategory
        End Get
        Set(value As SaleCategory)
            fSelectedSaleCategory = value
            If value Is Nothing Then
                lstStatusSelect.DataSource = Nothing
                lcgWorkflowStatus.CustomHeaderButtons(0).Properties.Visible = False
            Else
                SelectedSaleCategory.Workflows.Filter = SaleCategoryWorkflow.Fields.EngagementType.ID = SelectedSaleEngagementType.ID.ToOperandValue()
                lstStatusSelect.DataSource = SelectedSaleCategory.Workflows
                lstStatusSelect.DisplayMember = SaleCategoryWorkflow.Fields.StatusDisplayName.PropertyName
                ' "This" makes each list item's value the persistent object itself rather than one
                ' of its properties.
                lstStatusSelect.ValueMember = "This"
                lcgWorkflowStatus.CustomHeaderButtons(0).Properties.Visible = True

            End If
        End Set
    End Property

    ''' <summary>
    ''' A selection cleared to Nothing leaves the previous category in place.
    ''' </summary>
    Private Sub lstCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstCategoryFilter.SelectedIndexChanged
        If lstCategoryFilter.SelectedItem IsNot Nothing Then
            SelectedSaleCategory = TryCast(lstCategoryFilter.SelectedItem, SaleCategory)
        End If
    End Sub


    ''' <summary>
    ''' Needs a selected category. The new workflow takes the current engagement type and category
    ''' and is added to the filtered collection so it appears in the list. Selecting it binds the
    ''' status lookup and action list.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Dim workflow As New SaleCategoryWorkflow(Session)
        workflow.EngagementType = SelectedSaleEngagementType
        workflow.Category = SelectedSaleCategory
        SelectedSaleCategory.Workflows.Add(workflow)
        SelectedWorkflow = workflow
    End Sub


    ''' <summary>
    ''' Always hides the new-workflow button, since no category is chosen yet after an engagement
    ''' change. It loads that engagement's categories and empties the workflow list until a category
    ''' is picked.
    ''' </summary>
    Public Property SelectedSaleEngagementType As SaleEngagementType
        Get
            Return fSelectedSaleEngagementType
        End Get
        Set(value As SaleEngagementType)
            fSelectedSaleEngagementType = value
            lcgWorkflowStatus.CustomHeaderButtons(0).Properties.Visible = False
            If fSelectedSaleEngagementType Is Nothing Then
                lstCategoryFilter.DataSource = Nothing
                lstStatusSelect.DataSource = Nothing
            Else
                lstCategoryFilter.DataSource = fSelectedSaleEngagementType.SaleCategories
                lstCategoryFilter.DisplayMember = SaleCategory.Fields.Title.PropertyName
                lstCategoryFilter.ValueMember = "This"
                lstStatusSelect.DataSource = Nothing
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing and -1 both clear the engagement selection. Any other value is loaded by key from
    ''' the Session, with the layout's busy overlay shown during the load.
    ''' </summary>
    Private Sub luEngagement_EditValueChanged(sender As Object, e As EventArgs) Handles luEngagementFilter.EditValueChanged
        Dim engagementID As Integer = -1
        If luEngagementFilter.EditValue IsNot Nothing Then
            engagementID = CInt(luEngagementFilter.EditValue)
        End If
        If engagementID = -1 Then
            SelectedSaleEngagementType = Nothing
            Exit Sub
        End If

        Me.LayoutControl1.ShowBusyOverlay(False)
        SelectedSaleEngagementType = Session.GetObjectByKey(Of SaleEngagementType)(engagementID)
        Me.LayoutControl1.HideBusyOverlay()
    End Sub

    ''' <summary>
    ''' Copies the grid's computed insert position, indicator, action and cursor onto the generic
    ''' drag arguments. Handled is set so the default drag-over handling is skipped.
    ''' </summary>
    Private Sub gvProcessItemDragDrop_DragOver(sender As Object, e As DragOverEventArgs) Handles gvProcessItemDragDrop.DragOver
        Dim args As DragOverGridEventArgs = DragOverGridEventArgs.GetDragOverGridEventArgs(e)
        e.InsertType = args.InsertType
        e.InsertIndicatorLocation = args.InsertIndicatorLocation

        e.Action = args.Action
        Cursor.Current = args.Cursor
        args.Handled = True
    End Sub

    ''' <summary>
    ''' Reorders process items in place through their OrderIndex. Indexes are assumed to run from 1
    ''' to Count with no gaps. Only drops within the same view and onto a row are accepted.
    ''' </summary>
    Private Sub gvProcessItemDragDrop_DragDrop(sender As Object, e As DragDropEventArgs) Handles gvProcessItemDragDrop.DragDrop
        Dim args As DragDropGridEventArgs = DragDropGridEventArgs.GetDragDropGridEventArgs(e)
        If Not (args.Source Is args.Target) Or args.HitInfo.InRow = False Then
            Exit Sub
        End If
        Dim sourceRow As TaskProcessItem = args.DataRows(0)
        Dim targetRow As TaskProcessItem = DirectCast(gvProcessItem.GetRow(args.HitInfo.RowHandle), TaskProcessItem)
        Dim targetItemCollection As XPCollection(Of TaskProcessItem) = gcProcessItem.DataSource

        Dim origIndex As Integer = sourceRow.OrderIndex
        Dim newIndex As Integer = 0
        ' Before the target: an item moving up takes the target's index, and one moving down takes
        ' the slot above it. Example with items 1 to 5: dragging 2 before 4 gives 3, and dragging
        ' 5 before 2 gives 2.
        If args.InsertType = InsertType.Before Then
            If targetRow.OrderIndex = 1 Then
                newIndex = 1
            ElseIf sourceRow.OrderIndex > targetRow.OrderIndex Then
                newIndex = targetRow.OrderIndex
            Else
                newIndex = targetRow.OrderIndex - 1
            End If
        Else
            If targetRow.OrderIndex = targetItemCollection.Count Then
                newIndex = targetItemCollection.Count
            ElseIf sourceRow.OrderIndex < targetRow.OrderIndex Then
                newIndex = targetRow.OrderIndex
            Else
                newIndex = targetRow.OrderIndex + 1
            End If
        End If

        ' The sorted snapshot must be taken before the source's index changes, so the loop below
        ' walks the old order.
        Dim sortedList As List(Of TaskProcessItem) = targetItemCollection.OrderBy(Function(d) d.OrderIndex).ToList
        sourceRow.OrderIndex = newIndex
        Dim iCount As Integer = targetItemCollection.Count
        ' Walks the old order from the end, giving every other item descending numbers and
        ' skipping the number reserved for the source. Example: dragging 2 before 4 (newIndex 3)
        ' gives item5 5 and item4 4, then skips 3, so item3 gets 2 and item1 gets 1.
        For iLoop As Integer = targetItemCollection.Count - 1 To 0 Step -1
            Dim dItem As TaskProcessItem = DirectCast(sortedList(iLoop), TaskProcessItem)
            If dItem IsNot sourceRow Then
                If iCount = newIndex Then
                    iCount = iCount - 1
                End If

                dItem.OrderIndex = iCount
                iCount = iCount - 1
            End If
        Next

    End Sub


    ''' <summary>
    ''' Needs a selected task process. The new item is numbered Count + 1 to extend the 1-based
    ''' sequence the drag-drop reordering relies on. The grid focuses its Title cell and opens the
    ''' editor.
    ''' </summary>
    Private Sub LayoutControlGroup3_CustomButtonClick(sender As Object, e As BaseButtonEventArgs) Handles lcgItems.CustomButtonClick
        If e.Button.Properties.Caption = "New Item" Then
            Dim newItem As New TaskProcessItem(Session)
            newItem.OrderIndex = SelectedTaskProcess.Items.Count + 1
            newItem.Process = SelectedTaskProcess
            SelectedTaskProcess.Items.Add(newItem)
            ActiveControl = gcProcessItem
            gvProcessItem.FocusedRowHandle = gvProcessItem.GetRowHandle(SelectedTaskProcess.Items.IndexOf(newItem))
            gvProcessItem.FocusedColumn = colTitle
            gvProcessItem.ShowEditor()
        End If
    End Sub

    ''' <summary>
    ''' Assigning the workflow that is already selected exits at once. This keeps the current action
    ''' selection and stops the SelectedRecordChanged handler, which assigns this property back,
    ''' from looping.
    ''' </summary>
    Public Property SelectedWorkflow As SaleCategoryWorkflow


        Get
            Return fCurrentSelectedWorkflow
        End Get
        Set(value As SaleCategoryWorkflow)
            If value Is SelectedWorkflow Then Exit Property
            fCurrentSelectedWorkflow = value
            SelectedWorkflowActionProcess = Nothing
            SelectedWorkflowAction = Nothing
            ' Keeps the base form's current record in step when the workflow is chosen from this
            ' form's own code rather than the record list.
            If Not SelectedRecord Is SelectedWorkflow Then
                SelectedRecord = SelectedWorkflow
            End If
            luWorkflowStatus.Bind(SelectedWorkflow, SaleCategoryWorkflow.Fields.Status, BindType.Lookup, Nothing)
            If SelectedWorkflow IsNot Nothing Then
                lstWorkflowActions.DataSource = SelectedWorkflow.Actions
                lstWorkflowActions.DisplayMember = SaleCategoryWorkflowAction.Fields.DisplayName.PropertyName
                lstWorkflowActions.ValueMember = "This"
            Else
                lstWorkflowActions.DataSource = Nothing
            End If
        End Set

    End Property

    Private Sub lstStatusSelect_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstStatusSelect.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Needs a selected workflow. The new action is linked both ways, through its Workflow property
    ''' and the Actions collection, then selected so its editor panel opens.
    ''' </summary>
    Private Sub grpWorkflowActions_CustomButtonClick(sender As Object, e As BaseButtonEventArgs) Handles grpWorkflowActions.CustomButtonClick
        Dim workflowAction As New SaleCategoryWorkflowAction(Session)
        workflowAction.Workflow = SelectedWorkflow
        SelectedWorkflow.Actions.Add(workflowAction)
        SelectedWorkflowAction = workflowAction
    End Sub

    ''' <summary>
    ''' The action panel is visible only for a non-null action. With Nothing, the editors are bound
    ''' to Nothing and both required-process lists get a Nothing data source through the
    ''' null-conditionals. The selected action process is left as it is.
    ''' </summary>
    Public Property SelectedWorkflowAction As SaleCategoryWorkflowAction
        Get
            Return fSelectedWorkflowAction
        End Get
        Set(value As SaleCategoryWorkflowAction)
            fSelectedWorkflowAction = value
            lcgAction.SetVisible(fSelectedWorkflowAction IsNot Nothing)
            txtActionTitle.Bind(SelectedWorkflowAction, SaleCategoryWorkflowAction.Fields.Title, BindType.Default, Nothing)
            luActionToStatus.Bind(SelectedWorkflowAction, SaleCategoryWorkflowAction.Fields.ToStatus, BindType.Lookup, Nothing)


            lstActionsAll.DataSource = SelectedWorkflowAction?.ProcessRequiredAllCompleted
            lstActionsAll.DisplayMember = SaleCategoryWorkflowActionProcess.Fields.ProcessTitle.PropertyName
            lstActionsAll.ValueMember = "This"

            lstActionsAny.DataSource = SelectedWorkflowAction?.ProcessRequiredAnyCompleted
            lstActionsAny.DisplayMember = SaleCategoryWorkflowActionProcess.Fields.ProcessTitle.PropertyName
            lstActionsAny.ValueMember = "This"
        End Set
    End Property

    ''' <summary>
    ''' Forwards the linked process, or Nothing, to SelectedTaskProcess. The process picker appears
    ''' only for an action process with no process yet, and its list is re-queried each time that
    ''' happens.
    ''' </summary>
    Public Property SelectedWorkflowActionProcess As SaleCategoryWorkflowActionProcess
        Get
            Return fSelectedWorkflowActionProcess
        End Get
        Set(value As SaleCategoryWorkflowActionProcess)
            fSelectedWorkflowActionProcess = value
            SelectedTaskProcess = SelectedWorkflowActionProcess?.Process

            If SelectedWorkflowActionProcess Is Nothing Then
                lcgProcessSelect.SetVisible(False)
            Else
                If SelectedWorkflowActionProcess.Process Is Nothing Then
                    lcgProcessSelect.SetVisible(True)
                    With lstProcessSelect
                        ' Loads every TaskProcess with no criteria, sorted by title ascending.
                        .DataSource = Session.GetCollection(Of TaskProcess)(Nothing, False, New SortProperty() {TaskProcess.Fields.Title.ToSortProperty(SortingDirection.Ascending)}, False, False)
                        .DisplayMember = TaskProcess.Fields.Title.PropertyName
                        .ValueMember = "This"
                    End With

                Else
                    lcgProcessSelect.SetVisible(False)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' The process panel is visible only for a non-null process. The item grid's columns are
    ''' rebound on every assignment, whichever process is set.
    ''' </summary>
    Public Property SelectedTaskProcess As TaskProcess
        Get
            Return fSelectedTaskProcess
        End Get
        Set(value As TaskProcess)
            fSelectedTaskProcess = value
            lcgProcess.SetVisible(SelectedTaskProcess IsNot Nothing)
            txtProcessTitle.Bind(SelectedTaskProcess, TaskProcess.Fields.Title, BindType.Default, Nothing)
            txtProcessDescription.Bind(SelectedTaskProcess, TaskProcess.Fields.Description, BindType.Default, Nothing)
            gcProcessItem.DataSource = SelectedTaskProcess?.Items
            colTitle.Bind(TaskProcessItem.Fields.Title, BindType.Default)
            colOrderIndex.Bind(TaskProcessItem.Fields.OrderIndex, BindType.Default)
        End Set
    End Property

    ''' <summary>
    ''' "new" links a new template process to the pending action process and opens it. "cancel"
    ''' removes the pending action process from whichever required list holds it, clears that
    ''' back-reference, deletes it, and clears the selection, which hides the picker and process
    ''' panel.
    ''' </summary>
    Private Sub lcgProcessSelect_CustomButtonClick(sender As Object, e As BaseButtonEventArgs) Handles lcgProcessSelect.CustomButtonClick
        If e.Button.Properties.Tag = "new" Then
            Dim newTaskProcess As New TaskProcess(Session)
            newTaskProcess.IsTemplate = True
            SelectedWorkflowActionProcess.Process = newTaskProcess
            SelectedTaskProcess = newTaskProcess
            lcgProcessSelect.SetVisible(False)
        ElseIf e.Button.Properties.Tag = "cancel" Then
            If SelectedWorkflowActionProcess.WorkflowAllRequired IsNot Nothing Then
                SelectedWorkflowActionProcess.WorkflowAllRequired.ProcessRequiredAllCompleted.Remove(SelectedWorkflowActionProcess)
                SelectedWorkflowActionProcess.WorkflowAllRequired = Nothing
            End If
            If SelectedWorkflowActionProcess.WorkflowAnyRequired IsNot Nothing Then
                SelectedWorkflowActionProcess.WorkflowAnyRequired.ProcessRequiredAnyCompleted.Remove(SelectedWorkflowActionProcess)
                SelectedWorkflowActionProcess.WorkflowAnyRequired = Nothing
            End If
            SelectedWorkflowActionProcess.Delete(False)
            SelectedWorkflowActionProcess = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Clicking empty space gives index -1 and is ignored. Only a Yes answer links the clicked
    ''' process; No and Cancel leave the action process unlinked. The field and the property refer
    ''' to the same object here.
    ''' </summary>
    Private Sub lstProcessSelect_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lstProcessSelect.MouseDoubleClick
        Dim index As Integer = lstProcessSelect.IndexFromPoint(e.Location)
        If index <> -1 Then
            Dim linkedTaskProcess As TaskProcess = TryCast(lstProcessSelect.GetItem(index), TaskProcess)
            If XtraMessageBox.Show("Are you sure you wish to link this Process to this Action?", "Link process to this action", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = DialogResult.Yes Then
                fSelectedWorkflowActionProcess.Process = linkedTaskProcess
                SelectedTaskProcess = linkedTaskProcess
                lcgProcessSelect.SetVisible(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Refuses while the selected workflow is new and unsaved, so only one unsaved new workflow
    ''' exists at a time. Otherwise it creates and selects a workflow in the same way as btnAdd.
    ''' </summary>
    Private Sub lcgWorkflowStatus_CustomButtonClick(sender As Object, e As BaseButtonEventArgs) Handles lcgWorkflowStatus.CustomButtonClick
        If SelectedWorkflow?.IsNew Then
            XtraMessageBox.Show("Save current workflow first before creating new workflow")
            Exit Sub
        End If
        Dim workflow As New SaleCategoryWorkflow(Session)
        workflow.EngagementType = SelectedSaleEngagementType
        workflow.Category = SelectedSaleCategory
        SelectedSaleCategory.Workflows.Add(workflow)
        SelectedWorkflow = workflow
    End Sub

    ''' <summary>
    ''' Mirrors the base form's current record into SelectedWorkflow. DirectCast passes Nothing
    ''' through. The two layout parts are shown only when no record is selected.
    ''' </summary>
    Private Sub AdminSaleWorkflow_SelectedRecordChanged(sender As Object, e As EventArgs) Handles Me.SelectedRecordChanged
        SelectedWorkflow = DirectCast(Me.SelectedRecord, SaleCategoryWorkflow)
        LayoutControlGroup4.SetVisible(Me.SelectedRecord Is Nothing)
        splitterMain.SetVisible(Me.SelectedRecord Is Nothing)
    End Sub

    ''' <summary>
    ''' Refuses while the current action process has no process linked, so at most one unfinished
    ''' link is pending. Assigning the new object first opens the picker, because its Process is
    ''' Nothing, and then adds it to the selected action's "all" list. This needs a selected action.
    ''' </summary>
    Private Sub grpActionProcessAll_CustomButtonClick(sender As Object, e As BaseButtonEventArgs) Handles grpActionProcessAll.CustomButtonClick
        If SelectedWorkflowActionProcess IsNot Nothing Then
            If SelectedWorkflowActionProcess?.Process Is Nothing Then
                XtraMessageBox.Show("Finalise current process first before adding a new process")
                Exit Sub
            End If
        End If

        SelectedWorkflowActionProcess = New SaleCategoryWorkflowActionProcess(Session)
        SelectedWorkflowAction.ProcessRequiredAllCompleted.Add(SelectedWorkflowActionProcess)
    End Sub

    ''' <summary>
    ''' Same as the "all" handler, but the new entry goes into the action's "any required" list.
    ''' </summary>
    Private Sub grpActionProcessAny_CustomButtonClick(sender As Object, e As BaseButtonEventArgs) Handles grpActionProcessAny.CustomButtonClick
        If SelectedWorkflowActionProcess IsNot Nothing Then
            If SelectedWorkflowActionProcess?.Process Is Nothing Then
                XtraMessageBox.Show("Finalise current process first before adding a new process")
                Exit Sub
            End If

        End If

        SelectedWorkflowActionProcess = New SaleCategoryWorkflowActionProcess(Session)
        SelectedWorkflowAction.ProcessRequiredAnyCompleted.Add(SelectedWorkflowActionProcess)
    End Sub

    ''' <summary>
    ''' Double-clicking an action opens it. A click on empty space (index -1) is ignored.
    ''' </summary>
    Private Sub lstWorkflowActions_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lstWorkflowActions.MouseDoubleClick
        Dim index As Integer = lstWorkflowActions.IndexFromPoint(e.Location)
        If index <> -1 Then
            SelectedWorkflowAction = TryCast(lstWorkflowActions.GetItem(index), SaleCategoryWorkflowAction)
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking an "all" entry selects it. That shows its process or, if none is linked, the
    ''' process picker.
    ''' </summary>
    Private Sub lstActionsAll_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lstActionsAll.MouseDoubleClick
        Dim index As Integer = lstActionsAll.IndexFromPoint(e.Location)
        If index <> -1 Then
            SelectedWorkflowActionProcess = TryCast(lstActionsAll.GetItem(index), Data.Objects.SaleCategoryWorkflowActionProcess)
        End If
    End Sub

    ''' <summary>
    ''' Same as the "all" list, for entries that need only one completed process.
    ''' </summary>
    Private Sub lstActionsAny_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lstActionsAny.MouseDoubleClick
        Dim index As Integer = lstActionsAny.IndexFromPoint(e.Location)
        If index <> -1 Then
            SelectedWorkflowActionProcess = TryCast(lstActionsAny.GetItem(index), Data.Objects.SaleCategoryWorkflowActionProcess)
        End If
    End Sub

End Class
