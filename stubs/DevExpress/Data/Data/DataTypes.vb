' Stand-in for the non-UI types of DevExpress.Data (not served here): summary, sort and unbound-column
' enums, the pivot summary type, and the IsValidIndex list extension.
Imports System.Runtime.CompilerServices

Namespace DevExpress.Data
	Public Enum SummaryItemType
		Sum
		Min
		Max
		Count
		Average
		Custom
		None
	End Enum

	Public Enum ColumnSortOrder
		None
		Ascending
		Descending
	End Enum

	Public Enum UnboundColumnType
		Bound
		[Integer]
		[Decimal]
		DateTime
		[String]
		[Boolean]
		[Object]
	End Enum
End Namespace

Namespace DevExpress.Data.PivotGrid
	Public Enum PivotSummaryType
		Count
		Sum
		Min
		Max
		Average
		StdDev
		StdDevp
		Var
		Varp
		Custom
	End Enum
End Namespace

Namespace DevExpress.Data.Extensions
	Public Module ListExtensions
		''' <summary>True when index addresses an item of the list.</summary>
		<Extension>
		Public Function IsValidIndex(list As ICollection, index As Integer) As Boolean
			Return list IsNot Nothing AndAlso index >= 0 AndAlso index < list.Count
		End Function
	End Module
End Namespace
