' Stand-in for Microsoft Outlook's COM object model (reached with CreateObject("Outlook.Application");
' no COM here): appointments are written as iCalendar (.ics) files in a calendar folder, and
' Display only logs which file it would show.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

Namespace Outlook

	<ProgId("Outlook.Application")>
	Public Class Application
		''' <summary>The calendar folder: &lt;BELNOREX_DATA or local app data&gt;/Outlook/Calendar.</summary>
		Friend Shared Function CalendarFolder() As String
			Dim root = Environment.GetEnvironmentVariable("BELNOREX_DATA")
			If String.IsNullOrEmpty(root) Then root = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
			Dim folder = Path.Combine(root, "Outlook", "Calendar")
			Directory.CreateDirectory(folder)
			Return folder
		End Function

		''' <summary>1 = olAppointmentItem, the only item type the program creates.</summary>
		Public Function CreateItem(itemType As Integer) As Object
			' Any item type but 1 throws NotSupportedException in this stub, while Outlook's
			' CreateItem also creates mail, contact, task and other items.
			If itemType <> 1 Then Throw New NotSupportedException($"Item type {itemType} is not an appointment")
			Return New AppointmentItem()
		End Function

		''' <summary>
		''' The type argument is ignored in this stub; Outlook's GetNamespace supports only "MAPI".
		''' </summary>
		Public Function GetNamespace(type As String) As [NameSpace]
			Return New [NameSpace]()
		End Function
	End Class

	Public Class [NameSpace]
		Public Function GetItemFromID(entryId As String) As AppointmentItem
			Return AppointmentItem.Load(entryId)
		End Function
	End Class

	Public Class AppointmentItem
		Public Property Subject As String
		Public Property Location As String
		Public Property Body As String
		Public Property Start As Date
		''' <summary>Minutes.</summary>
		Public Property Duration As Integer = 30
		Public Property ReminderSet As Boolean
		''' <summary>
		''' Settable here, while Outlook's EntryID is read-only and is given by the store when the
		''' item is first saved.
		''' </summary>
		Public Property EntryID As String

		Public ReadOnly Property [End] As Date
			Get
				Return Start.AddMinutes(Duration)
			End Get
		End Property

		Private Shared Function FileOf(entryId As String) As String
			Return Path.Combine(Application.CalendarFolder(), entryId & ".ics")
		End Function

		Public Sub Save()
			If String.IsNullOrEmpty(EntryID) Then EntryID = Guid.NewGuid().ToString("N").ToUpperInvariant()
			Dim sb As New StringBuilder
			For Each line In {"BEGIN:VCALENDAR", "VERSION:2.0", "PRODID:-//Outlook stand-in//EN", "BEGIN:VEVENT",
				$"UID:{EntryID}", $"DTSTAMP:{Date.UtcNow:yyyyMMdd\THHmmss\Z}", $"DTSTART:{Start:yyyyMMdd\THHmmss}",
				$"DTEND:{[End]:yyyyMMdd\THHmmss}", $"SUMMARY:{Escape(Subject)}", $"LOCATION:{Escape(Location)}",
				$"DESCRIPTION:{Escape(Body)}", "END:VEVENT", "END:VCALENDAR"}
				sb.Append(line).Append(vbCrLf)
			Next
			File.WriteAllText(FileOf(EntryID), sb.ToString())
		End Sub

		Public Sub Display(Optional modal As Boolean = False)
			Trace.WriteLine($"Outlook stand-in: would display appointment ""{Subject}"" ({FileOf(EntryID)})")
		End Sub

		Friend Shared Function Load(entryId As String) As AppointmentItem
			Dim file = FileOf(entryId)
			If Not IO.File.Exists(file) Then Throw New COMException("The item could not be found.")
			Dim item As New AppointmentItem With {.EntryID = entryId}
			Dim values As New Dictionary(Of String, String)
			For Each l In IO.File.ReadAllLines(file).Where(Function(x) x.Contains(":"))
				values(l.Substring(0, l.IndexOf(":"c))) = l.Substring(l.IndexOf(":"c) + 1)
			Next
			item.Subject = Unescape(values("SUMMARY"))
			item.Location = Unescape(values("LOCATION"))
			item.Body = Unescape(values("DESCRIPTION"))
			item.Start = Date.ParseExact(values("DTSTART"), "yyyyMMdd\THHmmss", Globalization.CultureInfo.InvariantCulture)
			item.Duration = CInt((Date.ParseExact(values("DTEND"), "yyyyMMdd\THHmmss", Globalization.CultureInfo.InvariantCulture) - item.Start).TotalMinutes)
			Return item
		End Function

		Private Shared Function Escape(text As String) As String
			Return If(text, "").Replace("\", "\\").Replace(";", "\;").Replace(",", "\,").Replace(vbCrLf, "\n").Replace(vbLf, "\n")
		End Function

		Private Shared Function Unescape(text As String) As String
			Return text.Replace("\n", vbCrLf).Replace("\,", ",").Replace("\;", ";").Replace("\\", "\")
		End Function
	End Class

End Namespace
