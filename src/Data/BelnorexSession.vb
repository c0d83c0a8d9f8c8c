Imports DevExpress.Xpo
Imports DevExpress.Xpo.DB
Imports DevExpress.Data.Filtering
Imports Belnorex.Data.Objects

Namespace Data
	''' <summary>What data objects and helpers use of the session they live in.</summary>
	Public Interface IBelnorexSession
		ReadOnly Property UserId As Integer
		Function GetUserInfo(Optional refresh As Boolean = False) As UserInfo
		Function GetCurrentUser() As User
		Function GetObjectByKey(Of T)(id As Object) As T
		Function GetCollection(Of T)(Optional criteria As CriteriaOperator = Nothing, Optional showInactive As Boolean = False, Optional sorting As SortProperty() = Nothing, Optional reserved1 As Boolean = False, Optional reserved2 As Boolean = False) As XPCollection(Of T)
	End Interface

	''' <summary>The unit of work of the program: an XPO UnitOfWork that knows the user it works for.</summary>
	Public Class BelnorexSession
		Inherits UnitOfWork
		Implements IBelnorexSession

		''' <summary>
		''' Caches the UserInfo of UserId after the first GetUserInfo call.
		''' </summary>
		Private fUserInfo As UserInfo

		Public Sub New(layer As IDataLayer)
			MyBase.New(layer)
		End Sub

		''' <summary>
		''' DataModule.CreateSession sets this to the logged-in user's id, or 0 when there is none.
		''' </summary>
		Public Property UserId As Integer Implements IBelnorexSession.UserId

		''' <summary>Set for a monitor's session: like a plain XPO session, each Save and Delete is written at once.</summary>
		Public Property WritesAtOnce As Boolean

		Public Overrides ReadOnly Property IsUnitOfWork As Boolean
			Get
				' When WritesAtOnce is True, the session reports itself as not a unit of work.
				Return Not WritesAtOnce
			End Get
		End Property

		Public ReadOnly Property This As UnitOfWork
			Get
				Return Me
			End Get
		End Property

		Public Function GetUserInfo(Optional refresh As Boolean = False) As UserInfo Implements IBelnorexSession.GetUserInfo
			' The UserInfo is loaded on the first call and reused until a caller passes refresh
			' True. Nested sessions reach this same cache through their parent.
			If fUserInfo Is Nothing OrElse refresh Then fUserInfo = UserInfo.Load(Me, UserId)
			Return fUserInfo
		End Function

		Public Function GetCurrentUser() As User Implements IBelnorexSession.GetCurrentUser
			' This is not cached: each call looks the user up again in this session.
			Return GetObjectByKey(Of User)(UserId)
		End Function

		''' <summary>
		''' The interface member is implemented privately and delegates to XPO's generic
		''' GetObjectByKey, so the public XPO overloads stay as they are.
		''' </summary>
		Private Function IGetObjectByKey(Of T)(id As Object) As T Implements IBelnorexSession.GetObjectByKey
			Return GetObjectByKey(Of T)(id)
		End Function

		''' <summary>The single row of system-wide settings, created when missing.</summary>
		Public Function GetSetting() As Objects.Setting
			' Nothing as criteria matches any Setting row, so the first one found is returned.
			Dim setting = FindObject(Of Objects.Setting)(Nothing)
			If setting Is Nothing Then
				setting = New Objects.Setting(Me)
				' In a unit of work, Save only marks the new row. It reaches the database with
				' CommitChanges, or at once when WritesAtOnce is set.
				setting.Save()
			End If
			Return setting
		End Function

		''' <summary>The object of T flagged IsDefault, if any.</summary>
		Public Function GetDefault(Of T)() As T
			' T must have an IsDefault property for this criteria to work. When several objects
			' are flagged, one of them is returned.
			Return FindObject(Of T)(New BinaryOperator("IsDefault", True))
		End Function

		Public Function GetCollection(Of T)(Optional criteria As CriteriaOperator = Nothing, Optional showInactive As Boolean = False, Optional sorting As SortProperty() = Nothing, Optional reserved1 As Boolean = False, Optional reserved2 As Boolean = False) As XPCollection(Of T) Implements IBelnorexSession.GetCollection
			' A sorting of Nothing becomes an empty array, so the collection is left unsorted.
			Return New XPCollection(Of T)(Me, WithActiveFilter(GetType(T), criteria, showInactive), If(sorting, New SortProperty() {}))
		End Function

		Public Function GetCollection(Of T)(criteria As CriteriaOperator, showInactive As Boolean, sorting As SortProperty) As XPCollection(Of T)
			' Wraps the single sort property into the array that the main overload takes.
			Return GetCollection(Of T)(criteria, showInactive, {sorting})
		End Function

		Public Function GetCollection(objectType As Type, criteria As CriteriaOperator, showInactive As Boolean, sorting As SortProperty(), reserved1 As Boolean, reserved2 As Boolean) As XPCollection
			Return New XPCollection(Me, objectType, WithActiveFilter(objectType, criteria, showInactive), If(sorting, New SortProperty() {}))
		End Function

		Public Function GetView(Of T)(Optional criteria As CriteriaOperator = Nothing, Optional showInactive As Boolean = False, Optional reserved1 As Boolean = False, Optional reserved2 As Boolean = False) As XPView
			Return GetView(GetType(T), criteria, showInactive, reserved1, reserved2)
		End Function

		Public Function GetView(objectType As Type, criteria As CriteriaOperator, showInactive As Boolean, reserved1 As Boolean, reserved2 As Boolean) As XPView
			Dim view As New XPView(Me, objectType)
			view.Criteria = WithActiveFilter(objectType, criteria, showInactive)
			Return view
		End Function

		Public Function GetObjectCountAsync(Of T)(criteria As CriteriaOperator, showInactive As Boolean, reserved1 As Boolean) As Task(Of Integer)
			' Count() is evaluated synchronously here, and an already completed task is returned.
			Return Task.FromResult(CInt(Evaluate(Of T)(CriteriaOperator.Parse("Count()"), WithActiveFilter(GetType(T), criteria, showInactive))))
		End Function

		''' <summary>Evaluate over the active records only, unless showInactive.</summary>
		Public Overloads Function Evaluate(Of T)(expression As CriteriaOperator, criteria As CriteriaOperator, showInactive As Boolean, reserved1 As Boolean) As Object
			Return Evaluate(Of T)(expression, WithActiveFilter(GetType(T), criteria, showInactive))
		End Function

		Public Function BeginNestedSession() As BelnorexNestedSession
			Return New BelnorexNestedSession(Me)
		End Function

		''' <summary>Adds "not inactive/obsolete/unavailable" to the criteria unless inactive records are wanted.</summary>
		Friend Shared Function WithActiveFilter(objectType As Type, criteria As CriteriaOperator, showInactive As Boolean) As CriteriaOperator
			' With showInactive the criteria passes through unchanged, Nothing included.
			If showInactive Then Return criteria
			' Each of these names that T has as a plain Boolean property adds "name = False". For
			' example, a type with Inactive and IsObsolete turns criteria C into C And Inactive =
			' False And IsObsolete = False. A type with none of them keeps C.
			For Each name In {"Inactive", "IsInactive", "IsObsolete", "IsUnavailable"}
				Dim p = objectType.GetProperty(name)
				If p IsNot Nothing AndAlso p.PropertyType Is GetType(Boolean) Then
					' CriteriaOperator.And skips Nothing operands, so Nothing criteria just
					' becomes the first filter.
					criteria = CriteriaOperator.And(criteria, New BinaryOperator(name, False))
				End If
			Next
			Return criteria
		End Function
	End Class

	''' <summary>A nested unit of work of a BelnorexSession, working for the same user.</summary>
	Public Class BelnorexNestedSession
		Inherits NestedUnitOfWork
		Implements IBelnorexSession

		''' <summary>
		''' The parent session supplies the user and the UserInfo cache.
		''' </summary>
		Private ReadOnly fParent As BelnorexSession

		Public Sub New(parent As BelnorexSession)
			MyBase.New(parent)
			fParent = parent
		End Sub

		Public ReadOnly Property UserId As Integer Implements IBelnorexSession.UserId
			Get
				Return fParent.UserId
			End Get
		End Property

		Public Function GetUserInfo(Optional refresh As Boolean = False) As UserInfo Implements IBelnorexSession.GetUserInfo
			' Shares the parent's cached UserInfo, so a refresh here also refreshes the parent.
			Return fParent.GetUserInfo(refresh)
		End Function

		Public Function GetCurrentUser() As User Implements IBelnorexSession.GetCurrentUser
			' The user is loaded through this nested session, so changes to it stay nested until
			' it commits.
			Return GetObjectByKey(Of User)(UserId)
		End Function

		Private Function IGetObjectByKey(Of T)(id As Object) As T Implements IBelnorexSession.GetObjectByKey
			Return GetObjectByKey(Of T)(id)
		End Function

		Public Function GetCollection(Of T)(Optional criteria As CriteriaOperator = Nothing, Optional showInactive As Boolean = False, Optional sorting As SortProperty() = Nothing, Optional reserved1 As Boolean = False, Optional reserved2 As Boolean = False) As XPCollection(Of T) Implements IBelnorexSession.GetCollection
			' Uses the same active-record filter as the parent's GetCollection.
			Return New XPCollection(Of T)(Me, BelnorexSession.WithActiveFilter(GetType(T), criteria, showInactive), If(sorting, New SortProperty() {}))
		End Function
	End Class
End Namespace
