' Imports a CSV invoice file chosen by the user, showing progress in a bar, a log grid and a
' message list. StartImport runs the importer, then saves a commission invoice record and uploads
' the source file as its attachment. It then either processes the file again in this process or
' asks the current BMS client to process it. The logs, messages and importer fields are shared
' between StartImport, the progress and exception handlers and the cancel paths. StartImport must
' create and bind the lists before attaching the handlers that fill them.
Imports System.ComponentModel
Imports System.IO
Imports Belnorex.Data.Importer
Imports Belnorex.Data.Objects
Imports Belnorex.xUtils
Imports Belnorex.Extensions
Imports Belnorex.Data
Imports Belnorex.Communication

Public Class frmInvoiceImporter


    ''' <summary>
    ''' Replaced on every start and bound to gcLog and lstMessages, so adding an item is enough to
    ''' show it.
    ''' </summary>
    Private logs As BindingList(Of Data.Importer.ImportLogTelstraInvoice)
    Private messages As BindingList(Of String)
    ''' <summary>
    ''' Kept in a field so Cancel and form closing can set CancelImport; it stays Nothing until the
    ''' first start.
    ''' </summary>
    Private importer As BelnorexTelstraInvoiceImporter

    Private Sub ButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        Using ofd As New OpenFileDialog
            ' The first filter only shows CSV files whose names begin with CCB-COMM; the second
            ' allows any CSV.
            ofd.Filter = "Telstra Invoice|CCB-COMM*.csv|CSV|*.csv"
            If ofd.ShowDialog() = DialogResult.OK Then
                ButtonEdit1.EditValue = ofd.FileName
                btnStart.Enabled = True
            End If
        End Using
    End Sub


    Public Sub InvoiceUploadComplete(t As Communication.FileTransferBase)

    End Sub


    Public Sub InvoiceUploadFailed(t As Communication.FileTransferBase)

    End Sub

    ''' <summary>
    ''' Sets the bar maximum on every update. For example, TotalProducts 200 with CurrentProgress 50
    ''' fills a quarter of the bar. An update that carries a Log goes to the grid; one without a Log
    ''' goes to the message list.
    ''' </summary>
    Private Sub importer_ProgressUpdate(sender As Object, e As ProgressUpdateEventArgs)
        prgMain.Properties.Maximum = e.TotalProducts
        prgMain.EditValue = e.CurrentProgress
        If e.Log IsNot Nothing Then
            ' DirectCast throws if the log object is not an ImportLogTelstraInvoice.
            logs.Add(DirectCast(e.Log, ImportLogTelstraInvoice))
            lblLastProgress.Text = e.Message
        Else
            lblLastProgress.Text = e.Message
            messages.Add(e.Message)
        End If

        ' With auto-scroll checked, both the message list and the log grid jump to their newest
        ' entry.
        If CheckEdit1.Checked Then
            lstMessages.MakeItemVisible(lstMessages.ItemCount - 1)
            gvLog.MoveLastVisible()
        End If

    End Sub

    ''' <summary>
    ''' Only shows the error text and reveals its layout item; the handler does not stop the import.
    ''' </summary>
    Private Sub importer_ExceptionOccurred(sender As Object, e As BelnorexImportExceptionEventArgs)
        lblError.Text = e.Message

        lciError.SetVisible()
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub


    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        If Me.importer IsNot Nothing Then
            ' Only raises the flag; stopping is left to the importer.
            Me.importer.CancelImport = True
        End If
        lciCancel.SetVisible(False)
    End Sub

    Private Sub frmCommissionImporter_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing the form sends the same cancel request, so a running import is not left without
        ' it.
        If importer IsNot Nothing Then
            importer.CancelImport = True
        End If
    End Sub
    Private Sub chkLocal_CheckedChanged(sender As Object, e As EventArgs) Handles chkLocal.CheckedChanged
    End Sub
    Private Async Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        lciCancel.SetVisible
        Await StartImport
    End Sub
    Private Async Function StartImport() As Task
        btnStart.Enabled = False
        lblLastProgress.Text = "Loading importer..."
        lciLastProgress.SetVisible
        ' Declared outside the Try so the Finally can dispose it; the ?. covers a failure inside
        ' CreateSession.
        Dim importerSession As BelnorexSession = Nothing
        Try
            importerSession = DataModule.CreateSession
            Me.importer = New BelnorexTelstraInvoiceImporter(importerSession)
            ' New lists on each run clear the previous run's rows. They are bound before the
            ' handlers below can add to them.
            logs = New BindingList(Of ImportLogTelstraInvoice)
            gcLog.DataSource = logs

            messages = New BindingList(Of String)
            lstMessages.DataSource = messages
            lciMessages.SetVisible


            lciLogs.SetVisible
            lciProgress.SetVisible
            AddHandler importer.ExceptionOccurred, AddressOf importer_ExceptionOccurred
            AddHandler importer.ProgressUpdate, AddressOf importer_ProgressUpdate
            ' When LoadFiles returns False, everything else is skipped and only the current label
            ' text reaches the messages.
            If importer.LoadFiles(ButtonEdit1.EditValue) Then
                ' A second session holds the invoice and attachment; it is separate from
                ' importerSession and is disposed at End Using.
                Using session = DataModule.CreateSession
                    Dim invoice As SupplierCommissionInvoice = New Data.Objects.SupplierCommissionInvoice(session)
                    ' Awaited first because InvoiceNumberImported is read on the next line.
                    Await importer.ProcessImportAsync(True)
                    invoice.ReferenceNumber = importer.InvoiceNumberImported
                    lblLastProgress.Text = "Uploading Invoice File"
                    ' Committed before the upload, whose file info is built from invoice.ID.
                    session.CommitChanges()
                    messages.Add(lblLastProgress.Text)
                    Dim t As FileTransferBase = Await AttachmentHelper.UploadFileAsync(Program.FileServer, ButtonEdit1.EditValue, New AttachmentFileInfo(AttachmentType.SupplierCommissionInvoice, invoice.ID, Path.GetFileName(ButtonEdit1.EditValue)), Me)
                    ' An attachment is created only when the transfer completes; otherwise
                    ' InvoiceAttachment stays unset, and the branches below test for that.
                    If t.State = FileTransferBase.FileTransferState.TransferCompleted Then
                        Dim r As New Attachment(session)


                        r.Name = IO.Path.GetFileNameWithoutExtension(ButtonEdit1.EditValue)

                        ' Reuses the category titled Invoice, or creates it. The new category is
                        ' committed with the attachment, so later runs find it.
                        Dim att As AttachmentCategory = session.FindObject(Of AttachmentCategory)(AttachmentCategory.Fields.Title = "Invoice")
                        If att Is Nothing Then
                            att = New AttachmentCategory(session)
                            att.Title = "Invoice"
                        End If
                        r.Category = att
                        r.Description = ""
                        r.FileExtension = Path.GetExtension(ButtonEdit1.EditValue)
                        r.FileLocation = t.RemoteFileInfo.RemoteFileName
                        r.FileSize = t.TotalBytes
                        invoice.InvoiceAttachment = r
                        session.CommitChanges()
                    End If


                    ' Checked means process the file here with a second importer; unchecked means
                    ' hand the invoice to the BMS client.
                    If chkLocal.Checked Then


                        Try
                            Dim txiLocalImporter As BelnorexTelstraInvoiceImporter

                            If invoice Is Nothing Then
                                Exit Function
                            End If

                            txiLocalImporter = New BelnorexTelstraInvoiceImporter(session)


                            ' These handlers marshal onto the UI thread through UIThreadInvoke
                            ' before touching the bound lists or the grid.
                            AddHandler txiLocalImporter.ExceptionOccurred, Sub(o, e)
                                                                                  UIThreadInvoke(Sub()
                                                                                                     messages.Add(e.Message & " Exception was: " & e.Exception.ToFullMessage)
                                                                                                 End Sub)
                                                                              End Sub

                            AddHandler txiLocalImporter.ProgressUpdate, Sub(o, e)
                                                                               UIThreadInvoke(Sub()
                                                                                                  If e.Log IsNot Nothing Then
                                                                                                      logs.Add(DirectCast(e.Log, ImportLogTelstraInvoice))
                                                                                                      gvLog.MakeRowVisible(gvLog.FindRow(e.Log))
                                                                                                  Else
                                                                                                      messages.Add(e.Message)
                                                                                                  End If
                                                                                              End Sub)
                                                                           End Sub

                            ' Exit Function skips the final message, but the outer Finally still
                            ' runs.
                            If invoice.InvoiceAttachment Is Nothing Then
                                Exit Function
                            End If
                            Dim attClient As New AttachmentFileInfo(invoice.InvoiceAttachment)

                            ' The in-progress flag and the lock, with the user id and current
                            ' time, are committed before processing, so they are saved while the
                            ' import runs.
                            invoice.ImportInProgress = True
                            invoice.SetLock(session.UserId, DateTime.Now)
                            session.CommitChanges()
                            txiLocalImporter.LoadFiles(ButtonEdit1.EditValue)
                            Dim processed As Boolean = False

                            ' processed becomes True only if ProcessImportAsync finishes without
                            ' throwing; a failure is reported in the message list.
                            Try

                                Await txiLocalImporter.ProcessImportAsync(False)
                                processed = True
                            Catch ex As Exception
                                messages.Add("Error in Invoice processing: " & ex.ToFullMessage)
                            End Try

                            ' In its own Try so the flags are cleared and the lock is released
                            ' even when processing failed.
                            Try
                                invoice.ImportInProgress = False
                                invoice.ImportSucceeded = processed
                                invoice.ReleaseLock()
                                session.CommitChanges()
                            Catch ex As Exception
                                messages.Add("Error in setting Invoice Completion: " & ex.ToFullMessage)
                            End Try
                        Catch ex As Exception
                            messages.Add("Error in Invoice setup: " & ex.ToFullMessage)
                        End Try

                    ElseIf invoice.InvoiceAttachment Is Nothing Then
                        ' The upload did not complete, so no server request is made.
                        lblLastProgress.Text = "Invoice file upload did not complete"
                    Else
                        ' Passes the invoice ID and 0 to the BMS client.
                        CommunicationModule.CurrentBmsClient.ProcessTelstraInvoiceImport(invoice.ID, 0)
                        lblLastProgress.Text = "Import has commenced"
                    End If
                End Using
            End If

            messages.Add(lblLastProgress.Text)

        Finally
            ' Runs on success, on an exception and on Exit Function: it re-enables Start, hides
            ' Cancel and disposes the importer session.
            btnStart.Enabled = True
            lciCancel.SetVisible(False)
            importerSession?.Dispose()
        End Try

    End Function
End Class
