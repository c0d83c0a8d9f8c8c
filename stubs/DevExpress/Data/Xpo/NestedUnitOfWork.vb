' Stand-in for DevExpress XPO NestedUnitOfWork (not served here): a unit of work over copies of its
' parent's objects; CommitChanges copies the changes into the parent session (nothing is written).
Imports DevExpress.Data.Filtering.Helpers
Imports DevExpress.Xpo.Metadata

Namespace DevExpress.Xpo
	Public Class NestedUnitOfWork
		Inherits UnitOfWork
		Private ReadOnly fParent As Session
		Private ReadOnly fToNested As New Dictionary(Of PersistentBase, PersistentBase)
		Private ReadOnly fToParent As New Dictionary(Of PersistentBase, PersistentBase)

		Public Sub New(parent As Session)
			MyBase.New(parent.DataLayer)
			fParent = parent
		End Sub

		Public ReadOnly Property Parent As Session
			Get
				Return fParent
			End Get
		End Property

		''' <summary>This session's copy of an object of the parent session.</summary>
		Public Function GetNestedObject(obj As Object) As Object
			Dim p = TryCast(obj, PersistentBase)
			If p Is Nothing OrElse p.Session Is Me Then Return obj
			Dim n As PersistentBase = Nothing
			If fToNested.TryGetValue(p, n) Then Return n
			n = CreateForLoad(p.ClassInfo)
			fToNested(p) = n
			fToParent(n) = p
			Copy(p, n, True, Function(v) GetNestedObject(v))
			If Not p.IsNewObj Then AddToMap(n)
			Return n
		End Function

		Public Function GetNestedObject(Of T)(obj As T) As T
			Return CType(GetNestedObject(CObj(obj)), T)
		End Function

		''' <summary>Same as GetNestedObject (the name frmClient calls).</summary>
		Public Function GetObjectForThisSession(Of T)(obj As T) As T
			Return GetNestedObject(obj)
		End Function

		''' <summary>The parent session's object of a copy (Nothing for an object made here and not yet committed).</summary>
		Public Function GetParentObject(obj As Object) As Object
			Dim n = TryCast(obj, PersistentBase)
			If n Is Nothing OrElse n.Session IsNot Me Then Return obj
			Dim p As PersistentBase = Nothing
			fToParent.TryGetValue(n, p)
			Return p
		End Function

		Public Function GetParentObject(Of T)(obj As T) As T
			Return CType(GetParentObject(CObj(obj)), T)
		End Function

		''' <summary>Copies the persistent members mapping references: all of them as a load (into a copy),
		''' or the changed ones as edits (into the parent).</summary>
		Private Shared Sub Copy(source As PersistentBase, target As PersistentBase, loading As Boolean, map As Func(Of Object, Object))
			Dim changedOnly = Not loading AndAlso Not source.IsNewObj
			If loading Then target.LoadingCount += 1
			Try
				For Each m In source.ClassInfo.PersistentProperties
					If Not m.CanWrite OrElse (m.IsKey AndAlso Not loading) Then Continue For
					If changedOnly AndAlso Not source.Originals.ContainsKey(m.Name) Then Continue For
					Dim v = m.GetValue(source)
					If TypeOf v Is PersistentBase Then v = map(v)
					If loading OrElse Not Object.Equals(m.GetValue(target), v) Then m.SetValue(target, v)
				Next
			Finally
				If loading Then target.LoadingCount -= 1
			End Try
		End Sub

		Friend Overrides Function LoadAll(ci As XPClassInfo) As List(Of PersistentBase)
			Return fParent.LoadAll(ci).Select(Function(p) CType(GetNestedObject(p), PersistentBase)).Where(Function(n) Not n.IsDeleted).ToList()
		End Function

		Friend Overrides Function NewObjects(ci As XPClassInfo) As List(Of PersistentBase)
			Return fParent.NewObjects(ci).Select(Function(p) CType(GetNestedObject(p), PersistentBase)).Where(Function(n) Not n.IsDeleted).Concat(MyBase.NewObjects(ci)).ToList()
		End Function

		Friend Overrides Function LoadByKey(ci As XPClassInfo, key As Object) As PersistentBase
			Dim found = FindInMap(ci, key)
			If found IsNot Nothing Then Return If(found.IsDeleted, Nothing, found)
			Return CType(GetNestedObject(fParent.LoadByKey(ci, key)), PersistentBase)
		End Function

		Friend Overrides Function LoadAssociation(owner As PersistentBase, member As XPMemberInfo) As List(Of PersistentBase)
			Dim result As New List(Of PersistentBase)
			Dim parentOwner = CType(GetParentObject(owner), PersistentBase)
			If parentOwner IsNot Nothing Then
				For Each p In CType(member.GetValue(parentOwner), XPBaseCollection)
					result.Add(CType(GetNestedObject(p), PersistentBase))
				Next
			End If
			Dim other = member.GetAssociatedMember()
			If member.IsManyToMany Then
				For Each l In Links
					Dim x As PersistentBase = Nothing
					If l.Owner Is owner AndAlso l.Member Is member Then x = l.Other
					If l.Other Is owner AndAlso l.Member Is other Then x = l.Owner
					If x Is Nothing Then Continue For
					If l.Add AndAlso Not result.Contains(x) Then result.Add(x)
					If Not l.Add Then result.Remove(x)
				Next
			Else
				result = result.Where(Function(x) other.GetValue(x) Is owner).ToList()
				For Each x In ToSave
					If x.ClassInfo.IsAssignableTo(member.CollectionElementType) AndAlso Not result.Contains(x) AndAlso other.GetValue(x) Is owner Then result.Add(x)
				Next
			End If
			Return result.Where(Function(x) Not x.IsDeleted).ToList()
		End Function

		Friend Overrides Sub ReloadCore(obj As PersistentBase)
			Dim p = CType(GetParentObject(obj), PersistentBase)
			If p Is Nothing Then Return
			obj.Originals.Clear()
			obj.LoadingCount += 1
			Try
				For Each m In p.ClassInfo.PersistentProperties
					If Not m.CanWrite Then Continue For
					Dim v = m.GetValue(p)
					m.SetValue(obj, If(TypeOf v Is PersistentBase, GetNestedObject(v), v))
				Next
			Finally
				obj.LoadingCount -= 1
			End Try
		End Sub

		''' <summary>Copies new, changed and deleted objects and link changes into the parent session.</summary>
		Friend Overrides Sub FlushChanges()
			Dim toParent As Func(Of Object, Object) = Function(v)
														  Dim n = CType(v, PersistentBase)
														  Dim p As PersistentBase = Nothing
														  If n.Session IsNot Me Then Return n
														  If Not fToParent.TryGetValue(n, p) Then
															  p = CType(n.ClassInfo.CreateNewObject(fParent), PersistentBase)
															  fToParent(n) = p
															  fToNested(p) = n
														  End If
														  Return p
													  End Function
			Dim saved = ToSave.Where(Function(o) Not o.IsDeleted).ToList()
			For Each n In saved
				toParent(n)
			Next
			For Each n In saved
				Copy(n, CType(toParent(n), PersistentBase), False, toParent)
				n.Originals.Clear()
			Next
			For Each l In Links
				If l.Owner.IsDeleted OrElse l.Other.IsDeleted Then Continue For
				Dim coll = CType(l.Member.GetValue(toParent(l.Owner)), XPBaseCollection)
				If l.Add Then coll.Add(toParent(l.Other)) Else coll.Remove(toParent(l.Other))
			Next
			For Each n In ToDelete
				CType(toParent(n), PersistentBase).Delete()
			Next
			ToSave.Clear()
			ToDelete.Clear()
			Links.Clear()
			ClearSaveSet()
		End Sub
	End Class
End Namespace
