' Handlers for the main form's menu and bar items: opening forms and data monitors through
' DefaultFormHandler.Handler, starting PRITETRO sessions, and toggling client preferences. Every
' preference handler writes into Program.Settings.Client and then calls Program.Settings.Save, so
' a toggle persists as soon as it changes. The PRITETRO paths resolve a QuoteTool or QuoteToolInfo
' and pass it, with an empty FormActionCollection, into frmPritetroRDP; the docking handler then
' keeps those documents from floating. The tab-size handler treats three check items as one
' exclusive group and applies the width through UpdateMaxTabWidth.
Imports System.IO
Imports System.Linq.Expressions
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Menu
Imports DevExpress.Xpo
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraBars.Docking2010.Views
Imports DevExpress.XtraBars.Docking2010.Views.Tabbed
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTabbedMdi
Imports Belnorex.Actions
Imports Belnorex.Communication
Imports Belnorex.Core.Setting
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.Reports
Imports Belnorex.Security
Imports Belnorex.xUi
Imports pririVel.Core.Desktop
Imports pririVel.Data.Desktop
Imports Microsoft.AspNet.SignalR.Client

Partial Public Class frmMain
    Inherits xUi.BaseForm

    ''' <summary>
    ''' Holds a display size with its ratio and code. Title is composed once in the constructor, so
    ''' later changes to Size, Code or Ratio leave Title unchanged.
    ''' </summary>
    Public Class Resolution
        Public Sub New(Width As Integer, Height As Integer, Ratio As String, Code As String)
            ' The short form builds the Size from width and height and leaves CodeTitle as
            ' String.Empty.
            Me.New(New Size(Width, Height), Ratio, Code, String.Empty)
        End Sub

        Public Sub New(Size As Size, Ratio As String, Code As String, CodeTitle As String)
            Me.Size = Size
            Me.Ratio = Ratio
            Me.Code = Code
            Me.CodeTitle = CodeTitle
            ' For example, Size 1920x1080, Ratio "16:9" and Code "A" give the Title "A (1920x1080)
            ' 16:9".
            Me.Title = $"{Code} ({Size.Width}x{Size.Height}) {Ratio}"
        End Sub

        Public Title As String
        Public Code As String
        Public CodeTitle As String
        Public Size As Size
        Public Ratio As String
    End Class

    Private Sub mnuPRITETRODealer_ItemClick(sender As Object, e As ItemClickEventArgs)
        ' Only dealers with at least one vendor whose PRITETRO is set are offered. Cancelling the
        ' lookup leaves selectedDealer as Nothing, and nothing opens.
        Dim selectedDealer = XtraInputBoxHelper.ShowLookup(Of Dealer)("Select Dealer", "Select Dealer to open PRITETRO (note: only dealers with PRITETRO tools are shown)", filter:=New ContainsOperator(Dealer.Fields.Vendors, New FunctionOperator(FunctionOperatorType.IsNull, DealerVendor.Fields.PRITETRO).Not()))
        ' This stays Nothing unless the dealer has exactly one distinct tool or the user picks one
        ' below, and Nothing means no form opens.
        Dim selectedTool As QuoteTool = Nothing
        If selectedDealer IsNot Nothing Then
            ' The query is lazy, so each Distinct, Count and First call below enumerates the
            ' dealer's vendors again. Distinct uses QuoteTool's default equality.
            Dim tools = selectedDealer.Vendors.Where(Function(v) v.PRITETRO IsNot Nothing).Select(Function(v) v.PRITETRO)
            If tools.Distinct.Any Then
                ' With a single distinct tool there is nothing to choose, so it opens directly
                ' without a second prompt.
                If tools.Distinct.Count = 1 Then
                    selectedTool = tools.First
                Else
                    ' A JoinOperand restricts the QuoteTool lookup to tools referenced by a
                    ' DealerVendor of this dealer. "^.ID" points back to the QuoteTool row being
                    ' filtered, and the null check repeats the rule that PRITETRO must be set. If
                    ' the user cancels, selectedTool stays Nothing.
                    Dim criteria As CriteriaOperator = New JoinOperand(GetType(DealerVendor).Name,
                           CriteriaOperator.[And](New OperandProperty("^.ID") = DealerVendor.Fields.PRITETRO,
                                 DealerVendor.Fields.Dealer.ID = selectedDealer.ID, New FunctionOperator(FunctionOperatorType.IsNull, DealerVendor.Fields.PRITETRO).Not()))
                    selectedTool = XtraInputBoxHelper.ShowLookup(Of QuoteTool)($"Select QuoteTool for {selectedDealer.TradingName}", $"{selectedDealer.TradingName} has multiple tools, please select which one to open", filter:=criteria)
                End If


                If selectedTool IsNot Nothing Then
                    ' Passes the tool's QuoteToolInfo and a new FormActionCollection, the same
                    ' arguments mnuPRITETRO_ItemClick uses. The predicate returns True for any
                    ' existing form.
                    DefaultFormHandler.Handler.OpenForm(Of frmPritetroRDP)(True, Function(frm)
                                                                                     Return True
                                                                                 End Function, , New Object() {selectedTool.ToQuoteToolInfo, New FormActionCollection})
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Serves buttons whose Tag carries a QuoteToolInfo. Items that are not BarButtonItems, or
    ''' whose Tag is not a QuoteToolInfo, are ignored without a message.
    ''' </summary>
    Private Sub mnuPRITETRO_ItemClick(sender As Object, e As ItemClickEventArgs)
        If TypeOf e.Item Is BarButtonItem Then
            Dim btn = CType(e.Item, BarButtonItem)
            Dim toolInfo = TryCast(btn.Tag, QuoteToolInfo)
            If toolInfo IsNot Nothing Then
                DefaultFormHandler.Handler.OpenForm(Of frmPritetroRDP)(True, Function(frm)
                                                                                 Return True
                                                                             End Function, , New Object() {toolInfo, New FormActionCollection})
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cancelling BeginFloating keeps PRITETRO documents docked as tabs. Every other document type
    ''' can still float.
    ''' </summary>
    Private Sub XtraTabbedMdiManager1_BeginFloating(sender As Object, e As DocumentCancelEventArgs) Handles TabbedView1.BeginFloating
        If TypeOf e.Document.Control Is frmPritetroRDP Then
            e.Cancel = True
        End If
    End Sub

    Private Sub CoreClient_ConnectionStateChanged(sender As Object, state As Microsoft.AspNet.SignalR.Client.ConnectionState)
        ' Shows the member name of the SignalR state, such as Connected or Reconnecting. A value
        ' outside the enum would make GetName return Nothing and clear the caption.
        lblState.Caption = System.Enum.GetName(GetType(Microsoft.AspNet.SignalR.Client.ConnectionState), state)
    End Sub

    Private Sub btnMap_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnMap.ItemClick
        DefaultFormHandler.Handler.EnsureMapVisible()
    End Sub

    Private Sub mnuUseSmallMenuIcons_DownChanged(sender As Object, e As ItemClickEventArgs) Handles mnuUseSmallMenuIcons.DownChanged
        ' The check item's Down state is the stored value. The bar shows large icons only when
        ' small icons are off.
        Program.Settings.Client.UseSmallMenuIcons = mnuUseSmallMenuIcons.Down
        controllerBarDock.PropertiesBar.LargeIcons = Not Program.Settings.Client.UseSmallMenuIcons
        Program.Settings.Save()
    End Sub

    Private Sub mnuUseLegacyTBSPTRDPClient_DownChanged(sender As Object, e As ItemClickEventArgs) Handles mnuUseLegacyTBSPTRDPClient.DownChanged
        ' Comparing first means a DownChanged that leaves the stored value the same writes nothing
        ' and skips the save.
        If Program.Settings.Client.UseLegacyRDPClient <> mnuUseLegacyTBSPTRDPClient.Down Then
            Program.Settings.Client.UseLegacyRDPClient = mnuUseLegacyTBSPTRDPClient.Down
            Program.Settings.Save()
        End If

    End Sub

    ''' <summary>
    ''' One handler serves all hide-menu toggles. Each item's Tag holds the key stored in
    ''' IconsMoveToMenu and matched in the Select Case below.
    ''' </summary>
    Private Sub mnuHideMenuAnnouncement_DownChanged(sender As Object, e As ItemClickEventArgs) Handles _
        mnuHideMenuAccounts.DownChanged,
        mnuHideMenuAnnouncement.DownChanged,
        mnuHideMenuClients.DownChanged,
        mnuHideMenuDealers.DownChanged,
        mnuHideMenuInventory.DownChanged,
        mnuHideMenuMap.DownChanged,
        mnuHideMenuProject.DownChanged,
        mnuHideMenuReports.DownChanged,
        mnuHideMenuSales.DownChanged,
        mnuHideMenuService.DownChanged,
        mnuHideMenuStatistics.DownChanged,
        mnuHideMenuSuppliers.DownChanged

        Dim objectType = CStr(CType(sender, BarButtonItem).Tag)
        Dim add = CType(sender, BarButtonItem).Down
        ' The Contains checks keep the key list free of duplicates and make a remove of an absent
        ' key a no-op.
        If add Then
            If Program.Settings.Client.IconsMoveToMenu.Contains(objectType) = False Then
                Program.Settings.Client.IconsMoveToMenu.Add(objectType)
            End If
        Else
            If Program.Settings.Client.IconsMoveToMenu.Contains(objectType) = True Then
                Program.Settings.Client.IconsMoveToMenu.Remove(objectType)
            End If
        End If


        Dim overrider As BarItemLink = Nothing
        Dim lookup As BarItem = Nothing
        ' Maps a key to the bar item whose link gets hidden. A key with no case here leaves lookup
        ' Nothing, so only the stored list changes and no link is touched.
        Select Case objectType
            Case "announcement" : lookup = mnuAnnouncementMonitor
            Case "dealer" : lookup = mnuDealers
            Case "client" : lookup = mnuClient
            Case "sale" : lookup = mnuSales
            Case "service" : lookup = mnuJob
            Case "project" : lookup = mnuProject
            Case "inventory" : lookup = mnuInventory
            Case "supplier" : lookup = mnuSupplier
            Case "accounts" : lookup = mnuAccount
            Case "map" : lookup = btnMap
            Case "reports" : lookup = mnuReports
        End Select

        If lookup IsNot Nothing Then
            ' Only links directly in barMain.ItemLinks are searched, and only the first link to
            ' the item is affected.
            overrider = barMain.ItemLinks.FirstOrDefault(Function(il) il.Item Is lookup)
        End If

        If overrider IsNot Nothing Then
            ' Down adds the key and hides the link. Releasing the toggle shows the link again.
            overrider.Visible = Not add
        End If
        ' Saves even when no link matched, so the stored list always persists.
        Program.Settings.Save()

    End Sub

    Private Sub btnVendorServiceMonitor_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnVendorServiceMonitor.ItemClick
        DefaultFormHandler.Handler.OpenForm(Of frmVendorServiceMonitor)(True)
    End Sub

    Private Sub btnVendorServiceCommissionMonitor_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnVendorServiceCommissionMonitor.ItemClick
        DefaultFormHandler.Handler.OpenForm(Of frmVSCMonitor)(True)
    End Sub

    Private Sub btnVendorInvoiceMonitor_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnSupplierCommissionInvoiceMonitor.ItemClick
        DefaultFormHandler.Handler.OpenForm(Of frmSupplierCommissionInvoiceMonitor)(True)
    End Sub

    Private Sub btnVendorInvoiceItemMonitor_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnSupplierCommissionPaymentMonitor.ItemClick
        DefaultFormHandler.Handler.OpenForm(Of frmVSCInvoiceItemMonitor)(True)
    End Sub

    Private Sub btnDealerBand_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnDealerBand.ItemClick
        DefaultFormHandler.Handler.OpenMonitor(Of DealerBand)()
    End Sub

    Private Sub btnPaymentRunMonitor_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnPaymentRunMonitor.ItemClick
        DefaultFormHandler.Handler.OpenMonitor(Of DealerPaymentRun)()
    End Sub

    Private Sub btnRCTIMonitor_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnRCTIMonitor.ItemClick
        DefaultFormHandler.Handler.OpenMonitor(Of DealerRCTI)()
    End Sub

    Private Sub btnSaleCommissionMonitor_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnSaleCommissionMonitor.ItemClick
        DefaultFormHandler.Handler.OpenMonitor(Of SaleCommission)()
    End Sub

    Private Sub BarButtonItem5_ItemClick_2(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        Try
            ' Opens the support page through the shell, which normally uses the default browser.
            ' Any failure is shown to the user with a request to open the page manually.
            Process.Start("https://get.teamviewer.com/examplesupport")
        Catch ex As Exception
            XtraMessageBox.Show("Unable to start default web client to run: https://get.teamviewer.com/examplesupport, please do this manually" & Environment.NewLine & Environment.NewLine & "Error: " & ex.Message)
        End Try

    End Sub

    Private Sub BarButtonItem6_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        DefaultFormHandler.Handler.OpenMonitor(Of CallPlan)
    End Sub

    Private Sub BarButtonItem7_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem7.ItemClick
        ' Shows the product catalog through a shared method instead of going through
        ' DefaultFormHandler.
        BelnorexGridVendorServiceProduct.ShowProductCatalog()
    End Sub

    Private Sub btnPaymentPortal_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnPaymentPortal.ItemClick
        DefaultFormHandler.Handler.OpenForm(Of frmPaymentPortal)(True)
    End Sub

    Private Sub btnDealerPayment_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnDealerPayment.ItemClick
        DefaultFormHandler.Handler.OpenMonitor(Of DealerPayment)
    End Sub

    Private Sub btnHome_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnPartnerHub.ItemClick
        DefaultFormHandler.Handler.OpenForm(Of frmUserPortal)(True)
    End Sub

    Private Sub mnuUseSmallMenuIcons_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuUseSmallMenuIcons.ItemClick

    End Sub

    Private Sub btnVendorServiceQualificationMonitor_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnVendorServiceQualificationMonitor.ItemClick
        DefaultFormHandler.Handler.OpenMonitor(Of VendorServiceQualification)()
    End Sub

    Private Sub SkinPallette_ItemClick(sender As Object, e As ItemClickEventArgs) Handles SkinPallette.ItemClick
        Using selector As Object = New DevExpress.Customization.SvgSkinPaletteSelector(Me)
            selector.ShowDialog()
            ' After the dialog closes, the skin menu is refreshed and the style-changed handler is
            ' called directly with Nothing arguments, so the application reacts to a new palette
            ' the same way it does to a style change.
            UpdateSkinningMenu()
            Program.UserLookAndFeel_StyleChanged(Nothing, Nothing)
        End Using
    End Sub

    Private Sub btnKiaImporter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnKiaImporter.ItemClick
        ' Launching requires create permission on SupplierCommissionPayment. Without it, the user
        ' sees a message and nothing starts.
        If Not SecuritySystem.[Structure].SupplierCommissionPayment.Access.Create.Allowed() Then
            XtraMessageBox.Show("No access to this")
            Return
        End If

        Dim importerPath = "C:\KiaImporter\Belnorex.KIAImporter.exe"
        ' The executable is expected at a fixed local path. A missing file is reported in a
        ' message instead of letting Process.Start fail.
        If Not File.Exists(importerPath) Then
            XtraMessageBox.Show("KiaImporter isn't available, please contact Sam and let him know it ain't there and that's not cool")
            Return
        End If

        Process.Start(importerPath)
    End Sub

    ''' <summary>
    ''' The three check items act as one exclusive group. The stored TabSize is -1 for no limit, 1
    ''' for small and 0 for standard.
    ''' </summary>
    Private Sub chkTabSize_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles chkTabSizeStandard.CheckedChanged, chkTabSizeNoLimit.CheckedChanged, chkTabSizeSmall.CheckedChanged
        Dim disable As Integer = 0
        If sender Is chkTabSizeNoLimit Then
            disable = -1
        ElseIf sender Is chkTabSizeSmall Then
            disable = 1
        End If

        Dim chks = New List(Of BarCheckItem) From {chkTabSizeNoLimit, chkTabSizeSmall, chkTabSizeStandard}
        Dim senderItem As BarCheckItem = CType(sender, BarCheckItem)
        ' Only an item that ends up checked stores its value. Unchecking the others raises this
        ' handler again for each of them, and those nested calls skip the save and the width
        ' update. For example, clicking Small while Standard is checked stores 1, then unchecks
        ' Standard, whose own call does nothing further.
        If senderItem.Checked Then
            Program.Settings.Client.TabSize = disable
            Program.Settings.Save()
            For Each item In chks
                If item IsNot senderItem Then
                    item.Checked = False
                End If
            Next
        End If


        ' If the user unchecks the active item, no item is left checked, so it is checked again.
        ' That raises this handler once more, which stores its value and saves again.
        If chks.All(Function(i) i.Checked = False) Then
            senderItem.Checked = True
        End If

        ' The tab width is recalculated only when the sender is the item left checked, once per
        ' real selection.
        If senderItem.Checked Then UpdateMaxTabWidth()
    End Sub

    Private Sub btnDealerBandAssignmentMonitor_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnDealerBandAssignmentMonitor.ItemClick
        DefaultFormHandler.Handler.OpenMonitor(Of DealerBandTemplate)()
    End Sub

    Private Sub TabbedView1_DocumentActivated(sender As Object, e As DocumentEventArgs) Handles TabbedView1.DocumentActivated

    End Sub

    Private Sub btnProductEditor_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnProductEditor.ItemClick
        DefaultFormHandler.Handler.OpenForm(Of frmSupplierVendorServiceProductEditor)(True)
    End Sub

    Private Sub BarButtonItem8_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem8.ItemClick
        DefaultFormHandler.Handler.OpenForm(Of frmDealerHealth)(True)
    End Sub

    Private Sub mnuDoTestException_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuDoTestException.ItemClick
        ' Raises an unhandled exception from a menu click, so it travels up to whatever
        ' application-level exception handling is in place.
        Throw New Exception("This was a test exception")
    End Sub
End Class
