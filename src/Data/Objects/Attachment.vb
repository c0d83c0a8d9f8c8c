Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' File metadata linked to any kind of record through the LinkType and LinkID pair. It also
	''' carries an optional Entity reference and a category.
	''' </summary>
	<Persistent("tblAttachment")>
	Public Class Attachment
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fCategory As AttachmentCategory
		Public Property Category As AttachmentCategory
			Get
				Return fCategory
			End Get
			Set(value As AttachmentCategory)
				SetPropertyValue(NameOf(Category), fCategory, value)
			End Set
		End Property
		Private fDescription As String
		Public Property Description As String
			Get
				Return fDescription
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Description), fDescription, value)
			End Set
		End Property
		Private fEntity As Entity
		Public Property Entity As Entity
			Get
				Return fEntity
			End Get
			Set(value As Entity)
				SetPropertyValue(NameOf(Entity), fEntity, value)
			End Set
		End Property
		Private fFileExtension As String
		Public Property FileExtension As String
			Get
				Return fFileExtension
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(FileExtension), fFileExtension, value)
			End Set
		End Property
		Private fFileLocation As String
		Public Property FileLocation As String
			Get
				Return fFileLocation
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(FileLocation), fFileLocation, value)
			End Set
		End Property
		''' <summary>
		''' Declared as Integer, so sizes above Int32.MaxValue bytes cannot be stored here.
		''' </summary>
		Private fFileSize As Integer
		Public Property FileSize As Integer
			Get
				Return fFileSize
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(FileSize), fFileSize, value)
			End Set
		End Property
		''' <summary>
		''' LinkID holds the ID of the owning record and LinkType says which kind of record that is.
		''' Neither is a reference, so XPO keeps no association, and an owner's attachments are
		''' found through LinkedTo.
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
		Private fLinkType As BelnorexObjectType
		Public Property LinkType As BelnorexObjectType
			Get
				Return fLinkType
			End Get
			Set(value As BelnorexObjectType)
				SetPropertyValue(NameOf(LinkType), fLinkType, value)
			End Set
		End Property
		Private fName As String
		Public Property Name As String
			Get
				Return fName
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Name), fName, value)
			End Set
		End Property
		''' <summary>The attachments linked to one record.</summary>
		Public Shared Function LinkedTo(session As Session, type As BelnorexObjectType, id As Integer) As XPCollection(Of Attachment)
			' Builds the criteria LinkType = type And LinkID = id over the stored property names.
			' XPO runs the query when the collection is first read, and each call returns a new
			' collection; Announcement.Attachments calls this with its own ID.
			Return New XPCollection(Of Attachment)(session, CriteriaOperator.And(New BinaryOperator(NameOf(LinkType), type), New BinaryOperator(NameOf(LinkID), id)))
		End Function

		''' <summary>The attachment's file on the server.</summary>
		Public Function ToFileInfo() As Communication.AttachmentFileInfo
			Return New Communication.AttachmentFileInfo(Me)
		End Function
		''' <summary>
		''' Exposes Description, LinkID, LinkType and Name as operands. Category, Entity and the
		''' file properties have no operand here.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property Description As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Description)))
				End Get
			End Property
			Public ReadOnly Property LinkID As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(LinkID)))
				End Get
			End Property
			Public ReadOnly Property LinkType As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(LinkType)))
				End Get
			End Property
			Public ReadOnly Property Name As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Name)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Created on first read and reused by every later caller.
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
