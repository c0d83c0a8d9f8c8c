Namespace Attributes
	''' <summary>The member is not offered when importing records from a sheet.</summary>
	<AttributeUsage(AttributeTargets.Property)>
	Public Class ImportFieldExcluded
		Inherits Attribute
	End Class

	''' <summary>An imported row must give the member a value.</summary>
	<AttributeUsage(AttributeTargets.Property)>
	Public Class ImportFieldRequired
		Inherits Attribute
	End Class
End Namespace
