Imports DevExpress.Xpo
Imports Belnorex.Data.Objects

Namespace Data
	''' <summary>What the program needs to know about a user, read once from the data.</summary>
	Public Class UserInfo
		Public Property Id As Integer
		Public Property Username As String
		Public Property Fullname As String
		Public Property Initials As String
		Public Property IsSuperUser As Boolean
		Public Property DealerId As Integer
		Public Property DealerTradingName As String
		Public Property DealerGroupId As Integer
		Public Property DealerGroupDealerIds As New List(Of Integer)
		''' <summary>The user's role and the roles of its BaseRole chain.</summary>
		Public Property RoleIds As New List(Of Integer)
		Public Property IsDealerBmsAdministrator As Boolean

		''' <summary>
		''' When no user has that key, this returns an object holding only Id, so callers get empty
		''' names and no roles rather than Nothing.
		''' </summary>
		Public Shared Function Load(session As Session, userId As Integer) As UserInfo
			Dim info As New UserInfo With {.Id = userId}
			Dim user = session.GetObjectByKey(Of User)(userId)
			If user Is Nothing Then Return info
			info.Username = user.Username
			info.Fullname = user.Fullname
			info.Initials = user.Initials
			info.IsDealerBmsAdministrator = user.IsDealerBmsAdministrator
			Dim role = user.Role
			' Walks BaseRole upwards and stops at the first repeated ID, so a loop ends: roles 5,
			' 3, 5 give RoleIds [5, 3]. Any role in the chain with IsSuperUser makes the user a
			' super user.
			While role IsNot Nothing AndAlso Not info.RoleIds.Contains(role.ID)
				info.RoleIds.Add(role.ID)
				If role.IsSuperUser Then info.IsSuperUser = True
				role = role.BaseRole
			End While
			' A user with no dealer or group keeps IDs of 0 and an empty dealer list.
			If user.Dealer IsNot Nothing Then
				info.DealerId = user.Dealer.ID
				info.DealerTradingName = user.Dealer.TradingName
			End If
			If user.DealerGroup IsNot Nothing Then
				info.DealerGroupId = user.DealerGroup.ID
				info.DealerGroupDealerIds = user.DealerGroup.ToDealerGroupInfo().DealerIds
			End If
			Return info
		End Function
	End Class

	''' <summary>Trading names of all clients by id, refreshed with the cache.</summary>
	Public Class EntityDataInfo
		''' <summary>
		''' One shared instance; TradingNames stays empty until UpdateData has run.
		''' </summary>
		Public Shared ReadOnly Property Cache As New EntityDataInfo
		Public ReadOnly Property TradingNames As New Dictionary(Of Integer, String)

		''' <summary>
		''' Reads every entity into a new dictionary outside the lock, then replaces the contents
		''' under a lock on TradingNames. Readers that lock the same dictionary see the whole old
		''' set or the whole new set, never half of one. A duplicated ID keeps the last name read.
		''' </summary>
		Public Sub UpdateData()
			Using session = DataModule.CreateSession()
				Dim names As New Dictionary(Of Integer, String)
				For Each entity In New XPCollection(Of Entity)(session)
					names(entity.ID) = entity.TradingName
				Next
				SyncLock TradingNames
					TradingNames.Clear()
					For Each pair In names
						TradingNames.Add(pair.Key, pair.Value)
					Next
				End SyncLock
			End Using
		End Sub
	End Class
End Namespace
