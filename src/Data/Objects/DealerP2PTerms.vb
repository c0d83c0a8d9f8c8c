Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Persisted to table tblDealerP2PTerms. Each row holds one body of terms as HTML together with
	''' a version label.
	''' </summary>
	<Persistent("tblDealerP2PTerms")>
	Public Class DealerP2PTerms
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' Size Unlimited makes XPO create an unbounded text column instead of its default size
		''' limit for strings, so long HTML is stored without truncation.
		''' </summary>
		Private fTermsHtml As String
		<Size(SizeAttribute.Unlimited)>
		Public Property TermsHtml As String
			Get
				Return fTermsHtml
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(TermsHtml), fTermsHtml, value)
			End Set
		End Property
		''' <summary>
		''' This is stored as text, so any ordering of versions is by string rather than by number.
		''' </summary>
		Private fTermVersion As String
		Public Property TermVersion As String
			Get
				Return fTermVersion
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(TermVersion), fTermVersion, value)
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
			Public ReadOnly Property TermsHtml As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TermsHtml)))
				End Get
			End Property
			Public ReadOnly Property TermVersion As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TermVersion)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Created on first use and then shared by every caller of Fields.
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
