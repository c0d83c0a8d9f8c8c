Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports Belnorex.Data.Objects

' Members of frmSale that its pieces call and none declares.
Partial Public Class frmSale

	''' <summary>Refills the Quote Tools submenus: the global tools and those of the current
	''' manufacturers the sale's dealer sells for.</summary>
	Private Sub SetupQuoteTools()
		If mnuDirectQuoteTools Is Nothing OrElse Sale Is Nothing Then Return
		For Each subMenu In {mnuDirectQuoteTools, mnuTBSVendorTools, mnuTBSPricingTools, mnuInstallQuoteTools, mnuApplicationQuoteTools, mnuLinks, mnuBrochures}
			subMenu.Item.ItemLinks.Clear()
			subMenu.Hide()
		Next
		Dim tools As New List(Of QuoteTool)(New XPCollection(Of QuoteTool)(Session, New BinaryOperator("IsGlobal", True)))
		If Sale.Dealer IsNot Nothing Then
			For Each v In Sale.Dealer.Vendors
				If v.Manufacturer Is Nothing OrElse (v.ExpiryDate <> Date.MinValue AndAlso v.ExpiryDate < Date.Today) Then Continue For
				tools.AddRange(v.Manufacturer.QuoteTools)
			Next
		End If
		For Each tool In tools.Distinct().OrderBy(Function(t) t.Title)
			CreateQuoteToolMenuItem(tool.ToQuoteToolInfo())
		Next
	End Sub

	''' <summary>"Show RE": shows or hides the retained-earnings columns of the financials grid.</summary>
	Private Sub btnVendorService_CheckedChanged(sender As Object, e As ItemClickEventArgs)
		Dim visible = CType(e.Item, BarCheckItem).Checked
		For Each field In {VendorService.Fields.TotalRetainedEarnings, VendorService.Fields.TotalRetainedEarningsSubmitted, VendorService.Fields.TotalRetainedEarningsPaid}
			Dim column = gridFinancials.GridView.Columns.ColumnByFieldName(field.PropertyName)
			If column IsNot Nothing Then column.Visible = visible
		Next
	End Sub

	''' <summary>Dealer assignment grid menu "Delete": removes the focused assignment (never the last
	''' one) and recalculates the commissions of the sale's services.</summary>
	Private Sub BelnorexGrid_DeleteAssignment(sender As Object, e As EventArgs)
		Dim da = TryCast(gvDealerAssignment.GetFocusedRow(), SaleDealerAssignment)
		If da Is Nothing Then Return
		If Sale.DealerAssignments.Count = 1 Then
			XtraMessageBox.Show("You cannot remove as this is the last assignment", "Cannot Remove", MessageBoxButtons.OK, MessageBoxIcon.Hand)
			Return
		End If
		If XtraMessageBox.Show($"Delete the assignment to {da.Dealer?.DisplayName} at {da.AssignmentPercent:p2}?", "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Return
		da.Delete()
		For Each vs As VendorService In Sale.VendorServices
			vs.UpdateCommissions(False)
		Next
	End Sub

End Class
