Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Stored in tblSupplierBandRate. Every value is a plain column: two grouping strings, five
	''' Data strings and a decimal Multiplier. The class holds no references to other persistent
	''' objects.
	''' </summary>
	<Persistent("tblSupplierBandRate")>
	Public Class SupplierBandRate
		Inherits BaseObject
		''' <summary>
		''' The Session given here tracks the row, and changes reach the database only when that
		''' Session saves.
		''' </summary>
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' CommissionRateGroup and Group are separate strings. This class does not relate one to
		''' the other.
		''' </summary>
		Private fCommissionRateGroup As String
		Public Property CommissionRateGroup As String
			Get
				Return fCommissionRateGroup
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(CommissionRateGroup), fCommissionRateGroup, value)
			End Set
		End Property
		''' <summary>
		''' Data1 to Data5 are stored exactly as set. Nothing in this class parses, orders or
		''' validates them.
		''' </summary>
		Private fData1 As String
		Public Property Data1 As String
			Get
				Return fData1
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Data1), fData1, value)
			End Set
		End Property
		Private fData2 As String
		Public Property Data2 As String
			Get
				Return fData2
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Data2), fData2, value)
			End Set
		End Property
		Private fData3 As String
		Public Property Data3 As String
			Get
				Return fData3
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Data3), fData3, value)
			End Set
		End Property
		Private fData4 As String
		Public Property Data4 As String
			Get
				Return fData4
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Data4), fData4, value)
			End Set
		End Property
		Private fData5 As String
		Public Property Data5 As String
			Get
				Return fData5
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Data5), fData5, value)
			End Set
		End Property
		Private fGroup As String
		Public Property Group As String
			Get
				Return fGroup
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Group), fGroup, value)
			End Set
		End Property
		''' <summary>
		''' Multiplier is 0 on a new row until assigned, so any product computed with it is 0 until
		''' then.
		''' </summary>
		Private fMultiplier As Decimal
		Public Property Multiplier As Decimal
			Get
				Return fMultiplier
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(Multiplier), fMultiplier, value)
			End Set
		End Property
		''' <summary>
		''' Because the class has no references, every member here is a plain OperandProperty. When
		''' this builder is created with a property path, each operand is prefixed with that path.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property CommissionRateGroup As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(CommissionRateGroup)))
				End Get
			End Property
			Public ReadOnly Property Data1 As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Data1)))
				End Get
			End Property
			Public ReadOnly Property Data2 As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Data2)))
				End Get
			End Property
			Public ReadOnly Property Data3 As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Data3)))
				End Get
			End Property
			Public ReadOnly Property Data4 As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Data4)))
				End Get
			End Property
			Public ReadOnly Property Data5 As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Data5)))
				End Get
			End Property
			Public ReadOnly Property Group As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Group)))
				End Get
			End Property
			Public ReadOnly Property Multiplier As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Multiplier)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Created on the first read of Fields and reused afterwards. Shadows hides
		''' BaseObject.Fields, so SupplierBandRate.Fields returns this class's operands.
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
