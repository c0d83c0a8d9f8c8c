Imports DevExpress.Data.Filtering
Imports Belnorex.Data
Imports Belnorex.Data.Objects

Namespace Security

	''' <summary>
	''' Rights of a user, read from the UserRole's Permissions text (`Path=Value` lines) along the
	''' BaseRole chain and cached per user until ClearUserCache. A super user has every right.
	''' </summary>
	Public NotInheritable Class SecuritySystem
		Private Sub New()
		End Sub

		Private Class UserRights
			Public IsSuperUser As Boolean
			Public Values As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
		End Class

		Private Shared ReadOnly CacheLock As New Object
		Private Shared ReadOnly RightsCache As New Dictionary(Of Integer, UserRights)
		Private Shared ReadOnly InfoCache As New Dictionary(Of Integer, UserInfo)
		Private Shared fStructure As Tree.SecurityRoot

		Public Shared ReadOnly Property [Structure] As Tree.SecurityRoot
			Get
				If fStructure Is Nothing Then fStructure = New Tree.SecurityRoot()
				Return fStructure
			End Get
		End Property

		''' <summary>Every leaf of the tree, depth first.</summary>
		Public Shared ReadOnly Property AllItems As IEnumerable(Of SecurityItem)
			Get
				Dim result As New List(Of SecurityItem)
				Dim walk As Action(Of SecurityGroupBase) = Sub(g)
															   result.AddRange(g.Items)
															   For Each c In g.Groups
																   walk(c)
															   Next
														   End Sub
				walk([Structure])
				Return result
			End Get
		End Property

		''' <summary>The logged-in user's id.</summary>
		Public Shared Function CurrentUserId() As Integer
			Return Communication.CommunicationModule.CurrentBmsClient.CurrentUserID
		End Function

		Friend Shared Function ResolveUser(userId As Integer) As Integer
			Return If(userId < 0, CurrentUserId(), userId)
		End Function

		''' <summary>The user's value for a path: 0 = not allowed; filters 1..5; 5 for a super user.</summary>
		Public Shared Function GetValue(userId As Integer, path As String) As Integer
			Dim rights = GetRights(userId)
			If rights.IsSuperUser Then Return SecurityFilter.Admin
			Dim v As Integer
			Return If(rights.Values.TryGetValue(path, v), v, 0)
		End Function

		Private Shared Function GetRights(userId As Integer) As UserRights
			SyncLock CacheLock
				Dim cached As UserRights = Nothing
				If RightsCache.TryGetValue(userId, cached) Then Return cached
			End SyncLock
			Dim rights As New UserRights
			Using session = DataModule.CreateSession()
				Dim user = session.GetObjectByKey(Of User)(userId)
				Dim role = If(user Is Nothing, Nothing, user.Role)
				Dim seen As New HashSet(Of Integer)
				' The role's own lines win over its base roles'.
				While role IsNot Nothing AndAlso seen.Add(role.ID)
					If role.IsSuperUser Then rights.IsSuperUser = True
					For Each kv In ParsePermissions(role.Permissions)
						If Not rights.Values.ContainsKey(kv.Key) Then rights.Values(kv.Key) = kv.Value
					Next
					role = role.BaseRole
				End While
			End Using
			SyncLock CacheLock
				RightsCache(userId) = rights
			End SyncLock
			Return rights
		End Function

		Private Shared Function ParsePermissions(text As String) As Dictionary(Of String, Integer)
			Dim result As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
			If String.IsNullOrEmpty(text) Then Return result
			For Each line In text.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
				Dim i = line.IndexOf("="c)
				Dim v As Integer
				If i > 0 AndAlso Integer.TryParse(line.Substring(i + 1).Trim(), v) Then result(line.Substring(0, i).Trim()) = v
			Next
			Return result
		End Function

		''' <summary>The role's own value for a path (Nothing when the role has no line for it).</summary>
		Public Shared Function GetPermission(role As UserRole, path As String) As Integer?
			Dim v As Integer
			If ParsePermissions(role.Permissions).TryGetValue(path, v) Then Return v
			Return Nothing
		End Function

		''' <summary>Sets or (with Nothing) removes the role's own line for a path.</summary>
		Public Shared Sub SetPermission(role As UserRole, path As String, value As Integer?)
			Dim lines = ParsePermissions(role.Permissions)
			If value.HasValue Then lines(path) = value.Value Else lines.Remove(path)
			role.Permissions = String.Join(vbCrLf, lines.OrderBy(Function(kv) kv.Key).Select(Function(kv) kv.Key & "=" & kv.Value))
		End Sub

		''' <summary>The user's info, cached until refresh or ClearUserCache.</summary>
		Public Shared Function GetInfo(userId As Integer, refresh As Boolean) As UserInfo
			SyncLock CacheLock
				Dim cached As UserInfo = Nothing
				If Not refresh AndAlso InfoCache.TryGetValue(userId, cached) Then Return cached
			End SyncLock
			Dim info As UserInfo
			Using session = DataModule.CreateSession()
				info = UserInfo.Load(session, userId)
			End Using
			SyncLock CacheLock
				InfoCache(userId) = info
				If refresh Then RightsCache.Remove(userId)
			End SyncLock
			Return info
		End Function

		Public Shared Sub ClearUserCache()
			SyncLock CacheLock
				RightsCache.Clear()
				InfoCache.Clear()
			End SyncLock
		End Sub

		''' <summary>
		''' Limits rows whose `field` references a T to the T records the user may see: all for a
		''' super user, otherwise the user's own dealer and its dealer group.
		''' </summary>
		Public Shared Function GetObjectCriteria(Of T)(userId As Integer, field As OperandProperty) As CriteriaOperator
			If GetType(T) IsNot GetType(Dealer) Then Throw New NotSupportedException($"No object criteria for {GetType(T).Name}")
			Dim info = GetInfo(userId, False)
			If info.IsSuperUser OrElse GetRights(userId).IsSuperUser Then Return Nothing
			Dim ids As New List(Of Integer) From {info.DealerId}
			If info.DealerGroupDealerIds IsNot Nothing Then ids.AddRange(info.DealerGroupDealerIds)
			Return New InOperator(field.PropertyName & ".ID", ids.Distinct().ToArray())
		End Function
	End Class

End Namespace
