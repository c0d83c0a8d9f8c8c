Imports System.Reflection
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo

Namespace xUi

	''' <summary>Reflection helpers shared by the own grids, pickers and editors.</summary>
	Friend Module UiObjectHelper

		''' <summary>
		''' DisplayText tries these in this order and takes the first non-blank String property, so
		''' DisplayName wins over Title and Name.
		''' </summary>
		Private ReadOnly DisplayProperties As String() = {"DisplayName", "Title", "TradingName", "Fullname", "FullName", "Name", "Company", "Code", "Description"}
		''' <summary>
		''' RecordProperties leaves out any property with one of these names; the comparison is
		''' case-sensitive.
		''' </summary>
		Private ReadOnly HiddenProperties As String() = {"ID", "GUID", "Fields", "This", "Session", "ClassInfo", "IsLoading", "IsDeleted", "IsNew", "IsModified",
			"HasErrors", "ChangedMembers", "ISession", "LockedBy", "LockedOn", "LastModifiedBy", "CreatedBy", "IsRecordArchived", "Error", "ObjectType", "Loading"}

		''' <summary>Text a user reads for a value: a record by its title/name, anything else as text.</summary>
		Public Function DisplayText(value As Object) As String
			' Nothing and database nulls both show as an empty string.
			If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
			If TypeOf value Is String Then Return CStr(value)
			' A date at midnight shows as a short date alone; otherwise the culture's short date
			' and time pattern "g" is used.
			If TypeOf value Is Date Then
				Dim d = CDate(value)
				Return If(d.TimeOfDay = TimeSpan.Zero, d.ToShortDateString, d.ToString("g"))
			End If
			' Grouped thousands and two decimals: 1234.5 becomes "1,234.50" under a culture with
			' comma grouping.
			If TypeOf value Is Decimal Then Return CDec(value).ToString("#,0.00")
			If TypeOf value Is [Enum] Then Return SplitWords(value.ToString)
			' A record shows its first non-blank name-like property; an Integer or Double falls
			' through to ToString below.
			If IsRecord(value.GetType) Then
				For Each n In DisplayProperties
					Dim p = value.GetType.GetProperty(n, BindingFlags.Public Or BindingFlags.Instance)
					If p IsNot Nothing AndAlso p.GetIndexParameters.Length = 0 AndAlso p.PropertyType Is GetType(String) Then
						Dim s = CStr(p.GetValue(value, Nothing))
						If Not String.IsNullOrWhiteSpace(s) Then Return s
					End If
				Next
				' A record with none of those names filled shows as its key, for example "#42".
				Return $"#{GetId(value)}"
			End If
			Return value.ToString
		End Function

		''' <summary>
		''' True for PersistentBase and its subclasses; a Nothing type gives False.
		''' </summary>
		Public Function IsRecord(t As Type) As Boolean
			Return t IsNot Nothing AndAlso GetType(PersistentBase).IsAssignableFrom(t)
		End Function

		''' <summary>
		''' Reads a public instance property named ID in any letter case; with no object or no such
		''' property the result is 0.
		''' </summary>
		Public Function GetId(obj As Object) As Integer
			If obj Is Nothing Then Return 0
			Dim p = obj.GetType.GetProperty("ID", BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
			If p Is Nothing Then Return 0
			' CInt turns a Nothing value into 0.
			Return CInt(p.GetValue(obj, Nothing))
		End Function

		''' <summary>"ReminderDue" becomes "Reminder Due"; a path keeps its last part.</summary>
		Public Function SplitWords(name As String) As String
			' Nothing and empty names give an empty string.
			If String.IsNullOrEmpty(name) Then Return ""
			Return Extensions.DateExtensionModule.SplitPascalCaseString(name.Substring(name.LastIndexOf("."c) + 1).Replace("_", " ")).Replace("  ", " ")
		End Function

		''' <summary>Value at a dotted property path ("Sale.Client.TradingName"); Nothing when a link is empty.</summary>
		Public Function GetPathValue(obj As Object, path As String) As Object
			' Each part is read from the current object; an empty link returns Nothing, and so
			' does an unknown property name, so callers cannot tell the two apart.
			For Each part In path.Split("."c)
				If obj Is Nothing Then Return Nothing
				' View rows are read by column name instead of by reflection.
				If TypeOf obj Is ViewRecord Then
					obj = DirectCast(obj, ViewRecord).Item(part)
					Continue For
				End If
				Dim p = obj.GetType.GetProperty(part, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
				' Property names are matched in any letter case.
				If p Is Nothing Then Return Nothing
				obj = p.GetValue(obj, Nothing)
			Next
			Return obj
		End Function

		Public Function IsSimpleType(t As Type) As Boolean
			' Nullable types are judged by their underlying type, so Integer? counts as simple.
			t = If(Nullable.GetUnderlyingType(t), t)
			Return t.IsPrimitive OrElse t.IsEnum OrElse t Is GetType(String) OrElse t Is GetType(Decimal) OrElse t Is GetType(Date) OrElse t Is GetType(Guid)
		End Function

		''' <summary>The properties worth showing for a record type: its own plain values and references.</summary>
		Public Function RecordProperties(t As Type) As List(Of PropertyInfo)
			' The result keeps the order in which GetProperties returns the properties.
			Dim result As New List(Of PropertyInfo)
			If t Is Nothing Then Return result
			For Each p In t.GetProperties(BindingFlags.Public Or BindingFlags.Instance)
				If p.GetIndexParameters.Length > 0 OrElse Not p.CanRead Then Continue For
				' Indexers and write-only properties are skipped, as are listed names and members
				' declared in DevExpress namespaces or in types with no namespace.
				If HiddenProperties.Contains(p.Name) OrElse p.DeclaringType.Namespace Is Nothing OrElse p.DeclaringType.Namespace.StartsWith("DevExpress") Then Continue For
				' Of the members a class named BaseObject declares, only CreatedOn is kept.
				If p.DeclaringType.Name = "BaseObject" AndAlso p.Name <> "CreatedOn" Then Continue For
				' Collections and other complex values are dropped; only simple values and record
				' references stay.
				If IsSimpleType(p.PropertyType) OrElse IsRecord(p.PropertyType) Then result.Add(p)
			Next
			Return result
		End Function

		''' <summary>Element type of an XPCollection(Of T) or any typed list.</summary>
		Public Function ElementType(collection As Object) As Type
			' Returns Nothing for no collection.
			If collection Is Nothing Then Return Nothing
			Dim t = collection.GetType
			While t IsNot Nothing
				' The nearest generic type with one type argument decides: XPCollection(Of Sale)
				' or List(Of Sale) both give Sale.
				If t.IsGenericType AndAlso t.GetGenericArguments.Length = 1 Then Return t.GetGenericArguments(0)
				t = t.BaseType
			End While
			' Otherwise the runtime type of the first non-null element is used; an empty
			' non-generic list gives Nothing.
			For Each o In DirectCast(collection, IEnumerable)
				If o IsNot Nothing Then Return o.GetType
			Next
			Return Nothing
		End Function

		''' <summary>
		''' Returns Nothing for no object.
		''' </summary>
		Public Function SessionOf(obj As Object) As Session
			If obj Is Nothing Then Return Nothing
			Try
				' The Session property is read late-bound; a missing member or a value that is not
				' a Session gives Nothing.
				Return TryCast(CallByName(obj, "Session", CallType.Get), Session)
			Catch ex As Exception
				Return Nothing
			End Try
		End Function

		''' <summary>Records of a type (known only at run time) that match the criteria.</summary>
		Public Function LoadObjects(session As Session, t As Type, criteria As CriteriaOperator) As IList
			' Builds XPCollection(Of t) with its (session, criteria) constructor, since t is known
			' only at run time.
			Dim collType = GetType(XPCollection(Of )).MakeGenericType(t)
			Return DirectCast(Activator.CreateInstance(collType, New Object() {session, criteria}), IList)
		End Function

		''' <summary>
		''' Calls the type's constructor that takes a Session, the form XPO persistent classes use.
		''' </summary>
		Public Function NewRecord(t As Type, session As Session) As Object
			Return Activator.CreateInstance(t, New Object() {session})
		End Function

		''' <summary>Sorted display list of records or enum values, for pickers.</summary>
		Public Function PickerItems(t As Type, session As Session, criteria As CriteriaOperator) As List(Of PickerItem)
			Dim items As New List(Of PickerItem)
			If t.IsEnum Then
				' The Integer value of each enum member becomes the item's Id.
				For Each v In LookupSetup.EnumItems(t)
					items.Add(New PickerItem(Convert.ToInt32(v.Value), v.Name, v.Value))
				Next
				Return items
			End If
			' Each record shows with DisplayText and carries itself as the value.
			For Each o In LoadObjects(session, t, criteria)
				items.Add(New PickerItem(GetId(o), DisplayText(o), o))
			Next
			' Sorting ignores letter case under the current culture, so "alpha" comes before
			' "Beta".
			items.Sort(Function(a, b) String.Compare(a.Text, b.Text, StringComparison.CurrentCultureIgnoreCase))
			Return items
		End Function

	End Module

	''' <summary>One entry of a picker list: id, text shown and the record or enum value.</summary>
	Friend Class PickerItem
		''' <summary>
		''' Id is the record key or the enum's Integer value.
		''' </summary>
		Public ReadOnly Id As Integer
		Public ReadOnly Text As String
		Public ReadOnly Value As Object
		Public Sub New(id As Integer, text As String, value As Object)
			Me.Id = id
			Me.Text = text
			Me.Value = value
		End Sub
		''' <summary>
		''' List boxes show an item through ToString, so the Text is what the user sees.
		''' </summary>
		Public Overrides Function ToString() As String
			Return Text
		End Function
	End Class

End Namespace
