Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Stored in the tblStockLocation table. The Session passed to the constructor loads, tracks
	''' and saves the object, and it is the Session through which Building is resolved.
	''' </summary>
	<Persistent("tblStockLocation")>
	Public Class StockLocation
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' Backing field for Building. The setter calls SetPropertyValue so that XPO records the
		''' change for the next save.
		''' </summary>
		Private fBuilding As StockBuilding
		Public Property Building As StockBuilding
			Get
				Return fBuilding
			End Get
			Set(value As StockBuilding)
				SetPropertyValue(NameOf(Building), fBuilding, value)
			End Set
		End Property
		''' <summary>
		''' Computed on each read and never stored. With Building titled "North" and Title "Bay 3"
		''' it returns "North - Bay 3". With no Building it returns Title alone.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property FullTitle As String
			Get
				Return If(Building Is Nothing, Title, $"{Building.Title} - {Title}")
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
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property Building As StockBuilding.FieldsClass
				Get
					Return New StockBuilding.FieldsClass(GetNestedName(NameOf(Building)))
				End Get
			End Property
			Public ReadOnly Property FullTitle As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(FullTitle)))
				End Get
			End Property
			Public ReadOnly Property Title As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Title)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Created on the first read of Fields and reused afterwards. Shadows hides
		''' BaseObject.Fields, so StockLocation.Fields returns this class's operands.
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
