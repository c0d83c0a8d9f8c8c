' Base user control for dashboard widgets hosted in a DevExpress WidgetView document. A host calls
' RegisterPortal to hand over the bar manager and the document; the control then subscribes to the
' view's events and calls Initialise, which subclasses override to build their UI. View events
' reach the protected On... hooks only when they concern this widget's own document. A data
' session is created lazily or on Load, and the detail-view flag controls whether the document can
' be maximized.
Imports System.Reflection
Imports DevExpress.Utils
Imports DevExpress.Utils.Svg
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Docking.Paint
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraBars.Docking2010.Views
Imports DevExpress.XtraBars.Docking2010.Views.Widget

Public Class UserPortalBaseWidget
    Inherits DevExpress.XtraEditors.XtraUserControl


#Region "Members"
    Private fText As String
    Private fControlName As String
    Private fImage As SvgImage
    Private fBarManager As BarManager
    Private fFilterDealer As Data.Objects.Dealer
    Private fFilterDealerGroup As Data.Objects.DealerGroup
    Private fFilterUser As Data.Objects.User
    Private fSession As Data.BelnorexSession
    Private fSupportsDetailView As Boolean
    Private fWidgetDocument As Document
#End Region

#Region "Constructor and Load"
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.ControlName = $"widget{Me.GetType.Name}"
        ' The default caption comes from the runtime type name, so each subclass gets its own
        ' caption unless its constructor sets Text afterwards.
        Me.Text = Global.Belnorex.Extensions.DateExtensionModule.SplitPascalCaseString(Me.GetType.Name)

    End Sub

    ''' <summary>
    ''' Runs from the Load handler. It disposes any earlier session, so objects fetched through the
    ''' old session should not be used after a reload.
    ''' </summary>
    Public Overridable Sub LoadWidget()
        Me.fSession?.Dispose()
        Me.fSession = Data.DataModule.CreateSession
    End Sub
#End Region

#Region "Properties and Methods: Public"
    Public Sub Maximize()
        ' RegisterPortal must have been called first; otherwise WidgetDocument is Nothing and this
        ' line throws.
        If Not Me.WidgetDocument.IsMaximized Then
            Me.WidgetView.Controller.Maximize(Me.WidgetDocument)
        End If
    End Sub
    Public Property Text As String
        Get
            Return Me.fText
        End Get
        Set(value As String)
            Me.fText = value
        End Set
    End Property
    Public Property Image As SvgImage
        Get
            Return Me.fImage
        End Get
        Set(value As SvgImage)
            Me.fImage = value
        End Set
    End Property
    Public Property ControlName As String
        Get
            Return Me.fControlName
        End Get
        Set(value As String)
            Me.fControlName = value
        End Set
    End Property
    ''' <summary>
    ''' The fields are assigned before Initialise runs, so overrides can already use BarManager and
    ''' WidgetDocument.
    ''' </summary>
    Public Sub RegisterPortal(BarManager As BarManager, Document As Document, IsDetailView As Boolean)
        Me.IsDetailView = IsDetailView
        Me.fWidgetDocument = Document
        Me.fBarManager = BarManager
        ' Events are wired only when the document's manager uses a WidgetView. Under any other
        ' view the hooks never fire, but Initialise still runs.
        If Me.WidgetView IsNot Nothing Then
            AddHandler Me.WidgetView.MaximizedControlLoaded, AddressOf WidgetView_MaximizedControlLoaded
            AddHandler Me.WidgetView.MaximizedControlReleasing, AddressOf WidgetView_MaximizedControlReleasing
            AddHandler Me.WidgetView.QueryMaximizedControl, AddressOf WidgetView_QueryMaximizedControl

            AddHandler Me.WidgetView.DocumentActivated, AddressOf WidgetView_DocumentActivated
            AddHandler Me.WidgetView.BeginSizing, AddressOf WidgetView_BeginSizing
        End If
        Me.Initialise()
    End Sub

    Private Sub UpdateDocumentWithControlSettings()
        ' Detail widgets share their parent's document, so only the owning widget changes it. If
        ' SupportsDetailView is False, both settings become False: the document cannot be
        ' maximized and shows no maximize button.
        If Me.WidgetDocument IsNot Nothing AndAlso Not Me.IsDetailView Then
            Me.WidgetDocument.Properties.AllowMaximize = If(Me.SupportsDetailView, DefaultBoolean.Default, DefaultBoolean.False)
            Me.WidgetDocument.Properties.ShowMaximizeButton = If(Me.SupportsDetailView, DefaultBoolean.Default, DefaultBoolean.False)
        End If
    End Sub
    Private IsDetailView As Boolean
    Protected BaseDetailedWidget As UserPortalBaseWidget
    ''' <summary>
    ''' T is created through its parameterless constructor, registered as a detail view on the same
    ''' bar manager and document, and then hosted as a child control of this widget.
    ''' </summary>
    Protected Function CreateDetailedWidget(Of T As UserPortalBaseWidget)() As T
        Dim widget As T = Activator.CreateInstance(Of T)()
        widget.RegisterPortal(Me.BarManager, Me.WidgetDocument, True)
        Me.BaseDetailedWidget = widget
        Me.Controls.Add(Me.BaseDetailedWidget)
        Return widget
    End Function
    ''' <summary>
    ''' Uses reflection on non-public DevExpress members to ask the document's host form for its
    ''' caption height. A skin or plain painter is picked to match the active look and feel. The
    ''' window and application border heights are then added to the result.
    ''' </summary>
    Public Function GetWidgetDocumentHeaderHeight() As Integer
        Try
            Dim infoProperty As PropertyInfo = Me.WidgetDocument.Control.Parent.GetType().GetProperty("Info")
            Dim targetInfo As WidgetFormInfo = TryCast(infoProperty.GetValue(Me.WidgetDocument.Control.Parent, Nothing), WidgetFormInfo)
            Dim Calculator As MethodInfo = targetInfo.GetType().GetMethod("CalcCaptionHeight", BindingFlags.Instance Or BindingFlags.NonPublic)
            ' The caption height is measured for the inactive state.
            Dim isActive As Boolean = False
            Dim calculatorPainter As FloatDocumentFormPainter
            If DevExpress.LookAndFeel.UserLookAndFeel.Default.ActiveLookAndFeel.ActiveStyle = DevExpress.LookAndFeel.ActiveLookAndFeelStyle.Skin Then
                calculatorPainter = New FloatDocumentFormSkinPainter(DevExpress.LookAndFeel.UserLookAndFeel.Default.ActiveLookAndFeel)
            Else
                calculatorPainter = New FloatDocumentFormPainter()
            End If
            Dim dockPainter = TryCast(targetInfo.GetType().GetProperty("Painter", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(targetInfo, Nothing), DockElementsPainter)

            Dim height As Object = Calculator.Invoke(targetInfo, New Object() {isActive, calculatorPainter})
            Return Convert.ToInt32(height) + dockPainter.WindowPainter.BorderSize.Height + dockPainter.WindowPainter.ApplicationBorderSize.Height
        Catch ex As Exception
            ' Any failure along the reflection path, such as a missing member or a Nothing value,
            ' returns a fixed 200 instead of throwing.
            Return 200
        End Try
    End Function
    Public Sub Restore()
        If Me.WidgetDocument.IsMaximized Then
            Me.WidgetView.Controller.Restore(Me.WidgetDocument)
        End If
    End Sub
#End Region

#Region "Properties and Methods: Protected"
    ''' <summary>
    ''' Called once at the end of RegisterPortal. Overrides should call the base so that the
    ''' maximize settings get applied.
    ''' </summary>
    Protected Overridable Sub Initialise()
        Me.UpdateDocumentWithControlSettings()
    End Sub
    Protected Overridable Sub OnDocumentActivated(ByRef e As DocumentEventArgs)
    End Sub
    Protected Overridable Sub OnMaximisedControlLoaded(ByRef e As DeferredControlLoadEventArgs)
    End Sub
    Protected Overridable Sub OnMaximisedControlReleasing(ByRef e As ControlReleasingEventArgs)
    End Sub
    Protected Overridable Sub OnQueryMaximisedControl(ByRef e As QueryControlEventArgs)
    End Sub
#End Region

#Region "Events: Private"
    Private Sub UserPortalBaseWidget_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed

    End Sub
    Private Sub WidgetView_BeginSizing(sender As Object, e As LayoutBeginSizingEventArgs)
    End Sub

    Private Sub UserPortalBaseWidget_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.LoadWidget()
    End Sub
    ''' <summary>
    ''' The view raises these events for every document it hosts. The identity check makes sure only
    ''' this widget's own document reaches the hook.
    ''' </summary>
    Private Sub WidgetView_DocumentActivated(sender As Object, e As DocumentEventArgs)
        If e.Document Is Me.WidgetDocument Then
            Me.OnDocumentActivated(e)
        End If
    End Sub
    Private Sub WidgetView_MaximizedControlLoaded(sender As Object, e As DeferredControlLoadEventArgs)
        If e.Document Is Me.WidgetDocument Then
            Me.OnMaximisedControlLoaded(e)
        End If
    End Sub
    Private Sub WidgetView_MaximizedControlReleasing(sender As Object, e As ControlReleasingEventArgs)
        If e.Document Is Me.WidgetDocument Then
            Me.OnMaximisedControlReleasing(e)
        End If
    End Sub
    Private Sub WidgetView_QueryMaximizedControl(sender As Object, e As QueryControlEventArgs)
        If e.Document Is Me.WidgetDocument Then
            Me.OnQueryMaximisedControl(e)
        End If
    End Sub
#End Region

#Region "Properties: Public"
    Public ReadOnly Property BarManager As BarManager
        Get
            Return Me.fBarManager
        End Get
    End Property

    Public ReadOnly Property FilterDealer As Data.Objects.Dealer
        Get
            Return Me.fFilterDealer
        End Get
    End Property

    Public ReadOnly Property FilterDealerGroup As Data.Objects.DealerGroup
        Get
            Return Me.fFilterDealerGroup
        End Get
    End Property

    Public ReadOnly Property FilterUser As Data.Objects.User
        Get
            Return Me.fFilterUser
        End Get
    End Property

    ''' <summary>
    ''' Created on first access if LoadWidget has not run yet, so Session never returns Nothing.
    ''' </summary>
    Public ReadOnly Property Session As Data.BelnorexSession
        Get
            If Me.fSession Is Nothing Then
                Me.fSession = Data.DataModule.CreateSession
            End If
            Return Me.fSession
        End Get

    End Property

    Public ReadOnly Property SupportsDetailView As Boolean
        Get
            Return Me.fSupportsDetailView
        End Get
    End Property
#End Region

#Region "Properties and Methods: Protected"


    ''' <summary>
    ''' If this is called before RegisterPortal, only the flag is stored. Initialise applies it
    ''' later.
    ''' </summary>
    Protected Sub EnableDetailView(enabled As Boolean)
        Me.fSupportsDetailView = enabled
        Me.UpdateDocumentWithControlSettings()
    End Sub

#End Region

#Region "Events: Private"

    Private Sub UserPortalBaseWidget_ParentChanged(sender As Object, e As EventArgs) Handles Me.ParentChanged

    End Sub

#End Region

#Region "Properties: Public"
    Public ReadOnly Property WidgetDocument As Document
        Get
            Return Me.fWidgetDocument
        End Get
    End Property
    Public ReadOnly Property WidgetView As WidgetView
        Get
            ' Returns Nothing when the widget is not registered, the document has no manager, or
            ' the manager's view is not a WidgetView.
            Return TryCast(Me.WidgetDocument?.Manager?.View, WidgetView)
        End Get
    End Property

#End Region


End Class
