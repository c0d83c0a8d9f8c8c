Imports System.ComponentModel
Imports System.Reflection
Imports DevExpress.Data.Filtering
Imports Belnorex.xUi

''' <summary>
''' Base of the record grids of the detail forms: lists the records of an XPCollection (a record's
''' association, e.g. Sale.Notes), and adds, edits and deletes them in the collection's session, so
''' they are saved with the form. Columns are the preferred paths the subclass names that the record
''' type has, else every plain value of the record.
''' </summary>
<ToolboxItem(False)>
Public Class BelnorexRecordGrid
	Inherits UserControl

	Protected ReadOnly Toolbar As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Top}
	Protected ReadOnly Table As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
		.SelectionMode = DataGridViewSelectionMode.FullRowSelect, .RowHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill,
		.BackgroundColor = SystemColors.Window, .BorderStyle = BorderStyle.None}
	Protected ReadOnly btnAdd As New ToolStripButton("Add")
	Protected ReadOnly btnEdit As New ToolStripButton("Edit")
	Protected ReadOnly btnDelete As New ToolStripButton("Delete")
	Private ReadOnly fEmpty As New Label With {.Text = "No records", .AutoSize = True, .ForeColor = SystemColors.GrayText, .BackColor = SystemColors.Window}
	Private fCollection As Object
	Private fReadOnly As Boolean
	Private fPaths As List(Of String)

	Public Sub New()
		Toolbar.Items.AddRange(New ToolStripItem() {btnAdd, btnEdit, btnDelete})
		Controls.Add(Table)
		Controls.Add(Toolbar)
		Table.Controls.Add(fEmpty)
		fEmpty.Location = New Point(8, 30)
		AddHandler btnAdd.Click, Sub() AddRecord()
		AddHandler btnEdit.Click, Sub() If SelectedRecord IsNot Nothing Then OpenRecord(SelectedRecord)
		AddHandler btnDelete.Click, Sub() DeleteSelected()
		AddHandler Table.CellDoubleClick, Sub(s, e) If e.RowIndex >= 0 AndAlso SelectedRecord IsNot Nothing Then OpenRecord(SelectedRecord)
		UpdateButtons()
	End Sub

	''' <summary>The records shown (an XPCollection(Of T) of the form's detail item).</summary>
	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property Collection As Object
		Get
			Return fCollection
		End Get
		Set(value As Object)
			Dim old = TryCast(fCollection, IBindingList)
			If old IsNot Nothing Then RemoveHandler old.ListChanged, AddressOf Collection_ListChanged
			fCollection = value
			fPaths = Nothing
			Dim bl = TryCast(value, IBindingList)
			If bl IsNot Nothing Then AddHandler bl.ListChanged, AddressOf Collection_ListChanged
			RefreshRows()
		End Set
	End Property

	Public Property IsReadOnly As Boolean
		Get
			Return fReadOnly
		End Get
		Set(value As Boolean)
			fReadOnly = value
			UpdateButtons()
		End Set
	End Property

	''' <summary>Column paths to show when the record type has them (first part checked).</summary>
	Protected Overridable ReadOnly Property PreferredColumns As String()
		Get
			Return New String() {}
		End Get
	End Property

	''' <summary>Properties offered in the edit dialog when the record type has them; empty = all writable.</summary>
	Protected Overridable ReadOnly Property PreferredEditProperties As String()
		Get
			Return New String() {}
		End Get
	End Property

	Protected Overridable ReadOnly Property AllowAdd As Boolean
		Get
			Return True
		End Get
	End Property

	''' <summary>False where the rows are not this grid's to delete.</summary>
	Protected Overridable ReadOnly Property AllowDeleteRecords As Boolean
		Get
			Return True
		End Get
	End Property

	''' <summary>Raised after a record was added, edited or deleted here.</summary>
	Public Event RecordsChanged As EventHandler

	Protected Sub OnRecordsChanged()
		RaiseEvent RecordsChanged(Me, EventArgs.Empty)
	End Sub

	Protected ReadOnly Property RecordType As Type
		Get
			Return ElementType(fCollection)
		End Get
	End Property

	Protected ReadOnly Property CollectionSession As DevExpress.Xpo.Session
		Get
			Return SessionOf(fCollection)
		End Get
	End Property

	Public ReadOnly Property SelectedRecord As Object
		Get
			If Table.CurrentRow Is Nothing Then Return Nothing
			Return Table.CurrentRow.Tag
		End Get
	End Property

	Protected Sub UpdateButtons()
		btnAdd.Visible = Not fReadOnly AndAlso AllowAdd
		btnEdit.Text = If(fReadOnly, "View", "Edit")
		btnDelete.Visible = Not fReadOnly AndAlso AllowDeleteRecords
	End Sub

	Private Sub Collection_ListChanged(sender As Object, e As ListChangedEventArgs)
		If IsHandleCreated AndAlso InvokeRequired Then BeginInvoke(New Action(AddressOf RefreshRows)) Else RefreshRows()
	End Sub

	Private Function ColumnPaths() As List(Of String)
		If fPaths IsNot Nothing Then Return fPaths
		Dim t = RecordType
		fPaths = New List(Of String)
		If t Is Nothing Then Return fPaths
		For Each path In PreferredColumns
			If t.GetProperty(path.Split("."c)(0)) IsNot Nothing Then fPaths.Add(path)
		Next
		If fPaths.Count = 0 Then fPaths.AddRange(RecordProperties(t).Select(Function(p) p.Name))
		Return fPaths
	End Function

	''' <summary>Reads the collection again into the table, keeping the selected record.</summary>
	Public Overridable Sub RefreshRows()
		Dim keep = SelectedRecord
		' Read first: loading the collection raises ListChanged, which refreshes the rows once more.
		Dim records = If(fCollection Is Nothing, New List(Of Object), DirectCast(fCollection, IEnumerable).Cast(Of Object).ToList)
		Table.Rows.Clear()
		Dim paths = ColumnPaths()
		If Table.Columns.Count <> paths.Count OrElse Not paths.Select(Function(p) Table.Columns.Contains(p)).All(Function(b) b) Then
			Table.Columns.Clear()
			For Each path In paths
				Table.Columns.Add(path, SplitWords(path.Split("."c)(0)))
			Next
		End If
		For Each record In records
			If Not IncludeRecord(record) Then Continue For
			Dim i = Table.Rows.Add(paths.Select(Function(p) CObj(DisplayText(GetPathValue(record, p)))).ToArray)
			Table.Rows(i).Tag = record
			If record Is keep Then Table.CurrentCell = Table.Rows(i).Cells(0)
		Next
		fEmpty.Visible = Table.Rows.Count = 0
	End Sub

	''' <summary>Records left out of the list (e.g. deleted ones).</summary>
	Protected Overridable Function IncludeRecord(record As Object) As Boolean
		Dim p = record.GetType.GetProperty("IsDeleted")
		Return p Is Nothing OrElse Not CBool(p.GetValue(record, Nothing))
	End Function

	Protected Function EditProperties(t As Type) As IEnumerable(Of PropertyInfo)
		Dim all = RecordProperties(t).Where(Function(p) p.CanWrite AndAlso p.GetSetMethod IsNot Nothing AndAlso Not IsOwnerReference(p)).ToList
		Dim preferred = PreferredEditProperties.Select(Function(n) all.FirstOrDefault(Function(p) p.Name = n)).Where(Function(p) p IsNot Nothing).ToList
		Return If(preferred.Count > 0, preferred, all)
	End Function

	''' <summary>True for the reference back to the record that owns the collection.</summary>
	Private Function IsOwnerReference(p As PropertyInfo) As Boolean
		Dim first = DirectCast(fCollection, IEnumerable).Cast(Of Object).FirstOrDefault
		Return first IsNot Nothing AndAlso IsRecord(p.PropertyType) AndAlso DirectCast(fCollection, IEnumerable).Cast(Of Object).All(Function(o) p.GetValue(o, Nothing) IsNot Nothing AndAlso p.GetValue(o, Nothing) Is p.GetValue(first, Nothing)) AndAlso DirectCast(fCollection, ICollection).Count > 1
	End Function

	''' <summary>Creates a record in the collection's session (not yet in the collection).</summary>
	Protected Overridable Function CreateRecord() As Object
		Return NewRecord(RecordType, CollectionSession)
	End Function

	Public Sub AddRecord()
		If fCollection Is Nothing OrElse fReadOnly OrElse RecordType Is Nothing Then Return
		Dim record = CreateRecord()
		If record Is Nothing Then Return
		If RecordEditDialog.Edit(FindForm(), record, "New " & SplitWords(RecordType.Name), EditProperties(RecordType)) Then
			CallByName(fCollection, "Add", CallType.Method, record)
			OnRecordsChanged()
			RefreshRows()
			MakeRecordVisible(GetId(record), record)
		Else
			CallByName(record, "Delete", CallType.Method)
		End If
	End Sub

	''' <summary>Double-click / Edit: edits the record in place (read-only forms only show it).</summary>
	Protected Overridable Sub OpenRecord(record As Object)
		Dim props = If(fReadOnly, Enumerable.Empty(Of PropertyInfo), EditProperties(record.GetType))
		If fReadOnly Then
			MessageBox.Show(FindForm(), String.Join(Environment.NewLine, ColumnPaths.Select(Function(p) SplitWords(p.Split("."c)(0)) & ": " & DisplayText(GetPathValue(record, p)))), SplitWords(record.GetType.Name))
		ElseIf RecordEditDialog.Edit(FindForm(), record, SplitWords(record.GetType.Name), props) Then
			OnRecordsChanged()
			RefreshRows()
		End If
	End Sub

	Private Sub DeleteSelected()
		Dim records = Table.SelectedRows.Cast(Of DataGridViewRow).Select(Function(r) r.Tag).Where(Function(r) r IsNot Nothing).ToList
		If records.Count = 0 OrElse fReadOnly OrElse Not AllowDeleteRecords Then Return
		If MessageBox.Show(FindForm(), $"Delete {records.Count} selected record(s)?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Return
		Try
			For Each record In records
				DeleteRecord(record)
			Next
		Catch ex As Exception
			MessageBox.Show(FindForm(), "Delete failed: " & ex.Message, "Delete", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
		OnRecordsChanged()
		AfterDelete()
	End Sub

	''' <summary>Takes the record out of the collection and marks it deleted (saved with the form).</summary>
	Protected Overridable Sub DeleteRecord(record As Object)
		CallByName(fCollection, "Remove", CallType.Method, record)
		CallByName(record, "Delete", CallType.Method)
	End Sub

	Protected Overridable Sub AfterDelete()
		RefreshRows()
	End Sub

	''' <summary>Selects and scrolls to the record with the id (or the record itself).</summary>
	Protected Function MakeRecordVisible(id As Integer, Optional record As Object = Nothing) As Boolean
		' Mono moves a table to its first row when its handle is made (when first shown), so it is made first.
		If Not Table.IsHandleCreated Then Table.Handle.ToInt64()
		For Each row As DataGridViewRow In Table.Rows
			If (record IsNot Nothing AndAlso row.Tag Is record) OrElse (id > 0 AndAlso GetId(row.Tag) = id) Then
				Table.ClearSelection()
				Table.CurrentCell = row.Cells(0)
				row.Selected = True
				Table.FirstDisplayedScrollingRowIndex = row.Index
				Return True
			End If
		Next
		Return False
	End Function

	Protected Shared Function IdOf(recordOrId As Object) As Integer
		If recordOrId Is Nothing Then Return 0
		If TypeOf recordOrId Is Integer OrElse TypeOf recordOrId Is Long OrElse TypeOf recordOrId Is String Then Return CInt(recordOrId)
		Return GetId(recordOrId)
	End Function

	''' <summary>The logged-in user as a record of the type of the property (e.g. Note.NoteBy).</summary>
	Protected Function CurrentUserAs(t As Type) As Object
		Dim session = CollectionSession
		If session Is Nothing Then Return Nothing
		Dim userId As Integer
		Try
			userId = CInt(CallByName(session, "UserId", CallType.Get))
		Catch ex As Exception
			Return Nothing
		End Try
		Return LoadObjects(session, t, New BinaryOperator("ID", userId)).Cast(Of Object).FirstOrDefault
	End Function

	''' <summary>Sets a property by name when the record type has it (and it is empty).</summary>
	Protected Shared Sub SetIfEmpty(record As Object, name As String, valueFor As Func(Of Type, Object))
		Dim p = record.GetType.GetProperty(name)
		If p Is Nothing OrElse Not p.CanWrite Then Return
		Dim current = p.GetValue(record, Nothing)
		If current IsNot Nothing AndAlso Not (TypeOf current Is Date AndAlso CDate(current) = Date.MinValue) Then Return
		Dim v = valueFor(p.PropertyType)
		If v IsNot Nothing Then p.SetValue(record, v, Nothing)
	End Sub

End Class
