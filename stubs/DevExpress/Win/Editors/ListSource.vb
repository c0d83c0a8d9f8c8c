' Stand-in helper for the DevExpress editors (not served here): reads rows and member values of any data source
' (IList, IListSource, ITypedList such as XPCollection/XPView, DataTable) the way the lookups and grids bind.
Imports System.ComponentModel

Namespace DevExpress.XtraEditors
	Friend NotInheritable Class ListSource
		Public Shared Function Rows(dataSource As Object, Optional dataMember As String = "") As IList
			If dataSource Is Nothing Then Return New Object() {}
			Dim l = TryCast(ListBindingHelper.GetList(dataSource, dataMember), IList)
			If l IsNot Nothing Then Return l
			Dim e = TryCast(dataSource, IEnumerable)
			If e IsNot Nothing AndAlso Not TypeOf dataSource Is String Then Return e.Cast(Of Object)().ToList()
			Return New Object() {}
		End Function

		' Value of a member (a property name, a dotted path, or "This"/empty for the row itself).
		Public Shared Function GetValue(dataSource As Object, row As Object, member As String) As Object
			If row Is Nothing Then Return Nothing
			If String.IsNullOrEmpty(member) OrElse member = "This" Then Return row
			Dim p = FindProperty(dataSource, row, member)
			If p IsNot Nothing Then Return p.GetValue(row)
			Dim cur = row
			For Each part In member.Split("."c)
				If cur Is Nothing Then Return Nothing
				If part = "This" Then Continue For
				Dim pp = TypeDescriptor.GetProperties(cur).Find(part, True)
				If pp Is Nothing Then Return Nothing
				cur = pp.GetValue(cur)
			Next
			Return cur
		End Function

		Public Shared Function FindProperty(dataSource As Object, row As Object, member As String) As PropertyDescriptor
			Dim p As PropertyDescriptor = Nothing
			If row IsNot Nothing Then p = TypeDescriptor.GetProperties(row).Find(member, True)
			If p Is Nothing AndAlso dataSource IsNot Nothing Then
				Try
					p = ListBindingHelper.GetListItemProperties(dataSource).Find(member, True)
				Catch ex As Exception
				End Try
			End If
			If p IsNot Nothing AndAlso row IsNot Nothing AndAlso Not p.ComponentType.IsInstanceOfType(row) AndAlso Not TypeOf row Is ICustomTypeDescriptor Then
				Return Nothing
			End If
			Return p
		End Function

		Public Shared Function Same(a As Object, b As Object) As Boolean
			If a Is Nothing OrElse TypeOf a Is DBNull Then Return b Is Nothing OrElse TypeOf b Is DBNull
			If b Is Nothing OrElse TypeOf b Is DBNull Then Return False
			If a.Equals(b) Then Return True
			' A record is the same as its key (a lookup of records bound to a "Ref!Key" path).
			Dim ra = TryCast(a, Xpo.PersistentBase), rb = TryCast(b, Xpo.PersistentBase)
			If (ra Is Nothing) <> (rb Is Nothing) Then Return Same(If(ra?.ClassInfo.KeyProperty.GetValue(ra), a), If(rb?.ClassInfo.KeyProperty.GetValue(rb), b))
			If IsNumeric(a) AndAlso IsNumeric(b) AndAlso Not TypeOf a Is String AndAlso Not TypeOf b Is String Then
				Return CDec(a) = CDec(b)
			End If
			Return False
		End Function
	End Class
End Namespace
