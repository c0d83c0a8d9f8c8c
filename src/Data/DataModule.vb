Imports DevExpress.Xpo
Imports Belnorex.Communication

Namespace Data
	Public Module DataModule
		Private fDataLayer As IDataLayer

		''' <summary>Lookup views kept between forms; cleared with the cache.</summary>
		Public ReadOnly ViewCache As New Dictionary(Of String, Object)

		''' <summary>The data layer sessions use: set directly (tests), else the logged-in client's data channel.</summary>
		Public Property DataLayer As IDataLayer
			Get
				If fDataLayer IsNot Nothing Then Return fDataLayer
				If CommunicationModule.CurrentBmsClient Is Nothing Then Throw New InvalidOperationException("Not connected to a BMS server.")
				Return New SimpleDataLayer(CommunicationModule.CurrentBmsClient.DataStore)
			End Get
			Set(value As IDataLayer)
				fDataLayer = value
			End Set
		End Property

		Public Function GetCurrentUserId() As Integer
			Return If(CommunicationModule.CurrentBmsClient?.CurrentUserID, 0)
		End Function

		''' <summary>A new unit of work for the current user (the name only labels the caller).</summary>
		Public Function CreateSession(Optional name As String = Nothing) As BelnorexSession
			Return New BelnorexSession(DataLayer) With {.UserId = GetCurrentUserId()}
		End Function
	End Module
End Namespace
