Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	<Persistent("tblPartBarcode")>
	Public Class PartBarcode
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' Barcode text. Nothing here checks its format or whether another part already uses it.
		''' </summary>
		Private fBarcode As String
		Public Property Barcode As String
			Get
				Return fBarcode
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Barcode), fBarcode, value)
			End Set
		End Property
		''' <summary>
		''' Reference end of "Part-Barcodes". Setting it adds this barcode to that part's Barcodes
		''' collection, and setting Nothing detaches it.
		''' </summary>
		Private fPart As Part
		<Association("Part-Barcodes")>
		Public Property Part As Part
			Get
				Return fPart
			End Get
			Set(value As Part)
				SetPropertyValue(NameOf(Part), fPart, value)
			End Set
		End Property
		''' <summary>
		''' Only Barcode has an operand; Part is not exposed for criteria from here.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property Barcode As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Barcode)))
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
