Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Each instance is one row of tblSaleFeeCategory, loaded and saved through the session passed
	''' to the constructor.
	''' </summary>
	<Persistent("tblSaleFeeCategory")>
	Public Class SaleFeeCategory
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fDefaultAmount As Decimal
		''' <summary>
		''' The setter goes through SetPropertyValue, which updates the field and raises XPO's
		''' change notification. Assigning fDefaultAmount directly would skip that notification. The
		''' same pattern serves every property here.
		''' </summary>
		Public Property DefaultAmount As Decimal
			Get
				Return fDefaultAmount
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(DefaultAmount), fDefaultAmount, value)
			End Set
		End Property
		Private fDefaultPercent As Decimal
		Public Property DefaultPercent As Decimal
			Get
				Return fDefaultPercent
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(DefaultPercent), fDefaultPercent, value)
			End Set
		End Property
		Private fIsObsolete As Boolean
		Public Property IsObsolete As Boolean
			Get
				Return fIsObsolete
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsObsolete), fIsObsolete, value)
			End Set
		End Property
		''' <summary>
		''' This is one end of the "SaleFeeCategory-Parts" relationship. XPO fills it with each Part
		''' whose reference under the same association name points here. It has no setter, so
		''' membership changes by adding to or removing from the collection, or by changing the Part
		''' side.
		''' </summary>
		<Association("SaleFeeCategory-Parts")>
		Public ReadOnly Property Parts As XPCollection(Of Part)
			Get
				Return GetCollection(Of Part)(NameOf(Parts))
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
		''' This field set adds no typed paths beyond the base. Criteria on DefaultAmount,
		''' DefaultPercent, IsObsolete or Title must therefore name the property as a string.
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
		''' It is created on the first read of Fields and then reused by every caller. It holds only
		''' path names, never data from any one object.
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
