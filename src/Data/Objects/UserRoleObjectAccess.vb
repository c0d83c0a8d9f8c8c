Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Mapped to tblUserRoleObjectAccess; each row pairs a Role with a Visibility level and
	''' optional job and sale classifiers.
	''' </summary>
	<Persistent("tblUserRoleObjectAccess")>
	Public Class UserRoleObjectAccess
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fJobCategory As JobCategory
		''' <summary>
		''' None of the classifier references carries an Association, so each is a one-way reference
		''' column, and nothing here requires any of them to be set.
		''' </summary>
		Public Property JobCategory As JobCategory
			Get
				Return fJobCategory
			End Get
			Set(value As JobCategory)
				SetPropertyValue(NameOf(JobCategory), fJobCategory, value)
			End Set
		End Property
		Private fJobStatus As JobStatus
		Public Property JobStatus As JobStatus
			Get
				Return fJobStatus
			End Get
			Set(value As JobStatus)
				SetPropertyValue(NameOf(JobStatus), fJobStatus, value)
			End Set
		End Property
		Private fRole As UserRole
		''' <summary>
		''' Role is also a plain reference, so rows for a role are found by querying on Role, not
		''' through a collection on UserRole.
		''' </summary>
		Public Property Role As UserRole
			Get
				Return fRole
			End Get
			Set(value As UserRole)
				SetPropertyValue(NameOf(Role), fRole, value)
			End Set
		End Property
		Private fSaleCategory As SaleCategory
		Public Property SaleCategory As SaleCategory
			Get
				Return fSaleCategory
			End Get
			Set(value As SaleCategory)
				SetPropertyValue(NameOf(SaleCategory), fSaleCategory, value)
			End Set
		End Property
		Private fSaleEngagementType As SaleEngagementType
		Public Property SaleEngagementType As SaleEngagementType
			Get
				Return fSaleEngagementType
			End Get
			Set(value As SaleEngagementType)
				SetPropertyValue(NameOf(SaleEngagementType), fSaleEngagementType, value)
			End Set
		End Property
		Private fSaleStatus As SaleStatus
		Public Property SaleStatus As SaleStatus
			Get
				Return fSaleStatus
			End Get
			Set(value As SaleStatus)
				SetPropertyValue(NameOf(SaleStatus), fSaleStatus, value)
			End Set
		End Property
		''' <summary>
		''' Holds Hidden, the enum's zero value, until it is set.
		''' </summary>
		Private fVisibility As UserRoleObjectAccess.VisibilityEnum
		Public Property Visibility As UserRoleObjectAccess.VisibilityEnum
			Get
				Return fVisibility
			End Get
			Set(value As UserRoleObjectAccess.VisibilityEnum)
				SetPropertyValue(NameOf(Visibility), fVisibility, value)
			End Set
		End Property
		''' <summary>
		''' XPO stores the enum as its integer value, so renumbering or reordering these members
		''' would change the meaning of rows already saved.
		''' </summary>
		Public Enum VisibilityEnum
			Hidden = 0
			View = 1
			Modify = 2
		End Enum
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			''' <summary>
			''' Returns a nested FieldsClass, so criteria can walk into the referenced JobCategory's
			''' own properties. The status, sale and Role members below work the same way, each
			''' prefixing its own property name.
			''' </summary>
			Public ReadOnly Property JobCategory As JobCategory.FieldsClass
				Get
					Return New JobCategory.FieldsClass(GetNestedName(NameOf(JobCategory)))
				End Get
			End Property
			Public ReadOnly Property JobStatus As JobStatus.FieldsClass
				Get
					Return New JobStatus.FieldsClass(GetNestedName(NameOf(JobStatus)))
				End Get
			End Property
			Public ReadOnly Property Role As UserRole.FieldsClass
				Get
					Return New UserRole.FieldsClass(GetNestedName(NameOf(Role)))
				End Get
			End Property
			Public ReadOnly Property SaleCategory As SaleCategory.FieldsClass
				Get
					Return New SaleCategory.FieldsClass(GetNestedName(NameOf(SaleCategory)))
				End Get
			End Property
			Public ReadOnly Property SaleEngagementType As SaleEngagementType.FieldsClass
				Get
					Return New SaleEngagementType.FieldsClass(GetNestedName(NameOf(SaleEngagementType)))
				End Get
			End Property
			Public ReadOnly Property SaleStatus As SaleStatus.FieldsClass
				Get
					Return New SaleStatus.FieldsClass(GetNestedName(NameOf(SaleStatus)))
				End Get
			End Property
		End Class
		Private Shared _fields As FieldsClass
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				' Created on first read and reused afterwards; its paths start at
				' UserRoleObjectAccess.
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
