Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	<Persistent("tblDealerBand")>
	Public Class DealerBand
		Inherits BaseObject
		''' <summary>
		''' XPO constructs persistent objects through this session constructor, both when it loads
		''' rows and when code creates new objects; the session passed in owns the object's loading
		''' and saving.
		''' </summary>
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fCategory As DealerBandCategory
		Public Property Category As DealerBandCategory
			Get
				Return fCategory
			End Get
			Set(value As DealerBandCategory)
				' SetPropertyValue assigns the backing field and raises XPO's change notification,
				' so the session tracks the edit and bound controls refresh; this pattern recurs
				' in every setter below.
				SetPropertyValue(NameOf(Category), fCategory, value)
			End Set
		End Property
		Private fCode As String
		Public Property Code As String
			Get
				Return fCode
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Code), fCode, value)
			End Set
		End Property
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
		''' Persisted text behind MultipliersAllowable; the editable list is built over this value.
		''' </summary>
		Private fMultipliersAllowableData As String
		Public Property MultipliersAllowableData As String
			Get
				Return fMultipliersAllowableData
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(MultipliersAllowableData), fMultipliersAllowableData, value)
			End Set
		End Property
		''' <summary>
		''' The association name pairs this collection with the reference property of the same
		''' association on DealerBandPattern, which XPO uses to load and link the patterns.
		''' </summary>
		<Association("DealerBand-Patterns")>
		Public ReadOnly Property Patterns As XPCollection(Of DealerBandPattern)
			Get
				Return GetCollection(Of DealerBandPattern)(NameOf(Patterns))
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
		''' Cached list for MultipliersAllowable; it stays Nothing until that property is first
		''' read.
		''' </summary>
		Private fMultipliers As ComponentModel.BindingList(Of String)

		''' <summary>The allowed multipliers, kept as text in MultipliersAllowableData (one per line).</summary>
		<NonPersistent>
		Public ReadOnly Property MultipliersAllowable As ComponentModel.BindingList(Of String)
			Get
				' Built once, on first read. MultiplierList receives a getter and a setter over
				' MultipliersAllowableData rather than a copy of the text, so the list it returns
				' can read the persisted value and write it back.
				If fMultipliers Is Nothing Then fMultipliers = DealerBandCategory.MultiplierList(Function() MultipliersAllowableData, Sub(v) MultipliersAllowableData = v)
				Return fMultipliers
			End Get
		End Property
		''' <summary>
		''' Shadows the base FieldsClass so criteria can name this class's members, including nested
		''' paths through Category.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			''' <summary>
			''' The property name given here is the path prefix that GetNestedName applies, which
			''' lets a parent's FieldsClass reach into this class's members.
			''' </summary>
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			''' <summary>
			''' Returns a nested FieldsClass rather than an operand, so criteria can go on into the
			''' category's own members.
			''' </summary>
			Public ReadOnly Property Category As DealerBandCategory.FieldsClass
				Get
					Return New DealerBandCategory.FieldsClass(GetNestedName(NameOf(Category)))
				End Get
			End Property
			Public ReadOnly Property Code As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Code)))
				End Get
			End Property
			Public ReadOnly Property Inactive As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Inactive)))
				End Get
			End Property
			Public ReadOnly Property MultipliersAllowableData As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(MultipliersAllowableData)))
				End Get
			End Property
			Public ReadOnly Property Title As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Title)))
				End Get
			End Property
		End Class
		Private Shared _fields As FieldsClass
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				' Created on the first access to Fields and then shared by all later callers.
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
