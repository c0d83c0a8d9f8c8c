Imports Belnorex.Data.Objects

' Member of frmProject that frmSale (Add to Project > an open project) calls.
Partial Public Class frmProject

	''' <summary>Links sale to this project in the form's own session, as "Link Sale" does; the
	''' first sale linked becomes the primary sale.</summary>
	Public Sub UpdateSale(sale As Sale)
		If sale Is Nothing OrElse Project.Sales.Any(Function(s) s.ID = sale.ID) Then Return
		Dim linked = Session.GetObjectByKey(Of Sale)(sale.ID)
		If linked Is Nothing Then Return
		Project.Sales.Add(linked)
		If Project.Sales.Count = 1 Then Project.PrimarySale = linked
	End Sub

End Class
