' Stand-in for DevExpress XtraGrid view event arguments (not served here).
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns

Namespace DevExpress.XtraGrid.Views.Base
	Public Delegate Sub FocusedRowChangedEventHandler(sender As Object, e As FocusedRowChangedEventArgs)
	Public Delegate Sub FocusedRowObjectChangedEventHandler(sender As Object, e As FocusedRowObjectChangedEventArgs)
	Public Delegate Sub FocusedColumnChangedEventHandler(sender As Object, e As FocusedColumnChangedEventArgs)
	Public Delegate Sub SelectionChangedEventHandler(sender As Object, e As SelectionChangedEventArgs)
	Public Delegate Sub CustomColumnDisplayTextEventHandler(sender As Object, e As CustomColumnDisplayTextEventArgs)
	Public Delegate Sub CustomColumnDataEventHandler(sender As Object, e As CustomColumnDataEventArgs)
	Public Delegate Sub RowFilterEventHandler(sender As Object, e As RowFilterEventArgs)
	Public Delegate Sub CellValueChangedEventHandler(sender As Object, e As CellValueChangedEventArgs)
	Public Delegate Sub ValidateRowEventHandler(sender As Object, e As ValidateRowEventArgs)
	Public Delegate Sub RowObjectEventHandler(sender As Object, e As RowObjectEventArgs)
	Public Delegate Sub RowCellCustomDrawEventHandler(sender As Object, e As RowCellCustomDrawEventArgs)
	Public Delegate Sub RowObjectCustomDrawEventHandler(sender As Object, e As RowObjectCustomDrawEventArgs)

	Public Class RowEventArgs
		Inherits EventArgs
		Public Sub New(rowHandle As Integer)
			Me.RowHandle = rowHandle
		End Sub
		Public ReadOnly Property RowHandle As Integer
	End Class

	Public Class RowObjectEventArgs
		Inherits RowEventArgs
		Public Sub New(rowHandle As Integer, row As Object)
			MyBase.New(rowHandle)
			Me.Row = row
		End Sub
		Public ReadOnly Property Row As Object
	End Class

	Public Class FocusedRowChangedEventArgs
		Inherits EventArgs
		Public Sub New(prevFocusedRowHandle As Integer, focusedRowHandle As Integer)
			Me.PrevFocusedRowHandle = prevFocusedRowHandle
			Me.FocusedRowHandle = focusedRowHandle
		End Sub
		Public ReadOnly Property PrevFocusedRowHandle As Integer
		Public ReadOnly Property FocusedRowHandle As Integer
	End Class

	Public Class FocusedRowObjectChangedEventArgs
		Inherits EventArgs
		Public Sub New(focusedRowHandle As Integer, row As Object)
			Me.FocusedRowHandle = focusedRowHandle
			Me.Row = row
		End Sub
		Public ReadOnly Property FocusedRowHandle As Integer
		Public ReadOnly Property Row As Object
	End Class

	Public Class FocusedColumnChangedEventArgs
		Inherits EventArgs
		Public Sub New(prev As GridColumn, cur As GridColumn)
			PrevFocusedColumn = prev
			FocusedColumn = cur
		End Sub
		Public ReadOnly Property PrevFocusedColumn As GridColumn
		Public ReadOnly Property FocusedColumn As GridColumn
	End Class

	Public Class SelectionChangedEventArgs
		Inherits EventArgs
		''' <summary>
		''' ControllerRow is fixed at the invalid row handle in this stub, and nothing can set it.
		''' DevExpress reports the handle of the row whose selection changed. It also has an Action
		''' property telling whether rows were added, removed or the selection refreshed, and this
		''' stub has none.
		''' </summary>
		Public ReadOnly Property ControllerRow As Integer = GridControl.InvalidRowHandle
	End Class

	Public Class CustomColumnDisplayTextEventArgs
		Inherits EventArgs
		Public Sub New(column As GridColumn, listSourceRowIndex As Integer, value As Object, displayText As String)
			Me.Column = column
			Me.ListSourceRowIndex = listSourceRowIndex
			Me.Value = value
			Me.DisplayText = displayText
		End Sub
		Public ReadOnly Property Column As GridColumn
		Public ReadOnly Property ListSourceRowIndex As Integer
		Public ReadOnly Property Value As Object
		Public Property DisplayText As String
		''' <summary>
		''' IsForGroupRow is always False in this stub because nothing sets it, whereas DevExpress
		''' sets it True when the text being formatted is for a group row.
		''' </summary>
		Public ReadOnly Property IsForGroupRow As Boolean
	End Class

	Public Class CustomColumnDataEventArgs
		Inherits EventArgs
		Public Sub New(column As GridColumn, listSourceRowIndex As Integer, row As Object, value As Object, isGetData As Boolean)
			Me.Column = column
			Me.ListSourceRowIndex = listSourceRowIndex
			Me.Row = row
			Me.Value = value
			Me.IsGetData = isGetData
		End Sub
		Public ReadOnly Property Column As GridColumn
		Public ReadOnly Property ListSourceRowIndex As Integer
		Public ReadOnly Property Row As Object
		Public Property Value As Object
		Public ReadOnly Property IsGetData As Boolean
		Public ReadOnly Property IsSetData As Boolean
			Get
				Return Not IsGetData
			End Get
		End Property
	End Class

	Public Class RowFilterEventArgs
		Inherits EventArgs
		Public Sub New(listSourceRow As Integer, visible As Boolean)
			Me.ListSourceRow = listSourceRow
			Me.Visible = visible
		End Sub
		Public ReadOnly Property ListSourceRow As Integer
		Public Property Visible As Boolean
		Public Property Handled As Boolean
	End Class

	Public Class CellValueChangedEventArgs
		Inherits RowEventArgs
		Public Sub New(rowHandle As Integer, column As GridColumn, value As Object)
			MyBase.New(rowHandle)
			Me.Column = column
			Me.Value = value
		End Sub
		Public ReadOnly Property Column As GridColumn
		Public ReadOnly Property Value As Object
	End Class

	Public Class ValidateRowEventArgs
		Inherits RowObjectEventArgs
		Public Sub New(rowHandle As Integer, row As Object)
			MyBase.New(rowHandle, row)
		End Sub
		Public Property Valid As Boolean = True
		Public Property ErrorText As String = ""
	End Class

	Public Class RowCellCustomDrawEventArgs
		Inherits EventArgs
		Public Sub New(cache As DevExpress.Utils.Drawing.GraphicsCache, bounds As Rectangle, appearance As AppearanceObject, rowHandle As Integer, column As GridColumn, cellValue As Object, displayText As String)
			Me.Cache = cache
			Me.Bounds = bounds
			Me.Appearance = appearance
			Me.RowHandle = rowHandle
			Me.Column = column
			Me.CellValue = cellValue
			Me.DisplayText = displayText
		End Sub
		Public ReadOnly Property Cache As DevExpress.Utils.Drawing.GraphicsCache
		Public ReadOnly Property Graphics As Graphics
			Get
				Return Cache.Graphics
			End Get
		End Property
		Public ReadOnly Property Bounds As Rectangle
		Public ReadOnly Property Appearance As AppearanceObject
		Public ReadOnly Property RowHandle As Integer
		Public ReadOnly Property Column As GridColumn
		Public ReadOnly Property CellValue As Object
		Public Property DisplayText As String
		Public Property Handled As Boolean
		''' <summary>
		''' DefaultDraw does nothing in this stub, whereas DevExpress paints the cell the standard
		''' way at that point so a handler can draw over it.
		''' </summary>
		Public Sub DefaultDraw()
		End Sub
	End Class

	Public Class RowObjectCustomDrawEventArgs
		Inherits EventArgs
		Public Sub New(cache As DevExpress.Utils.Drawing.GraphicsCache, bounds As Rectangle, rowHandle As Integer, info As Object, appearance As AppearanceObject)
			Me.Cache = cache
			Me.Bounds = bounds
			Me.RowHandle = rowHandle
			Me.Info = info
			Me.Appearance = appearance
		End Sub
		Public ReadOnly Property Cache As DevExpress.Utils.Drawing.GraphicsCache
		Public ReadOnly Property Bounds As Rectangle
		Public ReadOnly Property RowHandle As Integer
		Public ReadOnly Property Info As Object
		Public ReadOnly Property Appearance As AppearanceObject
		Public Property Handled As Boolean
	End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid.ViewInfo
	Public Class GridGroupRowInfo
		Public Property Column As GridColumn
		Public Property GroupText As String = ""
		Public Property GroupValueText As String = ""
		Public Property EditValue As Object
		Public Property RowHandle As Integer
		Public Property Level As Integer
	End Class

	''' <summary>
	''' Holds only a few of the values DevExpress's GridHitTest has, so hits on parts such as scroll
	''' bars cannot be expressed in this stub.
	''' </summary>
	Public Enum GridHitTest
		None
		Row
		RowCell
		RowIndicator
		Column
		GroupPanel
		EmptyRow
		Footer
	End Enum

	Public Class GridHitInfo
		Public Property View As Views.Base.BaseView
		Public Property RowHandle As Integer = GridControl.InvalidRowHandle
		Public Property Column As GridColumn
		Public Property HitPoint As Point
		Public Property HitTest As GridHitTest
		Public ReadOnly Property InRow As Boolean
			Get
				Return HitTest = GridHitTest.Row OrElse HitTest = GridHitTest.RowCell OrElse HitTest = GridHitTest.RowIndicator
			End Get
		End Property
		Public ReadOnly Property InRowCell As Boolean
			Get
				Return HitTest = GridHitTest.RowCell
			End Get
		End Property
		Public ReadOnly Property InDataRow As Boolean
			Get
				Return InRow AndAlso RowHandle >= 0
			End Get
		End Property
		Public ReadOnly Property InGroupRow As Boolean
			Get
				Return InRow AndAlso RowHandle < 0 AndAlso RowHandle <> GridControl.InvalidRowHandle
			End Get
		End Property
		Public ReadOnly Property InColumn As Boolean
			Get
				Return HitTest = GridHitTest.Column
			End Get
		End Property
		Public ReadOnly Property InColumnPanel As Boolean
			Get
				Return HitTest = GridHitTest.Column
			End Get
		End Property
		Public ReadOnly Property IsValid As Boolean
			Get
				Return View IsNot Nothing
			End Get
		End Property
	End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
	Public Delegate Sub PopupMenuShowingEventHandler(sender As Object, e As PopupMenuShowingEventArgs)
	Public Delegate Sub RowCellClickEventHandler(sender As Object, e As RowCellClickEventArgs)
	Public Delegate Sub RowClickEventHandler(sender As Object, e As RowClickEventArgs)
	Public Delegate Sub RowCellStyleEventHandler(sender As Object, e As RowCellStyleEventArgs)
	Public Delegate Sub RowStyleEventHandler(sender As Object, e As RowStyleEventArgs)
	Public Delegate Sub CustomRowCellEditEventHandler(sender As Object, e As CustomRowCellEditEventArgs)
	Public Delegate Sub InitNewRowEventHandler(sender As Object, e As InitNewRowEventArgs)
	Public Delegate Sub MasterRowEmptyEventHandler(sender As Object, e As MasterRowEmptyEventArgs)
	Public Delegate Sub MasterRowGetChildListEventHandler(sender As Object, e As MasterRowGetChildListEventArgs)
	Public Delegate Sub MasterRowGetRelationCountEventHandler(sender As Object, e As MasterRowGetRelationCountEventArgs)
	Public Delegate Sub MasterRowGetRelationNameEventHandler(sender As Object, e As MasterRowGetRelationNameEventArgs)
	Public Delegate Sub MasterRowGetLevelDefaultViewEventHandler(sender As Object, e As MasterRowGetLevelDefaultViewEventArgs)

	Public Enum GridMenuType
		User
		Column
		Group
		Row
		Footer
		Summary
		AutoFilter
	End Enum

	Public Class PopupMenuShowingEventArgs
		Inherits EventArgs
		Public Sub New(menuType As GridMenuType, menu As Menu.GridViewMenu, hitInfo As ViewInfo.GridHitInfo, point As Point)
			Me.MenuType = menuType
			Me.Menu = menu
			Me.HitInfo = hitInfo
			Me.Point = point
		End Sub
		Public ReadOnly Property MenuType As GridMenuType
		Public Property Menu As Menu.GridViewMenu
		Public ReadOnly Property HitInfo As ViewInfo.GridHitInfo
		Public ReadOnly Property Point As Point
		Public Property Allow As Boolean = True
	End Class

	Public Class RowClickEventArgs
		Inherits MouseEventArgs
		Public Sub New(e As MouseEventArgs, rowHandle As Integer)
			MyBase.New(e.Button, e.Clicks, e.X, e.Y, e.Delta)
			Me.RowHandle = rowHandle
		End Sub
		Public ReadOnly Property RowHandle As Integer
		Public Property Handled As Boolean
		''' <summary>
		''' HitInfo is never set in this stub, so it is always Nothing, while DevExpress fills it
		''' with the hit-test result for the clicked point.
		''' </summary>
		Public ReadOnly Property HitInfo As ViewInfo.GridHitInfo
	End Class

	Public Class RowCellClickEventArgs
		Inherits MouseEventArgs
		Public Sub New(e As MouseEventArgs, rowHandle As Integer, column As GridColumn, cellValue As Object)
			MyBase.New(e.Button, e.Clicks, e.X, e.Y, e.Delta)
			Me.RowHandle = rowHandle
			Me.Column = column
			Me.CellValue = cellValue
		End Sub
		Public ReadOnly Property RowHandle As Integer
		Public ReadOnly Property Column As GridColumn
		Public ReadOnly Property CellValue As Object
		Public Property Handled As Boolean
	End Class

	Public Class RowStyleEventArgs
		Inherits EventArgs
		Public Sub New(rowHandle As Integer, appearance As AppearanceObject)
			Me.RowHandle = rowHandle
			Me.Appearance = appearance
		End Sub
		Public ReadOnly Property RowHandle As Integer
		Public ReadOnly Property Appearance As AppearanceObject
		Public Property HighPriority As Boolean
	End Class

	Public Class RowCellStyleEventArgs
		Inherits RowStyleEventArgs
		Public Sub New(rowHandle As Integer, column As GridColumn, appearance As AppearanceObject, cellValue As Object)
			MyBase.New(rowHandle, appearance)
			Me.Column = column
			Me.CellValue = cellValue
		End Sub
		Public ReadOnly Property Column As GridColumn
		Public ReadOnly Property CellValue As Object
	End Class

	Public Class CustomRowCellEditEventArgs
		Inherits EventArgs
		Public Sub New(rowHandle As Integer, column As GridColumn, repositoryItem As DevExpress.XtraEditors.Repository.RepositoryItem, cellValue As Object)
			Me.RowHandle = rowHandle
			Me.Column = column
			Me.RepositoryItem = repositoryItem
			Me.CellValue = cellValue
		End Sub
		Public ReadOnly Property RowHandle As Integer
		Public ReadOnly Property Column As GridColumn
		Public Property RepositoryItem As DevExpress.XtraEditors.Repository.RepositoryItem
		Public ReadOnly Property CellValue As Object
	End Class

	Public Class InitNewRowEventArgs
		Inherits Views.Base.RowEventArgs
		Public Sub New(rowHandle As Integer)
			MyBase.New(rowHandle)
		End Sub
	End Class

	Public Class MasterRowEmptyEventArgs
		Inherits EventArgs
		Public Sub New(rowHandle As Integer, relationIndex As Integer)
			Me.RowHandle = rowHandle
			Me.RelationIndex = relationIndex
		End Sub
		Public ReadOnly Property RowHandle As Integer
		Public ReadOnly Property RelationIndex As Integer
		Public Property IsEmpty As Boolean
	End Class

	Public Class MasterRowGetChildListEventArgs
		Inherits EventArgs
		Public Sub New(rowHandle As Integer, relationIndex As Integer)
			Me.RowHandle = rowHandle
			Me.RelationIndex = relationIndex
		End Sub
		Public ReadOnly Property RowHandle As Integer
		Public ReadOnly Property RelationIndex As Integer
		Public Property ChildList As IList
	End Class

	Public Class MasterRowGetRelationCountEventArgs
		Inherits EventArgs
		Public Sub New(rowHandle As Integer, count As Integer)
			Me.RowHandle = rowHandle
			Me.RelationCount = count
		End Sub
		Public ReadOnly Property RowHandle As Integer
		Public Property RelationCount As Integer
	End Class

	Public Class MasterRowGetRelationNameEventArgs
		Inherits EventArgs
		Public Sub New(rowHandle As Integer, relationIndex As Integer, name As String)
			Me.RowHandle = rowHandle
			Me.RelationIndex = relationIndex
			Me.RelationName = name
		End Sub
		Public ReadOnly Property RowHandle As Integer
		Public ReadOnly Property RelationIndex As Integer
		Public Property RelationName As String
	End Class

	Public Class MasterRowGetLevelDefaultViewEventArgs
		Inherits EventArgs
		Public Sub New(rowHandle As Integer, relationIndex As Integer, view As Views.Base.BaseView)
			Me.RowHandle = rowHandle
			Me.RelationIndex = relationIndex
			Me.DefaultView = view
		End Sub
		Public ReadOnly Property RowHandle As Integer
		Public ReadOnly Property RelationIndex As Integer
		Public Property DefaultView As Views.Base.BaseView
	End Class
End Namespace

Namespace DevExpress.XtraGrid.Menu
	' The view's context menu; shown as a ContextMenuStrip by the GridControl.
	Public Class GridViewMenu
		Inherits DevExpress.Utils.Menu.DXPopupMenu
		Public Sub New(view As Views.Grid.GridView)
			Me.View = view
		End Sub
		Public ReadOnly Property View As Views.Grid.GridView
	End Class
End Namespace
