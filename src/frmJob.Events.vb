' Event handlers for the job detail form. When a job is loaded, the form makes sure the job has a
' client, either from the action that opened the form or from a selection dialog, and copies that
' client's two contacts onto the job. It then binds the lookups, grids and dock panels to the
' job's collections. Later property changes on the job refresh the master-job, confirmation and
' title displays. Toolbar buttons added on load confirm or unconfirm the job, copy its summary, or
' create an appointment, and the client and bill-to selectors write back to the job only when the
' chosen client differs.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.Xpo
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports System.Threading
Imports Belnorex.Actions
Imports Belnorex.Extensions
Imports Belnorex.Core

Partial Public Class frmJob
    Inherits xUi.BaseDetailForm

    ''' <summary>
    ''' Runs on every ItemChanged and returns at once when there is no job or the form is in the
    ''' designer.
    ''' </summary>
    Protected Sub OnDetailItemChanged() Handles Me.ItemChanged
        If Job Is Nothing OrElse DesignMode Then Return

        ' Only a job with no client is initialised here, so the contact fields below are copied
        ' once when the job is set up and are not refreshed for a job that already has a client.
        If Job.Client Is Nothing Then
            If OpenActions.Exists(Of ActionNewWithClient) Then
                Dim key As Object = OpenActions.Get(Of ActionNewWithClient).Data
                ' The opening action's data is used as the client key and loaded through the
                ' form's own session, so the client belongs to the same unit of work as the job.
                Job.Client = Session.GetObjectByKey(Of Data.Objects.Entity)(key)
            Else
                Using fc As New frmSelectClient(Session)
                    If fc.ShowDialog = DialogResult.OK Then
                        ' If loading the chosen client fails, the error is reported and Client
                        ' stays Nothing, so the check below closes the form.
                        Try
                            Dim ent As Data.Objects.Entity = Session.GetObjectByKey(Of Data.Objects.Entity)(fc.SelectedClientID)
                            Job.Client = ent
                        Catch ex As Exception
                            ExceptionOccurred(Me, New ThreadExceptionEventArgs(ex))
                        End Try
                    End If
                End Using
            End If
            ' Client can still be Nothing here if the dialog was cancelled or the load failed.
            If Job.Client Is Nothing Then

                XtraMessageBox.Show("Error: No client assigned to job, please contact your system administrator", "New Job Creation failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Set before Close so that closing this half-initialised job ignores its changes.
                IgnoreChangesOnClose = True
                Close()
                ' Returning here is required, because the bindings below dereference Job.Client,
                ' for example Job.Client.ID in the master-job filter.
                Return
            End If

            ' Contacts 1 and 2 are copied as values onto the job, so later edits on the client do
            ' not change a job that is already set up.
            Job.ClientContact = Job.Client.Contact1DisplayName
            Job.ClientPhone = Job.Client.Contact1Phone
            Job.ClientAltPhone = Job.Client.Contact1AltPhone
            Job.ClientEmail = Job.Client.Contact1Email
            Job.ClientFax = Job.Client.Contact1Fax

            Job.Client2Contact = Job.Client.Contact2DisplayName
            Job.Client2Phone = Job.Client.Contact2Phone
            Job.Client2AltPhone = Job.Client.Contact2AltPhone
            Job.Client2Fax = Job.Client.Contact2Fax
            Job.Client2Email = Job.Client.Contact2Email

            ' The bill-to party defaults to the client and can be changed later through bmsBillTo.
            Job.BillTo = Job.Client

        End If

        ' Both selectors get the form's session so that any client they pick is loaded in the
        ' job's session.
        bmsClient.Client = Job.Client
        bmsClient.Session = Session

        bmsBillTo.Client = Job.BillTo
        bmsBillTo.Session = Session


        ' The master-job lookup lists only jobs of the same client, so a master can be chosen only
        ' from that client's jobs.
        SetupLookupEditAsync(Of Data.Objects.Job)(luMasterJob, Data.Objects.Job.Fields.Client.ID = Job.Client.ID, False, True, False)
        GridAttachment1.DetailItem = Job

        GridMaterial1.Collection = Job.Materials
        UpdateRelatedJobs()

        BelnorexGridExpense1.Collection = Job.Expenses

        UpdateMasterJobDisplay()
        UpdateConfirmedDisplay()

        ' A job linked to a sale shows the sale's materials, notes and attachments in an
        ' auto-hidden bottom panel titled with the sale ID, for example "Related Sale #42" for
        ' sale 42.
        If Not Job.Sale Is Nothing Then
            DockPanel1.Dock = DockingStyle.Bottom
            DockPanel1.Visibility = DockVisibility.AutoHide
            DockPanel1.Text = "Related Sale #" & Job.Sale.ID

            grdSaleMaterials.Collection = Job.Sale.Materials
            grdSaleNotes.Collection = Job.Sale.Notes
            grdSaleAttachment.DetailItem = Job.Sale
        Else
            DockPanel1.Visibility = DockVisibility.Hidden
        End If

        grdJobNotes.Collection = Job.Notes

        BelnorexGridAction1.Collection = Job.Actions

        grdWorkItem.DataSource = Job.WorkItems

        ' When the form was opened to view a specific note and the action data is numeric, the
        ' notes grid scrolls to that note.
        If OpenActions.Exists(Of ActionView) AndAlso OpenActions.Get(Of ActionView).ItemType = ActionView.ItemTypeEnum.Note AndAlso Not OpenActions.Get(Of ActionView).Data Is Nothing Then
            If IsNumeric(OpenActions.Get(Of ActionView).Data) Then
                grdJobNotes.MakeNoteVisible(OpenActions.Get(Of ActionView).Data)
            End If
        End If

        ' The client's alert note pops up automatically only for new jobs. For existing jobs it is
        ' shown on demand through the account button.
        If Job.IsNew Then
            ShowClientAlertNote()
        End If

    End Sub

    Protected Overrides Sub SetupLookups()

        SetupLookupEditAsync(Of Data.Objects.JobCategory)(luCategory, Nothing, False, False, False)

        SetupLookupEditAsync(Of Data.Objects.JobSLA)(luSLA, Nothing, False, False, False)

        ' The technician lookup is filtered to users flagged as technicians.
        SetupLookupEditAsync(Of Data.Objects.User)(luTechAssigned, Data.Objects.User.Fields.IsTechnician = True, False, False, False)
        SetupLookupEditAsync(Of Data.Objects.Vendor)(luVendor, Nothing, False, True, False)


        SetupLookupEditAsync(Of Data.Objects.Dealer)(luDealer, Nothing, False, False, False)
        SetupLookupEditAsync(Of Data.Objects.Dealer)(luBillFromDealer, Nothing, False, False, False)

        colWorkItemBy.Bind(Data.Objects.JobItem.Fields.CreatedBy.Initials)
        colWorkItemDate.Bind(Data.Objects.JobItem.Fields.CreatedOn)
        colWorkItemNote.Bind(Data.Objects.JobItem.Fields.Note)

        ' This builds a two-level status tree in one dictionary. Categories are keyed by the
        ' negated category ID so they cannot collide with the positive status IDs. A status with
        ' category 3 and ID 7 adds node -3 (parent 0), once only thanks to ContainsKey, and node 7
        ' with parent -3. A status with no category gets parent 0. A repeated status ID would make
        ' Add throw.
        Dim dic As New Dictionary(Of Integer, xUi.TreeStatusInfo)
        tluStatus.Properties.ImageCollapsed = Resources.Images.ArrowLeft16
        tluStatus.Properties.ImageExpanded = Resources.Images.ArrowDown16
        tluStatus.Properties.ImageChild = Resources.Images.Status16

        For Each status As Data.Objects.JobStatus In Session.GetCollection(Of Data.Objects.JobStatus)(Nothing, False, Nothing, False, False)
            Dim offset As Integer = 0
            If Not status.Category Is Nothing Then offset = status.Category.ID
            If Not status.Category Is Nothing AndAlso Not dic.ContainsKey(-offset) Then
                dic.Add(-offset, New xUi.TreeStatusInfo(-offset, status.Category.Title, status.Category.Title, status.Category.Order, 0, False))
            End If
            dic.Add(status.ID, New xUi.TreeStatusInfo(status.ID, status.Title, status.DisplayName, status.Order, -offset, False))
        Next
        ' The tree lookup receives a separate list of the dictionary's values.
        tluStatus.Properties.DataSource = New List(Of ITreeListItem)(dic.Values.ToList)

    End Sub

    ''' <summary>
    ''' The job's client is assigned only when the selector holds a different object, which avoids a
    ''' redundant property change. The client-owned grids are then rebound to the new client.
    ''' </summary>
    Private Sub bmsClient_ClientChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bmsClient.ClientChanged

        If Job.Client IsNot bmsClient.Client Then
            Job.Client = bmsClient.Client
        End If

        BelnorexGridAsset1.Collection = Job.Client.Assets
        BelnorexGridClientRemoteAccess1.Collection = Job.Client.RemoteAccess

        BelnorexGridClientSiteNote1.Collection = Job.Client.SiteNotes

        grdClientNotes.Collection = Job.Client.Notes

    End Sub

    Private Sub btneAccount_ButtonClick(ByVal sender As Object, ByVal e As ButtonPressedEventArgs) Handles btneAccount.ButtonClick
        ShowClientAlertNote()
    End Sub

    Private Sub btneAccount_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btneAccount.EditValueChanged
        ' Returns early when there is no job, no client or no account status.
        If Job Is Nothing OrElse Job.Client Is Nothing OrElse Job.Client.AccountStatus Is Nothing Then Return
        ' Colours are compared by ARGB value, and a transparent status colour leaves the button's
        ' current colour unchanged.
        If Job.Client.AccountStatus.BackColor.ToArgb() <> Color.Transparent.ToArgb Then
            btneAccount.BackColor = Job.Client.AccountStatus.BackColor
        End If
        If Job.Client.AccountStatus.ForeColor.ToArgb() <> Color.Transparent.ToArgb Then
            btneAccount.ForeColor = Job.Client.AccountStatus.ForeColor
        End If
    End Sub

    Private Sub btnUnconfirm_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnUnconfirm.ItemClick
        ' Of Yes, No and Cancel, only Yes clears the confirmation; this clears the same three
        ' fields as UnconfirmJob.
        If XtraMessageBox.Show("Are you sure you wish to unconfirm this job?", "Unconfirm job", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = DialogResult.Yes Then
            Job.ConfirmedWith = ""
            Job.ConfirmedOn = Nothing
            Job.ConfirmedBy = Nothing
        End If

    End Sub

    Private Sub ButtonEdit1_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        If e.Button.Index = 0 Then

        End If

    End Sub

    ''' <summary>
    ''' The menu item's Tag holds the grid row handle stored by grdvWorkItem_PopupMenuShowing. That
    ''' row's object is deleted only after the user answers Yes.
    ''' </summary>
    Private Sub DeleteRow_ItemClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim item As DXMenuItem = TryCast(sender, DXMenuItem)
        If Not item Is Nothing AndAlso (Not item.Tag Is Nothing And IsNumeric(item.Tag)) Then
            If XtraMessageBox.Show("Are you sure you wish to delete?", "Delete Item", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = DialogResult.Yes Then
                CType(grdvWorkItem.GetRow(item.Tag), Data.Objects.BaseObject).Delete(False)
            End If
        End If
    End Sub

    Private Sub frmJob_ItemCreated() Handles Me.ItemCreated

    End Sub

    ''' <summary>
    ''' Routes job property changes to the display that depends on them. A client change updates the
    ''' form title.
    ''' </summary>
    Private Sub frmJob_ItemPropertyChanged(ByVal sender As Object, ByVal e As ObjectChangeEventArgs) Handles Me.ItemPropertyChanged
        If Data.Objects.Job.Fields.MasterJob.[Is](e.PropertyName) Or Data.Objects.Job.Fields.IsMasterJob.[Is](e.PropertyName) Then
            UpdateMasterJobDisplay()
        ElseIf Data.Objects.Job.Fields.ConfirmedBy.[Is](e.PropertyName) Then
            UpdateConfirmedDisplay()
        ElseIf Data.Objects.Job.Fields.Client.[Is](e.PropertyName) Then
            UpdateTitle()
        End If
    End Sub

    Private Sub frmJob_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The buttons are created or added at runtime, so their click handlers are attached here
        ' with AddHandler rather than with Handles.
        btnJobSchedule = AddToolbarButton(Of DevExpress.XtraBars.BarButtonItem)(Nothing, Nothing)
        btnJobSchedule.Show("Create Outlook Appointment", Resources.Images.Calendar16)
        AddHandler btnJobSchedule.ItemClick, AddressOf btnJobSchedule_ItemClick

        AddMainButton(btnClipboardJobDetail)
        btnClipboardJobDetail.Show("Copy Details to Clipboard", Resources.Images.Copy16)
        AddHandler btnClipboardJobDetail.ItemClick, AddressOf btnClipboardJobDetail_ItemClick

        AddMainButton(btnConfirmJob)
        btnConfirmJob.Show("Confirm Job")
        AddHandler btnConfirmJob.ItemClick, AddressOf btnConfirmJob_ItemClick

        ' A note-view action opens the Notes tab, other view actions leave the current tab as it
        ' is, and with no view action the General tab is selected.
        If OpenActions.Exists(Of ActionView) Then
            If OpenActions.Get(Of ActionView).ItemType = ActionView.ItemTypeEnum.Note Then
                tabgroupMain.SelectedTabPage = tabNote
            End If
        Else
            tabgroupMain.SelectedTabPage = tabGeneral
        End If

    End Sub

    Private Sub btnClipboardJobDetail_ItemClick(sender As Object, e As ItemClickEventArgs)
        Try
            My.Computer.Clipboard.SetText(Job.GetSummaryText)
        Catch ex As Exception
            ExceptionOccurred(Me, New ThreadExceptionEventArgs(ex))
        End Try
    End Sub

    Private Sub btnConfirmJob_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        ' One button toggles between the two states. Its caption is kept in step by
        ' UpdateConfirmedDisplay.
        If Job.Confirmed Then
            UnconfirmJob()
            Return
        End If
        ConfirmJob()
    End Sub

    Private Sub btnJobSchedule_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            Dim appoint As String = xUtils.AppointmentHelper.CreateJobAppointment(Job)
            ' A non-empty result identifies the created appointment, and only then is the user
            ' offered to open it.
            If Not String.IsNullOrEmpty(appoint) Then
                If XtraMessageBox.Show("Appointment Created" & Environment.NewLine & Environment.NewLine & "Do you wish to open this appointment now?", "Appointment Created", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    xUtils.AppointmentHelper.OpenItem(appoint)
                End If
            End If
        Catch ex As Exception
            ExceptionOccurred(Me, New ThreadExceptionEventArgs(ex))
        End Try
    End Sub

    Private Sub grdvWorkItem_PopupMenuShowing(ByVal sender As Object, ByVal e As PopupMenuShowingEventArgs) Handles grdvWorkItem.PopupMenuShowing
        If e.MenuType = GridMenuType.Row Then
            ' The Delete entry is added only for a right-click on a real data row, and the row
            ' handle is stored in its Tag for DeleteRow_ItemClick.
            If e.HitInfo.InRow AndAlso grdvWorkItem.IsDataRow(e.HitInfo.RowHandle) Then
                With CType(e.Menu, DXSubMenuItem)
                    Dim bt As DXMenuItem = New DXMenuItem("Delete", New EventHandler(AddressOf DeleteRow_ItemClick), Resources.Images.Remove16)
                    Dim i As Integer = .Items.Add(bt)
                    .Items(i).Tag = e.HitInfo.RowHandle

                End With
            End If
        End If
    End Sub

    Private Sub mnuConfirmed_BeforePopup(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mnuConfirmed.BeforePopup
        ' Suppresses the confirmation menu while nobody has confirmed the job.
        If Job.ConfirmedBy Is Nothing Then e.Cancel = True
    End Sub

    Private Sub ShowClientAlertNote()
        If Not String.IsNullOrEmpty(Job.Client.AlertNote) Then
            XtraMessageBox.Show(Job.Client.AlertNote, "Client Alert Note", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub UnconfirmJob()
        Job.ConfirmedWith = ""
        Job.ConfirmedBy = Nothing
        Job.ConfirmedOn = Nothing
    End Sub

    ''' <summary>
    ''' A confirmation needs a description of how it was made. An empty or cancelled input leaves
    ''' the job unchanged, while a non-empty one stamps the current date and user.
    ''' </summary>
    Private Sub ConfirmJob()
        Dim s As String = XtraInputBox.Show(Me, "How was the job confirmed? (phone, fax, email etc)" & Environment.NewLine & Environment.NewLine & "To confirm job you MUST enter this information", "Confirm Job", "")
        If Not String.IsNullOrEmpty(s) Then
            Job.ConfirmedWith = s
            Job.ConfirmedOn = GetCurrentDate()
            Job.ConfirmedBy = Session.GetCurrentUser()
        End If

    End Sub

    Private Sub txtConfirmedOn_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtConfirmedOn.ButtonClick
        ConfirmJob()
    End Sub

    Private Sub txtContractType_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)

    End Sub

    Private Sub UpdateConfirmedDisplay()
        ' The caption also tells the user what the next click of btnConfirmJob will do.
        btnConfirmJob.Show(If(Job.Confirmed, "Unconfirm Job", "Confirm Job"))

    End Sub

    ''' <summary>
    ''' The master-job field is hidden only for a master job that has no master itself. The
    ''' is-master checkbox is hidden only for a job that is a child of a master. In every other case
    ''' both are shown.
    ''' </summary>
    Private Sub UpdateMasterJobDisplay()
        lciMasterJob.Visibility = If(Job.MasterJob Is Nothing AndAlso Job.IsMasterJob, DevExpress.XtraLayout.Utils.LayoutVisibility.Never, DevExpress.XtraLayout.Utils.LayoutVisibility.Always)
        lciIsMasterJob.Visibility = If(Not Job.IsMasterJob AndAlso Not Job.MasterJob Is Nothing, DevExpress.XtraLayout.Utils.LayoutVisibility.Never, DevExpress.XtraLayout.Utils.LayoutVisibility.Always)
    End Sub

    Private Sub txtSale_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtSale.ButtonClick
        If Not Job.Sale Is Nothing Then xUi.DefaultFormHandler.Handler.OpenDetailForm(Of Data.Objects.Sale)(Job.Sale.ID, Nothing)
    End Sub

    Private Sub grdvRelatedJobs_CustomUnboundColumnData(ByVal sender As Object, ByVal e As CustomColumnDataEventArgs) Handles grdvRelatedJobs.CustomUnboundColumnData
        ' An unbound column: rows whose IsMasterJob value is true show "Master", and every other
        ' row, including one that is not a ViewRecord, shows "Child".
        If e.Column Is colRelation Then
            If e.IsGetData Then
                Dim rec As ViewRecord = TryCast(e.Row, ViewRecord)
                If Not rec Is Nothing AndAlso rec.Item(Data.Objects.Job.Fields.IsMasterJob) Then
                    e.Value = "Master"
                Else
                    e.Value = "Child"
                End If
            End If
        End If
    End Sub

    Private Sub grdvRelatedJobs_RowClick(ByVal sender As Object, e As RowClickEventArgs) Handles grdvRelatedJobs.RowClick
        ' On a double-click the related job is opened, unless the row is the job already shown in
        ' this form.
        If e.Clicks > 1 Then
            Dim rec As ViewRecord = grdvRelatedJobs.GetRow(e.RowHandle)
            If Not rec Is Nothing AndAlso rec.Item(Data.Objects.Job.Fields.ID) <> Job.ID Then
                xUi.DefaultFormHandler.Handler.OpenDetailForm(Of Data.Objects.Job)(rec.Item(Data.Objects.Job.Fields.ID))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closing is cancelled and the panel is auto-hidden at the bottom instead, so it stays
    ''' available to reopen.
    ''' </summary>
    Private Sub DockPanel1_ClosingPanel(ByVal sender As Object, ByVal e As DockPanelCancelEventArgs) Handles DockPanel1.ClosingPanel
        DockPanel1.Dock = DockingStyle.Bottom
        DockPanel1.Visibility = DockVisibility.AutoHide
        DockPanel1.HideImmediately()
        e.Cancel = True
    End Sub

    Private Sub DockPanel2_ClosingPanel(ByVal sender As Object, ByVal e As DockPanelCancelEventArgs) Handles DockPanel2.ClosingPanel
        DockPanel2.Dock = DockingStyle.Bottom
        DockPanel2.Visibility = DockVisibility.AutoHide
        DockPanel2.HideImmediately()
        e.Cancel = True
    End Sub

    Private Sub bmsBillTo_ClientChanged(ByVal sender As Object, ByVal e As EventArgs) Handles bmsBillTo.ClientChanged
        ' As with the client selector, BillTo is written only when the selected client differs.
        If (Job.BillTo IsNot bmsBillTo.Client) Then
            Job.BillTo = bmsBillTo.Client
        End If

    End Sub

End Class
