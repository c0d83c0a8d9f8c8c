Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Rows of this class live in tblSaleCategoryWorkflowAction. Each row belongs to one workflow
	''' through Workflow and may name a target status and two separate lists of required processes.
	''' </summary>
	<Persistent("tblSaleCategoryWorkflowAction")>
	Public Class SaleCategoryWorkflowAction
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' Built from Title and the target status title, so Title "Approve" with ToStatus.Title
		''' "Approved" gives "Approve -&gt; Approved". With no ToStatus the result is just Title,
		''' which may itself be Nothing.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property DisplayName As String
			Get
				Return If(ToStatus Is Nothing, Title, $"{Title} -> {ToStatus.Title}")
			End Get
		End Property
		''' <summary>
		''' Both process lists hold the same item type but use separate associations. An item lands
		''' in one list or the other according to which of its references, WorkflowAllRequired or
		''' WorkflowAnyRequired, points at this action.
		''' </summary>
		<Association("SaleCategoryWorkflowAction-ProcessRequiredAllCompleted")>
		Public ReadOnly Property ProcessRequiredAllCompleted As XPCollection(Of SaleCategoryWorkflowActionProcess)
			Get
				Return GetCollection(Of SaleCategoryWorkflowActionProcess)(NameOf(ProcessRequiredAllCompleted))
			End Get
		End Property
		<Association("SaleCategoryWorkflowAction-ProcessRequiredAnyCompleted")>
		Public ReadOnly Property ProcessRequiredAnyCompleted As XPCollection(Of SaleCategoryWorkflowActionProcess)
			Get
				Return GetCollection(Of SaleCategoryWorkflowActionProcess)(NameOf(ProcessRequiredAnyCompleted))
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
		Private fToStatus As SaleStatus
		Public Property ToStatus As SaleStatus
			Get
				Return fToStatus
			End Get
			Set(value As SaleStatus)
				SetPropertyValue(NameOf(ToStatus), fToStatus, value)
			End Set
		End Property
		Private fWorkflow As SaleCategoryWorkflow
		''' <summary>
		''' Reverse side of SaleCategoryWorkflow.Actions; the association names must stay identical
		''' on both sides.
		''' </summary>
		<Association("SaleCategoryWorkflow-Actions")>
		Public Property Workflow As SaleCategoryWorkflow
			Get
				Return fWorkflow
			End Get
			Set(value As SaleCategoryWorkflow)
				SetPropertyValue(NameOf(Workflow), fWorkflow, value)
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
			''' Refers to the computed DisplayName, not a stored column.
			''' </summary>
			Public ReadOnly Property DisplayName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(DisplayName)))
				End Get
			End Property
			Public ReadOnly Property Title As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Title)))
				End Get
			End Property
			''' <summary>
			''' Returns SaleStatus's fields so a criterion can reach into the target status, such as
			''' its Title.
			''' </summary>
			Public ReadOnly Property ToStatus As SaleStatus.FieldsClass
				Get
					Return New SaleStatus.FieldsClass(GetNestedName(NameOf(ToStatus)))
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
