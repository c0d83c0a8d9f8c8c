Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

''' <summary>Item of a TreeListPopupEdit: its key, its parent's key (0 = top level) and its text.</summary>
Public Interface ITreeListItem
	''' <summary>
	''' FillTree keys its node lookup by this value, and it is what Matches compares with a bound
	''' record's ID.
	''' </summary>
	ReadOnly Property TreeID As Integer
	''' <summary>
	''' FillTree puts an item at top level when this is 0, equals the item's own TreeID, or names a
	''' key that no item in the data source has.
	''' </summary>
	ReadOnly Property TreeParentID As Integer
	ReadOnly Property TreeText As String
End Interface

Namespace xUi

	''' <summary>Tree node of the status pickers (a status under its category).</summary>
	Public Class TreeStatusInfo
		Implements ITreeListItem

		''' <summary>
		''' The constructor only stores its arguments.
		''' </summary>
		Public Sub New(id As Integer, title As String, displayName As String, order As Integer, parentId As Integer, isHidden As Boolean)
			Me.ID = id
			Me.Title = title
			Me.DisplayName = displayName
			Me.Order = order
			Me.ParentID = parentId
			Me.IsHidden = isHidden
		End Sub

		''' <summary>
		''' ID, ParentID and DisplayName fill the three ITreeListItem members, so the picker keys,
		''' nests and labels a status by them.
		''' </summary>
		Public ReadOnly Property ID As Integer Implements ITreeListItem.TreeID
		Public ReadOnly Property ParentID As Integer Implements ITreeListItem.TreeParentID
		Public ReadOnly Property Title As String
		Public ReadOnly Property DisplayName As String Implements ITreeListItem.TreeText
		Public ReadOnly Property Order As Integer
		Public ReadOnly Property IsHidden As Boolean
	End Class

	''' <summary>
	''' Drop-down tree picker: a single item (EditValue = the record, or the key for non-record items)
	''' or, with ShowCheckBoxes, several (GetCheckedValues).
	''' </summary>
	Public Class TreeListPopupEdit
		Inherits ButtonEdit

		''' <summary>
		''' The tree and its host have the same 260 by 280 size, so the hosted tree fills the whole
		''' drop-down.
		''' </summary>
		Private ReadOnly fTree As New TreeView With {.Width = 260, .Height = 280, .HideSelection = False, .BorderStyle = BorderStyle.None}
		Private ReadOnly fHost As New ToolStripControlHost(fTree) With {.AutoSize = False, .Size = New Size(260, 280), .Padding = Padding.Empty, .Margin = Padding.Empty}
		''' <summary>
		''' The drop-down holds only fHost and is opened under the editor by OnButtonClick.
		''' </summary>
		Private ReadOnly fDropDown As New ToolStripDropDown With {.Padding = Padding.Empty}

		Public Sub New()
			fDropDown.Items.Add(fHost)
			' Single-item mode: a user selection sets EditValue and closes the popup.
			AddHandler fTree.AfterSelect, Sub(s, e)
											  ' Action Unknown marks a selection made in code,
											  ' such as FillTree setting SelectedNode, so that
											  ' selection neither changes the value nor closes the
											  ' popup; parent nodes are taken only with
											  ' AllowParentSelection.
											  If Not Properties.ShowCheckBoxes AndAlso e.Action <> TreeViewAction.Unknown AndAlso (Properties.AllowParentSelection OrElse e.Node.Nodes.Count = 0) Then
												  EditValue = ValueOf(DirectCast(e.Node.Tag, ITreeListItem))
												  fDropDown.Close()
											  End If
										  End Sub
			' Check mode: after each user tick, CheckedIDs and Text are rebuilt from the whole
			' tree.
			AddHandler fTree.AfterCheck, Sub(s, e)
											 ' Checks set in code, including the cascade below,
											 ' arrive with Action Unknown and stop here, so the
											 ' cascade does not run again for each child.
											 If e.Action = TreeViewAction.Unknown Then Return
											 ' When parents cannot be chosen, ticking a parent
											 ' ticks or clears its direct children instead.
											 If Not Properties.AllowParentSelection AndAlso e.Node.Nodes.Count > 0 Then
												 For Each child As TreeNode In e.Node.Nodes
													 child.Checked = e.Node.Checked
												 Next
											 End If
											 ' Example: parent 1 with children 2 and 3, parents
											 ' not allowed; ticking 1 checks 2 and 3, and
											 ' CheckedIDs becomes {2, 3}.
											 Properties.SetChecked(AllNodes(fTree.Nodes).Where(Function(n) n.Checked AndAlso (Properties.AllowParentSelection OrElse n.Nodes.Count = 0)).Select(Function(n) DirectCast(n.Tag, ITreeListItem).TreeID))
											 ' Unlike CheckedIDs, the text lists every checked
											 ' node, parents included, so the example shows the
											 ' parent's text followed by both children's.
											 Text = String.Join(", ", AllNodes(fTree.Nodes).Where(Function(n) n.Checked).Select(Function(n) n.Text))
										 End Sub
		End Sub

		''' <summary>
		''' Makes the editor's settings object a RepositoryItemTreeListPopupEdit, which the
		''' Properties cast below relies on.
		''' </summary>
		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemTreeListPopupEdit()
		End Function

		<DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
		Public Shadows ReadOnly Property Properties As RepositoryItemTreeListPopupEdit
			Get
				Return DirectCast(MyBase.Properties, RepositoryItemTreeListPopupEdit)
			End Get
		End Property

		''' <summary>
		''' Record items are their own value; any other item yields its TreeID, so a TreeStatusInfo
		''' with ID 5 yields the Integer 5.
		''' </summary>
		Private Shared Function ValueOf(item As ITreeListItem) As Object
			If item Is Nothing Then Return Nothing
			Return If(IsRecord(item.GetType), CObj(item), item.TreeID)
		End Function

		''' <summary>True when value is the item's value, or the bound record whose key the item holds.</summary>
		Private Shared Function Matches(item As ITreeListItem, value As Object) As Boolean
			' The second test lets a bound record find its non-record item; a record with ID 5
			' matches a TreeStatusInfo with ID 5.
			Return Equals(ValueOf(item), value) OrElse (value IsNot Nothing AndAlso IsRecord(value.GetType) AndAlso Not IsRecord(item.GetType) AndAlso GetId(value) = item.TreeID)
		End Function

		''' <summary>
		''' Walks depth first, yielding each node before its children.
		''' </summary>
		Private Shared Iterator Function AllNodes(nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
			For Each n As TreeNode In nodes
				Yield n
				For Each c In AllNodes(n.Nodes)
					Yield c
				Next
			Next
		End Function

		''' <summary>
		''' Rebuilds the whole tree on each opening, so changes to DataSource, CheckedIDs and
		''' EditValue since the last opening are shown.
		''' </summary>
		Private Sub FillTree()
			fTree.BeginUpdate()
			fTree.Nodes.Clear()
			fTree.CheckBoxes = Properties.ShowCheckBoxes
			Dim images As New ImageList
			' Image order fixes the indices: 0 child, 1 collapsed, 2 expanded; a missing picture
			' becomes a blank 16 by 16 bitmap so the indices stay in place.
			For Each img In {Properties.ImageChild, Properties.ImageCollapsed, Properties.ImageExpanded}
				images.Images.Add(If(img, New Bitmap(16, 16)))
			Next
			fTree.ImageList = images
			' With no DataSource the tree is left empty.
			Dim items = If(Properties.DataSource, New List(Of ITreeListItem))
			Dim nodes As New Dictionary(Of Integer, TreeNode)
			' The first pass creates every node before any nesting, so a child may come before its
			' parent in the data source.
			For Each item In items
				nodes(item.TreeID) = New TreeNode(item.TreeText) With {.Tag = item, .Checked = Properties.CheckedIDs.Contains(item.TreeID)}
			Next
			For Each item In items
				Dim node = nodes(item.TreeID)
				Dim parent As TreeNode = Nothing
				' Self-parented items and items whose parent is missing become roots instead of
				' being dropped.
				If item.TreeParentID <> 0 AndAlso item.TreeParentID <> item.TreeID AndAlso nodes.TryGetValue(item.TreeParentID, parent) Then parent.Nodes.Add(node) Else fTree.Nodes.Add(node)
			Next
			For Each n In AllNodes(fTree.Nodes)
				' Leaves get image 0 and parents image 1.
				n.ImageIndex = If(n.Nodes.Count = 0, 0, 1)
				n.SelectedImageIndex = n.ImageIndex
				' When several nodes match EditValue, the last one in depth-first order stays
				' selected.
				If Matches(DirectCast(n.Tag, ITreeListItem), EditValue) Then fTree.SelectedNode = n
			Next
			fTree.ExpandAll()
			fTree.EndUpdate()
		End Sub

		Protected Overrides Sub OnButtonClick(e As ButtonPressedEventArgs)
			MyBase.OnButtonClick(e)
			' A read-only editor ignores every button, clearing included.
			If Properties.ReadOnly Then Return
			' Clear and Delete reset both modes: the single value, the checked keys and the shown
			' text.
			If e.Button.Kind = ButtonPredefines.Clear OrElse e.Button.Kind = ButtonPredefines.Delete Then
				EditValue = Nothing
				Properties.SetChecked({})
				Text = ""
				Return
			End If
			' Any other button opens the popup at the editor's lower left corner.
			FillTree()
			fDropDown.Show(Me, New Point(0, Height))
		End Sub

		Private Sub TreeListPopupEdit_CustomDisplayText(sender As Object, e As CustomDisplayTextEventArgs) Handles Me.CustomDisplayText
			If e.Value Is Nothing Then Return
			' The first matching item in DataSource order gives the text; with no match the
			' default display text is kept.
			Dim item = Properties.DataSource?.FirstOrDefault(Function(i) Matches(i, e.Value))
			If item IsNot Nothing Then e.DisplayText = item.TreeText
		End Sub
	End Class

	''' <summary>Settings of TreeListPopupEdit: the items, pictures and the checked keys.</summary>
	Public Class RepositoryItemTreeListPopupEdit
		Inherits RepositoryItemButtonEdit

		''' <summary>
		''' The checked keys; CheckedIDs hands out this same list, and SetChecked refills it in
		''' place.
		''' </summary>
		Private ReadOnly fChecked As New List(Of Integer)

		''' <summary>
		''' The only button is the drop-down arrow, and typing is disabled, so a value can come only
		''' from the popup or from code.
		''' </summary>
		Public Sub New()
			Buttons(0).Kind = ButtonPredefines.Combo
			TextEditStyle = TextEditStyles.DisableTextEditor
		End Sub

		<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
		Public Property DataSource As IList(Of ITreeListItem)
		Public Property ShowCheckBoxes As Boolean
		Public Property AllowParentSelection As Boolean
		Public Property ShowPopupCloseButton As Boolean
		<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
		Public Property ImageChild As Image
		<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
		Public Property ImageCollapsed As Image
		<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
		Public Property ImageExpanded As Image

		''' <summary>
		''' Returns the live list, so a holder sees each later SetChecked.
		''' </summary>
		Friend ReadOnly Property CheckedIDs As List(Of Integer)
			Get
				Return fChecked
			End Get
		End Property

		Friend Sub SetChecked(ids As IEnumerable(Of Integer))
			' The keys are materialized before Clear, so a lazy query that reads this list still
			' sees its old content.
			Dim list = ids.ToList
			fChecked.Clear()
			fChecked.AddRange(list)
		End Sub

		''' <summary>Keys of the checked items.</summary>
		Public Function GetCheckedValues() As List(Of Object)
			' A new list of boxed keys; changing it leaves the checked keys unchanged.
			Return fChecked.Cast(Of Object).ToList
		End Function

		''' <summary>
		''' Bind attaches these settings to the new editor, as used by grids that create editors
		''' from a repository item.
		''' </summary>
		Public Overrides Function CreateEditor() As BaseEdit
			Return Bind(New TreeListPopupEdit())
		End Function
	End Class

End Namespace
