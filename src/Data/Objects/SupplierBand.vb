Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Stored in tblSupplierBand. Each band belongs to at most one Supplier through the
	''' "Supplier-Bands" association.
	''' </summary>
	<Persistent("tblSupplierBand")>
	Public Class SupplierBand
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' EffectiveFrom and EffectiveTill are non-nullable DateTime values, so an unset bound
		''' reads as DateTime.MinValue rather than Nothing. This class does not check that
		''' EffectiveFrom comes before EffectiveTill.
		''' </summary>
		Private fEffectiveFrom As DateTime
		Public Property EffectiveFrom As DateTime
			Get
				Return fEffectiveFrom
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(EffectiveFrom), fEffectiveFrom, value)
			End Set
		End Property
		Private fEffectiveTill As DateTime
		Public Property EffectiveTill As DateTime
			Get
				Return fEffectiveTill
			End Get
			Set(value As DateTime)
				SetPropertyValue(NameOf(EffectiveTill), fEffectiveTill, value)
			End Set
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
		''' Setting Supplier moves the band into that supplier's Bands collection and out of the
		''' previous supplier's. Setting Nothing detaches the band from any supplier.
		''' </summary>
		Private fSupplier As Supplier
		<Association("Supplier-Bands")>
		Public Property Supplier As Supplier
			Get
				Return fSupplier
			End Get
			Set(value As Supplier)
				SetPropertyValue(NameOf(Supplier), fSupplier, value)
			End Set
		End Property
		''' <summary>
		''' Operands for the band's dates and Title, for example to filter bands whose period covers
		''' a given date.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property EffectiveFrom As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(EffectiveFrom)))
				End Get
			End Property
			Public ReadOnly Property EffectiveTill As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(EffectiveTill)))
				End Get
			End Property
			Public ReadOnly Property Title As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Title)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Built on the first read of Fields and reused afterwards.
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
