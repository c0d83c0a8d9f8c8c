Imports System.ComponentModel
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace xUi

	''' <summary>Lookup editor of the forms; a Clear or Delete button empties the value.</summary>
	Public Class BelnorexLookupEdit
		Inherits LookUpEdit

		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemBelnorexLookupEdit()
		End Function

		<DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
		Public Shadows ReadOnly Property Properties As RepositoryItemBelnorexLookupEdit
			Get
				Return DirectCast(MyBase.Properties, RepositoryItemBelnorexLookupEdit)
			End Get
		End Property

		Protected Overrides Sub OnButtonClick(e As ButtonPressedEventArgs)
			MyBase.OnButtonClick(e)
			If Not Properties.ReadOnly AndAlso (e.Button.Kind = ButtonPredefines.Clear OrElse e.Button.Kind = ButtonPredefines.Delete) Then EditValue = Nothing
		End Sub
	End Class

	''' <summary>Settings of BelnorexLookupEdit, also the in-grid lookup editor.</summary>
	Public Class RepositoryItemBelnorexLookupEdit
		Inherits RepositoryItemLookUpEdit

		Public Overrides Function CreateEditor() As BaseEdit
			Return Bind(New BelnorexLookupEdit())
		End Function
	End Class

	''' <summary>Button editor of the forms (e.g. frmDealer P2P terms).</summary>
	Public Class BelnorexButtonEdit
		Inherits ButtonEdit

		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemBelnorexButtonEdit()
		End Function

		<DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
		Public Shadows ReadOnly Property Properties As RepositoryItemBelnorexButtonEdit
			Get
				Return DirectCast(MyBase.Properties, RepositoryItemBelnorexButtonEdit)
			End Get
		End Property

		''' <summary>Asks the settings' CustomButtonState handlers which left buttons are on for the value.</summary>
		Private Sub BelnorexButtonEdit_EditValueChanged(sender As Object, e As EventArgs) Handles Me.EditValueChanged
			Properties.UpdateButtonStates(Me, EditValue)
		End Sub
	End Class

	''' <summary>
	''' In-grid button editor whose left buttons show an on/off state per row: CustomButtonState
	''' handlers set each left button's State for the row's value.
	''' </summary>
	Public Class RepositoryItemBelnorexButtonEdit
		Inherits RepositoryItemButtonEdit

		Public Event CustomButtonState(sender As Object, e As CustomButtonStateEventArgs)

		Public Overrides Function CreateEditor() As BaseEdit
			Return Bind(New BelnorexButtonEdit())
		End Function

		''' <summary>Raises CustomButtonState and applies the states (an "off" button is shown disabled).</summary>
		Public Function UpdateButtonStates(sender As Object, value As Object) As CustomButtonStateEventArgs
			Dim e As New CustomButtonStateEventArgs(value, Buttons.Cast(Of EditorButton).Where(Function(b) b.IsLeft).Select(Function(b) New CustomButtonStateEventArgs.ButtonState(b)).ToList)
			RaiseEvent CustomButtonState(sender, e)
			For Each s In e.LeftButtons
				s.Button.Enabled = s.State
			Next
			Return e
		End Function
	End Class

	''' <summary>
	''' Editor picking a record of one type through a search dialog (the Repository/ellipsis button)
	''' in the session of Properties.Session; EditValue is the record.
	''' </summary>
	Public MustInherit Class BelnorexRecordPickEdit
		Inherits ButtonEdit

		Protected Overrides Sub OnButtonClick(e As ButtonPressedEventArgs)
			MyBase.OnButtonClick(e)
			If Properties.ReadOnly Then Return
			Select Case e.Button.Kind
				Case ButtonPredefines.Clear, ButtonPredefines.Delete
					EditValue = Nothing
				Case Else
					Dim picked = PickRecord(TryCast(Properties, IRecordPickSettings)?.Session, Text)
					If picked IsNot Nothing Then EditValue = picked
			End Select
		End Sub

		Protected MustOverride Function PickRecord(session As Session, text As String) As Object

		Private Sub RecordPickEdit_CustomDisplayText(sender As Object, e As CustomDisplayTextEventArgs) Handles Me.CustomDisplayText
			e.DisplayText = RecordText(e.Value, e.DisplayText)
		End Sub

		Protected Overridable Function RecordText(value As Object, text As String) As String
			If value IsNot Nothing AndAlso IsRecord(value.GetType) Then Return DisplayText(value)
			Return text
		End Function
	End Class

	Public Interface IRecordPickSettings
		Property Session As Session
	End Interface

	''' <summary>Settings with the session the picked records come from.</summary>
	Public Class RepositoryItemRecordPickEdit
		Inherits RepositoryItemButtonEdit
		Implements IRecordPickSettings
		<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
		Public Property Session As Session Implements IRecordPickSettings.Session
	End Class

	''' <summary>Part picker (AdminBmsSettings).</summary>
	Public Class PartEdit
		Inherits BelnorexRecordPickEdit
		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemRecordPickEdit()
		End Function
		<DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
		Public Shadows ReadOnly Property Properties As RepositoryItemRecordPickEdit
			Get
				Return DirectCast(MyBase.Properties, RepositoryItemRecordPickEdit)
			End Get
		End Property
		Protected Overrides Function PickRecord(session As Session, text As String) As Object
			Dim part As Data.Objects.Part = Nothing
			Return If(frmSelectPart.Search(session, part, ""), part, Nothing)
		End Function
	End Class

	''' <summary>Call-plan product picker (frmCallplan).</summary>
	Public Class CallplanProductEdit
		Inherits BelnorexRecordPickEdit
		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemRecordPickEdit()
		End Function
		<DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
		Public Shadows ReadOnly Property Properties As RepositoryItemRecordPickEdit
			Get
				Return DirectCast(MyBase.Properties, RepositoryItemRecordPickEdit)
			End Get
		End Property
		Protected Overrides Function PickRecord(session As Session, text As String) As Object
			Dim product As Data.Objects.CallPlanProduct = Nothing
			Return If(frmSelectCallplan.Search(session, product, ""), product, Nothing)
		End Function
	End Class

	''' <summary>
	''' Shows the client's link to its PRITETRO record (EditValue = the client); the button finds and
	''' links the record through frmPRITETROFind.
	''' </summary>
	Public Class PRITETROLinkEdit
		Inherits BelnorexRecordPickEdit
		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemRecordPickEdit() With {.TextEditStyle = TextEditStyles.DisableTextEditor}
		End Function
		<DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
		Public Shadows ReadOnly Property Properties As RepositoryItemRecordPickEdit
			Get
				Return DirectCast(MyBase.Properties, RepositoryItemRecordPickEdit)
			End Get
		End Property
		Protected Overrides Function PickRecord(session As Session, text As String) As Object
			If EditValue Is Nothing Then Return Nothing
			Using f As New frmPRITETROFind(Program.PritetroServer, EditValue)
				f.ShowDialog(FindForm())
			End Using
			Return EditValue
		End Function
		Protected Overrides Function RecordText(value As Object, text As String) As String
			If value Is Nothing Then Return text
			Dim link = GetPathValue(value, "PRITETROClientLink")
			Return If(link Is Nothing OrElse CStr(link) = "", "(not linked)", CStr(link))
		End Function
	End Class

End Namespace

''' <summary>CustomButtonState arguments: the row value and the state of each left button.</summary>
Public Class CustomButtonStateEventArgs
	Inherits EventArgs

	Public Class ButtonState
		Public Sub New(button As EditorButton)
			Me.Button = button
			State = True
		End Sub
		Public ReadOnly Property Button As EditorButton
		Public Property State As Boolean
	End Class

	Public Sub New(editValue As Object, leftButtons As List(Of ButtonState))
		Me.EditValue = editValue
		Me.LeftButtons = leftButtons
	End Sub
	Public ReadOnly Property EditValue As Object
	Public ReadOnly Property LeftButtons As List(Of ButtonState)
End Class
