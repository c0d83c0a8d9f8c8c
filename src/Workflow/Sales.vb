' Records sale workflow steps (creation, completion, uncompletion, approval and unapproval) as
' notes in the sale's own session, and can also email them to the dealer manager. Each shared
' method on Sales does the same things in order. It returns early when the sale is missing,
' changes the sale's state where the step calls for it, and writes a Note. It commits the session
' when that session is in a transaction. It then asks the user in a Yes/No dialog whether to send
' the note by email. Exceptions inside each Try block come back as a failed WorkflowResult instead
' of being thrown.
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions


Namespace Workflow

Public Class Sales

    ''' <summary>
    ''' The note here is tied to the sale's dealer rather than added to sale.Notes. The text is
    ''' built and saved before the Try block, so an error while reading the sale's category, client,
    ''' creator or dealer assignment, or while saving, reaches the caller as an exception. This
    ''' method never commits, so whether the note is persisted depends on how the caller handles the
    ''' session.
    ''' </summary>
    Public Shared Function NewSale(sale As Sale) As WorkflowResult
        If sale Is Nothing Then Return New WorkflowResult("Workflow process failed: Sale was missing")

        Dim uow As BelnorexSession = sale.Session
        Dim wfNote As New Note(uow)
        wfNote.Dealer = sale.Dealer
        ' Placeholders in order: category title, sale ID, client trading name, creator, primary
        ' salesperson. When CreatedBy is Nothing, the current user's full name from ISession is
        ' used as the creator instead.
        Dim notes As String = String.Format("{0} Sale #{1} for client {2} has been created by {3} for sales person {4}",
                                            sale.Category.Title,
                                            sale.ID,
                                            sale.Client.TradingName,
                                            If(sale.CreatedBy Is Nothing, sale.ISession.GetUserInfo(False).Fullname, sale.CreatedBy.Fullname),
                                            sale.PrimaryDealerAssignment.SalePerson)

        wfNote.Notes = notes
        wfNote.Save(False, False, False)
        Try
            Dim emails As New List(Of Communication.EmailAddress)
            ' The dealer manager is added only when they are not the current user, so nobody is
            ' emailed about their own action. With no manager the list stays empty and no dialog
            ' appears.
            If sale.DealerManager IsNot Nothing AndAlso sale.DealerManager.ID <> sale.ISession.UserId Then
                emails.Add(sale.DealerManager.ToBelnorexEmailAddress(False))
            End If
            If emails.Count > 0 Then
                Dim send As Boolean = True
                Dim subject As String = "New Sale"
                ' Answering No only skips the email. The note has already been saved, so the
                ' workflow still reports success.
                If DevExpress.XtraEditors.XtraMessageBox.Show("Do you wish to send this " & subject & " notification via email?", "Send " & subject & " Notification", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    send = False
                End If
                If send Then
                    wfNote.SendNotification(emails, "", "", False, False, Nothing)
                End If
            End If

            ' Success is returned whether or not an email was sent.
            Return New WorkflowResult
        Catch ex As Exception
            Return New WorkflowResult(String.Format("Workflow process failed: Unexpected Error Occurred ({0})", ex.Message), ex)
        End Try

    End Function

    ''' <summary>
    ''' Clears the completion marker by passing Nothing, then adds a note to the sale's Notes
    ''' collection with the reason appended as given. In VB, &amp; treats a Nothing reason as an
    ''' empty string, so the note then ends right after the colon.
    ''' </summary>
    Public Shared Function UncompleteSale(Sale As Sale, Reason As String) As WorkflowResult

        If Sale Is Nothing Then Return New WorkflowResult("Workflow process failed: Sale was missing")

        Dim uow As DevExpress.Xpo.UnitOfWork = Sale.Session
        Try
            Sale.SetCompleted(Nothing)
            Dim wfNote As New Note(uow)
            Sale.Notes.Add(wfNote)
            wfNote.Notes = "Sale has been uncompleted, the reason stated was: " & Reason
            ' The note is saved before the sale. The same save order is used in every
            ' state-changing method below.
            wfNote.Save(True, False, False)
            Sale.Save(True, False, False)

            ' The commit runs only when the session is in a transaction, and it happens before the
            ' email step. If the dialog or sending then throws, the state change is already
            ' committed, but the method still returns a failed result.
            If TypeOf uow Is DevExpress.Xpo.UnitOfWork AndAlso DirectCast(uow, DevExpress.Xpo.Session).InTransaction Then
                uow.CommitChanges()
            End If

            Dim emails As New List(Of Communication.EmailAddress)
            If Sale.DealerManager IsNot Nothing AndAlso Sale.DealerManager.ID <> Sale.ISession.UserId Then
                emails.Add(Sale.DealerManager.ToBelnorexEmailAddress(False))
            End If
            If emails.Count > 0 Then
                Dim send As Boolean = True
                Dim subject As String = "Sale Uncompleted"
                If DevExpress.XtraEditors.XtraMessageBox.Show("Do you wish to send this " & subject & " notification via email?", "Send " & subject & " Notification", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    send = False
                End If
                If send Then
                    wfNote.SendNotification(emails, "", "", False, False, Nothing)
                End If
            End If

            Return New WorkflowResult
        Catch ex As Exception
            Return New WorkflowResult(String.Format("Workflow process failed: Unexpected Error Occurred ({0})", ex.Message), ex)
        End Try

    End Function

    ''' <summary>
    ''' Stamps the sale as completed by the current user and adds a note with a follow-up reminder.
    ''' Apart from the dialog wording, the commit and email steps match UncompleteSale.
    ''' </summary>
    Public Shared Function CompleteSale(Sale As Sale) As WorkflowResult

        If Sale Is Nothing Then Return New WorkflowResult("Workflow process failed: Sale was missing")

        Dim uow As DevExpress.Xpo.UnitOfWork = Sale.Session
        Try
            Sale.SetCompleted(Sale.ISession.GetCurrentUser())
            Dim wfNote As New Note(uow)
            Sale.Notes.Add(wfNote)
            wfNote.Notes = "Sale has been marked as completed and is now awaiting approval"
            wfNote.ReminderAction = "Check progress of sale approval"
            ' The reminder falls seven days after the server's date rather than the local clock.
            ' For example, a server date of day 10 gives a reminder due on day 17.
            wfNote.ReminderDue = Communication.CurrentBmsClient.GetServerDate(0).AddDays(7)
            wfNote.Save(True, False, False)
            Sale.Save(True, False, False)

            If TypeOf uow Is DevExpress.Xpo.UnitOfWork AndAlso DirectCast(uow, DevExpress.Xpo.Session).InTransaction Then
                uow.CommitChanges()
            End If

            Dim emails As New List(Of Communication.EmailAddress)
            If Sale.DealerManager IsNot Nothing AndAlso Sale.DealerManager.ID <> Sale.ISession.UserId Then
                emails.Add(Sale.DealerManager.ToBelnorexEmailAddress(False))
            End If
            If emails.Count > 0 Then
                Dim send As Boolean = True
                Dim subject As String = "Sale Completed"
                If DevExpress.XtraEditors.XtraMessageBox.Show("Do you wish to send this " & subject & " notification via email?", "Send " & subject & " Notification", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    send = False
                End If
                If send Then
                    wfNote.SendNotification(emails, "", "", False, False, Nothing)
                End If
            End If


            Return New WorkflowResult
        Catch ex As Exception
            Return New WorkflowResult(String.Format("Workflow process failed: Unexpected Error Occurred ({0})", ex.Message), ex)
        End Try

    End Function

    ''' <summary>
    ''' Clears approval by passing Nothing and records the reason in a note. The note's reminder
    ''' asks for the issues to be resolved and the sale re-submitted.
    ''' </summary>
    Public Shared Function UnapproveSale(Sale As Sale, Reason As String) As WorkflowResult

        If Sale Is Nothing Then Return New WorkflowResult("Workflow process failed: Sale was missing")

        Dim uow As DevExpress.Xpo.UnitOfWork = Sale.Session
        Try
            Sale.SetApproved(Nothing)
            Dim wfNote As New Note(uow)
            Sale.Notes.Add(wfNote)
            wfNote.Notes = "Sale has been unapproved, the reason stated was: " & Reason
            ' No days are added here, so the reminder is due on the current server date itself.
            ' The follow-up is therefore due at once, unlike the seven-day reminders on completion
            ' and approval.
            wfNote.ReminderDue = Communication.CurrentBmsClient.GetServerDate(0)
            wfNote.ReminderAction = "Resolve issues and re-submit sale for approval"
            wfNote.Save(True, False, False)
            Sale.Save(True, False, False)

            If TypeOf uow Is DevExpress.Xpo.UnitOfWork AndAlso DirectCast(uow, DevExpress.Xpo.Session).InTransaction Then
                uow.CommitChanges()
            End If

            Dim emails As New List(Of Communication.EmailAddress)
            If Sale.DealerManager IsNot Nothing AndAlso Sale.DealerManager.ID <> Sale.ISession.UserId Then
                emails.Add(Sale.DealerManager.ToBelnorexEmailAddress(False))
            End If
            If emails.Count > 0 Then
                Dim send As Boolean = True
                Dim subject As String = "Sale Unapproved"
                If DevExpress.XtraEditors.XtraMessageBox.Show("Do you wish to send this " & subject & " notification via email?", "Send " & subject & " Notification", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    send = False
                End If
                If send Then
                    wfNote.SendNotification(emails, "", "", False, False, Nothing)
                End If
            End If

            Return New WorkflowResult
        Catch ex As Exception
            Return New WorkflowResult(String.Format("Workflow process failed: Unexpected Error Occurred ({0})", ex.Message), ex)
        End Try

    End Function

    ''' <summary>
    ''' Stamps approval with the current user and adds a seven-day progress reminder taken from the
    ''' server date. Otherwise it follows the same sequence as CompleteSale, with its own note text
    ''' and dialog subject.
    ''' </summary>
    Public Shared Function ApproveSale(Sale As Sale) As WorkflowResult

        If Sale Is Nothing Then Return New WorkflowResult("Workflow process failed: Sale was missing")

        Dim uow As DevExpress.Xpo.UnitOfWork = Sale.Session
        Try
            Sale.SetApproved(Sale.ISession.GetCurrentUser())
            Dim wfNote As New Note(uow)
            Sale.Notes.Add(wfNote)
            wfNote.Notes = "Sale has been marked as approved and is ready for processing"
            wfNote.ReminderAction = "Check progress of sale"
            wfNote.ReminderDue = Communication.CurrentBmsClient.GetServerDate(0).AddDays(7)
            wfNote.Save(True, False, False)
            Sale.Save(True, False, False)

            If TypeOf uow Is DevExpress.Xpo.UnitOfWork AndAlso DirectCast(uow, DevExpress.Xpo.Session).InTransaction Then
                uow.CommitChanges()
            End If

            Dim emails As New List(Of Communication.EmailAddress)
            If Sale.DealerManager IsNot Nothing AndAlso Sale.DealerManager.ID <> Sale.ISession.UserId Then
                emails.Add(Sale.DealerManager.ToBelnorexEmailAddress(False))
            End If
            If emails.Count > 0 Then
                Dim send As Boolean = True
                Dim subject As String = "Sale Approved"
                If DevExpress.XtraEditors.XtraMessageBox.Show("Do you wish to send this " & subject & " notification via email?", "Send " & subject & " Notification", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    send = False
                End If
                If send Then
                    wfNote.SendNotification(emails, "", "", False, False, Nothing)
                End If
            End If


            Return New WorkflowResult
        Catch ex As Exception
            Return New WorkflowResult(String.Format("Workflow process failed: Unexpected Error Occurred ({0})", ex.Message), ex)
        End Try

    End Function
End Class

''' <summary>
''' Outcome of a workflow call. Success is True only when the parameterless constructor is used;
''' both error constructors set it to False. Exception is filled only by the two-argument form,
''' which the catch blocks use. A "Sale was missing" failure therefore carries an ErrorMessage but a
''' Nothing Exception, so callers must check for Nothing before using it.
''' </summary>
Public Class WorkflowResult
    Public Property Success As Boolean
    Public Property Exception As Exception
    Public Property ErrorMessage As String

    ''' <summary>
    ''' Used for every successful path. ErrorMessage and Exception stay Nothing here.
    ''' </summary>
    Sub New()
        Success = True
    End Sub
    Sub New(ErrorMessage As String)
        Me.ErrorMessage = ErrorMessage
        Success = False
    End Sub
    Sub New(ErrorMessage As String, Exception As Exception)
        Me.ErrorMessage = ErrorMessage
        Me.Exception = Exception
        Success = False
    End Sub
End Class

End Namespace
