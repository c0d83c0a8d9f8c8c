Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	<Persistent("tblNote")>
	Public Class Note
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fCategory As Note.NoteCategoryEnum
		Public Property Category As Note.NoteCategoryEnum
			Get
				Return fCategory
			End Get
			Set(value As Note.NoteCategoryEnum)
				SetPropertyValue(NameOf(Category), fCategory, value)
			End Set
		End Property
		''' <summary>
		''' Client, Dealer, Job, Sale, Project and Supplier are the possible owners of a note.
		''' OnSaving turns the first saved one into LinkType and LinkID.
		''' </summary>
		Private fClient As Entity
		<Association("Entity-Notes")>
		Public Property Client As Entity
			Get
				Return fClient
			End Get
			Set(value As Entity)
				SetPropertyValue(NameOf(Client), fClient, value)
			End Set
		End Property
		Private fDealer As Dealer
		<Association("Dealer-Notes")>
		Public Property Dealer As Dealer
			Get
				Return fDealer
			End Get
			Set(value As Dealer)
				SetPropertyValue(NameOf(Dealer), fDealer, value)
			End Set
		End Property
		Private fInternalOnly As Boolean
		Public Property InternalOnly As Boolean
			Get
				Return fInternalOnly
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(InternalOnly), fInternalOnly, value)
			End Set
		End Property
		Private fJob As Job
		<Association("Job-Notes")>
		Public Property Job As Job
			Get
				Return fJob
			End Get
			Set(value As Job)
				SetPropertyValue(NameOf(Job), fJob, value)
			End Set
		End Property
		''' <summary>
		''' LinkID is the ID of the owning record named by LinkType. OnSaving fills both from the
		''' same candidate, so the pair points to one record.
		''' </summary>
		Private fLinkID As Integer
		Public Property LinkID As Integer
			Get
				Return fLinkID
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(LinkID), fLinkID, value)
			End Set
		End Property
		Private fLinkType As LinkType
		Public Property LinkType As LinkType
			Get
				Return fLinkType
			End Get
			Set(value As LinkType)
				SetPropertyValue(NameOf(LinkType), fLinkType, value)
			End Set
		End Property
		Private fNoteBy As User
		<Association("User-Notes")>
		Public Property NoteBy As User
			Get
				Return fNoteBy
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(NoteBy), fNoteBy, value)
			End Set
		End Property
		''' <summary>
		''' Dealer is taken from the direct Dealer first, then the sale's dealer, then the client's
		''' dealer, and is Nothing when none of them is set. For example, a note with no Dealer but
		''' a Sale that has a Dealer returns the sale's dealer, even if Client also has one.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property NoteDealer As Dealer
			Get
				Return If(Dealer, If(Sale?.Dealer, Client?.Dealer))
			End Get
		End Property
		''' <summary>
		''' ID of NoteDealer, or 0 when NoteDealer is Nothing.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property NoteDealerID As Integer
			Get
				Return If(NoteDealer?.ID, 0)
			End Get
		End Property
		Private fNotes As String
		<Size(SizeAttribute.Unlimited)>
		Public Property Notes As String
			Get
				Return fNotes
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Notes), fNotes, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property NoteTitle As String
			Get
				' Picks the first label available: the sale's DisplayName, then "Job #" with the
				' job ID (Job 17 gives "Job #17"), then the client's TradingName, then
				' NoteDealer's TradingName. A Client whose TradingName is Nothing also falls
				' through to the dealer.
				Return If(Sale IsNot Nothing, Sale.DisplayName, If(Job IsNot Nothing, $"Job #{Job.ID}", If(Client?.TradingName, NoteDealer?.TradingName)))
			End Get
		End Property
		''' <summary>
		''' Reference to another note. SendNotification sets it on the record note it creates, so
		''' the sent copy points back at its source.
		''' </summary>
		Private fParentNote As Note
		Public Property ParentNote As Note
			Get
				Return fParentNote
			End Get
			Set(value As Note)
				SetPropertyValue(NameOf(ParentNote), fParentNote, value)
			End Set
		End Property
		Private fReminderAction As String
		Public Property ReminderAction As String
			Get
				Return fReminderAction
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ReminderAction), fReminderAction, value)
			End Set
		End Property
		Private fReminderDone As Boolean
		Public Property ReminderDone As Boolean
			Get
				Return fReminderDone
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(ReminderDone), fReminderDone, value)
			End Set
		End Property
		Private fReminderDoneBy As User
		Public Property ReminderDoneBy As User
			Get
				Return fReminderDoneBy
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(ReminderDoneBy), fReminderDoneBy, value)
			End Set
		End Property
		''' <summary>
		''' ReminderDoneOn and ReminderDue are non-nullable DateTime values, so an unset date reads
		''' as DateTime.MinValue rather than Nothing.
		''' </summary>
		Private fReminderDoneOn As DateTime
		Public Property ReminderDoneOn As DateTime
			Get
				Return fReminderDoneOn
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(ReminderDoneOn), fReminderDoneOn, value)
			End Set
		End Property
		Private fReminderDue As DateTime
		Public Property ReminderDue As DateTime
			Get
				Return fReminderDue
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(ReminderDue), fReminderDue, value)
			End Set
		End Property
		Private fReminderFor As User
		Public Property ReminderFor As User
			Get
				Return fReminderFor
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(ReminderFor), fReminderFor, value)
			End Set
		End Property
		Private fSale As Sale
		<Association("Sale-Notes")>
		Public Property Sale As Sale
			Get
				Return fSale
			End Get
			Set(value As Sale)
				SetPropertyValue(NameOf(Sale), fSale, value)
			End Set
		End Property
		Private fSentTo As String
		Public Property SentTo As String
			Get
				Return fSentTo
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(SentTo), fSentTo, value)
			End Set
		End Property
		Private fProject As Project
		<Association("Project-Notes")>
		Public Property Project As Project
			Get
				Return fProject
			End Get
			Set(value As Project)
				SetPropertyValue(NameOf(Project), fProject, value)
			End Set
		End Property
		Private fSupplier As Supplier
		<Association("Supplier-Notes")>
		Public Property Supplier As Supplier
			Get
				Return fSupplier
			End Get
			Set(value As Supplier)
				SetPropertyValue(NameOf(Supplier), fSupplier, value)
			End Set
		End Property
		Public Enum NoteCategoryEnum
			General = 0
			ToDo = 1
			Notification = 2
		End Enum

		''' <summary>Links the note (LinkType/LinkID) to the first saved record it belongs to.</summary>
		Protected Overrides Sub OnSaving()
			MyBase.OnSaving()
			' Deleted notes are skipped, and a LinkType that is already set is never overwritten.
			' The link is therefore set once, on the first save that finds a saved owner.
			If IsDeleted OrElse LinkType <> LinkType.None Then Return
			' Candidates in priority order: Sale, Job, Client, Dealer (as Partner), Supplier,
			' Project. The cast on Sale gives the array the element type (LinkType, BaseObject),
			' so the other references widen into it.
			Dim links = {(LinkType.Sale, CType(Sale, BaseObject)), (LinkType.Job, Job), (LinkType.Client, Client), (LinkType.Partner, Dealer), (LinkType.Supplier, Supplier), (LinkType.Project, Project)}
			' Only owners with ID > 0 qualify. Example: a Job with ID 0 and a Client with ID 42
			' give LinkType.Client and LinkID 42.
			Dim link = links.FirstOrDefault(Function(l) l.Item2 IsNot Nothing AndAlso l.Item2.ID > 0)
			' When nothing qualifies, FirstOrDefault returns a default tuple whose Item2 is
			' Nothing. The note then saves unlinked, and linking is tried again on its next save.
			If link.Item2 Is Nothing Then Return
			LinkType = link.Item1
			LinkID = link.Item2.ID
		End Sub

		''' <summary>E-mails the note (ENS) through the BMS server and records the sending as a to-do child note listing the recipients.</summary>
		Public Sub SendNotification(recipients As List(Of Communication.EmailAddress), message As String, subject As String, internalOnly As Boolean, setReminder As Boolean, reminderFor As User)
			' Each entry for SentTo is "DisplayName <Address>", or just Address when the display
			' name is empty, and entries are joined with semicolons. A recipient D with address A
			' plus an unnamed recipient with address B give "D <A>;B". An empty list gives an
			' empty string.
			Dim sentTo = String.Join(";", recipients.Select(Function(r) If(String.IsNullOrEmpty(r.DisplayName), r.Address, $"{r.DisplayName} <{r.Address}>")))
			' An empty subject falls back to the fixed prefix followed by NoteTitle.
			Dim title = If(String.IsNullOrEmpty(subject), "BMS Notification: " & NoteTitle, subject)
			' The caller's message, if given, goes before the note text with a blank line between
			' them. The same body is e-mailed and also stored on the record note.
			Dim body = If(String.IsNullOrEmpty(message), Notes, message & vbLf & vbLf & Notes)
			' The e-mail goes out before anything is saved, so if SendEmail throws, no record note
			' is created.
			Communication.CommunicationModule.CurrentBmsClient.SendEmail(recipients, title, body, 0)
			Dim record As New Note(Session) With {.ParentNote = Me, .Category = NoteCategoryEnum.ToDo, .SentTo = sentTo, .Notes = body, .InternalOnly = internalOnly,
				.Sale = Sale, .Client = Client, .Dealer = Dealer, .Job = Job, .NoteBy = Session.GetObjectByKey(Of User)(CurrentUserId())}
			' With setReminder, the reminder goes to reminderFor and is due today. Otherwise the
			' reminder fields keep their defaults.
			If setReminder Then
				record.ReminderFor = reminderFor
				record.ReminderDue = DateTime.Today
			End If
			' Saving runs the record's own OnSaving, which derives its LinkType and LinkID from
			' the copied references.
			record.Save()
		End Sub
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property Category As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Category)))
				End Get
			End Property
			''' <summary>
			''' Reference members return the target's FieldsClass, prefixed with this member's path,
			''' so criteria can reach nested members such as the client's fields.
			''' </summary>
			Public ReadOnly Property Client As Entity.FieldsClass
				Get
					Return New Entity.FieldsClass(GetNestedName(NameOf(Client)))
				End Get
			End Property
			Public ReadOnly Property Dealer As Dealer.FieldsClass
				Get
					Return New Dealer.FieldsClass(GetNestedName(NameOf(Dealer)))
				End Get
			End Property
			Public ReadOnly Property Job As Job.FieldsClass
				Get
					Return New Job.FieldsClass(GetNestedName(NameOf(Job)))
				End Get
			End Property
			Public ReadOnly Property NoteBy As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(NoteBy)))
				End Get
			End Property
			''' <summary>
			''' NoteDealer, NoteDealerID and NoteTitle are NonPersistent properties with no stored
			''' column. Their values come only from the getters above.
			''' </summary>
			Public ReadOnly Property NoteDealer As Dealer.FieldsClass
				Get
					Return New Dealer.FieldsClass(GetNestedName(NameOf(NoteDealer)))
				End Get
			End Property
			Public ReadOnly Property NoteDealerID As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(NoteDealerID)))
				End Get
			End Property
			Public ReadOnly Property Notes As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Notes)))
				End Get
			End Property
			Public ReadOnly Property NoteTitle As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(NoteTitle)))
				End Get
			End Property
			Public ReadOnly Property ReminderAction As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ReminderAction)))
				End Get
			End Property
			Public ReadOnly Property ReminderDone As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ReminderDone)))
				End Get
			End Property
			Public ReadOnly Property ReminderDoneBy As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(ReminderDoneBy)))
				End Get
			End Property
			Public ReadOnly Property ReminderDoneOn As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ReminderDoneOn)))
				End Get
			End Property
			Public ReadOnly Property ReminderDue As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ReminderDue)))
				End Get
			End Property
			Public ReadOnly Property ReminderFor As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(ReminderFor)))
				End Get
			End Property
			Public ReadOnly Property Sale As Sale.FieldsClass
				Get
					Return New Sale.FieldsClass(GetNestedName(NameOf(Sale)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Created on the first read of Fields and reused for all later reads.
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
