Namespace Outlook

	''' <summary>Appointments in the local Outlook, through its automation object.</summary>
	Public NotInheritable Class Calendar
		Private Const olAppointmentItem As Integer = 1

		Private Sub New()
		End Sub

		''' <summary>Saves a new appointment and returns its EntryID.</summary>
		Public Shared Function Create(subject As String, location As String, body As String, start As Date, durationMinutes As Integer) As String
			' Late-bound COM automation: the Object-typed calls below are resolved at run time, so
			' a missing member or an absent Outlook fails only when called.
			Dim app As Object = CreateObject("Outlook.Application")
			Dim item As Object = app.CreateItem(olAppointmentItem)
			item.Subject = subject
			item.Location = location
			item.Body = body
			item.Start = start
			item.Duration = durationMinutes
			item.ReminderSet = True
			' Saving comes before reading EntryID, which Outlook assigns to an item when it is
			' saved.
			item.Save()
			Return CStr(item.EntryID)
		End Function

		Public Shared Sub DisplayItem(entryId As String)
			Dim app As Object = CreateObject("Outlook.Application")
			' Looks up the item by the EntryID that Create returned and opens it in an Outlook
			' window.
			app.GetNamespace("MAPI").GetItemFromID(entryId).Display()
		End Sub
	End Class

End Namespace
