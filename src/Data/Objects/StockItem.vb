Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Each instance is one row of tblStockItem for a single stocked unit of a Part. It records
	''' cost, reference, serial number, location and an optional MobileContract, and StockCount
	''' turns its state into 0 or 1 for summing.
	''' </summary>
	<Persistent("tblStockItem")>
	Public Class StockItem
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fComment As String
		Public Property Comment As String
			Get
				Return fComment
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Comment), fComment, value)
			End Set
		End Property
		Private fCost As Decimal
		Public Property Cost As Decimal
			Get
				Return fCost
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(Cost), fCost, value)
			End Set
		End Property
		Private fIsUnavailable As Boolean
		Public Property IsUnavailable As Boolean
			Get
				Return fIsUnavailable
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsUnavailable), fIsUnavailable, value)
			End Set
		End Property
		''' <summary>
		''' This is a plain reference. Once it is set, StockCount treats the item as taken and
		''' returns 0.
		''' </summary>
		Private fMobileContract As MobileContract
		Public Property MobileContract As MobileContract
			Get
				Return fMobileContract
			End Get
			Set(value As MobileContract)
				SetPropertyValue(NameOf(MobileContract), fMobileContract, value)
			End Set
		End Property
		''' <summary>
		''' This is the single end of "Part-StockItems". Setting it also lists this item in the
		''' matching collection on that Part.
		''' </summary>
		Private fPart As Part
		<Association("Part-StockItems")>
		Public Property Part As Part
			Get
				Return fPart
			End Get
			Set(value As Part)
				SetPropertyValue(NameOf(Part), fPart, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property PartCode As String
			Get
				' The ?. operator gives Nothing when no Part is set instead of throwing. Because
				' the value is not stored, it always follows the current Part.
				Return Part?.Code
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property PartDescription As String
			Get
				' Like PartCode, this reads through the current Part and gives Nothing when none
				' is set.
				Return Part?.Description
			End Get
		End Property
		Private fRef As String
		Public Property Ref As String
			Get
				Return fRef
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Ref), fRef, value)
			End Set
		End Property
		Private fSerialNumber As String
		Public Property SerialNumber As String
			Get
				Return fSerialNumber
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(SerialNumber), fSerialNumber, value)
			End Set
		End Property
		<NonPersistent>
		Public ReadOnly Property StockCount As Integer
			Get
				' The value is 1 only when no MobileContract is attached and IsUnavailable is
				' False, and 0 otherwise. Summing it over items gives an available count. Example:
				' three items, one with a contract and one marked unavailable, sum to 1.
				Return If(MobileContract Is Nothing AndAlso Not IsUnavailable, 1, 0)
			End Get
		End Property
		Private fStockLocation As StockLocation
		''' <summary>
		''' This is a plain reference stored as a key in this row, with no association back from
		''' StockLocation.
		''' </summary>
		Public Property StockLocation As StockLocation
			Get
				Return fStockLocation
			End Get
			Set(value As StockLocation)
				SetPropertyValue(NameOf(StockLocation), fStockLocation, value)
			End Set
		End Property
		''' <summary>Drops unsaved edits of the item, reading it again from the database.</summary>
		Public Sub Invalidate()
			' The call is skipped for an object that has never been saved, since there is no
			' stored row to read back. For a saved object, Reload replaces the field values with
			' the database copy.
			If Not IsNew Then Reload()
		End Sub
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property Comment As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Comment)))
				End Get
			End Property
			Public ReadOnly Property Cost As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Cost)))
				End Get
			End Property
			Public ReadOnly Property IsUnavailable As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(IsUnavailable)))
				End Get
			End Property
			''' <summary>
			''' Nested field sets let criteria reach through the references, as
			''' MobileContract.&lt;member&gt;, Part.&lt;member&gt; or StockLocation.&lt;member&gt;.
			''' </summary>
			Public ReadOnly Property MobileContract As MobileContract.FieldsClass
				Get
					Return New MobileContract.FieldsClass(GetNestedName(NameOf(MobileContract)))
				End Get
			End Property
			Public ReadOnly Property Part As Part.FieldsClass
				Get
					Return New Part.FieldsClass(GetNestedName(NameOf(Part)))
				End Get
			End Property
			''' <summary>
			''' PartCode and PartDescription name non-persistent properties with no column behind
			''' them, unlike a Part.&lt;member&gt; path that reaches the same data through the
			''' reference.
			''' </summary>
			Public ReadOnly Property PartCode As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PartCode)))
				End Get
			End Property
			Public ReadOnly Property PartDescription As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PartDescription)))
				End Get
			End Property
			Public ReadOnly Property Ref As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Ref)))
				End Get
			End Property
			Public ReadOnly Property SerialNumber As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(SerialNumber)))
				End Get
			End Property
			Public ReadOnly Property StockLocation As StockLocation.FieldsClass
				Get
					Return New StockLocation.FieldsClass(GetNestedName(NameOf(StockLocation)))
				End Get
			End Property
		End Class
		''' <summary>
		''' It is created once on first access and shared by all callers.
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
