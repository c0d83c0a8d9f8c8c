Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Persisted to table tblDealerBandCategory. Every setter below goes through SetPropertyValue,
	''' so XPO records the change against the object's session before it is saved.
	''' </summary>
	<Persistent("tblDealerBandCategory")>
	Public Class DealerBandCategory
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fGroup As DealerBandCategoryGroupEnum
		Public Property Group As DealerBandCategoryGroupEnum
			Get
				Return fGroup
			End Get
			Set(value As DealerBandCategoryGroupEnum)
				SetPropertyValue(NameOf(Group), fGroup, value)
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
		Private fIsGroupDisplayMultiplier As Boolean
		Public Property IsGroupDisplayMultiplier As Boolean
			Get
				Return fIsGroupDisplayMultiplier
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsGroupDisplayMultiplier), fIsGroupDisplayMultiplier, value)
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
		''' This is the stored form of MultipliersAllowable: one multiplier per line. Writes that
		''' come through the list always join the entries with a bare LF.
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
		''' Holds the list built on first read of MultipliersAllowable and reused afterwards.
		''' Assigning MultipliersAllowableData directly later does not rebuild this list.
		''' </summary>
		Private fMultipliers As ComponentModel.BindingList(Of String)

		''' <summary>The allowed multipliers, kept as text in MultipliersAllowableData (one per line).</summary>
		<NonPersistent>
		Public ReadOnly Property MultipliersAllowable As ComponentModel.BindingList(Of String)
			Get
				' The closures read and write this object's own MultipliersAllowableData. Edits to
				' the list therefore go through its setter and are tracked like any other property
				' change.
				If fMultipliers Is Nothing Then fMultipliers = MultiplierList(Function() MultipliersAllowableData, Sub(v) MultipliersAllowableData = v)
				Return fMultipliers
			End Get
		End Property

		''' <summary>A list over text with one item per line; changing the list writes the text back.</summary>
		Friend Shared Function MultiplierList(read As Func(Of String), write As Action(Of String)) As ComponentModel.BindingList(Of String)
			' Null text is treated as empty. The split accepts both CRLF and LF and drops empty
			' lines, so "1.5" CRLF CRLF "2" LF gives the two items "1.5" and "2". CRLF is listed
			' first so it is matched as a whole, rather than leaving a stray CR on an item.
			Dim list As New ComponentModel.BindingList(Of String)(If(read(), "").Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries).ToList())
			' Any list change (add, remove, edit or reset) rewrites the whole text from the
			' current items. Continuing the example, the text becomes "1.5" LF "2": blank lines
			' are gone and CRLF becomes LF.
			AddHandler list.ListChanged, Sub() write(String.Join(vbLf, list))
			Return list
		End Function
		''' <summary>
		''' Builds criteria operands for this class's properties. The string constructor lets the
		''' same class describe a path reached through a reference from another object, as the
		''' nested FieldsClass properties elsewhere do.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property Group As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Group)))
				End Get
			End Property
			Public ReadOnly Property Inactive As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Inactive)))
				End Get
			End Property
			Public ReadOnly Property IsGroupDisplayMultiplier As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsGroupDisplayMultiplier)))
				End Get
			End Property
			Public ReadOnly Property Title As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Title)))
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
