Namespace Data.Objects
	''' <summary>A quote tool as the UI passes it around (detached from any session).</summary>
	Public Class QuoteToolInfo
		Public Property ID As Integer
		Public Property Title As String
		Public Property Description As String
		Public Property FolderLocation As String
		Public Property FileName As String
		Public Property FileSize As Integer
		Public Property ToolID As Integer
		Public Property ToolType As QuoteTool.ToolTypeEnum
		Public Property SecondaryOrderID As String
		Public Property PritetroQuoteNumber As String

		''' <summary>The tool's file on the server.</summary>
		Public Function ToFileInfo() As Communication.ToolFileInfo
			' Only ID and FileName go into the file descriptor; the title, folder, tool fields and
			' order numbers are not passed on.
			Return New Communication.ToolFileInfo(ID, FileName)
		End Function

		''' <summary>
		''' Two infos are equal when ID, SecondaryOrderID and PritetroQuoteNumber all match; Title,
		''' file and tool fields are ignored. Visual Basic's string = treats Nothing like an empty
		''' string, so a SecondaryOrderID of Nothing and one of "" compare equal.
		''' </summary>
		Public Shared Operator =(a As QuoteToolInfo, b As QuoteToolInfo) As Boolean
			' Is compares references without calling this operator again: two Nothing operands are
			' equal, and a single Nothing is not equal to anything.
			If a Is Nothing OrElse b Is Nothing Then Return a Is b
			Return a.ID = b.ID AndAlso a.SecondaryOrderID = b.SecondaryOrderID AndAlso a.PritetroQuoteNumber = b.PritetroQuoteNumber
		End Operator

		Public Shared Operator <>(a As QuoteToolInfo, b As QuoteToolInfo) As Boolean
			Return Not a = b
		End Operator

		Public Overrides Function Equals(obj As Object) As Boolean
			' Anything that is not a QuoteToolInfo, including Nothing, gives False; otherwise
			' Equals agrees with the = operator.
			Return TypeOf obj Is QuoteToolInfo AndAlso Me = DirectCast(obj, QuoteToolInfo)
		End Function

		Public Overrides Function GetHashCode() As Integer
			' Hashing on ID alone stays consistent with equality, because equal infos always share
			' ID.
			Return ID
		End Function
	End Class

	Public Class DealerGroupInfo
		Public Property ID As Integer
		Public Property Name As String
		''' <summary>
		''' Starts as an empty list, so DealerIds is not Nothing unless a caller assigns it.
		''' </summary>
		Public Property DealerIds As New List(Of Integer)
	End Class

	''' <summary>Outcome of a dealer's health checks.</summary>
	Public Class DealerHealthCheckResult
		Public ReadOnly Property Items As New List(Of DealerHealthCheck)
	End Class

	''' <summary>A row of the dealer-rate widget: a band template in effect for a period.</summary>
	Public Class DealerBandTemplateAssignmentInfo
		Public Property EffectiveFrom As DateTime
		Public Property EffectiveTill As DateTime
		Public Property Template As DealerBandTemplateInfo
	End Class

	Public Class DealerBandTemplateInfo
		Public Property Title As String
		''' <summary>
		''' The dictionary instance is fixed when the object is built; only its contents change.
		''' </summary>
		Public ReadOnly Property Assignments As New Dictionary(Of Integer, DealerBandAssignment)
	End Class
End Namespace
