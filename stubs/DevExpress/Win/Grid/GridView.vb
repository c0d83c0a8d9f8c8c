' Stand-in for DevExpress XtraGrid GridView (not served here): a table view of the grid's rows with
' grouping, summaries, styles, popup menu, master/detail and export; shown by a DataGridView.
Imports System.ComponentModel
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid.Views.Grid
	Public Enum NewItemRowPosition
		None
		Top
		Bottom
	End Enum
	Public Enum DrawFocusRectStyle
		None
		CellFocus
		RowFocus
		RowFullFocus
	End Enum
	Public Enum GroupFooterShowMode
		Hidden
		VisibleIfExpanded
		VisibleAlways
	End Enum
	Public Enum DetailMode
		[Default]
		Classic
		Embedded
	End Enum
	Public Enum DetailExpandButtonMode
		[Default]
		AlwaysEnabled
		CheckDefaultDetail
		CheckAllDetails
	End Enum
	Public Enum GridMultiSelectMode
		RowSelect
		CellSelect
		CheckBoxRowSelect
	End Enum

	Public Class GridOptionsView
		Inherits ColumnViewOptionsView
		Public Property ShowGroupPanel As Boolean = True
		Public Property ColumnAutoWidth As Boolean = True
		Public Property ShowAutoFilterRow As Boolean
		Public Property NewItemRowPosition As NewItemRowPosition
		Public Property ShowFooter As Boolean
		Public Property ShowIndicator As Boolean = True
		Public Property ShowVerticalLines As DefaultBoolean
		Public Property ShowHorizontalLines As DefaultBoolean
		Public Property ShowGroupedColumns As Boolean
		Public Property GroupFooterShowMode As GroupFooterShowMode
		Public Property AutoCalcPreviewLineCount As Boolean
		Public Property ShowPreview As Boolean
		Public Property ShowDetailButtons As Boolean = True
		Public Property ShowColumnHeaders As Boolean = True
		Public Property EnableAppearanceEvenRow As Boolean
		Public Property EnableAppearanceOddRow As Boolean
		Public Property RowAutoHeight As Boolean
		Public Property ShowChildrenInGroupPanel As Boolean
		Public Property ShowBands As Boolean = True
		Public Property ShowColumnHeadersInBands As Boolean = True
	End Class

	Public Class GridOptionsDetail
		Public Property EnableMasterViewMode As Boolean = True
		Public Property AllowExpandEmptyDetails As Boolean
		Public Property SmartDetailExpandButtonMode As DetailExpandButtonMode
		Public Property ShowDetailTabs As Boolean = True
		Public Property AllowOnlyOneMasterRowExpanded As Boolean
		Public Property DetailMode As DetailMode
		Public Property ShowEmbeddedDetailIndent As DefaultBoolean
	End Class

	Public Class GridOptionsMenu
		Public Property EnableColumnMenu As Boolean = True
		Public Property EnableGroupPanelMenu As Boolean = True
		Public Property EnableFooterMenu As Boolean = True
		Public Property ShowAddNewSummaryItem As DefaultBoolean
		Public Property ShowConditionalFormattingItem As Boolean
		Public Property ShowFooterItem As Boolean
		Public Property ShowGroupSummaryEditorItem As Boolean
		Public Property ShowAutoFilterRowItem As Boolean = True
		Public Property ShowGroupSortSummaryItems As Boolean = True
	End Class

	Public Class GridOptionsCustomization
		Public Property AllowFilter As Boolean = True
		Public Property AllowSort As Boolean = True
		Public Property AllowGroup As Boolean = True
		Public Property AllowRowSizing As Boolean
		Public Property AllowColumnMoving As Boolean = True
		Public Property AllowColumnResizing As Boolean = True
		Public Property AllowQuickHideColumns As Boolean = True
		Public Property AllowChangeColumnParent As Boolean
		Public Property AllowBandMoving As Boolean = True
		Public Property AllowBandResizing As Boolean = True
	End Class

	Public Class GridOptionsPrint
		Public Property AutoWidth As Boolean = True
		Public Property PrintHeader As Boolean = True
		Public Property PrintFooter As Boolean = True
		Public Property PrintDetails As Boolean
		Public Property ExpandAllDetails As Boolean
	End Class

	Public Class GridView
		Inherits ColumnView

		Public Sub New()
		End Sub
		Public Sub New(grid As GridControl)
			Me.GridControl = grid
		End Sub

		Public ReadOnly Property OptionsView As New GridOptionsView()
		Public ReadOnly Property OptionsDetail As New GridOptionsDetail()
		Public ReadOnly Property OptionsMenu As New GridOptionsMenu()
		Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization()
		Public ReadOnly Property OptionsPrint As New GridOptionsPrint()
		Public ReadOnly Property GroupSummary As New GridGroupSummaryItemCollection()
		Public Property ColumnPanelRowHeight As Integer = -1
		Public Property FocusRectStyle As DrawFocusRectStyle = DrawFocusRectStyle.CellFocus
		Public Property GroupFormat As String = "{0}: [#image]{1} {2}"
		Public Property NewItemRowText As String = "Click here to add a new row"
		Public Property RowHeight As Integer = -1
		Public Property RowSeparatorHeight As Integer
		Public Property PreviewFieldName As String = ""
		Public Property CustomizationFormBounds As Rectangle
		Public Property DetailVerticalIndent As Integer
		Public Property FixedLineWidth As Integer = 2
		Public Property Images As Object
		Public Property AutoFillColumn As GridColumn

		Friend Overrides Function CreatePresenter() As Control
			Return New Internal.GridViewPresenter(Me)
		End Function

		Public Function CalcHitInfo(pt As Point) As ViewInfo.GridHitInfo
			Dim p = TryCast(If(GridControl Is Nothing, Nothing, GridControl.PresenterOf(Me)), Internal.GridViewPresenter)
			If p Is Nothing Then Return New ViewInfo.GridHitInfo With {.View = Me, .HitPoint = pt}
			Return p.CalcHitInfo(p.PointToClient(GridControl.PointToScreen(pt)))
		End Function

		Public Function GetGroupSummaryText(rowHandle As Integer) As String
			Dim g = GetGroup(rowHandle)
			If g Is Nothing Then Return ""
			Dim parts As New List(Of String)
			For Each s In GroupSummary
				Dim c = Columns.ColumnByFieldName(s.FieldName)
				Dim values = g.Rows.Select(Function(h) If(c Is Nothing, GetRow(h), GetRowCellValue(h, c))).ToList()
				Dim t = s.GetDisplayText(s.Compute(values))
				If t <> "" Then parts.Add(t)
			Next
			Return If(parts.Count = 0, "", "(" & String.Join(", ", parts) & ")")
		End Function

		Friend Function GetGroupRowText(rowHandle As Integer) As String
			Dim g = GetGroup(rowHandle)
			Dim info As New ViewInfo.GridGroupRowInfo With {.Column = g.Column, .RowHandle = rowHandle, .Level = g.Level, .EditValue = g.Value}
			info.GroupValueText = GetDisplayText(g.Rows.FirstOrDefault(), g.Column, g.Value)
			' The [#image] mark is dropped, so no image shows in the group row, unlike DevExpress,
			' which draws the group column's image at that mark.
			info.GroupText = String.Format(GroupFormat.Replace("[#image]", ""), g.Column.GetCaption(), info.GroupValueText, GetGroupSummaryText(rowHandle)).Trim()
			' The event is raised only so handlers can change info.GroupText. The graphics are
			' Nothing, the bounds are empty and Handled is never read, unlike DevExpress, which
			' raises it while painting with real ones. Handlers that draw here fail or have no
			' effect.
			RaiseEvent CustomDrawGroupRow(Me, New RowObjectCustomDrawEventArgs(Nothing, Rectangle.Empty, rowHandle, info, New AppearanceObject()))
			Return info.GroupText.Replace("[#image]", "")
		End Function

		Public Function GetColumnSummaryText(column As GridColumn) As String
			Dim parts As New List(Of String)
			For Each s In column.Summary
				Dim f = If(String.IsNullOrEmpty(s.FieldName), column, If(Columns.ColumnByFieldName(s.FieldName), If(Columns.ColumnByName(s.FieldName), column)))
				Dim values = Enumerable.Range(0, DataRowCount).Select(Function(h) GetRowCellValue(h, f)).ToList()
				parts.Add(s.GetDisplayText(s.Compute(values)))
			Next
			Return String.Join(" ", parts)
		End Function

		Public Function GetRowExpanded(rowHandle As Integer) As Boolean
			Dim g = GetGroup(rowHandle)
			Return g IsNot Nothing AndAlso Not Collapsed.Contains(g.Key)
		End Function

		Public Sub SetRowExpanded(rowHandle As Integer, expanded As Boolean)
			If GetRowExpanded(rowHandle) <> expanded Then ToggleGroup(rowHandle)
		End Sub

#Region "Master/detail"
		Friend Function GetLevelNode(name As String) As GridLevelNode
			If GridControl Is Nothing OrElse IsDetailView Then Return Nothing
			Return GridControl.LevelTree.Nodes.Cast(Of GridLevelNode)().FirstOrDefault(Function(n) name Is Nothing OrElse n.RelationName = name)
		End Function

		Public Function GetRelationCount(rowHandle As Integer) As Integer
			If Not OptionsDetail.EnableMasterViewMode OrElse IsDetailView OrElse GridControl Is Nothing Then Return 0
			' The default count is the number of level tree nodes, unlike DevExpress, which takes
			' the default from the relations of the bound data.
			Dim e As New MasterRowGetRelationCountEventArgs(rowHandle, GridControl.LevelTree.Nodes.Count)
			RaiseEvent MasterRowGetRelationCount(Me, e)
			Return e.RelationCount
		End Function

		Public Function GetRelationName(rowHandle As Integer, relationIndex As Integer) As String
			Dim n = If(relationIndex < GridControl.LevelTree.Nodes.Count, GridControl.LevelTree.Nodes(relationIndex), Nothing)
			Dim e As New MasterRowGetRelationNameEventArgs(rowHandle, relationIndex, If(n Is Nothing, "", n.RelationName))
			RaiseEvent MasterRowGetRelationName(Me, e)
			Return e.RelationName
		End Function

		Public Function GetRelationDisplayName(rowHandle As Integer, relationIndex As Integer) As String
			Dim e As New MasterRowGetRelationNameEventArgs(rowHandle, relationIndex, GetRelationName(rowHandle, relationIndex))
			RaiseEvent MasterRowGetRelationDisplayCaption(Me, e)
			Return e.RelationName
		End Function

		Public Function IsMasterRowEmpty(rowHandle As Integer) As Boolean
			If Not IsDataRow(rowHandle) OrElse GetRelationCount(rowHandle) = 0 Then Return True
			Dim e As New MasterRowEmptyEventArgs(rowHandle, 0)
			RaiseEvent MasterRowEmpty(Me, e)
			Return e.IsEmpty AndAlso Not OptionsDetail.AllowExpandEmptyDetails
		End Function

		Friend Function GetDetailList(rowHandle As Integer, relationIndex As Integer) As IList
			Dim e As New MasterRowGetChildListEventArgs(rowHandle, relationIndex)
			RaiseEvent MasterRowGetChildList(Me, e)
			If e.ChildList IsNot Nothing Then Return e.ChildList
			Dim name = GetRelationName(rowHandle, relationIndex)
			Return TryCast(Internal.ListData.GetValue(GetRow(rowHandle), name, Properties), IList)
		End Function

		Friend Function GetDetailTemplate(rowHandle As Integer, relationIndex As Integer) As BaseView
			Dim n = GetLevelNode(GetRelationName(rowHandle, relationIndex))
			Dim e As New MasterRowGetLevelDefaultViewEventArgs(rowHandle, relationIndex, If(n Is Nothing, Nothing, n.LevelTemplate))
			RaiseEvent MasterRowGetLevelDefaultView(Me, e)
			Return e.DefaultView
		End Function
#End Region

		Friend Function RaiseRowStyle(rowHandle As Integer) As AppearanceObject
			Dim a As New AppearanceObject()
			RaiseEvent RowStyle(Me, New RowStyleEventArgs(rowHandle, a))
			Return a
		End Function

		Friend Function RaiseRowCellStyle(rowHandle As Integer, column As GridColumn, value As Object) As AppearanceObject
			Dim a As New AppearanceObject()
			RaiseEvent RowCellStyle(Me, New RowCellStyleEventArgs(rowHandle, column, a, value))
			Return a
		End Function

		Friend Function RaiseCustomDrawCell(e As RowCellCustomDrawEventArgs) As Boolean
			RaiseEvent CustomDrawCell(Me, e)
			Return e.Handled
		End Function

		Friend Function GetCellEdit(rowHandle As Integer, column As GridColumn, forEditing As Boolean) As DevExpress.XtraEditors.Repository.RepositoryItem
			Dim e As New CustomRowCellEditEventArgs(rowHandle, column, column.ColumnEdit, GetRowCellValue(rowHandle, column))
			RaiseEvent CustomRowCellEdit(Me, e)
			If forEditing Then RaiseEvent CustomRowCellEditForEditing(Me, e)
			Return e.RepositoryItem
		End Function

		Friend Sub RaiseRowCellClick(e As RowCellClickEventArgs)
			RaiseEvent RowCellClick(Me, e)
		End Sub
		Friend Sub RaiseRowClick(e As RowClickEventArgs)
			RaiseEvent RowClick(Me, e)
		End Sub
		Friend Sub RaisePopupMenuShowing(e As PopupMenuShowingEventArgs)
			RaiseEvent PopupMenuShowing(Me, e)
		End Sub

		Public Sub ExportToXlsx(path As String)
			Internal.GridExport.ToXlsx(Me, path)
		End Sub
		Public Sub ExportToXlsx(stream As IO.Stream)
			Internal.GridExport.ToXlsx(Me, stream)
		End Sub
		''' <summary>
		''' The options argument is ignored and the same plain table is written as by the overload
		''' without it, unlike DevExpress, where the options shape the output.
		''' </summary>
		Public Sub ExportToHtml(stream As IO.Stream, options As DevExpress.XtraPrinting.HtmlExportOptions)
			Internal.GridExport.ToHtml(Me, stream)
		End Sub
		Public Sub ExportToHtml(stream As IO.Stream)
			Internal.GridExport.ToHtml(Me, stream)
		End Sub

		Public Event RowStyle As RowStyleEventHandler
		Public Event RowCellStyle As RowCellStyleEventHandler
		Public Event RowCellClick As RowCellClickEventHandler
		Public Event RowClick As RowClickEventHandler
		Public Event PopupMenuShowing As PopupMenuShowingEventHandler
		Public Event CustomDrawCell As RowCellCustomDrawEventHandler
		Public Event CustomDrawGroupRow As RowObjectCustomDrawEventHandler
		Public Event CustomRowCellEdit As CustomRowCellEditEventHandler
		Public Event CustomRowCellEditForEditing As CustomRowCellEditEventHandler
		Public Event MasterRowEmpty As MasterRowEmptyEventHandler
		Public Event MasterRowGetChildList As MasterRowGetChildListEventHandler
		Public Event MasterRowGetRelationCount As MasterRowGetRelationCountEventHandler
		Public Event MasterRowGetRelationName As MasterRowGetRelationNameEventHandler
		Public Event MasterRowGetRelationDisplayCaption As MasterRowGetRelationNameEventHandler
		Public Event MasterRowGetLevelDefaultView As MasterRowGetLevelDefaultViewEventHandler
		''' <summary>
		''' This event is declared but never raised by the code here, unlike DevExpress, which
		''' raises it after a master row expands.
		''' </summary>
		Public Event MasterRowExpanded As EventHandler
	End Class
End Namespace
