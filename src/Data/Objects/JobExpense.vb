Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Maps to table tblJobExpense. Each row is one expense line on a Job, with a description and
	''' separate cost and sell totals.
	''' </summary>
	<Persistent("tblJobExpense")>
	Public Class JobExpense
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fDescription As String
		Public Property Description As String
			Get
				Return fDescription
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Description), fDescription, value)
			End Set
		End Property
		Private fTotalCostPrice As Decimal
		Public Property TotalCostPrice As Decimal
			Get
				Return fTotalCostPrice
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(TotalCostPrice), fTotalCostPrice, value)
			End Set
		End Property
		Private fTotalSellPrice As Decimal
		Public Property TotalSellPrice As Decimal
			Get
				Return fTotalSellPrice
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(TotalSellPrice), fTotalSellPrice, value)
			End Set
		End Property
		Private fJob As Job
		''' <summary>
		''' The association name "Job-Expenses" pairs this reference with the other end declared
		''' under the same name. Setting Job therefore also moves the expense into that job's
		''' collection.
		''' </summary>
		<Association("Job-Expenses")>
		Public Property Job As Job
			Get
				Return fJob
			End Get
			Set(value As Job)
				SetPropertyValue(NameOf(Job), fJob, value)
			End Set
		End Property
		''' <summary>
		''' Adds no operands of its own, so Fields exposes only what BaseObject.FieldsClass
		''' provides. Description and the two totals get no typed operand here.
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
		Private Shared _fields As FieldsClass
		''' <summary>
		''' Built on first access and cached in the shared _fields, so later calls return the same
		''' object.
		''' </summary>
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
