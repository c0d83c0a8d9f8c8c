' Stand-in for DevExpress XtraGrid base views (not served here): BaseView and ColumnView keep the
' rows of the grid's data source, filtered (criteria + CustomRowFilter), sorted and grouped, with
' focus, selection and cell values by row handle; the GridControl shows them.
Imports System.ComponentModel
Imports System.Data
Imports DevExpress.Data
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Internal

Namespace DevExpress.XtraGrid.Views.Base
	Public MustInherit Class BaseView
		Inherits Component
		Implements ISupportInitialize

		Public Sub New()
		End Sub
		Public Sub New(grid As GridControl)
			Me.GridControl = grid
		End Sub

		Public Property Name As String = ""
		Public Property Tag As Object
		Public Property ViewCaption As String = ""
		Public Property GridControl As GridControl
		Public Property ParentView As BaseView
		Public Property SourceRowHandle As Integer = GridControl.InvalidRowHandle
		Public Property LevelName As String = ""
		Protected fUpdateCount As Integer

		Public ReadOnly Property IsDetailView As Boolean
			Get
				Return ParentView IsNot Nothing
			End Get
		End Property

		Public Overridable ReadOnly Property DataSource As Object
			Get
				Return If(GridControl Is Nothing, Nothing, GridControl.DataSource)
			End Get
		End Property

		Public Sub BeginUpdate()
			fUpdateCount += 1
		End Sub
		Public Sub EndUpdate()
			fUpdateCount = Math.Max(0, fUpdateCount - 1)
			If fUpdateCount = 0 Then LayoutChanged()
		End Sub
		Public Sub BeginDataUpdate()
			BeginUpdate()
		End Sub
		Public Sub EndDataUpdate()
			EndUpdate()
			RefreshData()
		End Sub
		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
			BeginUpdate()
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
			EndUpdate()
		End Sub

		Public Overridable Sub RefreshData()
			LayoutChanged()
		End Sub

		Public Overridable Sub LayoutChanged()
			If fUpdateCount = 0 AndAlso GridControl IsNot Nothing Then GridControl.ViewChanged(Me)
		End Sub

		Public Sub Invalidate()
			LayoutChanged()
		End Sub

		Public Sub Focus()
			If GridControl IsNot Nothing Then GridControl.Focus()
		End Sub

		Public Event DataSourceChanged As EventHandler
		Public Event Click As EventHandler
		Public Event DoubleClick As EventHandler
		Public Event MouseDown As MouseEventHandler
		Public Event MouseUp As MouseEventHandler
		Public Event KeyDown As KeyEventHandler
		Public Event GotFocus As EventHandler
		Public Event LostFocus As EventHandler

		Friend Sub RaiseDataSourceChanged()
			RaiseEvent DataSourceChanged(Me, EventArgs.Empty)
		End Sub
		Friend Sub RaiseClick(e As EventArgs)
			RaiseEvent Click(Me, e)
		End Sub
		Friend Sub RaiseDoubleClick(e As EventArgs)
			RaiseEvent DoubleClick(Me, e)
		End Sub
		Friend Sub RaiseMouseDown(e As MouseEventArgs)
			RaiseEvent MouseDown(Me, e)
		End Sub
		Friend Sub RaiseMouseUp(e As MouseEventArgs)
			RaiseEvent MouseUp(Me, e)
		End Sub
		Friend Sub RaiseKeyDown(e As KeyEventArgs)
			RaiseEvent KeyDown(Me, e)
		End Sub

		Public Overridable Function GetRow(rowHandle As Integer) As Object
			Return Nothing
		End Function

		' The control that shows this view inside the GridControl.
		Friend MustOverride Function CreatePresenter() As Control
	End Class

	Public Class ColumnViewOptionsBehavior
		Public Property Editable As Boolean = True
		Public Property [ReadOnly] As Boolean
		Public Property AllowAddRows As DefaultBoolean = DefaultBoolean.Default
		Public Property AllowDeleteRows As DefaultBoolean = DefaultBoolean.Default
		Public Property AllowPixelScrolling As DefaultBoolean = DefaultBoolean.Default
		Public Property AutoExpandAllGroups As Boolean
		Public Property AllowExpandCollapse As Boolean = True
		Public Property AllowRuntimeCustomization As Boolean = True
		Public Property EditorShowMode As Integer
		Public Property FocusLeaveOnTab As Boolean
		Public Property AutoPopulateColumns As Boolean = True
		Public Property AllowIncrementalSearch As Boolean
		Public Property ImmediateUpdateRowPosition As Boolean = True
	End Class

	Public Class ColumnViewOptionsSelection
		Public Property MultiSelect As Boolean
		Public Property MultiSelectMode As Views.Grid.GridMultiSelectMode
		Public Property EnableAppearanceFocusedCell As Boolean = True
		Public Property EnableAppearanceFocusedRow As Boolean = True
		Public Property EnableAppearanceHideSelection As Boolean = True
		Public Property InvertSelection As Boolean
		Public Property CheckBoxSelectorColumnWidth As Integer
		Public Property ShowCheckBoxSelectorInColumnHeader As DefaultBoolean
	End Class

	Public Class ColumnViewOptionsFilter
		Public Property AllowFilterEditor As Boolean = True
		Public Property AllowColumnMRUFilterList As Boolean = True
		Public Property AllowMRUFilterList As Boolean = True
		Public Property AllowFilterIncrementalSearch As Boolean = True
		Public Property ShowAllTableValuesInFilterPopup As Boolean
	End Class

	Public Class ColumnViewOptionsFind
		Public Property AlwaysVisible As Boolean
		Public Property AllowFindPanel As Boolean = True
		Public Property FindNullPrompt As String = ""
	End Class

	Public Class OptionsColumnLayout
		Public Property StoreAllOptions As Boolean
		Public Property StoreAppearance As Boolean
		Public Property StoreLayout As Boolean = True
		Public Property AddNewColumns As Boolean = True
		Public Property RemoveOldColumns As Boolean = True
	End Class

	Public Class ColumnViewOptionsLayout
		Public ReadOnly Property Columns As New OptionsColumnLayout()
		Public Property LayoutVersion As String = ""
		Public Property StoreAllOptions As Boolean
		Public Property StoreAppearance As Boolean
		Public Property StoreDataSettings As Boolean = True
		Public Property StoreVisualOptions As Boolean = True
	End Class

	Public Class ColumnViewOptionsView
		Public Property ShowButtonMode As ShowButtonModeEnum
		Public Property ShowViewCaption As Boolean
		Public Property AnimationType As GridAnimationType
	End Class

	Public Enum ShowButtonModeEnum
		[Default]
		ShowAlways
		ShowForFocusedCell
		ShowForFocusedRow
		ShowOnlyInEditor
	End Enum

	Public Enum GridAnimationType
		[Default]
		NeverAnimate
		AnimateAllContent
		AnimateFocusedItem
	End Enum

	Public MustInherit Class ColumnView
		Inherits BaseView

		Private fColumns As GridColumnCollection
		Private fSortInfo As GridColumnSortInfoCollection
		Private fList As IList
		Private fProps As PropertyDescriptorCollection
		Private fBindingList As IBindingList
		Private fRows As List(Of Integer)
		Private fDisplay As List(Of Integer)
		Private fGroups As List(Of GroupRow)
		Private fFocused As Integer = GridControl.InvalidRowHandle
		' The row AddNewRow added: it goes by the new-item row's handle until it is accepted.
		Private fNewItem As Object
		Private ReadOnly fSelected As New List(Of Integer)
		Private fFilterText As String = ""
		Private fFilterEnabled As Boolean = True
		Friend fChildSource As Object
		''' <summary>
		''' Starts empty, so every group first shows expanded, and
		''' OptionsBehavior.AutoExpandAllGroups has no effect; in DevExpress grouped rows start
		''' collapsed unless AutoExpandAllGroups is set.
		''' </summary>
		Friend ReadOnly Collapsed As New HashSet(Of String)

		Public Sub New()
			fColumns = New GridColumnCollection(Me)
			fSortInfo = New GridColumnSortInfoCollection(Me)
		End Sub

		Public ReadOnly Property Columns As GridColumnCollection
			Get
				Return fColumns
			End Get
		End Property
		Public ReadOnly Property SortInfo As GridColumnSortInfoCollection
			Get
				Return fSortInfo
			End Get
		End Property
		Public ReadOnly Property OptionsBehavior As New ColumnViewOptionsBehavior()
		Public ReadOnly Property OptionsSelection As New ColumnViewOptionsSelection()
		Public ReadOnly Property OptionsFilter As New ColumnViewOptionsFilter()
		Public ReadOnly Property OptionsFind As New ColumnViewOptionsFind()
		Public ReadOnly Property OptionsLayout As New ColumnViewOptionsLayout()
		Public ReadOnly Property Appearance As New ViewAppearances()
		Public Property ActiveEditor As DevExpress.XtraEditors.BaseEdit
		Public Property FocusedColumn As GridColumn
		Public Property EditingValue As Object

		Friend Overridable Function CreateColumn() As GridColumn
			Return New GridColumn()
		End Function

		Public Overrides ReadOnly Property DataSource As Object
			Get
				If fChildSource IsNot Nothing Then Return fChildSource
				Return MyBase.DataSource
			End Get
		End Property

#Region "Data"
		Friend ReadOnly Property List As IList
			Get
				If fList Is Nothing Then
					fList = ListData.ResolveList(DataSource, If(GridControl Is Nothing OrElse fChildSource IsNot Nothing, Nothing, GridControl.DataMember))
					fProps = ListData.GetProperties(fList)
					fBindingList = TryCast(fList, IBindingList)
					If fBindingList IsNot Nothing Then AddHandler fBindingList.ListChanged, AddressOf OnListChanged
					If OptionsBehavior.AutoPopulateColumns AndAlso fColumns.Count = 0 AndAlso DataSource IsNot Nothing Then PopulateColumns()
				End If
				Return fList
			End Get
		End Property

		Friend ReadOnly Property Properties As PropertyDescriptorCollection
			Get
				Dim l = List
				Return fProps
			End Get
		End Property

		Private Sub OnListChanged(sender As Object, e As ListChangedEventArgs)
			If e.ListChangedType = ListChangedType.ItemChanged Then
				LayoutChanged()
			Else
				InvalidateRows()
			End If
		End Sub

		Friend Sub ResetData()
			If fBindingList IsNot Nothing Then RemoveHandler fBindingList.ListChanged, AddressOf OnListChanged
			fList = Nothing
			fBindingList = Nothing
			fSelected.Clear()
			InvalidateRows()
			RaiseDataSourceChanged()
			If RowCount > 0 AndAlso fFocused = GridControl.InvalidRowHandle Then SetFocus(0)
		End Sub

		Friend Sub InvalidateRows()
			fRows = Nothing
			fDisplay = Nothing
			LayoutChanged()
		End Sub

		Public Overrides Sub RefreshData()
			InvalidateRows()
		End Sub

		Public Sub PopulateColumns()
			Dim props = fProps
			If props Is Nothing Then Return
			BeginUpdate()
			For Each p As PropertyDescriptor In props
				If p.IsBrowsable AndAlso Not GetType(IList).IsAssignableFrom(p.PropertyType) Then
					Dim c = CreateColumn()
					c.FieldName = p.Name
					c.Caption = p.DisplayName
					fColumns.Add(c)
					c.Visible = True
				End If
			Next
			EndUpdate()
		End Sub

		Friend Sub OnColumnChanged(data As Boolean)
			If data Then fRows = Nothing : fDisplay = Nothing
			LayoutChanged()
		End Sub

		Friend Function GetColumnType(c As GridColumn) As Type
			If c.UnboundType <> UnboundColumnType.Bound Then
				Select Case c.UnboundType
					Case UnboundColumnType.Boolean : Return GetType(Boolean)
					Case UnboundColumnType.DateTime : Return GetType(DateTime)
					Case UnboundColumnType.Decimal : Return GetType(Decimal)
					Case UnboundColumnType.Integer : Return GetType(Integer)
					Case UnboundColumnType.String : Return GetType(String)
				End Select
				Return GetType(Object)
			End If
			Dim p = If(Properties Is Nothing, Nothing, Properties.Find(c.FieldName, True))
			If p IsNot Nothing Then Return p.PropertyType
			Dim t = ListData.ItemType(List)
			If t IsNot Nothing Then
				For Each part In c.FieldName.Split("."c)
					Dim pi = t.GetProperty(part)
					If pi Is Nothing Then Return GetType(Object)
					t = pi.PropertyType
				Next
				Return t
			End If
			Return GetType(Object)
		End Function

		Private Sub EnsureRows()
			If fRows IsNot Nothing Then Return
			Dim l = List
			Dim rows As New List(Of Integer)
			Dim evaluator As DevExpress.Data.Filtering.Helpers.ExpressionEvaluator = Nothing
			Dim crit = If(fFilterEnabled, ActiveFilterCriteria, Nothing)
			If Not ReferenceEquals(crit, Nothing) Then evaluator = New DevExpress.Data.Filtering.Helpers.ExpressionEvaluator(fProps, crit)
			For i = 0 To l.Count - 1
				Dim visible = True
				If evaluator IsNot Nothing Then
					Try
						visible = evaluator.Fit(l(i))
					Catch ex As Exception
						visible = True
					End Try
				End If
				Dim e As New RowFilterEventArgs(i, visible)
				RaiseEvent CustomRowFilter(Me, e)
				' With no active filter, e.Visible is used even when the handler leaves Handled
				' false; DevExpress ignores e.Visible unless Handled is set to true.
				If e.Handled OrElse evaluator Is Nothing Then visible = e.Visible
				If visible Then rows.Add(i)
			Next
			Dim keys = GroupedColumns.Concat(SortInfo.Select(Function(s) s.Column).Where(Function(c) c.GroupIndex < 0)).Distinct().ToList()
			If keys.Count > 0 Then
				Dim cmp = Comparer(Of Integer).Create(Function(a, b)
					For Each c In keys
						Dim r = ListData.Compare(GetListSourceRowCellValue(a, c), GetListSourceRowCellValue(b, c))
						If r <> 0 Then Return If(c.SortOrder = ColumnSortOrder.Descending, -r, r)
					Next
					Return a.CompareTo(b)
				End Function)
				rows = rows.OrderBy(Function(r) r, cmp).ToList()
			End If
			fRows = rows
			BuildDisplay()
			' The row added shows as the new-item row.
			Dim n = If(fNewItem Is Nothing, -1, rows.IndexOf(l.IndexOf(fNewItem)))
			If n >= 0 AndAlso fDisplay.Contains(n) Then fDisplay(fDisplay.IndexOf(n)) = GridControl.NewItemRowHandle
		End Sub

		Friend Class GroupRow
			Public Column As GridColumn
			Public Value As Object
			Public Level As Integer
			Public Key As String
			Public Rows As New List(Of Integer)
		End Class

		Friend ReadOnly Property GroupedColumns As List(Of GridColumn)
			Get
				Return fColumns.Where(Function(c) c.GroupIndex >= 0).OrderBy(Function(c) c.GroupIndex).ToList()
			End Get
		End Property

		' Display sequence: data row handles (>= 0) interleaved with group row handles (< 0).
		Private Sub BuildDisplay()
			Dim gcols = GroupedColumns
			fGroups = New List(Of GroupRow)
			fDisplay = New List(Of Integer)
			If gcols.Count = 0 Then
				fDisplay.AddRange(Enumerable.Range(0, fRows.Count))
				Return
			End If
			Dim open(gcols.Count - 1) As GroupRow
			For h = 0 To fRows.Count - 1
				Dim hiddenBy As String = Nothing
				Dim parentKey = ""
				For lv = 0 To gcols.Count - 1
					Dim v = GetListSourceRowCellValue(fRows(h), gcols(lv))
					If open(lv) Is Nothing OrElse ListData.Compare(open(lv).Value, v) <> 0 OrElse (lv > 0 AndAlso open(lv).Key.StartsWith(parentKey) = False) Then
						Dim g As New GroupRow With {.Column = gcols(lv), .Value = v, .Level = lv, .Key = parentKey & "|" & If(v, "").ToString()}
						fGroups.Add(g)
						open(lv) = g
						For k = lv + 1 To gcols.Count - 1
							open(k) = Nothing
						Next
						If hiddenBy Is Nothing Then fDisplay.Add(-fGroups.Count)
					End If
					open(lv).Rows.Add(h)
					parentKey = open(lv).Key
					If hiddenBy Is Nothing AndAlso Collapsed.Contains(open(lv).Key) Then hiddenBy = open(lv).Key
				Next
				If hiddenBy Is Nothing Then fDisplay.Add(h)
			Next
		End Sub

		Friend ReadOnly Property DisplayRows As List(Of Integer)
			Get
				EnsureRows()
				Return fDisplay
			End Get
		End Property

		Friend Function GetGroup(rowHandle As Integer) As GroupRow
			EnsureRows()
			Dim i = -(rowHandle + 1) ' no overflow for InvalidRowHandle (Integer.MinValue)
			If rowHandle >= 0 OrElse i >= fGroups.Count Then Return Nothing
			Return fGroups(i)
		End Function

		Friend Sub ToggleGroup(rowHandle As Integer)
			Dim g = GetGroup(rowHandle)
			If g Is Nothing Then Return
			If Not Collapsed.Remove(g.Key) Then Collapsed.Add(g.Key)
			fDisplay = Nothing
			fRows = Nothing
			LayoutChanged()
		End Sub

		Public Sub ExpandAllGroups()
			Collapsed.Clear()
			InvalidateRows()
		End Sub

		Public Sub CollapseAllGroups()
			EnsureRows()
			For Each g In fGroups
				Collapsed.Add(g.Key)
			Next
			InvalidateRows()
		End Sub

		Private fGroupCount As Integer = -1

		' Set as the designer does before SortInfo.AddRange: the first n SortInfo columns are grouped.
		Public Property GroupCount As Integer
			Get
				Return GroupedColumns.Count
			End Get
			Set(value As Integer)
				fGroupCount = value
				ApplyGroupCount()
			End Set
		End Property

		Friend Sub ApplyGroupCount()
			If fGroupCount < 0 OrElse SortInfo.Count < fGroupCount Then Return
			Dim n = fGroupCount
			fGroupCount = -1
			For Each c As GridColumn In Columns
				Dim i = SortInfo.FindIndex(Function(s) s.Column Is c)
				c.GroupIndex = If(i >= 0 AndAlso i < n, i, -1)
			Next
		End Sub

		Public Function GetGroupRowValue(rowHandle As Integer) As Object
			Dim g = GetGroup(rowHandle)
			Return If(g Is Nothing, Nothing, g.Value)
		End Function

		Public Function GetGroupRowValue(rowHandle As Integer, column As GridColumn) As Object
			Return GetGroupRowValue(rowHandle)
		End Function

		Public Function GetChildRowCount(rowHandle As Integer) As Integer
			Dim g = GetGroup(rowHandle)
			Return If(g Is Nothing, 0, g.Rows.Count)
		End Function

		Public Function GetChildRowHandle(rowHandle As Integer, index As Integer) As Integer
			Dim g = GetGroup(rowHandle)
			Return If(g Is Nothing OrElse index >= g.Rows.Count, GridControl.InvalidRowHandle, g.Rows(index))
		End Function

		Public Function IsGroupRow(rowHandle As Integer) As Boolean
			Return GetGroup(rowHandle) IsNot Nothing
		End Function

		Public Function GetRowLevel(rowHandle As Integer) As Integer
			Dim g = GetGroup(rowHandle)
			If g IsNot Nothing Then Return g.Level
			Return GroupCount
		End Function

		Public ReadOnly Property DataRowCount As Integer
			Get
				EnsureRows()
				Return fRows.Count
			End Get
		End Property

		Public ReadOnly Property RowCount As Integer
			Get
				Return DisplayRows.Count
			End Get
		End Property

		Public Function IsDataRow(rowHandle As Integer) As Boolean
			Return rowHandle >= 0 AndAlso rowHandle < DataRowCount
		End Function

		Public Function IsValidRowHandle(rowHandle As Integer) As Boolean
			Return IsDataRow(rowHandle) OrElse IsGroupRow(rowHandle)
		End Function

		Public Function IsNewItemRow(rowHandle As Integer) As Boolean
			Return rowHandle = GridControl.NewItemRowHandle
		End Function

		Public Function GetDataSourceRowIndex(rowHandle As Integer) As Integer
			If rowHandle = GridControl.NewItemRowHandle AndAlso fNewItem IsNot Nothing Then Return List.IndexOf(fNewItem)
			If Not IsDataRow(rowHandle) Then Return -1
			Return fRows(rowHandle)
		End Function

		Public Function GetRowHandle(listSourceRowIndex As Integer) As Integer
			EnsureRows()
			Return fRows.IndexOf(listSourceRowIndex)
		End Function

		Public Function GetVisibleIndex(rowHandle As Integer) As Integer
			Return DisplayRows.IndexOf(rowHandle)
		End Function

		Public Function GetVisibleRowHandle(visibleIndex As Integer) As Integer
			Dim d = DisplayRows
			Return If(visibleIndex >= 0 AndAlso visibleIndex < d.Count, d(visibleIndex), GridControl.InvalidRowHandle)
		End Function

		Public Overrides Function GetRow(rowHandle As Integer) As Object
			Dim i = GetDataSourceRowIndex(rowHandle)
			Return If(i < 0 OrElse i >= List.Count, Nothing, List(i))
		End Function

		Public Function GetDataRow(rowHandle As Integer) As DataRow
			Dim r = GetRow(rowHandle)
			If TypeOf r Is DataRowView Then Return DirectCast(r, DataRowView).Row
			Return TryCast(r, DataRow)
		End Function

		Public Function GetFocusedRow() As Object
			Return GetRow(fFocused)
		End Function

		Public Function GetFocusedDataRow() As DataRow
			Return GetDataRow(fFocused)
		End Function

		Public Function GetFocusedDataSourceRowIndex() As Integer
			Return GetDataSourceRowIndex(fFocused)
		End Function

		Public Function FindRow(row As Object) As Integer
			If row Is Nothing Then Return GridControl.InvalidRowHandle
			Return GetRowHandle(List.IndexOf(row))
		End Function

		Public Function LocateByValue(fieldName As String, value As Object) As Integer
			For h = 0 To DataRowCount - 1
				If Equals(GetRowCellValue(h, fieldName), value) Then Return h
			Next
			Return GridControl.InvalidRowHandle
		End Function

		Friend Function GetListSourceRowCellValue(listIndex As Integer, column As GridColumn) As Object
			Dim row = List(listIndex)
			If column.UnboundType <> UnboundColumnType.Bound Then
				If Not String.IsNullOrEmpty(column.UnboundExpression) Then
					Try
						Return New DevExpress.Data.Filtering.Helpers.ExpressionEvaluator(fProps, CriteriaOperator.Parse(column.UnboundExpression)).Evaluate(row)
					Catch ex As Exception
						Return Nothing
					End Try
				End If
				Dim e As New CustomColumnDataEventArgs(column, listIndex, row, Nothing, True)
				RaiseEvent CustomUnboundColumnData(Me, e)
				Return e.Value
			End If
			Return ListData.GetValue(row, column.FieldName, fProps)
		End Function

		Public Function GetRowCellValue(rowHandle As Integer, column As GridColumn) As Object
			If column Is Nothing Then Return Nothing
			If IsGroupRow(rowHandle) Then Return If(GetGroup(rowHandle).Column Is column, GetGroupRowValue(rowHandle), Nothing)
			Dim i = GetDataSourceRowIndex(rowHandle)
			If i < 0 Then Return Nothing
			Return GetListSourceRowCellValue(i, column)
		End Function

		Public Function GetRowCellValue(rowHandle As Integer, fieldName As String) As Object
			Dim c = fColumns.ColumnByFieldName(fieldName)
			If c IsNot Nothing Then Return GetRowCellValue(rowHandle, c)
			Return ListData.GetValue(GetRow(rowHandle), fieldName, Properties)
		End Function

		Public Function GetFocusedRowCellValue(column As GridColumn) As Object
			Return GetRowCellValue(fFocused, column)
		End Function

		Public Function GetFocusedRowCellValue(fieldName As String) As Object
			Return GetRowCellValue(fFocused, fieldName)
		End Function

		Public Function GetListSourceRowCellValue(listSourceRowIndex As Integer, fieldName As String) As Object
			Dim c = fColumns.ColumnByFieldName(fieldName)
			If c IsNot Nothing Then Return GetListSourceRowCellValue(listSourceRowIndex, c)
			Return ListData.GetValue(List(listSourceRowIndex), fieldName, Properties)
		End Function

		Public Function GetRowCellDisplayText(rowHandle As Integer, column As GridColumn) As String
			Return GetDisplayText(rowHandle, column, GetRowCellValue(rowHandle, column))
		End Function

		Public Function GetRowCellDisplayText(rowHandle As Integer, fieldName As String) As String
			Return GetRowCellDisplayText(rowHandle, fColumns.ColumnByFieldName(fieldName))
		End Function

		Public Function GetFocusedRowCellDisplayText(column As GridColumn) As String
			Return GetRowCellDisplayText(fFocused, column)
		End Function

		Friend Function GetDisplayText(rowHandle As Integer, column As GridColumn, value As Object) As String
			If column Is Nothing Then Return ""
			Dim text As String
			If column.ColumnEdit IsNot Nothing Then
				text = column.ColumnEdit.GetDisplayText(value)
			Else
				text = ListData.FormatValue(value, column.DisplayFormat.FormatString)
			End If
			Dim e As New CustomColumnDisplayTextEventArgs(column, GetDataSourceRowIndex(rowHandle), value, text)
			RaiseEvent CustomColumnDisplayText(Me, e)
			Return e.DisplayText
		End Function

		Public Sub SetRowCellValue(rowHandle As Integer, column As GridColumn, value As Object)
			If column Is Nothing Then Return
			Dim i = GetDataSourceRowIndex(rowHandle)
			If i < 0 Then Return
			Dim row = List(i)
			If column.UnboundType <> UnboundColumnType.Bound Then
				RaiseEvent CustomUnboundColumnData(Me, New CustomColumnDataEventArgs(column, i, row, value, False))
			Else
				ListData.SetValue(row, column.FieldName, value, fProps)
			End If
			RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(rowHandle, column, value))
			LayoutChanged()
		End Sub

		Public Sub SetRowCellValue(rowHandle As Integer, fieldName As String, value As Object)
			Dim c = fColumns.ColumnByFieldName(fieldName)
			If c IsNot Nothing Then
				SetRowCellValue(rowHandle, c, value)
			Else
				ListData.SetValue(GetRow(rowHandle), fieldName, value, Properties)
				LayoutChanged()
			End If
		End Sub

		Public Sub SetFocusedRowCellValue(column As GridColumn, value As Object)
			SetRowCellValue(fFocused, column, value)
		End Sub

		Public Sub SetFocusedRowCellValue(fieldName As String, value As Object)
			SetRowCellValue(fFocused, fieldName, value)
		End Sub

		Public Sub SetFocusedValue(value As Object)
			SetRowCellValue(fFocused, FocusedColumn, value)
		End Sub

		Public Function GetFocusedValue() As Object
			Return GetRowCellValue(fFocused, FocusedColumn)
		End Function

		Public Function GetFocusedDisplayText() As String
			Return GetRowCellDisplayText(fFocused, FocusedColumn)
		End Function
#End Region

#Region "Focus and selection"
		Public Property FocusedRowHandle As Integer
			Get
				Return fFocused
			End Get
			Set(value As Integer)
				SetFocus(value)
			End Set
		End Property

		Friend Sub SetFocus(value As Integer)
			If Not IsValidRowHandle(value) AndAlso value <> GridControl.NewItemRowHandle Then value = GridControl.InvalidRowHandle
			If value = fFocused Then Return
			Dim prev = fFocused
			fFocused = value
			' Focus leaving the new row accepts it.
			If prev = GridControl.NewItemRowHandle Then fNewItem = Nothing : InvalidateRows()
			If Not OptionsSelection.MultiSelect Then
				fSelected.Clear()
				If IsValidRowHandle(value) Then fSelected.Add(value)
			End If
			RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(prev, value))
			RaiseEvent FocusedRowObjectChanged(Me, New FocusedRowObjectChangedEventArgs(value, GetRow(value)))
			If GridControl IsNot Nothing Then GridControl.OnFocusedRowChanged(Me)
		End Sub

		Public Function GetSelectedRows() As Integer()
			If Not OptionsSelection.MultiSelect Then Return If(IsValidRowHandle(fFocused), {fFocused}, New Integer() {})
			Return fSelected.Where(Function(h) IsValidRowHandle(h)).ToArray()
		End Function

		Public ReadOnly Property SelectedRowsCount As Integer
			Get
				Return GetSelectedRows().Length
			End Get
		End Property

		Public Function IsRowSelected(rowHandle As Integer) As Boolean
			Return GetSelectedRows().Contains(rowHandle)
		End Function

		Friend Sub SetSelection(rowHandles As IEnumerable(Of Integer))
			Dim n = rowHandles.ToList()
			If n.SequenceEqual(fSelected) Then Return
			fSelected.Clear()
			fSelected.AddRange(n)
			RaiseSelectionChanged()
		End Sub

		Public Sub SelectRow(rowHandle As Integer)
			If fSelected.Contains(rowHandle) OrElse Not IsValidRowHandle(rowHandle) Then Return
			fSelected.Add(rowHandle)
			RaiseSelectionChanged()
		End Sub

		Public Sub UnselectRow(rowHandle As Integer)
			If fSelected.Remove(rowHandle) Then RaiseSelectionChanged()
		End Sub

		Public Sub SelectRange(startHandle As Integer, endHandle As Integer)
			For h = Math.Min(startHandle, endHandle) To Math.Max(startHandle, endHandle)
				If IsValidRowHandle(h) AndAlso Not fSelected.Contains(h) Then fSelected.Add(h)
			Next
			RaiseSelectionChanged()
		End Sub

		Public Sub SelectAll()
			fSelected.Clear()
			fSelected.AddRange(DisplayRows)
			RaiseSelectionChanged()
		End Sub

		Public Sub ClearSelection()
			If fSelected.Count = 0 Then Return
			fSelected.Clear()
			RaiseSelectionChanged()
		End Sub

		Private Sub RaiseSelectionChanged()
			RaiseEvent SelectionChanged(Me, New SelectionChangedEventArgs())
			If GridControl IsNot Nothing Then GridControl.OnSelectionChanged(Me)
		End Sub

		Public Sub MoveFirst()
			FocusedRowHandle = GetVisibleRowHandle(0)
		End Sub
		Public Sub MoveLast()
			FocusedRowHandle = GetVisibleRowHandle(RowCount - 1)
		End Sub
		Public Sub MoveLastVisible()
			MoveLast()
		End Sub
		Public Sub MoveNext()
			FocusedRowHandle = GetVisibleRowHandle(GetVisibleIndex(fFocused) + 1)
		End Sub
		Public Sub MovePrev()
			Dim i = GetVisibleIndex(fFocused)
			If i > 0 Then FocusedRowHandle = GetVisibleRowHandle(i - 1)
		End Sub
		Public Sub MoveBy(delta As Integer)
			FocusedRowHandle = GetVisibleRowHandle(Math.Max(0, Math.Min(RowCount - 1, GetVisibleIndex(fFocused) + delta)))
		End Sub
		Public ReadOnly Property IsFirstRow As Boolean
			Get
				Return GetVisibleIndex(fFocused) = 0
			End Get
		End Property
		Public ReadOnly Property IsLastRow As Boolean
			Get
				Return GetVisibleIndex(fFocused) = RowCount - 1
			End Get
		End Property
		''' <summary>
		''' Ignores rowHandle and only redraws the view; in DevExpress this scrolls the view so the
		''' row comes into sight.
		''' </summary>
		Public Sub MakeRowVisible(rowHandle As Integer)
			If GridControl IsNot Nothing Then GridControl.ViewChanged(Me)
		End Sub
		''' <summary>
		''' A plain value here that scrolls nothing; in DevExpress, setting it scrolls the view so
		''' that row is at the top.
		''' </summary>
		Public Property TopRowIndex As Integer
#End Region

#Region "Filter and sort"
		Public Property ActiveFilterString As String
			Get
				Return fFilterText
			End Get
			Set(value As String)
				fFilterText = If(value, "")
				InvalidateRows()
				RaiseEvent ColumnFilterChanged(Me, EventArgs.Empty)
			End Set
		End Property

		Public Property ActiveFilterCriteria As CriteriaOperator
			Get
				If String.IsNullOrWhiteSpace(fFilterText) Then Return Nothing
				Return CriteriaOperator.Parse(fFilterText)
			End Get
			Set(value As CriteriaOperator)
				ActiveFilterString = If(ReferenceEquals(value, Nothing), "", value.ToString())
			End Set
		End Property

		Public Property ActiveFilterEnabled As Boolean
			Get
				Return fFilterEnabled
			End Get
			Set(value As Boolean)
				fFilterEnabled = value
				InvalidateRows()
			End Set
		End Property

		Public ReadOnly Property ActiveFilter As ViewFilter
			Get
				Return New ViewFilter(Me)
			End Get
		End Property

		Public Sub ClearColumnsFilter()
			ActiveFilterString = ""
		End Sub

		Public Sub ClearSorting()
			SortInfo.Clear()
		End Sub

		Public Sub ClearGrouping()
			For Each c In fColumns
				c.GroupIndex = -1
			Next
		End Sub

		Public Sub BeginSort()
			BeginUpdate()
		End Sub
		Public Sub EndSort()
			fRows = Nothing
			EndUpdate()
		End Sub
#End Region

#Region "Editing"
		Public Function PostEditor() As Boolean
			Return GridControl Is Nothing OrElse GridControl.CommitEdit()
		End Function
		Public Sub CloseEditor()
			PostEditor()
		End Sub
		''' <summary>
		''' Posts the editor's value, the same as CloseEditor; in DevExpress HideEditor closes the
		''' editor and discards the value it holds.
		''' </summary>
		Public Sub HideEditor()
			PostEditor()
		End Sub
		Public Sub ShowEditor()
			If GridControl IsNot Nothing Then GridControl.BeginEdit()
		End Sub
		Public Function UpdateCurrentRow() As Boolean
			PostEditor()
			Dim row = GetFocusedRow()
			If row Is Nothing Then Return True
			Dim e As New ValidateRowEventArgs(fFocused, row)
			RaiseEvent ValidateRow(Me, e)
			If Not e.Valid Then
				If Not String.IsNullOrEmpty(e.ErrorText) Then MessageBox.Show(e.ErrorText, "Error")
				Return False
			End If
			RaiseEvent RowUpdated(Me, New RowObjectEventArgs(fFocused, row))
			' The new row, accepted, takes its own handle.
			If fFocused = GridControl.NewItemRowHandle Then SetFocus(FindRow(row))
			Return True
		End Function
		''' <summary>
		''' Always reports the value as valid and raises no event; in DevExpress this validates the
		''' active editor and returns False when validation fails.
		''' </summary>
		Public Function ValidateEditor() As Boolean
			Return True
		End Function
		Public Sub CancelUpdateCurrentRow()
			Dim row = TryCast(GetFocusedRow(), IEditableObject)
			If row IsNot Nothing Then row.CancelEdit()
			LayoutChanged()
		End Sub
		Public Sub DeleteRow(rowHandle As Integer)
			Dim i = GetDataSourceRowIndex(rowHandle)
			If i < 0 Then Return
			Dim row = List(i)
			If TypeOf row Is DataRowView Then
				DirectCast(row, DataRowView).Delete()
			Else
				List.RemoveAt(i)
			End If
			InvalidateRows()
		End Sub
		Public Sub DeleteSelectedRows()
			For Each r In GetSelectedRows().Select(Function(h) GetRow(h)).ToList()
				DeleteRow(FindRow(r))
			Next
		End Sub
		Public Sub AddNewRow()
			If Not PostEditor() OrElse (fNewItem IsNot Nothing AndAlso Not UpdateCurrentRow()) Then Return
			Dim bl = TryCast(List, IBindingList)
			Dim row As Object = Nothing
			If bl IsNot Nothing AndAlso bl.AllowNew Then
				row = bl.AddNew()
			Else
				Dim t = ListData.ItemType(List)
				If t Is Nothing OrElse t.GetConstructor(Type.EmptyTypes) Is Nothing Then Return
				row = Activator.CreateInstance(t)
				List.Add(row)
			End If
			' The added row is committed to the list straight away, so CancelUpdateCurrentRow
			' cannot take it back out; in DevExpress cancelling the new-item row removes the row
			' that was added.
			If TypeOf row Is IEditableObject Then DirectCast(row, IEditableObject).EndEdit()
			fNewItem = row
			InvalidateRows()
			FocusedRowHandle = GridControl.NewItemRowHandle
			RaiseEvent InitNewRow(Me, New Grid.InitNewRowEventArgs(GridControl.NewItemRowHandle))
			LayoutChanged()
		End Sub
		Friend Function RaiseShowingEditor() As Boolean
			Dim e As New CancelEventArgs()
			RaiseEvent ShowingEditor(Me, e)
			Return Not e.Cancel
		End Function
		Friend Sub RaiseShownEditor()
			RaiseEvent ShownEditor(Me, EventArgs.Empty)
		End Sub
#End Region

		''' <summary>
		''' Measures with Control.DefaultFont and only the first 200 data rows; by default
		''' DevExpress measures all rows and uses the view's appearance fonts.
		''' </summary>
		Friend Sub BestFitColumn(c As GridColumn)
			Dim w = TextRenderer.MeasureText(c.GetCaption(), Control.DefaultFont).Width + 16
			For h = 0 To Math.Min(DataRowCount, 200) - 1
				w = Math.Max(w, TextRenderer.MeasureText(GetRowCellDisplayText(h, c), Control.DefaultFont).Width + 10)
			Next
			c.Width = w
		End Sub

		Public Sub BestFitColumns()
			BeginUpdate()
			For Each c In fColumns.Where(Function(x) x.Visible)
				BestFitColumn(c)
			Next
			EndUpdate()
		End Sub

		''' <summary>
		''' applyAutoWidth is ignored here; the overload just fits every visible column.
		''' </summary>
		Public Sub BestFitColumns(applyAutoWidth As Boolean)
			BestFitColumns()
		End Sub

		Friend ReadOnly Property VisibleColumnsOrdered As List(Of GridColumn)
			Get
				Return fColumns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ThenBy(Function(c) fColumns.IndexOf(c)).ToList()
			End Get
		End Property

		Public ReadOnly Property VisibleColumns As IList(Of GridColumn)
			Get
				Return VisibleColumnsOrdered
			End Get
		End Property

		Public Event FocusedRowChanged As FocusedRowChangedEventHandler
		Public Event FocusedRowObjectChanged As FocusedRowObjectChangedEventHandler
		Public Event FocusedColumnChanged As FocusedColumnChangedEventHandler
		Public Event SelectionChanged As SelectionChangedEventHandler
		Public Event CustomColumnDisplayText As CustomColumnDisplayTextEventHandler
		Public Event CustomUnboundColumnData As CustomColumnDataEventHandler
		Public Event CustomRowFilter As RowFilterEventHandler
		Public Event CellValueChanged As CellValueChangedEventHandler
		Public Event CellValueChanging As CellValueChangedEventHandler
		Public Event ShowingEditor As CancelEventHandler
		Public Event ShownEditor As EventHandler
		Public Event ValidateRow As ValidateRowEventHandler
		Public Event RowUpdated As RowObjectEventHandler
		Public Event InitNewRow As Grid.InitNewRowEventHandler
		Public Event ColumnFilterChanged As EventHandler

		Friend Sub RaiseFocusedColumnChanged(prev As GridColumn, cur As GridColumn)
			RaiseEvent FocusedColumnChanged(Me, New FocusedColumnChangedEventArgs(prev, cur))
		End Sub
		Friend Sub RaiseCellValueChanging(h As Integer, c As GridColumn, v As Object)
			RaiseEvent CellValueChanging(Me, New CellValueChangedEventArgs(h, c, v))
		End Sub
	End Class

	Public Class ViewFilter
		Private ReadOnly fView As ColumnView
		Friend Sub New(view As ColumnView)
			fView = view
		End Sub
		Public ReadOnly Property Criteria As CriteriaOperator
			Get
				Return fView.ActiveFilterCriteria
			End Get
		End Property
		Public Sub Clear()
			fView.ClearColumnsFilter()
		End Sub
		Public ReadOnly Property IsEmpty As Boolean
			Get
				Return ReferenceEquals(Criteria, Nothing)
			End Get
		End Property
	End Class

	Public Class ViewAppearances
		Public ReadOnly Property Row As New AppearanceObject()
		Public ReadOnly Property FocusedRow As New AppearanceObject()
		Public ReadOnly Property FocusedCell As New AppearanceObject()
		Public ReadOnly Property SelectedRow As New AppearanceObject()
		Public ReadOnly Property HeaderPanel As New AppearanceObject()
		Public ReadOnly Property GroupRow As New AppearanceObject()
		Public ReadOnly Property FooterPanel As New AppearanceObject()
		Public ReadOnly Property EvenRow As New AppearanceObject()
		Public ReadOnly Property OddRow As New AppearanceObject()
		Public ReadOnly Property Empty As New AppearanceObject()
		Public ReadOnly Property ViewCaption As New AppearanceObject()
		Public ReadOnly Property Preview As New AppearanceObject()
		Public ReadOnly Property HideSelectionRow As New AppearanceObject()
		Public ReadOnly Property GroupPanel As New AppearanceObject()
		Public ReadOnly Property Card As New AppearanceObject()
		Public ReadOnly Property FieldCaption As New AppearanceObject()
		Public ReadOnly Property FieldValue As New AppearanceObject()
		Public ReadOnly Property CardCaption As New AppearanceObject()
		Public ReadOnly Property FocusedCardCaption As New AppearanceObject()
		Public ReadOnly Property BandPanel As New AppearanceObject()
	End Class
End Namespace
