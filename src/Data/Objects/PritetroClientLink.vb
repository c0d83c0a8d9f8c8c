Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	<Persistent("tblPritetroClientLink")>
	Public Class PritetroClientLink
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' Plain reference to the quote tool. ToolName, Title, Tool and ToQuoteToolInfo all read
		''' from it.
		''' </summary>
		Private fQuoteTool As QuoteTool
		Public Property QuoteTool As QuoteTool
			Get
				Return fQuoteTool
			End Get
			Set(value As QuoteTool)
				SetPropertyValue(NameOf(QuoteTool), fQuoteTool, value)
			End Set
		End Property
		Private fQuoteNumber As String
		Public Property QuoteNumber As String
			Get
				Return fQuoteNumber
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(QuoteNumber), fQuoteNumber, value)
			End Set
		End Property
		Private fSecondaryOrderID As String
		Public Property SecondaryOrderID As String
			Get
				Return fSecondaryOrderID
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(SecondaryOrderID), fSecondaryOrderID, value)
			End Set
		End Property
		''' <summary>
		''' ToolName and Title both return the tool's Title, or Nothing when QuoteTool is not set.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property ToolName As String
			Get
				Return QuoteTool?.Title
			End Get
		End Property
		<NonPersistent>
		Public ReadOnly Property Title As String
			Get
				Return QuoteTool?.Title
			End Get
		End Property
		''' <summary>
		''' Returns this link itself when a quote tool is set, and Nothing otherwise.
		''' </summary>
		<NonPersistent>
		Public ReadOnly Property Tool As PritetroClientLink
			Get
				Return If(QuoteTool Is Nothing, Nothing, Me)
			End Get
		End Property
		''' <summary>
		''' Starts from the tool's own QuoteToolInfo, then overwrites SecondaryOrderID and
		''' PritetroQuoteNumber with this link's values. QuoteTool must be set, or the first line
		''' throws NullReferenceException.
		''' </summary>
		Public Function ToQuoteToolInfo() As QuoteToolInfo
			Dim info = QuoteTool.ToQuoteToolInfo()
			info.SecondaryOrderID = SecondaryOrderID
			info.PritetroQuoteNumber = QuoteNumber
			Return info
		End Function
		''' <summary>
		''' No property operands are declared here; only the members inherited from
		''' BaseObject.FieldsClass are available.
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
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
