Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Each instance is one row of tblSaleReportingAssignment, giving a User a share (Percent) of
	''' one Sale. The four computed totals below each take a figure summed over that Sale and scale
	''' it by the share.
	''' </summary>
	<Persistent("tblSaleReportingAssignment")>
	Public Class SaleReportingAssignment
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fAssignedTo As User
		Public Property AssignedTo As User
			Get
				Return fAssignedTo
			End Get
			Set(value As User)
				SetPropertyValue(NameOf(AssignedTo), fAssignedTo, value)
			End Set
		End Property
		''' <summary>
		''' The totals below use this as a plain multiplier. A value of 0.25 takes a quarter of the
		''' summed figure, while 25 would multiply it by twenty-five.
		''' </summary>
		Private fPercent As Decimal
		Public Property Percent As Decimal
			Get
				Return fPercent
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(Percent), fPercent, value)
			End Set
		End Property
		''' <summary>
		''' This value is not stored and is recomputed on every read. Example: VendorServices with
		''' TotalRetainedEarnings of 200 and 300 at Percent 0.25 give (200 + 300) * 0.25 = 125. With
		''' no Sale the result is 0, and an empty VendorServices also sums to 0.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property RetainedEarningsExpected As Decimal
			Get
				Return If(Sale Is Nothing, 0D, Sale.VendorServices.Sum(Function(v) v.TotalRetainedEarnings) * Percent)
			End Get
		End Property
		''' <summary>
		''' It uses the same formula as the expected figure but sums TotalRetainedEarningsPaid.
		''' Example: paid amounts of 100 and 50 at Percent 0.5 give 75.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property RetainedEarningsToDate As Decimal
			Get
				Return If(Sale Is Nothing, 0D, Sale.VendorServices.Sum(Function(v) v.TotalRetainedEarningsPaid) * Percent)
			End Get
		End Property
		''' <summary>
		''' It sums Amount over Sale.SaleCommissions rather than VendorServices, so it draws on a
		''' different collection from the other three totals.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property TotalCommissionExpected As Decimal
			Get
				Return If(Sale Is Nothing, 0D, Sale.SaleCommissions.Sum(Function(c) c.Amount) * Percent)
			End Get
		End Property
		''' <summary>
		''' It sums TotalVendorCommissionsPaid over Sale.VendorServices and scales the result by
		''' Percent. It gives 0 when no Sale is set.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property TotalVendorCommissionsToDate As Decimal
			Get
				Return If(Sale Is Nothing, 0D, Sale.VendorServices.Sum(Function(v) v.TotalVendorCommissionsPaid) * Percent)
			End Get
		End Property
		''' <summary>
		''' This is the single end of "Sale-ReportingAssignments". Setting it places this object in
		''' the matching collection on that Sale.
		''' </summary>
		Private fSale As Sale
		<Association("Sale-ReportingAssignments")>
		Public Property Sale As Sale
			Get
				Return fSale
			End Get
			Set(value As Sale)
				SetPropertyValue(NameOf(Sale), fSale, value)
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
			''' <summary>
			''' It returns User's field set prefixed with "AssignedTo", so paths reach into the
			''' assigned user.
			''' </summary>
			Public ReadOnly Property AssignedTo As User.FieldsClass
				Get
					Return New User.FieldsClass(GetNestedName(NameOf(AssignedTo)))
				End Get
			End Property
			Public ReadOnly Property Percent As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Percent)))
				End Get
			End Property
			''' <summary>
			''' This path, like the three after it, names a non-persistent computed property. No
			''' column stands behind it, unlike Percent.
			''' </summary>
			Public ReadOnly Property RetainedEarningsExpected As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(RetainedEarningsExpected)))
				End Get
			End Property
			Public ReadOnly Property RetainedEarningsToDate As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(RetainedEarningsToDate)))
				End Get
			End Property
			Public ReadOnly Property TotalCommissionExpected As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalCommissionExpected)))
				End Get
			End Property
			Public ReadOnly Property TotalVendorCommissionsToDate As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TotalVendorCommissionsToDate)))
				End Get
			End Property
		End Class
		''' <summary>
		''' It is created once on first access and shared by all callers.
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
