' Provides a reusable master-detail admin panel: a list box of persisted objects of ListType, and
' a detail layout group for editing the chosen one inside the session's transaction. Derived
' panels assign the controls and ListType through the protected setters; each setter attaches the
' needed handler and, where relevant, reloads the list. ReloadRecords fills the list from an
' XPView, and SelectedRecord switches between browsing and editing. Add, double-click and the
' Save/Cancel buttons route through IsReady, SaveSelectedRecord and the transaction so that
' pending edits are saved or rolled back before the selection changes.
Imports DevExpress.XtraLayout
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.Xpo
Imports DevExpress.XtraEditors
Imports DevExpress.Xpo.Helpers
Imports DevExpress.Data.Filtering
Imports Belnorex.Data.Objects


Public Class AdminDetailBase
	Inherits AdminBase

	Public Sub New()
		InitializeComponent()
	End Sub

	Public Event OnNewItem As EventHandler
	Public Event SelectedRecordChanged As EventHandler
	Private fRequireFilter As Boolean

	Protected Overridable Sub BindControls()
	End Sub

	''' <summary>
	''' Derived panels supply a filter here; when RequireFilter is True, a Nothing result stops
	''' ReloadRecords from querying at all.
	''' </summary>
	Protected Overridable Function GetCriteria() As CriteriaOperator
		Return Nothing
	End Function

	''' <summary>
	''' Builds a new object by calling a ListType constructor that takes the session, so ListType
	''' needs such a constructor.
	''' </summary>
	Protected Overridable Function GetNewRecord() As BaseObject
        Return CType(Activator.CreateInstance(ListType, Session), BaseObject)
    End Function

	''' <summary>
	''' A BaseObject argument is returned as is; any other argument is ignored, and the key is read
	''' from the list's current SelectedValue instead.
	''' </summary>
	Protected Overridable Function GetSelectedRecord(ByVal ID As Object) As BaseObject
		If TypeOf ID Is BaseObject Then
			Return CType(ID, BaseObject)
		End If
		Return CType(Session.GetObjectByKey(ListType, RecordListControl.SelectedValue), BaseObject)
	End Function

	''' <summary>
	''' Save and Cancel are shown only while the session has an open transaction; their setters
	''' start them hidden.
	''' </summary>
	Protected Overrides Sub OnTransactionStateChanged()
		MyBase.OnTransactionStateChanged()
		SaveLayoutItem.ContentVisible = Session.InTransaction
		CancelLayoutItem.ContentVisible = Session.InTransaction
    End Sub

	Public Property RequireFilter() As Boolean
		Get
			Return fRequireFilter
		End Get
		Set(ByVal value As Boolean)
			fRequireFilter = value
		End Set
	End Property

	''' <summary>
	''' Several setters and Load call this, but it queries nothing until the list control has both
	''' DisplayMember and ValueMember and ListType is set, so the order of those assignments does
	''' not matter.
	''' </summary>
	Protected Overridable Sub ReloadRecords()
		If (RecordListControl Is Nothing _
		OrElse (RecordListControl.DisplayMember = String.Empty _
		Or RecordListControl.ValueMember = String.Empty)) _
		Or ListType Is Nothing Then
			Exit Sub
		End If
		' Skips the reload when the list already shows the record being edited; it reloads when
		' nothing is selected or when the selected item is a different object, such as a newly
		' created record.
		If Not (RecordListControl.SelectedItem Is Nothing OrElse Not ReferenceEquals(RecordListControl.SelectedItem, SelectedRecord)) Then
			Exit Sub
		End If
		Dim showInactive As Boolean = False
		If ShowInactiveCheckControl IsNot Nothing Then
			showInactive = ShowInactiveCheckControl.Checked
		End If
		' A data source that is not an XPView is left in place; only an empty list or an existing
		' XPView is replaced.
		Dim skipReload As Boolean = Not TypeOf (RecordListControl.DataSource) Is XPView
		If RecordListControl.DataSource IsNot Nothing AndAlso skipReload Then
			Exit Sub
		End If
		Dim selectedValue As Int32 = -1
		selectedValue = CType(RecordListControl.SelectedValue, Int32)
		Dim criteria As CriteriaOperator = GetCriteria()
		If RequireFilter AndAlso criteria Is Nothing Then
			Exit Sub
		End If
		' The view fetches only the display and value members and sorts by the display text;
		' showInactive comes from the check box and defaults to False when there is none.
		Dim view As XPView = Session.GetView(ListType, criteria, showInactive, False, False)
		view.AddProperty(RecordListControl.DisplayMember)
		view.AddProperty(RecordListControl.ValueMember)
		view.Sorting.Add(New SortProperty(RecordListControl.DisplayMember, DevExpress.Xpo.DB.SortingDirection.Ascending))
		' The old view is captured before the new one is bound and disposed only afterwards, so
		' the list is never bound to a disposed view.
		Dim oldView As XPView = CType(RecordListControl.DataSource, XPView)
		RecordListControl.DataSource = view
		If oldView IsNot Nothing Then
			oldView.Dispose()
		End If
		' Reselects the previous key, so a reload keeps the user's position when that record is
		' still in the filtered set.
		RecordListControl.SelectedValue = selectedValue
	End Sub

	''' <summary>
	''' Does nothing outside a transaction. After saving, the list is reloaded when it doesn't
	''' already hold the saved object, for example a record just created by the Add button.
	''' </summary>
	Protected Sub SaveSelectedRecord()
		If Session Is Nothing OrElse Not Session.InTransaction Then Return
		_selectedRecord.Save(True, False, False)
		If Not ReferenceEquals(RecordListControl.SelectedItem, SelectedRecord) Then
			ReloadRecords()
		End If
	End Sub

	Protected Overridable Sub SelectedRecord_PropertyChanged(ByVal sender As Object, ByVal e As DevExpress.Xpo.ObjectChangeEventArgs)
	End Sub

	''' <summary>
	''' A new record replaces the selection only after IsReady has dealt with any unsaved edits to
	''' the current one.
	''' </summary>
	Private Sub AddButtonControl_Click(ByVal sender As Object, ByVal e As EventArgs)
		If IsReady() Then
			SelectedRecord = GetNewRecord()
			RaiseEvent OnNewItem(Me, New EventArgs)
		End If
	End Sub

	''' <summary>
	''' Skipped in the designer so that no session query runs at design time.
	''' </summary>
	Private Sub AdminBase_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
		If DesignMode Then
			Return
		End If
		ReloadRecords()
	End Sub

	''' <summary>
	''' Changed objects are reloaded before the rollback, and the record is then removed from the
	''' list's data source when it is the list's selected item.
	''' </summary>
	Private Sub CancelButton_Click(ByVal sender As Object, ByVal e As EventArgs)
		Session.ReloadChangedObjects()
		If (Session.InTransaction) Then
			Session.RollbackTransaction()
		End If
		If (SelectedRecord Is RecordListControl.SelectedItem) Then
			CType(RecordListControl.DataSource, IList).Remove(SelectedRecord)
        End If
        SelectedRecord = Nothing
    End Sub

	''' <summary>
	''' Prompts only when a record is selected, modified and inside a transaction. Yes saves and No
	''' discards, and both let the caller continue; Cancel returns False so the caller keeps the
	''' current record.
	''' </summary>
	Private Function IsReady() As Boolean
		If (SelectedRecord?.IsModified AndAlso Session.InTransaction) Then
			Select Case XtraMessageBox.Show("Do you wish to save changes?", "Changes made", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
				Case Windows.Forms.DialogResult.Yes
					SaveSelectedRecord()
					Return True
				Case Windows.Forms.DialogResult.No
					Session.ReloadChangedObjects()
					Session.RollbackTransaction()
					Return True
				Case Windows.Forms.DialogResult.Cancel
					Return False
			End Select
		End If
		Return True
	End Function

	Private Sub RecordListControl_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs)
		If (Not IsReady()) Then
			Return
		End If
		If RecordListControl.SelectedItem Is Nothing Then
			Return
		End If
		' The lookup runs inside a WaitHelper scope that is disposed when the lookup finishes.
		Using New xUtils.WaitHelper
			SelectedRecord = GetSelectedRecord(RecordListControl.SelectedValue)
		End Using
	End Sub

	Private Sub SaveButton_Click(ByVal sender As Object, ByVal e As EventArgs)
		SaveSelectedRecord()
	End Sub

	Private Sub SaveCloseButton_Click(ByVal sender As Object, ByVal e As EventArgs)
		SaveSelectedRecord()
		SelectedRecord = Nothing
	End Sub

	Private Sub ShowInactiveCheckControl_CheckChanged(ByVal sender As Object, ByVal e As EventArgs)
		ReloadRecords()
	End Sub

    Private _addButtonControl As SimpleButton

    ''' <summary>
    ''' The Click handler is taken off the old button before the field is replaced, so a swapped-out
    ''' button stops calling into this panel and reassigning the same button doesn't subscribe
    ''' twice.
    ''' </summary>
    Public Property AddButtonControl() As SimpleButton
		Get
			Return _addButtonControl
		End Get
		Protected Set(ByVal value As SimpleButton)
			If Not (AddButtonControl Is Nothing) Then
				RemoveHandler AddButtonControl.Click, AddressOf AddButtonControl_Click
			End If
			_addButtonControl = value
			If (AddButtonControl Is Nothing) Then
				Return
			End If
			AddHandler AddButtonControl.Click, AddressOf AddButtonControl_Click
        End Set
	End Property

    Private _cancelLayoutItem As LayoutControlItem

    Public Property CancelLayoutItem() As LayoutControlItem
		Get
			Return _cancelLayoutItem
		End Get
		Protected Set(ByVal value As LayoutControlItem)
			' Wires Cancel only when the item hosts a SimpleButton, and hides it until
			' OnTransactionStateChanged reports an open transaction.
			If Not (CancelLayoutItem Is Nothing) AndAlso TypeOf CancelLayoutItem.Control Is SimpleButton Then
				RemoveHandler CType(CancelLayoutItem.Control, SimpleButton).Click, AddressOf CancelButton_Click
			End If
			_cancelLayoutItem = value
			If (CancelLayoutItem Is Nothing) Then
				Return
			End If
			CancelLayoutItem.ContentVisible = False
			If CancelLayoutItem IsNot Nothing AndAlso TypeOf CancelLayoutItem.Control Is SimpleButton Then
				AddHandler CType(CancelLayoutItem.Control, SimpleButton).Click, AddressOf CancelButton_Click
			End If
		End Set
	End Property

    Private _detailGroupLayoutItem As LayoutControlGroup

    Public Property DetailGroupLayoutItem() As LayoutControlGroup
		Get
			Return _detailGroupLayoutItem
		End Get
		Protected Set(ByVal value As LayoutControlGroup)
			_detailGroupLayoutItem = value

			' At run time the detail group stays hidden until a record is selected; in the
			' designer it stays visible for layout work.
			If DesignMode Then Exit Property
			DetailGroupLayoutItem.Visibility = LayoutVisibility.Never
		End Set
	End Property

    ''' <summary>
    ''' True while a record is selected, whether it is new or loaded from the list.
    ''' </summary>
    Public ReadOnly Property Editing As Boolean
        Get
            Return Not (SelectedRecord Is Nothing)
        End Get
    End Property

    Private _listType As Type

    Public Property ListType() As Type
		Get
			Return _listType
		End Get
		Protected Set(ByVal value As Type)
			_listType = value
			ReloadRecords()
		End Set
	End Property

    Private _recordListControl As ListBoxControl

    Public Property RecordListControl() As ListBoxControl
		Get
			Return _recordListControl
		End Get
		Protected Set(ByVal value As ListBoxControl)
            If Not (RecordListControl Is Nothing) Then
                RemoveHandler RecordListControl.MouseDoubleClick, AddressOf RecordListControl_MouseDoubleClick
            End If
            _recordListControl = value
            If (RecordListControl Is Nothing) Then
                Return
            End If
            AddHandler RecordListControl.MouseDoubleClick, AddressOf RecordListControl_MouseDoubleClick
            ReloadRecords()
        End Set
    End Property

    Private fSaveCloseLayoutItem As LayoutControlItem

    Public Property SaveCloseLayoutItem() As LayoutControlItem
		Get
            Return fSaveCloseLayoutItem
        End Get
		Protected Set(ByVal value As LayoutControlItem)
            If Not (SaveCloseLayoutItem Is Nothing) AndAlso TypeOf SaveCloseLayoutItem.Control Is SimpleButton Then
                RemoveHandler CType(SaveCloseLayoutItem.Control, SimpleButton).Click, AddressOf SaveCloseButton_Click
            End If
            fSaveCloseLayoutItem = value
            If (SaveCloseLayoutItem Is Nothing) Then
                Return
            End If
            ' Unlike Save and Cancel, Save & Close starts visible regardless of the transaction
            ' state.
            SaveCloseLayoutItem.ContentVisible = True
            If SaveCloseLayoutItem IsNot Nothing AndAlso TypeOf SaveCloseLayoutItem.Control Is SimpleButton Then
                AddHandler CType(SaveCloseLayoutItem.Control, SimpleButton).Click, AddressOf SaveCloseButton_Click
            End If
        End Set
	End Property

    Private _saveLayoutItem As LayoutControlItem

    Public Property SaveLayoutItem() As LayoutControlItem
		Get
			Return _saveLayoutItem
		End Get
		Protected Set(ByVal value As LayoutControlItem)
			If Not (SaveLayoutItem Is Nothing) AndAlso TypeOf SaveLayoutItem.Control Is SimpleButton Then
				RemoveHandler CType(SaveLayoutItem.Control, SimpleButton).Click, AddressOf SaveButton_Click
			End If
			_saveLayoutItem = value
			If (SaveLayoutItem Is Nothing) Then
				Return
			End If
			SaveLayoutItem.ContentVisible = False
			If SaveLayoutItem IsNot Nothing AndAlso TypeOf SaveLayoutItem.Control Is SimpleButton Then
				AddHandler CType(SaveLayoutItem.Control, SimpleButton).Click, AddressOf SaveButton_Click
			End If
		End Set
	End Property

    Private _selectedRecord As BaseObject

    Public Property SelectedRecord() As BaseObject
		Get
			Return _selectedRecord
		End Get
		Protected Set(ByVal value As BaseObject)
			If (_selectedRecord IsNot Nothing) Then
				RemoveHandler _selectedRecord.Changed, AddressOf SelectedRecord_PropertyChanged
			End If
			_selectedRecord = value
			If (_selectedRecord IsNot Nothing) Then
				AddHandler _selectedRecord.Changed, AddressOf SelectedRecord_PropertyChanged
			End If
			BindControls()
			If Not (SelectedRecord Is Nothing) Then
				DetailGroupLayoutItem.Visibility = LayoutVisibility.Always
			Else
				DetailGroupLayoutItem.Visibility = LayoutVisibility.Never
            End If

            LabelControl1.Visible = Editing
            RecordListControl.Enabled = Not Editing

            If AddButtonControl IsNot Nothing Then
                AddButtonControl.Enabled = Not Editing
            End If
            ' The record itself, or Nothing, is passed as the event sender.
            RaiseEvent SelectedRecordChanged(SelectedRecord, New EventArgs)
        End Set
    End Property

    Private _showInactiveCheckControl As CheckEdit

    Public Property ShowInactiveCheckControl() As CheckEdit
		Get
			Return _showInactiveCheckControl
		End Get
		Protected Set(ByVal value As CheckEdit)
			If Not (ShowInactiveCheckControl Is Nothing) Then
				RemoveHandler ShowInactiveCheckControl.CheckedChanged, AddressOf ShowInactiveCheckControl_CheckChanged
			End If
			_showInactiveCheckControl = value
			ReloadRecords()
			If (ShowInactiveCheckControl Is Nothing) Then
				Return
			End If
			AddHandler ShowInactiveCheckControl.CheckedChanged, AddressOf ShowInactiveCheckControl_CheckChanged
        End Set
	End Property

End Class
