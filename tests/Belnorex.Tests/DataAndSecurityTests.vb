Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.Security
Imports DevExpress.Data.Filtering

' The data layer and the rights that every job rests on, through the server stand-in.
<Collection("server")>
Public Class DataAndSecurityTests
	''' <summary>
	''' Shared fixture of the "server" collection; xUnit runs the tests of one collection one at a
	''' time, so the tests here do not overlap on its data.
	''' </summary>
	Private ReadOnly Server As BmsServerFixture

	''' <summary>
	''' xUnit builds a new instance for each test, so the fixture's user is logged in again before
	''' every test.
	''' </summary>
	Public Sub New(server As BmsServerFixture)
		Me.Server = server
		server.Login()
	End Sub

	<Fact>
	Public Sub RecordsSavedInOneSessionReadBackWithReferencesInAnother()
		' The Guid suffix keeps the name unique in the shared database, so the later search by
		' client name can match only this sale.
		Dim name = "Client " & Guid.NewGuid().ToString("N")
		Dim saleId As Integer
		' The whole graph of client, dealer, sale and two notes is saved by one commit, and the
		' sale's ID is read only after that commit.
		Using session = DataModule.CreateSession()
			Dim client As New Entity(session) With {.TradingName = name}
			Dim dealer As New Dealer(session) With {.TradingName = "Dealer of " & name}
			Dim sale As New Sale(session) With {.Client = client, .Dealer = dealer}
			sale.Notes.Add(New Note(session) With {.Notes = "first"})
			sale.Notes.Add(New Note(session) With {.Notes = "second"})
			session.CommitChanges()
			saleId = sale.ID
		End Using
		' A fresh session has to load everything from the store instead of reusing the objects of
		' the first session.
		Using session = DataModule.CreateSession()
			Dim sale = session.GetObjectByKey(Of Sale)(saleId)
			Assert.Equal(name, sale.Client.TradingName)
			Assert.Equal("Dealer of " & name, sale.Dealer.TradingName)
			' The notes are sorted first, because their order in the collection is not part of
			' what is checked.
			Assert.Equal({"first", "second"}, sale.Notes.Select(Function(n) n.Notes).OrderBy(Function(n) n).ToArray())
			' Each note's back reference must resolve to the same loaded sale instance, not to a
			' second copy of it.
			Assert.All(sale.Notes, Sub(n) Assert.Same(sale, n.Sale))
			Dim found = session.FindObject(Of Sale)(CriteriaOperator.Parse("[Client.TradingName] = ?", name))
			Assert.Same(sale, found)
			' One of the two notes is deleted and committed here, so the third session must find
			' exactly one note left.
			sale.Notes(0).Delete()
			session.CommitChanges()
		End Using
		Using session = DataModule.CreateSession()
			Assert.Single(session.GetObjectByKey(Of Sale)(saleId).Notes)
		End Using
	End Sub

	<Fact>
	Public Sub RightsFollowTheRoleThenItsBaseRoleAndASuperUserHasAll()
		Dim userId As Integer
		Using session = DataModule.CreateSession()
			' Permissions are newline-separated Name=Value lines; the base role grants Sale view
			' and modify and sets Sale.Filter to 3.
			Dim baseRole As New UserRole(session) With {.Title = "Base " & Guid.NewGuid().ToString("N"), .Permissions = "Sale.Access.View=1" & vbLf & "Sale.Access.Modify=1" & vbLf & "Sale.Filter=3"}
			' The derived role overrides Modify with 0 and adds Client view, so Modify must come
			' out denied even though its base role grants it.
			Dim role As New UserRole(session) With {.Title = "Clerk " & Guid.NewGuid().ToString("N"), .BaseRole = baseRole, .Permissions = "Sale.Access.Modify=0" & vbLf & "Client.Access.View=1"}
			Dim user As New User(session) With {.Username = "clerk" & Guid.NewGuid().ToString("N"), .Role = role, .AllowLogin = True}
			session.CommitChanges()
			userId = user.ID
		End Using
		' Cleared so the rights are worked out from the roles just saved, not from values cached
		' earlier.
		SecuritySystem.ClearUserCache()
		With SecuritySystem.Structure
			' Sale view comes from the base role, Modify=0 from the role wins over the base's 1,
			' Client view comes from the role alone, and Job view is granted by neither, so it is
			' refused.
			Assert.True(.Sale.Access.View.Allowed(userId))
			Assert.False(.Sale.Access.Modify.Allowed(userId))
			Assert.True(.Client.Access.View.Allowed(userId))
			Assert.False(.Job.Access.View.Allowed(userId))
			Assert.Equal(3, .Sale.Filter.Value(userId))
			' The fixture's user, which the test treats as the super user, passes Job view
			' although no role here grants it, and its Sale.Filter reads 5.
			Assert.True(.Job.Access.View.Allowed(Server.UserId))
			Assert.Equal(5, .Sale.Filter.Value(Server.UserId))
		End With
	End Sub
End Class
