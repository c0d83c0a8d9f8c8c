Namespace Actions

	''' <summary>Something a form is asked to do once it has opened (passed in its OpenActions).</summary>
	Public MustInherit Class BaseAction
	End Class

	''' <summary>The actions a form was opened with; at most one of each type counts.</summary>
	Public Class FormActionCollection
		Inherits List(Of BaseAction)

		Public Sub New()
		End Sub

		Public Sub New(action As BaseAction)
			If action IsNot Nothing Then Add(action)
		End Sub

		Public Sub New(actions() As BaseAction)
			If actions IsNot Nothing Then AddRange(actions.Where(Function(a) a IsNot Nothing))
		End Sub

		Public Function Exists(Of T As BaseAction)() As Boolean
			Return OfType(Of T)().Any()
		End Function

		''' <summary>The first action of type T, or Nothing.</summary>
		Public Function [Get](Of T As BaseAction)() As T
			Return OfType(Of T)().FirstOrDefault()
		End Function
	End Class

	''' <summary>Dock the opened form as a tab at Index of the first document group.</summary>
	Public Class ActionInsertTab
		Inherits BaseAction
		Public Property Index As Integer

		Public Sub New(Optional index As Integer = 0)
			Me.Index = index
		End Sub
	End Class

	''' <summary>A new record is created for the client whose ID is Data.</summary>
	Public Class ActionNewWithClient
		Inherits BaseAction
		Public Property Data As Object

		Public Sub New(clientId As Object)
			Data = clientId
		End Sub
	End Class

	''' <summary>A new record is created for the dealer whose ID is Data.</summary>
	Public Class ActionNewWithDealer
		Inherits BaseAction
		Public Property Data As Object

		Public Sub New(dealerId As Object)
			Data = dealerId
		End Sub
	End Class

	''' <summary>Show a part of the record (a note, the notes tab, an attachment ...) given by ItemType and Data.</summary>
	Public Class ActionView
		Inherits BaseAction

		Public Enum ItemTypeEnum
			Note
			Notes
			Attachment
			Client
			ActionCallbacks
			ReadWrite
			FromSale
		End Enum

		Public Property ItemType As ItemTypeEnum
		Public Property Data As Object

		Public Sub New(itemType As ItemTypeEnum, Optional data As Object = Nothing)
			Me.ItemType = itemType
			Me.Data = data
		End Sub
	End Class

	''' <summary>The detail form opens inside the caller's session (a nested record).</summary>
	Public Class ActionOpenNested
		Inherits BaseAction
	End Class

End Namespace
