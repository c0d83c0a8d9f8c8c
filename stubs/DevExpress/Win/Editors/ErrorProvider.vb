' Stand-in for DevExpress.XtraEditors.DXErrorProvider (not served here): shows the errors a bound object reports
' (IDXDataErrorInfo) beside the editors bound to it, through a WinForms ErrorProvider.
Imports System.ComponentModel

Namespace DevExpress.XtraEditors.DXErrorProvider
	Public Enum ErrorType
		None
		[Default]
		Information
		Warning
		Critical
		User1
		User2
		User3
		User4
		User5
		User6
		User7
		User8
		User9
	End Enum

	Public Class ErrorInfo
		Public Property ErrorText As String = ""
		Public Property ErrorType As ErrorType
	End Class

	Public Interface IDXDataErrorInfo
		Sub GetPropertyError(propertyName As String, info As ErrorInfo)
		Sub GetError(info As ErrorInfo)
	End Interface

	Public Class DXErrorProvider
		Inherits Component
		Implements ISupportInitialize
		Private ReadOnly fProvider As New ErrorProvider With {.BlinkStyle = ErrorBlinkStyle.NeverBlink}
		Private fDataSource As Object

		Public Sub New()
		End Sub
		Public Sub New(container As IContainer)
			container?.Add(Me)
		End Sub
		Public Property ContainerControl As Control
		Public Property DataMember As String = ""
		Public Property DataSource As Object
			Get
				Return fDataSource
			End Get
			Set(value As Object)
				fDataSource = value
				UpdateBinding()
			End Set
		End Property

		Public Sub SetError(control As Control, errorText As String)
			fProvider.SetError(control, If(errorText, ""))
		End Sub
		Public Sub SetError(control As Control, errorText As String, errorType As ErrorType)
			' The error type is ignored in this stub, so each error shows the plain WinForms error
			' icon, while DevExpress picks an icon that matches the type, such as a warning or
			' information sign.
			SetError(control, errorText)
		End Sub
		Public Function GetError(control As Control) As String
			Return fProvider.GetError(control)
		End Function
		Public Sub ClearErrors()
			fProvider.Clear()
		End Sub
		Public ReadOnly Property HasErrors As Boolean
			Get
				Return BoundControls(ContainerControl).Any(Function(c) fProvider.GetError(c) <> "")
			End Get
		End Property

		' Asks the bound objects again for their errors and shows them beside their editors.
		Public Sub UpdateBinding()
			fProvider.Clear()
			If ContainerControl Is Nothing Then Return
			For Each c In BoundControls(ContainerControl)
				For Each b As Binding In c.DataBindings
					Dim obj = CurrentOf(b)
					Dim info = TryCast(obj, IDXDataErrorInfo)
					If info Is Nothing Then Continue For
					If fDataSource IsNot Nothing AndAlso Not Object.ReferenceEquals(obj, fDataSource) AndAlso Not Object.ReferenceEquals(b.DataSource, fDataSource) Then Continue For
					Dim e As New ErrorInfo
					info.GetPropertyError(b.BindingMemberInfo.BindingField, e)
					If e.ErrorType <> ErrorType.None AndAlso e.ErrorText <> "" Then fProvider.SetError(c, e.ErrorText)
				Next
			Next
		End Sub

		Private Shared Function CurrentOf(b As Binding) As Object
			Try
				Return If(b.BindingManagerBase IsNot Nothing AndAlso b.BindingManagerBase.Count > 0, b.BindingManagerBase.Current, b.DataSource)
			Catch ex As Exception
				Return b.DataSource
			End Try
		End Function

		Private Shared Iterator Function BoundControls(root As Control) As IEnumerable(Of Control)
			If root Is Nothing Then Return
			For Each c As Control In root.Controls
				If c.DataBindings.Count > 0 Then Yield c
				For Each d In BoundControls(c)
					Yield d
				Next
			Next
		End Function

		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub
	End Class
End Namespace
