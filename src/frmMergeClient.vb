' Merges one client record into another, or removes it together with its related records when no
' destination is given, and shows progress in a dialog. The Shown handler binds the log list and
' runs MergeClient on a worker thread. Every UI update from that thread goes through helper
' methods that marshal to the form with Invoke. MergeClient loads both clients and requests server
' locks on them, then loads each related collection through the shared Session. It checks that no
' related sale, job or agreement is locked by another user, then reassigns or deletes the related
' records, commits, deletes the source's audit rows and deletes the source. Each failure path
' calls ResetLocks before the form closes, and ResetLocks walks the lock lists filled during the
' checks.
Imports Belnorex.Communication
Imports Belnorex.Communication.Services
Imports Belnorex.Data.Objects
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.ComponentModel
Imports System.Threading
Imports System.Threading.Tasks
Imports Belnorex.Data
Imports Belnorex.Extensions

Public Class frmMergeClient

    ''' <summary>
    ''' Agreements that passed the lock check, kept in check order; ResetAgreementLocks reports them
    ''' and then clears the list.
    ''' </summary>
    Private AgreementsLocked As New List(Of Agreement)
    ''' <summary>
    ''' Related collections filled in MergeClient from Session, each by criteria on SourceClientId;
    ''' the merge phases read them again, so those phases depend on the load section having run
    ''' first.
    ''' </summary>
    Private RelatedAssets As XPCollection(Of EntityAsset)
    Private RelatedSales As XPCollection(Of Sale)
    Private RelatedJobs As XPCollection(Of Job)
    Private RelatedVendorServiceQualification As XPCollection(Of VendorServiceQualification)
    Private RelatedAgreements As XPCollection(Of Agreement)
    Private RelatedNotes As XPCollection(Of Note)
    Private RelatedSaleCategories As XPCollection(Of SaleCategory)
    Private RelatedSiteNotes As XPCollection(Of EntitySiteNote)
    Private RelatedVendorServices As XPCollection(Of VendorService)
    Private RelatedRemoteAccess As XPCollection(Of EntityRemoteAccess)
    Private RelatedInterestLevels As XPCollection(Of EntityInterestLevel)
    Private RelatedAttachments As XPCollection(Of Attachment)
    ''' <summary>
    ''' Jobs and sales that passed their lock check; like AgreementsLocked, these lists only grow
    ''' during the checks and are emptied by ResetLocks.
    ''' </summary>
    Private JobsLocked As New List(Of Job)
    Private SalesLocked As New List(Of Sale)
    Public IsCancelled As Boolean = True
    ''' <summary>
    ''' Set once in the constructor. A DestinationClientId of zero or less leaves DestinationClient
    ''' as Nothing, and then every merge phase deletes related records instead of moving them.
    ''' </summary>
    Private SourceClientId As Integer
    Private DestinationClientId As Integer
    Private SourceClient As Entity
    Private DestinationClient As Entity
    ''' <summary>
    ''' Bound to lstResult in the Shown handler; Log inserts at index 0 so the newest entry shows
    ''' first.
    ''' </summary>
    Private LogData As New BindingList(Of String)
    Private MergeThread As Thread
    Private CancelToken As New CancellationTokenSource
    ''' <summary>
    ''' One session, created when the form is constructed. Every object loaded, changed and
    ''' committed in MergeClient belongs to it, so reference assignments such as itm.Client =
    ''' DestinationClient stay within one session, as XPO requires.
    ''' </summary>
    Private Session As BelnorexSession = DataModule.CreateSession()
    ''' <summary>
    ''' Only stores the two IDs; no record is loaded until MergeClient runs after the form is shown.
    ''' </summary>
    Public Sub New(SourceClientId As Integer, DestinationClientId As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.SourceClientId = SourceClientId
        Me.DestinationClientId = DestinationClientId

    End Sub

    Private Sub frmResults_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Matches the log list background to the form and hides the progress bar until a phase
        ' calls ResetProgress.
        Me.lstResult.BackColor = Me.BackColor
        ProgressVisible(False)

    End Sub

    Public Function CheckCancel() As Boolean

        Return CancelToken.IsCancellationRequested

    End Function

    ''' <summary>
    ''' Builds the HTML-formatted caption on the UI thread from the loaded entities. SourceClient
    ''' must already be loaded, and the "to" line is added only when a destination exists.
    ''' </summary>
    Private Sub UpdateCaptions()

        Me.Invoke(Sub()

                      lblDetail.Text = String.Format("<b>Merging Client Details</b><br><b>from</b> {0} ({1})<br>", SourceClient.TradingName, SourceClient.ID)
                      If DestinationClient IsNot Nothing Then
                          lblDetail.Text += String.Format("<b>to</b> {0} ({1})", DestinationClient.TradingName, DestinationClient.ID)
                      End If

                  End Sub)

    End Sub

    ''' <summary>
    ''' Closes the form through Invoke because MergeClient calls this from a worker thread; each
    ''' early exit and the normal end of a merge finish here.
    ''' </summary>
    Private Sub FinishMerge()

        Me.Invoke(Sub()

                      Me.Close()

                  End Sub)

    End Sub

    ''' <summary>
    ''' Walks the agreements collected during the lock check and advances the progress bar and
    ''' status for each one. It then clears the list, so a later ResetLocks call finds it empty and
    ''' shows nothing. Example: with 3 agreements the bar is set to maximum 3 and ends at 3.
    ''' </summary>
    Private Sub ResetAgreementLocks()


        If AgreementsLocked.Count > 0 Then
            UpdateStatus("Unlocking Agreements")

            ResetProgress(AgreementsLocked.Count)

            For Each itm In AgreementsLocked
                UpdateProgressValueIncrement()
                UpdateStatus("Unlocking Agreement " & itm.ID)

            Next
            AgreementsLocked.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as ResetAgreementLocks, applied to the jobs collected during the job lock
    ''' check.
    ''' </summary>
    Private Sub ResetJobLocks()

        If JobsLocked.Count > 0 Then
            UpdateStatus("Unlocking Jobs")

            ResetProgress(JobsLocked.Count)

            For Each itm In JobsLocked
                UpdateProgressValueIncrement()
                UpdateStatus("Unlocking Job " & itm.ID)

            Next
            JobsLocked.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as ResetAgreementLocks, applied to the sales collected during the sale lock
    ''' check.
    ''' </summary>
    Private Sub ResetSaleLocks()


        If SalesLocked.Count > 0 Then
            UpdateStatus("Unlocking Sales")

            ResetProgress(SalesLocked.Count)

            For Each itm In SalesLocked
                UpdateProgressValueIncrement()
                UpdateStatus("Unlocking Sale " & itm.ID)

            Next
            SalesLocked.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Runs the three reset steps in a fixed order: jobs, sales, then agreements. It is called on
    ''' each failed lock check, at the end of a merge and from the Shown handler's catch. Because
    ''' each list is cleared, repeated calls only report what was added since the previous call.
    ''' </summary>
    Private Sub ResetLocks()

        ResetJobLocks()
        ResetSaleLocks()
        ResetAgreementLocks()

    End Sub

    ''' <summary>
    ''' Sets the status label through Invoke. It writes the same label as UpdateStatus, so the next
    ''' UpdateStatus call replaces this text.
    ''' </summary>
    Private Sub UpdateLoading(LoadingText As String)

        Me.Invoke(Sub(Text As String)

                      Me.lblStatus.Text = LoadingText

                  End Sub, LoadingText)

    End Sub

    ''' <summary>
    ''' Shows the message box on the UI thread. Invoke waits for the delegate to finish, so the
    ''' worker is blocked until the user dismisses the box, and the FinishMerge call that follows in
    ''' MergeClient closes the form only after that.
    ''' </summary>
    Private Sub ShowMessage(MessageText As String, TitleText As String, BoxButtons As MessageBoxButtons, BoxIcon As MessageBoxIcon)

        Me.Invoke(Sub(Message As String, Title As String, Buttons As MessageBoxButtons, Icon As MessageBoxIcon)

                      XtraMessageBox.Show(Message, Title, Buttons, Icon)

                  End Sub, MessageText, TitleText, BoxButtons, BoxIcon)

    End Sub

    ''' <summary>
    ''' Each progress helper passes its value as an Invoke argument and applies it to prgStatus on
    ''' the UI thread.
    ''' </summary>
    Private Sub ProgressVisible(ProgressVisible As Boolean)

        Me.Invoke(Sub(Visible As Boolean)

                      Me.prgStatus.Visible = Visible

                  End Sub, ProgressVisible)

    End Sub

    ''' <summary>
    ''' Sets the maximum, zeroes the value and shows the bar in one Invoke. The nested helpers call
    ''' Invoke again from the UI thread, where Control.Invoke runs the delegate directly. Example:
    ''' ResetProgress(4) followed by four increments leaves the bar at 4 of 4.
    ''' </summary>
    Private Sub ResetProgress(MaxCount As Integer)

        Me.Invoke(Sub(Max As Integer)

                      UpdateProgressMax(Max)
                      UpdateProgressValue(0)
                      ProgressVisible(True)

                  End Sub, MaxCount)

    End Sub

    Private Sub UpdateProgressMax(MaxProgress As Integer)

        Me.Invoke(Sub(Max As Integer)

                      Me.prgStatus.Properties.Maximum = Max

                  End Sub, MaxProgress)

    End Sub

    ''' <summary>
    ''' Adds to EditValue, which is typed Object, so the addition is resolved at run time against
    ''' the value ResetProgress stored. Each merge phase calls this once per item.
    ''' </summary>
    Private Sub UpdateProgressValueIncrement(Optional IncrementAmount As Integer = 1)

        Me.Invoke(Sub(IncrementBy As Integer)

                      Me.prgStatus.EditValue += IncrementBy

                  End Sub, IncrementAmount)

    End Sub

    Private Sub UpdateProgressValue(CurrentProgress As Integer)

        Me.Invoke(Sub(Value As Integer)

                      Me.prgStatus.EditValue = Value

                  End Sub, CurrentProgress)

    End Sub

    Private Sub UpdateStatus(StatusText As String)

        Me.Invoke(Sub(Text As String)

                      Me.lblStatus.Text = Text

                  End Sub, StatusText)

    End Sub

    ''' <summary>
    ''' Marshals to the UI thread because LogData is bound to lstResult, and changes to a bound
    ''' BindingList raise list-changed events that update the control.
    ''' </summary>
    Private Sub Log(LogText As String)

        Me.Invoke(Sub(Text As String)

                      LogData.Insert(0, Text)

                  End Sub, LogText)

    End Sub


    Private Sub TableLayoutPanel2_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    ''' <summary>
    ''' Binds the log before starting work so the first Log entries appear, then awaits MergeClient
    ''' on the thread pool so the form stays responsive. An exception thrown anywhere in MergeClient
    ''' surfaces at the Await. The catch then reports the locks already collected, shows the full
    ''' error and closes the form.
    ''' </summary>
    Private Async Sub frmMergeClient_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Me.lstResult.DataSource = LogData

        Try
            Await Task.Run(AddressOf MergeClient)
        Catch ex As Exception
            ResetLocks()
            ShowMessage("The merge could not be completed, error: " & ex.ToFullMessage, "Merge Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Runs the whole merge on a worker thread. Control takes one of two routes: an early exit
    ''' through FinishMerge after a message, or every phase through to the commit and deletion of
    ''' the source. The phases that read the collections depend on the load section having filled
    ''' them.
    ''' </summary>
    Private Async Function MergeClient() As Task

        'load the client details
        UpdateStatus("Loading Client Records")
        ' GetObjectByKey returns Nothing when no row has the key. The check below handles that
        ' case for the source; a missing destination simply leaves DestinationClient as Nothing,
        ' which turns the merge into a removal.
        SourceClient = Session.GetObjectByKey(Of Entity)(SourceClientId)
        If DestinationClientId > 0 Then
            DestinationClient = Session.GetObjectByKey(Of Entity)(DestinationClientId)
        End If

        If SourceClient Is Nothing Then
            ShowMessage("Could not load Source Client with ID " & SourceClientId, "Source Client Loading Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            FinishMerge()
            Exit Function
        End If

        UpdateCaptions()
        'apply row locks

        Await Task.Run(Sub()

                           ' Requests a lock on the source through the communication client and
                           ' passes the returned lock holder and time to SetLock before the
                           ' LockedBy checks below run.
                           Dim LockResult As LockObjectResult = CommunicationModule.CurrentBmsClient.SetObjectLock(Of Entity)(SourceClient.ID, True, 0)
                           SourceClient.SetLock(LockResult.LockedByUserId, LockResult.LockedOn)

                           If DestinationClient IsNot Nothing Then
                               Dim DestinationLockResult As LockObjectResult = CommunicationModule.CurrentBmsClient.SetObjectLock(Of Entity)(DestinationClient.ID, True, 0)
                               DestinationClient.SetLock(DestinationLockResult.LockedByUserId, DestinationLockResult.LockedOn)
                           End If

                       End Sub)

        Log("Client Records Loaded")

        UpdateStatus("Checking Client Locks")

        ' If the lock belongs to someone else, the merge stops. When LockedBy is Nothing, the
        ' lifted comparison gives Nothing, which If treats as False, so the merge continues.
        If SourceClient.LockedBy?.ID <> Session.UserId Then
            UpdateStatus("Obtaining Client lock failed")
            ShowMessage(SourceClient.LockedBy.Fullname & " currently has this client locked, please make sure no body is in the record before merging", "Cannot Merge", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            FinishMerge()
            Exit Function
        End If

        ' The destination is checked only when one was loaded; a removal without a destination
        ' needs only the source lock.
        If DestinationClient IsNot Nothing _
            AndAlso DestinationClient.LockedBy?.ID <> Session.UserId Then
            UpdateStatus("Obtaining Client lock failed")
            ShowMessage(DestinationClient.LockedBy.Fullname & " currently has this client locked, please make sure no body is in the record before merging", "Cannot Merge", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            FinishMerge()
            Exit Function
        End If

        Log("Client Locks Engaged")


        '************************
        'find all related records
        '************************

        'sales 
        UpdateStatus("Loading Related Sales")
        ' Sales match when the source is either the client or the billing client. One sale can
        ' therefore reference the source in one field and another client in the other; the merge
        ' phase later changes only the matching field.
        RelatedSales = New XPCollection(Of Sale)(Session, CriteriaOperator.Or((Sale.Fields.Client.ID = SourceClientId), (Sale.Fields.ClientToBill.ID = SourceClientId)))
        Log(RelatedSales.Count & " sales loaded")

        'jobs 
        UpdateStatus("Loading Related Jobs")
        RelatedJobs = New XPCollection(Of Job)(Session, CriteriaOperator.Or((Job.Fields.Client.ID = SourceClientId), (Job.Fields.BillTo.ID = SourceClientId)))
        Log(RelatedJobs.Count & " jobs loaded")

        'agreements 
        UpdateStatus("Loading Related Agreements")
        ' Agreements are matched on client or bill-to client, with the criteria built from
        ' CallPlan's field names.
        RelatedAgreements = New XPCollection(Of Agreement)(Session, CriteriaOperator.Or((CallPlan.Fields.Client.ID = SourceClientId), (CallPlan.Fields.BillToClient.ID = SourceClientId)))
        Log(RelatedAgreements.Count & " agreements loaded")

        'vendor services 
        UpdateStatus("Loading Related Vendor Services")
        RelatedVendorServices = New XPCollection(Of VendorService)(Session, New BinaryOperator(VendorService.Fields.Site.ID, New OperandValue(SourceClientId), BinaryOperatorType.Equal))
        Log(RelatedVendorServices.Count & " vendor services loaded")

        'vendor service qualifications 
        UpdateStatus("Loading Related Vendor Service Qualifications")
        RelatedVendorServiceQualification = New XPCollection(Of VendorServiceQualification)(Session, New BinaryOperator(VendorServiceQualification.Fields.Site.ID, New OperandValue(SourceClientId), BinaryOperatorType.Equal))
        Log(RelatedVendorServiceQualification.Count & " vendor services loaded")

        'Notes
        UpdateStatus("Loading Related Notes")
        RelatedNotes = New XPCollection(Of Note)(Session, (Note.Fields.Client.ID = SourceClientId))
        Log(RelatedNotes.Count & " notes loaded")


        'attachments
        UpdateStatus("Loading Related Attachments")
        ' Attachments are not linked by reference. They are matched by link type and link ID, so
        ' only attachments of the client-details type whose LinkID equals the source ID are
        ' loaded.
        RelatedAttachments = New XPCollection(Of Attachment)(Session, CriteriaOperator.And((Attachment.Fields.LinkType = BelnorexObjectType.ClientDetails), (Attachment.Fields.LinkID = SourceClientId)))
        Log(RelatedAttachments.Count & " attachments loaded")

        'sale categories 
        UpdateStatus("Related Sale Categories")
        RelatedSaleCategories = New XPCollection(Of SaleCategory)(Session, (SaleCategory.Fields.BillingClient.ID = SourceClientId))
        Log(RelatedSaleCategories.Count & " sale categories loaded")

        'site notes 
        UpdateStatus("Loading Related Site Notes")
        RelatedSiteNotes = New XPCollection(Of EntitySiteNote)(Session, (EntitySiteNote.Fields.Client.ID = SourceClientId))
        Log(RelatedSiteNotes.Count & " site notes loaded")

        'remote access
        UpdateStatus("Loading Related Remote Access")
        RelatedRemoteAccess = New XPCollection(Of EntityRemoteAccess)(Session, (EntityRemoteAccess.Fields.Client.ID = SourceClientId))
        Log(RelatedRemoteAccess.Count & " remote accesses loaded")

        'interest levels
        UpdateStatus("Loading Related Interest Levels")
        RelatedInterestLevels = New XPCollection(Of EntityInterestLevel)(Session, (EntityInterestLevel.Fields.Client.ID = SourceClientId))
        Log(RelatedInterestLevels.Count & " interest levels loaded")

        'assets
        UpdateStatus("Loading Related Assets")
        RelatedAssets = New XPCollection(Of EntityAsset)(Session, (EntityAsset.Fields.Client.ID = SourceClientId))
        Log(RelatedAssets.Count & " assets loaded")


        '*******************************
        'Check no related sales locked
        '******************************
        UpdateStatus("Checking no related sales locked")
        ' Each sale is checked in order and added to SalesLocked only after it passes. A sale with
        ' no lock holder, or one held by the current user, passes. Example: with five sales and
        ' the third held by another user, two sales are in SalesLocked when ResetLocks runs, so it
        ' reports two and clears the list.
        ResetProgress(RelatedSales.Count)
        For Each itm In RelatedSales
            UpdateProgressValueIncrement()
            UpdateStatus("Locking Sale " & itm.ID)
            If itm.LockedBy IsNot Nothing AndAlso (itm.LockedBy.ID <> Session.UserId) Then
                ShowMessage("Sale " & itm.ID & " is locked by " & itm.LockedBy.Fullname & ", please ensure all users are out first before proceeding", "Sale Locked, cannot merge", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ResetLocks()
                FinishMerge()
                Return
            End If

            SalesLocked.Add(itm)
        Next
        Log("All Sales ready to be merged")

        '*******************************
        'Check no related jobs locked
        '******************************
        UpdateStatus("Checking no related jobs locked")
        ' Jobs follow the same check-then-record pattern. A failure here also reports the sales
        ' already recorded, since ResetLocks walks all three lists.
        ResetProgress(RelatedJobs.Count)
        For Each itm In RelatedJobs
            UpdateProgressValueIncrement()
            UpdateStatus("Locking Job " & itm.ID)
            If itm.LockedBy IsNot Nothing AndAlso (itm.LockedBy.ID <> Session.UserId) Then
                ShowMessage("Job " & itm.ID & " is locked by " & itm.LockedBy.Fullname & ", please ensure all users are out first before proceeding", "Job locked, cannot merge", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ResetLocks()
                FinishMerge()
                Return
            End If

            JobsLocked.Add(itm)
        Next
        Log("All Jobs ready to be merged")

        '********************************************
        'Check that no agreements locked that are required
        '********************************************
        UpdateStatus("Checking no related agreements locked")
        ResetProgress(RelatedAgreements.Count)
        ' The message names the sale for call plans linked to one, otherwise the client, otherwise
        ' only the agreement ID; all three branches then stop the merge the same way.
        For Each itm In RelatedAgreements
            UpdateProgressValueIncrement()
            UpdateStatus("Locking Agreement " & itm.ID)
            If itm.LockedBy IsNot Nothing AndAlso (itm.LockedBy.ID <> Session.UserId) Then
                If TypeOf itm Is CallPlan AndAlso CType(itm, CallPlan).Sale IsNot Nothing Then
                    ShowMessage("Agreement " & itm.ID & " linked to sale " & CType(itm, CallPlan).Sale.ID & " is currently locked by " & itm.LockedBy.Fullname, "Agreement locked, cannot merge", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                ElseIf itm.Client IsNot Nothing Then
                    ShowMessage("Agreement " & itm.ID & " linked to client " & itm.Client.TradingName & " is currently locked by " & itm.LockedBy.Fullname, "Agreement locked, cannot merge", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    ShowMessage("Agreement " & itm.ID & " is currently locked by " & itm.LockedBy.Fullname, "Agreement locked, cannot merge", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If

                ResetLocks()
                FinishMerge()
                Return
            End If
            AgreementsLocked.Add(itm)
        Next

        'update loading text
        UpdateLoading("Merging")


        '*******************************
        'Reassign related agreements
        '********************************************
        UpdateStatus("Merging Agreements")
        ' From here on records are changed, not only read; reaching this point requires every lock
        ' check above to have passed.
        ResetProgress(RelatedAgreements.Count)
        For Each itm In RelatedAgreements
            UpdateProgressValueIncrement()
            UpdateStatus("Merging Agreement " & itm.ID)
            ' With a destination, only the fields that point at the source move, so an agreement
            ' billed to another client keeps that billing client. Without a destination, the
            ' agreement is deleted.
            If DestinationClient IsNot Nothing Then

                If itm.Client IsNot Nothing AndAlso itm.Client.ID = SourceClientId Then
                    itm.Client = DestinationClient
                End If

                If itm.BillToClient IsNot Nothing AndAlso itm.BillToClient.ID = SourceClientId Then
                    itm.BillToClient = DestinationClient
                End If
            Else
                itm.Delete(False)
            End If
        Next
        Log("Merged " & RelatedAgreements.Count & " agreements")

        'update loading text
        UpdateLoading("Merging")

        '*******************************
        'Reassign related Vendor Services
        '********************************************
        UpdateStatus("Merging Vendor Services")
        ResetProgress(RelatedVendorServices.Count)
        For Each itm In RelatedVendorServices
            UpdateProgressValueIncrement()
            UpdateStatus("Merging VendorService " & itm.ID)
            ' Vendor services and qualifications were loaded by Site, yet Site is checked again
            ' before each item is moved or deleted; an item whose Site is no longer the source is
            ' left untouched.
            If itm.Site IsNot Nothing AndAlso itm.Site.ID = SourceClientId Then
                If DestinationClient IsNot Nothing Then
                    itm.Site = DestinationClient
                Else
                    itm.Delete(False, False)
                End If
            End If
        Next
        Log("Merged " & RelatedVendorServices.Count & " vendor services")

        'update loading text
        UpdateLoading("Merging")

        '*******************************
        'Reassign related Vendor Service Qualifications
        '********************************************
        UpdateStatus("Merging Vendor Service Qualifications")
        ResetProgress(RelatedVendorServiceQualification.Count)
        For Each itm In RelatedVendorServiceQualification
            UpdateProgressValueIncrement()
            UpdateStatus("Merging VendorService " & itm.ID)
            If itm.Site IsNot Nothing AndAlso itm.Site.ID = SourceClientId Then
                If DestinationClient IsNot Nothing Then
                    itm.Site = DestinationClient
                Else
                    itm.Delete(False)
                End If
            End If
        Next
        Log("Merged " & RelatedVendorServiceQualification.Count & " vendor service qualifications")

        '*******************************
        'Reassign related Assets
        '********************************************
        UpdateStatus("Merging Assets")
        ResetProgress(RelatedAssets.Count)
        ' Assets, interest levels, remote accesses, site notes and notes were each loaded by a
        ' single Client field, so these phases move or delete every item without a further check.
        For Each itm In RelatedAssets
            UpdateProgressValueIncrement()
            UpdateStatus("Merging Asset " & itm.ID)
            If DestinationClient IsNot Nothing Then
                itm.Client = DestinationClient
            Else
                itm.Delete(False)
            End If
        Next
        Log("Merged " & RelatedAssets.Count & " assets")

        '*******************************
        'Reassign related Interest Levels
        '********************************************
        UpdateStatus("Merging Interest Levels")
        ResetProgress(RelatedInterestLevels.Count)
        For Each itm In RelatedInterestLevels
            UpdateProgressValueIncrement()
            UpdateStatus("Merging Interest Level " & itm.ID)
            If DestinationClient IsNot Nothing Then
                itm.Client = DestinationClient
            Else
                itm.Delete(False)
            End If
        Next
        Log("Merged " & RelatedInterestLevels.Count & " interest levels")

        '*******************************
        'Reassign related Remote Accesses
        '********************************************
        UpdateStatus("Merging Remote Accesses")
        ResetProgress(RelatedRemoteAccess.Count)
        For Each itm In RelatedRemoteAccess
            UpdateProgressValueIncrement()
            UpdateStatus("Merging Remote Access " & itm.ID)
            If DestinationClient IsNot Nothing Then
                itm.Client = DestinationClient
            Else
                itm.Delete(False)
            End If
        Next
        Log("Merged " & RelatedRemoteAccess.Count & " remote accesses")


        '*******************************
        'Reassign related Site Notes
        '********************************************
        UpdateStatus("Merging Site Notes")
        ResetProgress(RelatedSiteNotes.Count)
        For Each itm In RelatedSiteNotes
            UpdateProgressValueIncrement()
            UpdateStatus("Merging Site Note " & itm.ID)
            If DestinationClient IsNot Nothing Then
                itm.Client = DestinationClient
            Else
                itm.Delete(False)
            End If
        Next
        Log("Merged " & RelatedSiteNotes.Count & " site notes")


        '*******************************
        'Reassign related jobs
        '********************************************
        UpdateStatus("Merging Jobs")
        ResetProgress(RelatedJobs.Count)
        For Each itm In RelatedJobs
            UpdateProgressValueIncrement()
            UpdateStatus("Merging Job " & itm.ID)
            If DestinationClient IsNot Nothing Then

                ' Example: a job with Client = source 7 and BillTo = client 9, merged into 12,
                ' ends with Client 12 and BillTo 9. A job with both fields set to 7 ends with both
                ' set to 12.
                If itm.Client IsNot Nothing AndAlso itm.Client.ID = SourceClientId Then
                    itm.Client = DestinationClient
                End If

                If itm.BillTo IsNot Nothing AndAlso itm.BillTo.ID = SourceClientId Then
                    itm.BillTo = DestinationClient
                End If
            Else
                itm.Delete(False)
            End If
        Next
        Log("Merged " & RelatedJobs.Count & " jobs")


        '*******************************
        'Reassign related sales
        '********************************************
        UpdateStatus("Merging Sales")
        ResetProgress(RelatedSales.Count)
        For Each itm In RelatedSales
            UpdateProgressValueIncrement()
            UpdateStatus("Merging Sale " & itm.ID)
            If DestinationClient IsNot Nothing Then

                If itm.Client IsNot Nothing AndAlso itm.Client.ID = SourceClientId Then
                    itm.Client = DestinationClient
                End If

                If itm.ClientToBill IsNot Nothing AndAlso itm.ClientToBill.ID = SourceClientId Then
                    itm.ClientToBill = DestinationClient
                End If
            Else
                itm.Delete(False)
            End If
        Next
        Log("Merged " & RelatedSales.Count & " sales")

        '*******************************
        'Reassign notes
        '********************************************
        UpdateStatus("Merging Notes")
        ResetProgress(RelatedNotes.Count)
        For Each itm In RelatedNotes
            UpdateProgressValueIncrement()
            UpdateStatus("Merging Note " & itm.ID)
            If DestinationClient IsNot Nothing Then
                itm.Client = DestinationClient
            Else
                itm.Delete(False)
            End If
        Next
        Log("Merged " & RelatedNotes.Count & " notes")

        '*******************************
        'Reassign sale categories 
        '********************************************
        UpdateStatus("Merging Sale Categories")
        ResetProgress(RelatedSaleCategories.Count)
        For Each itm In RelatedSaleCategories
            UpdateProgressValueIncrement()
            UpdateStatus("Merging Sale Category " & itm.Title)
            ' Sale categories are never deleted. The billing client is set to DestinationClient
            ' even when it is Nothing, which clears the link during a removal.
            itm.BillingClient = DestinationClient
        Next
        Log("Merged " & RelatedSaleCategories.Count & " sale categories")

        '*******************************
        'Reassign attachments
        '********************************************
        UpdateStatus("Merging Attachments")
        ResetProgress(RelatedAttachments.Count)
        ' The attachment's Entity is set to the destination; LinkType and LinkID are not assigned
        ' in this loop.
        For Each itm In RelatedAttachments
            UpdateProgressValueIncrement()
            UpdateStatus("Merging attachment " & itm.Name)
            If DestinationClient IsNot Nothing Then
                itm.Entity = DestinationClient
            Else
                itm.Delete(False)
            End If
        Next
        Log("Merged " & RelatedAttachments.Count & " attachments")

        '***********************
        'Delete user activities
        '***********************

        UpdateStatus("Removing Object activities")

        Try

            ' ToList copies the activities first, so deleting each one does not change the
            ' collection being enumerated. A failure here is logged and the merge goes on.
            For Each itm In SourceClient.Activities.ToList
                itm.Delete(False)
            Next

            Log("Removed Object activities")
        Catch ex As Exception
            Log(String.Format("Could not remove object activities from client, error: {0}", ex.ToFullMessage))
        End Try

        UpdateStatus("Checking Linked Client Status")
        ResetProgress(0)


        Try

            ' If the source is a site of another client, it is detached from its parent's Sites.
            ' Otherwise its own sites are re-parented: to no parent when there is no destination,
            ' to the destination if it is a head site, and else to the destination's parent.
            ' Example: a head-site source with sites A and B, merged into a non-head site whose
            ' parent is P, leaves A and B with parent P. Failures are logged and the merge
            ' continues.
            If SourceClient.ParentEntity IsNot Nothing Then
                SourceClient.ParentEntity.Sites.Remove(SourceClient)
                SourceClient.ParentEntity = Nothing

            ElseIf SourceClient.Sites.Count > 0 Then

                For Each ent In SourceClient.Sites
                    If DestinationClient Is Nothing Then
                        ent.ParentEntity = Nothing
                    ElseIf DestinationClient.IsHeadSite Then
                        ent.ParentEntity = DestinationClient
                    Else
                        ent.ParentEntity = DestinationClient.ParentEntity
                    End If
                Next

            End If

        Catch ex As Exception
            Log(String.Format("Could not transfer linked clients, error: {0}", ex.ToFullMessage))
        End Try

        Log("Removed linked clients")

        UpdateStatus("Committing changes, this may take several minutes")
        UpdateLoading("Saving")
        ProgressVisible(False)

        ' Saves every reassignment, deletion and re-parenting made through Session in the steps
        ' above. Unlike the activity and linked-client steps, this call is not wrapped, so a
        ' failure here goes to the Shown handler's catch.
        Session.CommitChanges()

        UpdateStatus("Saved, removing original client history")

        Try
            ' Audit rows are removed with direct SQL after the commit. Table and column names come
            ' from the persistent class info, so they follow the mapping rather than the property
            ' names. Rows match when LinkTable is the source's class name and LinkID is its ID,
            ' or, when the source has a non-empty GUID, when LinkGuid equals it. Errors are logged
            ' and the merge continues.
            Dim AuditClassInfo = Session.GetClassInfo(Of Audit)
            Dim LinkTableMember = AuditClassInfo.GetMember(Audit.Fields.LinkTable.PropertyName)
            Dim LinkIdTableMember = AuditClassInfo.GetMember(Audit.Fields.LinkID.PropertyName)
            Dim GuidTableMember = AuditClassInfo.GetMember(Audit.Fields.LinkGuid.PropertyName)

            Session.ExecuteNonQuery("DELETE FROM [" & AuditClassInfo.TableName & "] " &
                             "WHERE ([" & LinkTableMember.MappingField & "]='" & SourceClient.ClassInfo.ClassType.Name & "' AND [" & LinkIdTableMember.MappingField & "]='" & SourceClientId & "')" &
                             If(SourceClient.GUID <> Guid.Empty, " OR [" & GuidTableMember.MappingField & "]='" & SourceClient.GUID.ToString & "'", ""))

        Catch ex As Exception
            Log("Could not remove old client history, error: " & ex.Message)
        End Try

        Log("Removed original client history")


        UpdateStatus("Saved, removing original client, this may take several minutes")


        ' The source is deleted last, after its related records were moved or removed and
        ' committed.
        SourceClient.Delete(True)

        Log("Removed original client")

        UpdateStatus("Unlocking all locks")
        ' Normal end: the lock lists filled during the checks are walked and cleared before the
        ' form closes.
        ResetLocks()
        Log("All related locks removed")

        UpdateStatus("Complete")
        UpdateLoading("Completed")
        Log("Merge Completed")
        FinishMerge()

    End Function

End Class
