' Stand-in for DevExpress XtraBars.Docking2010 (not served here): DocumentManager with a TabbedView
' shows the MdiParent's MDI children (maximized) with a tab strip to switch and close them; a
' WidgetView lays its documents' controls out in stack groups (columns) of a panel.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraBars.Docking2010
	Public Class DocumentManager
		Inherits Component
		Implements ISupportInitialize
		Private fView As Views.BaseView
		Private fMdiParent As Form
		Private fContainer As ContainerControl

		Public Sub New()
		End Sub
		Public Sub New(container As IContainer)
			If container IsNot Nothing Then container.Add(Me)
		End Sub

		Public ReadOnly Property ViewCollection As New List(Of Views.BaseView)
		Public Property MenuManager As Object
		Public Property BarAndDockingController As BarAndDockingController
		''' <summary>
		''' Neither thumbnail setting is read in this stub, so no taskbar thumbnails are made,
		''' unlike DevExpress.
		''' </summary>
		Public Property MaxThumbnailCount As Integer
		Public Property ShowThumbnailsInTaskBar As DefaultBoolean

		Public Property View As Views.BaseView
			Get
				Return fView
			End Get
			Set(value As Views.BaseView)
				fView = value
				If value IsNot Nothing Then
					value.Manager = Me
					If Not ViewCollection.Contains(value) Then ViewCollection.Add(value)
				End If
				Attach()
			End Set
		End Property

		Public Property MdiParent As Form
			Get
				Return fMdiParent
			End Get
			Set(value As Form)
				fMdiParent = value
				Attach()
			End Set
		End Property

		Public Property ContainerControl As ContainerControl
			Get
				Return fContainer
			End Get
			Set(value As ContainerControl)
				fContainer = value
				Attach()
			End Set
		End Property

		Private Sub Attach()
			If fView Is Nothing Then Return
			Dim host As Control = If(CType(fMdiParent, Control), fContainer)
			If host IsNot Nothing Then fView.AttachTo(host)
		End Sub

		Public Sub BeginUpdate()
			If fView IsNot Nothing Then fView.BeginUpdate()
		End Sub
		Public Sub EndUpdate()
			If fView IsNot Nothing Then fView.EndUpdate()
		End Sub
		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
			Attach()
		End Sub
	End Class
End Namespace

Namespace DevExpress.XtraBars.Docking2010.Views
	Public Enum DockingViewStyle
		[Default]
		Classic
		Light
	End Enum

	Public Class DocumentImageOptions
		Inherits ImageOptions
	End Class

	Public Class BaseDocument
		Inherits Component
		Private fCaption As String = ""
		Friend View As BaseView

		Public Property Control As Control
		Public Property ControlName As String = ""
		Public Property ControlTypeName As String = ""
		Public Property Tag As Object
		Public ReadOnly Property ImageOptions As New DocumentImageOptions()
		Public Property IsMaximized As Boolean
		Public ReadOnly Property Form As Form
			Get
				Return TryCast(Control, Form)
			End Get
		End Property
		Public ReadOnly Property Manager As DocumentManager
			Get
				Return If(View Is Nothing, Nothing, View.Manager)
			End Get
		End Property
		Public Property Caption As String
			Get
				If Form IsNot Nothing Then Return Form.Text
				Return fCaption
			End Get
			Set(value As String)
				fCaption = If(value, "")
				If Form IsNot Nothing Then Form.Text = fCaption
				View?.OnDocumentChanged(Me)
			End Set
		End Property
		Public Sub BeginUpdate()
		End Sub
		Public Sub EndUpdate()
			View?.OnDocumentChanged(Me)
		End Sub
		Public Sub CancelUpdate()
			EndUpdate()
		End Sub
	End Class

	Public Class DocumentEventArgs
		Inherits EventArgs
		Public Sub New(document As BaseDocument)
			Me.Document = document
		End Sub
		Public ReadOnly Property Document As BaseDocument
	End Class
	Public Delegate Sub DocumentEventHandler(sender As Object, e As DocumentEventArgs)

	Public Class DocumentCancelEventArgs
		Inherits CancelEventArgs
		Public Sub New(document As BaseDocument)
			Me.Document = document
		End Sub
		Public ReadOnly Property Document As BaseDocument
	End Class
	Public Delegate Sub DocumentCancelEventHandler(sender As Object, e As DocumentCancelEventArgs)

	Public Class QueryControlEventArgs
		Inherits DocumentEventArgs
		Public Sub New(document As BaseDocument)
			MyBase.New(document)
		End Sub
		Public Property Control As Control
	End Class
	Public Delegate Sub QueryControlEventHandler(sender As Object, e As QueryControlEventArgs)

	Public Class DeferredControlLoadEventArgs
		Inherits DocumentEventArgs
		Public Sub New(document As BaseDocument, control As Control)
			MyBase.New(document)
			Me.Control = control
		End Sub
		Public ReadOnly Property Control As Control
	End Class
	Public Delegate Sub DeferredControlLoadEventHandler(sender As Object, e As DeferredControlLoadEventArgs)

	Public Class ControlReleasingEventArgs
		Inherits DocumentEventArgs
		Public Sub New(document As BaseDocument)
			MyBase.New(document)
		End Sub
		Public Property KeepControl As Boolean
		Public Property DisposeControl As Boolean = True
	End Class
	Public Delegate Sub ControlReleasingEventHandler(sender As Object, e As ControlReleasingEventArgs)

	Public MustInherit Class BaseView
		Inherits Component
		Implements ISupportInitialize
		Protected fUpdate As Integer
		Friend Host As Control

		Public Property Manager As DocumentManager
		Public Property Tag As Object

		Public Event DocumentAdded As DocumentEventHandler
		Public Event DocumentRemoved As DocumentEventHandler
		Public Event DocumentActivated As DocumentEventHandler
		Public Event DocumentClosing As DocumentCancelEventHandler
		Public Event DocumentClosed As DocumentEventHandler
		Public Event QueryControl As QueryControlEventHandler
		Public Event ControlLoaded As DeferredControlLoadEventHandler
		Public Event ControlShown As DeferredControlLoadEventHandler
		Public Event ControlReleasing As ControlReleasingEventHandler
		Public Event Layout As EventHandler

		Friend MustOverride Sub AttachTo(host As Control)
		Friend Overridable Sub OnDocumentChanged(d As BaseDocument)
		End Sub
		Friend Overridable Sub Relayout()
		End Sub

		Public Sub BeginUpdate()
			fUpdate += 1
		End Sub
		Public Sub EndUpdate()
			fUpdate = Math.Max(0, fUpdate - 1)
			If fUpdate = 0 Then
				Relayout()
				RaiseEvent Layout(Me, EventArgs.Empty)
			End If
		End Sub
		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
			BeginUpdate()
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
			EndUpdate()
		End Sub

		Friend Sub RaiseDocumentAdded(d As BaseDocument)
			RaiseEvent DocumentAdded(Me, New DocumentEventArgs(d))
		End Sub
		Friend Sub RaiseDocumentRemoved(d As BaseDocument)
			RaiseEvent DocumentRemoved(Me, New DocumentEventArgs(d))
		End Sub
		Friend Sub RaiseDocumentActivated(d As BaseDocument)
			RaiseEvent DocumentActivated(Me, New DocumentEventArgs(d))
		End Sub
		Friend Function RaiseDocumentClosing(d As BaseDocument) As Boolean
			Dim e As New DocumentCancelEventArgs(d)
			RaiseEvent DocumentClosing(Me, e)
			Return Not e.Cancel
		End Function
		Friend Sub RaiseDocumentClosed(d As BaseDocument)
			RaiseEvent DocumentClosed(Me, New DocumentEventArgs(d))
		End Sub

		' Asks QueryControl for a document's control if it has none yet.
		Friend Function EnsureControl(d As BaseDocument) As Control
			If d.Control Is Nothing Then
				Dim e As New QueryControlEventArgs(d)
				RaiseEvent QueryControl(Me, e)
				d.Control = e.Control
				If e.Control IsNot Nothing Then RaiseEvent ControlLoaded(Me, New DeferredControlLoadEventArgs(d, e.Control))
			End If
			Return d.Control
		End Function
		Friend Sub RaiseControlShown(d As BaseDocument)
			RaiseEvent ControlShown(Me, New DeferredControlLoadEventArgs(d, d.Control))
		End Sub
		Friend Function RaiseControlReleasing(d As BaseDocument) As ControlReleasingEventArgs
			Dim e As New ControlReleasingEventArgs(d)
			RaiseEvent ControlReleasing(Me, e)
			Return e
		End Function
	End Class
End Namespace

Namespace DevExpress.XtraBars.Docking2010.Views.Tabbed
	Public Class Document
		Inherits BaseDocument
	End Class

	Public Class DocumentGroup
		Public ReadOnly Property Items As New List(Of Document)
	End Class

	Public Class TabbedViewDocumentProperties
		''' <summary>
		''' This stub never reads these settings, so tabs get no form icon.
		''' </summary>
		Public Property UseFormIconAsDocumentImage As Boolean
		Public Property MaxTabWidth As Integer
		Public Property ThumbnailCaptionFormat As String = ""
	End Class

	''' <summary>
	''' These appearances are never applied to the tab headers in this stub.
	''' </summary>
	Public Class TabbedViewAppearancePage
		Public ReadOnly Property Header As New AppearanceObject()
		Public ReadOnly Property HeaderHotTracked As New AppearanceObject()
		Public ReadOnly Property HeaderActive As New AppearanceObject()
	End Class

	Public Class TabbedViewController
		Private ReadOnly fView As TabbedView
		Friend Sub New(view As TabbedView)
			fView = view
		End Sub
		''' <summary>
		''' This moves the document between groups, but in this stub every group's documents still
		''' share one tab strip, whereas DevExpress shows each DocumentGroup as its own tab
		''' container.
		''' </summary>
		Public Function Dock(document As Document, group As DocumentGroup, index As Integer) As Boolean
			For Each g In fView.DocumentGroups
				g.Items.Remove(document)
			Next
			group.Items.Insert(Math.Max(0, Math.Min(index, group.Items.Count)), document)
			fView.Relayout()
			Return True
		End Function
		Public Function Dock(document As Document, group As DocumentGroup) As Boolean
			Return Dock(document, group, group.Items.Count)
		End Function
		Public Sub Activate(document As BaseDocument)
			fView.ActivateDocument(document.Control)
		End Sub
		''' <summary>
		''' In this stub a document whose control is not a Form is left open, whereas DevExpress
		''' closes any document through its controller.
		''' </summary>
		Public Sub Close(document As BaseDocument)
			document.Form?.Close()
		End Sub
	End Class

	' MDI children stay MDI windows, shown maximized; a tab strip above them selects and closes them.
	Public Class TabbedView
		Inherits BaseView
		Private WithEvents fStrip As TabControl
		Private fMdi As MdiClient
		Private fSyncing As Boolean

		Public Sub New()
			DocumentGroups.Add(New DocumentGroup())
			Controller = New TabbedViewController(Me)
		End Sub
		Public Sub New(container As IContainer)
			Me.New()
			If container IsNot Nothing Then container.Add(Me)
		End Sub

		Public ReadOnly Property DocumentGroups As New List(Of DocumentGroup)
		Public ReadOnly Property DocumentProperties As New TabbedViewDocumentProperties()
		Public ReadOnly Property AppearancePage As New TabbedViewAppearancePage()
		Public ReadOnly Property Controller As TabbedViewController
		''' <summary>
		''' This stub never reads this setting.
		''' </summary>
		Public Property EnableFreeLayoutMode As DefaultBoolean

		Public ReadOnly Property Documents As List(Of Document)
			Get
				Return DocumentGroups.SelectMany(Function(g) g.Items).ToList()
			End Get
		End Property

		Public ReadOnly Property ActiveDocument As Document
			Get
				Dim f = If(fMdi Is Nothing, Nothing, TryCast(fMdi.Parent, Form)?.ActiveMdiChild)
				Return Documents.FirstOrDefault(Function(d) d.Control Is f)
			End Get
		End Property

		''' <summary>
		''' This stub declares the event but never raises it, and tabs cannot be dragged out to
		''' float, unlike DevExpress.
		''' </summary>
		Public Event BeginFloating As DocumentCancelEventHandler

		Friend Overrides Sub AttachTo(host As Control)
			Dim f = TryCast(host, Form)
			If f Is Nothing OrElse fStrip IsNot Nothing Then Return
			f.IsMdiContainer = True
			fMdi = f.Controls.OfType(Of MdiClient)().First()
			fStrip = New TabControl With {.Dock = DockStyle.Top, .Height = 24, .Visible = False, .ShowToolTips = True}
			f.Controls.Add(fStrip)
			f.Controls.SetChildIndex(fStrip, 0)
			fMdi.BringToFront()
			AddHandler fMdi.ControlAdded, Sub(s, e) If TypeOf e.Control Is Form Then AddDocument(DirectCast(e.Control, Form))
			AddHandler f.MdiChildActivate, Sub() SyncSelection()
		End Sub

		Public Function AddDocument(control As Control) As BaseDocument
			Dim existing = Documents.FirstOrDefault(Function(d) d.Control Is control)
			If existing IsNot Nothing Then Return existing
			Dim doc As New Document With {.Control = control}
			doc.View = Me
			DocumentGroups(0).Items.Add(doc)
			Dim f = TryCast(control, Form)
			If f IsNot Nothing Then
				AddHandler f.TextChanged, Sub() OnDocumentChanged(doc)
				AddHandler f.FormClosing, Sub(s, e) If Not e.Cancel AndAlso Not RaiseDocumentClosing(doc) Then e.Cancel = True
				AddHandler f.FormClosed, Sub() RemoveDocument(doc)
				' Mono maximizes an MDI child only once its showing has ended.
				AddHandler f.Shown, Sub() f.BeginInvoke(New MethodInvoker(Sub() ActivateDocument(f)))
				If f.MdiParent IsNot Nothing AndAlso f.Visible Then f.WindowState = FormWindowState.Maximized
			End If
			RaiseDocumentAdded(doc)
			Relayout()
			Return doc
		End Function

		''' <summary>
		''' The document gets a tab but never a control, because a TabbedView never raises
		''' QueryControl in this stub, so selecting that tab does nothing. DevExpress instead loads
		''' a deferred document's control through QueryControl.
		''' </summary>
		Public Function AddDocument(caption As String, controlName As String) As BaseDocument
			Dim doc As New Document With {.Caption = caption, .ControlName = controlName}
			doc.View = Me
			DocumentGroups(0).Items.Add(doc)
			RaiseDocumentAdded(doc)
			Relayout()
			Return doc
		End Function

		Private Sub RemoveDocument(doc As Document)
			For Each g In DocumentGroups
				g.Items.Remove(doc)
			Next
			RaiseDocumentRemoved(doc)
			RaiseDocumentClosed(doc)
			Relayout()
		End Sub

		Public Sub ActivateDocument(control As Control)
			Dim f = TryCast(control, Form)
			If f Is Nothing Then Return
			f.Activate()
			If f.MdiParent IsNot Nothing Then f.WindowState = FormWindowState.Maximized
		End Sub

		Friend Overrides Sub OnDocumentChanged(d As BaseDocument)
			Relayout()
		End Sub

		Friend Overrides Sub Relayout()
			If fStrip Is Nothing OrElse fUpdate > 0 Then Return
			fSyncing = True
			Try
				Dim docs = Documents
				Do While fStrip.TabPages.Count > docs.Count
					fStrip.TabPages.RemoveAt(fStrip.TabPages.Count - 1)
				Loop
				For i = 0 To docs.Count - 1
					If i >= fStrip.TabPages.Count Then fStrip.TabPages.Add(New TabPage())
					Dim caption = docs(i).Caption
					' Any positive MaxTabWidth only clips captions longer than 40 characters to 37
					' characters plus "..."; the value itself is ignored. In DevExpress it is a
					' width in pixels.
					If DocumentProperties.MaxTabWidth > 0 AndAlso caption.Length > 40 Then caption = caption.Substring(0, 37) & "..."
					fStrip.TabPages(i).Text = caption
					fStrip.TabPages(i).ToolTipText = docs(i).Caption
					fStrip.TabPages(i).Tag = docs(i)
				Next
				fStrip.Visible = docs.Count > 0
			Finally
				fSyncing = False
			End Try
			SyncSelection()
		End Sub

		Private Sub SyncSelection()
			If fStrip Is Nothing Then Return
			Dim active = ActiveDocument
			If active Is Nothing Then Return
			fSyncing = True
			Try
				For Each p As TabPage In fStrip.TabPages
					If p.Tag Is active Then fStrip.SelectedTab = p
				Next
			Finally
				fSyncing = False
			End Try
			RaiseDocumentActivated(active)
		End Sub

		Private Sub fStrip_Selected(sender As Object, e As TabControlEventArgs) Handles fStrip.Selected
			If fSyncing OrElse e.TabPage Is Nothing Then Return
			Dim d = TryCast(e.TabPage.Tag, Document)
			If d IsNot Nothing Then ActivateDocument(d.Control)
		End Sub

		Private Sub fStrip_MouseUp(sender As Object, e As MouseEventArgs) Handles fStrip.MouseUp
			For i = 0 To fStrip.TabPages.Count - 1
				If fStrip.GetTabRect(i).Contains(e.Location) Then
					Dim d = TryCast(fStrip.TabPages(i).Tag, Document)
					If d Is Nothing Then Return
					If e.Button = MouseButtons.Middle Then
						d.Form?.Close()
					ElseIf e.Button = MouseButtons.Right Then
						Dim m As New ContextMenuStrip()
						m.Items.Add("Close", Nothing, Sub() d.Form?.Close())
						m.Show(fStrip, e.Location)
					End If
				End If
			Next
		End Sub
	End Class
End Namespace

Namespace DevExpress.XtraBars.Docking2010.Views.Widget
	Public Enum LengthUnitType
		Star
		Pixel
	End Enum
	Public Enum ItemDragStyle
		[Default]
		DockingHints
		OnInactiveControl
	End Enum
	Public Enum LayoutMode
		StackLayout
		TableLayout
		FlowLayout
		FreeLayout
	End Enum

	Public Class Length
		Public Property UnitValue As Double = 1
		Public Property UnitType As LengthUnitType
	End Class

	Public Class WidgetDocumentProperties
		''' <summary>
		''' None of these flags is read in this stub, so every frame gets a maximize button and a
		''' close button and cannot be resized, unlike DevExpress, which honours them.
		''' </summary>
		Public Property AllowResize As DefaultBoolean
		Public Property AllowMaximize As DefaultBoolean
		Public Property ShowMaximizeButton As DefaultBoolean
		Public Property AllowClose As DefaultBoolean
	End Class

	Public Class Document
		Inherits BaseDocument
		Public Property Height As Integer = 200
		Public Property Width As Integer = 200
		Public ReadOnly Property Properties As New WidgetDocumentProperties()
		Public Property Parent As StackGroup
		Friend Frame As WidgetFormInfo
		Friend MaximizedControl As Control
	End Class

	Public Class StackGroup
		Inherits Component
		Implements ISupportInitialize
		Public Sub New()
		End Sub
		Public Sub New(container As IContainer)
			If container IsNot Nothing Then container.Add(Me)
		End Sub
		Public ReadOnly Property Length As New Length()
		Public ReadOnly Property Items As New List(Of Document)
		Public Property Caption As String = ""
		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub
	End Class

	Public Class LayoutBeginSizingEventArgs
		Inherits CancelEventArgs
	End Class
	Public Delegate Sub LayoutBeginSizingEventHandler(sender As Object, e As LayoutBeginSizingEventArgs)

	''' <summary>
	''' This stub never reads these settings, and it has no free layout.
	''' </summary>
	Public Class FreeLayoutProperties
		Public Property EnableStickySplitters As DefaultBoolean
		Public Property ItemDragStyle As ItemDragStyle
	End Class

	Public Class WindowsDialogProperties
		Public Property NameColumnWidth As Integer
		Public Property PathColumnWidth As Integer
	End Class

	Public Class RootContainer
		''' <summary>
		''' This stub ignores Orientation and always places stack groups side by side as columns,
		''' whereas DevExpress can also stack them vertically.
		''' </summary>
		Public Property Orientation As Orientation
	End Class

	' The frame of a document on the board: its caption bar and its control.
	Public Class WidgetFormInfo
		Inherits Panel
		Friend ReadOnly Caption As New Label With {.Dock = DockStyle.Top, .Height = 22, .BackColor = SystemColors.GradientInactiveCaption, .TextAlign = ContentAlignment.MiddleLeft}
		Friend ReadOnly Buttons As New FlowLayoutPanel With {.Dock = DockStyle.Right, .AutoSize = True, .WrapContents = False}
		Public Sub New()
			BorderStyle = BorderStyle.FixedSingle
			Caption.Controls.Add(Buttons)
			Controls.Add(Caption)
		End Sub
		Public ReadOnly Property Info As WidgetFormInfo
			Get
				Return Me
			End Get
		End Property
		Private Function CalcCaptionHeight(isActive As Boolean, painter As Object) As Integer
			Return Caption.Height
		End Function
		Private ReadOnly Property Painter As New Docking.Paint.DockElementsPainter()
	End Class

	Public Class WidgetViewController
		Private ReadOnly fView As WidgetView
		Friend Sub New(view As WidgetView)
			fView = view
		End Sub
		Public Function Dock(document As Document, group As StackGroup) As Boolean
			If document.Parent IsNot Nothing Then document.Parent.Items.Remove(document)
			fView.Loose.Remove(document)
			document.Parent = group
			group.Items.Add(document)
			fView.Relayout()
			Return True
		End Function
		Public Sub Maximize(document As Document)
			fView.SetMaximized(document, True)
		End Sub
		Public Sub Restore(document As Document)
			fView.SetMaximized(document, False)
		End Sub
		Public Sub Close(document As Document)
			fView.CloseDocument(document)
		End Sub
	End Class

	' Documents are laid out in stack groups, one column each (pixel or relative width).
	Public Class WidgetView
		Inherits BaseView
		Private fBoard As TableLayoutPanel

		Public Sub New()
			Controller = New WidgetViewController(Me)
		End Sub
		Public Sub New(container As IContainer)
			Me.New()
			If container IsNot Nothing Then container.Add(Me)
		End Sub

		Public ReadOnly Property StackGroups As New List(Of StackGroup)
		Public ReadOnly Property Controller As WidgetViewController
		Public ReadOnly Property FreeLayoutProperties As New FreeLayoutProperties()
		Public ReadOnly Property WindowsDialogProperties As New WindowsDialogProperties()
		Public ReadOnly Property RootContainer As New RootContainer()
		Public Property UseLoadingIndicator As DefaultBoolean
		Public Property UseSnappingEmulation As DefaultBoolean
		''' <summary>
		''' This stub ignores LayoutMode, and Relayout always builds the stack layout, whereas
		''' DevExpress also offers table, flow and free layouts.
		''' </summary>
		Public Property LayoutMode As LayoutMode
		Private ReadOnly fLoose As New List(Of Document)
		Friend ReadOnly Property Loose As List(Of Document)
			Get
				Return fLoose
			End Get
		End Property

		Public ReadOnly Property Documents As List(Of Document)
			Get
				Return StackGroups.SelectMany(Function(g) g.Items).Concat(fLoose).ToList()
			End Get
		End Property

		''' <summary>
		''' This stub never raises BeginSizing, because its columns cannot be resized by dragging.
		''' </summary>
		Public Event BeginSizing As LayoutBeginSizingEventHandler
		Public Event QueryMaximizedControl As QueryControlEventHandler
		Public Event MaximizedControlLoaded As DeferredControlLoadEventHandler
		Public Event MaximizedControlReleasing As ControlReleasingEventHandler

		Friend Overrides Sub AttachTo(host As Control)
			If fBoard IsNot Nothing Then Return
			fBoard = New TableLayoutPanel With {.Dock = DockStyle.Fill, .RowCount = 1}
			host.Controls.Add(fBoard)
			fBoard.BringToFront()
			Relayout()
		End Sub

		Public Function AddDocument(caption As String, controlName As String) As BaseDocument
			Dim doc As New Document With {.Caption = caption, .ControlName = controlName}
			doc.View = Me
			fLoose.Add(doc)
			RaiseDocumentAdded(doc)
			Relayout()
			Return doc
		End Function

		Public Function AddDocument(control As Control) As BaseDocument
			Dim doc = DirectCast(AddDocument(control.Text, control.Name), Document)
			doc.Control = control
			Relayout()
			Return doc
		End Function

		Friend Overrides Sub OnDocumentChanged(d As BaseDocument)
			Dim w = TryCast(d, Document)
			If w IsNot Nothing AndAlso w.Frame IsNot Nothing Then w.Frame.Caption.Text = w.Caption
		End Sub

		Friend Sub CloseDocument(d As Document)
			If Not RaiseDocumentClosing(d) Then Return
			If d.Parent IsNot Nothing Then d.Parent.Items.Remove(d)
			fLoose.Remove(d)
			d.Parent = Nothing
			Dim e = RaiseControlReleasing(d)
			If d.Frame IsNot Nothing Then
				If d.Control IsNot Nothing Then d.Frame.Controls.Remove(d.Control)
				d.Frame.Dispose()
				d.Frame = Nothing
			End If
			If d.Control IsNot Nothing AndAlso e.DisposeControl AndAlso Not e.KeepControl Then d.Control.Dispose()
			RaiseDocumentRemoved(d)
			RaiseDocumentClosed(d)
			Relayout()
		End Sub

		Friend Sub SetMaximized(d As Document, value As Boolean)
			If d.IsMaximized = value Then Return
			d.IsMaximized = value
			If value Then
				' The maximized document may show another control (QueryMaximizedControl) in place of its own.
				Dim q As New QueryControlEventArgs(d)
				RaiseEvent QueryMaximizedControl(Me, q)
				d.MaximizedControl = q.Control
				RaiseEvent MaximizedControlLoaded(Me, New DeferredControlLoadEventArgs(d, If(q.Control, d.Control)))
			Else
				Dim e As New ControlReleasingEventArgs(d)
				RaiseEvent MaximizedControlReleasing(Me, e)
				Dim mc = d.MaximizedControl
				d.MaximizedControl = Nothing
				If mc IsNot Nothing Then
					mc.Parent?.Controls.Remove(mc)
					If e.DisposeControl AndAlso Not e.KeepControl Then mc.Dispose()
				End If
				If d.Control IsNot Nothing Then d.Control.Visible = True
			End If
			Relayout()
		End Sub

		Private Function FrameFor(d As Document) As WidgetFormInfo
			If d.Frame Is Nothing Then
				Dim c = EnsureControl(d)
				d.Frame = New WidgetFormInfo()
				d.Frame.Caption.Text = d.Caption
				Dim doc = d
				' Both buttons are added whatever the document's Properties say, unlike
				' DevExpress, where AllowMaximize, ShowMaximizeButton and AllowClose can remove
				' them.
				Dim max As New Button With {.Text = "□", .Width = 22, .Height = 20, .FlatStyle = FlatStyle.Flat}
				AddHandler max.Click, Sub() SetMaximized(doc, Not doc.IsMaximized)
				Dim close As New Button With {.Text = "x", .Width = 22, .Height = 20, .FlatStyle = FlatStyle.Flat}
				AddHandler close.Click, Sub() CloseDocument(doc)
				d.Frame.Buttons.Controls.Add(max)
				d.Frame.Buttons.Controls.Add(close)
				AddHandler d.Frame.Click, Sub() RaiseDocumentActivated(doc)
				If c IsNot Nothing Then
					c.Dock = DockStyle.Fill
					d.Frame.Controls.Add(c)
					c.BringToFront()
				End If
				d.Frame.Tag = False
			End If
			Return d.Frame
		End Function

		Friend Overrides Sub Relayout()
			If fBoard Is Nothing OrElse fUpdate > 0 Then Return
			fBoard.SuspendLayout()
			fBoard.Controls.Clear()
			fBoard.ColumnStyles.Clear()
			Dim maximized = Documents.FirstOrDefault(Function(d) d.IsMaximized)
			Dim groups = If(StackGroups.Count = 0, New List(Of StackGroup) From {New StackGroup()}, StackGroups)
			Dim shown As New List(Of Document)
			If maximized IsNot Nothing Then
				fBoard.ColumnCount = 1
				fBoard.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
				Dim fr = FrameFor(maximized)
				fr.Dock = DockStyle.Fill
				Dim mc = maximized.MaximizedControl
				If mc IsNot Nothing AndAlso mc.Parent IsNot fr Then
					mc.Dock = DockStyle.Fill
					fr.Controls.Add(mc)
					mc.BringToFront()
				End If
				If mc IsNot Nothing AndAlso maximized.Control IsNot Nothing Then maximized.Control.Visible = False
				fBoard.Controls.Add(fr, 0, 0)
				shown.Add(maximized)
			Else
				fBoard.ColumnCount = groups.Count
				For i = 0 To groups.Count - 1
					Dim g = groups(i)
					fBoard.ColumnStyles.Add(If(g.Length.UnitType = LengthUnitType.Pixel, New ColumnStyle(SizeType.Absolute, CSng(g.Length.UnitValue)), New ColumnStyle(SizeType.Percent, CSng(g.Length.UnitValue * 100))))
					Dim column As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .WrapContents = False, .AutoScroll = True}
					Dim items = If(i = 0, g.Items.Concat(fLoose), g.Items).ToList()
					For Each d In items
						Dim fr = FrameFor(d)
						fr.Dock = DockStyle.None
						fr.Height = d.Height
						fr.Width = Math.Max(100, If(g.Length.UnitType = LengthUnitType.Pixel, CInt(g.Length.UnitValue), fBoard.Width \ Math.Max(1, groups.Count)) - 8)
						column.Controls.Add(fr)
						shown.Add(d)
					Next
					AddHandler column.Resize, Sub(s, e)
						For Each fr In column.Controls.OfType(Of Control)()
							fr.Width = Math.Max(100, column.ClientSize.Width - 8)
						Next
					End Sub
					fBoard.Controls.Add(column, i, 0)
				Next
			End If
			fBoard.ResumeLayout()
			For Each d In shown
				If Not CBool(d.Frame.Tag) AndAlso d.Control IsNot Nothing Then
					d.Frame.Tag = True
					RaiseControlShown(d)
				End If
			Next
		End Sub
	End Class
End Namespace
