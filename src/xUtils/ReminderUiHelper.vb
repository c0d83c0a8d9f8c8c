Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports Belnorex.Actions
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.xUi

Namespace xUtils

	''' <summary>Fields a reminder grid loads so a row can be opened on its record.</summary>
	Public NotInheritable Class ReminderHelper
		Private Sub New()
		End Sub

		''' <summary>
		''' Lists exactly the fields FromRecord reads, so a grid loaded with them yields a full set
		''' of OpenReminderArgs.
		''' </summary>
		Public Shared Function GetViewProperties() As IEnumerable(Of OperandProperty)
			Return {Note.Fields.ID, Note.Fields.Sale.ID, Note.Fields.Job.ID, Note.Fields.Client.ID, Note.Fields.Dealer.ID}
		End Function
	End Class

	''' <summary>Opens a reminder (a note) on the record it belongs to, with the note shown.</summary>
	Public NotInheritable Class ReminderUiHelper
		Private Sub New()
		End Sub

		''' <summary>
		''' Each link ID is 0 when the note has no link of that kind, and OpenReminder treats only
		''' positive IDs as links.
		''' </summary>
		Public Class OpenReminderArgs
			Public Property NoteId As Integer
			Public Property SaleId As Integer
			Public Property JobId As Integer
			Public Property ClientId As Integer
			Public Property DealerId As Integer

			''' <summary>Reads the note's links from the database.</summary>
			Public Shared Function FromNoteId(noteId As Integer) As OpenReminderArgs
				' The IDs are copied into plain integers before the session is disposed at End
				' Using, so the result does not depend on the session.
				Using session = DataModule.CreateSession()
					Dim n = session.GetObjectByKey(Of Note)(noteId)
					If n Is Nothing Then Throw New ArgumentException($"Reminder {noteId} does not exist")
					Return New OpenReminderArgs With {.NoteId = n.ID,
						.SaleId = If(n.Sale Is Nothing, 0, n.Sale.ID), .JobId = If(n.Job Is Nothing, 0, n.Job.ID),
						.ClientId = If(n.Client Is Nothing, 0, n.Client.ID), .DealerId = If(n.Dealer Is Nothing, 0, n.Dealer.ID)}
				End Using
			End Function

			''' <summary>Reads the links from a grid row loaded with ReminderHelper.GetViewProperties.</summary>
			Public Shared Function FromRecord(record As ViewRecord) As OpenReminderArgs
				' Nothing and DBNull both become 0, which matches how FromNoteId records a missing
				' link.
				Dim id = Function(f As OperandProperty) If(record(f) Is Nothing OrElse IsDBNull(record(f)), 0, CInt(record(f)))
				Return New OpenReminderArgs With {.NoteId = id(Note.Fields.ID), .SaleId = id(Note.Fields.Sale.ID),
					.JobId = id(Note.Fields.Job.ID), .ClientId = id(Note.Fields.Client.ID), .DealerId = id(Note.Fields.Dealer.ID)}
			End Function
		End Class

		Public Shared Sub OpenReminder(handler As FormHandlerBase, args As OpenReminderArgs)
			' A note on a sale opens with the Notes view type, and any other note opens with Note.
			' Both carry the note ID so the form can show it.
			Dim actions As New FormActionCollection(New ActionView(If(args.SaleId > 0, ActionView.ItemTypeEnum.Notes, ActionView.ItemTypeEnum.Note), args.NoteId))
			' The first positive ID wins, in the order sale, job, client, dealer. For example,
			' SaleId 0, JobId 7, ClientId 3 opens job 7.
			If args.SaleId > 0 Then
				handler.OpenDetailForm(Of Sale)(args.SaleId, actions)
			ElseIf args.JobId > 0 Then
				handler.OpenDetailForm(Of Job)(args.JobId, actions)
			ElseIf args.ClientId > 0 Then
				handler.OpenDetailForm(Of Entity)(args.ClientId, actions)
			ElseIf args.DealerId > 0 Then
				handler.OpenDetailForm(Of Dealer)(args.DealerId, actions)
			Else
				' Reached only when all four link IDs are 0 or less.
				MessageBox.Show("This reminder is not linked to a sale, job, client or partner.", "Reminder",
								MessageBoxButtons.OK, MessageBoxIcon.Information)
			End If
		End Sub

		Public Shared Sub OpenReminder(handler As FormHandlerBase, record As ViewRecord, owner As Control)
			' A missing row opens nothing. Otherwise its fields go through FromRecord to the other
			' overload.
			If record Is Nothing Then Return
			OpenReminder(handler, OpenReminderArgs.FromRecord(record))
		End Sub
	End Class

End Namespace
