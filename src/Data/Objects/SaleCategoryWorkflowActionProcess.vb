Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Rows of this class live in tblSaleCategoryWorkflowActionProcess. Each row links one
	''' TaskProcess to an action through one of two independent references.
	''' </summary>
	<Persistent("tblSaleCategoryWorkflowActionProcess")>
	Public Class SaleCategoryWorkflowActionProcess
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fProcess As TaskProcess
		Public Property Process As TaskProcess
			Get
				Return fProcess
			End Get
			Set(value As TaskProcess)
				SetPropertyValue(NameOf(Process), fProcess, value)
			End Set
		End Property
		''' <summary>
		''' Computed on read and not stored; yields Nothing when Process is unset.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property ProcessTitle As String
			Get
				Return Process?.Title
			End Get
		End Property
		Private fWorkflowAllRequired As SaleCategoryWorkflowAction
		''' <summary>
		''' Paired with SaleCategoryWorkflowAction.ProcessRequiredAllCompleted; setting it places
		''' this row in that action's list.
		''' </summary>
		<Association("SaleCategoryWorkflowAction-ProcessRequiredAllCompleted")>
		Public Property WorkflowAllRequired As SaleCategoryWorkflowAction
			Get
				Return fWorkflowAllRequired
			End Get
			Set(value As SaleCategoryWorkflowAction)
				SetPropertyValue(NameOf(WorkflowAllRequired), fWorkflowAllRequired, value)
			End Set
		End Property
		Private fWorkflowAnyRequired As SaleCategoryWorkflowAction
		''' <summary>
		''' Paired with ProcessRequiredAnyCompleted and independent of WorkflowAllRequired, so a row
		''' may set either reference, both, or neither.
		''' </summary>
		<Association("SaleCategoryWorkflowAction-ProcessRequiredAnyCompleted")>
		Public Property WorkflowAnyRequired As SaleCategoryWorkflowAction
			Get
				Return fWorkflowAnyRequired
			End Get
			Set(value As SaleCategoryWorkflowAction)
				SetPropertyValue(NameOf(WorkflowAnyRequired), fWorkflowAnyRequired, value)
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
			''' Refers to the computed ProcessTitle, not a stored column.
			''' </summary>
			Public ReadOnly Property ProcessTitle As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ProcessTitle)))
				End Get
			End Property
		End Class
		Private Shared _fields As FieldsClass
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
