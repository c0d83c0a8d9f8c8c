Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Maps this class to the tblAction table.
	''' </summary>
	<Persistent("tblAction")>
	Public Class Action
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' Setting a property through SetPropertyValue stores the value and raises the property
		''' change that XPO tracks for saving.
		''' </summary>
		Private fTechnician As User
		Public Property Technician As User
			Get
				Return fTechnician
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(Technician), fTechnician, value)
			End Set
		End Property
		Private fJob As Job
		''' <summary>
		''' The association name pairs this reference with the Job side of the "Job-Actions"
		''' one-to-many link.
		''' </summary>
		<Association("Job-Actions")>
		Public Property Job As Job
			Get
				Return fJob
			End Get
			Set(value As Job)
				SetPropertyValue(NameOf(Job), fJob, value)
			End Set
		End Property
		''' <summary>
		''' FieldsClass builds criteria paths for this class, with the base class's members shadowed
		''' and extended.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property Technician As User.FieldsClass
				Get
					' Paths continue into User, so Fields.Technician gives User members prefixed
					' with this path's nested Technician name.
					Return New User.FieldsClass(GetNestedName(NameOf(Technician)))
				End Get
			End Property
		End Class
		Private Shared _fields As FieldsClass
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				' The shared Fields instance is created on first use, without a lock.
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
