' Displays one announcement in a dockable widget. The widget shows a loading panel until the
' announcement arrives, then fills the header labels and the rich-text body. Both LoadAnnouncement
' overloads share the stored AnnouncementId, so the parameterless one reloads the last requested
' id. Each successful load also records a read entry for the session's user.
Imports Belnorex.Resources
Imports System.Timers
Imports DevExpress.Utils.Animation
Imports Belnorex.Data.Objects

Public Class UserPortalAnnouncementDetailedWidget
    Private AnnouncementId As Integer
    Private Announcement As Data.Objects.Announcement
    Public Sub New()
        Me.InitializeComponent()
        Me.ResetAnnouncement()
        Me.AnnouncementId = Me.AnnouncementId
        Me.Text = "Announcement Viewer"
        Me.Image = Images.AnnouncementSvg
    End Sub

    ''' <summary>
    ''' Puts the widget back into its loading state by hiding the header and body and showing only
    ''' the loading panel.
    ''' </summary>
    Public Sub ResetAnnouncement()
        Me.SuspendLayout()
        pnlHeader.Hide()
        RichEditControl1.Hide()
        pnlLoading.Show()
        Me.ResumeLayout()
    End Sub

    Public Function LoadAnnouncement() As Task
        Return LoadAnnouncement(Me.AnnouncementId)
    End Function

    Public Overrides Sub LoadWidget()
        MyBase.LoadWidget()
    End Sub
    Protected Overrides Sub OnDocumentActivated(ByRef e As DevExpress.XtraBars.Docking2010.Views.DocumentEventArgs)
        MyBase.OnDocumentActivated(e)
    End Sub

    Protected Overrides Sub OnMaximisedControlReleasing(ByRef e As DevExpress.XtraBars.Docking2010.Views.ControlReleasingEventArgs)
        MyBase.OnMaximisedControlReleasing(e)
    End Sub

    Private Sub UserPortalAnnouncementDetailedWidget_ParentChanged(sender As Object, e As EventArgs) Handles Me.ParentChanged

    End Sub


    Public Async Function LoadAnnouncement(AnnouncementId As Integer) As Task
        Me.SuspendLayout()
        pnlLoading.Show()
        Me.pnlHeader.Hide()
        RichEditControl1.Hide()
        Me.ResumeLayout()
        Me.AnnouncementId = AnnouncementId
        If Me.AnnouncementId = 0 Then
            Me.Restore()
        End If
        Announcement = Await Session.GetObjectByKeyAsync(Of Announcement)(AnnouncementId)
        ' Reads Content on a worker thread before it is assigned to the editor on the UI thread.
        If Announcement IsNot Nothing Then Await Task.Run(Function() Announcement.Content)
        If Announcement IsNot Nothing Then
            RichEditControl1.RtfText = Announcement.Content
            Dim recipientString = ""
            ' The separator goes in only after the first name, so recipients A and B give "A; B".
            For Each Announcementrecipient In Announcement.Recipients
                If recipientString <> "" Then
                    recipientString &= "; "
                End If
                recipientString &= Announcementrecipient.DisplayName
            Next
            lblTo.Text = recipientString
            ' Formats as a two-digit day, an abbreviated month and a two-digit year, then a
            ' 12-hour time with AM or PM.
            lblSentOn.Text = Announcement.AnnouncedOn.ToString("dd-MMM-yy hh:mm tt")
            lblFrom.Text = If(Announcement.AnnouncedBy Is Nothing, "<Unknown>", Announcement.AnnouncedBy.Fullname)
            lblTitle.Text = Announcement.Title

            'Announcement Read
            Dim AnnouncementRead As New Data.Objects.AnnouncementRead(Session)
            AnnouncementRead.AnnouncementId = Announcement.ID
            AnnouncementRead.UserId = Session.UserId
            Session.CommitChanges()

            ' The loading panel is swapped out only when the announcement was found. Otherwise it
            ' stays visible.
            Me.SuspendLayout()
            pnlLoading.Hide()
            Me.pnlHeader.Show()
            RichEditControl1.Show()
            RichEditControl1.BringToFront()
            Me.ResumeLayout()
        End If

    End Function
End Class
