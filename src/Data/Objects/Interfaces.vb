Imports DevExpress.Xpo

Namespace Data.Objects
	''' <summary>An object whose activity (UserActivity rows) is recorded and shown.</summary>
	Public Interface IActivitiesObject
		ReadOnly Property Activities As XPCollection(Of UserActivity)
	End Interface
End Namespace
