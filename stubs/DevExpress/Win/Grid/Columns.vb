' Stand-in for DevExpress XtraGrid columns (not served here): GridColumn and its collection, options,
' sort info and summary items, kept as values the grid views use to show and sort their rows.
Imports System.ComponentModel
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid.Columns
	Public Enum FixedStyle
		None
		Left
		Right
	End Enum

	Public Class OptionsColumn
		Public Property AllowEdit As Boolean = True
		Public Property AllowFocus As Boolean = True
		Public Property AllowMove As Boolean = True
		Public Property AllowShowHide As Boolean = True
		Public Property AllowSize As Boolean = True
		Public Property AllowGroup As DefaultBoolean = DefaultBoolean.Default
		Public Property AllowSort As DefaultBoolean = DefaultBoolean.Default
		Public Property AllowMerge As DefaultBoolean = DefaultBoolean.Default
		Public Property AllowIncrementalSearch As Boolean = True
		Public Property FixedWidth As Boolean
		Public Property TabStop As Boolean = True
		Public Property [ReadOnly] As Boolean
		Public Property ShowCaption As Boolean = True
		Public Property ShowInCustomizationForm As Boolean = True
	End Class

	Public Class OptionsColumnFilter
		Public Property AllowAutoFilter As Boolean = True
		Public Property AllowFilter As Boolean = True
	End Class

	Public Class OptionsColumnEditForm
		Public Property CaptionLocation As EditForm.EditFormColumnCaptionLocation
	End Class

	Public Class GridColumn
		Inherits Component

		Private fVisibleIndex As Integer = -1
		Private fCaption As String
		Private fFieldName As String = ""
		Private fSortOrder As ColumnSortOrder = ColumnSortOrder.None
		Private fGroupIndex As Integer = -1
		Private fWidth As Integer = 75

		Public Property Name As String = ""
		Public Property Tag As Object
		Public Property ToolTip As String
		Public ReadOnly Property OptionsColumn As New OptionsColumn()
		Public ReadOnly Property OptionsFilter As New OptionsColumnFilter()
		Public ReadOnly Property OptionsEditForm As New OptionsColumnEditForm()
		Public ReadOnly Property AppearanceHeader As New AppearanceObject()
		Public ReadOnly Property AppearanceCell As New AppearanceObject()
		Public ReadOnly Property DisplayFormat As New FormatInfo()
		Public ReadOnly Property Summary As New GridColumnSummaryItemCollection(Me)
		Public Property UnboundType As UnboundColumnType = UnboundColumnType.Bound
		Public Property UnboundExpression As String = ""
		Public Property ShowButtonMode As ShowButtonModeEnum
		Public Property Fixed As FixedStyle
		Public Property SortMode As ColumnSortMode
		Public Property SortIndex As Integer = -1
		Friend Property OwnerView As ColumnView

		Public ReadOnly Property View As ColumnView
			Get
				Return OwnerView
			End Get
		End Property

		Public Property FieldName As String
			Get
				Return fFieldName
			End Get
			Set(value As String)
				fFieldName = If(value, "")
				Changed(True)
			End Set
		End Property

		Public Property Caption As String
			Get
				Return If(fCaption, "")
			End Get
			Set(value As String)
				fCaption = value
				Changed(False)
			End Set
		End Property

		Public Function GetCaption() As String
			Return If(String.IsNullOrEmpty(fCaption), SplitName(FieldName), fCaption)
		End Function

		Public Function GetTextCaption() As String
			' Returns GetCaption unchanged, so a caption with HTML formatting tags keeps them
			' here, whereas the DevExpress method gives the caption's plain text.
			Return GetCaption()
		End Function

		Private Shared Function SplitName(s As String) As String
			Dim last = s.Substring(s.LastIndexOf("."c) + 1)
			Return Text.RegularExpressions.Regex.Replace(last, "(?<=[a-z])(?=[A-Z])", " ")
		End Function

		Public Property ColumnEdit As DevExpress.XtraEditors.Repository.RepositoryItem

		Public Property Width As Integer
			Get
				Return fWidth
			End Get
			Set(value As Integer)
				fWidth = value
				Changed(False)
			End Set
		End Property

		Public Property VisibleIndex As Integer
			Get
				Return fVisibleIndex
			End Get
			Set(value As Integer)
				If value < -1 Then value = -1
				fVisibleIndex = value
				Changed(False)
			End Set
		End Property

		Public Property Visible As Boolean
			Get
				Return fVisibleIndex >= 0
			End Get
			Set(value As Boolean)
				If value = Visible Then Return
				If value Then
					fVisibleIndex = If(OwnerView Is Nothing, 0, OwnerView.Columns.Where(Function(c) c.Visible).Select(Function(c) c.VisibleIndex + 1).DefaultIfEmpty(0).Max())
				Else
					fVisibleIndex = -1
				End If
				Changed(False)
			End Set
		End Property

		Public Property SortOrder As ColumnSortOrder
			Get
				Return fSortOrder
			End Get
			Set(value As ColumnSortOrder)
				fSortOrder = value
				If OwnerView IsNot Nothing Then OwnerView.SortInfo.SyncColumn(Me)
			End Set
		End Property

		Public Property GroupIndex As Integer
			Get
				Return fGroupIndex
			End Get
			Set(value As Integer)
				fGroupIndex = value
				If value >= 0 AndAlso fSortOrder = ColumnSortOrder.None Then fSortOrder = ColumnSortOrder.Ascending
				Changed(True)
			End Set
		End Property

		Public ReadOnly Property AbsoluteIndex As Integer
			Get
				Return If(OwnerView Is Nothing, -1, OwnerView.Columns.IndexOf(Me))
			End Get
		End Property

		Public ReadOnly Property ColumnType As Type
			Get
				If OwnerView Is Nothing Then Return GetType(Object)
				Return OwnerView.GetColumnType(Me)
			End Get
		End Property

		Public ReadOnly Property IsUnbound As Boolean
			Get
				Return UnboundType <> UnboundColumnType.Bound
			End Get
		End Property

		Public Sub Group()
			If GroupIndex >= 0 Then Return
			GroupIndex = If(OwnerView Is Nothing, 0, OwnerView.Columns.Select(Function(c) c.GroupIndex + 1).DefaultIfEmpty(0).Max())
		End Sub

		Public Sub UnGroup()
			GroupIndex = -1
		End Sub

		Public Sub BestFit()
			If OwnerView IsNot Nothing Then OwnerView.BestFitColumn(Me)
		End Sub

		Friend Sub Changed(data As Boolean)
			If OwnerView IsNot Nothing Then OwnerView.OnColumnChanged(data)
		End Sub

		Public Overrides Function ToString() As String
			Return GetCaption()
		End Function

		Protected Overrides Sub Dispose(disposing As Boolean)
			If disposing AndAlso OwnerView IsNot Nothing Then OwnerView.Columns.Remove(Me)
			MyBase.Dispose(disposing)
		End Sub
	End Class

	Public Class GridColumnCollection
		Inherits CollectionBase
		Implements IEnumerable(Of GridColumn)

		Private ReadOnly fView As ColumnView

		Public Sub New(view As ColumnView)
			fView = view
		End Sub

		Default Public ReadOnly Property Item(index As Integer) As GridColumn
			Get
				Return DirectCast(List(index), GridColumn)
			End Get
		End Property

		Default Public ReadOnly Property Item(fieldName As String) As GridColumn
			Get
				Return ColumnByFieldName(fieldName)
			End Get
		End Property

		Public Function ColumnByFieldName(fieldName As String) As GridColumn
			For Each c As GridColumn In List
				If String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase) Then Return c
			Next
			Return Nothing
		End Function

		Public Function ColumnByName(name As String) As GridColumn
			For Each c As GridColumn In List
				If c.Name = name Then Return c
			Next
			Return Nothing
		End Function

		Public Function Add(column As GridColumn) As GridColumn
			List.Add(column)
			Return column
		End Function

		Public Function Add() As GridColumn
			Return Add(fView.CreateColumn())
		End Function

		Public Function AddField(fieldName As String) As GridColumn
			Dim c = fView.CreateColumn()
			c.FieldName = fieldName
			Return Add(c)
		End Function

		Public Function AddVisible(fieldName As String, Optional caption As String = Nothing) As GridColumn
			Dim c = AddField(fieldName)
			If caption IsNot Nothing Then c.Caption = caption
			c.Visible = True
			Return c
		End Function

		Public Sub AddRange(columns As IEnumerable(Of GridColumn))
			For Each c In columns
				List.Add(c)
			Next
		End Sub

		Public Sub Remove(column As GridColumn)
			If List.Contains(column) Then List.Remove(column)
		End Sub

		Public Function Contains(column As GridColumn) As Boolean
			Return List.Contains(column)
		End Function

		Public Function IndexOf(column As GridColumn) As Integer
			Return List.IndexOf(column)
		End Function

		Protected Overrides Sub OnInsertComplete(index As Integer, value As Object)
			DirectCast(value, GridColumn).OwnerView = fView
			fView.OnColumnChanged(True)
		End Sub

		Protected Overrides Sub OnRemoveComplete(index As Integer, value As Object)
			DirectCast(value, GridColumn).OwnerView = Nothing
			fView.OnColumnChanged(True)
		End Sub

		Protected Overrides Sub OnClearComplete()
			fView.OnColumnChanged(True)
		End Sub

		Private Function GetEnumerator1() As IEnumerator(Of GridColumn) Implements IEnumerable(Of GridColumn).GetEnumerator
			Return InnerList.Cast(Of GridColumn)().ToList().GetEnumerator()
		End Function
	End Class

	Public Class GridColumnSortInfo
		Public Sub New()
		End Sub
		Public Sub New(column As GridColumn, sortOrder As ColumnSortOrder)
			Me.Column = column
			Me.SortOrder = sortOrder
		End Sub
		Public Property Column As GridColumn
		Public Property SortOrder As ColumnSortOrder
	End Class

	Public Class GridColumnSortInfoCollection
		Inherits List(Of GridColumnSortInfo)
		Private ReadOnly fView As ColumnView
		Private fSyncing As Boolean

		Public Sub New(view As ColumnView)
			fView = view
		End Sub

		Public Overloads Sub Add(info As GridColumnSortInfo)
			MyBase.RemoveAll(Function(i) i.Column Is info.Column)
			MyBase.Add(info)
			Apply()
		End Sub

		Public Overloads Function Add(column As GridColumn, order As ColumnSortOrder) As GridColumnSortInfo
			Dim i As New GridColumnSortInfo(column, order)
			Add(i)
			Return i
		End Function

		Public Overloads Sub AddRange(infos As IEnumerable(Of GridColumnSortInfo))
			For Each i In infos
				MyBase.RemoveAll(Function(x) x.Column Is i.Column)
				MyBase.Add(i)
			Next
			Apply()
		End Sub

		Public Overloads Sub Clear()
			MyBase.Clear()
			Apply()
		End Sub

		Public Sub ClearAndAddRange(infos As GridColumnSortInfo())
			MyBase.Clear()
			AddRange(infos)
		End Sub

		Private Sub Apply()
			fSyncing = True
			For Each c In fView.Columns
				Dim i = Find(Function(x) x.Column Is c)
				c.SortOrder = If(i Is Nothing, ColumnSortOrder.None, i.SortOrder)
				c.SortIndex = If(i Is Nothing, -1, IndexOf(i))
			Next
			fSyncing = False
			fView.ApplyGroupCount()
			fView.OnColumnChanged(True)
		End Sub

		Friend Sub SyncColumn(c As GridColumn)
			If fSyncing Then Return
			MyBase.RemoveAll(Function(x) x.Column Is c)
			If c.SortOrder <> ColumnSortOrder.None Then MyBase.Add(New GridColumnSortInfo(c, c.SortOrder))
			For n = 0 To Count - 1
				Me(n).Column.SortIndex = n
			Next
			If c.SortOrder = ColumnSortOrder.None Then c.SortIndex = -1
			fView.OnColumnChanged(True)
		End Sub
	End Class

	Public Class GridColumnSummaryItemCollection
		Inherits List(Of GridSummaryItem)
		Private ReadOnly fColumn As GridColumn
		Public Sub New(column As GridColumn)
			fColumn = column
		End Sub
		Public Overloads Function Add(summaryType As SummaryItemType, fieldName As String, displayFormat As String) As GridColumnSummaryItem
			Dim s As New GridColumnSummaryItem(summaryType, fieldName, displayFormat)
			Add(s)
			Return s
		End Function
	End Class
End Namespace

Namespace DevExpress.XtraGrid
	Public Enum ColumnSortMode
		[Default]
		Value
		DisplayText
		Custom
	End Enum

	Public Class GridSummaryItem
		Public Sub New()
		End Sub
		Public Sub New(summaryType As SummaryItemType, fieldName As String, displayFormat As String)
			Me.SummaryType = summaryType
			Me.FieldName = fieldName
			Me.DisplayFormat = displayFormat
		End Sub
		Public Property SummaryType As SummaryItemType
		Public Property FieldName As String = ""
		Public Property DisplayFormat As String = ""
		Public Property Tag As Object

		' Computes the summary over the rows of a view (values read by FieldName).
		Public Function Compute(values As IEnumerable(Of Object)) As Object
			Dim nums = values.Where(Function(v) v IsNot Nothing AndAlso IsNumeric(v)).Select(Function(v) Convert.ToDecimal(v)).ToList()
			Select Case SummaryType
				Case SummaryItemType.Count : Return values.Count()
				Case SummaryItemType.Sum : Return nums.Sum()
				Case SummaryItemType.Average : Return If(nums.Count = 0, 0D, nums.Average())
				Case SummaryItemType.Min : Return values.Where(Function(v) v IsNot Nothing).OrderBy(Function(v) v, Comparer(Of Object).Create(AddressOf Internal.ListData.Compare)).FirstOrDefault()
				Case SummaryItemType.Max : Return values.Where(Function(v) v IsNot Nothing).OrderBy(Function(v) v, Comparer(Of Object).Create(AddressOf Internal.ListData.Compare)).LastOrDefault()
			End Select
			Return Nothing
		End Function

		Public Function GetDisplayText(value As Object) As String
			If SummaryType = SummaryItemType.None Then Return ""
			Return Internal.ListData.FormatValue(value, If(String.IsNullOrEmpty(DisplayFormat), "{0}", DisplayFormat))
		End Function
	End Class

	Public Class GridColumnSummaryItem
		Inherits GridSummaryItem
		Public Sub New()
		End Sub
		Public Sub New(summaryType As SummaryItemType)
			Me.SummaryType = summaryType
		End Sub
		Public Sub New(summaryType As SummaryItemType, fieldName As String, displayFormat As String)
			MyBase.New(summaryType, fieldName, displayFormat)
		End Sub
	End Class

	Public Class GridGroupSummaryItem
		Inherits GridSummaryItem
		Public Sub New()
		End Sub
		Public Sub New(summaryType As SummaryItemType, fieldName As String, showInColumn As Columns.GridColumn, displayFormat As String)
			MyBase.New(summaryType, fieldName, displayFormat)
			Me.ShowInGroupColumnFooter = showInColumn
		End Sub
		Public Property ShowInGroupColumnFooter As Columns.GridColumn
	End Class

	Public Class GridGroupSummaryItemCollection
		Inherits List(Of GridSummaryItem)
		Public Overloads Function Add(summaryType As SummaryItemType, fieldName As String, showInColumn As Columns.GridColumn, displayFormat As String) As GridGroupSummaryItem
			Dim s As New GridGroupSummaryItem(summaryType, fieldName, showInColumn, displayFormat)
			Add(s)
			Return s
		End Function
	End Class
End Namespace

Namespace DevExpress.XtraGrid.EditForm
	Public Enum EditFormColumnCaptionLocation
		[Default]
		Near
		Top
		StandAlone
		None
	End Enum
End Namespace
