' Hosts a dashboard of widget tiles: a side accordion lists the widget types the constructor
' registers, and picking one docks a tile for that type into the widget view. Each tile stores
' only the widget's full type name, and the view asks QueryControl to build the real control from
' the registry, then ControlShown wires it to the bar manager and loads it. The announcements tile
' can be swapped, while maximized, for a shared detail viewer. The layout is read from the user's
' default "PartnerHub" customisation once the form is shown and written back on close.
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Navigation
Imports DevExpress.XtraBars.Docking2010.Views.Widget
Imports DevExpress.XtraBars.Docking2010.Views
Imports DevExpress.XtraBars.Docking2010
Imports Belnorex.xUi
Imports Belnorex.Extensions

Public Class frmUserPortal
    ''' <summary>
    ''' The single announcement viewer, tied to one announcements tile document; it is replaced when
    ''' that tile changes.
    ''' </summary>
    Private fAnnouncementViewer As UserPortalAnnouncementDetailedWidget

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.IconSvg = Resources.Images.PartnerHubSvg
        Me.Text = "Partner Hub"
        ' Fixes the side stack group at 300 horizontal units scaled for the screen DPI; LoadView
        ' applies the width again after a saved layout is loaded.
        StackGroup2.Length.UnitValue = Me.ScaleDPI.ScaleHorizontal(300)
        AddWidgetType(Of UserPortalAnnouncementWidget)()
        AddWidgetType(Of UserPortalReminderWidget)()
        AddWidgetType(Of UserPortalReminderWidget)()
        AddWidgetType(Of UserPortalSalesWatchedWidget)()
        AddWidgetType(Of UserPortalSaleWidget)()
        AddWidgetType(Of UserPortalUserWidget)()
        AddWidgetType(Of UserPortalDealerRateWidget)()
        AddWidgetType(Of UserPortalSaleStatsWidget)()
        AddWidgetType(Of UserPortalTasksAssignedWidget)()
        AddWidgetType(Of UserPortalPaymentUnallocatedWidget)()
        ' The held-payments widget is only offered to a session user with permission; if it is
        ' unregistered, QueryControl builds no control for a saved tile of that type.
        If Security.SecuritySystem.[Structure].DealerPayment.ShowHelds.Allowed(Session.UserId) Then
            AddWidgetType(Of UserPortalPaymentHeldWidget)()
        End If

    End Sub
    Public ReadOnly Property BarManager() As BarManager
        Get
            Return barMain
        End Get

    End Property
    ''' <summary>
    ''' Widget registry keyed by full type name; accordion element tags and document ControlTypeName
    ''' hold the same key.
    ''' </summary>
    Private WidgetTypes As New Dictionary(Of String, Type)
    ''' <summary>
    ''' Registering a type that is already present, such as the repeated reminder widget, changes
    ''' nothing.
    ''' </summary>
    Private Sub AddWidgetType(Of ctlWidget As UserPortalBaseWidget)()
        Dim t As Type = GetType(ctlWidget)
        If Not WidgetTypes.ContainsKey(t.FullName) Then
            WidgetTypes.Add(t.FullName, t)
            ' A throwaway instance supplies the caption and SVG image for the menu entry and is
            ' disposed as soon as the element is built.
            Using widget As UserPortalBaseWidget = CreateWidget(t)
                Dim newlement As New AccordionControlElement(ElementStyle.Item) With {.Text = widget.Text}
                newlement.ImageOptions.SvgImage = widget.Image
                newlement.ImageOptions.SvgImageSize = New Size(16, 16)
                ' ElementClick reads this tag back to find the type to dock.
                newlement.Tag = t.FullName
                ' Header order is image, text, context buttons, then header control; the last two
                ' are right-aligned.
                newlement.HeaderTemplate.SetImagePosition(0, HeaderElementAlignment.Left)
                newlement.HeaderTemplate.SetTextPosition(1, HeaderElementAlignment.Left)
                newlement.HeaderTemplate.SetContextButtonsPosition(2, HeaderElementAlignment.Right)
                newlement.HeaderTemplate.SetHeaderControlPosition(3, HeaderElementAlignment.Right)
                elementWidget.Elements.Add(newlement)
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Stays Nothing until LoadView runs, and closing saves a layout only when it is set.
    ''' </summary>
    Private currentCustomisationInfo As WidgetViewCustomisationInfo
    ''' <summary>
    ''' Activator.CreateInstance needs a public parameterless constructor on the widget type. The
    ''' new control is named from its ControlName and parented to the form.
    ''' </summary>
    Private Function CreateWidget(widgetType As Type) As UserPortalBaseWidget
        Dim result As UserPortalBaseWidget = Activator.CreateInstance(widgetType)
        result.Name = result.ControlName
        Me.Controls.Add(result)
        Return result

    End Function
    ''' <summary>
    ''' At most one tile per widget type: a duplicate returns Nothing. The Return inside the Try
    ''' still runs the Finally, so the two update locks always close in reverse order.
    ''' </summary>
    Private Function AddWidget(widgetType As Type) As Document
        Me.docManager.BeginUpdate()
        Me.viewUser.BeginUpdate()
        Dim newDocument As Document = Nothing
        Try
            For Each item In Me.viewUser.Documents
                If item.ControlTypeName = widgetType.FullName Then
                    Return Nothing
                End If
            Next

            ' Only a placeholder is created here; the view builds the control later through
            ' QueryControl, matched on the full type name set next.
            newDocument = Me.viewUser.AddDocument("", widgetType.Name)
            newDocument.ControlTypeName = widgetType.FullName
            If widgetType Is GetType(UserPortalUserWidget) Then
                ' The user widget's tile is docked with a height of 90.
                newDocument.Height = 90
            End If
            ' New tiles always go into the first stack group.
            Me.viewUser.Controller.Dock(newDocument, Me.viewUser.StackGroups(0))
        Finally
            Me.viewUser.EndUpdate()
            Me.docManager.EndUpdate()
        End Try
        Return newDocument
    End Function
    Private RestorePosition As New Dictionary(Of Document, KeyValuePair(Of StackGroup, Integer))
    ''' <summary>
    ''' Records the stack group that holds the document and its index there; the document must
    ''' already have a parent.
    ''' </summary>
    Private Sub SetRestorePosition(ByVal document As Document)
        If Not RestorePosition.ContainsKey(document) Then RestorePosition.Add(document, Nothing)
        RestorePosition(document) = New KeyValuePair(Of StackGroup, Integer)(document.Parent, document.Parent.Items.IndexOf(document))
    End Sub

    Private Sub viewUser_QueryMaximizedControl(sender As Object, e As QueryControlEventArgs) Handles viewUser.QueryMaximizedControl
        ' A maximised announcements tile shows the announcement viewer.
        If fAnnouncementViewer IsNot Nothing AndAlso fAnnouncementViewer.WidgetDocument Is e.Document Then e.Control = fAnnouncementViewer
    End Sub

    ''' <summary>
    ''' Shows an announcement in the viewer, created once over the announcements tile and maximised there.
    ''' </summary>
    Public Function ShowAnnouncement(announcementId As Integer) As Task
        ' The announcements tile is found by its current control, so a tile whose control has not
        ' been built yet is not matched.
        Dim document = Me.viewUser.Documents.FirstOrDefault(Function(d) TypeOf d.Control Is UserPortalAnnouncementWidget)
        ' With no announcements tile, nothing is shown and an already finished task is returned.
        If document Is Nothing Then Return Task.CompletedTask
        If fAnnouncementViewer Is Nothing OrElse fAnnouncementViewer.WidgetDocument IsNot document Then
            fAnnouncementViewer = New UserPortalAnnouncementDetailedWidget()
            ' The True flag marks this registration as the detail viewer, unlike the False used
            ' for normal tiles in ControlShown.
            fAnnouncementViewer.RegisterPortal(Me.barMain, document, True)
        End If
        ' Maximizing raises QueryMaximizedControl, which swaps in the viewer for this document.
        Me.viewUser.Controller.Maximize(document)
        Return fAnnouncementViewer.LoadAnnouncement(announcementId)
    End Function

    Private Sub viewUser_DocumentActivated(sender As Object, e As DocumentEventArgs) Handles viewUser.DocumentActivated

    End Sub


    Private Sub viewUser_MaximizedControlReleasing(sender As Object, e As ControlReleasingEventArgs) Handles viewUser.MaximizedControlReleasing
        ' Keeps the viewer alive when the maximized view is released, so later announcements reuse
        ' it.
        If fAnnouncementViewer IsNot Nothing AndAlso fAnnouncementViewer.WidgetDocument Is e.Document Then e.KeepControl = True

    End Sub

    Private Sub viewUser_DocumentClosing(sender As Object, e As DocumentCancelEventArgs) Handles viewUser.DocumentClosing
        ' Closing a maximized tile only restores it to its normal size and keeps it open.
        If e.Document.IsMaximized Then
            e.Cancel = True
            Me.viewUser.Controller.Restore(e.Document)
        End If
    End Sub

    Private Sub viewUser_MaximizedControlLoaded(sender As Object, e As DeferredControlLoadEventArgs) Handles viewUser.MaximizedControlLoaded

    End Sub

    Private Sub viewUser_DocumentAdded(sender As Object, e As DocumentEventArgs) Handles viewUser.DocumentAdded

    End Sub

    Private Sub viewUser_DocumentRemoved(sender As Object, e As DocumentEventArgs) Handles viewUser.DocumentRemoved
    End Sub

    Private Sub AccordionControl1_ElementClick(sender As Object, e As ElementClickEventArgs) Handles AccordionControl1.ElementClick
        ' Entries under the layout group carry a LayoutMode in their tag, not a widget type name.
        If CType(e, AccordionControlElementEventArgs).Element.OwnerElement?.Name = "layoutElement" Then
            Me.viewUser.LayoutMode = CType(e.Element.Tag, LayoutMode)
            Exit Sub
        End If
        Dim fulltypename As String = e.Element.Tag?.ToString
        If fulltypename IsNot Nothing Then
            ' Every loaded assembly is searched, and the first one that resolves the full name
            ' supplies the type.
            Dim t = System.AppDomain.CurrentDomain.GetAssemblies.Select(Function(a) a.GetType(fulltypename)).FirstOrDefault(Function(a) a IsNot Nothing)
            If Not String.IsNullOrEmpty(fulltypename) Then AddWidget(t)
        End If
    End Sub

    Private Sub frmUserPortal_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The layout is loaded after the form is first shown, not in the constructor.
        LoadView()
    End Sub

    Private Sub AccordionControl1_Layout(sender As Object, e As LayoutEventArgs) Handles AccordionControl1.Layout

    End Sub

    Private Sub viewUser_Layout(sender As Object, e As EventArgs) Handles viewUser.Layout

    End Sub

    Private Sub WidgetView1_QueryControl(sender As Object, e As DevExpress.XtraBars.Docking2010.Views.QueryControlEventArgs) Handles viewUser.QueryControl
        ' Placeholders whose type is not registered get no control from this handler.
        If WidgetTypes.ContainsKey(e.Document.ControlTypeName) Then
            Dim w = CreateWidget(WidgetTypes(e.Document.ControlTypeName))
            e.Document.Caption = w.Text
            e.Document.ImageOptions.SvgImage = w.Image
            e.Document.ImageOptions.SvgImageSize = New Size(20, 20)
            e.Control = w
        End If
    End Sub

    Private Sub viewUser_ControlLoaded(sender As Object, e As DeferredControlLoadEventArgs) Handles viewUser.ControlLoaded
    End Sub

    Private Sub viewUser_ControlReleasing(sender As Object, e As ControlReleasingEventArgs) Handles viewUser.ControlReleasing

    End Sub

    Private Sub viewUser_ControlShown(sender As Object, e As DeferredControlLoadEventArgs) Handles viewUser.ControlShown
        Dim w = TryCast(e.Control, UserPortalBaseWidget)
        If w IsNot Nothing Then
            ' The widget is registered with the bar manager and its document before LoadWidget
            ' runs.
            w.RegisterPortal(Me.barMain, e.Document, False)
            w.LoadWidget()
        End If
    End Sub

    ''' <summary>
    ''' Async Sub: the view stays in update mode across the Await, and EndUpdate runs only after the
    ''' customisation lookup returns.
    ''' </summary>
    Private Async Sub LoadView()
        Me.docManager.BeginUpdate()
        Me.viewUser.BeginUpdate()
        Dim customisation As Data.Objects.UICustomisation = Await UICustomisationManager.Current.GetDefaultUserAsync("PartnerHub")
        ' Created even when no saved customisation exists, so the current layout can still be
        ' saved on close.
        Me.currentCustomisationInfo = New WidgetViewCustomisationInfo(Me.viewUser)
        If customisation IsNot Nothing Then
            Try
                ' A saved layout that fails to load is ignored, leaving the default layout in
                ' place.
                Me.currentCustomisationInfo.LoadXml(customisation.Data)
                StackGroup2.Length.UnitValue = Me.ScaleHelper.ScaleHorizontal(300)
            Catch ex As Exception
            End Try
        End If
        Me.viewUser.EndUpdate()
        Me.docManager.EndUpdate()

    End Sub

    Private Async Sub frmUserPortal_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        ' If any tile is maximized, closing is cancelled and that tile restored, so the user must
        ' close again. e.Cancel is decided before the first Await because the form reads it as
        ' soon as the handler returns.
        Dim uservidget = Me.viewUser.Documents.FirstOrDefault(Function(d) d.IsMaximized)
        If uservidget IsNot Nothing Then
            e.Cancel = True
            Me.viewUser.Controller.Restore(uservidget)
        End If
        If Not e.Cancel AndAlso Me.currentCustomisationInfo IsNot Nothing Then
            ' Captures the live layout into the info object before it is turned into XML.
            Me.currentCustomisationInfo.UpdateViewInfo()
            Dim customisation As Data.Objects.UICustomisation = Await UICustomisationManager.Current.GetDefaultUserAsync("PartnerHub")
            If customisation Is Nothing Then
                ' With no saved entry, a new one is created from the layout XML and marked as the
                ' startup default.
                customisation = Await UICustomisationManager.Current.CreateAsync("PartnerHub", Me.currentCustomisationInfo.GetXml())
                customisation.StartupDefault = True
            Else
                customisation.Data = Me.currentCustomisationInfo.GetXml
            End If
            ' Runs after the close has gone ahead, because the handler has already returned at its
            ' first Await.
            Await UICustomisationManager.Current.CommitChangesAsync()
        End If

    End Sub

End Class
