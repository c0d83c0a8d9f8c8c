Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	<Persistent("tblEntityAsset")>
	Public Class EntityAsset
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fClient As Entity
		''' <summary>
		''' XPO pairs this reference with the Entity-side collection that carries the same
		''' association name, "Entity-Assets", so the string must match on both ends.
		''' </summary>
		<Association("Entity-Assets")>
		Public Property Client As Entity
			Get
				Return fClient
			End Get
			Set(value As Entity)
				SetPropertyValue(NameOf(Client), fClient, value)
			End Set
		End Property
		Private fProduct As Product
		Public Property Product As Product
			Get
				Return fProduct
			End Get
			Set(value As Product)
				SetPropertyValue(NameOf(Product), fProduct, value)
			End Set
		End Property
		''' <summary>
		''' Shadows the base FieldsClass so criteria can be built from typed paths such as
		''' Fields.Client and Fields.Product.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property Client As Entity.FieldsClass
				Get
					' GetNestedName prefixes the name with this instance's own path. From Fields
					' it gives "Client", and under a path "Asset" it gives "Asset.Client", so
					' criteria can reach the client's own members.
					Return New Entity.FieldsClass(GetNestedName(NameOf(Client)))
				End Get
			End Property
			Public ReadOnly Property Product As Product.FieldsClass
				Get
					Return New Product.FieldsClass(GetNestedName(NameOf(Product)))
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
