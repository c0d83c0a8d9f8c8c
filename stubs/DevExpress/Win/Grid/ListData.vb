' Stand-in for DevExpress data binding internals (not served here): reads rows and member values of
' a data source (IList, IListSource, ITypedList, DataTable, XPO collections/views) for the grid,
' tree list, pivot grid and chart stand-ins.
Imports System.ComponentModel
Imports System.Data
Imports System.Reflection

Namespace DevExpress.XtraGrid.Internal
	Friend Module ListData
		Public Function ResolveList(source As Object, Optional member As String = Nothing) As IList
			If source Is Nothing Then Return New ArrayList()
			If TypeOf source Is DataSet Then
				Dim ds = DirectCast(source, DataSet)
				If ds.Tables.Count = 0 Then Return New ArrayList()
				source = If(String.IsNullOrEmpty(member), ds.Tables(0), ds.Tables(member))
			End If
			If TypeOf source Is IListSource Then Return DirectCast(source, IListSource).GetList()
			If TypeOf source Is IList Then Return DirectCast(source, IList)
			If TypeOf source Is IEnumerable AndAlso Not TypeOf source Is String Then
				Dim l As New ArrayList()
				For Each o In DirectCast(source, IEnumerable)
					l.Add(o)
				Next
				Return l
			End If
			Return New ArrayList From {source}
		End Function

		''' <summary>The IBindingList a data source is or, for a list source, gives; Nothing for other lists.</summary>
		Public Function BindingListOf(source As Object, Optional member As String = Nothing) As IBindingList
			Return TryCast(If(TypeOf source Is IListSource, ResolveList(source, member), source), IBindingList)
		End Function

		Public Function GetProperties(list As IList) As PropertyDescriptorCollection
			If TypeOf list Is ITypedList Then Return DirectCast(list, ITypedList).GetItemProperties(Nothing)
			Dim t = ItemType(list)
			If t IsNot Nothing AndAlso t IsNot GetType(Object) Then Return TypeDescriptor.GetProperties(t)
			If list.Count > 0 AndAlso list(0) IsNot Nothing Then Return TypeDescriptor.GetProperties(list(0))
			Return New PropertyDescriptorCollection(Nothing)
		End Function

		Public Function ItemType(list As IEnumerable) As Type
			If list Is Nothing Then Return Nothing
			For Each i In list.GetType().GetInterfaces()
				If i.IsGenericType AndAlso i.GetGenericTypeDefinition() Is GetType(IEnumerable(Of )) Then Return i.GetGenericArguments()(0)
			Next
			Dim p = list.GetType().GetProperty("ObjectType")
			If p IsNot Nothing AndAlso p.PropertyType Is GetType(Type) Then Return TryCast(p.GetValue(list, Nothing), Type)
			Return Nothing
		End Function

		Public Function GetValue(row As Object, field As String, Optional props As PropertyDescriptorCollection = Nothing) As Object
			If row Is Nothing OrElse String.IsNullOrEmpty(field) Then Return Nothing
			Dim drv = TryCast(row, DataRowView)
			If drv IsNot Nothing Then
				If drv.Row.Table.Columns.Contains(field) Then Return Norm(drv(field))
				Return Nothing
			End If
			Dim dr = TryCast(row, DataRow)
			If dr IsNot Nothing Then Return If(dr.Table.Columns.Contains(field), Norm(dr(field)), Nothing)
			Dim pd As PropertyDescriptor = If(props IsNot Nothing, props.Find(field, True), Nothing)
			If pd Is Nothing Then pd = TypeDescriptor.GetProperties(row).Find(field, True)
			If pd IsNot Nothing Then
				Try
					Return pd.GetValue(row)
				Catch ex As Exception
					Return Nothing
				End Try
			End If
			Dim dot = field.IndexOf("."c)
			If dot > 0 Then Return GetValue(GetValue(row, field.Substring(0, dot), props), field.Substring(dot + 1))
			Dim pi = row.GetType().GetProperty(field, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
			If pi IsNot Nothing AndAlso pi.GetIndexParameters().Length = 0 Then Return pi.GetValue(row, Nothing)
			Return Nothing
		End Function

		Public Sub SetValue(row As Object, field As String, value As Object, Optional props As PropertyDescriptorCollection = Nothing)
			If row Is Nothing OrElse String.IsNullOrEmpty(field) Then Return
			Dim drv = TryCast(row, DataRowView)
			If drv IsNot Nothing Then
				drv(field) = If(value, DBNull.Value)
				Return
			End If
			Dim dot = field.LastIndexOf("."c)
			Dim pd As PropertyDescriptor = If(props IsNot Nothing, props.Find(field, True), Nothing)
			If pd Is Nothing AndAlso dot > 0 Then
				row = GetValue(row, field.Substring(0, dot), props)
				If row Is Nothing Then Return
				field = field.Substring(dot + 1)
			End If
			If pd Is Nothing Then pd = TypeDescriptor.GetProperties(row).Find(field, True)
			If pd Is Nothing OrElse pd.IsReadOnly Then Return
			pd.SetValue(row, ConvertTo(value, pd.PropertyType))
		End Sub

		Public Function ConvertTo(value As Object, t As Type) As Object
			If value Is Nothing OrElse value Is DBNull.Value Then Return Nothing
			If t Is Nothing OrElse t.IsInstanceOfType(value) Then Return value
			Dim u = If(Nullable.GetUnderlyingType(t), t)
			Try
				If TypeOf value Is String AndAlso String.IsNullOrWhiteSpace(DirectCast(value, String)) AndAlso u IsNot GetType(String) Then Return Nothing
				If u.IsEnum Then Return If(TypeOf value Is String, [Enum].Parse(u, DirectCast(value, String)), [Enum].ToObject(u, value))
				Return Convert.ChangeType(value, u)
			Catch ex As Exception
				Return value
			End Try
		End Function

		Private Function Norm(v As Object) As Object
			Return If(v Is DBNull.Value, Nothing, v)
		End Function

		Public Function FormatValue(value As Object, formatString As String) As String
			If value Is Nothing Then Return ""
			If Not String.IsNullOrEmpty(formatString) Then
				Try
					Return If(formatString.Contains("{"), String.Format(formatString, value), String.Format("{0:" & formatString & "}", value))
				Catch ex As FormatException
				End Try
			End If
			If TypeOf value Is Date AndAlso DirectCast(value, Date).TimeOfDay = TimeSpan.Zero Then Return DirectCast(value, Date).ToShortDateString()
			Return value.ToString()
		End Function

		Public Function Compare(a As Object, b As Object) As Integer
			If a Is Nothing AndAlso b Is Nothing Then Return 0
			If a Is Nothing Then Return -1
			If b Is Nothing Then Return 1
			If a.GetType() Is b.GetType() AndAlso TypeOf a Is IComparable Then Return DirectCast(a, IComparable).CompareTo(b)
			If IsNumeric(a) AndAlso IsNumeric(b) AndAlso Not TypeOf a Is String AndAlso Not TypeOf b Is String Then Return Convert.ToDouble(a).CompareTo(Convert.ToDouble(b))
			Return String.Compare(a.ToString(), b.ToString(), StringComparison.CurrentCultureIgnoreCase)
		End Function
	End Module
End Namespace
