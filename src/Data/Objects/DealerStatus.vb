Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Maps to the table tblDealerStatus. Order is stored exactly as given: this class neither
	''' sorts by it nor checks it for duplicates. Each setter goes through SetPropertyValue, so only
	''' real changes are tracked.
	''' </summary>
	<Persistent("tblDealerStatus")>
	Public Class DealerStatus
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
		Private fOrder As Integer
		Public Property Order As Integer
			Get
				Return fOrder
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(Order), fOrder, value)
			End Set
		End Property
		''' <summary>
		''' State points to a DealerStatusState row. The setter does no check, so Nothing is
		''' accepted and stored.
		''' </summary>
		Private fState As DealerStatusState
		Public Property State As DealerStatusState
			Get
				Return fState
			End Get
			Set(value As DealerStatusState)
				SetPropertyValue(NameOf(State), fState, value)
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
		''' <summary>
		''' Only State and Title get criteria paths here. State returns DealerStatusState's own
		''' FieldsClass, which prefixes that class's inherited paths with "State".
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property State As DealerStatusState.FieldsClass
				Get
					Return New DealerStatusState.FieldsClass(GetNestedName(NameOf(State)))
				End Get
			End Property
			Public ReadOnly Property Title As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Title)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Created lazily on the first read, then shared by every caller for the life of the
		''' process.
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
