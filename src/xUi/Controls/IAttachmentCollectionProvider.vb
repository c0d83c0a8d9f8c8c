Imports DevExpress.Xpo
Imports Belnorex.Data.Objects

''' <summary>A form that shows a record's attachments (through its BelnorexGridAttachment).</summary>
Public Interface IAttachmentCollectionProvider
	ReadOnly Property AttachmentCollection As XPCollection(Of Attachment)
End Interface
