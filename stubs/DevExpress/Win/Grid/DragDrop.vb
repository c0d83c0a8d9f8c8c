' Stand-in for DevExpress grid drag-and-drop arguments (not served here): read a DragDropEvents
' argument (DevExpress.Utils.DragDrop) as seen by a grid view: the rows dragged, the row under the
' drop point and where the drop goes.
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Namespace DevExpress.XtraGrid.Views.Grid
	Public Class DragOverGridEventArgs
		Private ReadOnly fSource As Object
		Private Sub New(e As Object)
			fSource = e
		End Sub
		Public Shared Function GetDragOverGridEventArgs(e As DevExpress.Utils.DragDrop.DragOverEventArgs) As DragOverGridEventArgs
			Return New DragOverGridEventArgs(e)
		End Function
		Public ReadOnly Property Action As Object
			Get
				Return CObj(fSource).Action
			End Get
		End Property
		Public ReadOnly Property InsertType As Object
			Get
				Return CObj(fSource).InsertType
			End Get
		End Property
		Public ReadOnly Property InsertIndicatorLocation As Object
			Get
				Return CObj(fSource).InsertIndicatorLocation
			End Get
		End Property
		Public ReadOnly Property Cursor As Cursor
			Get
				Return Cursors.Default
			End Get
		End Property
		Public Property Handled As Boolean
	End Class

	Public Class DragDropGridEventArgs
		Private ReadOnly fSource As Object
		Private Sub New(e As Object)
			fSource = e
		End Sub
		Public Shared Function GetDragDropGridEventArgs(e As DevExpress.Utils.DragDrop.DragDropEventArgs) As DragDropGridEventArgs
			Return New DragDropGridEventArgs(e)
		End Function
		Public ReadOnly Property Source As Object
			Get
				Return CObj(fSource).Source
			End Get
		End Property
		Public ReadOnly Property Target As Object
			Get
				Return CObj(fSource).Target
			End Get
		End Property
		Public ReadOnly Property InsertType As Object
			Get
				Return CObj(fSource).InsertType
			End Get
		End Property
		' The dragged rows: the data of the drag (an array of rows, or one row).
		Public ReadOnly Property DataRows As Object()
			Get
				Dim d = CObj(fSource).Data
				If TypeOf d Is Object() Then Return DirectCast(d, Object())
				If TypeOf d Is IEnumerable AndAlso Not TypeOf d Is String Then Return DirectCast(d, IEnumerable).Cast(Of Object)().ToArray()
				Return {d}
			End Get
		End Property
		' The row of the target view under the drop point.
		Public ReadOnly Property HitInfo As GridHitInfo
			Get
				Dim view = TryCast(Target, GridView)
				Dim pt As Point = CObj(fSource).Location
				If view Is Nothing OrElse view.GridControl Is Nothing Then Return New GridHitInfo()
				Return view.CalcHitInfo(view.GridControl.PointToClient(pt))
			End Get
		End Property
	End Class
End Namespace
