Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering
Imports Belnorex.Data.Objects

Namespace Data.Importer
	''' <summary>One product line of a commission package.</summary>
	Public Class CommissionImportLog
		Public Property FileName As String
		Public Property Line As Integer
		Public Property ProductType As String
		Public Property Product As String
		Public Property Imported As Boolean
		Public Property IsNewProduct As Boolean
		Public Property IsObsoletedProduct As Boolean
		Public Property IsNewlyObsoletedProduct As Boolean
		Public Property ErrorDescription As String
	End Class

	''' <summary>
	''' Imports a supplier's commission package (a zip of CSV sheets BASE_REM, BASE_REM_VAS, MRO_ARO, CASUAL and
	''' REBATES, or one CSV) into its VendorServiceProducts and their commission rows: new products are created,
	''' known ones updated, and products of a processed sheet missing from it are made obsolete.
	''' </summary>
	Public Class BelnorexTelstraBaseCommissionImporter
		Inherits BelnorexImporterBase

		''' <summary>
		''' Only the id is kept. ProcessProducts loads the supplier again in its own session.
		''' </summary>
		Private ReadOnly fSupplierId As Integer

		Public Sub New(supplier As Supplier)
			fSupplierId = supplier.ID
		End Sub

		Public Property AutoCommit As Boolean
		Public Property StartFrom As DateTime?
		Public Property SkipBaseRemRecords As Integer
		''' <summary>
		''' The Process flags are read by SheetOf for each file. A sheet whose flag is False is
		''' skipped entirely, including its obsolete sweep.
		''' </summary>
		Public Property ProcessBaseRemSheet As Boolean = True
		Public Property ProcessBaseRemVasSheet As Boolean = True
		Public Property ProcessMroAroSheet As Boolean = True
		Public Property ProcessCasualSheet As Boolean = True
		Public Property ProcessRebate As Boolean = True

		''' <summary>The sheet a file belongs to, by its name (the longest sheet name it contains); Nothing when not processed.</summary>
		Private Function SheetOf(fileName As String) As String
			' BASE_REM_VAS is tested before BASE_REM because a BASE_REM_VAS file name also
			' contains BASE_REM and would otherwise match the shorter name.
			Dim sheets = {("BASE_REM_VAS", ProcessBaseRemVasSheet), ("BASE_REM", ProcessBaseRemSheet), ("MRO_ARO", ProcessMroAroSheet), ("CASUAL", ProcessCasualSheet), ("REBATES", ProcessRebate)}
			Dim match = sheets.FirstOrDefault(Function(s) fileName.ToUpperInvariant().Contains(s.Item1))
			' No sheet name matched, so the default tuple comes back with Item1 Nothing. A lone
			' CSV is then taken as BASE_REM, without checking ProcessBaseRemSheet. With several
			' files, an unnamed one is ignored.
			If match.Item1 Is Nothing Then Return If(Tables.Count = 1, "BASE_REM", Nothing)
			Return If(match.Item2, match.Item1, Nothing)
		End Function

		Public Function ProcessProductsAsync() As Task
			' Runs on a thread-pool thread, so ProgressUpdate and ExceptionOccurred are raised off
			' the caller's thread.
			Return Task.Run(AddressOf ProcessProducts)
		End Function

		Private Sub ProcessProducts()
			Dim effective = If(StartFrom, DateTime.Today)
			' The importer has its own session and commits it only through AutoCommit.
			Using session = DataModule.CreateSession()
				Dim supplier = session.GetObjectByKey(Of Supplier)(fSupplierId)
				' The total counts the data rows of every table, skipped sheets included. For
				' example, tables of 11 rows and 1 row give 10 + 0 = 10. The final progress call
				' reports total of total.
				Dim total = Tables.Sum(Function(t) Math.Max(0, t.Value.Count - 1))
				Dim done = 0
				For Each table In Tables
					Dim sheet = SheetOf(table.Key)
					If sheet Is Nothing OrElse table.Value.Count = 0 Then Continue For
					Dim header = table.Value(0)
					' Collects every product code of the sheet, case-insensitively, for the
					' obsolete sweep that follows.
					Dim seen As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
					Dim skip = If(sheet = "BASE_REM", SkipBaseRemRecords, 0)
					For i = 1 To table.Value.Count - 1
						If CancelImport Then
							OnProgress("Import cancelled", Nothing, done, total)
							' Returns before any commit, so a cancelled import saves nothing.
							Return
						End If
						done += 1
						Dim row = table.Value(i)
						Dim code = Cell(header, row, "Product Code")
						Dim log As New CommissionImportLog With {.FileName = table.Key, .Line = i, .ProductType = sheet, .Product = Cell(header, row, "Description")}
						' The code is recorded before the skip test. Skipped rows therefore still
						' count as present, and their products are not made obsolete.
						If code <> "" Then seen.Add(code)
						' With SkipBaseRemRecords 3, BASE_REM rows 1 to 3 are not imported. Other
						' sheets never skip.
						If i <= skip Then Continue For
						Try
							If code = "" Then Throw New InvalidOperationException("The line has no product code.")
							' A product is matched by supplier and ProductCode. New products get
							' the effective date, which is StartFrom or today.
							Dim product = session.FindObject(Of VendorServiceProduct)(CriteriaOperator.And(New BinaryOperator("Supplier", supplier), New BinaryOperator(NameOf(VendorServiceProduct.ProductCode), code)))
							log.IsNewProduct = product Is Nothing
							If product Is Nothing Then product = New VendorServiceProduct(session) With {.Supplier = supplier, .ProductCode = code, .EffectiveFrom = effective}
							With product
								.Title = If(log.Product = "", code, log.Product)
								.Description = log.Product
								.ProductType = sheet
								.CommissionCode = Cell(header, row, "Commission Code")
								' An empty or unparsable Term reads as 0.
								.Term = CInt(ToDecimal(Cell(header, row, "Term")))
								.IsObsolete = Cell(header, row, "Obsolete").Equals("Y", StringComparison.OrdinalIgnoreCase)
							End With
							log.IsObsoletedProduct = product.IsObsolete
							' The product's base commission is the first active commission without
							' a VendorService. When there is none, a new one with CommissionCount
							' 1 is added.
							Dim commission = product.Commissions.FirstOrDefault(Function(c) c.VendorService Is Nothing AndAlso Not c.Inactive)
							If commission Is Nothing Then
								commission = New VendorServiceCommission(session) With {.CommissionCount = 1}
								product.Commissions.Add(commission)
							End If
							commission.BaseVendorCommission = ToDecimal(Cell(header, row, "Base Commission"))
							' An empty Sale Commission copies the base commission, so both amounts
							' are equal.
							commission.BaseSaleCommission = If(Cell(header, row, "Sale Commission") = "", commission.BaseVendorCommission, ToDecimal(Cell(header, row, "Sale Commission")))
							' Rows of the REBATES sheet are rebates; every other sheet is upfront.
							commission.CommissionType = If(sheet = "REBATES", PaymentTypeEnum.Rebate, PaymentTypeEnum.Upfront)
							log.Imported = True
						Catch ex As Exception
							log.ErrorDescription = ex.Message
							' A failing row is logged and reported, and the loop carries on with
							' the next row.
							OnException($"{table.Key} line {i}: {ex.Message}", ex)
						End Try
						OnProgress($"{sheet}: {log.Product}", log, done, total)
					Next
					' The sweep covers the supplier's products of this sheet that are not yet
					' obsolete. ToList takes a copy before any of them change.
					For Each product In New XPCollection(Of VendorServiceProduct)(session, CriteriaOperator.And(New BinaryOperator("Supplier", supplier), New BinaryOperator(NameOf(VendorServiceProduct.ProductType), sheet), New BinaryOperator(NameOf(VendorServiceProduct.IsObsolete), False))).ToList()
						' A product whose code appeared anywhere in the sheet is kept.
						If seen.Contains(product.ProductCode) Then Continue For
						product.IsObsolete = True
						product.ObsoleteOn = effective
						OnProgress($"{sheet}: {product.Title} made obsolete", New CommissionImportLog With {.FileName = table.Key, .ProductType = sheet, .Product = product.Title, .IsNewlyObsoletedProduct = True, .Imported = True}, done, total)
					Next
				Next
				' Changes are committed only when AutoCommit is set.
				If AutoCommit Then session.CommitChanges()
				OnProgress("Import finished", Nothing, total, total)
			End Using
		End Sub
	End Class
End Namespace
