Imports Belnorex.Communication
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.xUi
Imports DevExpress.Xpo
Imports DevExpress.XtraBars

' C1-C20: the monitors, opened from frmMain's menus against the BMS server stand-in.
<Collection("server")>
Public Class MonitorTests
	Private ReadOnly Server As BmsServerFixture

	Public Sub New(server As BmsServerFixture)
		Me.Server = server
		server.Login()
	End Sub

	' Clicks a menu item of frmMain and waits for the window of type T it opens.
	Private Shared Function Open(Of T As Form)(ui As UiDriver, item As BarItem) As T
		item?.PerformClick()
		Dim found As T = Nothing
		Assert.True(ui.WaitFor(Function()
								   found = Application.OpenForms.OfType(Of T)().LastOrDefault()
								   Return found IsNot Nothing AndAlso found.IsHandleCreated
							   End Function), String.Join(" | ", ui.Messages))
		ui.WaitFor(Function() False, 1)
		Return found
	End Function

	' Makes a record in its own session and returns its ID.
	Private Shared Function Make(Of T As BaseObject)(setup As Action(Of T)) As Integer
		Using s = DataModule.CreateSession()
			Dim record = CType(Activator.CreateInstance(GetType(T), s), T)
			setup(record)
			s.CommitChanges()
			Return record.ID
		End Using
	End Function

	Private Shared Function Load(Of T As BaseObject)(id As Integer) As T
		Return DataModule.CreateSession().GetObjectByKey(Of T)(id)
	End Function

	Private Shared Function NewSale(clientName As String, Optional saleDate As Date? = Nothing) As Integer
		Dim client = Make(Of Entity)(Sub(c) c.TradingName = clientName)
		Dim sold = Make(Of SaleStatus)(Sub(x)
										   x.Title = "Sold"
										   x.IsSold = True
									   End Sub)
		Return Make(Of Sale)(Sub(x)
								 x.Client = x.Session.GetObjectByKey(Of Entity)(client)
								 x.SaleDate = If(saleDate, Date.Today)
								 x.Status = x.Session.GetObjectByKey(Of SaleStatus)(sold)
							 End Sub)
	End Function

	' The IDs of the rows the monitor shows.
	Private Shared Function Ids(form As BaseMonitor) As List(Of Integer)
		Return form.GetFilteredRecords().Select(Function(r) CInt(r("ID"))).ToList()
	End Function

	' Runs act on the next dialog with that title the program shows, until it closes (the dialog's own loop runs the timer).
	Private Shared Sub OnDialog(title As String, act As Action(Of Form))
		Dim answer As New Answerer(Function(x) x.Modal AndAlso x.Text.StartsWith(title), act)
	End Sub

	Private Shared Sub ClickOK(f As Form)
		GridDriver.AllControls(f).OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
	End Sub

	Private Shared Sub PressEnter(c As Control)
		GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {New KeyEventArgs(Keys.Enter)})
	End Sub

	<Fact>
	Public Sub C1_ClientNameFilterShowsThatClientsSales()
		Dim name = UiDriver.Unique("Zebra Pty")
		Dim mine = NewSale(name), other = NewSale(UiDriver.Unique("Yak Pty"))
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmSaleMonitor)(ui, main.mnuSaleMonitor)
			Assert.Contains(mine, Ids(form))
			Assert.Contains(other, Ids(form))
			form.txtClient.EditValue = name
			PressEnter(form.txtClient)
			Assert.Equal({mine}, Ids(form))
		End Using
	End Sub

	<Fact>
	Public Sub C2_AssigningABandTemplateEndsTheOverlappingOne()
		Dim code = UiDriver.Unique("P")
		Dim oldTemplate = Make(Of DealerBandTemplate)(Sub(t) t.Title = UiDriver.Unique("Old")) ' Group Fixed
		Dim newTitle = UiDriver.Unique("New")
		Dim newTemplate = Make(Of DealerBandTemplate)(Sub(t) t.Title = newTitle)
		Dim dealer = Make(Of Dealer)(Sub(d)
										 d.Code = code
										 d.TradingName = code
										 d.BandAssignments.Add(New DealerBandTemplateAssignment(d.Session) With {.Template = d.Session.GetObjectByKey(Of DealerBandTemplate)(oldTemplate), .EffectiveFrom = #2020-01-01#})
									 End Sub)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmDealerMonitor)(ui, main.mnuDealerMonitor)
			OnDialog("Effective From", AddressOf ClickOK)
			GridDriver.ClickItem(GridDriver.RowMenu(form.GridView, GridDriver.RowOf(form.GridView, "ID", dealer)), $"Assign Band Template > Fixed > Fixed {newTitle}")
		End Using
		Dim bands = Load(Of Dealer)(dealer).BandAssignments.OrderBy(Function(b) b.EffectiveFrom).ToList()
		Assert.Equal(2, bands.Count)
		Assert.Equal(Date.Today, bands(0).EffectiveTill.Value)
		Assert.Equal(newTemplate, bands(1).Template.ID)
		Assert.Equal(Date.Today, bands(1).EffectiveFrom)
		Assert.Null(bands(1).EffectiveTill)
	End Sub

	<Fact>
	Public Sub C3_MergeMovesTheSalesAndDeletesTheClient()
		Dim name = UiDriver.Unique("Merge From")
		Dim sale = NewSale(name)
		Dim source = Load(Of Sale)(sale).Client.ID
		Dim targetName = UiDriver.Unique("Merge To")
		Dim target = Make(Of Entity)(Sub(c) c.TradingName = targetName)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmClientMonitor)(ui, main.mnuClientMonitor)
			OnDialog("Select", Sub(f)
								   CType(f, frmSelectRecord).SearchText = targetName
								   CType(f, frmSelectRecord).RunSearch()
								   ClickOK(f)
							   End Sub)
			GridDriver.ClickItem(GridDriver.RowMenu(form.GridView, GridDriver.RowOf(form.GridView, "ID", source)), "Merge client to another client...")
			Assert.Contains(ui.Messages, Function(m) m.Contains("(this cannot be undone)"))
		End Using
		Assert.Null(Load(Of Entity)(source))
		Assert.Equal(target, Load(Of Sale)(sale).Client.ID)
	End Sub

	<Fact>
	Public Sub C4_RowMenuConfirmsAndUnconfirmsTheJob()
		Dim client = Make(Of Entity)(Sub(c) c.TradingName = UiDriver.Unique("Job Client"))
		Dim job = Make(Of Job)(Sub(j)
								   j.Client = j.Session.GetObjectByKey(Of Entity)(client)
								   j.CallDate = Date.Today
							   End Sub)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmJobMonitor)(ui, main.mnuJobMonitor)
			Assert.Contains(ui.Messages, Function(m) m.StartsWith("You are about to load all records without any pre-filter"))
			Dim row = GridDriver.RowOf(form.GridView, "ID", job)
			OnDialog("Confirm Job", Sub(f)
										GridDriver.AllControls(f).OfType(Of TextBox).First().Text = "Phoned the client"
										ClickOK(f)
									End Sub)
			GridDriver.ClickItem(GridDriver.RowMenu(form.GridView, row), "Confirm Job")
			Dim saved = Load(Of Job)(job)
			Assert.True(saved.Confirmed)
			Assert.Equal("Phoned the client", saved.ConfirmedWith)
			Assert.Equal(Server.UserId, saved.ConfirmedBy.ID)
			row = GridDriver.RowOf(form.GridView, "ID", job)
			GridDriver.ClickItem(GridDriver.RowMenu(form.GridView, row), "View Notes")
			Assert.Contains(form.BarManagerBase.DockManager.Panels.Cast(Of DevExpress.XtraBars.Docking.DockPanel), Function(p) CStr(p.Tag) = "Job|" & job)
			GridDriver.ClickItem(GridDriver.RowMenu(form.GridView, row), "Unconfirm Job")
			Assert.False(Load(Of Job)(job).Confirmed)
		End Using
	End Sub

	<Fact>
	Public Sub C5_ProjectMonitorListsAndOpensTheProject()
		Dim project = Make(Of Project)(Sub(p) p.Title = UiDriver.Unique("Fit-out"))
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmProjectMonitor)(ui, main.BarButtonItem1)
			GridDriver.DoubleClickRow(form.GridView, GridDriver.RowOf(form.GridView, "ID", project))
			Assert.True(ui.WaitFor(Function() Application.OpenForms.OfType(Of frmProject).Any(Function(f) f.Project.ID = project)), String.Join(" | ", ui.Messages))
		End Using
	End Sub

	<Fact>
	Public Sub C6_RowMenuDeniesLoginAndMakesASalePerson()
		Dim user = Make(Of User)(Sub(u)
									 u.Username = UiDriver.Unique("u").Replace(" ", "")
									 u.Fullname = UiDriver.Unique("Sam Seller")
									 u.AllowLogin = True
								 End Sub)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmUserMonitor)(ui, main.mnuUserMonitor)
			GridDriver.ClickItem(GridDriver.RowMenu(form.GridView, GridDriver.RowOf(form.GridView, "ID", user)), "Deny Login")
			GridDriver.ClickItem(GridDriver.RowMenu(form.GridView, GridDriver.RowOf(form.GridView, "ID", user)), "Add Sale Person Assignment")
		End Using
		Dim saved = Load(Of User)(user)
		Assert.False(saved.AllowLogin)
		Assert.True(saved.IsSalesPerson)
	End Sub

	<Fact>
	Public Sub C7_RowMenuUnauthorisesAuthorisesAndDeniesAComputer()
		Dim hardware = Make(Of UserHardware)(Sub(h)
												 h.Fullname = UiDriver.Unique("Laptop")
												 h.WindowsComputerName = "LAPTOP-7"
												 h.AuthorisedBy = h.Session.GetObjectByKey(Of User)(Server.UserId)
											 End Sub)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmUserHardwareMonitor)(ui, main.mnuUserHardware)
			Dim click = Sub(caption As String) GridDriver.ClickItem(GridDriver.RowMenu(form.GridView, GridDriver.RowOf(form.GridView, "ID", hardware)), caption)
			click("Unauthorise Hardware")
			Assert.False(Load(Of UserHardware)(hardware).IsAuthorised)
			click("Authorise Hardware")
			click("Deny Access")
		End Using
		Dim saved = Load(Of UserHardware)(hardware)
		Assert.True(saved.IsAuthorised)
		Assert.Equal(Server.UserId, saved.AuthorisedBy.ID)
		Assert.True(saved.IsAccessDenied)
	End Sub

	<Fact>
	Public Sub C8_MarkAsReadIsKeptForTheUser()
		Dim announcement = Make(Of Announcement)(Sub(a)
													 a.Title = UiDriver.Unique("Office closed")
													 a.Content = "Closed on Friday"
													 a.AnnouncedOn = Date.Now
												 End Sub)
		Dim readCount = Function() DataModule.CreateSession().GetCollection(Of AnnouncementRead)(New DevExpress.Data.Filtering.BinaryOperator("AnnouncementId", announcement)).Count
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmAnnouncementMonitor)(ui, main.mnuAnnouncementMonitor)
			ui.WaitFor(Function() False, 2)
			GridDriver.ClickItem(GridDriver.RowMenu(form.GridView, GridDriver.RowOf(form.GridView, "ID", announcement)), "Mark as Read")
			Assert.Equal(1, readCount())
			GridDriver.ClickItem(GridDriver.RowMenu(form.GridView, GridDriver.RowOf(form.GridView, "ID", announcement)), "Mark as Unread")
			Assert.Equal(0, readCount())
		End Using
	End Sub

	<Fact>
	Public Sub C9_EditedStockCostIsSaved()
		Dim serial = UiDriver.Unique("IMEI")
		Dim stock = Make(Of StockItem)(Sub(i)
										   i.SerialNumber = serial
										   i.Cost = 100
									   End Sub)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmMobileStock)(ui, main.btnMobileStock)
			Assert.True(ui.WaitFor(Function() GridDriver.RowOf(form.grdvStock, "ID", stock) >= 0))
			GridDriver.DoubleClickRow(form.grdvStock, GridDriver.RowOf(form.grdvStock, "ID", stock))
			Assert.Equal(stock, form.EditStockItem.ID)
			form.txtCost.EditValue = 250D
			form.btnSave.PerformClick()
		End Using
		Assert.Equal(250D, Load(Of StockItem)(stock).Cost)
	End Sub

	<Fact>
	Public Sub C10_AllocateFromStockAndAddToANewPurchaseOrder()
		Dim client = Make(Of Entity)(Sub(c) c.TradingName = UiDriver.Unique("Parts Client"))
		Dim job = Make(Of Job)(Sub(j) j.Client = j.Session.GetObjectByKey(Of Entity)(client))
		Dim material = Function(text As String) Make(Of Material)(Sub(m)
																	   m.Job = m.Session.GetObjectByKey(Of Job)(job)
																	   m.Description = text
																	   m.Quantity = 2
																   End Sub)
		Dim fromStock = material(UiDriver.Unique("Cable")), toOrder = material(UiDriver.Unique("Router"))
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmPartsRequestedMonitor)(ui, main.mnuPartsRequested)
			Dim bar = Function(caption As String) form.BarManagerBase.Items.Cast(Of BarItem).First(Function(i) i.Caption = caption)
			bar("Allocate from stock").PerformClick()
			Assert.Contains("There are no items selected, please select items before continuing", ui.Messages)
			form.grdvPart.SetRowCellValue(GridDriver.RowOf(form.GridView, "ID", fromStock), form.colSelect, True)
			bar("Allocate from stock").PerformClick()
			Assert.DoesNotContain(fromStock, Ids(form))
			form.grdvPart.SetRowCellValue(GridDriver.RowOf(form.GridView, "ID", toOrder), form.colSelect, True)
			ui.Answer = Function(text) DialogResult.No
			bar("Add to New PO").PerformClick()
			Assert.Contains(ui.Messages, Function(m) m.StartsWith("Transactions added to new Purchase Order"))
		End Using
		Assert.Equal(2, Load(Of Material)(fromStock).QuantityStock)
		Assert.NotNull(Load(Of Material)(toOrder).PurchaseOrder)
	End Sub

	' Opens a monitor that loads on Refresh and loads it.
	Private Shared Function OpenAndLoad(Of T As BaseMonitor)(ui As UiDriver, item As BarItem) As T
		Dim form = Open(Of T)(ui, item)
		form.RefreshButton.PerformClick()
		Return form
	End Function

	<Fact>
	Public Sub C11_ContractsOfThisMonthsSalesAreListed()
		Dim service = Function(saleDate As Date) Make(Of VendorService)(Sub(v) v.Sale = v.Session.GetObjectByKey(Of Sale)(NewSale(UiDriver.Unique("VS"), saleDate)))
		Dim current = service(Date.Today), old = service(#2001-03-01#)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = OpenAndLoad(Of frmVendorServiceMonitor)(ui, main.btnVendorServiceMonitor)
			Assert.Contains(current, Ids(form))
			Assert.DoesNotContain(old, Ids(form))
		End Using
	End Sub

	<Fact>
	Public Sub C12_QualificationsAreListedAndOpenTheirSale()
		Dim sale = NewSale(UiDriver.Unique("VSQ"))
		Dim qualification = Make(Of VendorServiceQualification)(Sub(q) q.Sale = q.Session.GetObjectByKey(Of Sale)(sale))
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = OpenAndLoad(Of frmVendorServiceQualificationMonitor)(ui, main.btnVendorServiceQualificationMonitor)
			GridDriver.DoubleClickRow(form.GridView, GridDriver.RowOf(form.GridView, "ID", qualification))
			Assert.True(ui.WaitFor(Function() Application.OpenForms.OfType(Of frmSale).Any(Function(f) f.Sale.ID = sale)), String.Join(" | ", ui.Messages))
		End Using
	End Sub

	<Fact>
	Public Sub C13_ACommissionWithoutSaleSaysSo()
		Dim commission = Make(Of SaleCommission)(Sub(c) c.DateExpected = Date.Today)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmSaleCommissionMonitor)(ui, main.btnSaleCommissionMonitor)
			form.lcgSale.CustomHeaderButtons(0).Properties.Checked = False
			form.RefreshButton.PerformClick()
			GridDriver.DoubleClickRow(form.GridView, GridDriver.RowOf(form.GridView, "ID", commission))
			Assert.Contains("Sale file could not be found for this commission", ui.Messages)
		End Using
	End Sub

	<Fact>
	Public Sub C14_CommissionsExpectedThisMonthAreListed()
		Dim current = Make(Of VendorServiceCommission)(Sub(c) c.DateExpected = Date.Today)
		Dim old = Make(Of VendorServiceCommission)(Sub(c) c.DateExpected = #2001-03-01#)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = OpenAndLoad(Of frmVSCMonitor)(ui, main.btnVendorServiceCommissionMonitor)
			Assert.Contains(current, Ids(form))
			Assert.DoesNotContain(old, Ids(form))
		End Using
	End Sub

	<Fact>
	Public Sub C15_RCTIsOfThisFinancialYearLoadOnRefresh()
		Dim current = Make(Of DealerRCTI)(Sub(r) r.DateIssued = Date.Today)
		Dim old = Make(Of DealerRCTI)(Sub(r) r.DateIssued = #2001-03-01#)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmDealerRCTIMonitor)(ui, main.btnRCTIMonitor)
			Assert.Empty(Ids(form))
			form.RefreshButton.PerformClick()
			Assert.Contains(current, Ids(form))
			Assert.DoesNotContain(old, Ids(form))
		End Using
	End Sub

	<Fact>
	Public Sub C16_APaymentWithoutSaleSaysSo()
		Dim rcti = Make(Of DealerRCTI)(Sub(r) r.DateIssued = Date.Today)
		Dim payment = Make(Of DealerPayment)(Sub(p)
												 p.RCTI = p.Session.GetObjectByKey(Of DealerRCTI)(rcti)
												 p.Description = UiDriver.Unique("Bonus")
											 End Sub)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = OpenAndLoad(Of frmDealerPaymentMonitor)(ui, main.btnDealerPayment)
			GridDriver.DoubleClickRow(form.GridView, GridDriver.RowOf(form.GridView, "ID", payment))
			Assert.Contains("No sale file assigned for this payment", ui.Messages)
		End Using
	End Sub

	<Fact>
	Public Sub C17_APaymentItemOpensItsSaleOrSaysItHasNone()
		Dim sale = NewSale(UiDriver.Unique("SCP"))
		Dim withSale = Make(Of SupplierCommissionPayment)(Sub(p)
															  p.Sale = p.Session.GetObjectByKey(Of Sale)(sale)
															  p.SubmissionDate = Date.Today
															  p.ProvisionDate = Date.Today
														  End Sub)
		Dim without = Make(Of SupplierCommissionPayment)(Sub(p)
															 p.SubmissionDate = Date.Today
															 p.ProvisionDate = Date.Today
														 End Sub)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = OpenAndLoad(Of frmVSCInvoiceItemMonitor)(ui, main.btnSupplierCommissionPaymentMonitor)
			GridDriver.DoubleClickRow(form.GridView, GridDriver.RowOf(form.GridView, "ID", without))
			Assert.Contains("No sale file attached to this item", ui.Messages)
			GridDriver.DoubleClickRow(form.GridView, GridDriver.RowOf(form.GridView, "ID", withSale))
			Assert.True(ui.WaitFor(Function() Application.OpenForms.OfType(Of frmSale).Any(Function(f) f.Sale.ID = sale)), String.Join(" | ", ui.Messages))
		End Using
	End Sub

	<Fact>
	Public Sub C18_PortalShowsUnassignedThenTheChosenStatuses()
		Dim unassigned = Make(Of SupplierCommissionPayment)(Sub(p) p.CustomerName = UiDriver.Unique("Open"))
		Dim released = Make(Of SupplierCommissionPayment)(Sub(p) p.Status = CType(50, SupplierCommissionPayment.PaymentStatusEnum))
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmPaymentPortal)(ui, main.btnPaymentPortal)
			Dim bar = Function(caption As String) form.gridSupplier.Bar.Manager.Items.Cast(Of BarItem).First(Function(i) i.Caption = caption)
			Dim shown = Function() Enumerable.Range(0, form.gridSupplier.GridView.DataRowCount).Select(Function(h) CInt(form.gridSupplier.GridView.GetRowCellValue(h, "ID"))).ToList()
			bar("Refresh").PerformClick()
			Assert.True(ui.WaitFor(Function() shown().Contains(unassigned)))
			Assert.DoesNotContain(released, shown())
			bar("Released").PerformClick()
			bar("Refresh").PerformClick()
			Assert.True(ui.WaitFor(Function() shown().Contains(released)))
		End Using
	End Sub

	<Fact>
	Public Sub C19_NotesAreListedAndPivoted()
		Dim client = Make(Of Entity)(Sub(c) c.TradingName = UiDriver.Unique("Noted"))
		Dim note = Make(Of Note)(Sub(n)
									 n.Client = n.Session.GetObjectByKey(Of Entity)(client)
									 n.Notes = "Called about the renewal"
								 End Sub)
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmNoteActivity)(ui, main.mnuNoteActivity)
			Assert.Contains(note, Ids(form))
			form.BarManagerBase.Items.Cast(Of BarItem).First(Function(i) i.Caption = "Note Pivot").PerformClick()
			Open(Of frmNoteDynamicReport)(ui, Nothing)
		End Using
	End Sub

	<Fact>
	Public Sub C20_TheSaleMonitorsFiltersAreSavedForTheUser()
		Using ui As New UiDriver, main = Server.ShowMain(ui)
			Dim form = Open(Of frmSaleMonitor)(ui, main.mnuSaleMonitor)
			form.lgFilterStatus.CustomHeaderButtons(0).Properties.Checked = Not form.lgFilterStatus.CustomHeaderButtons(0).IsChecked.Value
			Dim wanted = form.lgFilterStatus.CustomHeaderButtons(0).IsChecked.Value
			form.Close()
			Assert.NotNull(DataModule.CreateSession().FindObject(Of UICustomisation)(New DevExpress.Data.Filtering.BinaryOperator("Title", "Monitor.frmSaleMonitor")))
			form = Open(Of frmSaleMonitor)(ui, main.mnuSaleMonitor)
			Assert.Equal(wanted, form.lgFilterStatus.CustomHeaderButtons(0).IsChecked.Value)
			form.Close()
		End Using
	End Sub

End Class
