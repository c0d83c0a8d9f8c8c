' Shows the band title assigned to the current user's dealer for four groups. Loading fills the
' labels without awaiting and creates a detailed widget. Maximising swaps in that detailed widget
' and loads it, and restoring reloads this compact view.
Imports DevExpress.XtraBars.Docking2010.Views
Imports Belnorex.Extensions
Imports Belnorex.Reports

Public Class UserPortalDealerRateWidget
    Inherits UserPortalBaseWidget

    Public Sub New()
        InitializeComponent()
        ' "-" is the placeholder until UpdateMultipliers fills the labels.
        lblComplexData.Text = "-"
        lblMobiles.Text = "-"
        lblTBS.Text = "-"
        lblFixedNet.Text = "-"
        EnableDetailView(True)
        Me.Text = "Dealer Assigned Bands"
        Me.Image = Belnorex.Resources.Images.MultiplierSvg
    End Sub
    Protected Overrides Sub Initialise()
        MyBase.Initialise()
        lblComplexData.Appearance.FontSizeDelta = 2
        lblComplexData.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        lblFixedNet.Appearance.FontSizeDelta = 2
        lblFixedNet.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        lblTBS.Appearance.FontSizeDelta = 2
        lblTBS.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        lblMobiles.Appearance.FontSizeDelta = 2
        lblMobiles.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        ' Fixes the card height to the layout's minimum plus the header, and turns off resizing,
        ' so the card matches its content.
        WidgetDocument.Height = LayoutControl1.Root.MinSize.Height + GetWidgetDocumentHeaderHeight()
        WidgetDocument.Properties.AllowResize = DevExpress.Utils.DefaultBoolean.[False]
    End Sub

    Public Overrides Sub LoadWidget()
        MyBase.LoadWidget()
        UpdateMultipliers().DoNotAwait()
        Me.CreateDetailedWidget(Of UserPortalDealerRateDetailedWidget)()
    End Sub

    Private Sub btnView_Click(sender As Object, e As EventArgs) Handles btnView.Click
        Maximize()
    End Sub
    Private ReadOnly Property DetailedWidget As UserPortalDealerRateDetailedWidget
        Get
            Return BaseDetailedWidget
        End Get
    End Property

    Protected Overrides Sub OnQueryMaximisedControl(ByRef e As QueryControlEventArgs)
        MyBase.OnQueryMaximisedControl(e)
        ' The maximised view hosts the detailed widget rather than this compact control.
        e.Control = DetailedWidget
    End Sub

    Protected Overrides Sub OnMaximisedControlLoaded(ByRef e As DeferredControlLoadEventArgs)
        MyBase.OnMaximisedControlLoaded(e)
        DetailedWidget.LoadWidget()
    End Sub

    Protected Overrides Sub OnMaximisedControlReleasing(ByRef e As ControlReleasingEventArgs)
        MyBase.OnMaximisedControlReleasing(e)
        ' The view neither keeps nor disposes the released control. LoadWidget then refreshes the
        ' labels and calls CreateDetailedWidget again.
        e.KeepControl = False
        e.DisposeControl = False
        LoadWidget()
    End Sub

    Private Async Function UpdateMultipliers() As Task
        ' The band template the user's dealer has for each group; "-" where it has none.
        Dim dealer = Session.GetCurrentUser()?.Dealer
        ' With no user or no dealer, the labels keep their current text. On first load this is "-"
        ' from the constructor.
        If dealer Is Nothing Then Return
        lblComplexData.Text = If(dealer.BandComplexData?.Title, "-")
        lblMobiles.Text = If(dealer.BandMobility?.Title, "-")
        lblTBS.Text = If(dealer.BandTBS?.Title, "-")
        lblFixedNet.Text = If(dealer.BandFixed?.Title, "-")
    End Function
End Class
