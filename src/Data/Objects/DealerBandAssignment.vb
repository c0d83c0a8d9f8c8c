Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	<Persistent("tblDealerBandAssignment")>
	Public Class DealerBandAssignment
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fBand As DealerBand
		Public Property Band As DealerBand
			Get
				Return fBand
			End Get
			Set(value As DealerBand)
				' SetPropertyValue records the edit with the session and raises change
				' notification; the other setters in this class work the same way.
				SetPropertyValue(NameOf(Band), fBand, value)
			End Set
		End Property
		Private fBandCategory As DealerBandCategory
		''' <summary>
		''' Kept as a separate stored reference. Nothing in this class fills it from Band.Category,
		''' so callers set it themselves.
		''' </summary>
		Public Property BandCategory As DealerBandCategory
			Get
				Return fBandCategory
			End Get
			Set(value As DealerBandCategory)
				SetPropertyValue(NameOf(BandCategory), fBandCategory, value)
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
		Private fInternalComment As String
		Public Property InternalComment As String
			Get
				Return fInternalComment
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(InternalComment), fInternalComment, value)
			End Set
		End Property
		Private fMultiplier As Decimal
		''' <summary>
		''' A Decimal field, so an assignment that never sets it holds zero rather than Nothing.
		''' </summary>
		Public Property Multiplier As Decimal
			Get
				Return fMultiplier
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(Multiplier), fMultiplier, value)
			End Set
		End Property
		Private fTemplate As DealerBandTemplate
		''' <summary>
		''' This is the single-reference end of the DealerBandTemplate-Assignments association. XPO
		''' keeps the template's matching collection in step when this property is set.
		''' </summary>
		<Association("DealerBandTemplate-Assignments")>
		Public Property Template As DealerBandTemplate
			Get
				Return fTemplate
			End Get
			Set(value As DealerBandTemplate)
				SetPropertyValue(NameOf(Template), fTemplate, value)
			End Set
		End Property
		''' <summary>
		''' Criteria helpers for this class. Band and BandCategory return nested FieldsClass
		''' objects, so conditions can reach into the band's or category's own members.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property Band As DealerBand.FieldsClass
				Get
					' Passes the nested name down as a prefix, so members chosen from the returned
					' object are resolved through Band.
					Return New DealerBand.FieldsClass(GetNestedName(NameOf(Band)))
				End Get
			End Property
			Public ReadOnly Property BandCategory As DealerBandCategory.FieldsClass
				Get
					Return New DealerBandCategory.FieldsClass(GetNestedName(NameOf(BandCategory)))
				End Get
			End Property
			Public ReadOnly Property Comment As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Comment)))
				End Get
			End Property
			Public ReadOnly Property InternalComment As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(InternalComment)))
				End Get
			End Property
			Public ReadOnly Property Multiplier As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Multiplier)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Filled lazily by Fields on first access and shared by every later caller.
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
