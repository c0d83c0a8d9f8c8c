Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	<Persistent("tblMobilePlanTerm")>
	Public Class MobilePlanTerm
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' Backing field for Months. Every setter in these classes writes through SetPropertyValue,
		''' which assigns the field and lets XPO track the change until the object is saved.
		''' </summary>
		Private fMonths As Integer
		Public Property Months As Integer
			Get
				Return fMonths
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(Months), fMonths, value)
			End Set
		End Property
		''' <summary>
		''' Collection end of the "MobilePlan-Terms" association. XPO pairs it with the member on
		''' MobilePlan that carries the same association name, so the link is kept whichever end is
		''' edited.
		''' </summary>
		<Association("MobilePlan-Terms")>
		Public ReadOnly Property Plans As XPCollection(Of MobilePlan)
			Get
				Return GetCollection(Of MobilePlan)(NameOf(Plans))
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
		''' Criteria operands named after this type's properties, so filters are built from members
		''' rather than string literals.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property Months As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Months)))
				End Get
			End Property
			Public ReadOnly Property Plans As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Plans)))
				End Get
			End Property
			Public ReadOnly Property Title As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Title)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Shared root for the operands. It is created on the first read of Fields and reused after
		''' that.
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
