Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Maps Project to the table tblProject. XPO reads and writes each persistent property below as
	''' a column of that table, and it calls the session constructor when it creates or loads an
	''' instance.
	''' </summary>
	<Persistent("tblProject")>
	Public Class Project
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' Backing field for a property whose setter goes through SetPropertyValue. That call
		''' stores the value here and raises a change notice, so the session records the object as
		''' modified. Every property in this class follows the pattern; writing a backing field
		''' directly would bypass the tracking, and the change would not be saved.
		''' </summary>
		Private fAssignedDealerContact As User
		Public Property AssignedDealerContact As User
			Get
				Return fAssignedDealerContact
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(AssignedDealerContact), fAssignedDealerContact, value)
			End Set
		End Property
		Private fAssignedElteraProjectManager As User
		Public Property AssignedElteraProjectManager As User
			Get
				Return fAssignedElteraProjectManager
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(AssignedElteraProjectManager), fAssignedElteraProjectManager, value)
			End Set
		End Property
		Private fAssignedProjectManager As User
		Public Property AssignedProjectManager As User
			Get
				Return fAssignedProjectManager
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(AssignedProjectManager), fAssignedProjectManager, value)
			End Set
		End Property
		''' <summary>
		''' DateTime is a value type, so an unset CommencementDate, CompletedOn or
		''' EstimatedCompletionDate reads as DateTime.MinValue, not Nothing.
		''' </summary>
		Private fCommencementDate As DateTime
		Public Property CommencementDate As DateTime
			Get
				Return fCommencementDate
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(CommencementDate), fCommencementDate, value)
			End Set
		End Property
		Private fCompletedBy As String
		Public Property CompletedBy As String
			Get
				Return fCompletedBy
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(CompletedBy), fCompletedBy, value)
			End Set
		End Property
		''' <summary>
		''' CompletedBy is free text, and it and CompletedOn are stored apart from IsCompleted;
		''' nothing in this class sets one of them when another changes.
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
		Private fEstimatedCompletionDate As DateTime
		Public Property EstimatedCompletionDate As DateTime
			Get
				Return fEstimatedCompletionDate
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(EstimatedCompletionDate), fEstimatedCompletionDate, value)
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
		''' XPO pairs this one-to-many collection with the member on Note that carries the same
		''' association name, so the two strings must stay identical.
		''' </summary>
		<Association("Project-Notes")>
		Public ReadOnly Property Notes As XPCollection(Of Note)
			Get
				' GetCollection loads the related rows on first read and returns the same
				' collection object on later reads of this project.
				Return GetCollection(Of Note)(NameOf(Notes))
			End Get
		End Property
		Private fPrimaryDealer As Dealer
		Public Property PrimaryDealer As Dealer
			Get
				Return fPrimaryDealer
			End Get
			Set(value As Dealer)
				SetPropertyValue(NameOf(PrimaryDealer), fPrimaryDealer, value)
			End Set
		End Property
		Private fPrimarySale As Sale
		Public Property PrimarySale As Sale
			Get
				Return fPrimarySale
			End Get
			Set(value As Sale)
				SetPropertyValue(NameOf(PrimarySale), fPrimarySale, value)
			End Set
		End Property
		Private fPrimarySite As Entity
		Public Property PrimarySite As Entity
			Get
				Return fPrimarySite
			End Get
			Set(value As Entity)
				SetPropertyValue(NameOf(PrimarySite), fPrimarySite, value)
			End Set
		End Property
		''' <summary>
		''' The other end is Sale.Project, declared with the same "Project-Sales" name, so this
		''' collection holds the sales whose Project points at this project.
		''' </summary>
		<Association("Project-Sales")>
		Public ReadOnly Property Sales As XPCollection(Of Sale)
			Get
				Return GetCollection(Of Sale)(NameOf(Sales))
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property TaskCompletedStatus As String
			Get
				' Reads the Tasks collection twice on each read, loading it if needed. With 5
				' tasks of which 2 are completed it returns "2/5"; with no tasks it returns "0/0".
				Return $"{Tasks.Where(Function(t) t.IsCompleted).Count()}/{Tasks.Count}"
			End Get
		End Property
		''' <summary>
		''' ItemValue rows also serve Sale.Tasks under "Sale-Tasks"; this collection holds only
		''' those linked through "Project-Tasks".
		''' </summary>
		<Association("Project-Tasks")>
		Public ReadOnly Property Tasks As XPCollection(Of ItemValue)
			Get
				Return GetCollection(Of ItemValue)(NameOf(Tasks))
			End Get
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
		''' <summary>A completed project is read only.</summary>
		Public Function IsReadOnly() As Boolean
			' Computed on every call from IsCompleted. No setter in this class checks it, so
			' refusing edits to a completed project is left to callers.
			Return IsCompleted
		End Function
		''' <summary>
		''' Builds criteria operands. Each member returns an OperandProperty for a plain value, or
		''' the FieldsClass of the referenced type so a path can continue through PrimaryDealer,
		''' PrimarySale, PrimarySite or an assigned User. Shadows makes Project.Fields return this
		''' class instead of the base one.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			''' <summary>
			''' Root form, used by Fields, where property names need no prefix.
			''' </summary>
			Public Sub New()
				MyBase.New()
			End Sub
			''' <summary>
			''' Nested form, reached when another FieldsClass steps into a Project reference, as
			''' Sale.Fields.Project does by passing "Project".
			''' </summary>
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property AssignedDealerContact As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(AssignedDealerContact)))
				End Get
			End Property
			Public ReadOnly Property AssignedElteraProjectManager As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(AssignedElteraProjectManager)))
				End Get
			End Property
			Public ReadOnly Property AssignedProjectManager As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(AssignedProjectManager)))
				End Get
			End Property
			Public ReadOnly Property CommencementDate As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(CommencementDate)))
				End Get
			End Property
			Public ReadOnly Property CompletedBy As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(CompletedBy)))
				End Get
			End Property
			Public ReadOnly Property CompletedOn As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(CompletedOn)))
				End Get
			End Property
			Public ReadOnly Property EstimatedCompletionDate As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(EstimatedCompletionDate)))
				End Get
			End Property
			Public ReadOnly Property IsCompleted As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsCompleted)))
				End Get
			End Property
			Public ReadOnly Property PrimaryDealer As Dealer.FieldsClass
				Get
					Return New Dealer.FieldsClass(GetNestedName(NameOf(PrimaryDealer)))
				End Get
			End Property
			Public ReadOnly Property PrimarySale As Sale.FieldsClass
				Get
					Return New Sale.FieldsClass(GetNestedName(NameOf(PrimarySale)))
				End Get
			End Property
			Public ReadOnly Property PrimarySite As Entity.FieldsClass
				Get
					Return New Entity.FieldsClass(GetNestedName(NameOf(PrimarySite)))
				End Get
			End Property
			''' <summary>
			''' TaskCompletedStatus is NonPersistent, so this operand names a value that exists only
			''' in memory and has no column behind it.
			''' </summary>
			Public ReadOnly Property TaskCompletedStatus As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TaskCompletedStatus)))
				End Get
			End Property
			Public ReadOnly Property Title As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Title)))
				End Get
			End Property
		End Class
		''' <summary>
		''' One instance shared by every Project, created on the first read of Fields and reused
		''' afterwards.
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
