Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Rows of tblVendorServiceQualification, each tied to a Sale through the association below.
	''' </summary>
	<Persistent("tblVendorServiceQualification")>
	Public Class VendorServiceQualification
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' A plain reference with no association, so a category has no collection of its
		''' qualifications.
		''' </summary>
		Private fCategory As VendorServiceQualificationCategory
		Public Property Category As VendorServiceQualificationCategory
			Get
				Return fCategory
			End Get
			Set(value As VendorServiceQualificationCategory)
				SetPropertyValue(NameOf(Category), fCategory, value)
			End Set
		End Property
		''' <summary>
		''' CompletedOn and IsCompleted are set separately. Setting IsCompleted does not stamp the
		''' date, and an unset date reads as DateTime.MinValue.
		''' </summary>
		Private fCompletedOn As DateTime
		Public Property CompletedOn As DateTime
			Get
				Return fCompletedOn
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(CompletedOn), fCompletedOn, value)
			End Set
		End Property
		Private fIsCompleted As Boolean
		Public Property IsCompleted As Boolean
			Get
				Return fIsCompleted
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsCompleted), fIsCompleted, value)
			End Set
		End Property
		''' <summary>
		''' The same holds for IsSubmitted and SubmittedOn: neither setter touches the other.
		''' </summary>
		Private fIsSubmitted As Boolean
		Public Property IsSubmitted As Boolean
			Get
				Return fIsSubmitted
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsSubmitted), fIsSubmitted, value)
			End Set
		End Property
		''' <summary>
		''' Paired with a VendorServiceQualifications collection on Sale by the shared name, so
		''' setting this reference moves the qualification from the old sale's collection to the new
		''' one's.
		''' </summary>
		Private fSale As Sale
		<Association("Sale-VendorServiceQualifications")>
		Public Property Sale As Sale
			Get
				Return fSale
			End Get
			Set(value As Sale)
				SetPropertyValue(NameOf(Sale), fSale, value)
			End Set
		End Property
		''' <summary>
		''' A plain Entity reference with no reverse collection.
		''' </summary>
		Private fSite As Entity
		Public Property Site As Entity
			Get
				Return fSite
			End Get
			Set(value As Entity)
				SetPropertyValue(NameOf(Site), fSite, value)
			End Set
		End Property
		''' <summary>
		''' Free text; no set of allowed values is checked here.
		''' </summary>
		Private fStatus As String
		Public Property Status As String
			Get
				Return fStatus
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Status), fStatus, value)
			End Set
		End Property
		''' <summary>
		''' The Status setter does not update this value, so callers that change Status must set it
		''' themselves.
		''' </summary>
		Private fStatusLastChanged As DateTime
		Public Property StatusLastChanged As DateTime
			Get
				Return fStatusLastChanged
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(StatusLastChanged), fStatusLastChanged, value)
			End Set
		End Property
		''' <summary>
		''' Stored as given, with no uniqueness check.
		''' </summary>
		Private fSubmissionReference As String
		Public Property SubmissionReference As String
			Get
				Return fSubmissionReference
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(SubmissionReference), fSubmissionReference, value)
			End Set
		End Property
		Private fSubmittedOn As DateTime
		Public Property SubmittedOn As DateTime
			Get
				Return fSubmittedOn
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(SubmittedOn), fSubmittedOn, value)
			End Set
		End Property
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			''' <summary>
			''' Returns the category's FieldsClass rather than an OperandProperty, so criteria can
			''' follow the reference into the category's members with paths prefixed by Category.
			''' </summary>
			Public ReadOnly Property Category As VendorServiceQualificationCategory.FieldsClass
				Get
					Return New VendorServiceQualificationCategory.FieldsClass(GetNestedName(NameOf(Category)))
				End Get
			End Property
			Public ReadOnly Property CompletedOn As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(CompletedOn)))
				End Get
			End Property
			Public ReadOnly Property IsCompleted As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsCompleted)))
				End Get
			End Property
			Public ReadOnly Property IsSubmitted As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsSubmitted)))
				End Get
			End Property
			''' <summary>
			''' Sale and Site nest the same way, giving paths under those names.
			''' </summary>
			Public ReadOnly Property Sale As Sale.FieldsClass
				Get
					Return New Sale.FieldsClass(GetNestedName(NameOf(Sale)))
				End Get
			End Property
			Public ReadOnly Property Site As Entity.FieldsClass
				Get
					Return New Entity.FieldsClass(GetNestedName(NameOf(Site)))
				End Get
			End Property
			Public ReadOnly Property Status As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Status)))
				End Get
			End Property
			Public ReadOnly Property StatusLastChanged As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(StatusLastChanged)))
				End Get
			End Property
			Public ReadOnly Property SubmissionReference As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SubmissionReference)))
				End Get
			End Property
			Public ReadOnly Property SubmittedOn As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SubmittedOn)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Created on first access and reused afterwards.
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
