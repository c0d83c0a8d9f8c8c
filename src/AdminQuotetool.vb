' Provides an admin editor for quote tool records, listing only those whose tool type matches the
' type lookup and showing the selected one in a detail panel. The base class drives selection and
' saving through SelectedRecord, GetCriteria, BindControls and ReloadRecords, which this class
' fills in or calls. Changing the type lookup relabels the buttons and reloads the list through
' GetCriteria. BindControls rearranges the layout per tool type, so file-based types show the
' upload/download group while link, URL and database types show text fields instead. Tool files
' live on a file server addressed through ToolFileInfo; upload is refused until the record has
' been saved once, and delete removes the server file before the record.
Imports Belnorex.Data.Objects
Imports Belnorex.xUtils
Imports Belnorex.Communication
Imports Belnorex.Extensions
Imports DevExpress.Xpo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Public Class AdminQuotetool
    ''' <summary>
    ''' Typed view over the base class's SelectedRecord; CType returns Nothing for Nothing but
    ''' throws for a record of any other type.
    ''' </summary>
    Private Property SelectedQuoteTool As QuoteTool
        Get
            Return CType(SelectedRecord, QuoteTool)
        End Get
        Set(value As QuoteTool)
            SelectedRecord = value
        End Set
    End Property

    Protected Overrides Sub BindControls()
        MyBase.BindControls()
        ' Base binding runs first; with no selection the layout is left exactly as the previous
        ' bind set it.
        If SelectedQuoteTool Is Nothing Then Return

        ' A new record takes its type from the current filter, so after saving it matches
        ' GetCriteria and stays in the list. With the filter on URL, for example, a fresh record
        ' gets ToolType URL and the URL branch below.
        If SelectedQuoteTool.IsNew Then
            SelectedQuoteTool.ToolType = CInt(luTypeFilter.EditValue)
        End If

        Bind(txtTitle, SelectedQuoteTool, QuoteTool.Fields.Title, BindType.Default, "")
        Bind(txtFilename, SelectedQuoteTool, QuoteTool.Fields.FileName, BindType.Default, "")
        Bind(txtFolderLocation, SelectedQuoteTool, QuoteTool.Fields.FolderLocation, BindType.Default, "")
        Bind(picImage, SelectedQuoteTool, QuoteTool.Fields.Image, BindType.Default, "")
        Bind(txtDescription, SelectedQuoteTool, QuoteTool.Fields.Description, BindType.Default, "")

        ' Every dealer manufacturer is offered as a choice, and the tool's own Manufacturers
        ' collection is shown as the chosen subset.
        lstManufacturer.BaseCollection = Session.GetCollection(Of DealerManufacturer)(Nothing, False, Nothing, False, False)
        lstManufacturer.SelectedCollection = SelectedQuoteTool.Manufacturers

        ' Reset on every bind because only the Database branch hides it; without this, the picker
        ' would stay hidden after moving from a database record to any other type.
        lciManufacturer.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        ' Each branch sets the labels and visibility of the filename and folder items plus the
        ' file group; a ToolType not listed here keeps whatever layout the previous bind left.
        Select Case SelectedQuoteTool.ToolType
            Case QuoteTool.ToolTypeEnum.ApplicationLink
                lciFilename.Text = "Download URL:"
                lciFilename.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                txtFilename.Enabled = True

                lciFolderLocation.Text = "Application Path:"
                ' The label is changed even though the item is hidden for this type.
                lciFolderLocation.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                txtFolderLocation.Enabled = True
                lcgToolFile.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            Case QuoteTool.ToolTypeEnum.pdf, _
                 QuoteTool.ToolTypeEnum.Word, QuoteTool.ToolTypeEnum.Other, QuoteTool.ToolTypeEnum.Spreadsheet
                lciFilename.Text = "File:"
                lciFilename.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                lciFolderLocation.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                ' For file types FileName is only set by the upload handler, so the text box is
                ' read-only and the label reports server status instead.
                txtFilename.Enabled = False
                UpdateFileLabel()

                lcgToolFile.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always

            Case QuoteTool.ToolTypeEnum.URL
                lciFilename.Text = "URL:"
                lciFilename.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                lciFolderLocation.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                txtFilename.Enabled = True
                lcgToolFile.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            Case QuoteTool.ToolTypeEnum.Database
                ' The folder field is reused to hold the alias; the filename, file group and
                ' manufacturer items are all hidden.
                lciFolderLocation.Text = "Database Alias:"
                lciFilename.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                lciFolderLocation.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                lcgToolFile.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never

                lciManufacturer.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        End Select
    End Sub

    ''' <summary>
    ''' Three outcomes: a new or missing record shows "No File yet"; a saved record with a FileName
    ''' that the server reports as existing shows its size; anything else is reported missing. The
    ''' size comes from the record's stored FileSize, not from the server, and is formatted by
    ''' ToFileSizeDisplay.
    ''' </summary>
    Private Sub UpdateFileLabel()
        If SelectedQuoteTool IsNot Nothing AndAlso Not SelectedQuoteTool.IsNew Then
            If Not String.IsNullOrEmpty(SelectedQuoteTool.FileName) AndAlso _
              FileServer.FileExists(New ToolFileInfo(SelectedQuoteTool), 0) Then
                lblFile.Text = "File is on the server (size: " & CLng(SelectedQuoteTool.FileSize).ToFileSizeDisplay & ")"
            Else
                lblFile.Text = "File is missing"
            End If
        Else
            lblFile.Text = "No File yet"
        End If
    End Sub

    ''' <summary>
    ''' Whether the image editor is available
    ''' </summary>
    Public Property AllowImageEdit As Boolean
        Get
            Return _allowImageEdit
        End Get
        Set(value As Boolean)
            _allowImageEdit = value
            ' Visibility follows the stored value as soon as it is set; picImage is still bound in
            ' BindControls either way.
            If AllowImageEdit Then
                lciImage.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            Else
                lciImage.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            End If
        End Set
    End Property
    Private _allowImageEdit As Boolean

    Private Sub AdminQuotetool_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Skipped in the designer so the lookup setup and base-class wiring only run in the live
        ' form.
        If DesignMode Then Exit Sub

        ' The list shows Title and keys on ID; the right-click delete reads that same ID column
        ' back from each row.
        lstCategory.DisplayMember = QuoteTool.Fields.Title.PropertyName
        lstCategory.ValueMember = QuoteTool.Fields.ID.PropertyName
        Me.ListType = GetType(QuoteTool)

        SetupLookupEdit(Of QuoteTool.ToolTypeEnum)(luTypeFilter, Nothing, False, False)
        ' Opens on the Database type. Setting EditValue raises EditValueChanged, so the button
        ' captions and a reload happen here, before the base-class wiring below is assigned.
        luTypeFilter.EditValue = QuoteTool.ToolTypeEnum.Database
        luTypeFilter.Refresh()

        Me.RecordListControl = lstCategory
        Me.SaveLayoutItem = lciSave
        Me.CancelLayoutItem = lciCancel
        Me.SaveCloseLayoutItem = lciSaveClose
        Me.DetailGroupLayoutItem = lcgDetail
        Me.AddButtonControl = btnAdd
    End Sub

    Private Sub luTypeFilter_EditValueChanged(sender As Object, e As EventArgs) Handles luTypeFilter.EditValueChanged
        ' Captions use the lookup's display text; with Database shown they read "Add New Database"
        ' and "Delete Database".
        btnAdd.Text = "Add New " & luTypeFilter.Text
        btnDelete.Text = "Delete " & luTypeFilter.Text
        ' Re-queries through GetCriteria, so the list now holds only the newly chosen type.
        ReloadRecords()
    End Sub

    ''' <summary>
    ''' Optional extra filter from the host; it is ANDed onto the type filter, and Nothing means the
    ''' type filter alone.
    ''' </summary>
    Public Property AdditionalCriteria As DevExpress.Data.Filtering.CriteriaOperator
    Protected Overrides Function GetCriteria() As DevExpress.Data.Filtering.CriteriaOperator
        ' Always restricts to ToolType equal to the lookup value, for example ToolType = Database.
        Dim ret As DevExpress.Data.Filtering.CriteriaOperator = New DevExpress.Data.Filtering.BinaryOperator(QuoteTool.Fields.ToolType, New DevExpress.Data.Filtering.OperandValue(luTypeFilter.EditValue), DevExpress.Data.Filtering.BinaryOperatorType.Equal)

        If AdditionalCriteria IsNot Nothing Then
            ret = ret.AddWith(AdditionalCriteria, DevExpress.Data.Filtering.GroupOperatorType.And)
        End If

        Return ret
    End Function


    Private Sub btnDownload_Click(sender As Object, e As EventArgs) Handles btnDownload.Click
        ' An empty FileName means nothing was ever uploaded, so the server is not asked.
        If String.IsNullOrEmpty(SelectedQuoteTool.FileName) Then
            XtraMessageBox.Show("There is no file set for this tool/collaterial")
            Return
        End If

        If FileServer.FileExists(New ToolFileInfo(SelectedQuoteTool), 0) Then
            Dim destination As String
            ' The save dialog suggests the stored name and defaults to its extension; cancelling
            ' ends the handler with nothing downloaded.
            Using dlg As New SaveFileDialog
                dlg.FileName = SelectedQuoteTool.FileName
                dlg.AddExtension = True
                dlg.DefaultExt = IO.Path.GetExtension(SelectedQuoteTool.FileName)
                If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                    destination = dlg.FileName
                Else
                    Return
                End If
            End Using

            'Download it to a temp location and provide notifications on the current screen
            AttachmentHelper.DownloadFile(FileServer, New ToolFileInfo(SelectedQuoteTool), ParentForm, Sub(transfer As FileTransferDownload)
                                                                                                            ' Runs with the finished transfer: copies from the
                                                                                                            ' local path for the transfer's remote file to the
                                                                                                            ' chosen destination, overwriting it, then opens it
                                                                                                            ' with the default application. The inner catch
                                                                                                            ' reports a failed open separately, so a file that
                                                                                                            ' saved fine is not reported as a save error.
                                                                                                            Try
                                                                                                                IO.File.Copy(Paths.GetLocalFilePath(transfer.RemoteFileInfo), destination, True)
                                                                                                                Try
                                                                                                                    Process.Start(destination)
                                                                                                                Catch ex As Exception
                                                                                                                    XtraMessageBox.Show("Could not start the default application to run this file, " & ex.Message)
                                                                                                                End Try
                                                                                                            Catch ex As Exception
                                                                                                                XtraMessageBox.Show("Error saving file, " & ex.Message)
                                                                                                            End Try
                                                                                                        End Sub, Nothing)

        Else
            XtraMessageBox.Show("This file does not seem to be available on the server, please upload a new file")
        End If
    End Sub

    Private Sub btnUpload_Click(sender As Object, e As EventArgs) Handles btnUpload.Click
        ' The upload needs a selected, saved record: ToolFileInfo is built from the record, and
        ' the cleanup below builds one from its ID.
        If SelectedQuoteTool Is Nothing Then
            XtraMessageBox.Show("There is no selected quote tool, please select a quote tool before uploading")
            Return
        End If

        If SelectedQuoteTool.IsNew Then
            XtraMessageBox.Show("This quote tool has not been save, please save before uploading a new file")
            Return
        End If

        Using dlg As New OpenFileDialog
            dlg.Title = "Select Tool to Upload"
            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                If IO.File.Exists(dlg.FileName) Then
                    ' Only the name part, extension included, is measured: "report.pdf" (10 chars)
                    ' passes, a 51-char name is refused.
                    If IO.Path.GetFileName(dlg.FileName).Length > 50 Then
                        XtraMessageBox.Show("Filename is too long (" & IO.Path.GetFileName(dlg.FileName).Length & "), file must not be greater than 50 chars", "Cannot Upload", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    ElseIf New IO.FileInfo(dlg.FileName).Length = 0 Then
                        XtraMessageBox.Show("File size is 0kb, please check the file before trying again", "Filesize is 0kb, cannot upload", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If

                    ' Kept so the failure callback and the catch below can restore both values;
                    ' FileName is changed first because the ToolFileInfo passed to the upload is
                    ' built from the record.
                    Dim previousFilename = SelectedQuoteTool.FileName
                    Dim previousFilesize = SelectedQuoteTool.FileSize
                    SelectedQuoteTool.FileName = IO.Path.GetFileName(dlg.FileName)
                    'update the filesize, so it can upload correctly, this will be reset if cancelled/error in the event that it somehow gets saved
                    SelectedQuoteTool.FileSize = New IO.FileInfo(dlg.FileName).Length

                    Try
                        ' The local stream is opened here and handed to the helper. The first
                        ' callback commits the new file and the second restores the previous name
                        ' and size.
                        AttachmentHelper.UploadFile(FileServer, New IO.FileStream(dlg.FileName, IO.FileMode.Open), New ToolFileInfo(SelectedQuoteTool), ParentForm, Sub()
                                                                                                                                                                    ' The old server file is removed only when its name
                                                                                                                                                                    ' differs ignoring case: old "report.pdf" and new
                                                                                                                                                                    ' "REPORT.PDF" count as the same file, so nothing is
                                                                                                                                                                    ' deleted. Errors in this cleanup are caught so the
                                                                                                                                                                    ' save below still runs.
                                                                                                                                                                    Try
                                                                                                                                                                        'delete previous file, unless the new one took its place
                                                                                                                                                                        If Not String.IsNullOrEmpty(previousFilename) AndAlso Not String.Equals(previousFilename, SelectedQuoteTool.FileName, StringComparison.OrdinalIgnoreCase) Then
                                                                                                                                                                            FileServer.DeleteFile(New ToolFileInfo(SelectedQuoteTool.ID, previousFilename).GetRelativePath, 0)
                                                                                                                                                                        End If
                                                                                                                                                                    Catch ex As Exception
                                                                                                                                                                    End Try
                                                                                                                                                                    ' Saving persists the new FileName and FileSize; the
                                                                                                                                                                    ' label then checks the server again.
                                                                                                                                                                    SaveSelectedRecord()
                                                                                                                                                                    UpdateFileLabel()
                                                                                                                                                                End Sub, Sub()
                                                                                                                                                                             ' Restores the values captured before the upload so
                                                                                                                                                                             ' the record matches what is on the server again.
                                                                                                                                                                             SelectedQuoteTool.FileName = previousFilename
                                                                                                                                                                             SelectedQuoteTool.FileSize = previousFilesize
                                                                                                                                                                             UpdateFileLabel()
                                                                                                                                                                         End Sub)
                    Catch ex As Exception
                        ' Covers exceptions raised before the helper takes over, such as the local
                        ' file failing to open; the label is not refreshed on this path.
                        SelectedQuoteTool.FileName = previousFilename
                        SelectedQuoteTool.FileSize = previousFilesize
                        XtraMessageBox.Show("File could not be uploaded, " & ex.Message)
                    End Try
                End If
            End If
        End Using
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If XtraMessageBox.Show("Are you sure you wish to delete this quote tool?", "Delete Quote Tool", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' The server file is removed first, addressed by the current FileName; with no
            ' FileName there is nothing to remove.
            If Not String.IsNullOrEmpty(SelectedQuoteTool.FileName) Then
                FileServer.DeleteFile(New ToolFileInfo(SelectedQuoteTool).GetRelativePath, 0)
            End If
            SelectedQuoteTool.Delete(True)
            ' Selection is cleared before the reload so the base class no longer points at the
            ' deleted record.
            SelectedQuoteTool = Nothing
            ReloadRecords()
        End If
    End Sub

    Private Sub AdminQuotetool_SelectedRecordChanged(sender As Object, e As EventArgs) Handles Me.SelectedRecordChanged
        ' The type lookup is locked while the base class reports editing, so the filter cannot
        ' change under a record whose ToolType was taken from it.
        luTypeFilter.Enabled = Not Editing
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click

    End Sub

    Private Sub lstCategory_MouseClick(sender As Object, e As Windows.Forms.MouseEventArgs) Handles lstCategory.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim menu As New DevExpress.Utils.Menu.DXPopupStandardMenu(New DevExpress.Utils.Menu.DXPopupMenu)

            menu.Menu.Items.Add(New DevExpress.Utils.Menu.DXMenuItem("Delete", _
                               Sub(menuitem, arg)
                                   Using New Belnorex.xUtils.WaitHelper

                                       ' The selected indices are copied first because each item
                                       ' is deselected inside the loop below, which changes
                                       ' SelectedIndices.
                                       Dim items As New List(Of Integer)
                                       For Each index In lstCategory.SelectedIndices
                                           items.Add(index)
                                       Next
                                       For Each index In items
                                           ' Rows are ViewRecords, so the key is read from the ID
                                           ' column and the object is fetched by key; a row whose
                                           ' object no longer exists is skipped.
                                           Dim tagID = CInt(CType(lstCategory.GetItem(index), DevExpress.Xpo.ViewRecord)(QuoteTool.Fields.ID))
                                           Dim tag = Session.GetObjectByKey(Of QuoteTool)(tagID)
                                           lstCategory.MakeItemVisible(index)
                                           lstCategory.SetSelected(index, False)

                                           If tag IsNot Nothing Then
                                               ' Deletions stay pending in the session until the
                                               ' single commit below.
                                               tag.Delete(False)
                                           End If

                                       Next

                                       ' One commit covers every selected row, then the list is
                                       ' reloaded through GetCriteria.
                                       Session.CommitChanges()
                                       Me.ReloadRecords()
                                   End Using
                               End Sub, Global.Belnorex.Resources.Images.Delete16))
            ' The menu opens at the point of the right-click inside the list.
            menu.Show(lstCategory, e.Location)
        End If
    End Sub

    Private Sub lstCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstCategory.SelectedIndexChanged
    End Sub


    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click

    End Sub
End Class
