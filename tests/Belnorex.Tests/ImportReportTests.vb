Imports System.IO
Imports DevExpress.Xpo
Imports Belnorex.Communication
Imports Belnorex.Core.Licensing
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.Reports
Imports Belnorex.xUi
Imports Belnorex.xWinClient

' F1-F4 importers and G1-G3 reports, from frmMain's menus.
<Collection("server")>
Public Class ImportReportTests
	Implements IDisposable
	''' <summary>
	''' Shared fixture of the "server" collection, giving its folder, its user and the main window.
	''' </summary>
	Private ReadOnly Server As BmsServerFixture
	''' <summary>
	''' A new folder for each test instance, so files written by one test never meet another test's
	''' files.
	''' </summary>
	Private ReadOnly Folder As String

	Public Sub New(server As BmsServerFixture)
		Me.Server = server
		Folder = Path.Combine(server.Folder, "import-" & Guid.NewGuid().ToString("N"))
		Directory.CreateDirectory(Folder)
		ReportModule.InitialiseReportExtensions() ' as the program's startup does after the login
	End Sub

	' Closes the main window as its user does (its windows close with it and leave Program.OpenForms).
	Public Sub Dispose() Implements IDisposable.Dispose
		' Some tests never open the main window, and a window that is already gone needs no
		' closing.
		If Program.MainForm Is Nothing OrElse Program.MainForm.IsDisposed Then Return
		Using ui As New UiDriver
			' Close, then wait with a limit of 5 until the window is disposed or at least hidden;
			' the explicit Dispose below releases it in either case.
			Program.MainForm.Close()
			ui.WaitFor(Function() Program.MainForm.IsDisposed OrElse Not Program.MainForm.Visible, 5)
		End Using
		Program.MainForm.Dispose()
	End Sub

	' Zips the sheets' CSV files (ZipFile is reached late-bound: the test project references no compression assembly).
	Private Sub WriteZip(file As String, ParamArray sheets() As (Name As String, Csv As String))
		' The CSVs go into a folder named after the zip, and the two-argument CreateFromDirectory
		' puts that folder's contents, not the folder itself, at the zip's root.
		Dim dir = Path.Combine(Folder, Path.GetFileNameWithoutExtension(file))
		Directory.CreateDirectory(dir)
		For Each sheet In sheets
			IO.File.WriteAllText(Path.Combine(dir, sheet.Name), sheet.Csv)
		Next
		' The two-string overload is picked explicitly and invoked with Nothing because the method
		' is Shared; it throws if the zip already exists, which is why callers give each package a
		' unique name.
		Dim zipFile = Reflection.Assembly.Load("System.IO.Compression.FileSystem, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089").GetType("System.IO.Compression.ZipFile")
		zipFile.GetMethod("CreateFromDirectory", {GetType(String), GetType(String)}).Invoke(Nothing, {dir, file})
	End Sub

	''' <summary>
	''' Writes the jagged rows from cell A1 on; rows can have different lengths, and an empty row
	''' leaves a blank row in the sheet.
	''' </summary>
	Private Shared Sub WriteSheet(sheet As DevExpress.Spreadsheet.Worksheet, rows As Object()())
		For r = 0 To rows.Length - 1
			For c = 0 To rows(r).Length - 1
				sheet(r, c).Value = New DevExpress.Spreadsheet.CellValue(rows(r)(c))
			Next
		Next
	End Sub

	<Fact>
	Public Sub F1_ClientsOfTheSheetAreImportedWithTheirMappedFieldsAndTheLogIsSaved()
		' A unique prefix lets the imported clients be found again in the shared table once the
		' import is done.
		Dim name = UiDriver.Unique("Imported")
		Dim file = Path.Combine(Folder, "clients.xlsx"), log = Path.Combine(Folder, "import.txt")
		Dim book As New DevExpress.Spreadsheet.Workbook()
		' The first sheet holds only Business and Main Phone columns; choosing it first checks
		' that the wizard refuses to move on while required fields stay unmapped.
		book.Worksheets(0).Name = "Wrong"
		WriteSheet(book.Worksheets(0), {New Object() {"Business", "Main Phone"}, New Object() {"Somebody", "0299990000"}})
		' The clients' table begins at B2: the sheet's first row and first column are blank.
		WriteSheet(book.Worksheets.Add("Clients"), {New Object() {}, New Object() {Nothing, "Trading Name", "ABN", "Phone", "Suburb"},
			New Object() {Nothing, name & " A", "11 111 111 111", "0299990001", "Parramatta"}, New Object() {Nothing, name & " B", "22 222 222 222", "0299990002", "Penrith"},
			New Object() {Nothing, Nothing, "33 333 333 333", "0299990003", "Ryde"}})
		' Of the three data rows on the Clients sheet, only the third lacks a trading name, and it
		' is expected to be the single failure: 3 total, 2 succeeded, 1 failed.
		book.SaveDocument(file)
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			main.mnuImportClient.PerformClick()
			Dim form = ui.Shown(Of frmClientImport)()
			' The file is handed in through FileChooser around the click on the edit's first
			' button.
			Using New FileChooser(file)
				form.ButtonEdit1.PerformClick(form.ButtonEdit1.Properties.Buttons(0))
			End Using
			Dim wizard = form.WizardControl1
			' The pages run from file to sheet to mapping; stepping on from the mapping page with
			' the "Wrong" sheet raises the message and leaves the mapping page selected.
			wizard.SetNextPage()
			form.luSheets.EditValue = "Wrong"
			wizard.SetNextPage()
			wizard.SetNextPage()
			Assert.StartsWith("There are still Required Fields remaining", ui.Messages.Single())
			Assert.Same(form.pgeMapping, wizard.SelectedPage)
			' Back to the sheet page to pick "Clients", then forward again so the mapping is
			' rebuilt from that sheet.
			wizard.SetPreviousPage()
			form.luSheets.EditValue = "Clients"
			wizard.SetNextPage()
			' Main Phone and State are dragged from the available fields onto the mapping; Main Phone is
			' given the sheet's Phone column and State a value entered for every row, typed into the grid.
			Dim view = form.grdvMapping
			' Finds the grid row whose ImportColumn maps the named member; Single throws unless
			' exactly one row maps it, so a field mapped twice would fail the test too.
			Dim rowOf = Function(field As String) Enumerable.Range(0, view.DataRowCount).Single(Function(h) CType(view.GetRow(h), Importer.ImportColumn).Field.MemberInfo.Name = field)
			For Each field In {"MainPhone", "State"}
				' The available field is picked from the list by its member name, as the drag
				' would carry it.
				Dim item = Enumerable.Range(0, form.lstFields.ItemCount).Select(Function(i) CType(form.lstFields.GetItem(i), Importer.DataField)).Single(Function(f) f.MemberInfo.Name = field)
				' OnDragDrop is Protected, so it is invoked through reflection with the field as
				' the dragged data; this is a drop onto the grid without any mouse input.
				GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(form.grdMapping,
					{New DragEventArgs(New DataObject(item), 0, 20, 40, DragDropEffects.Move, DragDropEffects.Move)})
			Next
			' Pending messages are handled so the grid shows the dropped fields before rows are
			' searched in it.
			Application.DoEvents()
			GridDriver.TypeInto(view, rowOf("MainPhone"), "colValue", "Phone")
			' State reads no column: its value type is switched to Entered, and then "NSW" is
			' typed as the value for every row.
			GridDriver.TypeInto(view, rowOf("State"), "ValueType", "Entered")
			GridDriver.TypeInto(view, rowOf("State"), "colValue", "NSW")
			' The first four fields show the sheet headings they were matched to, while State
			' shows its entered value.
			Assert.Equal({"Trading Name", "ABN", "Phone", "Suburb", "NSW"}, {"TradingName", "ABN", "MainPhone", "Suburb", "State"}.Select(Function(f) view.GetRowCellDisplayText(rowOf(f), form.colValue)))
			wizard.SetNextPage()
			Assert.Equal("Are you sure you wish to start the import?", ui.Messages.Last())
			' The joined messages become the failure text, so a refused import shows why.
			Assert.True(ui.WaitFor(Function() wizard.SelectedPage Is form.pgeResult), String.Join(" | ", ui.Messages))
			Assert.Equal({"3", "2", "1"}, {form.lblResultTotal.Text, form.lblResultSuccess.Text, form.lblResultFailed.Text})
			Using New FileChooser(log)
				form.btnSaveLog.PerformClick()
			End Using
			Assert.Contains("Log file saved to: " & log, ui.Messages)
			form.Close()
		End Using
		' Each log line ends in its outcome: two "success" lines, and one failure for the row
		' without a trading name.
		Assert.Equal(2, IO.File.ReadAllLines(log).Count(Function(l) l.EndsWith("success")))
		Assert.Single(IO.File.ReadAllLines(log), Function(l) l.EndsWith("failed, exception: Invalid data"))
		Using s = DataModule.CreateSession()
			' The query runs in memory over every client, and If(..., "") keeps clients with no
			' trading name from throwing in StartsWith.
			Dim saved = New XPCollection(Of Entity)(s).Where(Function(x) If(x.TradingName, "").StartsWith(name)).OrderBy(Function(x) x.TradingName).ToList()
			Assert.Equal({"0299990001", "0299990002"}, saved.Select(Function(x) x.MainPhone))
			Assert.Equal({"11 111 111 111", "22 222 222 222"}, saved.Select(Function(x) x.ABN))
			Assert.Equal({"Parramatta", "Penrith"}, saved.Select(Function(x) x.Suburb))
			Assert.Equal({"NSW", "NSW"}, saved.Select(Function(x) x.State))
			' Both clients carry the same non-zero ImportId, because one run of the wizard
			' imported both.
			Assert.NotEqual(0L, saved(0).ImportId)
			Assert.Equal(saved(0).ImportId, saved(1).ImportId)
		End Using
	End Sub

	''' <summary>
	''' Each code becomes a BASE_REM product titled "&lt;code&gt; (old)", so the tests can tell
	''' whether an import overwrote a product or left it as it was.
	''' </summary>
	Private Function NewSupplier(ParamArray codes() As String) As Integer
		Using s = DataModule.CreateSession()
			Dim supplier As New Supplier(s) With {.Company = UiDriver.Unique("Carrier")}
			For Each code In codes
				' Building the product with the session is enough for the commit below to save it.
				Dim product As New VendorServiceProduct(s) With {.Supplier = supplier, .ProductCode = code, .ProductType = "BASE_REM", .Title = code & " (old)"}
			Next
			s.CommitChanges()
			Return supplier.ID
		End Using
	End Function

	Private Function NewPackage() As String
		' Spaces from the unique name become underscores in the zip's file name.
		Dim zip = Path.Combine(Folder, UiDriver.Unique("Carrier_OIC").Replace(" ", "_") & ".zip")
		' "$1,200.50" is quoted so its comma stays inside one field and is read as 1200.5. P2's
		' Sale Commission is empty and is expected to take the base 300. The third line has no
		' product code and is the one logged error. The REBATES sheet adds R1.
		WriteZip(zip, ("BASE_REM.csv", "Product Code,Description,Commission Code,Term,Base Commission,Sale Commission,Obsolete" & vbLf &
					   "P1,Plan one,C1,24,""$1,200.50"",900,N" & vbLf & "P2,Plan two,C2,36,300,,N" & vbLf & ",No code,C3,12,10,10,N" & vbLf),
					  ("REBATES.csv", "Product Code,Description,Base Commission" & vbLf & "R1,Volume rebate,50" & vbLf))
		Return zip
	End Function

	' Opens the supplier as its monitor does and runs the importer of its Vendor Service Products tab on the package.
	Private Function ImportPackage(ui As UiDriver, supplierId As Integer, zip As String, Optional options As Action(Of frmCommissionImporter) = Nothing) As List(Of Data.Importer.CommissionImportLog)
		' The supplier is opened through the default form handler, as its monitor opens it.
		Dim form = CType(DefaultFormHandler.Handler.OpenDetailForm(Of Supplier)(supplierId), frmSupplier)
		Assert.True(ui.WaitFor(Function() form.Visible))
		form.tgMain.SelectedTabPage = form.tabVendorService
		' Filled in by the callback below, because the importer's form is only reachable while it
		' is shown.
		Dim log As IList = Nothing
		' The callback runs once the importer form appears, which the button click further down
		' causes; Check then confirms that it ran.
		Using importer As New WhenShown(Of frmCommissionImporter)(
			Sub(f)
				' Start stays disabled until a file has been chosen.
				Assert.False(f.btnStart.Enabled)
				Using New FileChooser(zip)
					f.ButtonEdit1.PerformClick(f.ButtonEdit1.Properties.Buttons(0))
				End Using
				Assert.True(f.btnStart.Enabled)
				' Options are applied after the file is chosen and before Start.
				options?.Invoke(f)
				f.btnStart.PerformClick()
				' The import is finished once Start is enabled again and the label says so; the
				' label's text is the failure message.
				Assert.True(ui.WaitFor(Function() f.btnStart.Enabled AndAlso f.lblLastProgress.Text = "Import finished"), f.lblLastProgress.Text)
				' The log grid's rows are taken before the form closes.
				log = CType(f.gcLog.DataSource, IList)
				f.Close()
			End Sub)
			AllControls(form).OfType(Of Button).First(Function(b) b.Text = "Import Telstra Commission Data").PerformClick()
			importer.Check()
		End Using
		' Every question the supplier form asks while closing is answered No.
		ui.Answer = Function(text) DialogResult.No
		form.Close()
		Return log.Cast(Of Data.Importer.CommissionImportLog).ToList()
	End Function

	''' <summary>
	''' Keyed by product code; ToDictionary throws on a duplicate code, so this also checks that no
	''' code was saved twice.
	''' </summary>
	Private Shared Function Products(supplierId As Integer, s As Session) As Dictionary(Of String, VendorServiceProduct)
		Return s.GetObjectByKey(Of Supplier)(supplierId).Products.ToDictionary(Function(p) p.ProductCode)
	End Function

	<Fact>
	Public Sub F2_CommissionPackageUpdatesTheSuppliersProducts()
		Dim supplierId As Integer
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			' OLD1 is missing from the package, so it should end up obsolete, while P1 already
			' exists and should be updated in place.
			supplierId = NewSupplier("OLD1", "P1")
			Dim log = ImportPackage(ui, supplierId, NewPackage())
			Assert.Equal("The line has no product code.", log.Single(Function(l) l.ErrorDescription IsNot Nothing).ErrorDescription)
		End Using
		Using s = DataModule.CreateSession()
			Dim saved = Products(supplierId, s)
			' The line without a code creates no product, and R1 comes in from the REBATES sheet.
			Assert.Equal({"OLD1", "P1", "P2", "R1"}, saved.Keys.OrderBy(Function(k) k))
			Assert.True(saved("OLD1").IsObsolete)
			Assert.Equal("Plan one", saved("P1").Title)
			Assert.Equal(1200.5D, saved("P1").Commissions.Single().BaseVendorCommission)
			Assert.Equal(900D, saved("P1").Commissions.Single().BaseSaleCommission)
			Assert.Equal(300D, saved("P2").Commissions.Single().BaseSaleCommission)
			' Lines of the REBATES sheet become commissions of the Rebate type.
			Assert.Equal(PaymentTypeEnum.Rebate, saved("R1").Commissions.Single().CommissionType)
		End Using
	End Sub

	<Fact>
	Public Sub F2_SkipStartDateAndSheetsLimitTheImport()
		Dim supplierId As Integer
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			supplierId = NewSupplier("P1")
			ImportPackage(ui, supplierId, NewPackage(), Sub(f)
															 ' Skipping one line passes over P1, so it keeps its
															 ' "(old)" title and is not marked obsolete.
															 f.txtSkip.EditValue = 1
															 f.dteStartFrom.EditValue = #2030-07-01#
															 ' REBATES is left out of the chosen sheets, so R1 is
															 ' never created.
															 f.CheckedComboBoxEdit1.EditValue = "BASE_REM, BASE_REM_VAS, MRO_ARO, CASUAL"
														 End Sub)
		End Using
		Using s = DataModule.CreateSession()
			Dim saved = Products(supplierId, s)
			Assert.Equal({"P1", "P2"}, saved.Keys.OrderBy(Function(k) k))
			Assert.Equal("P1 (old)", saved("P1").Title)
			Assert.False(saved("P1").IsObsolete)
			' The product that was imported takes the chosen start date as its EffectiveFrom.
			Assert.Equal(#2030-07-01#, saved("P2").EffectiveFrom)
		End Using
	End Sub

	' Accounts > Supplier Commission Invoices > Import Invoice, on the file, processed locally (the default).
	Private Function ImportInvoice(ui As UiDriver, main As frmMain, csv As String) As frmInvoiceImporter
		main.btnSupplierCommissionInvoiceMonitor.PerformClick()
		Dim monitor = ui.Shown(Of frmSupplierCommissionInvoiceMonitor)()
		' The bar item is found by its caption.
		monitor.BarManagerBase.Items.Cast(Of DevExpress.XtraBars.BarItem).First(Function(i) i.Caption = "Import Invoice").PerformClick()
		Dim form = ui.Shown(Of frmInvoiceImporter)()
		Assert.False(form.btnStart.Enabled)
		Using New FileChooser(csv)
			form.ButtonEdit1.PerformClick(form.ButtonEdit1.Properties.Buttons(0))
		End Using
		form.btnStart.PerformClick()
		' Done once Start is enabled again and more than two messages are listed; the progress
		' label is the failure text.
		Assert.True(ui.WaitFor(Function() form.btnStart.Enabled AndAlso Messages(form).Count > 2), form.lblLastProgress.Text)
		Return form
	End Function

	Private Shared Function Messages(form As frmInvoiceImporter) As List(Of String)
		' The messages list is bound to a plain list of strings.
		Return CType(form.lstMessages.DataSource, IList).Cast(Of String).ToList()
	End Function

	<Fact>
	Public Sub F3_AFileWithoutInvoiceNumberIsReportedAndImportsNothing()
		Dim customer = UiDriver.Unique("Nameless")
		Dim csv = Path.Combine(Folder, UiDriver.Unique("CCB-COMM").Replace(" ", "-") & ".csv")
		' The file has no Invoice Number column; the unique customer name proves that no payment
		' was saved from it.
		File.WriteAllText(csv, "Service Identifier,Customer Name,Commission Amount" & vbLf & $"0411,{customer},10" & vbLf)
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			Dim form = ImportInvoice(ui, main, csv)
			Assert.Equal("The file holds no invoice number.", form.lblError.Text)
			Assert.Equal(DevExpress.XtraLayout.Utils.LayoutVisibility.Always, form.lciError.Visibility)
			Assert.Contains(Messages(form), Function(m) m.StartsWith("The file holds no invoice number."))
			form.Close()
		End Using
		Using s = DataModule.CreateSession()
			Assert.DoesNotContain(New XPCollection(Of SupplierCommissionPayment)(s), Function(p) p.CustomerName = customer)
		End Using
	End Sub

	<Fact>
	Public Sub F3_InvoiceImportSavesItsPaymentsAndFile()
		Dim number = UiDriver.Unique("INV").Replace(" ", "-")
		' A unique service identifier with its spaces removed, so it matches only the vendor
		' service created below.
		Dim service = UiDriver.Unique("0400").Replace(" ", "")
		Dim csv = Path.Combine(Folder, "CCB-COMM-" & number & ".csv")
		' Acme's line carries the service identifier and Bolt's line has it empty; the commissions
		' 40.25 + 19.75 make the expected 60 total, while the base amounts add up to 180.
		File.WriteAllText(csv, "Invoice Number,Service Identifier,Order Number,Order Line Number,Part Number,Customer Name,Product Description,Quantity,Base Amount,Commission Amount,Provision Date" & vbLf &
			$"{number},{service},ORD1,1,PN1,Acme,Mobile plan,1,100,40.25,03/02/2024" & vbLf & $"{number},,ORD2,1,PN2,Bolt,Fixed line,2,80,19.75,04/02/2024" & vbLf)
		Dim saleId As Integer
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			Using s = DataModule.CreateSession()
				' A sale whose vendor service holds the identifier, so the matching payment is
				' linked to that sale.
				Dim sale As New Sale(s)
				Dim vs As New VendorService(s) With {.Sale = sale, .ServiceNumber = service}
				s.CommitChanges()
				saleId = sale.ID
			End Using
			Dim form = ImportInvoice(ui, main, csv)
			Assert.Contains($"Invoice {number} imported", Messages(form))
			Assert.Equal(DevExpress.XtraLayout.Utils.LayoutVisibility.Never, form.lciError.Visibility)
			form.Close()
		End Using
		Using s = DataModule.CreateSession()
			Dim invoice = New XPCollection(Of SupplierCommissionInvoice)(s).Single(Function(i) i.ReferenceNumber = number)
			Assert.True(invoice.ImportSucceeded)
			Assert.False(invoice.ImportInProgress)
			Assert.Equal(60D, invoice.TotalAmountExGST)
			Assert.Equal("Invoice", invoice.InvoiceAttachment.Category.Title)
			' The imported CSV is stored as the invoice's attachment on the file server.
			Assert.True(Program.FileServer.FileExists(New AttachmentFileInfo(invoice.InvoiceAttachment)))
			Dim payments = invoice.Payments.OrderBy(Function(p) p.OrderNumber).ToList()
			Assert.Equal({"Acme", "Bolt"}, payments.Select(Function(p) p.CustomerName))
			' Acme's payment reaches the sale through its service number, while Bolt's empty
			' identifier leaves it with no sale.
			Assert.Equal(saleId, payments(0).Sale.ID)
			Assert.Null(payments(1).Sale)
			Assert.Equal(2, payments(1).Quantity)
		End Using
	End Sub

	<Fact>
	Public Sub F4_AMissingKiaImporterIsReported()
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			main.btnKiaImporter.PerformClick()
			Assert.True(ui.WaitFor(Function() ui.Messages.Count > 0))
			' Exactly one message is shown, and it reports that the importer is missing.
			Assert.StartsWith("KiaImporter isn't available", ui.Messages.Single())
		End Using
	End Sub

	' A report is saved, then a second new one is saved twice: each keeps its own text (the list's
	' refill after a save leaves the saved report selected).
	<Fact>
	Public Sub G3_TheDesignedReportIsSaved()
		Dim title = UiDriver.Unique("Suppliers")
		Dim second = UiDriver.Unique("Zz second")
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			main.mnuEditReport.PerformClick()
			Using designer = ui.Shown(Of frmReportDesigner)()
				designer.txtTitle.Text = title
				designer.cboType.SelectedItem = GetType(Supplier)
				' "Company = " is an incomplete filter, so the save is refused with one message.
				designer.txtFilter.Text = "Company = "
				designer.txtColumns.Text = "Company" & vbCrLf & "Suburb=Town"
				designer.btnSave.PerformClick()
				Assert.StartsWith("The filter is not valid", ui.Messages.Single())
				designer.txtFilter.Text = "Company = 'Acme'"
				designer.btnSave.PerformClick()
				' A valid save adds no further message.
				Assert.Single(ui.Messages)
				Assert.Equal(title, designer.txtTitle.Text)
				designer.btnNew.PerformClick()
				designer.txtTitle.Text = second
				designer.cboType.SelectedItem = GetType(Supplier)
				designer.txtColumns.Text = "Company"
				' The second report is saved first with no filter and then again; both saves must
				' update that same report and leave the first untouched.
				designer.btnSave.PerformClick()
				designer.txtFilter.Text = "Company = 'Zeta'"
				designer.btnSave.PerformClick()
			End Using
		End Using
		Using s = DataModule.CreateSession()
			' Single fails if a title was saved more than once, so the second report's double save
			' must not make a duplicate.
			Dim report = Function(t As String) ReportModule.Storage.Load(New XPCollection(Of ReportInfo)(s).Single(Function(r) r.Title = t))
			Assert.Equal(GetType(Supplier), report(title).DataType)
			Assert.Equal("Company = 'Acme'", report(title).FilterString)
			Assert.Equal({"Company", "Town"}, report(title).Columns.Select(Function(c) c.Caption))
			Assert.Equal("Company = 'Zeta'", report(second).FilterString)
			Assert.Equal({"Company"}, report(second).Columns.Select(Function(c) c.Caption))
		End Using
	End Sub

	' Stores a report of the suppliers named company (a second user's work, as G3 saves it).
	Private Shared Function SaveReport(title As String, company As String) As ReportInfo
		Using s = DataModule.CreateSession()
			' The company is placed inside single quotes in the filter, giving the same shape as
			' the designer's filter text.
			Dim report As New BmsReport With {.DisplayName = title, .DataTypeName = GetType(Supplier).FullName, .FilterString = $"Company = '{company}'"}
			report.Columns.Add(New BmsReport.ReportColumn With {.Field = "Company", .Caption = "Company"})
			report.Columns.Add(New BmsReport.ReportColumn With {.Field = "Suburb", .Caption = "Town"})
			Return ReportModule.Storage.Save(s, Nothing, report)
		End Using
	End Function

	Private Shared Function ReportItem(main As frmMain, caption As String) As DevExpress.XtraBars.BarItem
		' Returns Nothing when no menu item has the caption.
		Return main.mnuReports.ItemLinks.Select(Function(l) l.Item).FirstOrDefault(Function(i) i.Caption = caption)
	End Function

	<Fact>
	Public Sub G2_RefreshListsAReportSavedMeanwhile()
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			' The menu is waited for until it is filled, so the report saved next is surely absent
			' from it at that point.
			Assert.True(ui.WaitFor(Function() ReportItem(main, "Refresh Report Listing") IsNot Nothing))
			Dim title = UiDriver.Unique("Later report")
			SaveReport(title, "Nobody")
			' Saved after the menu was built, so it is not listed until Refresh is clicked.
			Assert.Null(ReportItem(main, title))
			ReportItem(main, "Refresh Report Listing").PerformClick()
			Assert.True(ui.WaitFor(Function() ReportItem(main, title) IsNot Nothing))
			' The refresh item stays last after the list is rebuilt.
			Assert.Equal("Refresh Report Listing", main.mnuReports.ItemLinks.Last().Item.Caption)
		End Using
	End Sub

	<Fact>
	Public Sub G1_AReportOfTheMenuShowsItsRows()
		Dim company = UiDriver.Unique("Acme")
		Dim title = UiDriver.Unique("Acme suppliers")
		' This class's constructor does not log in, so the test does before it writes data.
		Server.Login()
		Using s = DataModule.CreateSession()
			Dim found As New Supplier(s) With {.Company = company, .Suburb = "Carlton"}
			' A second supplier that the report's filter must exclude, so the preview shows one
			' row.
			Dim other As New Supplier(s) With {.Company = UiDriver.Unique("Other"), .Suburb = "Kew"}
			s.CommitChanges()
		End Using
		SaveReport(title, company)
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui)
			Assert.True(ui.WaitFor(Function() ReportItem(main, title) IsNot Nothing))
			ReportItem(main, title).PerformClick()
			' The report opens as an MDI child titled with the report's name.
			Dim preview = main.MdiChildren.Single(Function(f) f.Text = title)
			Dim grid = AllControls(preview).OfType(Of DataGridView).Single()
			Assert.Equal({"Company", "Town"}, grid.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText))
			Assert.Equal({company, "Carlton"}, grid.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)))
			Assert.Equal(1, grid.Rows.Count)
		End Using
	End Sub

	<Fact>
	Public Sub G3_F4_WithoutTheirRightsTheItemsRefuse()
		Dim username = UiDriver.Unique("clerk").Replace(" ", "")
		Server.Login()
		Using s = DataModule.CreateSession()
			' The role grants only Sale view, so it has neither the designer's right nor the
			' importer's.
			Dim role As New UserRole(s) With {.Title = UiDriver.Unique("Clerks"), .Permissions = "Sale.Access.View=1"}
			Dim user As New User(s) With {.Username = username, .Password = "Pw-12345", .Fullname = "A Clerk", .Role = role, .AllowLogin = True}
			s.CommitChanges()
		End Using
		' The machine is registered for the clerk, and then the current client is replaced by one
		' logged in as that clerk.
		Call New BmsClient(Server.Site()).RegisterClient(LicenseHelper.GetHardwareKey(), Environment.UserName, Environment.UserName, "127.0.0.1", "Test", "", username, "Pw-12345", 0)
		CurrentBmsClient = New BmsClient(Server.Site(), username, "Pw-12345", Nothing)
		Using ui As New UiDriver
			Dim main = Server.OpenMain(ui, False)
			main.mnuEditReport.PerformClick()
			main.btnKiaImporter.PerformClick()
			' Both clicks refuse, in click order, and no designer window is opened.
			Assert.True(ui.WaitFor(Function() ui.Messages.Count = 2))
			Assert.Equal({"You do not have permission to view this feature", "No access to this"}, ui.Messages)
			Assert.Empty(Application.OpenForms.OfType(Of frmReportDesigner))
		End Using
	End Sub
End Class
