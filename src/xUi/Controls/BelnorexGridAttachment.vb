Imports System.ComponentModel
Imports System.IO
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports Belnorex.Communication
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.xUi
Imports Belnorex.xUtils

''' <summary>
''' Files attached to a record (DetailItem): lists them, uploads new ones to the BMS server's file
''' store, downloads and opens them, and deletes them (file and record).
''' </summary>
Public Class BelnorexGridAttachment
	Inherits BelnorexRecordGrid

	Private ReadOnly btnOpen As New ToolStripButton("Open")
	Private ReadOnly btnRefresh As New ToolStripButton("Refresh")
	''' <summary>
	''' Holds the owner record. It is set only through DetailItem, so every change of owner also
	''' rebuilds the attachment list.
	''' </summary>
	Private fDetailItem As Object
	''' <summary>
	''' Holds Nothing when the owner is missing, has no session, has no matching link type, or has
	''' an id of 0 or less. Otherwise it is a collection in the owner's own session.
	''' </summary>
	Private fAttachments As XPCollection(Of Attachment)

	Public Sub New()
		btnAdd.Text = "Upload..."
		btnEdit.Visible = False
		' Open goes second, right after the first of the base toolbar's items, while Refresh is
		' appended at the end.
		Toolbar.Items.Insert(1, btnOpen)
		Toolbar.Items.Add(btnRefresh)
		' With no row selected the click does nothing.
		AddHandler btnOpen.Click, Sub() If SelectedRecord IsNot Nothing Then OpenRecord(SelectedRecord)
		AddHandler btnRefresh.Click, Sub() LoadAttachments()
	End Sub

	''' <summary>The record the files belong to (Sale, Job, Client, Partner, User, Supplier ...).</summary>
	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property DetailItem As Object
		Get
			Return fDetailItem
		End Get
		Set(value As Object)
			fDetailItem = value
			' Any assignment rebuilds the collection, even of the same item, so setting DetailItem
			' again also refreshes the list.
			LoadAttachments()
		End Set
	End Property

	''' <summary>The attachments of DetailItem, in its session.</summary>
	Public ReadOnly Property AttachmentCollection As XPCollection(Of Attachment)
		Get
			Return fAttachments
		End Get
	End Property

	Protected Overrides ReadOnly Property PreferredColumns As String()
		Get
			Return {"Name", "FileExtension", "Category", "Description", "FileSize", "CreatedOn", "CreatedByFullname"}
		End Get
	End Property

	''' <summary>Attachment.LinkType of the detail item's kind (a client is "ClientDetails").</summary>
	Private Function LinkTypeOf(item As Object) As Object
		' A client (Entity) maps to the name "ClientDetails"; any other type maps to its own class
		' name. For example, a Job instance yields "Job", which is used only if BelnorexObjectType
		' has a member of that name.
		Dim name = If(TypeOf item Is Entity, "ClientDetails", item.GetType.Name)
		' A type with no matching enum name gives Nothing. LoadAttachments then shows no list, and
		' UploadFiles refuses the upload.
		If Not [Enum].GetNames(GetType(BelnorexObjectType)).Contains(name) Then Return Nothing
		Return [Enum].Parse(GetType(BelnorexObjectType), name)
	End Function

	Private Function LinkCriteria(item As Object) As CriteriaOperator
		Dim linkType = LinkTypeOf(item)
		If linkType Is Nothing Then Return Nothing
		' Attachments are matched on both link type and owner id, so two records of different
		' kinds that share an ID keep separate file lists.
		Return CriteriaOperator.And(Attachment.Fields.LinkType = New OperandValue(linkType), Attachment.Fields.LinkID = New OperandValue(GetId(item)))
	End Function

	Public Sub LoadAttachments()
		Dim session = SessionOf(fDetailItem)
		Dim criteria = If(fDetailItem Is Nothing, Nothing, LinkCriteria(fDetailItem))
		' OrElse short-circuits, so GetId runs only when there is a session and criteria. An
		' unsaved owner (id 0 or less) never lists attachments.
		If session Is Nothing OrElse criteria Is Nothing OrElse GetId(fDetailItem) <= 0 Then
			fAttachments = Nothing
		Else
			fAttachments = New XPCollection(Of Attachment)(session, criteria)
		End If
		' Collection is assigned even when it is Nothing, which clears the rows left by a previous
		' owner.
		Collection = fAttachments
	End Sub

	Public Sub MakeAttachmentVisible(attachment As Object)
		' The row is found by the attachment's id rather than by object reference.
		MakeRecordVisible(IdOf(attachment))
	End Sub

	Protected Overrides Function CreateRecord() As Object
		' UploadFiles is an Async Sub and returns at its first Await. Nothing is returned here;
		' new rows appear through the LoadAttachments call in UploadFiles' Finally block.
		UploadFiles()
		Return Nothing
	End Function

	Private Async Sub UploadFiles()
		If fDetailItem Is Nothing OrElse GetId(fDetailItem) <= 0 Then
			MessageBox.Show(FindForm(), "Please save the record before attaching files.", "Attachments")
			Return
		End If
		If LinkTypeOf(fDetailItem) Is Nothing Then
			MessageBox.Show(FindForm(), $"Files cannot be attached to a {SplitWords(fDetailItem.GetType.Name)}.", "Attachments")
			Return
		End If
		Using dlg As New OpenFileDialog With {.Multiselect = True, .Title = "Attach files"}
			If dlg.ShowDialog(FindForm()) <> DialogResult.OK Then Return
			UseWaitCursor = True
			Try
				' Files go up one after another. The first exception stops the loop, but files
				' already stored stay stored and show up after the reload.
				For Each path In dlg.FileNames
					Await UploadFile(path)
				Next
			Catch ex As Exception
				MessageBox.Show(FindForm(), "The file could not be uploaded: " & ex.Message, "Attachments", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Finally
				UseWaitCursor = False
				' Runs after success and after an error alike, so the list always shows what was
				' actually stored.
				LoadAttachments()
			End Try
		End Using
	End Sub

	''' <summary>Saves the attachment record first (its id keys the file on the server), then sends the file.</summary>
	Private Async Function UploadFile(path As String) As Task
		' Uses its own session, separate from the grid's. The first commit gives the record the ID
		' that AttachmentFileInfo needs; the second commit stores either the remote file name or
		' the deletion.
		Using session = DataModule.CreateSession()
			Dim att As New Attachment(session)
			att.Name = IO.Path.GetFileNameWithoutExtension(path)
			att.Description = ""
			att.FileExtension = IO.Path.GetExtension(path)
			att.FileSize = CInt(New FileInfo(path).Length)
			att.LinkType = LinkTypeOf(fDetailItem)
			att.LinkID = GetId(fDetailItem)
			' For a client the Entity reference is also set. It is fetched by key into this
			' session, because the owner object belongs to a different session.
			If TypeOf fDetailItem Is Entity Then att.Entity = session.GetObjectByKey(Of Entity)(GetId(fDetailItem))
			session.CommitChanges()
			Dim transfer As FileTransferBase = Await AttachmentHelper.UploadFileAsync(Program.FileServer, path, New AttachmentFileInfo(att), FindForm())
			' A Nothing result, or any state other than TransferCompleted, deletes the just-saved
			' record, so no attachment row is left without a file.
			If transfer IsNot Nothing AndAlso transfer.State = FileTransferBase.FileTransferState.TransferCompleted Then
				att.FileLocation = transfer.RemoteFileInfo.RemoteFileName
			Else
				att.Delete()
			End If
			session.CommitChanges()
		End Using
	End Function

	''' <summary>Downloads the file to the local cache and opens it.</summary>
	Protected Overrides Sub OpenRecord(record As Object)
		Dim att = DirectCast(record, Attachment)
		' The file is run only in the callback, after the download has finished, and with the same
		' file info.
		AttachmentHelper.DownloadFile(Program.FileServer, att.ToFileInfo, FindForm(), Sub() Core.CommonModule.RunFile(att.ToFileInfo).HandleError())
	End Sub

	Protected Overrides Sub DeleteRecord(record As Object)
		Dim att = DirectCast(record, Attachment)
		' The server file is deleted before the record. If DeleteFile throws, the record is never
		' reached and stays in the database.
		Program.FileServer.DeleteFile(att.ToFileInfo.GetRelativePath(), 0)
		Using session = DataModule.CreateSession()
			' The record is re-read by ID in a fresh session. If it is already gone, nothing is
			' deleted and the commit has no changes to store.
			Dim stored = session.GetObjectByKey(Of Attachment)(att.ID)
			If stored IsNot Nothing Then stored.Delete()
			session.CommitChanges()
		End Using
	End Sub

	Protected Overrides Sub AfterDelete()
		' Reloads after a delete so the removed rows disappear from the grid.
		LoadAttachments()
	End Sub

End Class
