Imports System.ComponentModel
Imports System.Reflection
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace xUi

	''' <summary>Fills lookup editors for the base forms and controls: records of a session (value = the
	''' record's key, ID) or the values of an enum.</summary>
	Friend Module LookupSetup

		Private ReadOnly DisplayNames As String() = {"DisplayName", "Title", "Fullname", "FullName", "TradingName", "Name", "Company", "Code", "Description"}

		''' <summary>An enum value with its readable name.</summary>
		Public Class EnumItem
			Public Property Value As Object
			Public Property Name As String
			Public Overrides Function ToString() As String
				Return Name
			End Function
		End Class

		''' <summary>The member shown for a record type: its DefaultProperty, else the first text
		''' property of the usual display names, else its ID.</summary>
		Public Function DisplayMemberOf(type As Type) As String
			Dim dp = type.GetCustomAttributes(GetType(DefaultPropertyAttribute), True).OfType(Of DefaultPropertyAttribute).FirstOrDefault()
			If dp IsNot Nothing AndAlso Not String.IsNullOrEmpty(dp.Name) Then Return dp.Name
			For Each n In DisplayNames
				Dim p = type.GetProperty(n, BindingFlags.Public Or BindingFlags.Instance)
				If p IsNot Nothing AndAlso p.PropertyType Is GetType(String) Then Return n
			Next
			Return "ID"
		End Function

		''' <summary>Each value of the enum once, named by the first name declared for it.</summary>
		Public Function EnumItems(type As Type) As List(Of EnumItem)
			Return type.GetFields(BindingFlags.Public Or BindingFlags.Static).GroupBy(Function(f) f.GetValue(Nothing)).
				Select(Function(g) New EnumItem With {.Value = g.Key, .Name = Extensions.DateExtensionModule.SplitPascalCaseString(g.First().Name).Replace("_", " ")}).ToList()
		End Function

		''' <summary>ID and display member of the records of type in session matching criteria (active ones
		''' only unless includeInactive), sorted by the display member.</summary>
		Public Function LoadRecords(session As Session, type As Type, criteria As CriteriaOperator, includeInactive As Boolean, sortDescending As Boolean) As XPView
			Dim display = DisplayMemberOf(type)
			Dim records As New XPView(session, type) With {.Criteria = ActiveCriteria(type, criteria, includeInactive)}
			records.AddProperty("ID")
			If display <> "ID" Then records.AddProperty(display)
			records.Sorting.Add(New SortProperty(display, If(sortDescending, DevExpress.Xpo.DB.SortingDirection.Descending, DevExpress.Xpo.DB.SortingDirection.Ascending)))
			Return records
		End Function

		''' <summary>criteria, and Inactive = False when type has an Inactive flag and inactive records are excluded.</summary>
		Public Function ActiveCriteria(type As Type, criteria As CriteriaOperator, includeInactive As Boolean) As CriteriaOperator
			Dim inactive = type.GetProperty("Inactive", BindingFlags.Public Or BindingFlags.Instance)
			If includeInactive OrElse inactive Is Nothing OrElse inactive.PropertyType IsNot GetType(Boolean) Then Return criteria
			Return Extensions.ExtensionModule.AddWith(criteria, New BinaryOperator("Inactive", False), GroupOperatorType.And)
		End Function

		Public Sub Setup(session As Session, type As Type, edit As Object, criteria As CriteriaOperator, includeInactive As Boolean, allowClear As Boolean, sortDescending As Boolean)
			If edit Is Nothing Then Return
			Dim props As Object = If(TypeOf edit Is RepositoryItem, edit, edit.Properties)
			Dim display As String
			If type.IsEnum Then
				display = "Name"
				props.DataSource = EnumItems(type)
				props.ValueMember = "Value"
			Else
				display = DisplayMemberOf(type)
				props.DataSource = LoadRecords(session, type, criteria, includeInactive, sortDescending)
				props.ValueMember = "ID"
			End If
			props.DisplayMember = display
			Dim lookup = TryCast(props, RepositoryItemLookUpEdit)
			If lookup IsNot Nothing AndAlso lookup.Columns.Count = 0 Then
				lookup.Columns.Add(New LookUpColumnInfo(display, SplitWords(display)))
				lookup.ShowHeader = False
			End If
			If allowClear Then SetupClear(TryCast(props, RepositoryItemButtonEdit))
		End Sub

		Private Function SplitWords(name As String) As String
			Return Extensions.DateExtensionModule.SplitPascalCaseString(name)
		End Function

		''' <summary>Adds a clear button that empties the editor.</summary>
		Private Sub SetupClear(props As RepositoryItemButtonEdit)
			If props Is Nothing OrElse props.Buttons.Cast(Of EditorButton).Any(Function(b) b.Kind = ButtonPredefines.Delete) Then Return
			props.AllowNullInput = DevExpress.Utils.DefaultBoolean.True
			props.Buttons.Add(New EditorButton(ButtonPredefines.Delete))
			AddHandler props.ButtonClick, Sub(sender, e)
											  If e.Button.Kind = ButtonPredefines.Delete Then CType(sender, BaseEdit).EditValue = Nothing
										  End Sub
		End Sub

	End Module

End Namespace
