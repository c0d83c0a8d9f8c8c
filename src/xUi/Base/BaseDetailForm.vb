Imports System.ComponentModel
Imports DevExpress.Xpo
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports Belnorex.Actions
Imports Belnorex.Data.Objects
Imports Belnorex.xUtils

Namespace xUi

	''' <summary>What FindDetailForm returns: an open detail form and its record.</summary>
	Public Interface IDetailForm
		ReadOnly Property DetailItem As BaseObject
		Function DetailItemType() As Type
	End Interface

	''' <summary>Editor of one record: loads DetailItem (by ID in its own session, or a given object, or a
	''' new one), binds the subclass's controls to it, saves it and asks about unsaved changes on close.</summary>
	Public Class BaseDetailForm
		Inherits BaseForm
		Implements IDetailForm

		Public Event ItemChanging()
		Public Event ItemChanged()
		Public Event ItemCreated()
		Public Event ItemSaved()
		Public Event ItemModifiedStateChanged()
		Public Event ItemPropertyChanged(sender As Object, e As ObjectChangeEventArgs)

		Private ReadOnly fID As Object
		Private fDetailItem As BaseObject
		Private fModified As Boolean
		Private fHeldChanges As Integer
		Private fLoaded As Boolean
		Private fHoldsLock As Boolean
		Private fReadOnly As Boolean
		Private ReadOnly fBinder As New ControlBinder
		Private ReadOnly fLockedControls As New LockedControlCollection(Me)

		''' <summary>Closing skips the unsaved-changes question (the caller already saved or dropped them).</summary>
		Public Property IgnoreChangesOnClose As Boolean
		''' <summary>Closing saves pending changes without asking.</summary>
		Public Property AutoSaveChangesOnClose As Boolean

		Public Sub New()
			MyBase.New()
			InitializeComponent()
		End Sub

		''' <summary>Opens the record with key ID (Nothing: a new record); ID may also be the record itself.</summary>
		Public Sub New(ID As Object, Optional OpenActions As FormActionCollection = Nothing)
			MyBase.New(OpenActions)
			InitializeComponent()
			Dim item = TryCast(ID, BaseObject)
			If item IsNot Nothing Then UseItem(item) Else fID = ID
		End Sub

		''' <summary>Opens the given record inside its own session (a nested editor).</summary>
		Public Sub New(detailItem As BaseObject)
			MyBase.New(New FormActionCollection(New ActionOpenNested))
			InitializeComponent()
			UseItem(detailItem)
		End Sub

		Private Sub UseItem(item As BaseObject)
			Session = CType(item.Session, Data.BelnorexSession)
			fDetailItem = item
		End Sub

#Region "Designer part"
		Private components As IContainer
		Friend WithEvents basebarManager As BarManager
		Friend WithEvents baseErrorProvider As DXErrorProvider.DXErrorProvider
		Friend WithEvents barDockControlTop As BarDockControl
		Friend WithEvents barDockControlBottom As BarDockControl
		Friend WithEvents barDockControlLeft As BarDockControl
		Friend WithEvents barDockControlRight As BarDockControl
		Protected barMainDetail As Bar
		Private WithEvents btnSave As BarButtonItem
		Private WithEvents btnSaveClose As BarButtonItem

		Private Sub InitializeComponent()
			components = New Container()
			basebarManager = New BarManager(components)
			baseErrorProvider = New DXErrorProvider.DXErrorProvider(components)
			barDockControlTop = New BarDockControl With {.Dock = DockStyle.Top, .Manager = basebarManager}
			barDockControlBottom = New BarDockControl With {.Dock = DockStyle.Bottom, .Manager = basebarManager}
			barDockControlLeft = New BarDockControl With {.Dock = DockStyle.Left, .Manager = basebarManager}
			barDockControlRight = New BarDockControl With {.Dock = DockStyle.Right, .Manager = basebarManager}
			basebarManager.BeginInit()
			basebarManager.DockControls.Add(barDockControlTop)
			basebarManager.DockControls.Add(barDockControlBottom)
			basebarManager.DockControls.Add(barDockControlLeft)
			basebarManager.DockControls.Add(barDockControlRight)
			btnSave = New BarButtonItem(basebarManager, "Save")
			btnSave.ImageOptions.SvgImage = Resources.Images.SaveSvg
			btnSaveClose = New BarButtonItem(basebarManager, "Save && Close")
			barMainDetail = New Bar(basebarManager, "Main") With {.DockStyle = BarDockStyle.Top}
			barMainDetail.OptionsBar.UseWholeRow = True
			barMainDetail.OptionsBar.AllowQuickCustomization = False
			barMainDetail.AddItem(btnSave)
			barMainDetail.AddItem(btnSaveClose)
			Controls.Add(barDockControlLeft)
			Controls.Add(barDockControlRight)
			Controls.Add(barDockControlBottom)
			Controls.Add(barDockControlTop)
			basebarManager.Form = Me
			basebarManager.EndInit()
		End Sub

		''' <summary>The form's main layout control and its tab group (set by the designers).</summary>
		<Browsable(False)>
		Public Property LayoutControl As DevExpress.XtraLayout.LayoutControl
		<Browsable(False)>
		Public Property LayoutControlTabGroup As DevExpress.XtraLayout.TabbedControlGroup

		Public ReadOnly Property BarManager As BarManager
			Get
				Return basebarManager
			End Get
		End Property

		Protected Overrides Sub Dispose(disposing As Boolean)
			If disposing Then
				fBinder.UnbindAll()
				components?.Dispose()
			End If
			MyBase.Dispose(disposing)
		End Sub
#End Region

#Region "Toolbar"
		''' <summary>Adds a button of type T to the form's toolbar (the item is created when Nothing).</summary>
		Public Function AddToolbarButton(Of T As {BarItem, New})(ByRef item As BelnorexBarItem(Of T)) As BelnorexBarItem(Of T)
			If item Is Nothing Then item = New BelnorexBarItem(Of T)()
			item.Attach(basebarManager, barMainDetail)
			Return item
		End Function

		''' <summary>Adds the given bar item (or a new T when Nothing) to bar (the form's toolbar when Nothing).</summary>
		Public Function AddToolbarButton(Of T As {BarItem, New})(Optional target As Object = Nothing, Optional caption As String = Nothing) As BelnorexBarItem(Of T)
			Dim bar = If(TryCast(target, Bar), barMainDetail)
			Dim item = If(TypeOf target Is T, New BelnorexBarItem(Of T)(CType(target, T)), New BelnorexBarItem(Of T)())
			If Not String.IsNullOrEmpty(caption) Then item.Item.Caption = caption
			item.Attach(basebarManager, bar)
			Return item
		End Function

		''' <summary>Adds an item to the form's main toolbar.</summary>
		Public Function AddMainButton(Of T As {BarItem, New})(ByRef item As BelnorexBarItem(Of T)) As BelnorexBarItem(Of T)
			Return AddToolbarButton(item)
		End Function

		Public Function AddMainButton(Of T As {BarItem, New})() As BelnorexBarItem(Of T)
			Return AddToolbarButton(Of T)(CObj(Nothing))
		End Function

		''' <summary>A new toolbar shown in the given standalone dock control.</summary>
		Public Function CreateBarForStandaloneDock(name As String, dock As StandaloneBarDockControl) As Bar
			Dim bar As New Bar(basebarManager, name) With {.DockStyle = BarDockStyle.Standalone, .StandaloneBarDockControl = dock}
			bar.OptionsBar.UseWholeRow = True
			bar.OptionsBar.AllowQuickCustomization = False
			dock.Manager = basebarManager
			basebarManager.ForceInitialize()
			Return bar
		End Function

		Private Sub btnSave_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnSave.ItemClick
			Save()
		End Sub

		Private Sub btnSaveClose_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnSaveClose.ItemClick
			If Save() Then
				IgnoreChangesOnClose = True
				Close()
			End If
		End Sub
#End Region

#Region "Record"
		''' <summary>The persistent type this form edits.</summary>
		Public Overridable Function DetailItemType() As Type Implements IDetailForm.DetailItemType
			Return GetType(BaseObject)
		End Function

		''' <summary>Key of the record the form was opened for.</summary>
		Public ReadOnly Property ID As Object
			Get
				Return If(fDetailItem IsNot Nothing, CObj(fDetailItem.ID), fID)
			End Get
		End Property

		<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
		Public Property DetailItem As BaseObject Implements IDetailForm.DetailItem
			Get
				Return fDetailItem
			End Get
			Set(value As BaseObject)
				SetDetailItem(value, False)
			End Set
		End Property

		Private Sub SetDetailItem(value As BaseObject, created As Boolean)
			If fDetailItem IsNot Nothing Then RemoveHandler fDetailItem.Changed, AddressOf DetailItem_Changed
			fDetailItem = value
			If value IsNot Nothing Then AddHandler value.Changed, AddressOf DetailItem_Changed
			' Raised with the new record in place, before it is bound (frmSale prefetches its rows).
			If value IsNot Nothing Then RaiseEvent ItemChanging()
			baseErrorProvider.DataSource = value
			If created Then RaiseEvent ItemCreated()
			RaiseEvent ItemChanged()
			If value IsNot Nothing AndAlso Not IsDisposed Then
				BindControls()
				fBinder.RefreshAll()
				UpdateGUI()
				UpdateTitle()
			End If
			SetModified(False)
		End Sub

		''' <summary>Loads the record by key of DetailItemType() in the form's session, or creates a new one.</summary>
		Private Sub LoadDetailItem()
			Dim item = fDetailItem
			Dim created = False
			If item Is Nothing AndAlso fID IsNot Nothing AndAlso Not TypeOf fID Is DBNull Then
				item = CType(Session.GetObjectByKey(DetailItemType(), fID), BaseObject)
				If item Is Nothing Then
					XtraMessageBox.Show($"{DetailItemType().Name} {fID} was not found.", "Not Found", MessageBoxButtons.OK, MessageBoxIcon.Warning)
					IgnoreChangesOnClose = True
					BeginInvoke(New MethodInvoker(AddressOf Close))
					Return
				End If
			ElseIf item Is Nothing Then
				item = CType(Activator.CreateInstance(DetailItemType(), Session), BaseObject)
				created = True
			End If
			' Lookups are set up with the record known (frmDealer leaves the dealer itself out of a list) and before it is bound.
			fDetailItem = item
			SetupLookups()
			fDetailItem = Nothing
			SetDetailItem(item, created)
			If Not item.IsNew AndAlso Not OpenActions.Exists(Of ActionOpenNested)() Then LockObject()
		End Sub

		Private Sub DetailItem_Changed(sender As Object, e As ObjectChangeEventArgs)
			RaiseEvent ItemPropertyChanged(sender, e)
			SetModified(True)
		End Sub

		''' <summary>Whether the record has changes that are not saved.</summary>
		Public ReadOnly Property ItemModified As Boolean
			Get
				Return fModified
			End Get
		End Property

		''' <summary>How many objects the form's session holds to save or delete (the record's and its child grids' rows);
		''' more than when the record was loaded or last saved are changes to ask about on close.</summary>
		Private Function HeldChanges() As Integer
			Return Session.GetObjectsToSave().Count + Session.GetObjectsToDelete().Count
		End Function

		Private Sub SetModified(value As Boolean)
			If fModified = value Then Return
			fModified = value
			RaiseEvent ItemModifiedStateChanged()
		End Sub

		Protected Overridable Sub SetupLookups()
		End Sub

		Protected Overridable Sub BindControls()
		End Sub

		Protected Overridable Function GetTitle() As String
			If fDetailItem Is Nothing Then Return HeaderTitle
			Return If(fDetailItem.IsNew, "New " & SplitWords(DetailItemType().Name), $"{SplitWords(DetailItemType().Name)} {fDetailItem.ID}")
		End Function

		Private Shared Function SplitWords(s As String) As String
			Return Extensions.DateExtensionModule.SplitPascalCaseString(s)
		End Function

		''' <summary>Sets the caption from TitlePrefix (TitlePrefixShort, if any, with short titles chosen) and GetTitle().</summary>
		Public Sub UpdateTitle()
			Dim title = GetTitle()
			Dim prefix = If(Program.Settings IsNot Nothing AndAlso Program.Settings.Client.UseShortTitles AndAlso Not String.IsNullOrEmpty(TitlePrefixShort), TitlePrefixShort, TitlePrefix)
			Text = If(String.IsNullOrEmpty(prefix), title, prefix & " " & title)
			If fDetailItem IsNot Nothing AndAlso Not fDetailItem.IsNew AndAlso String.IsNullOrEmpty(HeaderID) Then HeaderID = "ID: " & fDetailItem.ID
			UpdateHeader()
		End Sub

		''' <summary>Refreshes the state of controls from the record (subclasses add their own rules).</summary>
		Public Overridable Sub UpdateGUI()
			ApplyReadOnly()
		End Sub

		''' <summary>Shows the given note (forms with a note list override this).</summary>
		Public Overridable Sub MakeNoteVisible(Note As Note)
		End Sub

		Private fSpamMenu As PopupMenu
		Private WithEvents fSpamItem As BarButtonItem
		Private fSpamAction As NoSPAMAction

		''' <summary>Shows, under the editor whose button was pressed, a menu offering action; picking it sets
		''' the record's flag action.FieldName to action.Value.</summary>
		Public Sub ShowSPAMMenu(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs, manager As BarManager, action As NoSPAMAction)
			If fSpamMenu Is Nothing Then
				fSpamItem = New BarButtonItem(manager, "")
				fSpamMenu = New PopupMenu(manager)
				fSpamMenu.AddItem(fSpamItem)
			End If
			fSpamAction = action
			fSpamItem.Caption = action.Caption
			fSpamItem.Enabled = Not fReadOnly
			Dim edit = TryCast(sender, Control)
			fSpamMenu.ShowPopup(If(edit Is Nothing, MousePosition, edit.PointToScreen(New Point(0, edit.Height))))
		End Sub

		Private Sub fSpamItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles fSpamItem.ItemClick
			fDetailItem?.SetMemberValue(fSpamAction.FieldName, fSpamAction.Value)
		End Sub
#End Region

#Region "Binding"
		''' <summary>Binds control's value to field (a Fields path or a property name) of the record.
		''' bindType is a BindType, or True for a lookup; displayField is ignored for lookups; a read-only
		''' binding never writes back; mask is a MaskProperties; lock False keeps the control editable
		''' while the form is read-only.</summary>
		Public Function Bind(control As Control, field As Object, Optional bindType As Object = Nothing, Optional displayField As Object = Nothing, Optional isReadOnly As Boolean = False, Optional mask As Object = Nothing, Optional lock As Boolean = True) As Binding
			Dim path = ControlBinder.PathOf(field)
			Dim kind = ToBindType(bindType)
			Dim display = ControlBinder.PathOf(displayField)
			If Not String.IsNullOrEmpty(display) AndAlso kind <> xUtils.BindType.Lookup Then
				path = display
				isReadOnly = True
			End If
			Dim b = fBinder.Bind(control, Nothing, Function() fDetailItem, path, kind, isReadOnly, mask, ControlBinder.MemberTypeOf(DetailItemType(), path))
			If lock AndAlso Not isReadOnly AndAlso control IsNot Me AndAlso Not fLockedControls.Contains(control) Then fLockedControls.Add(control, ControlBinder.IsReadOnly(control), True)
			Return b
		End Function

		''' <summary>Binds a named property of control (e.g. the form's HeaderDetailTitle or an editor's ToolTip)
		''' to field, one way.</summary>
		Public Function Bind(control As Control, propertyName As String, field As DevExpress.Data.Filtering.OperandProperty, Optional bindType As BindType = BindType.Default, Optional isReadOnly As Boolean = True, Optional mask As Object = Nothing) As Binding
			Return fBinder.Bind(control, propertyName, Function() fDetailItem, field.PropertyName, bindType, False, mask)
		End Function

		Friend Shared Function ToBindType(value As Object) As BindType
			If value Is Nothing Then Return BindType.Default
			If TypeOf value Is Boolean Then Return If(CBool(value), BindType.Lookup, BindType.Default)
			Return CType(value, BindType)
		End Function

		''' <summary>Removes every binding made with Bind.</summary>
		Public Sub UnbindControls()
			fBinder.UnbindAll()
		End Sub

		''' <summary>Writes the values still held in editors into the record, a grid's open cell editor too
		''' (a user may save straight from the cell).</summary>
		Public Sub PostAllValues()
			PostGridEditors(Controls)
			fBinder.PostAll()
		End Sub

		Private Shared Sub PostGridEditors(controls As Control.ControlCollection)
			For Each c As Control In controls
				TryCast(TryCast(c, DevExpress.XtraGrid.GridControl)?.FocusedView, DevExpress.XtraGrid.Views.Base.ColumnView)?.PostEditor()
				PostGridEditors(c.Controls)
			Next
		End Sub
#End Region

#Region "Read-only state and locks"
		''' <summary>Controls whose read-only state follows the form's (see DetailFormReadOnly).</summary>
		Public ReadOnly Property LockedControls As LockedControlCollection
			Get
				Return fLockedControls
			End Get
		End Property

		''' <summary>True while the record may not be edited (locked by another user); bound controls
		''' registered with lock become read-only and Save is disabled.</summary>
		Public Property DetailFormReadOnly As Boolean
			Get
				Return fReadOnly
			End Get
			Set(value As Boolean)
				fReadOnly = value
				ApplyReadOnly()
			End Set
		End Property

		Private Sub ApplyReadOnly()
			fLockedControls.Apply(fReadOnly)
			btnSave.Enabled = Not fReadOnly
			btnSaveClose.Enabled = Not fReadOnly
		End Sub

		''' <summary>Sets control read-only; with lock the state stays whatever the form's state.</summary>
		Public Sub SetReadOnlyState(control As Control, isReadOnly As Boolean, Optional lock As Boolean = False)
			If lock Then
				fLockedControls.Add(control, isReadOnly, isReadOnly)
			Else
				fLockedControls.Add(control, isReadOnly, True)
			End If
			ControlBinder.SetReadOnly(control, isReadOnly OrElse (fReadOnly AndAlso Not lock))
		End Sub

		''' <summary>Locks a control: it stays read-only whatever the form's state (editable True unlocks it).
		''' frmPart locks the part code with LockControl(txtCode, False) once the part is saved.</summary>
		Public Sub LockControl(control As Control, editable As Boolean)
			SetReadOnlyState(control, Not editable, True)
		End Sub

		''' <summary>Takes the server's edit lock on the record; when another user holds it the form
		''' becomes read-only.</summary>
		Protected Sub LockObject()
			If fDetailItem Is Nothing OrElse fDetailItem.IsNew Then Return
			Dim client = Communication.CommunicationModule.CurrentBmsClient
			If client Is Nothing Then Return
			Try
				Dim result = SetServerLock(client, True)
				' The lock shown on the record is no change of it: it is neither asked about on close nor saved.
				Dim wasModified = fModified, pending = Session.IsObjectToSave(fDetailItem)
				fDetailItem.SetLock(result.LockedByUserId, result.LockedOn)
				If Not pending Then Session.RemoveFromSaveList(fDetailItem)
				SetModified(wasModified)
				fHoldsLock = result.LockedByUserId = Session.UserId
				DetailFormReadOnly = Not fHoldsLock
				If Not fHoldsLock Then HeaderID = $"Locked by {fDetailItem.LockedBy?.Fullname}"
			Catch ex As Exception
				Trace.WriteLine("Record lock failed: " & ex.Message)
			End Try
		End Sub

		Private Function SetServerLock(client As Object, lock As Boolean) As Communication.LockObjectResult
			Dim method = client.GetType().GetMethods().First(Function(m) m.Name = "SetObjectLock" AndAlso m.IsGenericMethodDefinition)
			Return CType(method.MakeGenericMethod(DetailItemType()).Invoke(client, {fDetailItem.ID, lock, 0}), Communication.LockObjectResult)
		End Function

		Private Sub ReleaseObjectLock()
			If Not fHoldsLock OrElse fDetailItem Is Nothing Then Return
			fHoldsLock = False
			Try
				SetServerLock(Communication.CommunicationModule.CurrentBmsClient, False)
				fDetailItem.ReleaseLock()
			Catch ex As Exception
				Trace.WriteLine("Record unlock failed: " & ex.Message)
			End Try
		End Sub
#End Region

#Region "Save and close"
		''' <summary>Writes pending editor values, commits the session and raises ItemSaved; reports a
		''' failure and returns False.</summary>
		Public Overridable Function Save() As Boolean
			If fDetailItem Is Nothing Then Return False
			If fReadOnly Then
				XtraMessageBox.Show("This record is read-only and cannot be saved.", "Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Return False
			End If
			PostAllValues()
			Try
				Session.CommitChanges()
			Catch ex As Exception
				XtraMessageBox.Show("The record could not be saved:" & Environment.NewLine & ex.Message, "Save Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Return False
			End Try
			SetModified(False)
			RaiseEvent ItemSaved()
			UpdateTitle()
			fHeldChanges = HeldChanges()
			Return True
		End Function

		Protected Overrides Sub OnLoad(e As EventArgs)
			MyBase.OnLoad(e)
			If DesignMode OrElse IsDisposed OrElse fLoaded Then Return
			fLoaded = True
			LoadDetailItem()
			fHeldChanges = HeldChanges()
		End Sub

		Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
			MyBase.OnFormClosing(e)
			If e.Cancel OrElse IgnoreChangesOnClose OrElse fDetailItem Is Nothing OrElse fReadOnly OrElse Not (fModified OrElse HeldChanges() > fHeldChanges) Then Return
			If AutoSaveChangesOnClose Then
				e.Cancel = Not Save()
				Return
			End If
			Select Case XtraMessageBox.Show("Do you wish to save your changes?", "Changes Made", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
				Case DialogResult.Yes
					e.Cancel = Not Save()
				Case DialogResult.Cancel
					e.Cancel = True
			End Select
		End Sub

		Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
			ReleaseObjectLock()
			MyBase.OnFormClosed(e)
		End Sub
#End Region

	End Class

	''' <summary>Controls of a detail form with the read-only state they take while the form is editable
	''' (isLocked) and while it is read-only (onLockChange).</summary>
	Public Class LockedControlCollection
		Private ReadOnly fForm As BaseDetailForm
		Private ReadOnly fStates As New Dictionary(Of Control, Tuple(Of Boolean, Boolean))

		Friend Sub New(form As BaseDetailForm)
			fForm = form
		End Sub

		Public Sub Add(control As Control, isLocked As Boolean, onLockChange As Boolean)
			If control Is Nothing Then Return
			fStates(control) = Tuple.Create(isLocked, onLockChange)
		End Sub

		Public Function Contains(control As Control) As Boolean
			Return fStates.ContainsKey(control)
		End Function

		Public Sub Remove(control As Control)
			fStates.Remove(control)
		End Sub

		Friend Sub Apply(formReadOnly As Boolean)
			For Each kv In fStates
				ControlBinder.SetReadOnly(kv.Key, If(formReadOnly, kv.Value.Item2, kv.Value.Item1))
			Next
		End Sub
	End Class

	''' <summary>What ShowSPAMMenu offers: set the record's Boolean flag FieldName (e.g. Contact1EmailNoSPAM) to Value.</summary>
	Public Class NoSPAMAction
		Public ReadOnly Property FieldName As String
		Public ReadOnly Property Value As Boolean

		Public Sub New(fieldName As String, value As Boolean)
			Me.FieldName = fieldName
			Me.Value = value
		End Sub

		Public ReadOnly Property Caption As String
			Get
				Return If(Value, "Do not contact (No SPAM)", "Allow contact (remove No SPAM)")
			End Get
		End Property
	End Class

End Namespace
