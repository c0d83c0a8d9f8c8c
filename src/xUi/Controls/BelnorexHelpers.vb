Imports System.ComponentModel
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports Belnorex.Data.Objects
Imports Belnorex.xUi

Namespace xUi

	''' <summary>Extra field paths to load with a grid's columns.</summary>
	Public Class FieldNameCollection
		Inherits List(Of OperandProperty)
	End Class

	''' <summary>Loads grids with XPView rows and opens the record of a double-clicked row.</summary>
	Public NotInheritable Class GridDataHelper

		Private Shared ReadOnly Expressions As New ConditionalWeakTable(Of GridColumn, String)

		Private Sub New()
		End Sub

		''' <summary>
		''' Fills the grid with an XPView of the type: one view property per column (expression columns
		''' computed by the view) plus the extra fields and ID, filtered by criteria.
		''' </summary>
		Public Shared Function LoadData(grid As GridControl, session As Session, type As Type, criteria As CriteriaOperator, Optional view As GridView = Nothing,
										Optional extraFields As FieldNameCollection = Nothing, Optional keepFocusedRow As Boolean = False) As Task
			If view Is Nothing Then view = TryCast(grid.MainView, GridView)
			TryCast(grid.Parent, BelnorexGrid)?.EnsureColumns()
			Dim xpView As New XPView(session, type) With {.Criteria = criteria}
			Dim names As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
			xpView.AddProperty("ID", "ID")
			names.Add("ID")
			If view IsNot Nothing Then
				For Each col As GridColumn In view.Columns
					If String.IsNullOrEmpty(col.FieldName) OrElse names.Contains(col.FieldName) OrElse col.UnboundType = DevExpress.Data.UnboundColumnType.Boolean Then Continue For
					Dim expression = col.UnboundExpression
					Dim stored As String = Nothing
					If Expressions.TryGetValue(col, stored) Then expression = stored
					If Not String.IsNullOrEmpty(expression) Then
						If Not Expressions.TryGetValue(col, stored) Then Expressions.Add(col, expression)
						col.UnboundExpression = ""
						col.UnboundType = DevExpress.Data.UnboundColumnType.Bound
						xpView.AddProperty(col.FieldName, expression)
					Else
						xpView.AddProperty(col.FieldName, "[" & col.FieldName & "]")
					End If
					names.Add(col.FieldName)
				Next
			End If
			For Each f In If(extraFields, New FieldNameCollection)
				If names.Add(f.PropertyName) Then xpView.AddProperty(f.PropertyName, "[" & f.PropertyName & "]")
			Next
			Dim focused = If(view Is Nothing, 0, view.FocusedRowHandle)
			grid.DataSource = xpView
			If keepFocusedRow AndAlso view IsNot Nothing AndAlso view.IsValidRowHandle(focused) Then view.FocusedRowHandle = focused
			Return Task.CompletedTask
		End Function

		''' <summary>Double-clicking a row opens the detail form of its record (type of the rows).</summary>
		Public Shared Sub EnableOpenRecordOnRowDoubleClick(grid As GridControl, type As Type)
			Dim view = TryCast(grid.MainView, GridView)
			If view Is Nothing Then Return
			AddHandler view.DoubleClick, Sub()
											 If Not view.IsDataRow(view.FocusedRowHandle) Then Return
											 Dim row = view.GetRow(view.FocusedRowHandle)
											 Dim id = If(TypeOf row Is ViewRecord, CInt(DirectCast(row, ViewRecord)("ID")), GetId(row))
											 If id > 0 Then OpenDetailForm(type, id)
										 End Sub
		End Sub

		''' <summary>DefaultFormHandler.Handler.OpenDetailForm(Of type)(id) for a type known at run time.</summary>
		Public Shared Sub OpenDetailForm(type As Type, id As Integer)
			Dim handler = DefaultFormHandler.Handler
			Dim method = handler.GetType.GetMethods(BindingFlags.Public Or BindingFlags.Instance).FirstOrDefault(
				Function(m) m.Name = "OpenDetailForm" AndAlso m.IsGenericMethodDefinition AndAlso m.GetParameters.Length > 0 AndAlso m.GetParameters(0).ParameterType Is GetType(Integer))
			If method Is Nothing Then Return
			Dim args = method.GetParameters.Select(Function(p, i) If(i = 0, CObj(id), If(p.IsOptional, p.DefaultValue, Nothing))).ToArray
			method.MakeGenericMethod(type).Invoke(handler, args)
		End Sub
	End Class

	''' <summary>Menu item that adds a column to a monitor (see GridCustomisationHelper.AddColumn).</summary>
	Public Class ViewBarButtonItem
		Inherits BarButtonItem
		Implements IColumnInfo

		Public Property ColumnName As String Implements IColumnInfo.Name
			Get
				Return Name
			End Get
			Set(value As String)
				Name = value
			End Set
		End Property
		Public Property ItemCaption As String Implements IColumnInfo.Caption
			Get
				Return Caption
			End Get
			Set(value As String)
				Caption = value
			End Set
		End Property
		Public Property ParentItem As BarItem Implements IColumnInfo.ParentItem
		Public Property IsOperatorField As Boolean Implements IColumnInfo.IsOperatorField
		Public Property Field As String Implements IColumnInfo.Field
		Public Property ColumnCaption As String Implements IColumnInfo.ColumnCaption
	End Class

	''' <summary>Sub-menu of column items filled on first opening (GetItemData, IsLoaded).</summary>
	Public Class ViewBarSubItem
		Inherits BarSubItem
		Implements IColumnInfo

		''' <summary>True once GetItemData (raised on opening) has added the items.</summary>
		Public Property IsLoaded As Boolean

		Public Property ColumnName As String Implements IColumnInfo.Name
			Get
				Return Name
			End Get
			Set(value As String)
				Name = value
			End Set
		End Property
		Public Property ItemCaption As String Implements IColumnInfo.Caption
			Get
				Return Caption
			End Get
			Set(value As String)
				Caption = value
			End Set
		End Property
		Public Property ParentItem As BarItem Implements IColumnInfo.ParentItem
		Public Property IsOperatorField As Boolean Implements IColumnInfo.IsOperatorField
		Public Property Field As String Implements IColumnInfo.Field
		Public Property ColumnCaption As String Implements IColumnInfo.ColumnCaption
	End Class

End Namespace

Namespace xUtils

	''' <summary>Fills lookup editors with records of a type (the form's session when the editor sits on one).</summary>
	Public NotInheritable Class LookupEditSetupProvider

		Private Sub New()
		End Sub

		''' <summary>The Session of the nearest parent that has one, else a new session.</summary>
		Private Shared Function FindSession(edit As Object) As Session
			Dim c = TryCast(edit, Control)
			While c IsNot Nothing
				Dim p = c.GetType.GetProperty("Session", BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance)
				If p IsNot Nothing AndAlso GetType(Session).IsAssignableFrom(p.PropertyType) Then
					Dim s = TryCast(p.GetValue(c, Nothing), Session)
					If s IsNot Nothing Then Return s
				End If
				c = c.Parent
			End While
			Return Data.DataModule.CreateSession()
		End Function

		''' <summary>
		''' Fills the lookup (editor or repository item) with the records of T matching criteria,
		''' showing their title/name; allowClear adds a Clear button, showCode a code column,
		''' sortByCode sorts by code instead of text, enumAsText shows enum names split into words.
		''' </summary>
		Public Shared Function SetupLookupEditAsync(Of T)(edit As Object, Optional criteria As CriteriaOperator = Nothing, Optional allowClear As Boolean = False,
														  Optional showCode As Boolean = False, Optional sortByCode As Boolean = False, Optional enumAsText As Boolean = False) As Task
			Dim props = If(TypeOf edit Is LookUpEdit, DirectCast(edit, LookUpEdit).Properties, DirectCast(edit, DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit))
			Dim items = PickerItems(GetType(T), If(GetType(T).IsEnum, Nothing, FindSession(edit)), criteria)
			If sortByCode Then items = items.OrderBy(Function(i) DisplayText(GetPathValue(i.Value, "Code"))).ToList
			props.DataSource = items.Select(Function(i) New LookupRow(i, showCode)).ToList
			props.DisplayMember = NameOf(LookupRow.Text)
			props.ValueMember = NameOf(LookupRow.Value)
			If props.Columns.Count = 0 Then
				If showCode Then props.Columns.Add(New LookUpColumnInfo(NameOf(LookupRow.Code), "Code"))
				props.Columns.Add(New LookUpColumnInfo(NameOf(LookupRow.Text), SplitWords(GetType(T).Name)))
			End If
			If allowClear Then SetupClearButton(edit)
			Return Task.CompletedTask
		End Function

		''' <summary>Adds a Clear button that empties the editor.</summary>
		Public Shared Sub SetupClearButton(edit As Object)
			Dim buttonEdit = TryCast(edit, ButtonEdit)
			Dim props = If(buttonEdit IsNot Nothing, buttonEdit.Properties, TryCast(edit, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit))
			If props Is Nothing OrElse props.Buttons.Any(Function(b) b.Kind = ButtonPredefines.Clear) Then Return
			props.Buttons.Add(New EditorButton(ButtonPredefines.Clear))
			If buttonEdit IsNot Nothing AndAlso TypeOf buttonEdit IsNot xUi.BelnorexLookupEdit Then
				AddHandler buttonEdit.ButtonClick, Sub(s, e) If e.Button.Kind = ButtonPredefines.Clear Then buttonEdit.EditValue = Nothing
			Else
				AddHandler props.ButtonClick, Sub(s, e) If e.Button.Kind = ButtonPredefines.Clear AndAlso TypeOf s Is BaseEdit Then DirectCast(s, BaseEdit).EditValue = Nothing
			End If
		End Sub

		''' <summary>A lookup row: Value is the record's key (or the enum value itself).</summary>
		Public Class LookupRow
			Friend Sub New(item As PickerItem, withCode As Boolean)
				Value = If(TypeOf item.Value Is [Enum], item.Value, item.Id)
				Text = item.Text
				If withCode Then Code = DisplayText(GetPathValue(item.Value, "Code"))
			End Sub
			Public ReadOnly Property Value As Object
			Public ReadOnly Property Text As String
			Public ReadOnly Property Code As String
		End Class
	End Class

End Namespace

''' <summary>Delete button for list boxes: Delete key or the context menu removes the selected items from the list's data.</summary>
Public Module ContextButtonHelper
	<Extension>
	Public Sub CreateDeleteContextButton(list As ListBoxControl)
		Dim remove = Sub()
						 Dim data = TryCast(list.DataSource, IList)
						 If data Is Nothing OrElse list.SelectedItem Is Nothing Then Return
						 Dim chosen = list.SelectedItems.Cast(Of Object).ToList
						 For Each item In chosen
							 data.Remove(item)
						 Next
						 list.Refresh()
					 End Sub
		Dim menu As New ContextMenuStrip
		menu.Items.Add("Delete", Nothing, Sub() remove())
		list.ContextMenuStrip = menu
		AddHandler list.KeyDown, Sub(s, e) If e.KeyCode = Keys.Delete Then remove()
	End Sub
End Module

''' <summary>Scales an icon to the size wanted (MDI tab icons).</summary>
Public Class IconHelper
	Implements IDisposable

	Private ReadOnly fIcon As Icon
	Private ReadOnly fMade As New List(Of IDisposable)

	Public Sub New(icon As Icon)
		fIcon = icon
	End Sub

	''' <summary>The icon at the size (bitDepth kept for callers; the bitmap is 32-bit).</summary>
	Public Function GetIcon(size As Size, bitDepth As Integer) As Icon
		If fIcon Is Nothing Then Return Nothing
		Dim bmp As New Bitmap(fIcon.ToBitmap, size)
		fMade.Add(bmp)
		Dim result = Icon.FromHandle(bmp.GetHicon)
		fMade.Add(result)
		Return result
	End Function

	Public Sub Dispose() Implements IDisposable.Dispose
		fMade.ForEach(Sub(d) d.Dispose())
		fMade.Clear()
	End Sub
End Class

''' <summary>Stored user layouts (UICustomisation records) of the logged-in user, e.g. the Partner Hub.</summary>
Public Class UICustomisationManager
	Private Shared fCurrent As UICustomisationManager
	Private fSession As UnitOfWork

	Public Shared ReadOnly Property Current As UICustomisationManager
		Get
			If fCurrent Is Nothing Then fCurrent = New UICustomisationManager
			Return fCurrent
		End Get
	End Property

	Private ReadOnly Property Session As UnitOfWork
		Get
			If fSession Is Nothing Then fSession = Data.DataModule.CreateSession()
			Return fSession
		End Get
	End Property

	Private Function CurrentUser() As User
		Return Session.GetObjectByKey(Of User)(CInt(CallByName(Session, "UserId", CallType.Get)))
	End Function

	''' <summary>The user's startup layout with the title (or any with it), Nothing when none.</summary>
	Public Function GetDefaultUserAsync(title As String) As Task(Of UICustomisation)
		Dim user = CurrentUser()
		Dim found = New XPCollection(Of UICustomisation)(Session, CriteriaOperator.And(New BinaryOperator("Title", title), New BinaryOperator("User.ID", GetId(user)))).
			OrderByDescending(Function(c) c.StartupDefault).FirstOrDefault
		Return Task.FromResult(found)
	End Function

	Public Function CreateAsync(title As String, data As String) As Task(Of UICustomisation)
		Return Task.FromResult(New UICustomisation(Session) With {.Title = title, .Data = data, .User = CurrentUser()})
	End Function

	Public Function CommitChangesAsync() As Task
		Session.CommitChanges()
		Return Task.CompletedTask
	End Function
End Class

''' <summary>Grid texts of the program (English): installed once at startup.</summary>
Public NotInheritable Class BelnorexGridLocalizer
	Private Sub New()
	End Sub

	''' <summary>Text the own grids show when they have no rows.</summary>
	Public Shared Property EmptyText As String

	Public Shared Sub Init()
		EmptyText = "There are no records to show"
	End Sub
End Class

''' <summary>Header text of a detail form before it is shown (Form_UpdatingHeader(ByRef e)).</summary>
Public Class UpdateHeaderArgs
	Inherits EventArgs
	Public Sub New(caption As String)
		Me.Caption = caption
	End Sub
	Public Property Caption As String
End Class

''' <summary>Partner-hub tile of the latest announcements; double-click opens one.</summary>
Public Class UserPortalAnnouncementWidget
	Inherits UserPortalBaseWidget

	Private ReadOnly list As New ListBox With {.Dock = DockStyle.Fill, .IntegralHeight = False}

	Public Sub New()
		Text = "Announcements"
		Image = Resources.Images.AnnouncementSvg
		Controls.Add(list)
		list.BringToFront()
		AddHandler list.DoubleClick, Sub()
										 Dim item = TryCast(list.SelectedItem, PickerItem)
										 Dim portal = TryCast(FindForm(), frmUserPortal)
										 If item Is Nothing Then Return
										 If portal IsNot Nothing Then portal.ShowAnnouncement(item.Id) Else DefaultFormHandler.Handler.OpenDetailForm(Of Announcement)(item.Id)
									 End Sub
	End Sub

	Public Overrides Sub LoadWidget()
		MyBase.LoadWidget()
		list.Items.Clear()
		Dim latest = New XPCollection(Of Announcement)(Session, Nothing).OrderByDescending(Function(a) a.AnnouncedOn).Take(20)
		For Each a In latest
			list.Items.Add(New PickerItem(a.ID, $"{a.AnnouncedOn:dd-MMM-yy}  {a.Title}", a))
		Next
	End Sub
End Class

''' <summary>Partner-hub tile of the user's open reminders.</summary>
Public Class UserPortalReminderWidget
	Inherits UserPortalBaseWidget

	Private ReadOnly reminders As New xUi.BelnorexGridNoteMonitor With {.Dock = DockStyle.Fill}

	Public Sub New()
		Text = "Reminders"
		Image = Resources.Images.TaskSvg
		Controls.Add(reminders)
		reminders.BringToFront()
	End Sub

	Public Overrides Sub LoadWidget()
		MyBase.LoadWidget()
		reminders.UserID = Session.UserId
		reminders.RefreshMyReminderCount()
	End Sub
End Class
