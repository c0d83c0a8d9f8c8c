' Refreshes the main form's bars and menus for the signed-in user and handles two form events:
' opening sales from a number typed into the sale-order editor, and giving each new tabbed
' document an image. UpdateUI reads the user info once, sets captions and overlay icons, then sets
' each item's visibility from a security permission check. After the child items are set, it
' derives the Account menu's visibility from them. When the user has PRITETRO main-menu access,
' UpdateUI starts SetupELMEVEXQuoteTools, which fills mnuPRITETRO from the vendors linked to the
' user's dealer.
Imports System.Threading.Tasks
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Docking2010.Views
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.ButtonPanel
Imports Belnorex.Actions
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.Resources
Imports Belnorex.Resources.Images
Imports Belnorex.Security
Imports Belnorex.xUi
Imports Belnorex.xUtils

Partial Public Class frmMain
	Inherits BaseForm

       ''' <summary>
       ''' Looks up sales by the typed text when Enter is pressed. It opens one sale directly, asks
       ''' before opening several, and reports when none is found.
       ''' </summary>
       Private Sub rtxtSaleOrder_KeyDown(sender As Object, e As KeyEventArgs) Handles rtxtSaleOrder.KeyDown
           Dim reference = DirectCast(sender, TextEdit)
           ' Validation runs on every key press, so the typed text reaches EditValue before Enter
           ' is checked. Keys other than Enter stop after this line and keep the text.
           reference.DoValidate()

           If e.KeyCode <> Keys.Enter And e.KeyCode <> Keys.Enter Then Exit Sub
           If Not String.IsNullOrEmpty(reference.EditValue) Then
               ' A sale matches if its own OrderNumber equals the text exactly, or if any of its
               ' vendor services has an OrderNumber or ReferenceNumber that contains the text. For
               ' example, "123" can match a service whose reference is "A1234".
               Dim view = Session.GetView(Of Sale) _
               (
                   CriteriaOperator.Or(New BinaryOperator(Sale.Fields.OrderNumber, New OperandValue(reference.EditValue), BinaryOperatorType.Equal),
                                       New ContainsOperator(Sale.Fields.VendorServices, CriteriaOperator.Or(New FunctionOperator(FunctionOperatorType.Contains, VendorService.Fields.OrderNumber, New OperandValue(reference.EditValue)),
                                                                                                            New FunctionOperator(FunctionOperatorType.Contains, VendorService.Fields.ReferenceNumber, New OperandValue(reference.EditValue))))),
                   False, False, False
               )
               ' Only ID and OrderNumber are loaded into the view. Rows are read below by field
               ' name, as view(i)(Sale.Fields.ID).
               view.AddProperty(Sale.Fields.ID)
               view.AddProperty(Sale.Fields.OrderNumber)
               If view.Count = 0 Then
                   XtraMessageBox.Show("Sale with Order # " & reference.EditValue & " does not seem to exist or you may not have security to open it, please check the number and try again")
               ElseIf view.Count > 1 Then
                   ' The message lists every match, one line per sale. With two matches, IDs 10
                   ' and 12, it shows "- Sale 10" and "- Sale 12" under the header.
                   Dim items As String = String.Format("Multiple Sales with Order # " & reference.EditValue & " exists {0}{0}", Environment.NewLine)
                   For i = 0 To view.Count - 1
                       items += String.Format("    - Sale {0}{1}", view(i)(Sale.Fields.ID), Environment.NewLine)
                   Next
                   ' Answering Yes opens a detail form for every listed sale. No opens none of
                   ' them.
                   If XtraMessageBox.Show(items, "Multiple Sales Identified", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                       For i = 0 To view.Count - 1
                           DefaultFormHandler.Handler.OpenDetailForm(Of Sale)(view(i)(Sale.Fields.ID), Nothing)
                       Next
                   End If
               Else
                   DefaultFormHandler.Handler.OpenDetailForm(Of Sale)(view(0)(Sale.Fields.ID), Nothing)
               End If
           End If
           ' Reached for every Enter press, including an empty entry or no match. The editor is
           ' cleared and validated again so the next search starts empty.
           reference.EditValue = String.Empty
           reference.DoValidate()
           ' The bar item that hosts the editor also holds a value, so it is cleared as well.
           mnuSaleOrder.EditValue = String.Empty
           ' Marking the key handled and closing the bar menus ends the Enter press here and hides
           ' the menu that contains the editor.
           e.Handled = True
           managerBar.CloseMenus()
       End Sub

       ''' <summary>
       ''' Sets the tab image only when the view is set to use form icons and the form has an icon.
       ''' Otherwise the document keeps its default image.
       ''' </summary>
       Private Sub TabbedView1_DocumentAdded(sender As Object, e As DocumentEventArgs) Handles TabbedView1.DocumentAdded
           If Not (TabbedView1.DocumentProperties.UseFormIconAsDocumentImage AndAlso e.Document.Form.Icon IsNot Nothing) Then Exit Sub

           e.Document.BeginUpdate()
           Dim docIcon = e.Document.Form.Icon
           ' The helper tries to pick a small-icon-sized image from the form's icon. If it returns
           ' Nothing, the original icon is kept.
           Using ih As New IconHelper(docIcon)
               Dim newIcon = ih.GetIcon(SystemInformation.SmallIconSize, 32)
               If newIcon IsNot Nothing Then docIcon = newIcon
           End Using
           ' BaseForm tabs show the form's SVG icon at 16x16 and clear the raster image. Other
           ' forms use a bitmap made from the chosen icon.
           If TypeOf e.Document.Form Is BaseForm Then
               e.Document.ImageOptions.Image = Nothing
               e.Document.ImageOptions.SvgImage = DirectCast(e.Document.Form, BaseForm).IconSvg
               e.Document.ImageOptions.SvgImageSize = New Size(16, 16)
           Else
               e.Document.ImageOptions.Image = docIcon.ToBitmap
           End If
           ' Closes the batch opened by BeginUpdate above.
           e.Document.CancelUpdate()
       End Sub

       ''' <summary>
       ''' Reads the user info once and uses it for the labels and the super-user checks. Menu
       ''' permissions are checked one by one against Session.UserId.
       ''' </summary>
       Private Sub UpdateUI()
           Dim info = Session.GetUserInfo(False)
           ' Super users get " (SU)" after their name, for example "Jane Smith (SU)".
           CurrentUserLabel.Caption = info.Fullname & If(info.IsSuperUser, " (SU)", String.Empty)
           CurrentDealerLabel.Caption = info.DealerTradingName
           CurrentDealerLabel.Visibility = BarItemVisibility.Always
           ' The test buttons are only hidden here, never made visible, so in debugging they keep
           ' the visibility set in the designer.
           If Not IsDebugging Then
               btnTestOpenClient.Visibility = BarItemVisibility.Never
               btnTestOpenSale.Visibility = BarItemVisibility.Never
           End If
           ' Each menu icon is the base SVG with a small overlay (add, open or find) drawn in the
           ' bottom-right corner at 0.55 scale.
           mnuSaleNew.ImageOptions.SvgImage = SaleSvg.AddOverlay(OverlayTypeEnum.Add, ContentAlignment.BottomRight, 0.55)
           mnuSaleOpen.ImageOptions.SvgImage = SaleSvg.AddOverlay(OverlayTypeEnum.Open, ContentAlignment.BottomRight, 0.55)
           mnuSaleMonitor.ImageOptions.SvgImage = SaleSvg.AddOverlay(OverlayTypeEnum.Find, ContentAlignment.BottomRight, 0.55)
           mnuReminderManager.ImageOptions.SvgImage = ReminderSvg.AddOverlay(OverlayTypeEnum.Find, ContentAlignment.BottomRight, 0.55)
           btnVendorServiceQualificationMonitor.ImageOptions.SvgImage = VendorServiceQualificationSvg.AddOverlay(OverlayTypeEnum.Find, ContentAlignment.BottomRight, 0.55)
           btnVendorServiceMonitor.ImageOptions.SvgImage = VendorServiceSvg.AddOverlay(OverlayTypeEnum.Find, ContentAlignment.BottomRight, 0.55)

           pnlTools.CustomHeaderButtons("Settings").Properties.Visible = SecuritySystem.Structure.Administration.ModifyToolLinks.Allowed(Session.UserId)
           mnuSaleOrder.ImageOptions.SvgImage = ReferencesSvg.AddOverlay(OverlayTypeEnum.Open, ContentAlignment.BottomRight, 0.55)
           btnPartnerHub.Visibility = IsVisible(SecuritySystem.Structure.Administration.PartnerHub.Allowed(Session.UserId))
           mnuAnnouncementMonitor.Visibility = IsVisible(SecuritySystem.Structure.Announcement.Access.View.Allowed(Session.UserId))
           mnuEditReport.Visibility = IsVisible(SecuritySystem.Structure.Administration.ModifyReport.Allowed(Session.UserId))
           mnuDealers.Visibility = IsVisible(SecuritySystem.Structure.Dealer.Access.View.Allowed(Session.UserId))
           mnuDealerMonitor.Visibility = IsVisible(SecuritySystem.Structure.Dealer.Access.View.Allowed(Session.UserId))
           ' Copies the dealer monitor's result, so both items follow the same Dealer view
           ' permission.
           mnuDealerGroupMonitor.Visibility = mnuDealerMonitor.Visibility
           btnDealerBand.Visibility = IsVisible(SecuritySystem.Structure.Dealer.ModifyDealerBandAssignments.Allowed(Session.UserId))
           btnDealerBandAssignmentMonitor.Visibility = IsVisible(SecuritySystem.Structure.Dealer.ModifyDealerBandAssignments.Allowed(Session.UserId))
           mnuUserMonitor.Visibility = IsVisible(SecuritySystem.Structure.User.Access.View.Allowed(Session.UserId))
           mnuUserHardware.Visibility = IsVisible(SecuritySystem.Structure.Administration.UserHardware.Allowed(Session.UserId))
           mnuInventory.Visibility = IsVisible(info.IsSuperUser)
           mnuNoteActivity.Visibility = IsVisible(SecuritySystem.Structure.Note.Access.View.Allowed(Session.UserId))
           btnProductEditor.Visibility = IsVisible(SecuritySystem.Structure.VendorService.ProductQuickObsolete.Allowed(Session.UserId))

           mnuConfigureBMS.Visibility = IsVisible(SecuritySystem.Structure.Administration.ConfigureAccess.View.Allowed(Session.UserId))
           ' These items are hidden for non-super users. For super users they keep their designer
           ' visibility.
           If Not info.IsSuperUser Then
               btnSURawAdmin.Visibility = BarItemVisibility.Never
               btnSUMaintenance.Visibility = BarItemVisibility.Never
               mnuDoTestException.Visibility = BarItemVisibility.Never
           End If
           btnRCTIMonitor.Visibility = IsVisible(SecuritySystem.Structure.DealerRCTI.Access.View.Allowed(Session.UserId))
        btnVendorServiceCommissionMonitor.Visibility = IsVisible(SecuritySystem.Structure.VendorServiceCommission.Access.View.Allowed(Session.UserId))
           btnSupplierCommissionPaymentMonitor.Visibility = IsVisible(SecuritySystem.Structure.VendorServiceCommission.Access.View.Allowed(Session.UserId))
           btnSupplierCommissionInvoiceMonitor.Visibility = IsVisible(SecuritySystem.Structure.VendorServiceCommission.Access.View.Allowed(Session.UserId))
           btnVendorServiceMonitor.Visibility = IsVisible(SecuritySystem.Structure.VendorService.Access.View.Allowed(Session.UserId))
           btnSaleCommissionMonitor.Visibility = IsVisible(SecuritySystem.Structure.SaleCommission.Access.View.Allowed(Session.UserId))
           btnDealerPayment.Visibility = IsVisible(SecuritySystem.Structure.DealerPayment.Access.View.Allowed(Session.UserId))
           btnPaymentRunMonitor.Visibility = IsVisible(SecuritySystem.Structure.DealerPaymentRun.Access.View.Allowed(Session.UserId))
           mnuSupplier.Visibility = IsVisible(SecuritySystem.Structure.Supplier.Access.View.Allowed(Session.UserId))
           mnuClient.Visibility = IsVisible(SecuritySystem.Structure.Client.Access.View.Allowed(Session.UserId))
           mnuJob.Visibility = IsVisible(SecuritySystem.Structure.Job.Access.View.Allowed(Session.UserId))
           mnuProject.Visibility = IsVisible(SecuritySystem.Structure.Project.Access.View.Allowed(Session.UserId))
           mnuImportClient.Visibility = IsVisible(SecuritySystem.Structure.Client.Import.Allowed(Session.UserId))
           mnuSales.Visibility = IsVisible(SecuritySystem.Structure.Sale.Access.View.Allowed(Session.UserId))
           ' Passes True, so this item does not depend on any permission.
           mnuSaleMobileMonitor.Visibility = IsVisible(True)
           btnPaymentPortal.Visibility = IsVisible(SecuritySystem.Structure.SupplierCommissionPayment.Access.View.Allowed(Session.UserId))
           ' Must run after all child items above have their visibility set. The Account menu is
           ' shown only if at least one child is Always visible. With no links, or only hidden
           ' children, it stays Never.
           mnuAccount.BeginUpdate()
           mnuAccount.Visibility = BarItemVisibility.Never
           For Each link As BarItemLink In mnuAccount.ItemLinks
               If link.Item.Visibility = BarItemVisibility.Always Then
                   mnuAccount.Visibility = BarItemVisibility.Always
                   Exit For
               End If
           Next
           mnuAccount.EndUpdate()

		' Started without awaiting, so UpdateUI returns before the quote tool menu is filled.
		' mnuPRITETRO is made visible only inside that call, when it adds an item.
		If SecuritySystem.Structure.PRITETRO.MainMenuAccess.Allowed(Session.UserId) Then SetupELMEVEXQuoteTools().DoNotAwait()

       End Sub

    ''' <summary>
    ''' Adds one button per PRITETRO record on the dealer vendors of the current user's dealer.
    ''' </summary>
    Private Async Function SetupELMEVEXQuoteTools() As Task
        Dim iq = New List(Of Integer)
        ' If the user or the user's dealer is missing, the dealer ID falls back to 0 and that ID
        ' is used in the query.
        Dim userDealerId = If(Session.GetObjectByKey(Of User)(Session.UserId)?.Dealer?.ID, 0)
        Dim ql = From v In Session.Query(Of DealerVendor) Where v.Dealer.ID = userDealerId AndAlso v.PRITETRO IsNot Nothing _
                 Select New QuoteToolInfo With {
                     .ID = v.PRITETRO.ID,
                     .Title = v.PRITETRO.Title,
                     .Description = v.PRITETRO.Description,
                     .FolderLocation = v.PRITETRO.FolderLocation,
                     .FileName = v.PRITETRO.FileName,
                     .FileSize = v.PRITETRO.FileSize,
                        .ToolID=v.PRITETRO.ToolID,
                        .ToolType=v.PRITETRO.ToolType
                 }
        ' Items are appended to mnuPRITETRO without removing any already there.
        For Each iense In ql
            ' The Tag carries the whole QuoteToolInfo, so the shared click handler can tell which
            ' tool was chosen. The menu becomes visible as soon as the first button is added.
            Dim bc As New BarButtonItem With {.Caption = iense.Title, .Tag = iense}
            mnuPRITETRO.AddItem(bc)
            mnuPRITETRO.Visibility = BarItemVisibility.Always
            AddHandler bc.ItemClick, AddressOf mnuPRITETRO_ItemClick
            iq.Add(iense.ID)
        Next
        ' Users whose Sale filter value is above 3 get one extra item, for example at 4 but not at
        ' 3. This can make the menu visible even when the dealer has no tools.
        If SecuritySystem.Structure.Sale.Filter.Value(Session.UserId) > 3 Then
            ' Its Tag is the string "dealer" rather than a QuoteToolInfo, and it has a handler of
            ' its own.
            Dim dbc As New BarButtonItem With {.Caption = "Open another dealer tool", .Tag = "dealer"}
            Dim dbcLink = mnuPRITETRO.AddItem(dbc)
            ' Starts a new group, so a separator line sets it apart from the tool buttons above
            ' it.
            dbcLink.BeginGroup = True
            mnuPRITETRO.Visibility = BarItemVisibility.Always
            AddHandler dbc.ItemClick, AddressOf mnuPRITETRODealer_ItemClick
        End If
	End Function

End Class
