Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Rows of this class live in tblSaleCategoryWorkflow. Each row ties one sale category to an
	''' engagement type and a sale status and owns a list of SaleCategoryWorkflowAction rows.
	''' </summary>
	<Persistent("tblSaleCategoryWorkflow")>
	Public Class SaleCategoryWorkflow
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' Paired by name with SaleCategoryWorkflowAction.Workflow; holds the actions whose
		''' Workflow points at this row.
		''' </summary>
		<Association("SaleCategoryWorkflow-Actions")>
		Public ReadOnly Property Actions As XPCollection(Of SaleCategoryWorkflowAction)
			Get
				Return GetCollection(Of SaleCategoryWorkflowAction)(NameOf(Actions))
			End Get
		End Property
		Private fCategory As SaleCategory
		''' <summary>
		''' Reverse side of SaleCategory.Workflows; setting this moves the workflow into the new
		''' category's collection and out of the previous one.
		''' </summary>
		<Association("SaleCategory-Workflows")>
		Public Property Category As SaleCategory
			Get
				Return fCategory
			End Get
			Set(value As SaleCategory)
				SetPropertyValue(NameOf(Category), fCategory, value)
			End Set
		End Property
		Private fEngagementType As SaleEngagementType
		''' <summary>
		''' A plain reference with no association, so SaleEngagementType has no collection of
		''' workflows.
		''' </summary>
		Public Property EngagementType As SaleEngagementType
			Get
				Return fEngagementType
			End Get
			Set(value As SaleEngagementType)
				SetPropertyValue(NameOf(EngagementType), fEngagementType, value)
			End Set
		End Property
		Private fStatus As SaleStatus
		Public Property Status As SaleStatus
			Get
				Return fStatus
			End Get
			Set(value As SaleStatus)
				SetPropertyValue(NameOf(Status), fStatus, value)
			End Set
		End Property
		''' <summary>
		''' Computed on each read and not stored; yields Nothing instead of throwing when Status is
		''' unset.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property StatusDisplayName As String
			Get
				Return Status?.DisplayName
			End Get
		End Property
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property Category As SaleCategory.FieldsClass
				Get
					Return New SaleCategory.FieldsClass(GetNestedName(NameOf(Category)))
				End Get
			End Property
			Public ReadOnly Property EngagementType As SaleEngagementType.FieldsClass
				Get
					Return New SaleEngagementType.FieldsClass(GetNestedName(NameOf(EngagementType)))
				End Get
			End Property
			Public ReadOnly Property Status As SaleStatus.FieldsClass
				Get
					Return New SaleStatus.FieldsClass(GetNestedName(NameOf(Status)))
				End Get
			End Property
			''' <summary>
			''' Names the computed StatusDisplayName as a path; tblSaleCategoryWorkflow has no
			''' column of that name.
			''' </summary>
			Public ReadOnly Property StatusDisplayName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(StatusDisplayName)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Created on the first read of Fields and shared by every caller.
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
