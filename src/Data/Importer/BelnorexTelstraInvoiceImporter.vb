Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering
Imports Belnorex.Data.Objects

Namespace Data.Importer
	''' <summary>One imported line of a Telstra commission invoice.</summary>
	Public Class ImportLogTelstraInvoice
		Public Property Line As Integer
		Public Property Product As String
		Public Property Customer As String
		Public Property Imported As Boolean
		Public Property IsNewItem As Boolean
		Public Property FoundCommission As Boolean
		Public Property NumberServicesFound As Integer
		Public Property ErrorDescription As String
	End Class

	''' <summary>
	''' Imports a Telstra commission invoice (CSV, or a zip of CSVs) into the SupplierCommissionInvoice with the
	''' invoice's number: one SupplierCommissionPayment per line, linked to the sale whose vendor service has the
	''' line's service number (or order number). A validating run (ProcessImportAsync(True)) only reads the
	''' invoice number and reports the lines.
	''' </summary>
	Public Class BelnorexTelstraInvoiceImporter
		Inherits BelnorexImporterBase

		''' <summary>
		''' This is the caller's session. A non-validating import commits it.
		''' </summary>
		Private ReadOnly fSession As BelnorexSession

		Public Sub New(session As BelnorexSession)
			fSession = session
		End Sub

		Public Property InvoiceNumberImported As String

		Public Function ProcessImportAsync(validateOnly As Boolean) As Task
			If validateOnly Then
				' A validating run executes synchronously on the caller's thread and returns a
				' completed task.
				ProcessImport(True)
				Return Task.CompletedTask
			End If
			Return Task.Run(Sub() ProcessImport(False))
		End Function

		Private Sub ProcessImport(validateOnly As Boolean)
			' All tables become one list of (header, data row) pairs, with each table's header row
			' left out. Line numbers therefore count across files, not within one file.
			Dim lines = Tables.SelectMany(Function(t) t.Value.Skip(1).Select(Function(r) (Header:=t.Value(0), Row:=r))).ToList()
			' The invoice number is the first non-empty Invoice Number cell of any row.
			InvoiceNumberImported = lines.Select(Function(l) Cell(l.Header, l.Row, "Invoice Number")).FirstOrDefault(Function(n) n <> "")
			If String.IsNullOrEmpty(InvoiceNumberImported) Then
				OnException("The file holds no invoice number.", Nothing)
				Return
			End If
			Dim invoice As SupplierCommissionInvoice = Nothing
			If Not validateOnly Then
				' An invoice already holding this number is reused, so importing the same file
				' again updates its payments.
				invoice = fSession.FindObject(Of SupplierCommissionInvoice)(New BinaryOperator(NameOf(SupplierCommissionInvoice.ReferenceNumber), InvoiceNumberImported))
				If invoice Is Nothing Then invoice = New SupplierCommissionInvoice(fSession) With {.ReferenceNumber = InvoiceNumberImported, .ReceivedDate = DateTime.Today}
			End If
			For i = 0 To lines.Count - 1
				If CancelImport Then
					OnProgress("Import cancelled", Nothing, i, lines.Count)
					Exit For
				End If
				Dim h = lines(i).Header, r = lines(i).Row
				Dim log As New ImportLogTelstraInvoice With {.Line = i + 1, .Product = Cell(h, r, "Product Description"), .Customer = Cell(h, r, "Customer Name")}
				Try
					Dim serviceNumber = Cell(h, r, "Service Identifier"), orderNumber = Cell(h, r, "Order Number")
					' Services are looked up by Service Identifier, or by Order Number when there
					' is no service identifier.
					Dim services = New XPCollection(Of VendorService)(fSession, If(serviceNumber <> "", New BinaryOperator(NameOf(VendorService.ServiceNumber), serviceNumber), New BinaryOperator(NameOf(VendorService.OrderNumber), orderNumber))).ToList()
					' With both cells empty, the order-number query could match services with an
					' empty order number, so the count is reported as 0.
					log.NumberServicesFound = If(serviceNumber = "" AndAlso orderNumber = "", 0, services.Count)
					If Not validateOnly Then
						Dim lineNumber = Cell(h, r, "Order Line Number")
						' A payment is matched on service identifier, order number, order line and
						' part number, so re-imported lines update their payment instead of adding
						' another.
						Dim payment = invoice.Payments.FirstOrDefault(Function(p) p.ServiceIdentifier = serviceNumber AndAlso p.OrderNumber = orderNumber AndAlso p.OrderLineNumber = lineNumber AndAlso p.PartNumber = Cell(h, r, "Part Number"))
						log.IsNewItem = payment Is Nothing
						If payment Is Nothing Then
							payment = New SupplierCommissionPayment(fSession) With {.ServiceIdentifier = serviceNumber, .OrderNumber = orderNumber, .OrderLineNumber = lineNumber, .PartNumber = Cell(h, r, "Part Number")}
							invoice.Payments.Add(payment)
						End If
						With payment
							.CustomerName = log.Customer
							.ProductDesc = log.Product
							' The quantity is at least 1, so an empty or "0" quantity gives 1.
							' CInt rounds, so 2.7 gives 3.
							.Quantity = CInt(Math.Max(1D, ToDecimal(Cell(h, r, "Quantity"))))
							.BaseAmount = ToDecimal(Cell(h, r, "Base Amount"))
							.CommissionPayable = ToDecimal(Cell(h, r, "Commission Amount"))
							.PremiseCode = Cell(h, r, "Premise Code")
							.ProvisionDate = ToDate(Cell(h, r, "Provision Date"))
							.SubmissionDate = ToDate(Cell(h, r, "Submission Date"))
							' A sale is linked only when exactly one service matched. Otherwise
							' the payment keeps whatever sale it had.
							If services.Count = 1 Then .Sale = services(0).Sale
						End With
						log.FoundCommission = payment.Sale IsNot Nothing
					End If
					' In a validating run, Imported stays False.
					log.Imported = Not validateOnly
				Catch ex As Exception
					log.ErrorDescription = ex.Message
					OnException($"Line {i + 1}: {ex.Message}", ex)
				End Try
				OnProgress($"Line {i + 1} of {lines.Count}", log, i + 1, lines.Count)
			Next
			' Runs after a cancel too, so the lines handled before it are committed.
			If Not validateOnly Then
				' The total sums all of the invoice's payments, including those from earlier
				' imports of the same invoice.
				invoice.TotalAmountExGST = invoice.Payments.Sum(Function(p) p.CommissionPayable)
				fSession.CommitChanges()
				OnProgress($"Invoice {InvoiceNumberImported} imported", Nothing, lines.Count, lines.Count)
			End If
		End Sub
	End Class
End Namespace
