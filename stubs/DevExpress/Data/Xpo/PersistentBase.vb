' Stand-in for DevExpress XPO persistent bases (not served here): PersistentBase, XPBaseObject,
' XPCustomObject, XPLiteObject, XPObject and the Fields-class root PersistentBase.FieldsClass.
Imports System.ComponentModel
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo.Metadata

Namespace DevExpress.Xpo
	''' <summary>
	''' Persistent object bases: each object registers itself as new with its session unless the
	''' session is creating it for a load, and keeps the first old value of each changed member in
	''' Originals for the session's update and rollback. Every field setter goes through AfterSet,
	''' which syncs association collections and raises Changed and PropertyChanged only outside
	''' loading. The edit subclass copies the writable members on BeginEdit so that CancelEdit can
	''' restore them.
	''' </summary>
	<TypeDescriptionProvider(GetType(PersistentTypeDescriptionProvider))>
	Public MustInherit Class PersistentBase
		Implements INotifyPropertyChanged

		Private ReadOnly fSession As Session
		Friend LoadingCount As Integer
		Friend IsNewObj As Boolean
		Friend Deleted As Boolean
		''' <summary>Members changed since the last save, with their values before the first change.</summary>
		Friend ReadOnly Originals As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
		Friend ReadOnly Collections As New Dictionary(Of String, XPBaseCollection)(StringComparer.OrdinalIgnoreCase)
		Private ReadOnly fValues As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
		Private fClassInfo As XPClassInfo

		Public Event Changed As ObjectChangeEventHandler
		''' <summary>Raised when the object is deleted, so collections holding it let it go.</summary>
		Friend Event DeletedInSession As EventHandler
		Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

		Protected Sub New(session As Session)
			fSession = If(session, XpoDefault.Session)
			If fSession Is Nothing Then Throw New ArgumentNullException(NameOf(session))
			If fSession.CreatingForLoad Then
				LoadingCount = 1
			Else
				fSession.RegisterNew(Me)
				AfterConstruction()
			End If
		End Sub

		Public Overridable Sub AfterConstruction()
		End Sub

		Public ReadOnly Property Session As Session
			Get
				Return fSession
			End Get
		End Property

		Public ReadOnly Property This As Object
			Get
				Return Me
			End Get
		End Property

		Public ReadOnly Property ClassInfo As XPClassInfo
			Get
				If fClassInfo Is Nothing Then fClassInfo = XPClassInfo.Get(Me.GetType())
				Return fClassInfo
			End Get
		End Property

		Public ReadOnly Property IsLoading As Boolean
			Get
				Return LoadingCount > 0
			End Get
		End Property

		Public ReadOnly Property IsDeleted As Boolean
			Get
				Return Deleted
			End Get
		End Property

		Public Overridable Sub Save()
			fSession.Save(Me)
		End Sub

		Public Overridable Sub Delete()
			fSession.Delete(Me)
		End Sub

		Public Overridable Sub Reload()
			fSession.Reload(Me)
		End Sub

		Public Function GetMemberValue(propertyName As String) As Object
			Dim m = ClassInfo.FindMember(propertyName)
			If m IsNot Nothing Then Return m.GetValue(Me)
			Return GetPropertyValue(propertyName)
		End Function

		Public Sub SetMemberValue(propertyName As String, newValue As Object)
			Dim m = ClassInfo.FindMember(propertyName)
			If m IsNot Nothing AndAlso m.CanWrite Then m.SetValue(Me, newValue) Else SetPropertyValue(propertyName, newValue)
		End Sub

		''' <summary>A value kept by the object itself (properties without a field).</summary>
		Protected Function GetPropertyValue(propertyName As String) As Object
			Dim v As Object = Nothing
			fValues.TryGetValue(propertyName, v)
			Return v
		End Function

		Protected Function GetPropertyValue(Of T)(propertyName As String) As T
			Dim v = GetPropertyValue(propertyName)
			Return If(v Is Nothing, Nothing, CType(v, T))
		End Function

		Protected Function SetPropertyValue(propertyName As String, newValue As Object) As Boolean
			Dim old = GetPropertyValue(propertyName)
			fValues(propertyName) = newValue
			Return AfterSet(propertyName, old, newValue)
		End Function

		''' <summary>Sets a field; on a real change keeps associations in step and raises Changed.</summary>
		Protected Function SetPropertyValue(Of T)(propertyName As String, ByRef propertyValueHolder As T, newValue As T) As Boolean
			Dim old As Object = propertyValueHolder
			If Not IsLoading AndAlso Object.Equals(old, newValue) Then Return False
			propertyValueHolder = newValue
			Return AfterSet(propertyName, old, newValue)
		End Function

		Private Function AfterSet(propertyName As String, old As Object, newValue As Object) As Boolean
			If (TypeOf old Is PersistentBase OrElse TypeOf newValue Is PersistentBase) AndAlso old IsNot newValue Then fSession.SyncReference(Me, propertyName, TryCast(old, PersistentBase), TryCast(newValue, PersistentBase))
			If IsLoading OrElse Object.Equals(old, newValue) Then Return False
			OnChanged(propertyName, old, newValue)
			Return True
		End Function

		''' <summary>The association collection named by propertyName, created once per object.</summary>
		Protected Function GetCollection(Of T)(propertyName As String) As XPCollection(Of T)
			Dim c As XPBaseCollection = Nothing
			If Not Collections.TryGetValue(propertyName, c) Then
				c = New XPCollection(Of T)(fSession, Me, CollectionMember(propertyName))
				Collections(propertyName) = c
			End If
			Return CType(c, XPCollection(Of T))
		End Function

		Protected Function GetCollection(propertyName As String) As XPCollection
			Dim c As XPBaseCollection = Nothing
			If Not Collections.TryGetValue(propertyName, c) Then
				c = New XPCollection(fSession, Me, CollectionMember(propertyName))
				Collections(propertyName) = c
			End If
			Return CType(c, XPCollection)
		End Function

		Private Function CollectionMember(propertyName As String) As XPMemberInfo
			Dim m = ClassInfo.GetMember(propertyName)
			If m Is Nothing OrElse Not m.IsCollection Then Throw New InvalidOperationException(Me.GetType().Name & " has no collection member " & propertyName & ".")
			Return m
		End Function

		''' <summary>Records the change in the session, then raises Changed and PropertyChanged.</summary>
		Protected Overridable Sub OnChanged(propertyName As String, oldValue As Object, newValue As Object)
			If Not IsLoading Then fSession.MarkChanged(Me, propertyName, oldValue)
			RaiseChanged(propertyName, oldValue, newValue)
		End Sub

		Friend Sub RaiseChanged(propertyName As String, oldValue As Object, newValue As Object)
			RaiseEvent Changed(Me, New ObjectChangeEventArgs(fSession, Me, propertyName, oldValue, newValue))
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(If(propertyName, "")))
		End Sub

		Friend Sub RaiseDeleted()
			RaiseEvent DeletedInSession(Me, EventArgs.Empty)
		End Sub

		Friend Sub RaiseRefreshed()
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(""))
		End Sub

		Protected Overridable Sub OnSaving()
		End Sub
		Protected Overridable Sub OnSaved()
		End Sub
		Protected Overridable Sub OnDeleting()
		End Sub
		Protected Overridable Sub OnDeleted()
		End Sub
		Protected Overridable Sub OnLoaded()
		End Sub

		Friend Sub DoSaving()
			OnSaving()
		End Sub
		Friend Sub DoSaved()
			OnSaved()
		End Sub
		Friend Sub DoDeleting()
			OnDeleting()
		End Sub
		Friend Sub DoDeleted()
			OnDeleted()
		End Sub
		Friend Sub DoLoaded()
			OnLoaded()
		End Sub

		''' <summary>Root of the typed criteria paths (X.Fields.Y): an OperandProperty naming the path so far.</summary>
		Public Class FieldsClass
			Inherits OperandProperty
			Public Sub New()
				MyBase.New("")
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Protected Function GetNestedName(name As String) As String
				Return If(String.IsNullOrEmpty(PropertyName), name, PropertyName & "." & name)
			End Function
		End Class
	End Class

	''' <summary>Adds grid editing: IEditableObject (CancelEdit restores, EndEdit saves when AutoSaveOnEndEdit).</summary>
	Public MustInherit Class XPBaseObject
		Inherits PersistentBase
		Implements IEditableObject
		Private fEditValues As Dictionary(Of XPMemberInfo, Object)

		Public Shared Property AutoSaveOnEndEdit As Boolean = True

		Protected Sub New(session As Session)
			MyBase.New(session)
		End Sub

		Public Sub BeginEdit() Implements IEditableObject.BeginEdit
			If fEditValues Is Nothing Then fEditValues = ClassInfo.PersistentProperties.Where(Function(m) m.CanWrite).ToDictionary(Function(m) m, Function(m) m.GetValue(Me))
		End Sub

		Public Sub CancelEdit() Implements IEditableObject.CancelEdit
			If fEditValues Is Nothing Then Return
			For Each pair In fEditValues
				If Not Object.Equals(pair.Key.GetValue(Me), pair.Value) Then pair.Key.SetValue(Me, pair.Value)
			Next
			fEditValues = Nothing
		End Sub

		Public Sub EndEdit() Implements IEditableObject.EndEdit
			fEditValues = Nothing
			If AutoSaveOnEndEdit Then Save()
		End Sub
	End Class

	''' <summary>
	''' XPCustomObject and XPLiteObject behave the same here. Neither adds the deferred deletion or
	''' optimistic locking that DevExpress gives XPCustomObject and XPObject, so a deleted object of
	''' either class loses its row at commit.
	''' </summary>
	Public MustInherit Class XPCustomObject
		Inherits XPBaseObject
		Protected Sub New(session As Session)
			MyBase.New(session)
		End Sub
	End Class

	Public MustInherit Class XPLiteObject
		Inherits XPBaseObject
		Protected Sub New(session As Session)
			MyBase.New(session)
		End Sub
	End Class

	''' <summary>A persistent object with an autogenerated integer key Oid.</summary>
	Public MustInherit Class XPObject
		Inherits XPCustomObject
		Private fOid As Integer
		Protected Sub New(session As Session)
			MyBase.New(session)
		End Sub
		<Key(True), Persistent("OID")>
		Public Property Oid As Integer
			Get
				Return fOid
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(Oid), fOid, value)
			End Set
		End Property
	End Class
End Namespace
