' Stand-in for DevExpress.XtraEditors.Repository (not served here): editor settings objects, shared by a
' standalone editor (its Properties) and by grid/bar in-place editors.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors.Controls
	' A collection that tells its owner when it changes.
	Public Class NotifyingCollection(Of T)
		Inherits Collection(Of T)
		Public Event CollectionChanged As EventHandler
		Protected Sub OnCollectionChanged()
			RaiseEvent CollectionChanged(Me, EventArgs.Empty)
		End Sub
		Public Sub AddRange(items As IEnumerable)
			For Each i In items
				Add(CType(i, T))
			Next
		End Sub
		Protected Overrides Sub InsertItem(index As Integer, item As T)
			MyBase.InsertItem(index, item)
			OnCollectionChanged()
		End Sub
		Protected Overrides Sub SetItem(index As Integer, item As T)
			MyBase.SetItem(index, item)
			OnCollectionChanged()
		End Sub
		Protected Overrides Sub RemoveItem(index As Integer)
			MyBase.RemoveItem(index)
			OnCollectionChanged()
		End Sub
		Protected Overrides Sub ClearItems()
			MyBase.ClearItems()
			OnCollectionChanged()
		End Sub
	End Class

	Public Class ComboBoxItemCollection
		Inherits NotifyingCollection(Of Object)
	End Class
End Namespace

Namespace DevExpress.XtraEditors.Repository
	Public Class RepositoryItem
		Inherits Component
		Implements ISupportInitialize

		Private fReadOnly As Boolean
		Private fEnabled As Boolean = True
		Private fUpdate As Integer

		Public Sub New()
			AddHandler Appearance.Changed, Sub() OnPropertiesChanged()
		End Sub

		' Raised when a setting that the editor shows changes.
		Public Event PropertiesChanged As EventHandler

		Protected Sub OnPropertiesChanged()
			If fUpdate = 0 Then RaiseEvent PropertiesChanged(Me, EventArgs.Empty)
		End Sub

		Public Property Name As String = ""
		Public Property Tag As Object
		Public Property AutoHeight As Boolean = True
		Public Property AllowFocused As Boolean = True
		Public Property BorderStyle As BorderStyles
		Public Property EditValueChangedFiringMode As EditValueChangedFiringMode
		Public Property EditValueChangedDelay As Integer
		Public Property AllowHtmlDraw As DefaultBoolean = DefaultBoolean.Default
		Public Property AllowMouseWheel As Boolean = True
		Public Property ExportMode As Integer
		Public ReadOnly Property Appearance As New AppearanceObject
		Public ReadOnly Property AppearanceReadOnly As New AppearanceObject
		Public ReadOnly Property AppearanceDisabled As New AppearanceObject
		Public ReadOnly Property AppearanceFocused As New AppearanceObject
		Public ReadOnly Property DisplayFormat As New FormatInfo
		Public ReadOnly Property EditFormat As New FormatInfo
		Public Property OwnerEdit As BaseEdit

		Public Property [ReadOnly] As Boolean
			Get
				Return fReadOnly
			End Get
			Set(value As Boolean)
				If fReadOnly = value Then Return
				fReadOnly = value
				OnPropertiesChanged()
			End Set
		End Property
		Public Property Enabled As Boolean
			Get
				Return fEnabled
			End Get
			Set(value As Boolean)
				fEnabled = value
				OnPropertiesChanged()
			End Set
		End Property

		Public Overridable ReadOnly Property EditorTypeName As String
			Get
				Return "BaseEdit"
			End Get
		End Property

		Public Event EditValueChanged As EventHandler
		Public Event EditValueChanging As ChangingEventHandler
		Public Event CustomDisplayText As CustomDisplayTextEventHandler
		Public Event ParseEditValue As ConvertEditValueEventHandler
		Public Event FormatEditValue As ConvertEditValueEventHandler
		Public Event KeyDown As KeyEventHandler
		Public Event KeyUp As KeyEventHandler
		Public Event KeyPress As KeyPressEventHandler
		Public Event Click As EventHandler
		Public Event DoubleClick As EventHandler
		Public Event Enter As EventHandler
		Public Event Leave As EventHandler
		Public Event Validating As CancelEventHandler

		Friend Sub RaiseEditValueChanged(sender As Object, e As EventArgs)
			RaiseEvent EditValueChanged(sender, e)
		End Sub
		Friend Sub RaiseEditValueChanging(sender As Object, e As ChangingEventArgs)
			RaiseEvent EditValueChanging(sender, e)
		End Sub
		Friend Sub RaiseParseEditValue(sender As Object, e As ConvertEditValueEventArgs)
			RaiseEvent ParseEditValue(sender, e)
		End Sub
		Friend Sub RaiseFormatEditValue(sender As Object, e As ConvertEditValueEventArgs)
			RaiseEvent FormatEditValue(sender, e)
		End Sub
		Friend Sub RaiseKeyDown(sender As Object, e As KeyEventArgs)
			RaiseEvent KeyDown(sender, e)
		End Sub
		Friend Sub RaiseKeyUp(sender As Object, e As KeyEventArgs)
			RaiseEvent KeyUp(sender, e)
		End Sub
		Friend Sub RaiseKeyPress(sender As Object, e As KeyPressEventArgs)
			RaiseEvent KeyPress(sender, e)
		End Sub
		Friend Sub RaiseClick(sender As Object, e As EventArgs)
			RaiseEvent Click(sender, e)
		End Sub
		Friend Sub RaiseDoubleClick(sender As Object, e As EventArgs)
			RaiseEvent DoubleClick(sender, e)
		End Sub
		Friend Sub RaiseEnter(sender As Object, e As EventArgs)
			RaiseEvent Enter(sender, e)
		End Sub
		Friend Sub RaiseLeave(sender As Object, e As EventArgs)
			RaiseEvent Leave(sender, e)
		End Sub
		Friend Sub RaiseValidating(sender As Object, e As CancelEventArgs)
			RaiseEvent Validating(sender, e)
		End Sub

		' Text shown for a value: the editor's own conversion, DisplayFormat, then CustomDisplayText.
		Public Overridable Function GetDisplayText(editValue As Object) As String
			Return GetDisplayText(DisplayFormat, editValue)
		End Function
		Public Overridable Function GetDisplayText(format As FormatInfo, editValue As Object) As String
			Dim text = FormatValue(format, editValue)
			Dim e As New CustomDisplayTextEventArgs(editValue, text)
			RaiseEvent CustomDisplayText(If(CObj(OwnerEdit), Me), e)
			Return e.DisplayText
		End Function
		Protected Overridable Function FormatValue(format As FormatInfo, editValue As Object) As String
			Return format.GetDisplayText(editValue)
		End Function

		' An editor of this item's kind that uses this item as its Properties (grid and bar in-place editors).
		Public Overridable Function CreateEditor() As BaseEdit
			Dim e As New TextEdit()
			e.SetProperties(Me)
			Return e
		End Function

		''' <summary>
		''' Copies only ReadOnly, AutoHeight, BorderStyle, Appearance and the two format settings
		''' here; in DevExpress Assign also copies the source item's other settings.
		''' </summary>
		Public Overridable Sub Assign(item As RepositoryItem)
			If item Is Nothing Then Return
			fReadOnly = item.ReadOnly
			AutoHeight = item.AutoHeight
			BorderStyle = item.BorderStyle
			Appearance.Assign(item.Appearance)
			DisplayFormat.FormatType = item.DisplayFormat.FormatType : DisplayFormat.FormatString = item.DisplayFormat.FormatString
			EditFormat.FormatType = item.EditFormat.FormatType : EditFormat.FormatString = item.EditFormat.FormatString
			OnPropertiesChanged()
		End Sub

		Public Sub BeginUpdate()
			fUpdate += 1
		End Sub
		Public Sub EndUpdate()
			fUpdate = Math.Max(0, fUpdate - 1)
			OnPropertiesChanged()
		End Sub
		Private fInit As Integer
		' True between a designer's BeginInit and EndInit; editors raise no value events then.
		Public ReadOnly Property IsLoading As Boolean
			Get
				Return fInit > 0
			End Get
		End Property
		Public Overridable Sub BeginInit() Implements ISupportInitialize.BeginInit
			fInit += 1
			BeginUpdate()
		End Sub
		Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
			fInit = Math.Max(0, fInit - 1)
			EndUpdate()
		End Sub
	End Class

	Public Class RepositoryItemCollection
		Inherits Collection(Of RepositoryItem)
		Public Sub AddRange(items As RepositoryItem())
			For Each i In items
				Add(i)
			Next
		End Sub
		''' <summary>
		''' Ignores editorTypeName and always adds a new RepositoryItemTextEdit; in DevExpress the
		''' name chooses the kind of repository item that is created.
		''' </summary>
		Public Overloads Function Add(editorTypeName As String) As RepositoryItem
			Dim r As New RepositoryItemTextEdit()
			Add(r)
			Return r
		End Function
	End Class

	Public Class PersistentRepository
		Inherits Component
		Public Sub New()
		End Sub
		Public Sub New(container As IContainer)
			container?.Add(Me)
		End Sub
		Public ReadOnly Property Items As New RepositoryItemCollection
	End Class

	Public Class RepositoryItemTextEdit
		Inherits RepositoryItem
		Private fNullText As String = ""
		Private fMaxLength As Integer
		Private fPasswordChar As Char = ChrW(0)
		Private fUseSystemPasswordChar As Boolean
		Private fCharacterCasing As CharacterCasing
		Private fNullValuePrompt As String = ""

		Public Sub New()
			AddHandler Mask.Changed, Sub() OnPropertiesChanged()
		End Sub

		Public ReadOnly Property Mask As New Mask.MaskProperties
		Public Property AllowNullInput As DefaultBoolean = DefaultBoolean.Default
		Public Property NullValuePromptShowForEmptyValue As Boolean
		Public Property ValidateOnEnterKey As Boolean
		Public Property HideSelection As Boolean = True
		Public Property NullText As String
			Get
				Return fNullText
			End Get
			Set(value As String)
				fNullText = If(value, "")
				OnPropertiesChanged()
			End Set
		End Property
		Public Property NullValuePrompt As String
			Get
				Return fNullValuePrompt
			End Get
			Set(value As String)
				fNullValuePrompt = If(value, "")
				OnPropertiesChanged()
			End Set
		End Property
		Public Property MaxLength As Integer
			Get
				Return fMaxLength
			End Get
			Set(value As Integer)
				fMaxLength = value
				OnPropertiesChanged()
			End Set
		End Property
		Public Property PasswordChar As Char
			Get
				Return fPasswordChar
			End Get
			Set(value As Char)
				fPasswordChar = value
				OnPropertiesChanged()
			End Set
		End Property
		Public Property UseSystemPasswordChar As Boolean
			Get
				Return fUseSystemPasswordChar
			End Get
			Set(value As Boolean)
				fUseSystemPasswordChar = value
				OnPropertiesChanged()
			End Set
		End Property
		Public Property CharacterCasing As CharacterCasing
			Get
				Return fCharacterCasing
			End Get
			Set(value As CharacterCasing)
				fCharacterCasing = value
				OnPropertiesChanged()
			End Set
		End Property

		Public Overrides ReadOnly Property EditorTypeName As String
			Get
				Return "TextEdit"
			End Get
		End Property

		Protected Overrides Function FormatValue(format As FormatInfo, editValue As Object) As String
			If editValue Is Nothing OrElse TypeOf editValue Is DBNull Then Return NullText
			If Mask.UseMaskAsDisplayFormat AndAlso Mask.MaskType <> XtraEditors.Mask.MaskType.None AndAlso Not String.IsNullOrEmpty(Mask.EditMask) AndAlso TypeOf editValue IsNot String Then
				Try
					Return String.Format("{0:" & Mask.EditMask & "}", editValue)
				Catch ex As FormatException
				End Try
			End If
			Return MyBase.FormatValue(format, editValue)
		End Function

		Public Overrides Function CreateEditor() As BaseEdit
			Return Bind(New TextEdit())
		End Function
		Protected Function Bind(e As BaseEdit) As BaseEdit
			e.SetProperties(Me)
			Return e
		End Function

		Public Overrides Sub Assign(item As RepositoryItem)
			MyBase.Assign(item)
			Dim t = TryCast(item, RepositoryItemTextEdit)
			If t Is Nothing Then Return
			fNullText = t.NullText : fMaxLength = t.MaxLength : fPasswordChar = t.PasswordChar
			fNullValuePrompt = t.NullValuePrompt : Mask.Assign(t.Mask)
		End Sub
	End Class

	Public Class RepositoryItemMemoEdit
		Inherits RepositoryItemTextEdit
		Public Property LinesCount As Integer
		Public Property WordWrap As Boolean = True
		Public Property ScrollBars As ScrollBars = ScrollBars.Vertical
		Public Property AcceptsTab As Boolean
		Public Property AcceptsReturn As Boolean = True
		Public Overrides Function CreateEditor() As BaseEdit
			Return Bind(New MemoEdit())
		End Function
	End Class

	Public Class RepositoryItemButtonEdit
		Inherits RepositoryItemTextEdit
		Private fTextEditStyle As TextEditStyles

		Private fDefaultButton As EditorButton

		Public Sub New()
			fDefaultButton = CreateDefaultButton()
			Buttons.Add(fDefaultButton)
			AddHandler Buttons.CollectionChanged, Sub() OnPropertiesChanged()
		End Sub
		Protected Overridable Function CreateDefaultButton() As EditorButton
			Return New EditorButton()
		End Function

		' A designer lists every button itself between BeginInit and EndInit, so the default one gives way.
		Public Overrides Sub BeginInit()
			If Buttons.Count = 1 AndAlso Buttons(0) Is fDefaultButton Then Buttons.Clear() Else fDefaultButton = Nothing
			MyBase.BeginInit()
		End Sub
		Public Overrides Sub EndInit()
			If Buttons.Count = 0 AndAlso fDefaultButton IsNot Nothing Then Buttons.Add(fDefaultButton)
			fDefaultButton = Nothing
			MyBase.EndInit()
		End Sub

		Public ReadOnly Property Buttons As New EditorButtonCollection
		Public Property TextEditStyle As TextEditStyles
			Get
				Return fTextEditStyle
			End Get
			Set(value As TextEditStyles)
				fTextEditStyle = value
				OnPropertiesChanged()
			End Set
		End Property
		Public Property ActionButtonIndex As Integer
		Public Property ButtonsStyle As BorderStyles

		Public Event ButtonClick As ButtonPressedEventHandler
		Public Event ButtonPressed As ButtonPressedEventHandler
		Friend Sub RaiseButtonClick(sender As Object, e As ButtonPressedEventArgs)
			RaiseEvent ButtonClick(sender, e)
		End Sub
		Friend Sub RaiseButtonPressed(sender As Object, e As ButtonPressedEventArgs)
			RaiseEvent ButtonPressed(sender, e)
		End Sub

		Public Function GetButtonsWidth() As Integer
			Return Buttons.Where(Function(b) b.Visible).Sum(Function(b) If(b.Width > 0, b.Width, 20))
		End Function

		Public Overrides Function CreateEditor() As BaseEdit
			Return Bind(New ButtonEdit())
		End Function
		Public Overrides Sub Assign(item As RepositoryItem)
			MyBase.Assign(item)
			Dim b = TryCast(item, RepositoryItemButtonEdit)
			If b Is Nothing Then Return
			fTextEditStyle = b.TextEditStyle
			Buttons.Assign(b.Buttons)
		End Sub
	End Class

	Public Class RepositoryItemPopupBase
		Inherits RepositoryItemButtonEdit
		Protected Overrides Function CreateDefaultButton() As EditorButton
			Return New EditorButton(ButtonPredefines.Combo)
		End Function
		Public Property ShowDropDown As ShowDropDown
		Public Property PopupFormMinSize As Size
		Public Property PopupSizeable As Boolean = True
		Public Property ShowPopupCloseButton As Boolean = True
		Public Property CloseUpKey As KeyShortcut
		Public Event QueryPopUp As CancelEventHandler
		Public Event Popup As EventHandler
		Public Event BeforePopup As EventHandler
		Public Event Closed As ClosedEventHandler
		Friend Sub RaiseQueryPopUp(sender As Object, e As CancelEventArgs)
			RaiseEvent QueryPopUp(sender, e)
		End Sub
		''' <summary>
		''' Raises Popup right after BeforePopup, before any popup exists; in DevExpress Popup comes
		''' only once the popup window has been shown.
		''' </summary>
		Friend Sub RaiseBeforePopup(sender As Object, e As EventArgs)
			RaiseEvent BeforePopup(sender, e)
			RaiseEvent Popup(sender, e)
		End Sub
		Friend Sub RaiseClosed(sender As Object, e As ClosedEventArgs)
			RaiseEvent Closed(sender, e)
		End Sub
	End Class
End Namespace
