Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Maps to the table tblDealerPaymentRun. Each stored value is written through
	''' SetPropertyValue, which assigns the backing field and raises XPO change notification only
	''' when the new value differs, so the session marks the run modified only on a real change.
	''' </summary>
	<Persistent("tblDealerPaymentRun")>
	Public Class DealerPaymentRun
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' DateProcessed is a non-nullable DateTime, so a run that was never given a date reads as
		''' DateTime.MinValue rather than Nothing.
		''' </summary>
		Private fDateProcessed As DateTime
		Public Property DateProcessed As DateTime
			Get
				Return fDateProcessed
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(DateProcessed), fDateProcessed, value)
			End Set
		End Property
		Private fIsProcessed As Boolean
		Public Property IsProcessed As Boolean
			Get
				Return fIsProcessed
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsProcessed), fIsProcessed, value)
			End Set
		End Property
		''' <summary>
		''' This is one end of the "DealerPaymentRun-Payments" association. XPO pairs it with the
		''' DealerPayment reference that carries the same name, and GetCollection loads the members
		''' on first access.
		''' </summary>
		<Association("DealerPaymentRun-Payments")>
		Public ReadOnly Property Payments As XPCollection(Of DealerPayment)
			Get
				Return GetCollection(Of DealerPayment)(NameOf(Payments))
			End Get
		End Property
		Private fRunCode As String
		Public Property RunCode As String
			Get
				Return fRunCode
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(RunCode), fRunCode, value)
			End Set
		End Property
		''' <summary>
		''' Builds typed criteria paths. Each property passes its name through GetNestedName, so a
		''' path reached from another class is prefixed: DealerRCTI.Fields.PaymentRun.RunCode names
		''' "PaymentRun.RunCode".
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property DateProcessed As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(DateProcessed)))
				End Get
			End Property
			Public ReadOnly Property IsProcessed As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsProcessed)))
				End Get
			End Property
			Public ReadOnly Property Payments As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Payments)))
				End Get
			End Property
			Public ReadOnly Property RunCode As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(RunCode)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Created on the first read of Fields and reused after that. It has no prefix, so its
		''' paths start at this class.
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
