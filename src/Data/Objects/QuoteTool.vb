Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Maps QuoteTool to tblQuoteTool: a tool record with its file details, a type, an image and
	''' the manufacturers it is linked to.
	''' </summary>
	<Persistent("tblQuoteTool")>
	Public Class QuoteTool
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
		''' <summary>
		''' FileName, FolderLocation and FileSize are stored as given. This class does not read the
		''' file system, so they need not match a real file.
		''' </summary>
		Private fFileName As String
		Public Property FileName As String
			Get
				Return fFileName
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(FileName), fFileName, value)
			End Set
		End Property
		Private fFileSize As Integer
		Public Property FileSize As Integer
			Get
				Return fFileSize
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(FileSize), fFileSize, value)
			End Set
		End Property
		Private fFolderLocation As String
		Public Property FolderLocation As String
			Get
				Return fFolderLocation
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(FolderLocation), fFolderLocation, value)
			End Set
		End Property
		''' <summary>
		''' Held as one byte array, which ToQuoteToolInfo does not copy. A change is recorded only
		''' when a different array is assigned.
		''' </summary>
		Private fImage As Byte()
		Public Property Image As Byte()
			Get
				Return fImage
			End Get
			Set(value As Byte())
				SetPropertyValue(NameOf(Image), fImage, value)
			End Set
		End Property
		Private fIsGlobal As Boolean
		Public Property IsGlobal As Boolean
			Get
				Return fIsGlobal
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(IsGlobal), fIsGlobal, value)
			End Set
		End Property
		''' <summary>
		''' XPO pairs this collection with the DealerManufacturer member that carries
		''' "QuoteTool-Manufacturers".
		''' </summary>
		<Association("QuoteTool-Manufacturers")>
		Public ReadOnly Property Manufacturers As XPCollection(Of DealerManufacturer)
			Get
				Return GetCollection(Of DealerManufacturer)(NameOf(Manufacturers))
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
		Private fToolID As Integer
		Public Property ToolID As Integer
			Get
				Return fToolID
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(ToolID), fToolID, value)
			End Set
		End Property
		''' <summary>
		''' Stored as the enum's number, so a saved row cannot tell which of two names sharing a
		''' number was set.
		''' </summary>
		Private fToolType As QuoteTool.ToolTypeEnum
		Public Property ToolType As QuoteTool.ToolTypeEnum
			Get
				Return fToolType
			End Get
			Set(value As QuoteTool.ToolTypeEnum)
				SetPropertyValue(NameOf(ToolType), fToolType, value)
			End Set
		End Property
		''' <summary>1, 2, 4, 5: a file; 3: an RDP session; 6: an installed program; 7: a URL. A sale files each tool
		''' in the Quote Tools submenu of the same value (Direct = 1 ... Links = 7) and runs it by that value.</summary>
		Public Enum ToolTypeEnum
			''' <summary>
			''' Values 1 to 7 each have two names, one from each set, while ToolLink = 8 has only
			''' one. Names that share a number are equal, so Spreadsheet = Direct is True, and
			''' turning a value back into a name, as ToString does, may give either name of the
			''' pair.
			''' </summary>
			Spreadsheet = 1
			Word = 2
			Database = 3
			pdf = 4
			Other = 5
			ApplicationLink = 6
			URL = 7
			ToolLink = 8
			Direct = 1
			PricingTbs = 2
			PricingVendor = 3
			InstallVendor = 4
			Advertisements = 5
			Application = 6
			Links = 7
		End Enum

		''' <summary>
		''' Copies the scalar fields, including ID from the base class, into a new QuoteToolInfo.
		''' Image, IsGlobal and the Manufacturers collection are not carried over.
		''' </summary>
		Public Function ToQuoteToolInfo() As QuoteToolInfo
			Return New QuoteToolInfo With {.ID = ID, .Title = Title, .Description = Description, .FolderLocation = FolderLocation, .FileName = FileName,
				.FileSize = FileSize, .ToolID = ToolID, .ToolType = ToolType}
		End Function
		''' <summary>
		''' Provides operands for Description, FileName, FolderLocation, Image, Title and ToolType;
		''' FileSize, IsGlobal and ToolID have no operand here.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property Description As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Description)))
				End Get
			End Property
			Public ReadOnly Property FileName As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(FileName)))
				End Get
			End Property
			Public ReadOnly Property FolderLocation As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(FolderLocation)))
				End Get
			End Property
			Public ReadOnly Property Image As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Image)))
				End Get
			End Property
			Public ReadOnly Property Title As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(Title)))
				End Get
			End Property
			''' <summary>
			''' Compares the stored number, so a condition on Spreadsheet also matches rows saved as
			''' Direct.
			''' </summary>
			Public ReadOnly Property ToolType As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(ToolType)))
				End Get
			End Property
		End Class
		''' <summary>
		''' Shared helper, created on the first read of Fields and then reused.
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
