' Shows jobs in a grid whose columns are bound to Job fields. Before a load it builds one
' pre-filter from the date, status, dealer, detail and type filter controls, and asks the user to
' confirm when none of them add a condition. Right-clicking a data row opens per-job actions:
' confirm or unconfirm the job, create an appointment, or open a notes panel. Confirm and
' unconfirm edit the job in the form's Session, commit the change and reload the grid. Notes
' panels are found again by a tag string, and every notes panel shares the last size, position and
' dock style kept in the form's fields. Filter expansion and selections are saved to and restored
' from a JobMonitorViewInfo.
Imports Belnorex.Actions
Imports Belnorex.Data
Imports DevExpress.Data.Filtering
Imports Belnorex.Security.SecuritySystem
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports Belnorex.Data.Objects
Imports DevExpress.XtraBars.Docking
Imports Belnorex.Extensions
Imports Belnorex.xUi
Imports Belnorex.xUi.ViewInfo

Public Class frmJobMonitor
    Inherits BaseMonitor

    Public Overrides Function MonitorType() As Type
        Return GetType(Job)
    End Function

    Protected Overrides Sub SetupDefaultView()
        colID.Bind(Job.Fields.ID)
        colDate.Bind(Job.Fields.CallDate)
        colClient.Bind(Job.Fields.Client.TradingName)
        colStatus.Bind(Job.Fields.Status.Title)
        colType.Bind(Job.Fields.Category.Title)
        colAddress.Bind(Job.Fields.Client.Address)
        colSuburb.Bind(Job.Fields.Client.Suburb)
        colConfirmed.Bind(Job.Fields.Confirmed)
        colPhone.Bind(Job.Fields.ClientPhone)
        colDealer.Bind(Job.Fields.Dealer.Code)
        colCurrentETA.Bind(Job.Fields.CurrentETA)
        colCurrentETAComment.Bind(Job.Fields.LoggedBy)
        colRequiredBy.Bind(Job.Fields.RequiredBy)
        colSLA.Bind(Job.Fields.SLA.Title)
        colTechnician.Bind(Job.Fields.TechnicianAssigned.Fullname)
    End Sub

    Public Overrides Function GetCriteria() As xResult(Of CriteriaOperator)
        Dim Criteria As CriteriaOperator = Nothing
        ' Criteria starts as Nothing and each filter's condition is folded in through AddWith. The
        ' Nothing check below depends on the result still being Nothing when no filter adds a
        ' condition.
        Criteria = Criteria.AddWith(filterDate.GetCriteria())
        Criteria = Criteria.AddWith(filterStatus.GetCriteria(Job.Fields.Status.ID))
        Criteria = Criteria.AddWith(filterDealer.GetCriteria(Job.Fields.Dealer.ID))
        Criteria = Criteria.AddWith(filterDetail.GetCriteria())
        Criteria = Criteria.AddWith(filterType.GetCriteria(Job.Fields.Category.ID))

        If (Criteria Is Nothing) Then
            ' Answering Yes returns the Nothing criteria, converted to xResult, and lets the
            ' unfiltered load go ahead. Answering No returns a new xResult instead of that
            ' criteria.
            If (XtraMessageBox.Show("You are about to load all records without any pre-filter, depending on the amount of records this can take a large amount of time" + Environment.NewLine + Environment.NewLine + "Are you sure you wish to continue?", "No Pre-Filter", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes) Then Return Criteria
            Return New xResult(Of CriteriaOperator)
        End If

        Return Criteria
    End Function

    Public Overrides Sub FormLoading()
        MyBase.FormLoading()
        ' OnPopupMenuShowing reads Confirmed straight from each row record to choose between the
        ' Confirm and Unconfirm items, so the field is listed as required.
        RequiredFields.Add(Job.Fields.Confirmed)

        rluTechnician = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        ' The OK button is placed on the left side of the editor, labelled to save the technician
        ' change.
        rluTechnician.Buttons.Add(New EditorButton(ButtonPredefines.OK, "Save Changes") With {.IsLeft = True})

        rbtnLoggedBy = New DevExpress.XtraEditors.Repository.RepositoryItemMemoExEdit()
        rbtnLoggedBy.TextEditStyle = TextEditStyles.Standard
        rbtnLoggedBy.ShowIcon = False

        ' Fills the technician lookup with User records through the base class's asynchronous
        ' lookup setup.
        SetupLookupEditAsync(Of User)(rluTechnician)
        rdteDate.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.True
        rdteDate.VistaEditTime = DevExpress.Utils.DefaultBoolean.True
        rdteDate.AllowNullInput = DevExpress.Utils.DefaultBoolean.True
        ' The edit mask is also the display format, so dates show as day, abbreviated month,
        ' two-digit year and 24-hour time. The time part has its own HH:mm mask below.
        rdteDate.Mask.EditMask = "dd/MMM/yy HH:mm"
        rdteDate.Mask.MaskType = Mask.MaskType.DateTimeAdvancingCaret
        rdteDate.Mask.UseMaskAsDisplayFormat = True
        rdteDate.VistaTimeProperties.Mask.EditMask = "HH:mm"
        rdteDate.VistaTimeProperties.Mask.MaskType = Mask.MaskType.DateTimeAdvancingCaret
        rdteDate.Buttons.Add(New EditorButton(ButtonPredefines.OK, "Update changes") With {.IsLeft = True})

        ' The date filter can apply to call, current ETA or completed date. It starts on the call
        ' date until saved view info sets another field.
        filterDate.FilterBy.AddRange(New OperandProperty() {Job.Fields.CallDate, Job.Fields.CurrentETA, Job.Fields.CompletedDate})
        filterDate.SetFilterBy(Job.Fields.CallDate)
        filterStatus.LoadData(GetType(JobStatus))
        filterType.LoadData(GetType(JobCategory))

        With filterDetail
            ' The first three detail filters match through a child collection (Materials,
            ' WorkItems, Actions) using Contains: two with a selector over Part or User, one with
            ' free text. The last three use the overload that takes only a label and a direct
            ' field.
            .AddFilter("Has Material", Material.Fields.Part.Code, BelnorexFilterDetail.FieldFilter.ValueTypeEnum.Selector, BelnorexFilterDetail.FieldFilter.CriteriaOperatorTypeEnum.Contains, GetType(Part), Job.Fields.Materials)
            .AddFilter("Work Note Contains", JobItem.Fields.Note, BelnorexFilterDetail.FieldFilter.ValueTypeEnum.Text, BelnorexFilterDetail.FieldFilter.CriteriaOperatorTypeEnum.Contains, , Job.Fields.WorkItems)
            .AddFilter("Action By", Data.Objects.Action.Fields.Technician.ID, BelnorexFilterDetail.FieldFilter.ValueTypeEnum.Selector, BelnorexFilterDetail.FieldFilter.CriteriaOperatorTypeEnum.Contains, GetType(User), Job.Fields.Actions)
            .AddFilter("Client Reference", Job.Fields.ClientReference)
            .AddFilter("Vendor Reference", Job.Fields.VendorReference)
            .AddFilter("Bill To Name", Job.Fields.BillTo.TradingName)
        End With
    End Sub

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        'add toolbar buttons
        AddMainButton(btnNewJob)
        AddToolbarButton(btnNewJob)
        ' The New Job button is tied to Job modify access for the current Session.
        btnNewJob.SetSecurity([Structure].Job.Access.Modify, Session)
        btnNewJob.Show("New Job")

        ' New Job first asks for a client. Only an OK result opens a Job detail form, passing the
        ' selected client ID through an ActionNewWithClient action. A cancelled dialog does
        ' nothing.
        AddHandler btnNewJob.ItemClick, Sub(s, e)
                                            Using form = New frmSelectClient()
                                                If form.ShowDialog() = Windows.Forms.DialogResult.OK Then
                                                    DefaultFormHandler.Handler.OpenDetailForm(Of Job)(New FormActionCollection(New BaseAction() {New ActionNewWithClient(form.SelectedClientID)}))
                                                End If
                                            End Using
                                        End Sub
    End Sub

    Protected Overrides Sub OnPopupMenuShowing(Senders As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs)
        MyBase.OnPopupMenuShowing(Senders, e)
        ' Menus on headers or empty space keep only the base class's items. The job items need a
        ' row record.
        If Not e.HitInfo.InDataRow Then Return
        Dim row = CType(GridView.GetRow(e.HitInfo.RowHandle), DevExpress.Xpo.ViewRecord)
        ' Every item stores the row's job ID in Tag, which is how each handler below knows which
        ' job to act on.
        Dim id = row(Job.Fields.ID)
        ' The Confirmed value from the row record is used directly as the condition, so exactly
        ' one of Confirm or Unconfirm is offered.
        If row(Job.Fields.Confirmed) Then
            e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Unconfirm Job", AddressOf Job_Unconfirm) With {.Tag = id})
        Else
            e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Confirm Job", AddressOf Job_Confirm) With {.Tag = id})
        End If
        e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Create Appointment", AddressOf Job_CreateAppointment) With {.Tag = id})
        e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("View Notes", AddressOf Job_ViewNotes) With {.Tag = id})
    End Sub

    Private Sub Job_Unconfirm(sender As Object, e As EventArgs)
        Dim menu = CType(sender, DevExpress.Utils.Menu.DXMenuItem)

        If XtraMessageBox.Show("Are you sure you wish to unconfirm this job?", "Unconfirm Job " & menu.Tag, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
            Using New xUtils.WaitHelper
                ' Loads the job by its key into the form's Session and clears all three
                ' confirmation fields. It then commits and reloads the grid so the Confirmed
                ' column and the next context menu reflect the change.
                Dim Job = Session.GetObjectByKey(Of Job)(menu.Tag)
                Job.ConfirmedBy = Nothing
                Job.ConfirmedOn = Nothing
                Job.ConfirmedWith = ""
                Session.CommitChanges()
                LoadData()
            End Using
        End If
    End Sub

    Private Sub Job_Confirm(sender As Object, e As EventArgs)
        Dim menu = CType(sender, DevExpress.Utils.Menu.DXMenuItem)
        ' An empty answer leaves the job untouched, so a confirmation always records who or how.
        Dim ConfirmedWith = DevExpress.XtraEditors.XtraInputBox.Show(Me, "Please enter who/how the Job was confirmed", "Confirm Job " & menu.Tag, "")
        If Not String.IsNullOrEmpty(ConfirmedWith) Then
            Using New xUtils.WaitHelper
                Dim Job = Session.GetObjectByKey(Of Job)(menu.Tag)
                Job.ConfirmedBy = Session.GetCurrentUser()
                ' The confirmation time comes from the server's date rather than the local clock.
                Job.ConfirmedOn = Communication.CommunicationModule.CurrentBmsClient.GetServerDate
                Job.ConfirmedWith = ConfirmedWith
                Session.CommitChanges()
                LoadData()
            End Using
        End If
    End Sub

    Private Sub Job_CreateAppointment(sender As Object, e As EventArgs)
        Dim Email = ""
        Using New xUtils.WaitHelper
            Dim menu = CType(sender, DevExpress.Utils.Menu.DXMenuItem)
            ' The wait indicator covers only creating the appointment, not the question that
            ' follows. An empty result skips the prompt to open it.
            Email = xUtils.AppointmentHelper.CreateJobAppointment(Session.GetObjectByKey(Of Job)(menu.Tag))
        End Using

        If Not String.IsNullOrEmpty(Email) Then
            If (XtraMessageBox.Show("Would you like to open this appointment now?", "Open New Appointment", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes) Then
                xUtils.AppointmentHelper.OpenItem(Email)
            End If
        End If
    End Sub

    Private Sub Job_ViewNotes(sender As Object, e As EventArgs)
        Dim noteviewer As BelnorexItemNoteViewer
        Dim Panel As DockPanel

        Using New xUtils.WaitHelper
            Dim menu = CType(sender, DevExpress.Utils.Menu.DXMenuItem)
            ' The tag identifies one job's panel. For job 42 it is "Job|42", so choosing View
            ' Notes again for that job shows the existing panel instead of adding a second one.
            Dim panelName = "Job|" & menu.Tag

            'check if dock manager has been setup yet?
            If BarManagerBase.DockManager Is Nothing Then
                ' The dock manager is created the first time any notes panel is requested.
                BarManagerBase.DockManager = New DockManager(Me)
            End If

            Panel = Nothing
            For Each openPanel As DockPanel In BarManagerBase.DockManager.Panels
                If openPanel.Tag IsNot Nothing AndAlso openPanel.Tag = panelName Then
                    Panel = openPanel
                    Exit For
                End If
            Next

            If Panel Is Nothing Then
                Panel = BarManagerBase.DockManager.AddPanel(DockingStyle.Float)

                ' Before any notes panel has existed, the shared geometry defaults to a floating
                ' 600 by 400 panel.
                If Not LastNoteViewerInit Then
                    LastNoteViewerDockStyle = DockingStyle.Float
                    LastNoteViewerFloatSize = New Size(600, 400)
                    LastNoteViewerSize = New Size(600, 400)

                    'calculate the location so that the note viewer will be placed at the bottom right of the form
                    Dim BaseLocation As Point = Me.PointToScreen(Me.Location)
                    ' With BaseLocation at (100, 50) and a form of 1000 by 700, the panel goes to
                    ' (100+1000-600+10, 50+700-400+10) = (510, 360).
                    LastNoteViewerLocation = New Point(BaseLocation.X + Me.Size.Width - LastNoteViewerFloatSize.Width + 10, BaseLocation.Y + Me.Size.Height - LastNoteViewerFloatSize.Height + 10)

                    LastNoteViewerDockStyle = DockingStyle.Float
                    LastNoteViewerInit = True
                End If

                ' New panels open with the geometry last recorded when a notes panel closed, so
                ' they reappear where the user left the previous one.
                Panel.FloatSize = LastNoteViewerFloatSize
                Panel.FloatLocation = LastNoteViewerLocation
                Panel.Dock = LastNoteViewerDockStyle
                Panel.Size = LastNoteViewerSize
                Panel.Tag = panelName

                noteviewer = New BelnorexItemNoteViewer
                Panel.ControlContainer.Controls.Add(noteviewer)
                noteviewer.Dock = DockStyle.Fill
                ' The viewer fills the panel and loads the notes of the job whose ID is held in
                ' the menu Tag.
                noteviewer.LoadData(Of Job)(CInt(menu.Tag))
                Panel.Text = "Job # " & menu.Tag & " Notes"

                ' Closing from inside the viewer also removes the panel from the dock manager. The
                ' tag search above will then not find it, and the next request builds a fresh
                ' panel.
                AddHandler noteviewer.CloseViewer, Sub(closeSender As Object, closeArgs As EventArgs)
                                                       Panel.Close()
                                                       BarManagerBase.DockManager.RemovePanel(Panel)
                                                   End Sub
                ' Geometry is recorded before the save prompt, so it is kept even if the user
                ' cancels the close. With unsaved notes, Yes saves then closes, No closes without
                ' saving, and Cancel keeps the panel open.
                AddHandler Panel.ClosingPanel, Sub(closeSender As Object, closeArgs As DockPanelCancelEventArgs)
                                                   LastNoteViewerLocation = Panel.FloatLocation
                                                   LastNoteViewerFloatSize = Panel.FloatSize
                                                   LastNoteViewerSize = Panel.Size
                                                   LastNoteViewerDockStyle = Panel.Dock

                                                   If (noteviewer.InTransaction) Then
                                                       Dim ok As DialogResult = XtraMessageBox.Show("Do you wish to save notes for " & Panel.Text & " before closing?", "Save Changes?", Windows.Forms.MessageBoxButtons.YesNoCancel)
                                                       If ok = DialogResult.Yes Then
                                                           noteviewer.Save()
                                                       ElseIf ok = DialogResult.Cancel Then
                                                           closeArgs.Cancel = True
                                                       End If
                                                   End If
                                               End Sub
            End If

            ' Runs for both a newly built panel and one found by its tag, bringing an existing
            ' panel back into view.
            Panel.Show()
        End Using
    End Sub

    Protected Overrides Function GetMonitorViewInfo() As GridViewCustomisationInfo
        ' Dealer selections come from checked IDs, while status and type use selected IDs.
        ' DateFilterBy is stored as a property name, or Nothing when no date field is chosen.
        Return New JobMonitorViewInfo(GridView) With {.DateFilterEnabled = lgFilterDate.Expanded,
            .DateFilterType = filterDate.CurrentDateFilterType,
            .DateFilterBy = If(filterDate.CurrentFilterBy Is Nothing, Nothing, filterDate.CurrentFilterBy.PropertyName),
            .StatusFilterEnabled = lgFilterStatus.Expanded,
            .StatusFilterSelectedIds = filterStatus.GetSelectedIds().ToArray(),
            .TypeFilterEnabled = lgFilterType.Expanded,
            .TypeFilterSelectedIds = filterType.GetSelectedIds().ToArray(),
            .DealerFilterEnabled = lgFilterDealer.Expanded,
            .DealerFilterSelectedIds = filterDealer.GetCheckedIds().ToArray()}
    End Function

    Protected Overrides Sub SetMonitorViewInfo(info As GridViewCustomisationInfo)
        MyBase.SetMonitorViewInfo(info)

        ' The cast assumes the saved info was produced by GetMonitorViewInfo above. Other info
        ' types fail here.
        Dim job As JobMonitorViewInfo = CType(info, JobMonitorViewInfo)
        lgFilterDate.Expanded = job.DateFilterEnabled
        ' The stored property name is turned back into an OperandProperty before the date filter
        ' type is applied.
        filterDate.SetFilterBy(New OperandProperty(job.DateFilterBy))
        filterDate.SetDateFilter(job.DateFilterType)

        lgFilterDealer.Expanded = job.DealerFilterEnabled
        filterDealer.SetCheckedItems(New List(Of Integer)(job.DealerFilterSelectedIds))

        lgFilterStatus.Expanded = job.StatusFilterEnabled
        filterStatus.SetSelectedItems(New List(Of Integer)(job.StatusFilterSelectedIds))

        lgFilterType.Expanded = job.TypeFilterEnabled
        filterType.SetSelectedItems(New List(Of Integer)(job.TypeFilterSelectedIds))
    End Sub

    Private btnNewJob As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)
    Private rluTechnician As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Private rbtnLoggedBy As DevExpress.XtraEditors.Repository.RepositoryItemMemoExEdit
    ''' <summary>
    ''' Shared by every notes panel this form opens. It is set once the default geometry below has
    ''' been calculated, and the four fields that follow are updated each time a panel closes.
    ''' </summary>
    Private LastNoteViewerInit As Boolean = False
    Private LastNoteViewerLocation As Point
    Private LastNoteViewerFloatSize As Size
    Private LastNoteViewerSize As Size
    Private LastNoteViewerDockStyle As DockingStyle
End Class
