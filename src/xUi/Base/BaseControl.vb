Imports DevExpress.Data.Filtering
Imports Belnorex.xUtils

Namespace xUi

	''' <summary>Base of the program's user controls: a read-only switch, binding of editors to a record's
	''' fields and lookup filling from the control's session.</summary>
	Public Class BaseControl
		Inherits DevExpress.XtraEditors.XtraUserControl

		Private ReadOnly fBinder As New ControlBinder
		Private fReadOnly As Boolean
		Private fSession As Data.BelnorexSession

		''' <summary>Makes the bound editors read-only.</summary>
		Public Overridable Property IsReadOnly As Boolean
			Get
				Return fReadOnly
			End Get
			Set(value As Boolean)
				fReadOnly = value
				For Each c In fBinder.BoundControls
					ControlBinder.SetReadOnly(c, value)
				Next
			End Set
		End Property

		''' <summary>The session lookups are filled from: a subclass's own Session property if it has one
		''' (admin panels), else one created for this control.</summary>
		Public ReadOnly Property Session As Data.BelnorexSession
			Get
				Dim t = [GetType]()
				Do While t IsNot GetType(BaseControl)
					Dim own = t.GetProperty("Session", Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.DeclaredOnly)
					If own IsNot Nothing AndAlso GetType(Data.BelnorexSession).IsAssignableFrom(own.PropertyType) Then Return CType(own.GetValue(Me, Nothing), Data.BelnorexSession)
					t = t.BaseType
				Loop
				If fSession Is Nothing AndAlso Not DesignMode Then fSession = Data.DataModule.CreateSession()
				Return fSession
			End Get
		End Property

		''' <summary>Binds control's value (or propertyName, when given) to field of dataSource; bindType
		''' Lookup shows a record as text unless the control holds records.</summary>
		Public Function Bind(control As Control, dataSource As Object, field As Object, Optional bindType As BindType = BindType.Default, Optional propertyName As String = "") As Binding
			Dim path = ControlBinder.PathOf(field)
			Return fBinder.Bind(control, propertyName, Function() dataSource, path, bindType, fReadOnly, Nothing, ControlBinder.MemberTypeOf(dataSource?.GetType(), path))
		End Function

		''' <summary>Fills a lookup editor with the T records of Session (or the values of enum T).</summary>
		Public Sub SetupLookupEdit(Of T)(edit As Object, Optional criteria As CriteriaOperator = Nothing, Optional includeInactive As Boolean = False, Optional allowClear As Boolean = False)
			SetupLookupEdit(GetType(T), edit, criteria, includeInactive, allowClear)
		End Sub

		Public Sub SetupLookupEdit(type As Type, edit As Object, criteria As CriteriaOperator, Optional includeInactive As Boolean = False, Optional allowClear As Boolean = False, Optional sortDescending As Boolean = False)
			LookupSetup.Setup(Session, type, edit, criteria, includeInactive, allowClear, sortDescending)
		End Sub

		Protected Overrides Sub Dispose(disposing As Boolean)
			If disposing Then
				fBinder.UnbindAll()
				fSession?.Dispose()
			End If
			MyBase.Dispose(disposing)
		End Sub

	End Class

End Namespace
