Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' A payment tied to one Agreement and tagged with an AgreementPaymentType. The amount and the
	''' other payment data come from Payment.
	''' </summary>
	<Persistent("tblAgreementPayment")>
	Public Class AgreementPayment
		Inherits Payment
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fCategory As AgreementPaymentType
		Public Property Category As AgreementPaymentType
			Get
				Return fCategory
			End Get
			Set(value As AgreementPaymentType)
				SetPropertyValue(NameOf(Category), fCategory, value)
			End Set
		End Property
		Private fAgreement As Agreement
		''' <summary>
		''' Shares its association name with Agreement.Payments, so setting this reference places
		''' the payment in that collection. The agreement's totals change only when its
		''' UpdatePaymentDetails runs.
		''' </summary>
		<Association("Agreement-Payments")>
		Public Property Agreement As Agreement
			Get
				Return fAgreement
			End Get
			Set(value As Agreement)
				SetPropertyValue(NameOf(Agreement), fAgreement, value)
			End Set
		End Property
		''' <summary>
		''' Adds only Category to the inherited operands. There is no typed operand for Agreement
		''' here.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits Payment.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property Category As AgreementPaymentType.FieldsClass
				Get
					Return New AgreementPaymentType.FieldsClass(GetNestedName(NameOf(Category)))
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
