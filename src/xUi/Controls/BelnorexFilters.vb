Imports System.ComponentModel
Imports System.Globalization
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports Belnorex.xUi

''' <summary>
''' Checked list of lookup records (or enum values) for a monitor filter: the checked ids restrict
''' the monitor's criteria; nothing checked means no restriction.
''' </summary>
Public Class BelnorexFilterList
	Inherits UserControl

	Private ReadOnly list As New CheckedListBox With {.Dock = DockStyle.Fill, .CheckOnClick = True, .IntegralHeight = False, .BorderStyle = BorderStyle.None}
	''' <summary>
	''' The type last loaded; GetCriteria uses it to choose between comparing enum values and
	''' comparing record IDs.
	''' </summary>
	Private fType As Type
	''' <summary>
	''' Created lazily for record types only and disposed with the control.
	''' </summary>
	Private fSession As Session
	Private fReadOnly As Boolean

	Public Sub New()
		Controls.Add(list)
		Dim menu As New ContextMenuStrip
		menu.Items.Add("Select All", Nothing, Sub() SetAll(True))
		menu.Items.Add("Clear", Nothing, Sub() SetAll(False))
		list.ContextMenuStrip = menu
	End Sub

	''' <summary>
	''' Disabling the list blocks both clicking and its context menu, but GetSelectedIds and
	''' GetCriteria still read the checks that are set.
	''' </summary>
	Public Property IsReadOnly As Boolean
		Get
			Return fReadOnly
		End Get
		Set(value As Boolean)
			fReadOnly = value
			list.Enabled = Not value
		End Set
	End Property

	''' <summary>Fills the list with every record of the type (or the values of an enum).</summary>
	Public Sub LoadData(dataType As Type)
		fType = dataType
		' Read before the items are cleared; after Clear the checked set would be empty.
		Dim keep = GetSelectedIds()
		' Enum values are listed without a session, so an enum-only list never opens one.
		If fSession Is Nothing AndAlso Not dataType.IsEnum Then fSession = Data.DataModule.CreateSession()
		list.Items.Clear()
		For Each item In PickerItems(dataType, fSession, Nothing)
			list.Items.Add(item, keep.Contains(item.Id))
		Next
	End Sub

	''' <summary>
	''' Used by the Select All and Clear menu items; checking every item gives the same criteria as
	''' listing every id, not the same as nothing checked.
	''' </summary>
	Private Sub SetAll(value As Boolean)
		For i = 0 To list.Items.Count - 1
			list.SetItemChecked(i, value)
		Next
	End Sub

	''' <summary>
	''' Ids in list order of the checked items; an empty list when nothing is checked.
	''' </summary>
	Public Function GetSelectedIds() As List(Of Integer)
		Return list.CheckedItems.Cast(Of PickerItem).Select(Function(i) i.Id).ToList
	End Function

	''' <summary>
	''' Nothing (or an empty list) unchecks every item; ids with no matching item are ignored.
	''' </summary>
	Public Sub SetSelectedItems(ids As List(Of Integer))
		For i = 0 To list.Items.Count - 1
			list.SetItemChecked(i, ids IsNot Nothing AndAlso ids.Contains(DirectCast(list.Items(i), PickerItem).Id))
		Next
	End Sub

	''' <summary>"field In (checked)"; a reference field is compared by its ID. Nothing when nothing is checked.</summary>
	Public Function GetCriteria(field As OperandProperty) As CriteriaOperator
		Dim checkedItems = list.CheckedItems.Cast(Of PickerItem).ToList
		' No checks means no restriction, so the caller gets Nothing rather than an empty In list
		' that would match no rows.
		If checkedItems.Count = 0 Then Return Nothing
		Dim name = field.PropertyName
		' For an enum the checked items' Value objects are compared directly, with no ".ID"
		' suffix.
		If fType IsNot Nothing AndAlso fType.IsEnum Then Return New InOperator(name, checkedItems.Select(Function(i) i.Value).ToArray)
		' A reference field is compared by its key: "Customer" with ids 3 and 7 becomes
		' "Customer.ID In (3, 7)", while "ID" or "Customer.ID" is used as it stands. Case is
		' ignored when testing the suffix.
		If Not name.Equals("ID", StringComparison.OrdinalIgnoreCase) AndAlso Not name.EndsWith(".ID", StringComparison.OrdinalIgnoreCase) Then name &= ".ID"
		Return New InOperator(name, checkedItems.Select(Function(i) CObj(i.Id)).ToArray)
	End Function

	Protected Overrides Sub Dispose(disposing As Boolean)
		If disposing Then fSession?.Dispose()
		MyBase.Dispose(disposing)
	End Sub
End Class

''' <summary>
''' Date filter of a monitor: which date field (FilterBy) and which range (DateFilter + DateValue);
''' GetCriteria gives "field &gt;= from And field &lt; to".
''' </summary>
Public Class BelnorexFilterDate
	Inherits UserControl

	''' <summary>
	''' This_Month and FinancialYear are aliases that SetDateFilter turns into ThisMonth and
	''' FinYear; they and None are left out of the type list, and None gives no date restriction.
	''' </summary>
	Public Enum FilterDateTypeEnum
		None
		All
		[Date]
		Month
		ThisMonth
		This_Month
		MonthToDate
		Year
		FinYear
		FinancialYear
		Period
		CustomRange
		SelectedNextYear
	End Enum

	Private ReadOnly cboField As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Dock = DockStyle.Top}
	Private ReadOnly cboType As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Dock = DockStyle.Top}
	Private ReadOnly dteFrom As New DateTimePicker With {.Dock = DockStyle.Top, .Format = DateTimePickerFormat.Short}
	Private ReadOnly dteTo As New DateTimePicker With {.Dock = DockStyle.Top, .Format = DateTimePickerFormat.Short}
	''' <summary>
	''' The year editor for Year and FinYear; DateValue clamps parsed years into this range.
	''' </summary>
	Private ReadOnly numYear As New NumericUpDown With {.Dock = DockStyle.Top, .Minimum = 1990, .Maximum = 2200, .Value = Date.Today.Year}
	''' <summary>
	''' Filled by the owner through FilterBy or SetFilterBy; the items of cboField mirror this list
	''' index for index.
	''' </summary>
	Private ReadOnly fFilterBy As New List(Of OperandProperty)
	''' <summary>
	''' The field the criteria compares; set from the cboField selection or directly by SetFilterBy.
	''' </summary>
	Private fCurrent As OperandProperty
	Private fType As FilterDateTypeEnum = FilterDateTypeEnum.All
	Private fReadOnly As Boolean
	''' <summary>
	''' True while SetDateFilter selects the type item itself, so the cboType handler does not call
	''' SetDateFilter again.
	''' </summary>
	Private fLoading As Boolean

	Public Sub New()
		' Top-docked controls are laid out from the last one added, so on screen cboField is
		' topmost, followed by cboType, dteFrom, dteTo and numYear.
		Controls.AddRange(New Control() {numYear, dteTo, dteFrom, cboType, cboField})
		For Each t As FilterDateTypeEnum In [Enum].GetValues(GetType(FilterDateTypeEnum))
			If t <> FilterDateTypeEnum.None AndAlso t <> FilterDateTypeEnum.This_Month AndAlso t <> FilterDateTypeEnum.FinancialYear Then cboType.Items.Add(New PickerItem(t, SplitWords(t.ToString), t))
		Next
		AddHandler cboType.SelectedIndexChanged, Sub()
													 ' A user's pick in the type list goes through
													 ' SetDateFilter, which updates fType and the visible
													 ' editors.
													 If Not fLoading AndAlso cboType.SelectedItem IsNot Nothing Then SetDateFilter(DirectCast(DirectCast(cboType.SelectedItem, PickerItem).Value, FilterDateTypeEnum))
												 End Sub
		AddHandler cboField.SelectedIndexChanged, Sub()
													  ' The index guard covers the list being rebuilt
													  ' while fFilterBy has a different count.
													  If cboField.SelectedIndex >= 0 AndAlso cboField.SelectedIndex < fFilterBy.Count Then fCurrent = fFilterBy(cboField.SelectedIndex)
												  End Sub
		' The type starts as All, so no date or year editor is shown at first.
		ShowEditors()
	End Sub

	Public Property IsReadOnly As Boolean
		Get
			Return fReadOnly
		End Get
		Set(value As Boolean)
			fReadOnly = value
			' Each child editor is disabled, so both the field and the range are locked.
			For Each c As Control In Controls
				c.Enabled = Not value
			Next
		End Set
	End Property

	''' <summary>The date fields the user can filter on (captions shown in the first list).</summary>
	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public ReadOnly Property FilterBy As List(Of OperandProperty)
		Get
			Return fFilterBy
		End Get
	End Property

	Public ReadOnly Property CurrentFilterBy As OperandProperty
		Get
			' Syncing first means fields the owner added straight to FilterBy are listed and the
			' first is chosen before the value is read.
			SyncFields()
			Return fCurrent
		End Get
	End Property

	Public Sub SetFilterBy(field As OperandProperty)
		' Brings the combo into line with fFilterBy before an index is chosen from it.
		RefreshFields()
		' A missing field or a blank name keeps whatever field is currently chosen.
		If field Is Nothing OrElse String.IsNullOrEmpty(field.PropertyName) Then Return
		' Fields are matched by PropertyName, so a different OperandProperty object naming the
		' same field reuses the existing entry; an unknown one is appended and listed.
		Dim i = fFilterBy.FindIndex(Function(f) f.PropertyName = field.PropertyName)
		If i < 0 Then
			fFilterBy.Add(field)
			RefreshFields()
			i = fFilterBy.Count - 1
		End If
		cboField.SelectedIndex = i
		' Set directly as well, because selecting the index that is already selected raises no
		' SelectedIndexChanged.
		fCurrent = fFilterBy(i)
	End Sub

	''' <summary>Lists the fields added to FilterBy directly and, while none is chosen, chooses the first.</summary>
	Private Sub SyncFields()
		' Only a change in count is noticed; replacing a field in place keeps the old caption.
		If cboField.Items.Count <> fFilterBy.Count Then RefreshFields()
		' Choosing index 0 raises SelectedIndexChanged, whose handler sets fCurrent to the first
		' field.
		If fCurrent Is Nothing AndAlso fFilterBy.Count > 0 Then cboField.SelectedIndex = 0
	End Sub

	Protected Overrides Sub OnVisibleChanged(e As EventArgs)
		MyBase.OnVisibleChanged(e)
		' Fields added before the control was shown get listed when it becomes visible.
		SyncFields()
	End Sub

	Private Sub RefreshFields()
		' The selected index is kept across the rebuild while it is still in range.
		Dim selected = cboField.SelectedIndex
		cboField.Items.Clear()
		For Each f In fFilterBy
			Dim parts = f.PropertyName.Split("."c)
			' The caption uses at most the last two dotted segments, each run through SplitWords
			' and joined by a space; a name without a dot uses its only segment.
			cboField.Items.Add(If(parts.Length > 1, SplitWords(parts(parts.Length - 2)) & " " & SplitWords(parts.Last), SplitWords(parts.Last)))
		Next
		If selected >= 0 AndAlso selected < cboField.Items.Count Then cboField.SelectedIndex = selected
	End Sub

	Public Property DateFilter As FilterDateTypeEnum
		Get
			Return fType
		End Get
		Set(value As FilterDateTypeEnum)
			SetDateFilter(value)
		End Set
	End Property

	Public ReadOnly Property CurrentDateFilterType As FilterDateTypeEnum
		Get
			Return fType
		End Get
	End Property

	Public Sub SetDateFilter(value As FilterDateTypeEnum)
		' Aliases are normalised so fType and the type list always hold the names offered in the
		' list.
		If value = FilterDateTypeEnum.This_Month Then value = FilterDateTypeEnum.ThisMonth
		If value = FilterDateTypeEnum.FinancialYear Then value = FilterDateTypeEnum.FinYear
		fType = value
		fLoading = True
		' No list item matches None, so FirstOrDefault gives Nothing and the type list shows no
		' selection.
		cboType.SelectedItem = cboType.Items.Cast(Of PickerItem).FirstOrDefault(Function(i) CType(i.Value, FilterDateTypeEnum) = value)
		fLoading = False
		ShowEditors()
	End Sub

	Private Sub ShowEditors()
		SyncFields()
		' Date, Month and SelectedNextYear need one date; Period and CustomRange need two; Year
		' and FinYear need only the year; the other types use today and show no editor.
		dteFrom.Visible = fType = FilterDateTypeEnum.Date OrElse fType = FilterDateTypeEnum.Month OrElse fType = FilterDateTypeEnum.Period OrElse fType = FilterDateTypeEnum.CustomRange OrElse fType = FilterDateTypeEnum.SelectedNextYear
		dteTo.Visible = fType = FilterDateTypeEnum.Period OrElse fType = FilterDateTypeEnum.CustomRange
		numYear.Visible = fType = FilterDateTypeEnum.Year OrElse fType = FilterDateTypeEnum.FinYear
		' For Month the picker shows only month and year, since GetRange uses just those parts.
		dteFrom.CustomFormat = If(fType = FilterDateTypeEnum.Month, "MMMM yyyy", Nothing)
		dteFrom.Format = If(fType = FilterDateTypeEnum.Month, DateTimePickerFormat.Custom, DateTimePickerFormat.Short)
	End Sub

	''' <summary>The chosen value as text: a date, a year, or "from|to" (kept in saved views).</summary>
	Public Property DateValue As String
		Get
			' Invariant formats keep saved values readable whatever the culture: Year gives
			' "2024", a range "2024-03-01|2024-03-31", a single date "2024-03-15"; types without
			' an editor give "".
			Select Case fType
				Case FilterDateTypeEnum.Year, FilterDateTypeEnum.FinYear
					Return CInt(numYear.Value).ToString(CultureInfo.InvariantCulture)
				Case FilterDateTypeEnum.Period, FilterDateTypeEnum.CustomRange
					Return dteFrom.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & "|" & dteTo.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
				Case FilterDateTypeEnum.Date, FilterDateTypeEnum.Month, FilterDateTypeEnum.SelectedNextYear
					Return dteFrom.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
				Case Else
					Return ""
			End Select
		End Get
		Set(value As String)
			' A blank value leaves the editors unchanged. The setter never changes fType, so
			' DateFilter must be set first for the Period and CustomRange branch to apply.
			If String.IsNullOrWhiteSpace(value) Then Return
			Dim parts = value.Split("|"c)
			Dim year As Integer, d As Date
			' A bare whole number is read as a year only when it lies within the year editor's
			' range; any other text is tried as a date.
			If parts.Length = 1 AndAlso Integer.TryParse(value.Trim, year) AndAlso year >= numYear.Minimum AndAlso year <= numYear.Maximum Then
				numYear.Value = year
			ElseIf Date.TryParse(parts(0), CultureInfo.InvariantCulture, DateTimeStyles.None, d) OrElse Date.TryParse(parts(0), d) Then
				' Every parsed date also sets the year editor, clamped into its range, so
				' switching to Year afterwards keeps a matching year.
				numYear.Value = Math.Max(numYear.Minimum, Math.Min(numYear.Maximum, d.Year))
				If parts.Length > 1 Then
					dteFrom.Value = d
					Dim d2 As Date
					If Date.TryParse(parts(1), CultureInfo.InvariantCulture, DateTimeStyles.None, d2) Then dteTo.Value = d2
				ElseIf fType = FilterDateTypeEnum.Period OrElse fType = FilterDateTypeEnum.CustomRange Then
					dteFrom.Value = New Date(d.Year, d.Month, 1)
					dteTo.Value = d
				Else
					dteFrom.Value = d
				End If
			End If
		End Set
	End Property

	''' <summary>Start (inclusive) and end (exclusive) of the chosen range; False for no date restriction.</summary>
	Public Function GetRange(ByRef fromDate As Date, ByRef toDate As Date) As Boolean
		' Every toDate is exclusive, so GetCriteria can compare with "< toDate" and still include
		' the whole last day.
		Dim today = Date.Today
		Select Case fType
			Case FilterDateTypeEnum.Date
				' Time of day is dropped: any time on the picked day gives that midnight up to the
				' next midnight.
				fromDate = dteFrom.Value.Date : toDate = fromDate.AddDays(1)
			Case FilterDateTypeEnum.Month
				' Only year and month of the picker are used: the 17th of February gives the 1st
				' of February up to the 1st of March.
				fromDate = New Date(dteFrom.Value.Year, dteFrom.Value.Month, 1) : toDate = fromDate.AddMonths(1)
			Case FilterDateTypeEnum.ThisMonth, FilterDateTypeEnum.This_Month
				fromDate = New Date(today.Year, today.Month, 1) : toDate = fromDate.AddMonths(1)
			Case FilterDateTypeEnum.MonthToDate
				' Month to date runs from the 1st of the current month through the whole of today.
				fromDate = New Date(today.Year, today.Month, 1) : toDate = today.AddDays(1)
			Case FilterDateTypeEnum.Year
				fromDate = New Date(CInt(numYear.Value), 1, 1) : toDate = fromDate.AddYears(1)
			Case FilterDateTypeEnum.FinYear, FilterDateTypeEnum.FinancialYear
				' the financial year is named by the year it starts in (as Date.FinancialYear)
				fromDate = New Date(CInt(numYear.Value), 7, 1) : toDate = fromDate.AddYears(1)
			Case FilterDateTypeEnum.Period, FilterDateTypeEnum.CustomRange
				' The end date is inclusive for the user, so one day is added to make it
				' exclusive.
				fromDate = dteFrom.Value.Date : toDate = dteTo.Value.Date.AddDays(1)
			Case FilterDateTypeEnum.SelectedNextYear
				fromDate = dteFrom.Value.Date : toDate = fromDate.AddYears(1)
			Case Else
				' All and None give no range, so GetCriteria returns Nothing.
				Return False
		End Select
		Return True
	End Function

	Public Function GetCriteria() As CriteriaOperator
		Dim fromDate, toDate As Date
		SyncFields()
		' No criteria without a chosen field or without a range.
		If fCurrent Is Nothing OrElse Not GetRange(fromDate, toDate) Then Return Nothing
		' For field "InvoiceDate" and Month of March this is "InvoiceDate >= 1 March And
		' InvoiceDate < 1 April".
		Return CriteriaOperator.And(New BinaryOperator(fCurrent.PropertyName, fromDate, BinaryOperatorType.GreaterOrEqual), New BinaryOperator(fCurrent.PropertyName, toDate, BinaryOperatorType.Less))
	End Function
End Class

''' <summary>
''' Field-by-field filter of a monitor: one editor per FieldFilter (text, lookup or yes/no);
''' GetCriteria joins the filled-in ones with And.
''' </summary>
Public Class BelnorexFilterDetail
	Inherits UserControl

	Public Class FieldFilter
		''' <summary>
		''' AddEditor only tests whether this is Text; any other value with a LookupType gives a
		''' lookup combo.
		''' </summary>
		Public Enum ValueTypeEnum
			Value
			[Single]
			Text
			Selector
		End Enum
		Public Enum CriteriaOperatorTypeEnum
			Contains
			Equal
			IsNull
		End Enum

		Public Property Caption As String
		Public Property Field As OperandProperty
		Public Property ValueType As ValueTypeEnum
		Public Property CriteriaOperatorType As CriteriaOperatorTypeEnum
		Public Property LookupType As Type
		''' <summary>The collection the field belongs to (the filter then means "any item matches").</summary>
		Public Property Collection As OperandProperty
		''' <summary>The value entered: text, a chosen record/enum value, or True for "has".</summary>
		Public Property Value As Object

		Public Sub New(caption As String, field As OperandProperty, Optional valueType As ValueTypeEnum = ValueTypeEnum.Text, Optional criteriaOperatorType As CriteriaOperatorTypeEnum = CriteriaOperatorTypeEnum.Contains, Optional lookupType As Type = Nothing, Optional collection As OperandProperty = Nothing)
			Me.Caption = caption
			Me.Field = field
			Me.ValueType = valueType
			Me.CriteriaOperatorType = criteriaOperatorType
			Me.LookupType = lookupType
			Me.Collection = collection
		End Sub

		Public Function GetCriteria() As CriteriaOperator
			' An unset value, blank text or a missing field adds no condition, so empty editors
			' never restrict.
			If Value Is Nothing OrElse (TypeOf Value Is String AndAlso CStr(Value).Trim = "") OrElse Field Is Nothing Then Return Nothing
			Dim name = Field.PropertyName
			Dim inner As CriteriaOperator
			If CriteriaOperatorType = CriteriaOperatorTypeEnum.IsNull Then
				' The checkbox stores True or Nothing, so this only ever yields "field is not
				' null"; there is no "is null" case.
				inner = New NotOperator(New NullOperator(name))
			ElseIf TypeOf Value Is String Then
				' Equal compares the trimmed text exactly; otherwise Contains matches it anywhere
				' in the field.
				inner = If(CriteriaOperatorType = CriteriaOperatorTypeEnum.Equal, New BinaryOperator(name, CStr(Value).Trim),
					New FunctionOperator(FunctionOperatorType.Contains, New OperandProperty(name), New OperandValue(CStr(Value).Trim)))
			ElseIf IsRecord(Value.GetType) Then
				' If the chosen record has a simple property named like the field's last segment,
				' that value is compared: "Customer.Name" with a chosen customer compares
				' Customer.Name with that record's Name. Otherwise the field's ID is compared with
				' the record's id.
				Dim last = name.Split("."c).Last
				Dim p = Value.GetType.GetProperty(last)
				If p IsNot Nothing AndAlso IsSimpleType(p.PropertyType) Then
					inner = New BinaryOperator(name, p.GetValue(Value, Nothing))
				Else
					inner = New BinaryOperator(name & ".ID", GetId(Value))
				End If
			Else
				' Enum values and other plain values are compared for equality as they are.
				inner = New BinaryOperator(name, Value)
			End If
			If Collection Is Nothing Then Return inner
			' Wraps the condition in a collection test, true when any item of the collection
			' matches it.
			Return New ContainsOperator(Collection.PropertyName, inner)
		End Function
	End Class

	''' <summary>Filters list; adding one adds its editor.</summary>
	Public Class FieldFilterCollection
		Inherits System.Collections.ObjectModel.Collection(Of FieldFilter)
		Private ReadOnly fOwner As BelnorexFilterDetail
		Friend Sub New(owner As BelnorexFilterDetail)
			fOwner = owner
		End Sub
		''' <summary>
		''' Add and Insert both pass through here, so every filter added gets its label and editor
		''' at once.
		''' </summary>
		Protected Overrides Sub InsertItem(index As Integer, item As FieldFilter)
			MyBase.InsertItem(index, item)
			fOwner.AddEditor(item)
		End Sub
	End Class

	''' <summary>
	''' Two columns per row: an auto-sized caption and an editor taking the rest of the width.
	''' </summary>
	Private ReadOnly table As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .AutoScroll = True}
	Private ReadOnly fFilters As FieldFilterCollection
	Private fSession As Session
	Private fReadOnly As Boolean

	Public Sub New()
		' Made here, not in its field initializer, because the collection needs Me to add editors.
		fFilters = New FieldFilterCollection(Me)
		table.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
		table.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
		Controls.Add(table)
	End Sub

	Public Property IsReadOnly As Boolean
		Get
			Return fReadOnly
		End Get
		Set(value As Boolean)
			fReadOnly = value
			table.Enabled = Not value
		End Set
	End Property

	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public ReadOnly Property Filters As FieldFilterCollection
		Get
			Return fFilters
		End Get
	End Property

	Public Function AddFilter(caption As String, field As OperandProperty, Optional valueType As FieldFilter.ValueTypeEnum = FieldFilter.ValueTypeEnum.Text, Optional criteriaOperatorType As FieldFilter.CriteriaOperatorTypeEnum = FieldFilter.CriteriaOperatorTypeEnum.Contains, Optional lookupType As Type = Nothing, Optional collection As OperandProperty = Nothing) As FieldFilter
		Dim f As New FieldFilter(caption, field, valueType, criteriaOperatorType, lookupType, collection)
		fFilters.Add(f)
		Return f
	End Function

	''' <summary>
	''' Chooses the editor: a checkbox for IsNull, a lookup combo when LookupType is set and the
	''' value type is not Text, else a text box. Each editor writes straight into f.Value.
	''' </summary>
	Friend Sub AddEditor(f As FieldFilter)
		Dim editor As Control
		If f.CriteriaOperatorType = FieldFilter.CriteriaOperatorTypeEnum.IsNull Then
			Dim chk As New CheckBox With {.Text = "Yes", .AutoSize = True}
			AddHandler chk.CheckedChanged, Sub() f.Value = If(chk.Checked, CObj(True), Nothing)
			editor = chk
		ElseIf f.LookupType IsNot Nothing AndAlso f.ValueType <> FieldFilter.ValueTypeEnum.Text Then
			' Items are loaded on the first drop-down only, opening the shared session then, so
			' filters never opened never query.
			Dim combo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDown, .AutoCompleteMode = AutoCompleteMode.SuggestAppend, .AutoCompleteSource = AutoCompleteSource.ListItems, .Dock = DockStyle.Fill}
			AddHandler combo.DropDown, Sub()
										   If combo.Items.Count > 0 Then Return
										   If fSession Is Nothing Then fSession = Data.DataModule.CreateSession()
										   ' A blank first item whose Value is Nothing lets the
										   ' user clear the filter from the list.
										   combo.Items.Add(New PickerItem(0, "", Nothing))
										   combo.Items.AddRange(PickerItems(f.LookupType, fSession, Nothing).ToArray)
									   End Sub
			AddHandler combo.SelectedIndexChanged, Sub() f.Value = TryCast(combo.SelectedItem, PickerItem)?.Value
			' Typed text that matches no item keeps the last chosen value; only clearing the text
			' resets it.
			AddHandler combo.TextChanged, Sub() If combo.Text = "" Then f.Value = Nothing
			editor = combo
		Else
			Dim box As New TextBox With {.Dock = DockStyle.Fill}
			AddHandler box.TextChanged, Sub() f.Value = box.Text
			editor = box
		End If
		' Label then editor fill the two columns, so each filter takes one row.
		table.Controls.Add(New Label With {.Text = f.Caption, .AutoSize = True, .Anchor = AnchorStyles.Left})
		table.Controls.Add(editor)
	End Sub

	Public Function GetCriteria() As CriteriaOperator
		' ReferenceEquals tests for Nothing without relying on any equality CriteriaOperator
		' defines.
		Dim parts = fFilters.Select(Function(f) f.GetCriteria).Where(Function(c) Not ReferenceEquals(c, Nothing)).ToArray
		If parts.Length = 0 Then Return Nothing
		Return CriteriaOperator.And(parts)
	End Function

	Protected Overrides Sub Dispose(disposing As Boolean)
		If disposing Then fSession?.Dispose()
		MyBase.Dispose(disposing)
	End Sub
End Class

''' <summary>
''' Free criteria editor of a monitor: conditions on the fields of DataType are added with the
''' field/operator/value row, or typed as criteria text; FilterCriteria is the parsed result.
''' </summary>
Public Class BelnorexFilterControl
	Inherits UserControl

	Private ReadOnly cboField As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Dock = DockStyle.Top}
	Private ReadOnly cboOperator As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Dock = DockStyle.Top}
	Private ReadOnly txtValue As New TextBox With {.Dock = DockStyle.Top}
	Private ReadOnly btnAdd As New Button With {.Text = "Add condition", .Dock = DockStyle.Top}
	Private ReadOnly txtCriteria As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ScrollBars = ScrollBars.Vertical}
	Private ReadOnly lblError As New Label With {.Dock = DockStyle.Bottom, .ForeColor = Color.Firebrick, .AutoSize = True}
	Private fType As Type
	''' <summary>
	''' AddCondition matches these exact strings, so renaming one changes which condition it builds.
	''' </summary>
	Private Shared ReadOnly Operators As String() = {"=", "<>", ">", ">=", "<", "<=", "Contains", "Starts with", "Is empty", "Is not empty"}

	Public Sub New()
		' The criteria text box is added first so it fills what is left after the top- and
		' bottom-docked controls.
		Controls.AddRange(New Control() {txtCriteria, lblError, btnAdd, txtValue, cboOperator, cboField})
		cboOperator.Items.AddRange(Operators)
		cboOperator.SelectedIndex = 0
		AddHandler btnAdd.Click, Sub() AddCondition()
		' The typed criteria are parsed when the box loses focus, so a syntax error shows at once
		' in lblError.
		AddHandler txtCriteria.Validating, Sub() CheckCriteria()
		' The form hears a key pressed in the value or criteria box (Enter loads a monitor).
		AddHandler txtValue.KeyDown, Sub(sender, e) OnKeyDown(e)
		AddHandler txtCriteria.KeyDown, Sub(sender, e) OnKeyDown(e)
	End Sub

	Public Property AllowAggregateEditing As DevExpress.XtraEditors.FilterControlAllowAggregateEditing
	Public Property ShowGroupCommandsIcon As Boolean

	''' <summary>Record type whose fields are offered.</summary>
	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property DataType As Type
		Get
			Return fType
		End Get
		Set(value As Type)
			' Record properties are expanded one level into "Ref.Sub" entries for their simple
			' properties; other properties are listed by name.
			fType = value
			cboField.Items.Clear()
			If value Is Nothing Then Return
			For Each p In RecordProperties(value)
				If IsRecord(p.PropertyType) Then
					For Each sub_ In RecordProperties(p.PropertyType).Where(Function(x) IsSimpleType(x.PropertyType))
						cboField.Items.Add(p.Name & "." & sub_.Name)
					Next
				Else
					cboField.Items.Add(p.Name)
				End If
			Next
			If cboField.Items.Count > 0 Then cboField.SelectedIndex = 0
		End Set
	End Property

	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property FilterCriteria As CriteriaOperator
		Get
			' Each read parses the text again; text that does not parse gives Nothing and shows
			' the error.
			Return CheckCriteria()
		End Get
		Set(value As CriteriaOperator)
			' The criteria are written back as text, which CheckCriteria parses again on the next
			' read.
			txtCriteria.Text = If(ReferenceEquals(value, Nothing), "", value.ToString)
			lblError.Text = ""
		End Set
	End Property

	Private Function CheckCriteria() As CriteriaOperator
		lblError.Text = ""
		If txtCriteria.Text.Trim = "" Then Return Nothing
		Try
			Return CriteriaOperator.Parse(txtCriteria.Text)
		Catch ex As Exception
			lblError.Text = "Invalid filter: " & ex.Message
			Return Nothing
		End Try
	End Function

	Private Sub AddCondition()
		If cboField.SelectedItem Is Nothing Then Return
		Dim field = CStr(cboField.SelectedItem)
		' The first dotted segment is looked up on DataType and, for "Ref.Sub", the second on that
		' property's type.
		Dim prop = fType.GetProperty(field.Split("."c)(0))
		Dim propType = If(field.Contains("."), prop.PropertyType.GetProperty(field.Split("."c)(1)).PropertyType, prop.PropertyType)
		' Nullable types are unwrapped so that "5" for an Integer? property converts to an
		' Integer.
		propType = If(Nullable.GetUnderlyingType(propType), propType)
		Dim value As Object = txtValue.Text
		Try
			If propType.IsEnum Then
				' Spaces are removed and case is ignored, so an entry written with spaces between
				' words matches the member name.
				value = [Enum].Parse(propType, txtValue.Text.Replace(" ", ""), True)
			ElseIf propType IsNot GetType(String) AndAlso txtValue.Text.Trim <> "" Then
				' Blank text is left as "" rather than converted.
				value = Convert.ChangeType(txtValue.Text.Trim, propType)
			End If
		Catch ex As Exception
			' A value that fails to convert adds nothing and only shows the message.
			lblError.Text = $"'{txtValue.Text}' is not a valid {SplitWords(propType.Name)}"
			Return
		End Try
		Dim condition As CriteriaOperator
		Select Case CStr(cboOperator.SelectedItem)
			' Contains and Starts with compare the raw typed text, not the converted value.
			Case "Contains" : condition = New FunctionOperator(FunctionOperatorType.Contains, New OperandProperty(field), New OperandValue(txtValue.Text))
			Case "Starts with" : condition = New FunctionOperator(FunctionOperatorType.StartsWith, New OperandProperty(field), New OperandValue(txtValue.Text))
			Case "Is empty" : condition = New NullOperator(field)
			Case "Is not empty" : condition = New NotOperator(New NullOperator(field))
			Case "<>" : condition = New BinaryOperator(field, value, BinaryOperatorType.NotEqual)
			Case ">" : condition = New BinaryOperator(field, value, BinaryOperatorType.Greater)
			Case ">=" : condition = New BinaryOperator(field, value, BinaryOperatorType.GreaterOrEqual)
			Case "<" : condition = New BinaryOperator(field, value, BinaryOperatorType.Less)
			Case "<=" : condition = New BinaryOperator(field, value, BinaryOperatorType.LessOrEqual)
			Case Else : condition = New BinaryOperator(field, value, BinaryOperatorType.Equal)
		End Select
		' The new condition is joined with And to what the text already holds, and the result is
		' written back as text.
		FilterCriteria = CriteriaOperator.And(CheckCriteria(), condition)
		txtValue.Clear()
	End Sub
End Class

''' <summary>
''' Keeps a monitor's filter DockPanel out of the way: closing the panel docks it auto-hidden on the
''' DockWhenClosed side instead, and a panel marked AutoHidden starts auto-hidden.
''' </summary>
Public Class BelnorexDockPanelAutoHide
	Inherits Component

	''' <summary>
	''' WithEvents keeps the ClosingPanel handler on whichever panel is assigned.
	''' </summary>
	Private WithEvents fPanel As DevExpress.XtraBars.Docking.DockPanel

	Public Sub New()
	End Sub

	Public Sub New(container As IContainer)
		' Registering with a container lets the form dispose this component with its other
		' components.
		container?.Add(Me)
	End Sub

	Public Property DockWhenClosed As DevExpress.XtraBars.Docking.DockingStyle = DevExpress.XtraBars.Docking.DockingStyle.Left
	''' <summary>
	''' Read only when DockPanel is assigned, so it must be set before DockPanel to start the panel
	''' auto-hidden.
	''' </summary>
	Public Property DockedEx As DevExpress.XtraBars.Docking.DockingStatus

	Public Property DockPanel As DevExpress.XtraBars.Docking.DockPanel
		Get
			Return fPanel
		End Get
		Set(value As DevExpress.XtraBars.Docking.DockPanel)
			fPanel = value
			If fPanel IsNot Nothing AndAlso DockedEx = DevExpress.XtraBars.Docking.DockingStatus.AutoHidden Then fPanel.Visibility = DevExpress.XtraBars.Docking.DockVisibility.AutoHide
		End Set
	End Property

	Private Sub fPanel_ClosingPanel(sender As Object, e As DevExpress.XtraBars.Docking.DockPanelCancelEventArgs) Handles fPanel.ClosingPanel
		' The close is cancelled, so the panel is never closed; it docks on the DockWhenClosed
		' side and auto-hides instead.
		e.Cancel = True
		fPanel.Dock = DockWhenClosed
		fPanel.Visibility = DevExpress.XtraBars.Docking.DockVisibility.AutoHide
	End Sub
End Class
