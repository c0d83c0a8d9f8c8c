Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Persisted to table tblDealerHealthCheck. Each row is the outcome of one named check for one
	''' dealer, written by PerformAndUpdate.
	''' </summary>
	<Persistent("tblDealerHealthCheck")>
	Public Class DealerHealthCheck
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' This is a plain reference, and PerformAndUpdate finds a dealer's earlier rows by
		''' comparing against it.
		''' </summary>
		Private fDealer As Dealer
		Public Property Dealer As Dealer
			Get
				Return fDealer
			End Get
			Set(value As Dealer)
				SetPropertyValue(NameOf(Dealer), fDealer, value)
			End Set
		End Property
		Private fTitle As String
		Public Property Title As String
			Get
				Return fTitle
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Title), fTitle, value)
			End Set
		End Property
		Private fSuccess As Boolean
		Public Property Success As Boolean
			Get
				Return fSuccess
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(Success), fSuccess, value)
			End Set
		End Property
		''' <summary>
		''' Message is empty whenever Success is true, because the add helper in PerformAndUpdate
		''' blanks it.
		''' </summary>
		Private fMessage As String
		Public Property Message As String
			Get
				Return fMessage
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Message), fMessage, value)
			End Set
		End Property
		''' <summary>Runs the health checks of a dealer, stores them (replacing the previous ones) in the dealer's session and returns them.</summary>
		Public Shared Function PerformAndUpdate(dealer As Dealer) As DealerHealthCheckResult
			' All deletes and new rows go into the dealer's own session. This overload never
			' commits, so the caller must commit for anything to be saved.
			Dim session = dealer.Session
			' The matching rows are copied into a list before any are deleted, so the loop does
			' not walk a collection it is changing.
			For Each old In New XPCollection(Of DealerHealthCheck)(session, New BinaryOperator(NameOf(DealerHealthCheck.Dealer), dealer)).ToList()
				old.Delete()
			Next
			Dim result As New DealerHealthCheckResult
			' Each call creates one row in the same session, tied to this dealer, and adds it to
			' the result. A passing check stores "" as its message, for example an ABN present
			' gives Success True and Message "".
			Dim add = Sub(title As String, ok As Boolean, message As String)
						  result.Items.Add(New DealerHealthCheck(session) With {.Dealer = dealer, .Title = title, .Success = ok, .Message = If(ok, "", message)})
					  End Sub
			' An ABN of only whitespace counts as missing.
			add("ABN", Not String.IsNullOrWhiteSpace(dealer.ABN), "No ABN recorded")
			' Both values must be present. Either one blank fails the whole check.
			add("Bank details", Not String.IsNullOrWhiteSpace(dealer.BankAccount) AndAlso Not String.IsNullOrWhiteSpace(dealer.BankBSB), "Bank account or BSB missing")
			' Fails both when no primary principal is set and when the one set is marked inactive.
			add("Dealer principal", dealer.PrimaryDealerPrincipal IsNot Nothing AndAlso Not dealer.PrimaryDealerPrincipal.Inactive, "No active primary dealer principal")
			add("Accounts officer", dealer.PrimaryAccountsOfficer IsNot Nothing AndAlso Not dealer.PrimaryAccountsOfficer.Inactive, "No active primary accounts officer")
			' Passes only if at least one user is both active and allowed to log in. A dealer with
			' no users fails.
			add("Active users", dealer.Users.Any(Function(u) Not u.Inactive AndAlso u.AllowLogin), "No user can log in")
			' Any single one of the four bands is enough to pass.
			add("Bands", dealer.BandFixed IsNot Nothing OrElse dealer.BandMobility IsNot Nothing OrElse dealer.BandComplexData IsNot Nothing OrElse dealer.BandTBS IsNot Nothing, "No commission band assigned")
			' Each tuple holds an agreement name, its status and its expiry. Only agreements whose
			' status is Signed get a row, so one run produces six rows plus zero to three expiry
			' rows.
			For Each agreement In {("TDA", dealer.TelstraTDAStatus, dealer.TelstraTDAExpiry), ("TNDA", dealer.TelstraTNDAStatus, dealer.TelstraTNDAExpiry), ("TPSA", dealer.TelstraTPSAStatus, dealer.TelstraTPSAExpiry)}
				If agreement.Item2 = DealerTelstraStatusEnum.Signed Then
					' An expiry of DateTime.MinValue is taken as no date recorded and passes. The
					' comparison is against midnight today, so an expiry dated today still passes,
					' and one dated yesterday fails with "TDA expired on" followed by that date.
					add(agreement.Item1 & " expiry", agreement.Item3 = DateTime.MinValue OrElse agreement.Item3 >= DateTime.Today, agreement.Item1 & " expired on " & agreement.Item3.ToShortDateString())
				End If
			Next
			Return result
		End Function

		''' <summary>Runs and stores the health checks of a dealer by id in a session of its own.</summary>
		Public Shared Function PerformAndUpdate(dealerId As Integer) As DealerHealthCheckResult
			' Opens a separate session, which the Using block disposes on every path, including
			' the early return.
			Using session = DataModule.CreateSession()
				Dim dealer = session.GetObjectByKey(Of Dealer)(dealerId)
				' An unknown id returns an empty result without deleting or committing anything.
				If dealer Is Nothing Then Return New DealerHealthCheckResult
				Dim result = PerformAndUpdate(dealer)
				' A single commit saves the deletion of the old rows and the new rows together.
				session.CommitChanges()
				Return result
			End Using
		End Function
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
		End Class
		''' <summary>
		''' Created on first use and then shared by every caller of Fields.
		''' </summary>
		Private Shared _fields As FieldsClass
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
