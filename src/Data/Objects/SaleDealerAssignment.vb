Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Rows of this class live in tblSaleDealerAssignment. Each row links a dealer and a sale
	''' person to a Sale with a share, and keeps the sale's single primary assignment in step with
	''' Sale.Dealer.
	''' </summary>
	<Persistent("tblSaleDealerAssignment")>
	Public Class SaleDealerAssignment
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' AllowEdit and EnableEdit both return the inverse of IsPrivate, so a private assignment
		''' reads as not editable through either one; neither value is stored.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property AllowEdit As Boolean
			Get
				Return Not IsPrivate
			End Get
		End Property
		''' <summary>
		''' SaleCommission.Reprice uses this as a direct factor, so 0.5 halves a commission and 1
		''' leaves it whole.
		''' </summary>
		Private fAssignmentPercent As Decimal
		Public Property AssignmentPercent As Decimal
			Get
				Return fAssignmentPercent
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(AssignmentPercent), fAssignmentPercent, value)
			End Set
		End Property
		Private fDealer As Dealer
		Public Property Dealer As Dealer
			Get
				Return fDealer
			End Get
			Set(value As Dealer)
				SetPropertyValue(NameOf(Dealer), fDealer, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property EnableEdit As Boolean
			Get
				Return Not IsPrivate
			End Get
		End Property
		Private fIsAuthorised As Boolean
		Public Property IsAuthorised As Boolean
			Get
				Return fIsAuthorised
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsAuthorised), fIsAuthorised, value)
			End Set
		End Property
		Private fIsPrimary As Boolean
		Public Property IsPrimary As Boolean
			Get
				Return fIsPrimary
			End Get
			Set(value As Boolean)
				' A sale has one primary assignment, and the sale's dealer is its dealer.
				If SetPropertyValue(NameOf(IsPrimary), fIsPrimary, value) AndAlso value AndAlso Sale IsNot Nothing Then
					For Each other In Sale.DealerAssignments
						If other IsNot Me Then other.IsPrimary = False
					Next
					' Copies the Dealer current at this moment; changing Dealer afterwards does
					' not update Sale.Dealer again.
					Sale.Dealer = Dealer
				End If
			End Set
		End Property
		Private fIsPrivate As Boolean
		Public Property IsPrivate As Boolean
			Get
				Return fIsPrivate
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsPrivate), fIsPrivate, value)
			End Set
		End Property
		Private fIsReferral As Boolean
		Public Property IsReferral As Boolean
			Get
				Return fIsReferral
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsReferral), fIsReferral, value)
			End Set
		End Property
		Private fIsServiceDelivery As Boolean
		Public Property IsServiceDelivery As Boolean
			Get
				Return fIsServiceDelivery
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsServiceDelivery), fIsServiceDelivery, value)
			End Set
		End Property
		Private fIsServiceDeliveryContractor As Boolean
		Public Property IsServiceDeliveryContractor As Boolean
			Get
				Return fIsServiceDeliveryContractor
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsServiceDeliveryContractor), fIsServiceDeliveryContractor, value)
			End Set
		End Property
		Private fSale As Sale
		''' <summary>
		''' Paired with Sale.DealerAssignments, the collection that the IsPrimary setter walks.
		''' </summary>
		<Association("Sale-DealerAssignments")>
		Public Property Sale As Sale
			Get
				Return fSale
			End Get
			Set(value As Sale)
				SetPropertyValue(NameOf(Sale), fSale, value)
			End Set
		End Property
		Private fSalePerson As User
		Public Property SalePerson As User
			Get
				Return fSalePerson
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(SalePerson), fSalePerson, value)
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
			Public ReadOnly Property AssignmentPercent As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(AssignmentPercent)))
				End Get
			End Property
			Public ReadOnly Property Dealer As Dealer.FieldsClass
				Get
					Return New Dealer.FieldsClass(GetNestedName(NameOf(Dealer)))
				End Get
			End Property
			''' <summary>
			''' Refers to the computed EnableEdit, not a stored column.
			''' </summary>
			Public ReadOnly Property EnableEdit As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(EnableEdit)))
				End Get
			End Property
			Public ReadOnly Property IsAuthorised As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsAuthorised)))
				End Get
			End Property
			Public ReadOnly Property IsPrimary As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsPrimary)))
				End Get
			End Property
			Public ReadOnly Property IsReferral As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsReferral)))
				End Get
			End Property
			Public ReadOnly Property IsServiceDelivery As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsServiceDelivery)))
				End Get
			End Property
			Public ReadOnly Property IsServiceDeliveryContractor As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsServiceDeliveryContractor)))
				End Get
			End Property
			Public ReadOnly Property SalePerson As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(SalePerson)))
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
