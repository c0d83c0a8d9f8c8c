Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Stored in tblMobileContractPayment. Everything inherited from Payment comes from the base
	''' class; this class adds only a payment type and the owning contract.
	''' </summary>
	<Persistent("tblMobileContractPayment")>
	Public Class MobileContractPayment
		Inherits Payment
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fCategory As MobileContractPaymentType
		Public Property Category As MobileContractPaymentType
			Get
				Return fCategory
			End Get
			Set(value As MobileContractPaymentType)
				SetPropertyValue(NameOf(Category), fCategory, value)
			End Set
		End Property
		Private fMobileContract As MobileContract
		''' <summary>
		''' Reference end of the MobileContract-Payments association. The contract side must declare
		''' a collection under this same name for XPO to pair the two ends.
		''' </summary>
		<Association("MobileContract-Payments")>
		Public Property MobileContract As MobileContract
			Get
				Return fMobileContract
			End Get
			Set(value As MobileContract)
				SetPropertyValue(NameOf(MobileContract), fMobileContract, value)
			End Set
		End Property
		Public Shadows Class FieldsClass
			Inherits Payment.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			''' <summary>
			''' Returns the payment type's FieldsClass, prefixed with Category, so a criterion can
			''' follow the Category reference into that type's operands.
			''' </summary>
			Public ReadOnly Property Category As MobileContractPaymentType.FieldsClass
				Get
					Return New MobileContractPaymentType.FieldsClass(GetNestedName(NameOf(Category)))
				End Get
			End Property
		End Class
		Private Shared _fields As FieldsClass
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				' Built on the first read of Fields and shared after that.
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
