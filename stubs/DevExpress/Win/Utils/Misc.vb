' Stand-in for smaller DevExpress.Utils parts (not served here): drawing cache, drag-and-drop events and behaviours,
' adorner guides, taskbar jump list categories and enums. Values are kept; guides show their flyout control.
Imports System.ComponentModel

Namespace DevExpress.Utils
	Public Class StringFormatInfo
		Public Sub New(format As StringFormat)
			Me.Format = format
		End Sub
		Public ReadOnly Property Format As StringFormat
	End Class

	Partial Public Class AppearanceDefault
		Public Shared ReadOnly Property Control As New AppearanceDefault
		Public Shared ReadOnly Property Window As New AppearanceDefault
	End Class

	Partial Public Class AppearanceObject
		Public Sub New(defaults As AppearanceDefault)
			Assign(defaults)
		End Sub
		Public Function CalcTextSize(cache As Drawing.GraphicsCache, text As String, width As Integer) As SizeF
			Return cache.Graphics.MeasureString(text, Font, width)
		End Function
	End Class
End Namespace

Namespace DevExpress.Utils.Drawing
	Public Enum ItemHorizontalAlignment
		[Default]
		Near
		Center
		Far
	End Enum

	' Drawing helpers over a Graphics (custom-draw handlers use these).
	Public Class GraphicsCache
		Implements IDisposable
		Public Sub New(graphics As Graphics)
			Me.Graphics = graphics
		End Sub
		Public Sub New(e As PaintEventArgs)
			Me.New(e.Graphics)
		End Sub
		Public ReadOnly Property Graphics As Graphics
		Public Sub DrawImage(image As Image, x As Integer, y As Integer)
			If image IsNot Nothing Then Graphics.DrawImage(image, x, y)
		End Sub
		Public Sub DrawImage(image As Image, r As Rectangle)
			If image IsNot Nothing Then Graphics.DrawImage(image, r)
		End Sub
		Public Sub DrawString(text As String, font As Font, brush As Brush, r As Rectangle, format As StringFormatInfo)
			Graphics.DrawString(text, font, brush, r, format?.Format)
		End Sub
		Public Sub DrawString(text As String, font As Font, brush As Brush, r As Rectangle)
			Graphics.DrawString(text, font, brush, r)
		End Sub
		Public Function CalcTextSize(text As String, font As Font) As SizeF
			Return Graphics.MeasureString(text, font)
		End Function
		Public Sub FillRectangle(brush As Brush, r As Rectangle)
			Graphics.FillRectangle(brush, r)
		End Sub
		''' <summary>
		''' Each call makes a new brush that the cache never frees, whereas DevExpress GraphicsCache
		''' keeps one brush per colour and releases them when it is disposed.
		''' </summary>
		Public Function GetSolidBrush(color As Color) As Brush
			Return New SolidBrush(color)
		End Function
		''' <summary>
		''' This does nothing, whereas the DevExpress cache frees its pens and brushes here.
		''' </summary>
		Public Sub Dispose() Implements IDisposable.Dispose
		End Sub
	End Class
End Namespace

Namespace DevExpress.Utils.Animation
	Public Enum WaitingAnimatorType
		[Default]
		Ring
		Bar
		Line
	End Enum
End Namespace

Namespace DevExpress.Utils.Taskbar
	Public Class JumpListCategory
		Public Property Caption As String = ""
		Public ReadOnly Property JumpItems As New List(Of Object)
	End Class
End Namespace

Namespace DevExpress.Utils.Behaviors
	Public MustInherit Class Behavior
	End Class

	' Keeps the behaviours attached to each target (a grid view or control); the target looks them up.
	Public Class BehaviorManager
		Inherits Component
		Implements ISupportInitialize
		Private Shared ReadOnly fAll As New Dictionary(Of Object, Behavior())
		Public Sub New()
		End Sub
		Public Sub New(container As IContainer)
			container?.Add(Me)
		End Sub
		Public Sub SetBehaviors(target As Object, behaviors As Behavior())
			SyncLock fAll
				fAll(target) = behaviors
			End SyncLock
		End Sub
		Public Shared Function GetBehaviors(target As Object) As Behavior()
			SyncLock fAll
				Dim b As Behavior() = Nothing
				Return If(fAll.TryGetValue(target, b), b, New Behavior() {})
			End SyncLock
		End Function
		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub
	End Class
End Namespace

Namespace DevExpress.Utils.DragDrop
	Public Enum InsertType
		None
		Before
		After
		AsChild
	End Enum
	<Flags>
	Public Enum DragDropActions
		None = 0
		Copy = 1
		Move = 2
		Link = 4
		All = 7
	End Enum

	Public Class DragDropEventArgs
		Inherits EventArgs
		Public Property Action As DragDropActions
		Public Property Data As Object
		Public Property Source As Object
		Public Property Target As Object
		Public Property InsertType As InsertType
		Public Property Location As Point
		Public Property KeyState As Integer
		Public Property Handled As Boolean
	End Class
	Public Delegate Sub DragDropEventHandler(sender As Object, e As DragDropEventArgs)

	Public Class DragOverEventArgs
		Inherits DragDropEventArgs
		Public Property InsertIndicatorLocation As Object
		Public Property Cursor As Cursor
	End Class
	Public Delegate Sub DragOverEventHandler(sender As Object, e As DragOverEventArgs)

	' The events of a drag-and-drop behaviour; the dragging control raises them.
	Public Class DragDropEvents
		Inherits Component
		Public Sub New()
		End Sub
		Public Sub New(container As IContainer)
			container?.Add(Me)
		End Sub
		Public Event DragOver As DragOverEventHandler
		Public Event DragDrop As DragDropEventHandler
		Public Sub RaiseDragOver(sender As Object, e As DragOverEventArgs)
			RaiseEvent DragOver(sender, e)
		End Sub
		Public Sub RaiseDragDrop(sender As Object, e As DragDropEventArgs)
			RaiseEvent DragDrop(sender, e)
		End Sub
	End Class

	Public Class DragDropBehavior
		Inherits Behaviors.Behavior
		Public Property SourceType As Type
		Public Property PreviewVisible As Boolean
		Public Property InsertIndicatorVisible As Boolean
		Public Property AllowDrop As Boolean
		Public Property AllowDrag As Boolean
		Public Property Events As DragDropEvents
		Public Shared Function Create(sourceType As Type, previewVisible As Boolean, insertIndicatorVisible As Boolean, allowDrop As Boolean, allowDrag As Boolean, events As DragDropEvents) As DragDropBehavior
			Return New DragDropBehavior With {.SourceType = sourceType, .PreviewVisible = previewVisible, .InsertIndicatorVisible = insertIndicatorVisible,
				.AllowDrop = allowDrop, .AllowDrag = allowDrag, .Events = events}
		End Function
	End Class
End Namespace

Namespace DevExpress.Utils.VisualEffects
	Public Class Guide
		Public Property TargetElement As Control
		Public Property Description As String = ""
	End Class

	Public Class QueryGuideFlyoutControlEventArgs
		Inherits EventArgs
		Public Sub New(guide As Guide)
			Me.Guide = guide
		End Sub
		Public ReadOnly Property Guide As Guide
		Public Property Control As Control
	End Class
	Public Delegate Sub QueryGuideFlyoutControlEventHandler(sender As Object, e As QueryGuideFlyoutControlEventArgs)

	' ShowGuides shows, under each guide's target, the control QueryGuideFlyoutControl supplies.
	Public Class AdornerUIManager
		Inherits Component
		Implements ISupportInitialize
		Private fShow As DefaultBoolean = DefaultBoolean.Default
		Private ReadOnly fShown As New List(Of Control)
		Public Sub New()
		End Sub
		Public Sub New(container As IContainer)
			container?.Add(Me)
		End Sub
		Public Property Owner As Control
		Public ReadOnly Property Elements As New List(Of Object)
		Public Event QueryGuideFlyoutControl As QueryGuideFlyoutControlEventHandler

		Public Property ShowGuides As DefaultBoolean
			Get
				Return fShow
			End Get
			Set(value As DefaultBoolean)
				fShow = value
				For Each c In fShown
					c.Parent?.Controls.Remove(c)
				Next
				fShown.Clear()
				If value <> DefaultBoolean.True Then Return
				' Unlike DevExpress, which draws guides on an overlay that dims the form around
				' each target, this only adds the supplied flyout controls to the form, so nothing
				' is dimmed or highlighted.
				For Each g In Elements.OfType(Of Guide)()
					Dim target = g.TargetElement
					Dim form = If(Owner, target?.FindForm())
					If target Is Nothing OrElse form Is Nothing Then Continue For
					Dim e As New QueryGuideFlyoutControlEventArgs(g)
					RaiseEvent QueryGuideFlyoutControl(Me, e)
					If e.Control Is Nothing Then Continue For
					Dim r = form.RectangleToClient(target.RectangleToScreen(target.ClientRectangle))
					form.Controls.Add(e.Control)
					e.Control.Location = New Point(r.Left + (r.Width - e.Control.Width) \ 2, Math.Min(r.Bottom - e.Control.Height - 4, form.ClientSize.Height - e.Control.Height))
					e.Control.BringToFront()
					fShown.Add(e.Control)
				Next
			End Set
		End Property
		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub
	End Class
End Namespace

Namespace DevExpress.XtraEditors
	Public Enum FilterControlAllowAggregateEditing
		No
		Aggregate
		AggregateWithCondition
	End Enum
End Namespace
