Imports System.ComponentModel
Imports DevExpress.Data
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports Belnorex.xUtils

Namespace xUi

	''' <summary>
	''' Column model of a grid view (a monitor's or a BelnorexGrid's): AddColumn and friends build the
	''' columns (plain paths, aggregates, joins, expressions), Selection gives the chosen rows,
	''' LoadUserDefaultView clears the view and asks LoadDefaultView for the columns.
	''' </summary>
	Public Class GridCustomisationHelper

		Private fView As GridView
		Private fSelection As New GridCheckSelectionGridViewHelper
		Private fEditable As Boolean

		''' <summary>Raised when the view needs its default columns.</summary>
		Public Event LoadDefaultView As EventHandler
		''' <summary>Raised after the default columns are in place.</summary>
		Public Event LoadDefaultViewCompleted As EventHandler

		Public Property DataType As Type
		Public Property Key As String
		Public Property Bar As Bar
		''' <summary>Removing a column from the view only hides it when True.</summary>
		Public Property RetainColumnOnHide As Boolean
		Public Property AllowDelete As Boolean

		Public ReadOnly Property View As GridView
			Get
				Return fView
			End Get
		End Property

		''' <summary>Columns added with an edit flag (or SetColumnEditable) can be edited when True.</summary>
		Public Property IsEditable As Boolean
			Get
				Return fEditable
			End Get
			Set(value As Boolean)
				fEditable = value
				If fView IsNot Nothing Then fView.OptionsBehavior.Editable = value
			End Set
		End Property

		''' <summary>The rows chosen by the user (ticked rows once RegisterGridCheckSelection ran, else selected rows).</summary>
		Public ReadOnly Property Selection As GridCheckSelectionGridViewHelper
			Get
				Return fSelection
			End Get
		End Property

		Public Sub Attach(dataType As Type, key As String, view As GridView, Optional bar As Bar = Nothing, Optional barManager As Object = Nothing, Optional popupMenu As Object = Nothing)
			Me.DataType = dataType
			Me.Key = key
			Me.Bar = bar
			' A monitor's view keeps the designer's editing: its designer columns disallow focus where
			' not edited in place, and the columns added here are read-only.
			fEditable = view.OptionsBehavior.Editable
			Attach(view)
		End Sub

		Public Sub Attach(view As GridView)
			fView = view
			fView.OptionsSelection.MultiSelect = True
			fView.OptionsBehavior.Editable = fEditable
			fSelection.View = view
		End Sub

		''' <summary>Adds a tick column whose ticks make up the Selection.</summary>
		Public Sub RegisterGridCheckSelection()
			If fView IsNot Nothing AndAlso fSelection.CheckColumn Is Nothing Then fSelection.Attach(fView, False)
		End Sub

		''' <summary>Clears the columns and builds the default view (there are no stored per-user views).</summary>
		Public Sub LoadUserDefaultView()
			LoadDefaultViewNow()
		End Sub

		Public Sub LoadDefaultViewNow()
			If fView Is Nothing Then Return
			Dim check = fSelection.CheckColumn
			For Each col In fView.Columns.Cast(Of GridColumn).ToList
				If col IsNot check Then fView.Columns.Remove(col)
			Next
			RaiseEvent LoadDefaultView(Me, EventArgs.Empty)
			RaiseEvent LoadDefaultViewCompleted(Me, EventArgs.Empty)
		End Sub

		''' <summary>Caption of a path: its last part, or the part before a generic last part ("Status.Title" = "Status").</summary>
		Public Shared Function CaptionOf(path As String) As String
			Dim parts = path.Split("."c)
			Dim generic = {"Title", "Name", "DisplayName", "Fullname", "FullName", "TradingName", "Code"}
			If parts.Length > 1 AndAlso generic.Contains(parts.Last) Then Return SplitWords(parts(parts.Length - 2))
			Return SplitWords(parts.Last)
		End Function

		Private Function NewColumn(fieldName As String, caption As String, hidden As Boolean, columnEdit As DevExpress.XtraEditors.Repository.RepositoryItem, allowEdit As Boolean) As GridColumn
			Dim col = fView.Columns.ColumnByFieldName(fieldName)
			If col Is Nothing Then
				col = fView.Columns.AddField(fieldName)
				col.Name = "col" & fieldName.Replace(".", "_").Replace(" ", "")
			End If
			col.Caption = If(caption, CaptionOf(fieldName))
			col.OptionsColumn.AllowEdit = allowEdit
			If columnEdit IsNot Nothing Then
				col.ColumnEdit = columnEdit
				If Not fView.GridControl Is Nothing AndAlso Not fView.GridControl.RepositoryItems.Contains(columnEdit) Then fView.GridControl.RepositoryItems.Add(columnEdit)
			End If
			col.Visible = Not hidden
			If Not hidden Then col.VisibleIndex = fView.Columns.Cast(Of GridColumn).Count(Function(c) c.Visible) - 1
			Return col
		End Function

		Public Function AddColumn(field As OperandProperty, Optional hidden As Boolean = False, Optional bindType As BindType = BindType.Default, Optional columnEdit As DevExpress.XtraEditors.Repository.RepositoryItem = Nothing) As GridColumn
			Return AddColumn(field.PropertyName, hidden, bindType, columnEdit)
		End Function

		Public Function AddColumn(field As String, Optional hidden As Boolean = False, Optional bindType As BindType = BindType.Default, Optional columnEdit As DevExpress.XtraEditors.Repository.RepositoryItem = Nothing) As GridColumn
			Return NewColumn(field, Nothing, hidden, columnEdit, columnEdit IsNot Nothing)
		End Function

		''' <summary>Column with a footer summary (the footer is shown).</summary>
		Public Function AddColumn(field As OperandProperty, summary As SummaryItemType, Optional hidden As Boolean = False, Optional bindType As BindType = BindType.Default, Optional columnEdit As DevExpress.XtraEditors.Repository.RepositoryItem = Nothing, Optional allowEdit As Boolean = False, Optional caption As String = Nothing) As GridColumn
			Dim col = NewColumn(field.PropertyName, caption, hidden, columnEdit, allowEdit OrElse columnEdit IsNot Nothing)
			If summary <> SummaryItemType.None Then
				col.Summary.Add(summary, col.FieldName, If(summary = SummaryItemType.Count, "{0:n0}", "{0:n2}"))
				fView.OptionsView.ShowFooter = True
			End If
			Return col
		End Function

		''' <summary>Column sorted in the given order (sortIndex = position among sorted columns).</summary>
		Public Function AddColumn(field As OperandProperty, sortOrder As ColumnSortOrder, sortIndex As Integer) As GridColumn
			Dim col = NewColumn(field.PropertyName, Nothing, False, Nothing, False)
			col.SortOrder = sortOrder
			col.SortIndex = sortIndex
			Return col
		End Function

		''' <summary>Handler of the column menus' ViewBarButtonItem: adds the column the item describes.</summary>
		Public Sub AddColumn(sender As Object, e As ItemClickEventArgs)
			Dim info = TryCast(If(TryCast(e?.Item, IColumnInfo), sender), IColumnInfo)
			If info Is Nothing OrElse String.IsNullOrEmpty(info.Field) Then Return
			Dim caption = If(String.IsNullOrEmpty(info.ColumnCaption), info.Caption, info.ColumnCaption)
			If info.IsOperatorField Then
				AddColumnExpression(caption, info.Field, info.Name)
			Else
				NewColumn(info.Field, caption, False, Nothing, False)
			End If
		End Sub

		Private Function AddUnbound(caption As String, expression As String, Optional fieldName As String = Nothing, Optional hidden As Boolean = False) As GridColumn
			Dim col = NewColumn(If(fieldName, caption.Replace(" ", "").Replace("_", "")), caption, hidden, Nothing, False)
			col.UnboundType = UnboundColumnType.Object
			col.UnboundExpression = expression
			Return col
		End Function

		Public Function AddColumnExpression(caption As String, expression As CriteriaOperator) As GridColumn
			Return AddUnbound(caption, expression.ToString)
		End Function

		Public Function AddColumnExpression(caption As String, expression As String, Optional fieldName As String = Nothing) As GridColumn
			Return AddUnbound(caption, expression, fieldName)
		End Function

		''' <summary>Aggregate over a collection of the row ("Notes[condition].Max(CreatedOn)").</summary>
		Public Function AddColumnAggregate(caption As String, collection As OperandProperty, Optional valueField As OperandProperty = Nothing, Optional aggregate As DevExpress.Data.Filtering.Aggregate = DevExpress.Data.Filtering.Aggregate.Count, Optional condition As CriteriaOperator = Nothing, Optional hidden As Boolean = False, Optional columnEdit As DevExpress.XtraEditors.Repository.RepositoryItem = Nothing) As GridColumn
			Dim where = If(ReferenceEquals(condition, Nothing), "", "[" & condition.ToString & "]")
			Dim value = If(valueField Is Nothing OrElse aggregate = DevExpress.Data.Filtering.Aggregate.Count OrElse aggregate = DevExpress.Data.Filtering.Aggregate.Exists, "", "[" & valueField.PropertyName & "]")
			Return AddUnbound(caption, $"[{collection.PropertyName}]{where}.{aggregate}({value})", Nothing, hidden)
		End Function

		''' <summary>Aggregate over the records of another type whose joinField points at the row's keyField.</summary>
		Public Function AddColumnJoin(caption As String, joinType As Type, keyField As OperandProperty, joinField As OperandProperty, Optional aggregate As DevExpress.Data.Filtering.Aggregate = DevExpress.Data.Filtering.Aggregate.Count, Optional condition As CriteriaOperator = Nothing) As GridColumn
			Dim link = New BinaryOperator(New OperandProperty(joinField.PropertyName), New OperandProperty("^." & keyField.PropertyName), BinaryOperatorType.Equal)
			Dim where = If(ReferenceEquals(condition, Nothing), CType(link, CriteriaOperator), CriteriaOperator.And(link, condition))
			Return AddUnbound(caption, $"[<{joinType.Name}>][{where}].{aggregate}()")
		End Function

		''' <summary>Makes the column of the field editable, with the given in-grid editor.</summary>
		Public Sub SetColumnEditable(field As OperandProperty, Optional columnEdit As DevExpress.XtraEditors.Repository.RepositoryItem = Nothing)
			If fView Is Nothing Then Return
			Dim col = fView.Columns.ColumnByFieldName(field.PropertyName)
			If col Is Nothing Then col = NewColumn(field.PropertyName, Nothing, False, columnEdit, True)
			col.OptionsColumn.AllowEdit = True
			col.OptionsColumn.ReadOnly = False
			If columnEdit IsNot Nothing Then
				col.ColumnEdit = columnEdit
				If fView.GridControl IsNot Nothing AndAlso Not fView.GridControl.RepositoryItems.Contains(columnEdit) Then fView.GridControl.RepositoryItems.Add(columnEdit)
			End If
			IsEditable = True
		End Sub

		''' <summary>Hides (RetainColumnOnHide) or removes a column.</summary>
		Public Sub RemoveColumn(col As GridColumn)
			If RetainColumnOnHide Then col.Visible = False Else fView.Columns.Remove(col)
		End Sub

	End Class

	''' <summary>
	''' Row choice of a grid view: with a tick column (Attach) the ticked rows, otherwise the selected
	''' rows. Rows are kept by object, so ticks survive sorting.
	''' </summary>
	Public Class GridCheckSelectionGridViewHelper

		Private WithEvents fView As GridView
		Private ReadOnly fChecked As New List(Of Object)
		Private fCheckOnRowClick As Boolean

		Public Property CheckColumn As GridColumn

		Public Property View As GridView
			Get
				Return fView
			End Get
			Set(value As GridView)
				fView = value
			End Set
		End Property

		''' <summary>Adds the tick column; checkOnRowClick = a click anywhere on the row ticks it.</summary>
		Public Sub Attach(view As GridView, checkOnRowClick As Boolean)
			fView = view
			fCheckOnRowClick = checkOnRowClick
			If CheckColumn Is Nothing OrElse Not view.Columns.Contains(CheckColumn) Then
				CheckColumn = view.Columns.AddField("CheckMarkSelection")
				CheckColumn.Caption = "Select"
				CheckColumn.UnboundType = UnboundColumnType.Boolean
				CheckColumn.OptionsColumn.AllowEdit = True
				CheckColumn.Width = 40
				CheckColumn.Visible = True
				CheckColumn.VisibleIndex = 0
			End If
		End Sub

		Public ReadOnly Property SelectedCount As Integer
			Get
				If fView Is Nothing Then Return 0
				If CheckColumn Is Nothing Then Return fView.GetSelectedRows.Count(Function(h) fView.IsDataRow(h))
				Return fChecked.Count
			End Get
		End Property

		Public Function GetSelectedRow(index As Integer) As Object
			If CheckColumn Is Nothing Then Return fView.GetRow(fView.GetSelectedRows.Where(Function(h) fView.IsDataRow(h)).ElementAt(index))
			Return fChecked(index)
		End Function

		Public Function IsRowSelected(rowHandle As Integer) As Boolean
			If CheckColumn Is Nothing Then Return fView.IsRowSelected(rowHandle)
			Return fChecked.Contains(fView.GetRow(rowHandle))
		End Function

		Public Sub SelectRow(rowHandle As Integer, selected As Boolean)
			If CheckColumn Is Nothing Then
				If selected Then fView.SelectRow(rowHandle) Else fView.UnselectRow(rowHandle)
			Else
				fView.SetRowCellValue(rowHandle, CheckColumn, selected)
			End If
		End Sub

		Public Sub SelectAll()
			If CheckColumn Is Nothing Then
				fView?.SelectAll()
				Return
			End If
			For i = 0 To fView.DataRowCount - 1
				SelectRow(fView.GetVisibleRowHandle(i), True)
			Next
			fView.Invalidate()
		End Sub

		Public Sub ClearSelection()
			If CheckColumn Is Nothing Then
				fView?.ClearSelection()
				Return
			End If
			For i = 0 To fView.DataRowCount - 1
				SelectRow(fView.GetVisibleRowHandle(i), False)
			Next
			fChecked.Clear()
			fView.Invalidate()
		End Sub

		Private Sub fView_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles fView.CustomUnboundColumnData
			If e.Column IsNot CheckColumn OrElse CheckColumn Is Nothing Then Return
			If e.IsGetData Then
				e.Value = fChecked.Contains(e.Row)
			ElseIf CBool(If(e.Value, False)) Then
				If Not fChecked.Contains(e.Row) Then fChecked.Add(e.Row)
			Else
				fChecked.Remove(e.Row)
			End If
		End Sub

		Private Sub fView_RowCellClick(sender As Object, e As RowCellClickEventArgs) Handles fView.RowCellClick
			If CheckColumn Is Nothing OrElse Not fView.IsDataRow(e.RowHandle) Then Return
			If e.Column Is CheckColumn OrElse fCheckOnRowClick Then
				SelectRow(e.RowHandle, Not IsRowSelected(e.RowHandle))
				fView.Invalidate()
			End If
		End Sub

		Private Sub fView_DataSourceChanged(sender As Object, e As EventArgs) Handles fView.DataSourceChanged
			fChecked.Clear()
		End Sub

	End Class

	''' <summary>Column descriptor of the column menus (ViewBarButtonItem / ViewBarSubItem).</summary>
	Public Interface IColumnInfo
		Property Caption As String
		Property Name As String
		Property ParentItem As BarItem
		Property IsOperatorField As Boolean
		Property Field As String
		Property ColumnCaption As String
	End Interface

End Namespace

''' <summary>Raised by BelnorexGrid before its stored view is applied; Handled skips the default view.</summary>
Public Class CustomGridViewCustomisationInfoEventArgs
	Inherits EventArgs
	Public Sub New(key As String)
		Me.Key = key
	End Sub
	Public ReadOnly Property Key As String
	Public Property Handled As Boolean
End Class

''' <summary>BelnorexGrid.RowDoubleClick: the row (record or ViewRecord) and its view.</summary>
Public Class RowDoubleClickEventArgs
	Inherits EventArgs
	Public Sub New(gridView As GridView, rowHandle As Integer, rowObject As Object)
		Me.GridView = gridView
		Me.RowHandle = rowHandle
		Me.RowObject = rowObject
	End Sub
	Public ReadOnly Property GridView As GridView
	Public ReadOnly Property RowHandle As Integer
	Public ReadOnly Property RowObject As Object
End Class
