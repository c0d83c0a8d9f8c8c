Imports DevExpress.Xpo
Imports DevExpress.Xpo.Metadata
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors.DXErrorProvider

Namespace Data.Objects
	''' <summary>
	''' NonPersistent here means the class has no table of its own. Each persistent subclass stores
	''' these members as columns in its own table.
	''' </summary>
	<NonPersistent>
	Public MustInherit Class BaseObject
		Inherits XPCustomObject
		''' <summary>
		''' The members changed since load or since the last save, in order of first change, with
		''' each member at most once. TrackChange fills it and OnSaved empties it.
		''' </summary>
		Private ReadOnly fChangedMembers As New List(Of XPMemberInfo)

		Public Sub New(session As Session)
			MyBase.New(session)
			' Hooked on each instance, so every SetPropertyValue call that changes a value reaches
			' TrackChange.
			AddHandler Changed, AddressOf TrackChange
		End Sub

		''' <summary>The text a user reads for the record (its title, name...), wherever it is shown as text.</summary>
		Public Overrides Function ToString() As String
			Return xUi.UiObjectHelper.DisplayText(Me)
		End Function

		''' <summary>
		''' AfterConstruction runs for objects created in code, not for objects loaded from the
		''' store. A loaded record therefore keeps its stored GUID.
		''' </summary>
		Public Overrides Sub AfterConstruction()
			MyBase.AfterConstruction()
			GUID = Guid.NewGuid()
		End Sub

		Private fID As Integer
		''' <summary>
		''' Key(True) lets the store generate the ID. Until the first commit the ID stays 0, which
		''' is what IsNew relies on.
		''' </summary>
		<Key(True)>
		Public Property ID As Integer
			Get
				Return fID
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(ID), fID, value)
			End Set
		End Property
		Private fGUID As Guid
		Public Property GUID As Guid
			Get
				Return fGUID
			End Get
			Set(value As Guid)
				SetPropertyValue(NameOf(GUID), fGUID, value)
			End Set
		End Property
		Private fCreatedOn As DateTime
		Public Property CreatedOn As DateTime
			Get
				Return fCreatedOn
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(CreatedOn), fCreatedOn, value)
			End Set
		End Property
		Private fCreatedBy As User
		Public Property CreatedBy As User
			Get
				Return fCreatedBy
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(CreatedBy), fCreatedBy, value)
			End Set
		End Property
		Private fLastModifiedOn As DateTime
		Public Property LastModifiedOn As DateTime
			Get
				Return fLastModifiedOn
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(LastModifiedOn), fLastModifiedOn, value)
			End Set
		End Property
		Private fLastModifiedBy As User
		Public Property LastModifiedBy As User
			Get
				Return fLastModifiedBy
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(LastModifiedBy), fLastModifiedBy, value)
			End Set
		End Property
		Private fLockedBy As User
		Public Property LockedBy As User
			Get
				Return fLockedBy
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(LockedBy), fLockedBy, value)
			End Set
		End Property
		Private fLockedOn As DateTime
		Public Property LockedOn As DateTime
			Get
				Return fLockedOn
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(LockedOn), fLockedOn, value)
			End Set
		End Property
		Private fIsRecordArchived As Boolean
		Public Property IsRecordArchived As Boolean
			Get
				Return fIsRecordArchived
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsRecordArchived), fIsRecordArchived, value)
			End Set
		End Property

		<NonPersistent>
		Public ReadOnly Property CreatedByFullname As String
			Get
				Return CreatedBy?.Fullname
			End Get
		End Property

		<NonPersistent>
		Public ReadOnly Property IsNew As Boolean
			Get
				' Example: an object created but not yet committed has ID 0, so IsNew is True.
				' After commit the generated ID is positive, so IsNew is False.
				Return ID <= 0
			End Get
		End Property

		<NonPersistent>
		Public ReadOnly Property IsModified As Boolean
			Get
				' A new object counts as modified even when no member change has been tracked.
				Return IsNew OrElse fChangedMembers.Count > 0
			End Get
		End Property

		''' <summary>Members changed since the object was loaded or last saved.</summary>
		<NonPersistent>
		Public ReadOnly Property ChangedMembers As List(Of XPMemberInfo)
			Get
				Return fChangedMembers
			End Get
		End Property

		<NonPersistent>
		Public ReadOnly Property ISession As IBelnorexSession
			Get
				' Returns Nothing when the session does not implement IBelnorexSession.
				' CurrentUserId then falls back to DataModule.
				Return TryCast(Session, IBelnorexSession)
			End Get
		End Property

		Private Sub TrackChange(sender As Object, e As ObjectChangeEventArgs)
			' Ignores assignments made while the object loads from the store, and ignores changes
			' raised without a property name. Loading therefore never marks a record modified.
			If IsLoading OrElse String.IsNullOrEmpty(e.PropertyName) Then Return
			Dim member = ClassInfo.GetMember(e.PropertyName)
			' GetMember returns Nothing for a name with no member info, and such names are
			' skipped.
			If member IsNot Nothing AndAlso Not fChangedMembers.Contains(member) Then fChangedMembers.Add(member)
		End Sub

		''' <summary>The id of the user the object's session works for.</summary>
		Protected Function CurrentUserId() As Integer
			Dim s = ISession
			' Example: a session whose UserId is 12 gives 12. A plain Session gives the value of
			' DataModule.GetCurrentUserId().
			Return If(s IsNot Nothing, s.UserId, DataModule.GetCurrentUserId())
		End Function

		Protected Overrides Sub OnSaving()
			MyBase.OnSaving()
			' A deleted object is saved without the created or modified stamps.
			If IsDeleted Then Return
			' A non-positive user id leaves user as Nothing. In that case LastModifiedBy is
			' cleared and a new record's CreatedBy stays unset.
			Dim user = If(CurrentUserId() > 0, Session.GetObjectByKey(Of User)(CurrentUserId()), Nothing)
			' Only the first save of a new object stamps creation, and a CreatedOn or CreatedBy
			' set before saving is kept. DateTime.MinValue stands for unset.
			If IsNew AndAlso CreatedOn = DateTime.MinValue Then
				CreatedOn = DateTime.Now
				If CreatedBy Is Nothing Then CreatedBy = user
			End If
			' Stamped on every save that is not a deletion. These assignments go through
			' SetPropertyValue, so they add entries to ChangedMembers that OnSaved then clears.
			LastModifiedOn = DateTime.Now
			LastModifiedBy = user
		End Sub

		Protected Overrides Sub OnSaved()
			MyBase.OnSaved()
			' Runs after the save, so IsModified becomes False for a saved record whose ID is now
			' positive.
			fChangedMembers.Clear()
		End Sub

		''' <summary>Saves the object and commits the session's changes at once (callers read the new ID or
		''' reload lists from the store next); with commit set, an object with errors is refused.</summary>
		Public Overloads Sub Save(commit As Boolean, unused1 As Boolean, unused2 As Boolean)
			' The check runs before Save, so a refused object is neither saved nor committed.
			' Without commit set the check is skipped. CommitChanges then writes every pending
			' change in the session, not just this object.
			If commit AndAlso HasErrors Then Throw New InvalidOperationException(GetErrorText())
			Save()
			Session.CommitChanges()
		End Sub

		''' <summary>Deletes the object; with save set, the session's changes (the deletion included) are committed at once.</summary>
		Public Overloads Sub Delete(save As Boolean, Optional unused As Boolean = False)
			' Delete only marks the object. The row is removed when the session commits, either
			' here or later.
			Delete()
			If save Then Session.CommitChanges()
		End Sub

		''' <summary>Copies a record lock (as granted by the server) onto the object.</summary>
		Public Sub SetLock(userId As Integer?, lockedOn As DateTime?)
			' A Nothing or non-positive user id clears LockedBy. For example, SetLock(Nothing,
			' Nothing) leaves LockedBy as Nothing and LockedOn as DateTime.MinValue, the same
			' state ReleaseLock sets.
			LockedBy = If(userId.GetValueOrDefault() > 0, Session.GetObjectByKey(Of User)(userId.Value), Nothing)
			Me.LockedOn = lockedOn.GetValueOrDefault()
		End Sub

		Public Sub ReleaseLock()
			LockedBy = Nothing
			LockedOn = DateTime.MinValue
		End Sub

		''' <summary>Validation text of the object, empty when valid; classes add their rules.</summary>
		Protected Overridable Function GetErrorText() As String
			' An empty result means valid. Overrides return the text of the rules that fail.
			Return String.Empty
		End Function

		<NonPersistent>
		Public ReadOnly Property HasErrors As Boolean
			Get
				' Calls GetErrorText on every read, so the result follows the current values
				' without any caching.
				Return Not String.IsNullOrEmpty(GetErrorText())
			End Get
		End Property

		''' <summary>
		''' Fills an editor ErrorInfo. Empty text gives ErrorType.None; any other text gives
		''' ErrorType.Critical with that text.
		''' </summary>
		Public Sub GetError(info As ErrorInfo)
			Dim text = GetErrorText()
			info.ErrorText = text
			info.ErrorType = If(String.IsNullOrEmpty(text), ErrorType.None, ErrorType.Critical)
		End Sub

		''' <summary>
		''' Each property returns an OperandProperty whose name GetNestedName prefixes with the path
		''' used to reach this class. User references return User.FieldsClass so the path can
		''' continue: Fields.CreatedBy.&lt;member&gt; names "CreatedBy.&lt;member&gt;".
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits PersistentBase.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property ID As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ID)))
				End Get
			End Property
			Public ReadOnly Property GUID As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(GUID)))
				End Get
			End Property
			Public ReadOnly Property CreatedOn As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(CreatedOn)))
				End Get
			End Property
			Public ReadOnly Property CreatedBy As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(CreatedBy)))
				End Get
			End Property
			Public ReadOnly Property CreatedByFullname As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(CreatedByFullname)))
				End Get
			End Property
			Public ReadOnly Property LastModifiedOn As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(LastModifiedOn)))
				End Get
			End Property
			Public ReadOnly Property LastModifiedBy As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(LastModifiedBy)))
				End Get
			End Property
			Public ReadOnly Property LockedBy As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(LockedBy)))
				End Get
			End Property
			Public ReadOnly Property LockedOn As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(LockedOn)))
				End Get
			End Property
		End Class
		Private Shared _fields As FieldsClass
		''' <summary>
		''' Shadows the inherited Fields, so each subclass's Fields returns its own FieldsClass. It
		''' is created on first read and reused.
		''' </summary>
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
