Namespace Security

	''' <summary>Filter levels of a filter item (UserRole.Permissions `Path=Value`).</summary>
	Public Enum SecurityFilter
		None = 0
		Own = 1
		Dealer = 2
		DealerManager = 3
		All = 4
		Admin = 5
	End Enum

	''' <summary>A right in the security tree; allowed when the user's value for Path is above 0.</summary>
	Public Class SecurityItem
		Public ReadOnly Property Name As String
		Public ReadOnly Property Title As String
		Public ReadOnly Property Group As SecurityGroupBase
		Public ReadOnly Property Path As String

		Friend Sub New(group As SecurityGroupBase, name As String, title As String)
			Me.Name = name
			Me.Group = group
			Me.Title = If(title, Extensions.DateExtensionModule.SplitPascalCaseString(name))
			Path = If(String.IsNullOrEmpty(group.Path), name, group.Path & "." & name)
		End Sub

		''' <summary>Whether the user (the current user when omitted) has this right.</summary>
		Public Function Allowed(Optional userId As Integer = -1) As Boolean
			Return SecuritySystem.GetValue(SecuritySystem.ResolveUser(userId), Path) > 0
		End Function

		Public Overrides Function ToString() As String
			Return Path
		End Function
	End Class

	''' <summary>A record filter right: 1 own records, above 3 the dealer group, 5 everything.</summary>
	Public Class SecurityFilterItem
		Inherits SecurityItem

		Friend Sub New(group As SecurityGroupBase, name As String, title As String)
			MyBase.New(group, name, title)
		End Sub

		Public Function Value(Optional userId As Integer = -1) As Integer
			Return SecuritySystem.GetValue(SecuritySystem.ResolveUser(userId), Path)
		End Function
	End Class

	''' <summary>A node of the security tree holding child groups and items.</summary>
	Public MustInherit Class SecurityGroupBase
		Private ReadOnly fGroups As New List(Of SecurityGroupBase)
		Private ReadOnly fItems As New List(Of SecurityItem)

		Public ReadOnly Property Name As String
		Public ReadOnly Property DisplayName As String
		Public ReadOnly Property Parent As SecurityGroupBase
		Public ReadOnly Property Path As String

		Protected Sub New(parent As SecurityGroupBase, name As String, Optional displayName As String = Nothing)
			Me.Name = name
			Me.Parent = parent
			Me.DisplayName = If(displayName, Extensions.DateExtensionModule.SplitPascalCaseString(name))
			If parent Is Nothing Then
				Path = ""
			Else
				Path = If(String.IsNullOrEmpty(parent.Path), name, parent.Path & "." & name)
				parent.fGroups.Add(Me)
			End If
		End Sub

		Public ReadOnly Property Groups As IEnumerable(Of SecurityGroupBase)
			Get
				Return fGroups
			End Get
		End Property

		Public ReadOnly Property Items As IEnumerable(Of SecurityItem)
			Get
				Return fItems
			End Get
		End Property

		Protected Function AddItem(name As String, Optional title As String = Nothing) As SecurityItem
			Dim i As New SecurityItem(Me, name, title)
			fItems.Add(i)
			Return i
		End Function

		Protected Function AddFilter(Optional name As String = "Filter", Optional title As String = Nothing) As SecurityFilterItem
			Dim i As New SecurityFilterItem(Me, name, title)
			fItems.Add(i)
			Return i
		End Function

		Public Overrides Function ToString() As String
			Return DisplayName
		End Function
	End Class

End Namespace

Namespace Security.Authentication
	''' <summary>Outcome of the server's password check (frmLogin's older names are aliases).</summary>
	Public Enum PasswordStrengthResultEnum
		ValidPassword = 0
		TooShort = 1
		Blacklisted = 2
		ContainsUsername = 3
		ContainsMobilePhone = 4
		ContainsDealer = 5
		OK = ValidPassword
		[Short] = TooShort
		ContainsPhone = ContainsMobilePhone
	End Enum
End Namespace
