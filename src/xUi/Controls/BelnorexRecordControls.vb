Imports System.ComponentModel
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports Belnorex.xUi

''' <summary>
''' Many-to-many picker: every record of BaseCollection with a tick when it is in
''' SelectedCollection (a record's association); ticking adds to / removes from that collection.
''' </summary>
Public Class BelnorexListEdit
	Inherits UserControl

	''' <summary>
	''' Because CheckOnClick is set, one click both selects and toggles an item. The toggle goes
	''' through List_ItemCheck, which writes straight into SelectedCollection.
	''' </summary>
	Private ReadOnly list As New CheckedListBox With {.Dock = DockStyle.Fill, .CheckOnClick = True, .IntegralHeight = False}
	Private fBase As XPBaseCollection
	''' <summary>
	''' SelectedCollection is kept as Object. Fill reads it as IEnumerable, and List_ItemCheck calls
	''' its Add and Remove methods by name. Any value set here must therefore be enumerable and have
	''' those two methods.
	''' </summary>
	Private fSelected As Object
	''' <summary>
	''' Set for as long as Fill rebuilds the items, so that an ItemCheck raised by the rebuild is
	''' not written back into SelectedCollection.
	''' </summary>
	Private fFilling As Boolean
	Private fReadOnly As Boolean

	Public Sub New()
		Controls.Add(list)
		AddHandler list.ItemCheck, AddressOf List_ItemCheck
	End Sub

	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property BaseCollection As XPBaseCollection
		Get
			Return fBase
		End Get
		Set(value As XPBaseCollection)
			' Fill runs after each of the two collection setters, so they can be set in either
			' order. The list is complete once both are set.
			fBase = value
			Fill()
		End Set
	End Property

	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property SelectedCollection As Object
		Get
			Return fSelected
		End Get
		Set(value As Object)
			fSelected = value
			Fill()
		End Set
	End Property

	''' <summary>Property shown for each record (its title/name when empty).</summary>
	Public Property DisplayMember As String = ""

	Public Property IsReadOnly As Boolean
		Get
			Return fReadOnly
		End Get
		Set(value As Boolean)
			fReadOnly = value
			' Disabling the list blocks clicks. List_ItemCheck also reverts any change made while
			' read-only.
			list.Enabled = Not value
		End Set
	End Property

	Private Sub Fill()
		fFilling = True
		list.Items.Clear()
		If fBase IsNot Nothing Then
			' With no SelectedCollection, nothing is ticked. Membership uses Contains on the same
			' record objects, so a record from another session would show unticked.
			Dim chosen = If(fSelected Is Nothing, New List(Of Object), DirectCast(fSelected, IEnumerable).Cast(Of Object).ToList)
			For Each o In fBase.Cast(Of Object).ToList
				' DisplayMember is a property path read from the record, so "Category.Name" would
				' show the record's category name. When DisplayMember is empty, the record itself
				' is turned into text.
				Dim text = If(String.IsNullOrEmpty(DisplayMember), DisplayText(o), DisplayText(GetPathValue(o, DisplayMember)))
				' The record is kept in the item so that List_ItemCheck can map the item's index
				' back to it.
				list.Items.Add(New PickerItem(GetId(o), text, o), chosen.Contains(o))
			Next
		End If
		fFilling = False
	End Sub

	''' <summary>
	''' ItemCheck fires before the tick changes, so e.NewValue is the state the user asked for.
	''' Changing it here decides the final state.
	''' </summary>
	Private Sub List_ItemCheck(sender As Object, e As ItemCheckEventArgs)
		If fFilling OrElse fSelected Is Nothing Then Return
		If fReadOnly Then
			' Setting the new value back to the current one cancels the click.
			e.NewValue = e.CurrentValue
			Return
		End If
		Dim record = DirectCast(list.Items(e.Index), PickerItem).Value
		' Checking membership first means a tick never adds a record twice, and an untick never
		' removes one that is absent.
		Dim contained = DirectCast(fSelected, IEnumerable).Cast(Of Object).Contains(record)
		If e.NewValue = CheckState.Checked AndAlso Not contained Then CallByName(fSelected, "Add", CallType.Method, record)
		If e.NewValue = CheckState.Unchecked AndAlso contained Then CallByName(fSelected, "Remove", CallType.Method, record)
	End Sub
End Class

''' <summary>Kind of an entity-tree item.</summary>
Public Enum FilterItemTypes
	User
	Dealer
	''' <summary>
	''' Used only for category nodes. GetChecked returns User and Dealer items only.
	''' </summary>
	DealerCategory
	Group
End Enum

''' <summary>A ticked item of BelnorexEntityTreeList.</summary>
Public Class EntityFilterItem
	''' <summary>
	''' Stored in each tree node's Tag. GetChecked and SetCheckedItems identify nodes by ID together
	''' with Type.
	''' </summary>
	Public Sub New(id As Integer, type As FilterItemTypes)
		Me.ID = id
		Me.Type = type
	End Sub
	Public ReadOnly Property ID As Integer
	Public ReadOnly Property Type As FilterItemTypes
End Class

''' <summary>
''' Tree of users and/or partners (optionally by partner category) with ticks, for monitor filters:
''' GetCriteria gives "field In (ticked ids)".
''' </summary>
Public Class BelnorexEntityTreeList
	Inherits UserControl
	Implements ISupportInitialize

	''' <summary>
	''' Dealer drops the user nodes and always shows partners. Sales keeps only sales persons. All
	''' ignores OptionsUser.SalesGroup.
	''' </summary>
	Public Enum BelnorexEntityTreeListUserMode
		All
		Normal
		Sales
		Dealer
	End Enum

	''' <summary>
	''' The expandable converter lets the designer open these options as nested properties. The
	''' Content serialization on OptionsGroup and OptionsUser writes their values into the form's
	''' code.
	''' </summary>
	<TypeConverter(GetType(ExpandableObjectConverter))>
	Public Class GroupOptions
		Public Property ShowDealerCategory As Boolean
		Public Property ShowDealers As Boolean = True
		Public Property ShowMy As Boolean = True
		Public Property ShowSupervised As Boolean
		Public Property ShowUserGroups As Boolean
		Public Property ShowUsers As Boolean = True
	End Class

	<TypeConverter(GetType(ExpandableObjectConverter))>
	Public Class UserOptions
		Public Property AdminGroup As Boolean
		Public Property SalesGroup As Boolean
		Public Property ServiceGroup As Boolean
	End Class

	Private ReadOnly tree As New TreeView With {.Dock = DockStyle.Fill, .CheckBoxes = True, .HideSelection = False}
	Private fSession As Session
	Private fReadOnly As Boolean

	Public Sub New()
		Controls.Add(tree)
		' Only a tick made by the user is copied to the node's direct children. Ticks set from
		' code, such as by SetCheckedItems or by this loop, report Action Unknown and are not
		' passed on.
		AddHandler tree.AfterCheck, Sub(s, e)
										If e.Action = TreeViewAction.Unknown Then Return
										For Each child As TreeNode In e.Node.Nodes
											child.Checked = e.Node.Checked
										Next
									End Sub
	End Sub

	<DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
	Public ReadOnly Property OptionsGroup As New GroupOptions
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
	Public ReadOnly Property OptionsUser As New UserOptions
	Public Property UserMode As BelnorexEntityTreeListUserMode
	Public Property ShowCheckBoxes As Boolean = True
	Public Property ShowInactiveDealers As Boolean
	Public Property ShowInactiveUsers As Boolean
	Public Property ShowReminderCount As Boolean
	''' <summary>
	''' Left at Date.MinValue, it counts reminders due before tomorrow, which means today's and all
	''' overdue ones.
	''' </summary>
	Public Property ShowRemindersUpUntil As Date
	''' <summary>Added to group captions ("My Sales").</summary>
	Public Property GroupSuffix As String = ""

	Public Property IsReadOnly As Boolean
		Get
			Return fReadOnly
		End Get
		Set(value As Boolean)
			fReadOnly = value
			tree.Enabled = Not value
		End Set
	End Property

	''' <summary>
	''' A record whose Inactive value is null counts as active.
	''' </summary>
	Private Shared Function IsActive(record As Object) As Boolean
		Dim inactive = GetPathValue(record, "Inactive")
		Return inactive Is Nothing OrElse Not CBool(inactive)
	End Function

	Private Function Leaf(record As Object, type As FilterItemTypes) As TreeNode
		Dim node As New TreeNode(DisplayText(record)) With {.Tag = New EntityFilterItem(GetId(record), type)}
		If ShowReminderCount AndAlso type = FilterItemTypes.User Then
			' Example: on the 10th with no date set, due becomes the 11th at midnight. The filter
			' "ReminderDue < due" then takes everything due up to the end of the 10th.
			Dim due = If(ShowRemindersUpUntil = Date.MinValue, Date.Today.AddDays(1), ShowRemindersUpUntil)
			Try
				' Counts the user's notes whose reminder is due before that date and has no done
				' date. The notes are loaded and then counted.
				Dim count = LoadObjects(fSession, GetType(Data.Objects.Note), CriteriaOperator.And(New BinaryOperator("ReminderFor.ID", GetId(record)),
					New BinaryOperator("ReminderDue", due, BinaryOperatorType.Less), New NullOperator("ReminderDoneOn"))).Count
				' Caption example: "Smith (3)".
				If count > 0 Then node.Text &= $" ({count})"
			Catch ex As Exception
			End Try
		End If
		Return node
	End Function

	''' <summary>Rebuilds the tree from the database, keeping the ticks.</summary>
	Public Sub UpdateNodes()
		' The ticked ids of the main type are taken before the nodes are cleared, and
		' SetCheckedItems puts them back once the tree is rebuilt.
		Dim keep = GetCheckedIds()
		' The session is made on the first rebuild, reused by later ones, and disposed with the
		' control.
		If fSession Is Nothing Then fSession = Data.DataModule.CreateSession()
		tree.BeginUpdate()
		tree.Nodes.Clear()
		tree.CheckBoxes = ShowCheckBoxes
		Dim suffix = If(String.IsNullOrEmpty(GroupSuffix), "", " " & GroupSuffix)
		' The session's UserId is read by name, so the session type must have that property.
		Dim userId = CInt(CallByName(fSession, "UserId", CallType.Get))
		Dim users = LoadObjects(fSession, GetType(Data.Objects.User), Nothing).Cast(Of Object).Where(Function(u) ShowInactiveUsers OrElse IsActive(u)).ToList
		' AndAlso binds tighter than OrElse. The filter applies in Sales mode, or when SalesGroup
		' is set and the mode is not All. A user with no IsSalesPerson value is kept.
		If UserMode = BelnorexEntityTreeListUserMode.Sales OrElse OptionsUser.SalesGroup AndAlso UserMode <> BelnorexEntityTreeListUserMode.All Then
			users = users.Where(Function(u) CBool(If(GetPathValue(u, "IsSalesPerson"), True))).ToList
		End If
		If OptionsGroup.ShowMy AndAlso UserMode <> BelnorexEntityTreeListUserMode.Dealer Then
			' The current user is looked up in the filtered list. If that user is inactive or not
			' a sales person, there is no "My" node.
			Dim me_ = users.FirstOrDefault(Function(u) GetId(u) = userId)
			If me_ IsNot Nothing Then
				Dim mine = Leaf(me_, FilterItemTypes.User)
				' The new caption replaces any reminder count. The tag stays the user's own id, so
				' "My" and the same user under Users stand for one item.
				mine.Text = "My" & suffix
				tree.Nodes.Add(mine)
			End If
		End If
		If OptionsGroup.ShowUsers AndAlso UserMode <> BelnorexEntityTreeListUserMode.Dealer Then
			Dim group = tree.Nodes.Add("Users" & suffix)
			' Group nodes carry id 0 and type Group, so their ticks never reach GetChecked.
			group.Tag = New EntityFilterItem(0, FilterItemTypes.Group)
			For Each u In users.OrderBy(Function(x) DisplayText(x))
				group.Nodes.Add(Leaf(u, FilterItemTypes.User))
			Next
		End If
		' In Dealer mode the partners group is shown even when ShowDealers is off.
		If OptionsGroup.ShowDealers OrElse UserMode = BelnorexEntityTreeListUserMode.Dealer Then
			Dim dealers = LoadObjects(fSession, GetType(Data.Objects.Dealer), Nothing).Cast(Of Object).Where(Function(d) ShowInactiveDealers OrElse IsActive(d)).OrderBy(Function(d) DisplayText(d)).ToList
			Dim group = tree.Nodes.Add("Partners" & suffix)
			group.Tag = New EntityFilterItem(0, FilterItemTypes.Group)
			If OptionsGroup.ShowDealerCategory Then
				' Partners are grouped by their Category record. Partners with no category share
				' one node captioned "(no category)".
				For Each byCategory In dealers.GroupBy(Function(d) GetPathValue(d, "Category"))
					Dim cat = group.Nodes.Add(If(byCategory.Key Is Nothing, "(no category)", DisplayText(byCategory.Key)))
					cat.Tag = New EntityFilterItem(GetId(byCategory.Key), FilterItemTypes.DealerCategory)
					For Each d In byCategory
						cat.Nodes.Add(Leaf(d, FilterItemTypes.Dealer))
					Next
				Next
			Else
				For Each d In dealers
					group.Nodes.Add(Leaf(d, FilterItemTypes.Dealer))
				Next
			End If
		End If
		' Ticks are restored from code, so they do not spread to children.
		SetCheckedItems(keep)
		tree.ExpandAll()
		If tree.Nodes.Count > 0 Then tree.Nodes(0).EnsureVisible()
		tree.EndUpdate()
	End Sub

	''' <summary>
	''' Yields every node depth-first, each parent before its children.
	''' </summary>
	Private Iterator Function AllNodes(nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
		For Each n As TreeNode In nodes
			Yield n
			For Each c In AllNodes(n.Nodes)
				Yield c
			Next
		Next
	End Function

	''' <summary>
	''' The kind of id that GetCheckedIds returns and that SetCheckedItems restores. Example: with
	''' ShowUsers off and ShowMy on, it is still User. Dealer is used only in Dealer mode or when
	''' neither user group is shown.
	''' </summary>
	Private ReadOnly Property MainType As FilterItemTypes
		Get
			Return If(UserMode = BelnorexEntityTreeListUserMode.Dealer OrElse Not OptionsGroup.ShowUsers AndAlso Not OptionsGroup.ShowMy, FilterItemTypes.Dealer, FilterItemTypes.User)
		End Get
	End Property

	''' <summary>The ticked users and partners.</summary>
	Public Function GetChecked() As List(Of EntityFilterItem)
		Dim result As New List(Of EntityFilterItem)
		For Each n In AllNodes(tree.Nodes)
			Dim item = TryCast(n.Tag, EntityFilterItem)
			' A user can be ticked twice, as "My" and again under Users. Matching on ID and Type
			' keeps one item for that user.
			If n.Checked AndAlso item IsNot Nothing AndAlso (item.Type = FilterItemTypes.User OrElse item.Type = FilterItemTypes.Dealer) AndAlso Not result.Any(Function(r) r.ID = item.ID AndAlso r.Type = item.Type) Then result.Add(item)
		Next
		Return result
	End Function

	Public Function GetCheckedIds() As List(Of Integer)
		Dim main = MainType
		' Ticked items of the other kind are left out. Example: with users shown, ticked partners
		' give no ids.
		Return GetChecked().Where(Function(i) i.Type = main).Select(Function(i) i.ID).ToList
	End Function

	Public Sub SetCheckedItems(ids As List(Of Integer))
		Dim main = MainType
		For Each n In AllNodes(tree.Nodes)
			Dim item = TryCast(n.Tag, EntityFilterItem)
			' Every node is set, ticked or cleared, so ids that are missing or Nothing leave
			' nothing ticked. Group and category nodes are always cleared.
			n.Checked = ids IsNot Nothing AndAlso item IsNot Nothing AndAlso item.Type = main AndAlso ids.Contains(item.ID)
		Next
	End Sub

	''' <summary>"field In (ticked ids)"; a record field is compared by its ID. Nothing when nothing is ticked.</summary>
	Public Function GetCriteria(field As OperandProperty) As CriteriaOperator
		Dim ids = GetCheckedIds()
		' Nothing here means "no filter" rather than "match nothing".
		If ids.Count = 0 OrElse field Is Nothing Then Return Nothing
		Dim name = field.PropertyName
		' Example: "Dealer" becomes "Dealer.ID", while "ID" and "Sale.Dealer.ID" stay as they are.
		If Not name.Equals("ID", StringComparison.OrdinalIgnoreCase) AndAlso Not name.EndsWith(".ID", StringComparison.OrdinalIgnoreCase) Then name &= ".ID"
		Return New InOperator(name, ids.Cast(Of Object).ToArray)
	End Function

	' The designer wraps its settings in BeginInit/EndInit; the tree is built by UpdateNodes.
	Public Sub BeginInit() Implements ISupportInitialize.BeginInit
	End Sub

	Public Sub EndInit() Implements ISupportInitialize.EndInit
	End Sub

	Protected Overrides Sub Dispose(disposing As Boolean)
		' The session was made by UpdateNodes, and this control is its only owner.
		If disposing Then fSession?.Dispose()
		MyBase.Dispose(disposing)
	End Sub
End Class

''' <summary>Address block (street lines, suburb, state, post code and one extra field) bound to a record.</summary>
Public Class BelnorexAddress
	Inherits UserControl

	Private ReadOnly caption As New Label With {.Dock = DockStyle.Top, .Height = 18}
	''' <summary>
	''' Four columns, each a label sized to its text followed by a box at 50%, place two fields on
	''' each row.
	''' </summary>
	Private ReadOnly table As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 4}
	Private ReadOnly boxes As New List(Of TextBox)
	Private fReadOnly As Boolean

	Public Sub New()
		For i = 1 To 2
			table.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
			table.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50))
		Next
		' The Fill table is added before the Top caption. Docking lays out the last-added control
		' first, so the caption takes the top strip and the table fills the rest.
		Controls.Add(table)
		Controls.Add(caption)
	End Sub

	<Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
	Public Overrides Property Text As String
		Get
			Return caption.Text
		End Get
		Set(value As String)
			caption.Text = value
		End Set
	End Property

	''' <summary>Look of the caption.</summary>
	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property LabelAppearance As DevExpress.XtraEditors.LabelControlAppearanceObject

	Public Property IsReadOnly As Boolean
		Get
			Return fReadOnly
		End Get
		Set(value As Boolean)
			fReadOnly = value
			' Applies to the boxes that exist now. Boxes made later by BindObject take the flag
			' when they are created.
			boxes.ForEach(Sub(b) b.ReadOnly = value)
		End Set
	End Property

	''' <summary>Binds one text box per field (two-way) to the record, two fields to a row so that all show
	''' within the block's size.</summary>
	Public Sub BindObject(record As Object, ParamArray fields As OperandProperty())
		table.SuspendLayout()
		table.Controls.Clear()
		boxes.Clear()
		' LabelAppearance is read only here, so a change to it shows after the next BindObject.
		If LabelAppearance?.Font IsNot Nothing Then caption.Font = LabelAppearance.Font
		' Null fields are skipped. Each field adds a label and then its box, filling the four
		' columns left to right. With no record, the boxes stay unbound. When bound, each
		' keystroke is written to the record, and a null value shows as empty text.
		For Each f In fields.Where(Function(x) x IsNot Nothing)
			Dim box As New TextBox With {.Dock = DockStyle.Fill, .ReadOnly = fReadOnly, .Margin = New Padding(1, 0, 1, 0)}
			table.Controls.Add(New Label With {.Text = SplitWords(f.PropertyName), .AutoSize = True, .Anchor = AnchorStyles.Left})
			table.Controls.Add(box)
			' Bound once it is in the block, where it finds the form's binding context.
			If record IsNot Nothing Then box.DataBindings.Add("Text", record, f.PropertyName, True, DataSourceUpdateMode.OnPropertyChanged, "")
			boxes.Add(box)
		Next
		table.ResumeLayout()
	End Sub
End Class
