Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Rows of this class live in tblSaleEngagementType. Each row is a lookup record that sale
	''' categories link to many-to-many and that SaleCategoryWorkflow.EngagementType references.
	''' </summary>
	<Persistent("tblSaleEngagementType")>
	Public Class SaleEngagementType
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fDescription As String
		Public Property Description As String
			Get
				Return fDescription
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Description), fDescription, value)
			End Set
		End Property
		''' <summary>
		''' Inactive starts as False, so a new engagement type counts as active until this is set.
		''' </summary>
		Private fInactive As Boolean
		Public Property Inactive As Boolean
			Get
				Return fInactive
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(Inactive), fInactive, value)
			End Set
		End Property
		''' <summary>
		''' A plain stored flag; unlike SaleDealerAssignment.IsPrimary, setting it does not clear
		''' the flag on other rows, so nothing here limits how many rows are marked default.
		''' </summary>
		Private fIsDefault As Boolean
		Public Property IsDefault As Boolean
			Get
				Return fIsDefault
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsDefault), fIsDefault, value)
			End Set
		End Property
		Private fIsP2P As Boolean
		Public Property IsP2P As Boolean
			Get
				Return fIsP2P
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsP2P), fIsP2P, value)
			End Set
		End Property
		Private fIsTelstra As Boolean
		Public Property IsTelstra As Boolean
			Get
				Return fIsTelstra
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsTelstra), fIsTelstra, value)
			End Set
		End Property
		''' <summary>
		''' The other end of SaleCategory.SaleEngagementTypes. Both ends are collections, so the
		''' links live in XPO's intermediate table and a change made on either side shows on the
		''' other.
		''' </summary>
		<Association("SaleCategory-SaleEngagementTypes")>
		Public ReadOnly Property SaleCategories As XPCollection(Of SaleCategory)
			Get
				Return GetCollection(Of SaleCategory)(NameOf(SaleCategories))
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
		''' <summary>
		''' Criteria operands for this type. SaleCategoryWorkflow.Fields.EngagementType returns an
		''' instance built with a path prefix, so these members resolve through the workflow.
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
			Public ReadOnly Property Inactive As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Inactive)))
				End Get
			End Property
			Public ReadOnly Property IsDefault As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsDefault)))
				End Get
			End Property
			Public ReadOnly Property IsP2P As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsP2P)))
				End Get
			End Property
			Public ReadOnly Property IsTelstra As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsTelstra)))
				End Get
			End Property
			Public ReadOnly Property Title As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Title)))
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
