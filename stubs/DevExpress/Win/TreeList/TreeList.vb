' Stand-in for DevExpress XtraTreeList (not served here): a tree of nodes with columns, shown as an
' indented DataGridView (click the first cell's +/- to expand); nodes come from a virtual data source
' (IVirtualTreeListData), a list with KeyFieldName/ParentFieldName, or AppendNode; cells edit through
' the column's (or CustomNodeCellEditForEditing's) repository item.
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Internal
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes

Namespace DevExpress.XtraTreeList.Columns
	Public Class TreeListColumn
		Inherits Component
		Private fVisibleIndex As Integer = -1
		Public Property Caption As String = ""
		Public Property FieldName As String = ""
		Public Property Name As String = ""
		Public Property Width As Integer = 120
		Public Property ColumnEdit As DevExpress.XtraEditors.Repository.RepositoryItem
		Public Property Tag As Object
		Public ReadOnly Property OptionsColumn As New DevExpress.XtraGrid.Columns.OptionsColumn()
		Public Property VisibleIndex As Integer
			Get
				Return fVisibleIndex
			End Get
			Set(value As Integer)
				fVisibleIndex = Math.Max(-1, value)
			End Set
		End Property
		Public Property Visible As Boolean
			Get
				Return fVisibleIndex >= 0
			End Get
			Set(value As Boolean)
				' Making a hidden column visible sets VisibleIndex to 999, so it sorts after the
				' others in the grid. In DevExpress the column goes to the end, and VisibleIndex
				' gives its actual position.
				If value AndAlso fVisibleIndex < 0 Then fVisibleIndex = 999 Else If Not value Then fVisibleIndex = -1
			End Set
		End Property
	End Class

	Public Class TreeListColumnCollection
		Inherits List(Of TreeListColumn)
		Default Public Overloads ReadOnly Property Item(fieldName As String) As TreeListColumn
			Get
				Return Me.FirstOrDefault(Function(c) c.FieldName = fieldName)
			End Get
		End Property
		Public Function ColumnByFieldName(fieldName As String) As TreeListColumn
			Return Item(fieldName)
		End Function
	End Class
End Namespace

Namespace DevExpress.XtraTreeList.Nodes
	Public Class TreeListNodes
		Inherits List(Of TreeListNode)
	End Class

	Public Class TreeListNode
		Friend Record As Object
		Friend ReadOnly Values As New Dictionary(Of String, Object)
		Friend ChildrenLoaded As Boolean
		Friend Owner As TreeList
		Private fChecked As Boolean

		Public ReadOnly Property Nodes As New TreeListNodes()
		Public Property ParentNode As TreeListNode
		Public Property Expanded As Boolean
		Public Property Tag As Object
		Public Property Id As Integer
		Public ReadOnly Property TreeList As TreeList
			Get
				Return Owner
			End Get
		End Property
		Public ReadOnly Property Level As Integer
			Get
				Return If(ParentNode Is Nothing, 0, ParentNode.Level + 1)
			End Get
		End Property
		Public ReadOnly Property HasChildren As Boolean
			Get
				Owner?.LoadChildren(Me)
				Return Nodes.Count > 0
			End Get
		End Property
		Public Property Checked As Boolean
			Get
				Return fChecked
			End Get
			Set(value As Boolean)
				If value = fChecked Then Return
				fChecked = value
				' AfterCheckNode is raised here on every change, including changes made from code
				' or through CheckAll and UncheckAll. In DevExpress it follows only an end user's
				' check.
				Owner?.OnNodeChecked(Me)
			End Set
		End Property
		Public Property CheckState As CheckState
			Get
				Return If(fChecked, CheckState.Checked, CheckState.Unchecked)
			End Get
			Set(value As CheckState)
				Checked = value = CheckState.Checked
			End Set
		End Property
		Public Function GetValue(column As TreeListColumn) As Object
			Return Owner.GetNodeValue(Me, column)
		End Function
		Public Function GetValue(fieldName As String) As Object
			Return Owner.GetNodeValue(Me, Owner.Columns(fieldName), fieldName)
		End Function
		Public Sub SetValue(column As TreeListColumn, value As Object)
			Owner.SetNodeValue(Me, column, value)
		End Sub
		Public Function GetDisplayText(column As TreeListColumn) As String
			Return Owner.GetDisplayText(Me, column)
		End Function
		Default Public Property Item(column As TreeListColumn) As Object
			Get
				Return GetValue(column)
			End Get
			Set(value As Object)
				SetValue(column, value)
			End Set
		End Property
		Public Sub ExpandAll()
			Expanded = True
			For Each n In Nodes
				n.ExpandAll()
			Next
			Owner?.RefreshRows()
		End Sub
	End Class
End Namespace

Namespace DevExpress.XtraTreeList
	Public Class VirtualTreeGetChildNodesInfo
		Public Sub New(node As Object)
			Me.Node = node
		End Sub
		Public ReadOnly Property Node As Object
		Public Property Children As IList
	End Class

	Public Class VirtualTreeGetCellValueInfo
		Public Sub New(node As Object, column As TreeListColumn)
			Me.Node = node
			Me.Column = column
		End Sub
		Public ReadOnly Property Node As Object
		Public ReadOnly Property Column As TreeListColumn
		Public Property CellData As Object
	End Class

	Public Class VirtualTreeSetCellValueInfo
		Public Sub New(node As Object, column As TreeListColumn, oldData As Object, newData As Object)
			Me.Node = node
			Me.Column = column
			Me.OldCellData = oldData
			Me.NewCellData = newData
		End Sub
		Public ReadOnly Property Node As Object
		Public ReadOnly Property Column As TreeListColumn
		Public ReadOnly Property OldCellData As Object
		Public ReadOnly Property NewCellData As Object
		Public Property Cancel As Boolean
	End Class

	Public Class NodeEventArgs
		Inherits EventArgs
		Public Sub New(node As TreeListNode)
			Me.Node = node
		End Sub
		Public ReadOnly Property Node As TreeListNode
	End Class

	Public Class CellValueChangedEventArgs
		Inherits NodeEventArgs
		Public Sub New(node As TreeListNode, column As TreeListColumn, value As Object)
			MyBase.New(node)
			Me.Column = column
			Me.Value = value
		End Sub
		Public ReadOnly Property Column As TreeListColumn
		Public ReadOnly Property Value As Object
	End Class

	Public Class GetCustomNodeCellEditEventArgs
		Inherits NodeEventArgs
		Public Sub New(node As TreeListNode, column As TreeListColumn, item As DevExpress.XtraEditors.Repository.RepositoryItem)
			MyBase.New(node)
			Me.Column = column
			Me.RepositoryItem = item
		End Sub
		Public ReadOnly Property Column As TreeListColumn
		Public Property RepositoryItem As DevExpress.XtraEditors.Repository.RepositoryItem
	End Class

	Public Class FocusedNodeChangedEventArgs
		Inherits NodeEventArgs
		Public Sub New(oldNode As TreeListNode, node As TreeListNode)
			MyBase.New(node)
			Me.OldNode = oldNode
		End Sub
		Public ReadOnly Property OldNode As TreeListNode
	End Class

	Public Delegate Sub CellValueChangedEventHandler(sender As Object, e As CellValueChangedEventArgs)
	Public Delegate Sub GetCustomNodeCellEditEventHandler(sender As Object, e As GetCustomNodeCellEditEventArgs)
	Public Delegate Sub FocusedNodeChangedEventHandler(sender As Object, e As FocusedNodeChangedEventArgs)
	Public Delegate Sub NodeEventHandler(sender As Object, e As NodeEventArgs)
	Public Delegate Sub VirtualTreeGetChildNodesEventHandler(sender As Object, e As VirtualTreeGetChildNodesInfo)
	Public Delegate Sub VirtualTreeGetCellValueEventHandler(sender As Object, e As VirtualTreeGetCellValueInfo)
	Public Delegate Sub VirtualTreeSetCellValueEventHandler(sender As Object, e As VirtualTreeSetCellValueInfo)

	Public Class TreeListOptionsView
		Public Property ShowCheckBoxes As Boolean
		Public Property ShowColumns As Boolean = True
		Public Property ShowIndicator As Boolean = True
		''' <summary>
		''' ShowHorzLines and ShowVertLines are only stored and are never applied to the grid. In
		''' DevExpress they hide the node grid lines.
		''' </summary>
		Public Property ShowHorzLines As Boolean = True
		Public Property ShowVertLines As Boolean = True
	End Class

	Public Class TreeListOptionsBehavior
		Public Property Editable As Boolean = True
		Public Property [ReadOnly] As Boolean
	End Class

	Public Class TreeList
		Inherits UserControl
		Implements ISupportInitialize

		Private ReadOnly fGrid As New DataGridView With {.Dock = DockStyle.Fill, .VirtualMode = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .AllowUserToResizeRows = False, .RowHeadersWidth = 24, .SelectionMode = DataGridViewSelectionMode.CellSelect, .MultiSelect = False, .BackgroundColor = SystemColors.Window, .BorderStyle = BorderStyle.None, .EditMode = DataGridViewEditMode.EditProgrammatically}
		Private fDataSource As Object
		Private fRows As New List(Of TreeListNode)
		Private fFocused As TreeListNode
		Private fInit As Integer
		Private fEditor As Control
		Private fSyncing As Boolean

		Public Sub New()
			Controls.Add(fGrid)
			AddHandler fGrid.CellValueNeeded, AddressOf OnCellValueNeeded
			AddHandler fGrid.CellMouseClick, AddressOf OnCellMouseClick
			AddHandler fGrid.CellDoubleClick, Sub(s, e) BeginEdit()
			AddHandler fGrid.CurrentCellChanged, AddressOf OnCurrentCellChanged
			AddHandler fGrid.KeyDown, Sub(s, e) If e.KeyCode = Keys.F2 Then BeginEdit()
		End Sub

		Public ReadOnly Property Columns As New TreeListColumnCollection()
		Public ReadOnly Property Nodes As New TreeListNodes()
		Public ReadOnly Property OptionsView As New TreeListOptionsView()
		Public ReadOnly Property OptionsBehavior As New TreeListOptionsBehavior()
		Public ReadOnly Property RepositoryItems As New DevExpress.XtraEditors.Repository.RepositoryItemCollection()
		Public Property KeyFieldName As String = "ID"
		Public Property ParentFieldName As String = "ParentID"
		''' <summary>
		''' RootValue is stored but never read here. LoadFromList makes a root of each record whose
		''' parent key matches no record or its own node. In DevExpress, RootValue gives the
		''' parent-field value of root nodes.
		''' </summary>
		Public Property RootValue As Object
		Public Property MenuManager As Object
		Public Property FocusedColumn As TreeListColumn

		Public Event CellValueChanged As CellValueChangedEventHandler
		Public Event CustomNodeCellEdit As GetCustomNodeCellEditEventHandler
		Public Event CustomNodeCellEditForEditing As GetCustomNodeCellEditEventHandler
		Public Event ShowingEditor As CancelEventHandler
		Public Event FocusedNodeChanged As FocusedNodeChangedEventHandler
		Public Event AfterCheckNode As NodeEventHandler
		Public Event VirtualTreeGetChildNodes As VirtualTreeGetChildNodesEventHandler
		Public Event VirtualTreeGetCellValue As VirtualTreeGetCellValueEventHandler
		Public Event VirtualTreeSetCellValue As VirtualTreeSetCellValueEventHandler

		' A record of a virtual tree answers for its own children and cells.
		Public Interface IVirtualTreeListData
			Sub VirtualTreeGetChildNodes(info As VirtualTreeGetChildNodesInfo)
			Sub VirtualTreeGetCellValue(info As VirtualTreeGetCellValueInfo)
			Sub VirtualTreeSetCellValue(info As VirtualTreeSetCellValueInfo)
		End Interface

		Public Property DataSource As Object
			Get
				Return fDataSource
			End Get
			Set(value As Object)
				fDataSource = value
				RefreshDataSource()
			End Set
		End Property

		Public Sub RefreshDataSource()
			Nodes.Clear()
			If fDataSource IsNot Nothing Then
				If TypeOf fDataSource Is IVirtualTreeListData OrElse VirtualTreeGetChildNodesEvent IsNot Nothing Then
					For Each r In ChildRecords(fDataSource)
						Nodes.Add(NewNode(r, Nothing))
					Next
				Else
					LoadFromList(ListData.ResolveList(fDataSource))
				End If
			End If
			fFocused = Nothing
			RefreshRows()
		End Sub

		Private Function ChildRecords(record As Object) As IList
			Dim info As New VirtualTreeGetChildNodesInfo(record)
			If TypeOf record Is IVirtualTreeListData Then
				DirectCast(record, IVirtualTreeListData).VirtualTreeGetChildNodes(info)
			Else
				RaiseEvent VirtualTreeGetChildNodes(Me, info)
			End If
			Return If(info.Children, New ArrayList())
		End Function

		Private Sub LoadFromList(list As IList)
			Dim byKey As New Dictionary(Of Object, TreeListNode)
			Dim all As New List(Of TreeListNode)
			For Each r In list
				Dim n = NewNode(r, Nothing)
				n.ChildrenLoaded = True
				all.Add(n)
				Dim k = ListData.GetValue(r, KeyFieldName)
				If k IsNot Nothing AndAlso Not byKey.ContainsKey(k) Then byKey.Add(k, n)
			Next
			For Each n In all
				Dim p = ListData.GetValue(n.Record, ParentFieldName)
				Dim parent As TreeListNode = Nothing
				If p IsNot Nothing AndAlso byKey.TryGetValue(p, parent) AndAlso parent IsNot n Then
					n.ParentNode = parent
					parent.Nodes.Add(n)
				Else
					Nodes.Add(n)
				End If
			Next
		End Sub

		Private Function NewNode(record As Object, parent As TreeListNode) As TreeListNode
			Return New TreeListNode With {.Record = record, .ParentNode = parent, .Owner = Me, .Id = NextId()}
		End Function

		Private fNextId As Integer
		Private Function NextId() As Integer
			fNextId += 1
			Return fNextId - 1
		End Function

		Friend Sub LoadChildren(n As TreeListNode)
			If n.ChildrenLoaded Then Return
			n.ChildrenLoaded = True
			If n.Record Is Nothing Then Return
			For Each r In ChildRecords(n.Record)
				n.Nodes.Add(NewNode(r, n))
			Next
		End Sub

		Public Function AppendNode(nodeData As Object, parentNode As TreeListNode) As TreeListNode
			Dim n = NewNode(Nothing, parentNode)
			n.ChildrenLoaded = True
			Dim values = TryCast(nodeData, Object())
			If values IsNot Nothing Then
				For i = 0 To Math.Min(values.Length, Columns.Count) - 1
					n.Values(Columns(i).FieldName) = values(i)
				Next
			ElseIf nodeData IsNot Nothing Then
				n.Record = nodeData
			End If
			If parentNode Is Nothing Then Nodes.Add(n) Else parentNode.Nodes.Add(n)
			If fInit = 0 Then RefreshRows()
			Return n
		End Function

		Public Function AppendNode(nodeData As Object, parentNode As TreeListNode, tag As Object) As TreeListNode
			Dim n = AppendNode(nodeData, parentNode)
			n.Tag = tag
			Return n
		End Function

		Public Sub ClearNodes()
			Nodes.Clear()
			RefreshRows()
		End Sub

		Public Sub BeginUnboundLoad()
			fInit += 1
		End Sub
		Public Sub EndUnboundLoad()
			fInit = Math.Max(0, fInit - 1)
			RefreshRows()
		End Sub
		Public Sub BeginUpdate()
			BeginUnboundLoad()
		End Sub
		Public Sub EndUpdate()
			EndUnboundLoad()
		End Sub
		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
			BeginUnboundLoad()
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
			EndUnboundLoad()
		End Sub

		Public Function GetDataRecordByNode(node As TreeListNode) As Object
			Return If(node Is Nothing, Nothing, node.Record)
		End Function

		Public Function FindNodeByKeyID(key As Object) As TreeListNode
			Return AllNodes().FirstOrDefault(Function(n) Equals(GetNodeValue(n, Nothing, KeyFieldName), key))
		End Function

		Public Function FindNodeByFieldValue(fieldName As String, value As Object) As TreeListNode
			Return AllNodes().FirstOrDefault(Function(n) Equals(GetNodeValue(n, Columns(fieldName), fieldName), value))
		End Function

		Public Function GetAllCheckedNodes() As List(Of TreeListNode)
			Return AllNodes().Where(Function(n) n.Checked).ToList()
		End Function

		Public Sub CheckAll()
			For Each n In AllNodes()
				n.Checked = True
			Next
		End Sub

		Public Sub UncheckAll()
			For Each n In AllNodes()
				n.Checked = False
			Next
		End Sub

		Friend Function AllNodes() As List(Of TreeListNode)
			Dim r As New List(Of TreeListNode)
			Dim walk As Action(Of IEnumerable(Of TreeListNode)) = Sub(ns)
				For Each n In ns
					r.Add(n)
					If n.ChildrenLoaded Then walk(n.Nodes)
				Next
			End Sub
			walk(Nodes)
			Return r
		End Function

		Public Sub ExpandAll()
			For Each n In Nodes
				n.ExpandAll()
			Next
		End Sub

		Public Sub CollapseAll()
			For Each n In AllNodes()
				n.Expanded = False
			Next
			RefreshRows()
		End Sub

		Public Property FocusedNode As TreeListNode
			Get
				Return fFocused
			End Get
			Set(value As TreeListNode)
				If value Is fFocused Then Return
				Dim old = fFocused
				fFocused = value
				Dim p = value?.ParentNode
				Do While p IsNot Nothing
					p.Expanded = True
					p = p.ParentNode
				Loop
				RefreshRows()
				RaiseEvent FocusedNodeChanged(Me, New FocusedNodeChangedEventArgs(old, value))
			End Set
		End Property

		Friend Function GetNodeValue(n As TreeListNode, column As TreeListColumn, Optional fieldName As String = Nothing) As Object
			Dim f = If(column IsNot Nothing, column.FieldName, fieldName)
			If n.Values.ContainsKey(f) Then Return n.Values(f)
			If TypeOf n.Record Is IVirtualTreeListData OrElse (VirtualTreeGetCellValueEvent IsNot Nothing AndAlso column IsNot Nothing) Then
				Dim info As New VirtualTreeGetCellValueInfo(n.Record, If(column, New TreeListColumn With {.FieldName = f}))
				If TypeOf n.Record Is IVirtualTreeListData Then
					DirectCast(n.Record, IVirtualTreeListData).VirtualTreeGetCellValue(info)
				Else
					RaiseEvent VirtualTreeGetCellValue(Me, info)
				End If
				Return info.CellData
			End If
			Return ListData.GetValue(n.Record, f)
		End Function

		Friend Sub SetNodeValue(n As TreeListNode, column As TreeListColumn, value As Object)
			Dim old = GetNodeValue(n, column)
			If n.Record Is Nothing OrElse n.Values.ContainsKey(column.FieldName) Then
				n.Values(column.FieldName) = value
			ElseIf TypeOf n.Record Is IVirtualTreeListData Then
				DirectCast(n.Record, IVirtualTreeListData).VirtualTreeSetCellValue(New VirtualTreeSetCellValueInfo(n.Record, column, old, value))
			ElseIf VirtualTreeSetCellValueEvent IsNot Nothing Then
				RaiseEvent VirtualTreeSetCellValue(Me, New VirtualTreeSetCellValueInfo(n.Record, column, old, value))
			Else
				ListData.SetValue(n.Record, column.FieldName, value)
			End If
			RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(n, column, value))
			fGrid.Invalidate()
		End Sub

		Friend Function GetDisplayText(n As TreeListNode, column As TreeListColumn) As String
			Dim v = GetNodeValue(n, column)
			Dim e As New GetCustomNodeCellEditEventArgs(n, column, column.ColumnEdit)
			RaiseEvent CustomNodeCellEdit(Me, e)
			If e.RepositoryItem IsNot Nothing Then Return e.RepositoryItem.GetDisplayText(v)
			Return ListData.FormatValue(v, Nothing)
		End Function

		Friend Sub OnNodeChecked(n As TreeListNode)
			RaiseEvent AfterCheckNode(Me, New NodeEventArgs(n))
			fGrid.Invalidate()
		End Sub

		Private ReadOnly Property VisibleColumns As List(Of TreeListColumn)
			Get
				Return Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ToList()
			End Get
		End Property

		Friend Sub RefreshRows()
			If fInit > 0 Then Return
			fSyncing = True
			CloseEditor()
			Dim cols = VisibleColumns
			If fGrid.Columns.Count <> cols.Count + 1 OrElse Enumerable.Range(0, cols.Count).Any(Function(k) fGrid.Columns(k + 1).Tag IsNot cols(k)) Then
				fGrid.Columns.Clear()
				fGrid.Columns.Add(New DataGridViewCheckBoxColumn() With {.Width = 24, .HeaderText = ""})
				For Each c In cols
					fGrid.Columns.Add(New DataGridViewTextBoxColumn() With {.HeaderText = c.Caption, .Width = c.Width, .Tag = c, .SortMode = DataGridViewColumnSortMode.NotSortable})
				Next
				If fGrid.Columns.Count > 1 Then fGrid.Columns(fGrid.Columns.Count - 1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
			End If
			fGrid.Columns(0).Visible = OptionsView.ShowCheckBoxes
			fGrid.ColumnHeadersVisible = OptionsView.ShowColumns
			fGrid.RowHeadersVisible = OptionsView.ShowIndicator
			fRows = New List(Of TreeListNode)
			Dim walk As Action(Of IEnumerable(Of TreeListNode)) = Sub(ns)
				For Each n In ns
					fRows.Add(n)
					If n.Expanded Then
						LoadChildren(n)
						walk(n.Nodes)
					End If
				Next
			End Sub
			walk(Nodes)
			fGrid.RowCount = 0
			fGrid.RowCount = fRows.Count
			Dim i = fRows.IndexOf(fFocused)
			If i >= 0 AndAlso fGrid.Columns.Count > 1 Then fGrid.CurrentCell = fGrid.Rows(i).Cells(1)
			fGrid.Invalidate()
			fSyncing = False
		End Sub

		Private Sub OnCellValueNeeded(sender As Object, e As DataGridViewCellValueEventArgs)
			If e.RowIndex >= fRows.Count Then Return
			Dim n = fRows(e.RowIndex)
			If e.ColumnIndex = 0 Then
				e.Value = n.Checked
				Return
			End If
			Dim c = DirectCast(fGrid.Columns(e.ColumnIndex).Tag, TreeListColumn)
			Dim text = GetDisplayText(n, c)
			If e.ColumnIndex = 1 Then text = New String(" "c, n.Level * 4) & If(n.HasChildren, If(n.Expanded, "- ", "+ "), "  ") & text
			e.Value = text
		End Sub

		Private Sub OnCellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs)
			If e.RowIndex < 0 OrElse e.RowIndex >= fRows.Count Then Return
			Dim n = fRows(e.RowIndex)
			If e.ColumnIndex = 0 Then
				n.Checked = Not n.Checked
			ElseIf e.ColumnIndex = 1 AndAlso n.HasChildren AndAlso e.X < (n.Level + 1) * 4 * 7 + 16 Then
				n.Expanded = Not n.Expanded
				RefreshRows()
			End If
		End Sub

		Private Sub OnCurrentCellChanged(sender As Object, e As EventArgs)
			If fSyncing OrElse fGrid.CurrentCell Is Nothing OrElse fGrid.CurrentCell.RowIndex >= fRows.Count Then Return
			CloseEditor()
			FocusedColumn = TryCast(fGrid.Columns(fGrid.CurrentCell.ColumnIndex).Tag, TreeListColumn)
			Dim n = fRows(fGrid.CurrentCell.RowIndex)
			If n IsNot fFocused Then
				Dim old = fFocused
				fFocused = n
				RaiseEvent FocusedNodeChanged(Me, New FocusedNodeChangedEventArgs(old, n))
			End If
		End Sub

		' Shows the cell's editor over the focused cell.
		Public Sub ShowEditor()
			BeginEdit()
		End Sub

		Private Sub BeginEdit()
			Dim cell = fGrid.CurrentCell
			If cell Is Nothing OrElse cell.ColumnIndex = 0 OrElse fFocused Is Nothing OrElse Not OptionsBehavior.Editable OrElse OptionsBehavior.ReadOnly Then Return
			Dim c = DirectCast(fGrid.Columns(cell.ColumnIndex).Tag, TreeListColumn)
			If Not c.OptionsColumn.AllowEdit Then Return
			Dim ce As New CancelEventArgs()
			RaiseEvent ShowingEditor(Me, ce)
			If ce.Cancel Then Return
			Dim e As New GetCustomNodeCellEditEventArgs(fFocused, c, c.ColumnEdit)
			RaiseEvent CustomNodeCellEdit(Me, e)
			RaiseEvent CustomNodeCellEditForEditing(Me, e)
			Dim node = fFocused
			Dim ed As Control
			If e.RepositoryItem IsNot Nothing Then
				Dim be = e.RepositoryItem.CreateEditor()
				be.EditValue = GetNodeValue(node, c)
				AddHandler be.EditValueChanged, Sub() SetNodeValue(node, c, be.EditValue)
				ed = be
			Else
				Dim tb As New TextBox With {.Text = ListData.FormatValue(GetNodeValue(node, c), Nothing)}
				AddHandler tb.Leave, Sub() SetNodeValue(node, c, tb.Text)
				AddHandler tb.KeyDown, Sub(s, k) If k.KeyCode = Keys.Enter Then SetNodeValue(node, c, tb.Text)
				ed = tb
			End If
			ed.Bounds = fGrid.GetCellDisplayRectangle(cell.ColumnIndex, cell.RowIndex, False)
			fGrid.Controls.Add(ed)
			ed.Focus()
			fEditor = ed
		End Sub

		Public Sub CloseEditor()
			If fEditor Is Nothing Then Return
			Dim ed = fEditor
			fEditor = Nothing
			fGrid.Controls.Remove(ed)
			ed.Dispose()
		End Sub

		''' <summary>
		''' Here PostEditor only moves focus to the grid. A text-box editor then saves through its
		''' Leave handler, and a repository editor has already saved on each change. In DevExpress
		''' it saves the editor's value and keeps the editor open.
		''' </summary>
		Public Sub PostEditor()
			If fEditor IsNot Nothing Then fGrid.Focus()
		End Sub
	End Class
End Namespace
