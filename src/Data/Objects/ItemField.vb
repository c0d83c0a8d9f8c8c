Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	<Persistent("tblItemField")>
	Public Class ItemField
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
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
		''' Uses ItemValue's link enum, so the None, Sale and Project numbers here match
		''' ItemValueTemplate.LinkType.
		''' </summary>
		Private fLinkType As ItemValue.ItemValueLinkTypeEnum
		Public Property LinkType As ItemValue.ItemValueLinkTypeEnum
			Get
				Return fLinkType
			End Get
			Set(value As ItemValue.ItemValueLinkTypeEnum)
				SetPropertyValue(NameOf(LinkType), fLinkType, value)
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
		Private fValueList As String
		''' <summary>
		''' Unlimited size maps to an unbounded text column, because the property holds the whole
		''' list of values.
		''' </summary>
		<Size(SizeAttribute.Unlimited)>
		Public Property ValueList As String
			Get
				Return fValueList
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(ValueList), fValueList, value)
			End Set
		End Property
		Private fValues As ComponentModel.BindingList(Of String)
		''' <summary>The values a task of this type may take (AdminTaskTypes), kept in ValueList one per line.</summary>
		<NonPersistent>
		Public ReadOnly Property Values As ComponentModel.BindingList(Of String)
			Get
				' Built once, from ValueList, on first read; assigning ValueList directly
				' afterwards does not refresh this list.
				If fValues Is Nothing Then
					' Splits on line feeds and drops empty entries, so "A", LF, LF, "B", LF gives
					' A and B, and a Nothing ValueList gives an empty list.
					fValues = New ComponentModel.BindingList(Of String)(If(ValueList, "").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).ToList())
					' Any add, remove or edit in the bound list rewrites ValueList, joined with
					' line feeds; after the first edit the example above is stored as "A", LF,
					' "B".
					AddHandler fValues.ListChanged, Sub() ValueList = String.Join(vbLf, fValues)
				End If
				Return fValues
			End Get
		End Property
		Private fValueType As ItemField.ValueTypeEnum
		Public Property ValueType As ItemField.ValueTypeEnum
			Get
				Return fValueType
			End Get
			Set(value As ItemField.ValueTypeEnum)
				SetPropertyValue(NameOf(ValueType), fValueType, value)
			End Set
		End Property
		''' <summary>
		''' Brackets let Date, a Visual Basic keyword, serve as a member name; Text is escaped the
		''' same way.
		''' </summary>
		Public Enum ValueTypeEnum
			[Date] = 0
			Number = 1
			[Text] = 2
			Checkbox = 3
		End Enum
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property LinkType As OperandProperty
				Get
					' GetNestedName forms the criteria path for LinkType and prefixes it when this
					' FieldsClass hangs under a referencing property.
					Return New OperandProperty(GetNestedName(NameOf(LinkType)))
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
