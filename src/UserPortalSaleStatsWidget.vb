' Shows a summary tile with two user counts from the session: users not marked inactive, and users
' with activity in the past seven days. Loading starts both counts without waiting and prepares a
' detailed widget. The View button maximises the tile, swapping in that detailed widget and
' loading it. Releasing the maximised view reloads the summary, refreshing both counts.
Imports DevExpress.XtraBars.Docking2010.Views
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions

Public Class UserPortalSaleStatsWidget
    Public Sub New()
        MyBase.New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Placeholders shown until the asynchronous counts arrive.
        lblUserCount.Text = "-"
        lblLogins.Text = "-"

        ' Add any initialization after the InitializeComponent() call.
        EnableDetailView(True)
        Text = "Users"
        Image = Resources.Images.UserSvg
    End Sub

    Protected Overrides Sub Initialise()
        MyBase.Initialise()
        ' Height is the layout's minimum plus the header, so the tile fits its labels exactly;
        ' resizing is then disabled to keep that height.
        WidgetDocument.Height = LayoutControl1.Root.MinSize.Height + GetWidgetDocumentHeaderHeight()
        WidgetDocument.Properties.AllowResize = DevExpress.Utils.DefaultBoolean.[False]
    End Sub

    Public Overrides Sub LoadWidget()
        MyBase.LoadWidget()
        UpdateUserCount().DoNotAwait()
        UpdateUserLoginCount().DoNotAwait()
        CreateDetailedWidget(Of UserPortalUserDetailedWidget)()

    End Sub

    Private Sub btnView_Click(sender As Object, e As EventArgs) Handles btnView.Click
        Maximize()
    End Sub

    Private ReadOnly Property DetailedWidget As UserPortalUserDetailedWidget
        Get
            Return BaseDetailedWidget
        End Get
    End Property

    Protected Overrides Sub OnQueryMaximisedControl(ByRef e As QueryControlEventArgs)
        MyBase.OnQueryMaximisedControl(e)
        e.Control = DetailedWidget
    End Sub

    Protected Overrides Sub OnMaximisedControlLoaded(ByRef e As DeferredControlLoadEventArgs)
        MyBase.OnMaximisedControlLoaded(e)
        DetailedWidget.LoadWidget()
    End Sub

    Protected Overrides Sub OnMaximisedControlReleasing(ByRef e As ControlReleasingEventArgs)
        MyBase.OnMaximisedControlReleasing(e)
        ' The host neither keeps nor disposes the detailed control here.
        e.KeepControl = False
        e.DisposeControl = False
        LoadWidget()
    End Sub

    Private Async Function UpdateUserCount() As Task
        Dim cnt = Await Session.GetObjectCountAsync(Of User)(User.Fields.Inactive = False, False, False)
        lblUserCount.Text = cnt
    End Function

    Private Async Function UpdateUserLoginCount() As Task
        ' The cutoff is local time at the call, e.g. called at noon on the 10th it counts activity
        ' after noon on the 3rd.
        Dim cnt = Await Session.GetObjectCountAsync(Of User)(User.Fields.LastActivityDate > DateTime.Now.AddDays(-7), False, False)
        lblLogins.Text = cnt
    End Function
End Class
