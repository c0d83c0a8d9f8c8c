Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' NonPersistent on the class tells XPO to map no table for it. Amount, PaymentDate and Comment
	''' are held only on the object in memory.
	''' </summary>
	<NonPersistent>
	Public Class Payment
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fAmount As Decimal
		Public Property Amount As Decimal
			Get
				Return fAmount
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(Amount), fAmount, value)
			End Set
		End Property
		''' <summary>
		''' Non-nullable DateTime, so an unset payment date reads as DateTime.MinValue.
		''' </summary>
		Private fPaymentDate As DateTime
		Public Property PaymentDate As DateTime
			Get
				Return fPaymentDate
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(PaymentDate), fPaymentDate, value)
			End Set
		End Property
		Private fComment As String
		Public Property Comment As String
			Get
				Return fComment
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Comment), fComment, value)
			End Set
		End Property
		''' <summary>
		''' Operands for the three values. The type has no stored columns behind them.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property Amount As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Amount)))
				End Get
			End Property
			Public ReadOnly Property PaymentDate As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PaymentDate)))
				End Get
			End Property
			Public ReadOnly Property Comment As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Comment)))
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
