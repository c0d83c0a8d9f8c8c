Imports System.Reflection
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports Belnorex.xUtils

Namespace xUi

	''' <summary>The value at a field path of an object, as a data source for a WinForms Binding (property
	''' Value, event ValueChanged). The object is read through a function, so a binding follows the
	''' form's current record. Bindings see Value under the field's own name (MemberName, with a
	''' MemberName &amp; "Changed" event), so Binding.BindingMemberInfo.BindingField names the field.</summary>
	Friend Class FieldValueSource
		Inherits ComponentModel.CustomTypeDescriptor
		Public Event ValueChanged As EventHandler

		Private ReadOnly fRoot As Func(Of Object)
		Private ReadOnly fPath As String
		Private ReadOnly fAsText As Boolean
		Private ReadOnly fAsKey As Func(Of Boolean)
		Private fHooked As XPBaseObject
		Private fDetached As Boolean
		Private fSetting As Boolean

		''' <summary>asKey (when given) tells, at each read, whether a record is read as its key.</summary>
		Public Sub New(root As Func(Of Object), path As String, asText As Boolean, Optional asKey As Func(Of Boolean) = Nothing)
			fRoot = root
			fPath = path
			fAsText = asText
			fAsKey = asKey
			Hook()
		End Sub

		Public ReadOnly Property Path As String
			Get
				Return fPath
			End Get
		End Property

		Public Property Value As Object
			Get
				Dim v = UiObjectHelper.GetPathValue(fRoot(), fPath)
				If v IsNot Nothing AndAlso fAsKey IsNot Nothing AndAlso fAsKey() Then Return UiObjectHelper.GetId(v)
				Return If(fAsText, UiObjectHelper.DisplayText(v), v)
			End Get
			Set(value As Object)
				If fAsText OrElse fDetached Then Return
				' The control is not told again of the value it gives (a rich editor's RTF comes back changed).
				fSetting = True
				Try
					SetPathValue(fRoot(), fPath, value)
				Finally
					fSetting = False
				End Try
			End Set
		End Property

		Public ReadOnly Property MemberName As String
			Get
				Return fPath.Split("."c).Last()
			End Get
		End Property

		Public Overrides Function GetProperties() As ComponentModel.PropertyDescriptorCollection
			Return New ComponentModel.PropertyDescriptorCollection({New ValueDescriptor(Me)})
		End Function

		Public Overrides Function GetProperties(attributes() As Attribute) As ComponentModel.PropertyDescriptorCollection
			Return GetProperties()
		End Function

		Public Overrides Function GetEvents() As ComponentModel.EventDescriptorCollection
			Return New ComponentModel.EventDescriptorCollection({New ChangedDescriptor(Me)})
		End Function

		Public Overrides Function GetEvents(attributes() As Attribute) As ComponentModel.EventDescriptorCollection
			Return GetEvents()
		End Function

		''' <summary>Value, named MemberName.</summary>
		Private Class ValueDescriptor
			Inherits ComponentModel.PropertyDescriptor
			Private ReadOnly fSource As FieldValueSource

			Public Sub New(source As FieldValueSource)
				MyBase.New(source.MemberName, Nothing)
				fSource = source
			End Sub

			Public Overrides ReadOnly Property ComponentType As Type = GetType(FieldValueSource)
			Public Overrides ReadOnly Property IsReadOnly As Boolean = False
			Public Overrides ReadOnly Property PropertyType As Type = GetType(Object)
			Public Overrides ReadOnly Property SupportsChangeEvents As Boolean = True

			Public Overrides Function GetValue(component As Object) As Object
				Return fSource.Value
			End Function

			Public Overrides Sub SetValue(component As Object, value As Object)
				fSource.Value = value
			End Sub

			Public Overrides Function CanResetValue(component As Object) As Boolean
				Return False
			End Function

			Public Overrides Sub ResetValue(component As Object)
			End Sub

			Public Overrides Function ShouldSerializeValue(component As Object) As Boolean
				Return False
			End Function

			Public Overrides Sub AddValueChanged(component As Object, handler As EventHandler)
				AddHandler fSource.ValueChanged, handler
			End Sub

			Public Overrides Sub RemoveValueChanged(component As Object, handler As EventHandler)
				RemoveHandler fSource.ValueChanged, handler
			End Sub
		End Class

		''' <summary>ValueChanged, named MemberName &amp; "Changed" (the event Mono's Binding listens to).</summary>
		Private Class ChangedDescriptor
			Inherits ComponentModel.EventDescriptor
			Private ReadOnly fSource As FieldValueSource

			Public Sub New(source As FieldValueSource)
				MyBase.New(source.MemberName & "Changed", Nothing)
				fSource = source
			End Sub

			Public Overrides ReadOnly Property ComponentType As Type = GetType(FieldValueSource)
			Public Overrides ReadOnly Property EventType As Type = GetType(EventHandler)
			Public Overrides ReadOnly Property IsMulticast As Boolean = True

			Public Overrides Sub AddEventHandler(component As Object, value As [Delegate])
				AddHandler fSource.ValueChanged, DirectCast(value, EventHandler)
			End Sub

			Public Overrides Sub RemoveEventHandler(component As Object, value As [Delegate])
				RemoveHandler fSource.ValueChanged, DirectCast(value, EventHandler)
			End Sub
		End Class

		''' <summary>Follows a new root object and tells the binding to read again.</summary>
		Public Sub Refresh()
			If fDetached Then Return
			Hook()
			RaiseEvent ValueChanged(Me, EventArgs.Empty)
		End Sub

		''' <summary>Unbound for good: a binding Mono keeps listening to the control writes nothing more.</summary>
		Public Sub Detach()
			fDetached = True
			Release()
		End Sub

		Public Sub Release()
			If fHooked IsNot Nothing Then RemoveHandler fHooked.Changed, AddressOf RootChanged
			fHooked = Nothing
		End Sub

		Private Sub Hook()
			Dim root = TryCast(fRoot(), XPBaseObject)
			If root Is fHooked Then Return
			Release()
			fHooked = root
			If root IsNot Nothing Then AddHandler root.Changed, AddressOf RootChanged
		End Sub

		Private Sub RootChanged(sender As Object, e As ObjectChangeEventArgs)
			If fSetting Then Return
			RaiseEvent ValueChanged(Me, EventArgs.Empty)
		End Sub

		''' <summary>Sets the last member of path on the object the path leads to, converting the value to
		''' the member's type ("" and DBNull become Nothing).</summary>
		Public Shared Sub SetPathValue(obj As Object, path As String, value As Object)
			Dim parts = path.Split("."c)
			For i = 0 To parts.Length - 2
				If obj Is Nothing Then Return
				obj = UiObjectHelper.GetPathValue(obj, parts(i))
			Next
			If obj Is Nothing Then Return
			Dim p = obj.GetType().GetProperty(parts.Last(), BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
			If p Is Nothing OrElse Not p.CanWrite Then Return
			Dim target = If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType)
			If value Is Nothing OrElse TypeOf value Is DBNull OrElse (TypeOf value Is String AndAlso CStr(value) = "" AndAlso target IsNot GetType(String)) Then
				value = If(p.PropertyType.IsValueType AndAlso Nullable.GetUnderlyingType(p.PropertyType) Is Nothing, Activator.CreateInstance(p.PropertyType), Nothing)
			ElseIf TypeOf value Is Integer AndAlso UiObjectHelper.IsRecord(target) AndAlso TypeOf obj Is XPBaseObject Then
				' A picker holding keys (e.g. the status tree) sets the record with that key.
				value = DirectCast(obj, XPBaseObject).Session.GetObjectByKey(target, value)
			ElseIf Not target.IsInstanceOfType(value) Then
				value = If(target.IsEnum, [Enum].ToObject(target, value), Convert.ChangeType(value, target))
			End If
			If Not Equals(p.GetValue(obj, Nothing), value) Then p.SetValue(obj, value, Nothing)
		End Sub
	End Class

	''' <summary>The bindings one form or control made with Bind: control property &lt;-&gt; field path of a
	''' record, with read-only state and lock registration.</summary>
	Friend Class ControlBinder
		Private ReadOnly fBindings As New List(Of KeyValuePair(Of Binding, FieldValueSource))

		''' <summary>Binds property (Nothing = the control's natural value property) of control to path of the
		''' object root() gives. bindType Lookup shows a record as its text unless the control holds records; a
		''' lookup editor listing keys (or bound as LookupKey) holds the record's key.</summary>
		Public Function Bind(control As Control, propertyName As String, root As Func(Of Object), path As String, bindType As BindType, readOnlyValue As Boolean, mask As Object, Optional memberType As Type = Nothing) As Binding
			If control Is Nothing OrElse String.IsNullOrEmpty(path) Then Return Nothing
			Dim prop = If(String.IsNullOrEmpty(propertyName), ValuePropertyOf(control, bindType, memberType), propertyName)
			Dim hasRecordProperty = HoldsRecords(control, prop, memberType)
			Dim asText = (prop = "Text" AndAlso Not TypeOf control Is DevExpress.XtraEditors.BaseEdit) OrElse
				(bindType = BindType.Lookup AndAlso Not hasRecordProperty AndAlso Not TypeOf control Is DevExpress.XtraEditors.LookUpEditBase AndAlso Not TypeOf control Is TreeListPopupEdit)
			' A property named by the caller is written back when the control tells of its changes (RtfText), not
			' when only the record sets it (a header title, a tool tip).
			Dim oneWay = readOnlyValue OrElse asText OrElse bindType = BindType.Read OrElse (Not String.IsNullOrEmpty(propertyName) AndAlso control.GetType().GetEvent(prop & "Changed") Is Nothing)
			Unbind(control, prop)
			Dim lookup = TryCast(control, DevExpress.XtraEditors.LookUpEditBase)
			Dim source As New FieldValueSource(root, path, asText, If(lookup Is Nothing OrElse Not UiObjectHelper.IsRecord(memberType), Nothing,
				Function() bindType = BindType.LookupKey OrElse Not {"", "This"}.Contains(lookup.Properties.ValueMember)))
			Dim b As New Binding(prop, source, source.MemberName, True, If(oneWay, DataSourceUpdateMode.Never, DataSourceUpdateMode.OnPropertyChanged))
			control.DataBindings.Add(b)
			fBindings.Add(New KeyValuePair(Of Binding, FieldValueSource)(b, source))
			If mask IsNot Nothing Then ApplyMask(control, mask)
			If readOnlyValue Then SetReadOnly(control, True)
			Return b
		End Function

		Public Sub Unbind(control As Control, prop As String)
			For Each kv In fBindings.Where(Function(x) x.Key.Control Is control AndAlso x.Key.PropertyName = prop).ToList()
				kv.Value.Detach()
				fBindings.Remove(kv)
			Next
			' A binding another binder made (e.g. an earlier Bind on the same control) is replaced too.
			For Each b In control.DataBindings.Cast(Of Binding).Where(Function(x) x.PropertyName = prop).ToList()
				TryCast(b.DataSource, FieldValueSource)?.Detach()
				control.DataBindings.Remove(b)
			Next
		End Sub

		Public Sub UnbindAll()
			For Each kv In fBindings
				kv.Key.Control?.DataBindings.Remove(kv.Key)
				kv.Value.Detach()
			Next
			fBindings.Clear()
		End Sub

		''' <summary>Reads every bound value again (after the record changed).</summary>
		Public Sub RefreshAll()
			For Each kv In fBindings.ToList()
				kv.Value.Refresh()
			Next
		End Sub

		''' <summary>Pushes the values still held in editors into the record.</summary>
		Public Sub PostAll()
			For Each kv In fBindings.ToList()
				Dim edit = TryCast(kv.Key.Control, DevExpress.XtraEditors.BaseEdit)
				If edit IsNot Nothing Then edit.DoValidate()
				If kv.Key.DataSourceUpdateMode <> DataSourceUpdateMode.Never Then kv.Key.WriteValue()
			Next
		End Sub

		Public ReadOnly Property BoundControls As IEnumerable(Of Control)
			Get
				Return fBindings.Select(Function(kv) kv.Key.Control).Distinct()
			End Get
		End Property

		''' <summary>EditValue for editors and controls that have one, a record-typed property for a record
		''' view control bound as Lookup, else Text.</summary>
		Private Shared Function ValuePropertyOf(control As Control, bindType As BindType, memberType As Type) As String
			If TypeOf control Is DevExpress.XtraEditors.BaseEdit OrElse control.GetType().GetProperty("EditValue") IsNot Nothing Then Return "EditValue"
			If bindType = BindType.Lookup AndAlso memberType IsNot Nothing AndAlso UiObjectHelper.IsRecord(memberType) Then
				Dim p = control.GetType().GetProperties().FirstOrDefault(Function(x) x.CanWrite AndAlso x.PropertyType IsNot GetType(Object) AndAlso x.PropertyType.IsAssignableFrom(memberType))
				If p IsNot Nothing Then Return p.Name
			End If
			Return "Text"
		End Function

		Private Shared Function HoldsRecords(control As Control, prop As String, memberType As Type) As Boolean
			Dim p = control.GetType().GetProperty(prop)
			Return p IsNot Nothing AndAlso memberType IsNot Nothing AndAlso p.PropertyType IsNot GetType(Object) AndAlso p.PropertyType.IsAssignableFrom(memberType)
		End Function

		Private Shared Sub ApplyMask(control As Control, mask As Object)
			Dim edit = TryCast(control, DevExpress.XtraEditors.TextEdit)
			Dim m = TryCast(mask, DevExpress.XtraEditors.Mask.MaskProperties)
			If edit Is Nothing OrElse m Is Nothing Then Return
			edit.Properties.Mask.MaskType = m.MaskType
			edit.Properties.Mask.EditMask = m.EditMask
			edit.Properties.Mask.UseMaskAsDisplayFormat = m.UseMaskAsDisplayFormat
		End Sub

		''' <summary>Makes an editor, grid or own control read-only (other controls are disabled).</summary>
		Public Shared Sub SetReadOnly(control As Control, value As Boolean)
			Dim edit = TryCast(control, DevExpress.XtraEditors.BaseEdit)
			If edit IsNot Nothing Then
				edit.Properties.ReadOnly = value
				Return
			End If
			Dim grid = TryCast(control, DevExpress.XtraGrid.GridControl)
			If grid IsNot Nothing Then
				Dim view = TryCast(grid.MainView, DevExpress.XtraGrid.Views.Grid.GridView)
				If view IsNot Nothing Then view.OptionsBehavior.Editable = Not value
				Return
			End If
			Dim p = control.GetType().GetProperty("IsReadOnly", GetType(Boolean))
			If p IsNot Nothing AndAlso p.CanWrite Then
				p.SetValue(control, value, Nothing)
			Else
				control.Enabled = Not value
			End If
		End Sub

		Public Shared Function IsReadOnly(control As Control) As Boolean
			Dim edit = TryCast(control, DevExpress.XtraEditors.BaseEdit)
			If edit IsNot Nothing Then Return edit.Properties.ReadOnly
			Dim p = control.GetType().GetProperty("IsReadOnly", GetType(Boolean))
			If p IsNot Nothing Then Return CBool(p.GetValue(control, Nothing))
			Return Not control.Enabled
		End Function

		''' <summary>The path of a field given as an OperandProperty (Fields path) or a string.</summary>
		Public Shared Function PathOf(field As Object) As String
			If TypeOf field Is OperandProperty Then Return CType(field, OperandProperty).PropertyName
			Return TryCast(field, String)
		End Function

		''' <summary>The declared type of the member at path, starting from type (Nothing if unknown).</summary>
		Public Shared Function MemberTypeOf(type As Type, path As String) As Type
			If type Is Nothing OrElse String.IsNullOrEmpty(path) Then Return Nothing
			For Each part In path.Split("."c)
				Dim p = type.GetProperty(part, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
				If p Is Nothing Then Return Nothing
				type = p.PropertyType
			Next
			Return type
		End Function
	End Class

End Namespace
