Imports System.ComponentModel
Imports DevExpress.XtraEditors.Controls
Imports Belnorex.Data.Importer
Imports Belnorex.Extensions
Public Class frmKIAImporter
    ''' <summary>
    ''' Both lists are rebuilt for each import in StartImport and bound to the log grid and the
    ''' message list, so the progress handler only needs to append to them.
    ''' </summary>
    Private logs As BindingList(Of CommissionImportLog)
    Private messages As BindingList(Of String)
    Private importer As BelnorexTelstraBaseCommissionImporter
    ''' <summary>
    ''' True only while ProcessProductsAsync is being awaited; the file picker reads it so choosing
    ''' a new file mid-import does not re-enable Start.
    ''' </summary>
    Private importRunning As Boolean

    Private Sub ButtonEdit1_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        Using ofd As OpenFileDialog = New System.Windows.Forms.OpenFileDialog
            ' Only zip archives whose file name contains OIC are listed.
            ofd.Filter = "Excel File Export|*OIC*.zip"
            If ofd.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                ButtonEdit1.EditValue = ofd.FileName
                ' Start stays disabled until a file has been chosen and no import is running.
                btnStart.Enabled = Not importRunning
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Each progress event resets the bar's maximum, then appends to exactly one list: the log grid
    ''' if the event carries a log, otherwise the message list.
    ''' </summary>
    Private Sub importer_ProgressUpdate(sender As Object, e As ProgressUpdateEventArgs)
        prgMain.Properties.Maximum = e.TotalProducts
        prgMain.EditValue = e.CurrentProgress
        If e.Log IsNot Nothing Then
            lblLastProgress.Text = e.Message
            logs.Add(e.Log)
        Else
            lblLastProgress.Text = e.Message
            messages.Add(e.Message)
        End If
        ' When the checkbox is ticked, both views scroll to their newest entry after every update.
        If CheckEdit1.Checked Then
            lstMessages.MakeItemVisible(lstMessages.ItemCount - 1)
            gvLog.MoveLastVisible()
        End If
    End Sub

    ''' <summary>
    ''' Only displays the error; nothing here stops or cancels the running import.
    ''' </summary>
    Private Sub importer_ExceptionOccurred(sender As Object, e As BelnorexImportExceptionEventArgs)
        lblError.Text = e.Message
        lciError.SetVisible(True)
    End Sub
    Private Supplier As Data.Objects.Supplier
    Public Sub New(supplier As Data.Objects.Supplier)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Supplier = supplier
    End Sub

    ''' <summary>
    ''' Sets the flag on the importer built by the current run; the cancel item is hidden again so
    ''' it cannot be pressed twice.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        importer.CancelImport = True
        lciCancel.SetVisible(False)
    End Sub

    ''' <summary>
    ''' The importer is Nothing until Start has been pressed at least once.
    ''' </summary>
    Private Sub frmCommissionImporter_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If importer IsNot Nothing Then
            importer.CancelImport = True
        End If
    End Sub

    Private Async Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        lciCancel.SetVisible(True)
        Await StartImport()

    End Sub

    Private Async Function StartImport() As Task
        btnStart.Enabled = False
        lblLastProgress.Text = "Loading importer..."
        lciLastProgress.SetVisible(True)
        ' Each run gets a fresh importer, so handlers are attached only to this instance.
        importer = New BelnorexTelstraBaseCommissionImporter(Supplier) With {.AutoCommit = True}

        logs = New BindingList(Of CommissionImportLog)
        gcLog.DataSource = logs

        messages = New BindingList(Of String)
        lstMessages.DataSource = messages

        lciMessages.SetVisible(True)
        lciLogs.SetVisible(True)
        lciProgress.SetVisible(True)

        AddHandler importer.ExceptionOccurred, AddressOf importer_ExceptionOccurred
        AddHandler importer.ProgressUpdate, AddressOf importer_ProgressUpdate

        ' If loading fails, processing is skipped and Start is re-enabled; Finally resets
        ' importRunning even when processing throws.
        If importer.LoadFiles(CStr(ButtonEdit1.EditValue)) Then
            importRunning = True
            Try
                Await importer.ProcessProductsAsync()
            Finally
                importRunning = False
            End Try
        End If
        btnStart.Enabled = True
        lciCancel.SetVisible(False)
    End Function

End Class
