Imports System.ComponentModel
Imports DevExpress.Xpo.Metadata

Namespace Importer
	''' <summary>A persistent member of the imported class offered for mapping.</summary>
	Public Class DataField
		Public Sub New(memberInfo As XPMemberInfo)
			Me.MemberInfo = memberInfo
		End Sub

		Public ReadOnly Property MemberInfo As XPMemberInfo

		Public ReadOnly Property Title As String
			Get
				Return If(String.IsNullOrEmpty(MemberInfo.DisplayName), MemberInfo.Name, MemberInfo.DisplayName)
			End Get
		End Property

		''' <summary>A row without a value for this member is not imported.</summary>
		Public ReadOnly Property IsRequired As Boolean
			Get
				Return MemberInfo.HasAttribute(GetType(Attributes.ImportFieldRequired))
			End Get
		End Property

		Public Overrides Function ToString() As String
			Return Title
		End Function
	End Class

	''' <summary>A column of the sheet: its header title, position and letter.</summary>
	Public Class ExcelColumn
		Public Sub New(index As Integer, title As String)
			Me.Index = index
			Column = ColumnLetter(index)
			Me.Title = If(String.IsNullOrEmpty(title), "Column " & Column, title)
		End Sub

		Public ReadOnly Property Index As Integer
		Public ReadOnly Property Title As String
		Public ReadOnly Property Column As String

		Public ReadOnly Property This As ExcelColumn
			Get
				Return Me
			End Get
		End Property

		Private Shared Function ColumnLetter(index As Integer) As String
			Dim letters = ""
			Dim n = index + 1
			Do While n > 0
				letters = ChrW(AscW("A"c) + (n - 1) Mod 26) & letters
				n = (n - 1) \ 26
			Loop
			Return letters
		End Function

		Public Overrides Function ToString() As String
			Return Title
		End Function
	End Class

	Public Class ExcelColumnCollection
		Inherits BindingList(Of ExcelColumn)

		''' <summary>Adds the next column of the sheet with its header title.</summary>
		Public Overloads Function Add(title As String) As ExcelColumn
			Dim col As New ExcelColumn(Count, title)
			Add(col)
			Return col
		End Function
	End Class

	''' <summary>One mapping row: the field and where its value comes from.</summary>
	Public Class ImportColumn
		Public Enum ValueTypeEnum
			FromExcel
			Entered
		End Enum

		Public Sub New(field As DataField)
			Me.Field = field
		End Sub

		Public ReadOnly Property Field As DataField
		Public Property ValueType As ValueTypeEnum = ValueTypeEnum.FromExcel
		Public Property ExcelColumn As ExcelColumn
		''' <summary>The value entered for every row when ValueType is Entered.</summary>
		Public Property DefaultValue As Object
	End Class
End Namespace
