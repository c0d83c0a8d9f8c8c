Imports Belnorex.Data.Objects

Namespace xUtils

	''' <summary>Drag-and-drop link action: vendor commission invoice items (SupplierCommissionPayment) dropped on a
	''' sale are linked to that sale. Startup registers it; Link does the linking once registered.</summary>
	Public NotInheritable Class BelnorexDragDropLinkActionVendorCommissionInvoiceItem

		Private Sub New()
		End Sub

		Public Shared ReadOnly Property IsRegistered As Boolean

		Public Shared Sub Register()
			_IsRegistered = True
		End Sub

		''' <summary>Sets the sale of each dropped item (in the sale's session, uncommitted); the number changed.</summary>
		Public Shared Function Link(items As IEnumerable(Of SupplierCommissionPayment), target As Sale) As Integer
			If Not IsRegistered OrElse target Is Nothing Then Return 0
			Dim changed = 0
			For Each item In items
				Dim own = target.Session.GetObjectByKey(Of SupplierCommissionPayment)(item.ID)
				If own IsNot Nothing AndAlso own.Sale IsNot target Then
					own.Sale = target
					changed += 1
				End If
			Next
			Return changed
		End Function

	End Class

End Namespace
