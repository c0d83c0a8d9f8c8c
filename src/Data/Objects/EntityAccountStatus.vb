Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Maps the class to table tblEntityAccountStatus. The two colours are stored as integer
	''' columns and exposed as Color only through non-persistent wrapper properties.
	''' </summary>
	<Persistent("tblEntityAccountStatus")>
	Public Class EntityAccountStatus
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fBackColorArgb As Integer
		Public Property BackColorArgb As Integer
			Get
				Return fBackColorArgb
			End Get
			Set(value As Integer)
				' SetPropertyValue writes the field and raises XPO's change notification, so the
				' object is marked modified and saved on commit.
				SetPropertyValue(NameOf(BackColorArgb), fBackColorArgb, value)
			End Set
		End Property
		Private fForeColorArgb As Integer
		Public Property ForeColorArgb As Integer
			Get
				Return fForeColorArgb
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(ForeColorArgb), fForeColorArgb, value)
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
		<NonPersistent>
		Public Property BackColor As Color
			Get
				' Color.FromArgb reads alpha from the top byte, so the default 0 gives fully
				' transparent black and -65536 (&HFFFF0000) gives opaque red.
				Return Color.FromArgb(BackColorArgb)
			End Get
			Set(value As Color)
				' Goes through BackColorArgb so the change is tracked. ToArgb drops any
				' known-colour name, so Color.Red reads back as an unnamed colour with the same
				' ARGB value.
				BackColorArgb = value.ToArgb()
			End Set
		End Property

		<NonPersistent>
		Public Property ForeColor As Color
			Get
				Return Color.FromArgb(ForeColorArgb)
			End Get
			Set(value As Color)
				ForeColorArgb = value.ToArgb()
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
