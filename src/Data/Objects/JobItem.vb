Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Maps to table tblJobItem. Each row is a free-text note attached to a Job.
	''' </summary>
	<Persistent("tblJobItem")>
	Public Class JobItem
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fNote As String
		Public Property Note As String
			Get
				Return fNote
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Note), fNote, value)
			End Set
		End Property
		Private fJob As Job
		''' <summary>
		''' "Job-WorkItems" links this reference to the other end declared with that association
		''' name. Assigning Job also lists the item in that job's collection.
		''' </summary>
		<Association("Job-WorkItems")>
		Public Property Job As Job
			Get
				Return fJob
			End Get
			Set(value As Job)
				SetPropertyValue(NameOf(Job), fJob, value)
			End Set
		End Property
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			''' <summary>
			''' The name-taking constructor roots every operand at a property path. This lets
			''' another class's FieldsClass reach Note through a reference.
			''' </summary>
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property Note As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Note)))
				End Get
			End Property
		End Class
		Private Shared _fields As FieldsClass
		''' <summary>
		''' Built on first read and cached in the shared _fields.
		''' </summary>
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
