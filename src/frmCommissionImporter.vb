' Imports a commission zip archive for one supplier, which is loaded by key in the constructor.
' Each Start run builds a new importer and new bound log and message lists, hooks the importer's
' progress and exception events to UI handlers, loads the chosen file, sets the sheet flags from
' the checked items and awaits processing. Cancel and form closing only set the importer's cancel
' flag.
Imports System.ComponentModel
Imports Belnorex.Data.Importer
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions

Public Class frmCommissionImporter

    Private logs As BindingList(Of CommissionImportLog)
    Private messages As BindingList(Of String)
    ''' <summary>
    ''' Stays Nothing until the first Start, which is why Cancel and FormClosing check it first.
    ''' </summary>
    Private importer As BelnorexTelstraBaseCommissionImporter
    Private Supplier As Supplier

    Private Sub ButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        Using dlg As New OpenFileDialog
            ' Only zip files whose names contain OIC are offered.
            dlg.Filter = "Zip File|*OIC*.zip"
            If dlg.ShowDialog = DialogResult.OK Then
                Me.ButtonEdit1.EditValue = dlg.FileName
                Me.btnStart.Enabled = True
            End If
        End Using
    End Sub

    ''' <summary>
    ''' The maximum is reset on every event, so the bar follows changes in the total. Events that
    ''' carry a Log go to the grid, and all other events go to the message list.
    ''' </summary>
    Private Sub importer_ProgressUpdate(sender As Object, e As ProgressUpdateEventArgs)

        Me.prgMain.Properties.Maximum = e.TotalProducts
        Me.prgMain.EditValue = e.CurrentProgress
        If e.Log IsNot Nothing Then
            Me.lblLastProgress.Text = e.Message
            logs.Add(e.Log)
        Else
            Me.lblLastProgress.Text = e.Message
            messages.Add(e.Message)
        End If
        ' Auto-scrolling to the newest entry happens only while CheckEdit1 is ticked.
        If Me.CheckEdit1.Checked Then
            Me.lstMessages.MakeItemVisible(Me.lstMessages.ItemCount - 1)
            Me.gvLog.MoveLastVisible()
        End If

    End Sub

    Private Sub importer_ExceptionOccurred(sender As Object, e As BelnorexImportExceptionEventArgs)
        Me.lblError.Text = e.Message
        Me.lciError.SetVisible(True)
    End Sub

    Sub New(SupplierId As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Supplier = Session.GetObjectByKey(Of Supplier)(SupplierId)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        If importer IsNot Nothing Then
            ' This only sets a flag on the importer. Start stays disabled until StartImport
            ' returns.
            importer.CancelImport = True
        End If
        Me.lciCancel.SetVisible(False)
    End Sub
    Private Sub frmCommissionImporter_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If importer IsNot Nothing Then
            importer.CancelImport = True
        End If
    End Sub
    Private Async Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        Me.lciCancel.SetVisible(True)
        Await StartImport()
    End Sub

    Private Async Function StartImport() As Task
        Me.btnStart.Enabled = False
        Me.lblLastProgress.Text = "Loading importer..."
        Me.lciLastProgress.SetVisible(True)
        importer = New BelnorexTelstraBaseCommissionImporter(Supplier)
        importer.AutoCommit = True
        logs = New BindingList(Of CommissionImportLog)
        Me.gcLog.DataSource = logs
        messages = New BindingList(Of String)
        Me.lstMessages.DataSource = messages
        Me.lciMessages.SetVisible(True)
        Me.lciLogs.SetVisible(True)
        Me.lciProgress.SetVisible(True)
        ' The handlers are attached before LoadFiles, so events raised during loading also reach
        ' the UI.
        AddHandler importer.ExceptionOccurred, AddressOf importer_ExceptionOccurred
        AddHandler importer.ProgressUpdate, AddressOf importer_ProgressUpdate
        ' If loading returns False, processing is skipped, but the buttons are still restored
        ' below.
        If importer.LoadFiles(Me.ButtonEdit1.EditValue) Then
            importer.StartFrom = Me.dteStartFrom.EditValue
            ' Every flag is cleared first, so only the sheets checked for this run are processed.
            importer.ProcessBaseRemSheet = False
            importer.ProcessBaseRemVasSheet = False
            importer.ProcessCasualSheet = False
            importer.ProcessMroAroSheet = False
            importer.ProcessRebate = False
            importer.SkipBaseRemRecords = Me.txtSkip.EditValue
            ' The checked items come back as one comma-joined string. For example, "BASE_REM,
            ' CASUAL" splits into "BASE_REM" and " CASUAL", and Trim lets the second one match.
            ' Any unknown value is ignored.
            Dim values() As String = Me.CheckedComboBoxEdit1.Properties.GetCheckedItems().ToString().Split(",")
            For Each val As String In values
                Select Case val.Trim
                    Case "BASE_REM"
                        importer.ProcessBaseRemSheet = True
                    Case "BASE_REM_VAS"
                        importer.ProcessBaseRemVasSheet = True
                    Case "MRO_ARO"
                        importer.ProcessMroAroSheet = True
                    Case "CASUAL"
                        importer.ProcessCasualSheet = True
                    Case "REBATES"
                        importer.ProcessRebate = True
                End Select
            Next
            Dim processProducts = importer.ProcessProductsAsync()
            Await processProducts
        End If
        Me.btnStart.Enabled = True
        Me.lciCancel.SetVisible(False)
    End Function
End Class
