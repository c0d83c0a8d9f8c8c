Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' A reference row mapped to tblBankBSB. It holds only text columns and has no links to other
	''' objects, so it can be loaded and saved on its own.
	''' </summary>
	<Persistent("tblBankBSB")>
	Public Class BankBSB
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fAddress As String
		Public Property Address As String
			Get
				Return fAddress
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Address), fAddress, value)
			End Set
		End Property
		Private fBankCode As String
		Public Property BankCode As String
			Get
				Return fBankCode
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(BankCode), fBankCode, value)
			End Set
		End Property
		Private fBankName As String
		Public Property BankName As String
			Get
				Return fBankName
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(BankName), fBankName, value)
			End Set
		End Property
		Private fBranch As String
		Public Property Branch As String
			Get
				Return fBranch
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Branch), fBranch, value)
			End Set
		End Property
		''' <summary>
		''' Kept as text, so leading zeros and any separator characters are stored exactly as
		''' entered. Matching on BSB is therefore string comparison, not numeric.
		''' </summary>
		Private fBSB As String
		Public Property BSB As String
			Get
				Return fBSB
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(BSB), fBSB, value)
			End Set
		End Property
		Private fPostCode As String
		Public Property PostCode As String
			Get
				Return fPostCode
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(PostCode), fPostCode, value)
			End Set
		End Property
		''' <summary>
		''' Suburb, PostCode and Address are independent text members. Nothing here builds a
		''' combined address from them.
		''' </summary>
		Private fSuburb As String
		Public Property Suburb As String
			Get
				Return fSuburb
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Suburb), fSuburb, value)
			End Set
		End Property
		''' <summary>
		''' Adds no members of its own. BankBSB.Fields offers only what BaseObject.FieldsClass
		''' provides, so criteria on BSB, BankName and the other columns need the property name
		''' written as a string.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
		End Class
		''' <summary>
		''' Shadows BaseObject's Fields, so BankBSB.Fields is typed as this class. It is created on
		''' first read and shared after that.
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
