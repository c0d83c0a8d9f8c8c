Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Each instance is one row of tblSupplierContact; the Persistent attribute fixes the table
	''' name, so renaming the class leaves storage alone. Every setter goes through
	''' SetPropertyValue, so the session sees the change and saves it with the object.
	''' </summary>
	<Persistent("tblSupplierContact")>
	Public Class SupplierContact
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fFullName As String
		Public Property FullName As String
			Get
				Return fFullName
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(FullName), fFullName, value)
			End Set
		End Property
		Private fPhoneNumber As String
		Public Property PhoneNumber As String
			Get
				Return fPhoneNumber
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(PhoneNumber), fPhoneNumber, value)
			End Set
		End Property
		Private fSupplier As Supplier
		''' <summary>
		''' The association name must match the one on the Supplier-side collection; XPO keeps both
		''' ends in step, so assigning a supplier lists this contact there and Nothing detaches it.
		''' </summary>
		<Association("Supplier-Contacts")>
		Public Property Supplier As Supplier
			Get
				Return fSupplier
			End Get
			Set(value As Supplier)
				SetPropertyValue(NameOf(Supplier), fSupplier, value)
			End Set
		End Property
		''' <summary>
		''' Shadows hides the base FieldsClass, so Fields on this type hands out criteria operands
		''' for FullName and PhoneNumber by name.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property FullName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(FullName)))
				End Get
			End Property
			Public ReadOnly Property PhoneNumber As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(PhoneNumber)))
				End Get
			End Property
		End Class
		Private Shared _fields As FieldsClass
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				' Built on first read and reused after that; it has no name prefix.
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
