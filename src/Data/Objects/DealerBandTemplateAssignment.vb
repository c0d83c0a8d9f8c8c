Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Persisted to table tblDealerBandTemplateAssignment. Each row ties a dealer to a template for
	''' a span of dates.
	''' </summary>
	<Persistent("tblDealerBandTemplateAssignment")>
	Public Class DealerBandTemplateAssignment
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' This is not nullable, so an assignment whose start was never set holds
		''' DateTime.MinValue.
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
		''' <summary>
		''' This is nullable, unlike EffectiveFrom. Nothing stores no end date at all.
		''' </summary>
		Private fEffectiveTill As DateTime?
		Public Property EffectiveTill As DateTime?
			Get
				Return fEffectiveTill
			End Get
			Set(value As DateTime?)
				SetPropertyValue(NameOf(EffectiveTill), fEffectiveTill, value)
			End Set
		End Property
		''' <summary>
		''' This is a plain reference with no Association attribute. These rows therefore do not
		''' appear in DealerBandTemplate.Assignments, which holds DealerBandAssignment objects
		''' instead.
		''' </summary>
		Private fTemplate As DealerBandTemplate
		Public Property Template As DealerBandTemplate
			Get
				Return fTemplate
			End Get
			Set(value As DealerBandTemplate)
				SetPropertyValue(NameOf(Template), fTemplate, value)
			End Set
		End Property
		Private fDealer As Dealer
		''' <summary>
		''' This is the reference end of association "Dealer-BandAssignments". Setting it adds this
		''' row to that dealer's matching collection.
		''' </summary>
		<Association("Dealer-BandAssignments")>
		Public Property Dealer As Dealer
			Get
				Return fDealer
			End Get
			Set(value As Dealer)
				SetPropertyValue(NameOf(Dealer), fDealer, value)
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
			''' <summary>
			''' Returns a nested FieldsClass, so criteria can reach the template's own properties,
			''' for example Fields.Template.Title.
			''' </summary>
			Public ReadOnly Property Template As DealerBandTemplate.FieldsClass
				Get
					Return New DealerBandTemplate.FieldsClass(GetNestedName(NameOf(Template)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Created on first use and then shared by every caller of Fields.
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
