Namespace xUtils

	''' <summary>Outcome of an action that may fail (e.g. RunFile): success, or an error message.</summary>
	Public Class xResult
		Public ReadOnly Property ErrorMessage As String
		Public ReadOnly Property Exception As Exception

		Public Sub New()
		End Sub

		Public Sub New(errorMessage As String)
			Me.ErrorMessage = errorMessage
		End Sub

		Public Sub New(ex As Exception)
			Me.New(ex.Message)
			Exception = ex
		End Sub

		Public ReadOnly Property Success As Boolean
			Get
				Return ErrorMessage Is Nothing
			End Get
		End Property

		''' <summary>Runs the handler when this result is a failure; returns the result for chaining.</summary>
		Public Function OnError(handler As Action(Of xResult)) As xResult
			If Not Success Then handler(Me)
			Return Me
		End Function

		''' <summary>Shows the error to the user when this result is a failure.</summary>
		Public Sub HandleError()
			If Not Success Then MessageBox.Show(ErrorMessage, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Sub
	End Class

	''' <summary>A value, or "no result" (New(): e.g. the user cancelled).</summary>
	Public Class xResult(Of T)
		Public ReadOnly Property HasValue As Boolean
		Public ReadOnly Property Value As T

		Public Sub New()
		End Sub

		Public Sub New(value As T)
			Me.Value = value
			HasValue = True
		End Sub

		Public Shared Widening Operator CType(value As T) As xResult(Of T)
			Return New xResult(Of T)(value)
		End Operator
	End Class

	''' <summary>How Bind / AddColumn attach a control or column to a field.</summary>
	Public Enum BindType
		[Default]
		Normal
		Auto
		None
		Text
		Read
		Write
		TwoWay
		Group
		Control
		Key
		Lookup
		LookupKey
		ObjectColumn
		ObjectProperty
		PersistentObject
	End Enum

	''' <summary>Shows the wait cursor until disposed (Using New WaitHelper).</summary>
	Public NotInheritable Class WaitHelper
		Implements IDisposable
		Private ReadOnly fPrevious As Cursor

		Public Sub New()
			fPrevious = Cursor.Current
			Cursor.Current = Cursors.WaitCursor
			Application.UseWaitCursor = True
		End Sub

		Public Sub Dispose() Implements IDisposable.Dispose
			Application.UseWaitCursor = False
			Cursor.Current = fPrevious
		End Sub
	End Class

End Namespace
