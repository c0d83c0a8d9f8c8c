' Lists announcements in a grid and shows the focused one's content, recipients, sender, date and
' attachments in a detail panel, while tracking which announcements the current user has read.
' Focusing a row shows a busy overlay, loads the announcement on a background task through a
' separate cached session, then hands it to the UI thread through the ShownAnnouncement setter,
' which fills the detail controls and schedules a delayed mark-as-read. Read state lives in a
' collection of AnnouncementRead records. That collection is loaded on a background task into
' newReadRecords and then swapped into ReadRecords on the UI thread. Row bolding, the read/unread
' buttons, the context menu and Mark all as read all consult that collection. FormLoading starts
' that first load, and until the swap IsRowRead reports every row as unread.
Imports Belnorex.Extensions
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions.ExtensionModule
Imports DevExpress.Xpo
Imports Belnorex.xUtils

Public Class frmAnnouncementMonitor
    Inherits xUi.BaseMonitor

    ''' <summary>
    ''' Toolbar button for marking every loaded row as read; it is added, captioned and wired to
    ''' btnReadAll_ItemClick in FormLoading.
    ''' </summary>
    Private btnReadAll As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)

    Public Overrides Function MonitorType() As Type
        Return GetType(Announcement)
    End Function

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' CreatedBy.ID is read straight from the grid rows in OpenRow, although no visible column
        ' shows it.
        Me.RequiredFields.AddRange({Announcement.Fields.CreatedBy.ID, Announcement.Fields.CreatedOn})
        Me.RequiredFields.Add(Announcement.Fields.Category.BackgroundColor)

        Me.RequiredFields.Add(Announcement.Fields.Category.ForegroundColor)
        Me.HeaderColor = Resources.Colors.General.Lighter(40)
        Me.IconSvg = Resources.Images.AnnouncementSvg.AddOverlay(Resources.OverlayTypeEnum.MessageRead, ContentAlignment.BottomRight)
        Me.HeaderTitle = "Announcements"
        ' Only the grid panel shows at first; the ShownAnnouncement setter switches to both panels
        ' once an announcement is displayed.
        Me.splitpnlMain.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
    End Sub
    ''' <summary>
    ''' Opens a row only for users with the ModifyOthers permission or for the row's creator; for
    ''' anyone else the request is silently ignored.
    ''' </summary>
    Protected Overrides Sub OpenRow(ByVal rowHandle As Integer)
        Dim row As ViewRecord = AnnouncementGridView.GetRow(rowHandle)
        If Extensions.DataExtensions.Allowed(Security.SecuritySystem.Structure.Announcement.ModifyOthers, Session.UserId) OrElse (row(Announcement.Fields.CreatedBy.ID) IsNot Nothing AndAlso row(Announcement.Fields.CreatedBy.ID) = Session.UserId) Then
            MyBase.OpenRow(rowHandle)
        End If
    End Sub


    ''' <summary>
    ''' Announcements already loaded by id, all bound to AnnouncementSession; guarded by SyncLock
    ''' Cache because background tasks read and fill it, and emptied when the form is disposed.
    ''' </summary>
    Private Cache As New Dictionary(Of Integer, Announcement)
    Private fAnnouncementSession As Data.BelnorexSession
    Private CacheLock As New System.Threading.SemaphoreSlim(1, 1)
    ''' <summary>
    ''' Created on first use and then shared by every background load, so cached announcements stay
    ''' attached to one live session until the Disposed handler disposes it.
    ''' </summary>
    Private ReadOnly Property AnnouncementSession As Data.BelnorexSession
        Get
            If fAnnouncementSession Is Nothing Then
                fAnnouncementSession = Data.DataModule.CreateSession("AnnouncementSession")
            End If
            Return fAnnouncementSession
        End Get
    End Property
    ''' <summary>
    ''' Hand-off slot between the background load and the UI-thread callback that assigns
    ''' ShownAnnouncement; that callback clears it after the assignment.
    ''' </summary>
    Private newAnnouncement As Announcement
    ''' <summary>
    ''' Runs on a thread-pool task started by ShowFocusedAnnouncement; the whole lookup-and-hand-off
    ''' happens under the Cache lock, so concurrent loads for different rows are serialised.
    ''' </summary>
    Private Sub ShowAnnouncementTask(ByVal id As Integer)
        SyncLock Cache
            If Cache.ContainsKey(id) Then
                newAnnouncement = Cache(id)
            End If
            If newAnnouncement Is Nothing Then
                Dim fromDb As Announcement = AnnouncementSession.GetObjectByKey(Of Announcement)(id)
                ' The id no longer exists: the overlays are cleared, but the detail panel keeps
                ' showing whatever announcement was there before.
                If fromDb Is Nothing Then
                    Me.UIThreadInvoke(
                        Sub()
                            RichEditControl1.HideBusyOverlay()
                            Me.HideBusyOverlay()
                        End Sub)
                    Exit Sub
                End If
                ' Content is read here, still on the background task, before the object is cached;
                ' the value itself is discarded.
                Dim ensure As String = fromDb.Content
                Cache.Add(id, fromDb)
                newAnnouncement = fromDb
            End If
            ' The setter touches controls, so it must run on the UI thread.
            Me.UIThreadInvoke(
                Sub()
                    ShownAnnouncement = newAnnouncement
                    newAnnouncement = Nothing
                End Sub)
        End SyncLock
    End Sub

    Protected Overrides Sub SetupDefaultView()
        ' Important and category columns are narrow, icon-only columns; their cells are painted in
        ' AnnouncementGridView_CustomDrawCell rather than shown as text.
        Dim IsImportantColumn As DevExpress.XtraGrid.Columns.GridColumn = GridCustomisation.AddColumn(Announcement.Fields.IsImportant)
        Dim CategoryIdColumn As DevExpress.XtraGrid.Columns.GridColumn = GridCustomisation.AddColumn(Announcement.Fields.Category.Id)
        GridCustomisation.AddColumn(Announcement.Fields.Title)
        GridCustomisation.AddColumn(Announcement.Fields.Category.Title)

        GridCustomisation.AddColumn(Announcement.Fields.AnnouncedBy.Fullname)
        ' Newest announcements are listed first, through a descending sort on AnnouncedOn.
        GridCustomisation.AddColumn(Announcement.Fields.AnnouncedOn, DevExpress.Data.ColumnSortOrder.Descending, 1)

        IsImportantColumn.Caption = "!"
        IsImportantColumn.ToolTip = "Is Important"
        IsImportantColumn.Width = 24
        IsImportantColumn.OptionsColumn.AllowShowHide = False
        IsImportantColumn.OptionsColumn.AllowMove = False
        IsImportantColumn.OptionsColumn.AllowShowHide = False

        CategoryIdColumn.Width = 24
        CategoryIdColumn.Caption = " "
        CategoryIdColumn.ToolTip = "Category"
        CategoryIdColumn.OptionsColumn.AllowSize = False
        CategoryIdColumn.OptionsColumn.AllowMove = False
        CategoryIdColumn.OptionsColumn.AllowShowHide = False

        ' The Title column absorbs whatever width is left after the fixed 24-pixel icon columns.
        Me.AnnouncementGridView.AutoFillColumn = Me.AnnouncementGridView.Columns(Announcement.Fields.Title.PropertyName)
        AnnouncementGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFullFocus
    End Sub
    ''' <summary>
    ''' Linear scan of the current user's loaded read records; true when at least one record matches
    ''' the id.
    ''' </summary>
    Private Function IsRead(ByVal Id As Integer) As Boolean
        Return ReadRecords.Where(Function(item) item.AnnouncementId = Id).Count > 0
    End Function
    ''' <summary>
    ''' Does nothing until both the read collection and the grid exist. Marking as read adds a
    ''' record only when none exists, so repeated calls never duplicate. Marking as unread deletes
    ''' the first match. Either change refreshes the grid so RowCellStyle re-evaluates the bold
    ''' font.
    ''' </summary>
    Private Sub SetRead(ByVal AnnouncementId As Integer, ByVal IsRead As Boolean)
        If Me.ReadRecords IsNot Nothing AndAlso Me.GridView IsNot Nothing Then
            Dim myRecord As AnnouncementRead = Nothing
            myRecord = ReadRecords.Where(Function(item) item.AnnouncementId = AnnouncementId).FirstOrDefault
            If IsRead Then
                If myRecord Is Nothing Then
                    ' The new record is created in the collection's own session so it can be added
                    ' to ReadRecords and saved there.
                    myRecord = New AnnouncementRead(ReadRecords.Session)
                    myRecord.AnnouncementId = AnnouncementId
                    myRecord.UserId = Me.AnnouncementSession.UserId
                    ReadRecords.Add(myRecord)
                    myRecord.Save(True, False, False)
                    GridView.RefreshData()
                End If
            Else
                If Not (myRecord Is Nothing) Then
                    myRecord.Delete(True)
                    GridView.RefreshData()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Maps a grid row handle to its announcement id; handles that do not resolve to a ViewRecord
    ''' are ignored.
    ''' </summary>
    Private Sub SetRowRead(ByVal rowHandle As Integer, ByVal IsRead As Boolean)
        Dim row As ViewRecord = TryCast(Me.GridView.GetRow(rowHandle), ViewRecord)
        If row IsNot Nothing Then
            Dim rowId As Integer = row(Announcement.Fields.ID)
            SetRead(rowId, IsRead)
        End If
    End Sub
    ''' <summary>
    ''' Returns false when read records have not been loaded yet or the handle is not a data row, so
    ''' such rows are drawn as unread.
    ''' </summary>
    Private Function IsRowRead(ByVal rowhandle As Integer) As Boolean
        If ReadRecords Is Nothing Then
            Return False
        Else
            Dim row As DevExpress.Xpo.ViewRecord = TryCast(Me.GridView?.GetRow(rowhandle), DevExpress.Xpo.ViewRecord)
            If row Is Nothing Then
                Return False
            Else
                Dim rowId As Integer = row(Announcement.Fields.ID)
                Return IsRead(rowId)
            End If
        End If
    End Function
    Private Sub AnnouncementGridView_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles AnnouncementGridView.FocusedRowChanged
        ' Focus changes fired while the main session is still loading objects are skipped, as are
        ' changes that leave no focused row.
        If Not Me.Session.This.IsObjectsLoading Then
            If Me.AnnouncementGridView.GetFocusedRow Is Nothing Then Exit Sub

            ShowFocusedAnnouncement()
        End If
    End Sub
    Protected Overrides Sub OnAfterLoadData()
        MyBase.OnAfterLoadData()
        If Me.GridView IsNot Nothing Then

            ' An empty result set hides the detail panel again; when rows remain, the last shown
            ' announcement stays visible and is refreshed below.
            If Me.GridView.DataRowCount = 0 Then
                Me.splitpnlMain.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
            End If
            If ShownAnnouncement IsNot Nothing Then
                Me.Session.This.Reload(ShownAnnouncement)  'reload to ensure properties will be updated to reflect the state in the db
                DirectCast(ShownAnnouncement, DevExpress.Xpo.XPBaseObject).Reload()  'reload to forcefully retrieve properties
            End If
        End If
    End Sub
    Private fShownAnnouncement As Announcement
    ''' <summary>
    ''' Every assignment rebuilds the whole detail panel from the new value, which must not be
    ''' Nothing because the setter dereferences it immediately.
    ''' </summary>
    Private Property ShownAnnouncement As Announcement
        Get
            Return fShownAnnouncement
        End Get
        Set(ByVal value As Announcement)
            fShownAnnouncement = value
            UpdateDetails
            RichEditControl1.RtfText = ShownAnnouncement.Content
            ' Recipient names are joined with "; ", so recipients A and B give "A; B"; no
            ' recipients give an empty label.
            Dim recipientlist As String = ""
            For Each recipient As AnnouncementRecipient In ShownAnnouncement.Recipients
                If recipientlist <> "" Then
                    recipientlist += "; "
                End If
                recipientlist += recipient.DisplayName
            Next
            lblTo.Text = recipientlist
            ' Day, abbreviated month and two-digit year, followed by a 12-hour time with an AM/PM
            ' marker.
            lblSentOn.Text = ShownAnnouncement.AnnouncedOn.ToString("dd-MMM-yy hh:mm tt")

            lblFrom.Text = If(ShownAnnouncement.AnnouncedBy IsNot Nothing, ShownAnnouncement.AnnouncedBy.Fullname, "<Unknown>")
            lblTitle.Text = ShownAnnouncement.Title
            Me.splitpnlMain.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Both
            ' Fire-and-forget: the setter returns at once and the read mark follows three seconds
            ' later.
            SetShownAnnouncementAsRead(ShownAnnouncement).DoNotAwait
            RichEditControl1.HideBusyOverlay()
            Me.HideBusyOverlay()
        End Set
    End Property


    ''' <summary>
    ''' Marks the announcement read only if it is still the one shown after a three-second wait, so
    ''' rows the user merely scrolls past stay unread. Because the setter runs on the UI thread, the
    ''' await resumes there, so SetRead touches the grid from that thread.
    ''' </summary>
    Private Async Function SetShownAnnouncementAsRead(ByVal Announcement As Announcement) As Task
        Dim id As Integer = Announcement.ID
        Await Task.Delay(3000)
        Dim compare As Boolean
        Dim fA = ShownAnnouncement
        If fA Is Nothing Then
            compare = False
        Else
            compare = fA.ID = id
        End If
        If compare Then
            SetRead(id, True)
        End If
    End Function
    ''' <summary>
    ''' Applies the ShowDetails toggle to the sender, date and recipient areas. Recipients stay
    ''' hidden for Bcc announcements. It also sets the important icon on the title, the read/unread
    ''' buttons and the attachment tokens for ShownAnnouncement.
    ''' </summary>
    Private Sub UpdateDetails()
        lblFrom.Visible = ShowDetails
        pnlDate.Visible = ShowDetails
        pnlTo.Visible = Not ShownAnnouncement.IsBcc AndAlso ShowDetails
        If ShownAnnouncement.IsImportant Then
            lblTitle.Appearance.Image = Resources.Images.Important16
        Else
            lblTitle.Appearance.Image = Nothing
        End If
        ' The read/unread buttons reflect the focused grid row; only one of the two is visible at
        ' a time.
        Dim IsReaded = Me.IsRowRead(Me.AnnouncementGridView.FocusedRowHandle)
        For Each button As DevExpress.XtraEditors.Controls.EditorButton In Me.TextEdit1.Properties.Buttons
            If button.Tag = "read" Then
                button.Visible = Not (IsReaded)
            ElseIf button.Tag = "unread" Then
                button.Visible = IsReaded
            End If
        Next
        ' Tokens are rebuilt from scratch for each announcement. Each token's value is the
        ' attachment id, which tokenAttachment_MouseDoubleClick uses to load the attachment.
        If ShownAnnouncement.Attachments.Count > 0 Then
            Me.tokenAttachment.Visible = True
            Me.tokenAttachment.Properties.EditMode = DevExpress.XtraEditors.TokenEditMode.Manual
            Me.tokenAttachment.Properties.Tokens.Clear()
            Me.tokenAttachment.Properties.TokenPopulateMode = DevExpress.XtraEditors.TokenEditTokenPopulateMode.NewTokens
            Me.tokenAttachment.Properties.EditValueType = DevExpress.XtraEditors.TokenEditValueType.List
            Dim AttachmentIds As List(Of Integer) = New List(Of Integer)
            For Each attachment As Attachment In ShownAnnouncement.Attachments
                AttachmentIds.Add(attachment.ID)
                Me.tokenAttachment.Properties.Tokens.AddToken(attachment.Name, attachment.ID)
            Next
            Me.tokenAttachment.EditValue = AttachmentIds
        Else
            Me.tokenAttachment.Visible = False
        End If
    End Sub
    Private Sub ShowFocusedAnnouncement()

        ' When the detail panel is already visible, only the editor is covered; otherwise the
        ' whole form is. ShowAnnouncementTask or the ShownAnnouncement setter clears both
        ' overlays.
        If Me.splitpnlMain.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Both Then
            RichEditControl1.ShowBusyOverlay
        Else
            Me.ShowBusyOverlay
        End If
        ' The id is read on the UI thread, before the background task starts, so the task never
        ' touches the grid.
        Dim FocusedAnnouncement As Integer = CType(AnnouncementGridView.GetFocusedRow, ViewRecord)(Announcement.Fields.ID)
        Task.Run(Sub() ShowAnnouncementTask(FocusedAnnouncement))
    End Sub

    ''' <summary>
    ''' Empties the cache, then disposes the announcement session if it was ever created, and
    ''' finally the form's main session.
    ''' </summary>
    Private Sub frmAnnouncementMonitor_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        While Cache.Count <> 0
            Cache.Remove(Cache.Keys(0))
        End While
        If fAnnouncementSession IsNot Nothing Then
            fAnnouncementSession.This.Dispose()
        End If
        Session.This.Dispose
    End Sub

    ''' <summary>
    ''' The New Announcement button is added only for users with the Modify permission. The first
    ''' background load of read records starts here.
    ''' </summary>
    Public Overrides Sub FormLoading()
        MyBase.FormLoading()
        Me.AddToolbarButton(btnReadAll)
        btnReadAll.Show("Mark all as read", Resources.Images.OkAll16)
        AddHandler btnReadAll.ItemClick, AddressOf btnReadAll_ItemClick
        If Extensions.DataExtensions.Allowed(Security.SecuritySystem.Structure.Announcement.Access.Modify, Session.UserId) Then
            Dim btnNew As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem) = Me.AddMainButton(Of DevExpress.XtraBars.BarButtonItem)()
            btnNew.SetSecurity(Security.SecuritySystem.Structure.Announcement.Access.Modify, Session)
            Me.AddToolbarButton(btnNew)
            btnNew.Show("New Announcement")
            btnNew.Item.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
            AddHandler btnNew.ItemClick, Sub(s, a) xUi.DefaultFormHandler.Handler.OpenDetailForm(Of Announcement)()
        End If
        RequiredFields.Add(Announcement.Fields.AnnouncedBy.ID)
        UpdateReadRecords
    End Sub
    ''' <summary>
    ''' Hand-off slot filled by UpdateReadRecordsTask and consumed by the next UpdateReadRecords
    ''' call on the UI thread.
    ''' </summary>
    Private newReadRecords As XPCollection(Of AnnouncementRead)
    Private ReadRecords As XPCollection(Of AnnouncementRead)
    ''' <summary>
    ''' Prevents a second background load from starting while one is already running.
    ''' </summary>
    Private UpdateReadRecordsRunning As Boolean = False
    Private ShowDetails As Boolean = True
    ''' <summary>
    ''' Has two roles. With no pending collection, it starts a background load. When that load calls
    ''' back through UIThreadInvoke, it swaps in the new collection, disposes the old collection
    ''' together with its session, and refreshes the grid.
    ''' </summary>
    Private Sub UpdateReadRecords()
        If newReadRecords Is Nothing Then
            If UpdateReadRecordsRunning = False Then
                Task.Run(AddressOf UpdateReadRecordsTask)
            End If
        Else
            Dim oldxPCollection As XPCollection(Of AnnouncementRead) = Me.ReadRecords
            Me.ReadRecords = newReadRecords
            If oldxPCollection IsNot Nothing Then
                oldxPCollection.Session.Dispose
                oldxPCollection.Dispose
                oldxPCollection = Nothing
            End If
            Me.newReadRecords = Nothing
            Me.AnnouncementGridView.RefreshData
        End If
    End Sub
    ''' <summary>
    ''' Loads the current user's read records on a private session. Reading count makes the
    ''' collection load here rather than later on the UI thread.
    ''' </summary>
    Private Sub UpdateReadRecordsTask()
        UpdateReadRecordsRunning = True
        Dim internalSession As Data.BelnorexSession = Data.DataModule.CreateSession("UpdateReadRecordsTask")
        Dim newsession As Object = internalSession.GetCollection(Of AnnouncementRead)(AnnouncementRead.Fields.UserId = internalSession.UserId)
        Dim newcount As Object = newsession.count
        newReadRecords = newsession
        Me.UIThreadInvoke(AddressOf UpdateReadRecords)
        UpdateReadRecordsRunning = False
    End Sub

    ''' <summary>
    ''' BeginSort/EndSort wrap the loop so the grid does not re-sort after each change. Only rows
    ''' not yet read get a new record. The main form's announcement count is updated afterwards.
    ''' </summary>
    Private Sub btnReadAll_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Me.AnnouncementGridView.BeginSort
        For i As Integer = 0 To (Me.CurrentData.Count - 1)
            Dim row As ViewRecord = Me.CurrentData(i)
            If Not Me.IsRead(CType(row(Announcement.Fields.ID), Integer)) Then
                Me.SetRead(CType(row(Announcement.Fields.ID), Integer), True)
            End If
        Next
        Me.AnnouncementGridView.EndSort
        Program.MainForm.UpdateAnnouncementCount
    End Sub

    ''' <summary>
    ''' Editor buttons are told apart by their Tag. The "hide" and "show" buttons swap visibility
    ''' with each other and flip ShowDetails. "read" and "unread" act on the focused row. "pdf"
    ''' exports the shown announcement to a memory stream, which is disposed once OpenForm returns.
    ''' </summary>
    Private Sub TextEdit1_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles TextEdit1.ButtonClick
        If e.Button.Tag = "hide" Then
            ShowDetails = False
            e.Button.Visible = False
            For Each button As DevExpress.XtraEditors.Controls.EditorButton In TextEdit1.Properties.Buttons
                If button.Tag = "show" Then
                    button.Visible = True
                    Exit For
                End If
            Next
            UpdateDetails()
        ElseIf e.Button.Tag = "show" Then
            ShowDetails = True
            e.Button.Visible = False
            For Each button As DevExpress.XtraEditors.Controls.EditorButton In TextEdit1.Properties.Buttons
                If button.Tag = "hide" Then
                    button.Visible = True
                    Exit For
                End If
            Next
            UpdateDetails()
        ElseIf e.Button.Tag = "read" Then
            SetRowRead(Me.AnnouncementGridView.FocusedRowHandle, True)
            UpdateDetails()
        ElseIf e.Button.Tag = "unread" Then
            SetRowRead(Me.AnnouncementGridView.FocusedRowHandle, False)
            UpdateDetails()
        ElseIf e.Button.Tag = "pdf" AndAlso ShownAnnouncement IsNot Nothing Then
            Using Stream = New IO.MemoryStream
                ShownAnnouncement.ExportToPDF(Stream)
                xUi.DefaultFormHandler.Handler.OpenForm(Of frmPdfViewer)(False, Nothing, xUi.FormHandlerBase.OpenFormType.Undefined, Stream, True)
            End Using
        End If
    End Sub


    Private Sub AnnouncementGridView_PopupMenuShowing(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles AnnouncementGridView.PopupMenuShowing
        ' Only row menus are extended. The read/unread item captures the state at the moment the
        ' menu opens and applies its opposite.
        If e.MenuType = DevExpress.XtraGrid.Views.Grid.GridMenuType.Row Then
            Dim row As ViewRecord
            row = Me.AnnouncementGridView.GetRow(e.HitInfo.RowHandle)
            If row IsNot Nothing Then
                Dim IsRead As Boolean = Me.IsRead(CType(row(Announcement.Fields.ID), Integer))
                e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem(If(IsRead, "Mark as Unread", "Mark as Read"), Sub()
                                                                                                                         Me.SetRead(CType(row(Announcement.Fields.ID), Integer), Not IsRead)
                                                                                                                         Me.UpdateDetails()
                                                                                                                     End Sub))
                Dim justify As Boolean = False
                ' Delete is offered to the announcer or to users with the CreateOnBehalf
                ' permission. Deleting reloads the grid data.
                If row(Announcement.Fields.AnnouncedBy.ID) = Me.Session.UserId Then
                    justify = True
                Else
                    If Extensions.DataExtensions.Allowed(Security.SecuritySystem.Structure.Announcement.CreateOnBehalf, Me.Session.UserId) Then
                        justify = True
                    End If
                End If
                If justify Then
                    e.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Delete Announcement", Sub()
                                                                                                     Dim myAnnouncement As Announcement = Me.Session.GetObjectByKey(Of Announcement)(CType(row(Announcement.Fields.ID), Integer))
                                                                                                     If myAnnouncement IsNot Nothing Then
                                                                                                         myAnnouncement.Delete
                                                                                                         Me.LoadData
                                                                                                     End If

                                                                                                 End Sub))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unread data rows are drawn bold; because IsRowRead returns false before read records load,
    ''' every row starts bold.
    ''' </summary>
    Private Sub AnnouncementGridView_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles AnnouncementGridView.RowCellStyle
        If Me.AnnouncementGridView.IsDataRow(e.RowHandle) Then
            If Not Me.IsRowRead(e.RowHandle) Then
                e.Appearance.FontStyleDelta = Drawing.FontStyle.Bold
            End If
        End If
    End Sub

    Private Sub AnnouncementGridView_CustomDrawCell(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles AnnouncementGridView.CustomDrawCell
        If Me.AnnouncementGridView.IsDataRow(e.RowHandle) Then
            If e.Column.FieldName = Announcement.Fields.IsImportant.PropertyName Then
                e.Handled = True
                If CType(e.CellValue, Boolean) Then
                    ' The image is centred in the cell: for a 24-pixel-wide cell at left 100 and a
                    ' 16-pixel image, x = 100 + 12 - 8 = 104.
                    Dim rect As System.Drawing.Rectangle = New System.Drawing.Rectangle(New System.Drawing.Point(CInt(e.Bounds.Left + (e.Bounds.Width / 2) - (Resources.Images.Important16.Width / 2)), CInt(e.Bounds.Top + (e.Bounds.Height / 2) - (Resources.Images.Important16.Height / 2))), Resources.Images.Important16.Size)
                    e.Cache.DrawImage(Resources.Images.Important16, rect)
                End If

            End If

            ' Category ids map to icons through a fixed table. Ids outside it draw nothing, and
            ' the cell stays blank because Handled is already set.
            If e.Column.FieldName = Announcement.Fields.Category.Id.PropertyName Then
                e.Handled = True
                If e.CellValue IsNot Nothing Then
                    Dim CategoryId As Integer = CType(e.CellValue, Integer)
                    Dim Svg As DevExpress.Utils.Svg.SvgImage = Nothing
                    Select Case CategoryId
                        Case 1
                            Svg = Resources.Images.TelstraLogoSvg
                        Case 2
                            Svg = Resources.Images.TbsdLogoSvg
                        Case 3
                            Svg = Resources.Images.LockSvg
                        Case 4
                            Svg = Resources.Images.AnnouncementGeneralTypeSvg
                        Case 5
                            Svg = Resources.Images.BMSIcon
                        Case 6
                            Svg = Resources.Images.NBNTextLogoSvg
                    End Select
                    If Not (Svg Is Nothing) Then
                        ' The icon is a square sized to the cell's shorter side, so it always fits
                        ' before being centred.
                        Dim Size As Integer = 0
                        If e.Bounds.Width < e.Bounds.Height Then
                            Size = e.Bounds.Width
                        Else
                            Size = e.Bounds.Height
                        End If
                        Using icon As Drawing.Image = Svg.ToImage(Size)
                            Dim rect As System.Drawing.Rectangle = New System.Drawing.Rectangle(New System.Drawing.Point(CInt(e.Bounds.Left + (e.Bounds.Width / 2) - (icon.Width / 2)), CInt(e.Bounds.Top + (e.Bounds.Height / 2) - (icon.Height / 2))), icon.Size)

                            e.Cache.DrawImage(icon, rect)
                        End Using
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub tokenAttachment_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tokenAttachment.MouseUp
    End Sub

    Private Sub tokenAttachment_CustomDrawTokenGlyph(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.TokenEditCustomDrawTokenGlyphEventArgs) Handles tokenAttachment.CustomDrawTokenGlyph
        ' Replaces each token's glyph with the attachment icon rendered at 14 pixels.
        e.Graphics.DrawImage(Resources.Images.AttachmentSvg.ToImage(14), e.GlyphBounds)
        e.Handled = True

    End Sub

    Private Sub tokenAttachment_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tokenAttachment.DoubleClick

    End Sub

    ''' <summary>
    ''' A left double-click on a token loads the Attachment whose id is the token value. Any lookup
    ''' exception is swallowed, which leaves attachment as Nothing so nothing happens. Otherwise the
    ''' file is downloaded and then opened.
    ''' </summary>
    Private Sub tokenAttachment_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tokenAttachment.MouseDoubleClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim hitInfo As DevExpress.XtraEditors.ViewInfo.TokenEditHitInfo = TryCast(sender, DevExpress.XtraEditors.TokenEdit).CalcHitInfo(e.Location)
            If hitInfo.InToken = True Then
                Dim attachment As Data.Objects.Attachment = Nothing
                Try
                    attachment = Session.GetObjectByKey(Of Data.Objects.Attachment)(hitInfo.Token.Value)
                Catch ex As Exception
                End Try
                If attachment IsNot Nothing Then
                    xUtils.AttachmentHelper.DownloadFile(Communication.CommunicationModule.CurrentBmsClient, attachment.ToFileInfo, Me, Sub() Core.CommonModule.RunFile(attachment.ToFileInfo).HandleError())
                End If
            End If
        End If
    End Sub
End Class
