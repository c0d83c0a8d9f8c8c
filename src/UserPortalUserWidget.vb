' Shows two user counts on a fixed-height dashboard widget, limited to users whose dealer the
' security system lets the session user see. Loading starts both count queries without waiting and
' creates a detailed widget. Maximising swaps that detailed widget in and loads it. Restoring
' reloads the summary.
Imports System.ComponentModel
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Docking2010.Presenters
Imports DevExpress.XtraBars.Docking2010.Views
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.Security

Public Class UserPortalUserWidget
    Sub New()
        InitializeComponent()

        ' Placeholders stay visible until the asynchronous counts arrive.
        lblUserCount.Text = "-"
        lblLogins.Text = "-"

        EnableDetailView(True)
        Text = "Users"
        Image = Resources.Images.UserSvg
    End Sub
    Protected Overrides Sub Initialise()
        MyBase.Initialise()

        ' Height is the layout's minimum plus the header, and resizing is disabled so it stays
        ' fixed.
        WidgetDocument.Height = LayoutControl1.Root.MinSize.Height + GetWidgetDocumentHeaderHeight()
        WidgetDocument.Properties.AllowResize = DefaultBoolean.False

    End Sub
    Public Overrides Sub LoadWidget()
        MyBase.LoadWidget()

        ' Both queries run concurrently, so LoadWidget returns before either label updates.
        DoNotAwait(UpdateUserCount())
        DoNotAwait(UpdateUserLoginCount())



        CreateDetailedWidget(Of UserPortalUserDetailedWidget)()
    End Sub
    Private Sub btnView_Click(sender As Object, e As EventArgs) Handles btnView.Click
        Maximize()

    End Sub
    Private ReadOnly Property DetailedWidget As UserPortalUserDetailedWidget
        Get
            Return CType(BaseDetailedWidget, UserPortalUserDetailedWidget)
        End Get
    End Property
    Protected Overrides Sub OnQueryMaximisedControl(ByRef e As QueryControlEventArgs)
        MyBase.OnQueryMaximisedControl(e)
        ' Returns the detailed widget created in LoadWidget, which must therefore have run first.
        e.Control = DetailedWidget

    End Sub
    Protected Overrides Sub OnMaximisedControlLoaded(ByRef e As DeferredControlLoadEventArgs)
        MyBase.OnMaximisedControlLoaded(e)
        DetailedWidget.LoadWidget()

    End Sub
    Protected Overrides Sub OnMaximisedControlReleasing(ByRef e As ControlReleasingEventArgs)
        MyBase.OnMaximisedControlReleasing(e)
        ' The control is neither kept nor disposed, and LoadWidget then refreshes the counts.
        e.KeepControl = False
        e.DisposeControl = False
        LoadWidget()

    End Sub
    Private Async Function UpdateUserCount() As Task
        ' Counts active users whose dealer the session user can access.
        Dim oCount = Await Session.GetObjectCountAsync(Of User)(CriteriaOperator.And(User.Fields.Inactive = False, SecuritySystem.GetObjectCriteria(Of Dealer)(Session.UserId, User.Fields.Dealer)), False, False)
        lblUserCount.Text = oCount

    End Function
    Private Async Function UpdateUserLoginCount() As Task
        ' The cutoff is seven days before local Date.Now at query time.
        Dim oCount = Await Session.GetObjectCountAsync(Of User)(CriteriaOperator.And(User.Fields.LastActivityDate > Date.Now.AddDays(-7), SecuritySystem.GetObjectCriteria(Of Dealer)(Session.UserId, User.Fields.Dealer)), False, False)
        lblLogins.Text = oCount

    End Function
End Class
