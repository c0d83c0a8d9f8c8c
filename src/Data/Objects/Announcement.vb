Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' A message with rich content, an author and a date, a category, targeting filters and
	''' recipients. LastBroadcastedOn is the only date that can be truly unset; the other dates
	''' default to DateTime.MinValue.
	''' </summary>
	<Persistent("tblAnnouncement")>
	Public Class Announcement
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fAnnouncedBy As User
		Public Property AnnouncedBy As User
			Get
				Return fAnnouncedBy
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(AnnouncedBy), fAnnouncedBy, value)
			End Set
		End Property
		Private fAnnouncedOn As DateTime
		Public Property AnnouncedOn As DateTime
			Get
				Return fAnnouncedOn
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(AnnouncedOn), fAnnouncedOn, value)
			End Set
		End Property
		Private fArchivedOn As DateTime
		Public Property ArchivedOn As DateTime
			Get
				Return fArchivedOn
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(ArchivedOn), fArchivedOn, value)
			End Set
		End Property
		''' <summary>
		''' Not stored. Each read runs a fresh query for attachments whose link type is Announcement
		''' and whose LinkID equals this ID, and returns a new collection. Keep the result rather
		''' than reading the property repeatedly.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property Attachments As XPCollection(Of Attachment)
			Get
				Return Attachment.LinkedTo(Session, BelnorexObjectType.Announcement, ID)
			End Get
		End Property
		Private fCategory As AnnouncementCategory
		Public Property Category As AnnouncementCategory
			Get
				Return fCategory
			End Get
			Set(value As AnnouncementCategory)
				SetPropertyValue(NameOf(Category), fCategory, value)
			End Set
		End Property
		Private fContent As String
		''' <summary>
		''' Unlimited size maps Content to a column without a length limit, because it holds the
		''' whole rich-text document.
		''' </summary>
		<Size(SizeAttribute.Unlimited)>
		Public Property Content As String
			Get
				Return fContent
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Content), fContent, value)
			End Set
		End Property
		''' <summary>
		''' Paired by name with AnnouncementFilter.Announcement. Each filter names one user or
		''' dealer grouping that the announcement is aimed at.
		''' </summary>
		<Association("Announcement-Filter")>
		Public ReadOnly Property Filter As XPCollection(Of AnnouncementFilter)
			Get
				Return GetCollection(Of AnnouncementFilter)(NameOf(Filter))
			End Get
		End Property
		Private fIsBcc As Boolean
		Public Property IsBcc As Boolean
			Get
				Return fIsBcc
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsBcc), fIsBcc, value)
			End Set
		End Property
		Private fIsDraft As Boolean
		Public Property IsDraft As Boolean
			Get
				Return fIsDraft
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsDraft), fIsDraft, value)
			End Set
		End Property
		Private fIsImportant As Boolean
		Public Property IsImportant As Boolean
			Get
				Return fIsImportant
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsImportant), fIsImportant, value)
			End Set
		End Property
		''' <summary>
		''' Nullable, so an announcement that was never broadcast has no value. AnnouncedOn and
		''' ArchivedOn, by contrast, hold DateTime.MinValue when unset.
		''' </summary>
		Private fLastBroadcastedOn As DateTime?
		Public Property LastBroadcastedOn As DateTime?
			Get
				Return fLastBroadcastedOn
			End Get
			Set(value As DateTime?)
				SetPropertyValue(NameOf(LastBroadcastedOn), fLastBroadcastedOn, value)
			End Set
		End Property
		''' <summary>
		''' Paired by name with AnnouncementRecipient.Announcement, so setting a recipient's
		''' Announcement places it in this collection.
		''' </summary>
		<Association("Announcement-Recipients")>
		Public ReadOnly Property Recipients As XPCollection(Of AnnouncementRecipient)
			Get
				Return GetCollection(Of AnnouncementRecipient)(NameOf(Recipients))
			End Get
		End Property
		Private fSendAsHTML As Boolean
		Public Property SendAsHTML As Boolean
			Get
				Return fSendAsHTML
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(SendAsHTML), fSendAsHTML, value)
			End Set
		End Property
		Private fTitle As String
		Public Property Title As String
			Get
				Return fTitle
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Title), fTitle, value)
			End Set
		End Property
		Private fUserVisibility As AnnouncementUserVisibilityEnum
		Public Property UserVisibility As AnnouncementUserVisibilityEnum
			Get
				Return fUserVisibility
			End Get
			Set(value As AnnouncementUserVisibilityEnum)
				SetPropertyValue(NameOf(UserVisibility), fUserVisibility, value)
			End Set
		End Property
		''' <summary>Writes the announcement (title, date, author, text of the content) as a PDF document to the stream.</summary>
		Public Sub ExportToPDF(stream As IO.Stream)
			' Content is the rich editor's RTF.
			Dim body = If(Content, "")
			' Only text that opens as an RTF document is converted. Anything else, including the
			' empty string used when Content is Nothing, is written as it stands.
			If body.StartsWith("{\rtf") Then
				' The RichTextBox parses the RTF, and its Text gives the content without
				' formatting. Using disposes the control once the text has been read.
				Using box As New RichTextBox With {.Rtf = body}
					body = box.Text
				End Using
			End If
			' The lines passed on are: AnnouncedOn in short date format with the author's full
			' name (blank when AnnouncedBy is Nothing), then an empty line, then the body split at
			' each line feed. Example: a body of "Hi", line feed, "Bye" gives four lines: the
			' header, "", "Hi" and "Bye".
			PdfText.Write(stream, Title, {$"{AnnouncedOn:d}  {AnnouncedBy?.Fullname}", ""}.Concat(body.Split(ChrW(10))))
		End Sub
		''' <summary>
		''' Filter is an OperandProperty for collection criteria. AnnouncedBy and Category are
		''' nested classes whose operands get paths prefixed with their own names.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property AnnouncedBy As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(AnnouncedBy)))
				End Get
			End Property
			Public ReadOnly Property AnnouncedOn As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(AnnouncedOn)))
				End Get
			End Property
			Public ReadOnly Property ArchivedOn As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ArchivedOn)))
				End Get
			End Property
			Public ReadOnly Property Category As AnnouncementCategory.FieldsClass
				Get
					Return New AnnouncementCategory.FieldsClass(GetNestedName(NameOf(Category)))
				End Get
			End Property
			Public ReadOnly Property Content As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Content)))
				End Get
			End Property
			Public ReadOnly Property Filter As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Filter)))
				End Get
			End Property
			Public ReadOnly Property IsBcc As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsBcc)))
				End Get
			End Property
			Public ReadOnly Property IsDraft As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsDraft)))
				End Get
			End Property
			Public ReadOnly Property IsImportant As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsImportant)))
				End Get
			End Property
			Public ReadOnly Property LastBroadcastedOn As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(LastBroadcastedOn)))
				End Get
			End Property
			Public ReadOnly Property SendAsHTML As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SendAsHTML)))
				End Get
			End Property
			Public ReadOnly Property Title As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Title)))
				End Get
			End Property
			Public ReadOnly Property UserVisibility As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(UserVisibility)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Built on first read and shared by all callers. It has a root path, so its operands name
		''' Announcement's properties directly.
		''' </summary>
		Private Shared _fields As FieldsClass
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
