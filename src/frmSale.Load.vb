' Builds the sale detail form's toolbars and menus when it loads, and keeps the form in step with
' changes to the bound sale. Load creates the quote-tool submenus, links them under the Quote
' Tools menu and hides them. CreateQuoteToolMenuItem then fills a submenu and reveals it, so it
' depends on Load having run first. Sale property changes are routed to the refresh steps each one
' needs, and grid toolbars and context menus are gated by security checks. Shown binds the
' controls once the form is visible, and the Add to Project submenu is rebuilt from the open
' project forms each time it opens.
Imports Belnorex.BelnorexControls
Imports Belnorex.BelnorexUI
Imports Belnorex.BelnorexObjects
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.Xpo
Imports Belnorex.KeyTree
Imports Belnorex.BelnorexEnums
Imports Belnorex.Utilities
Imports Belnorex.xUi
Imports DevExpress.XtraGrid.Views.Base
Imports Belnorex.BelnorexFunctions
Imports System.IO
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils.Menu
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions

Partial Public Class frmSale
    Inherits BaseDetailForm
    Implements IAttachmentCollectionProvider

    ''' <summary>
    ''' Adds one button for a quote tool to the submenu that matches its ToolType and makes that
    ''' submenu's link visible. The submenu fields are assigned in frmSale_Load, so this must run
    ''' after it. The tool is stored in Tag so the shared click handler can tell which tool was
    ''' chosen.
    ''' </summary>
    Private Sub CreateQuoteToolMenuItem(QuoteTool As QuoteToolInfo)
        Dim rbtn As New BarButtonItem
        rbtn.Caption = QuoteTool.Title
        rbtn.Tag = QuoteTool
        ' Select Case True runs the first Case whose condition is true, and any tool type not
        ' listed falls through to Case Else.
        Select Case True
            Case QuoteTool.ToolType = Data.Objects.QuoteTool.ToolTypeEnum.Direct
                mnuDirectQuoteTools.Item.AddItem(rbtn)
                mnuDirectQuoteTools.BarLink.Visible = True
            Case QuoteTool.ToolType = Data.Objects.QuoteTool.ToolTypeEnum.PricingTbs
                mnuTBSVendorTools.Item.AddItem(rbtn)
                mnuTBSVendorTools.BarLink.Visible = True
            Case QuoteTool.ToolType = Data.Objects.QuoteTool.ToolTypeEnum.PricingVendor
                mnuTBSPricingTools.Item.AddItem(rbtn)
                mnuTBSPricingTools.BarLink.Visible = True
            Case QuoteTool.ToolType = Data.Objects.QuoteTool.ToolTypeEnum.InstallVendor
                mnuInstallQuoteTools.Item.AddItem(rbtn)
                mnuInstallQuoteTools.BarLink.Visible = True
            Case QuoteTool.ToolType = Data.Objects.QuoteTool.ToolTypeEnum.Application
                mnuApplicationQuoteTools.Item.AddItem(rbtn)
                mnuApplicationQuoteTools.BarLink.Visible = True
            Case QuoteTool.ToolType = Data.Objects.QuoteTool.ToolTypeEnum.Links
                mnuLinks.Item.AddItem(rbtn)
                mnuLinks.BarLink.Visible = True
            Case QuoteTool.ToolType = Data.Objects.QuoteTool.ToolTypeEnum.Advertisements
                mnuBrochures.Item.AddItem(rbtn)
                mnuBrochures.BarLink.Visible = True
            ' A tool of an unlisted type gets no menu entry. Its button is disposed and set to
            ' Nothing so the click handler below is not attached.
            Case Else
                rbtn.Dispose()
                rbtn = Nothing
        End Select

        If Not rbtn Is Nothing Then
            AddHandler rbtn.ItemClick, AddressOf QuoteToolButton_ItemClick
        End If
    End Sub



    ''' <summary>
    ''' Shared by the five date editors. Only the Delete button clears the date, by setting
    ''' EditValue to Nothing; other editor buttons keep their normal behaviour.
    ''' </summary>
    Private Sub dteDate_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles dteProvisionedDate.ButtonClick, dteReadyToOrder.ButtonClick, dteInstallDate.ButtonClick, dteSubmissionDate.ButtonClick, dteFinalisedDate.ButtonClick
        If e.Button.Kind = ButtonPredefines.Delete Then
            CType(sender, DevExpress.XtraEditors.BaseEdit).EditValue = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Picks the refresh work to run from the name of the sale property that changed.
    ''' </summary>
    Private Sub Form_ItemPropertyChanged(sender As Object, e As ObjectChangeEventArgs) Handles Me.ItemPropertyChanged
        Dim strProperty As String = String.Empty
        ' A null or empty property name leaves strProperty empty, which matches none of the
        ' branches below.
        If Not String.IsNullOrEmpty(e.PropertyName) Then strProperty = e.PropertyName
        ' A name ending in "!" has the mark trimmed so it still equals the field constants, e.g.
        ' "Status!" becomes "Status". Trim also strips any leading "!".
        If strProperty.EndsWith("!") Then
            strProperty = strProperty.Trim("!"c)
        End If
        ' A category change affects both the finance lookup and the layout, while a status change
        ' only needs the layout refreshed.
        If strProperty = Belnorex.Data.Objects.Sale.Fields.Category.PropertyName Then
            SetupFinanceLookup()
            UpdateGUI()
        ElseIf strProperty = Belnorex.Data.Objects.Sale.Fields.Status.PropertyName Then
            UpdateGUI()
        ElseIf strProperty = Belnorex.Data.Objects.Sale.Fields.Client.PropertyName Then
            ' A client change pushes the new client into the display and the link editor, then
            ' reloads the sites, the client notes and the window title.
            ClientDisplay.Client = Sale.Client
            PritetroLinkEdit1.EditValue = Sale.Client
            UpdateSitesCollection()
            SetupClientNotes()
            UpdateTitle()

        ElseIf strProperty = Belnorex.Data.Objects.Sale.Fields.InstallJob.PropertyName Then
            SetupJobNotes()

        ElseIf strProperty = Belnorex.Data.Objects.Sale.Fields.Dealer.PropertyName Then
            ' The available quote tools depend on the dealer, so the quote-tool menus are rebuilt
            ' when the dealer changes.
            SetupQuoteTools()
        ElseIf strProperty = Belnorex.Data.Objects.Sale.Fields.ClientToBill.PropertyName Then
        End If

    End Sub

    Private Sub frmSale_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub frmSale_ItemSaved() Handles Me.ItemSaved



    End Sub

    ''' <summary>
    ''' Builds the form's bars and grid toolbars. Steps that fill menus rely on the items created
    ''' earlier in this method.
    ''' </summary>
    Private Sub frmSale_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Completes the bar manager's initialisation before any buttons or submenus are added to
        ' its bars.
        BarManager.ForceInitialize()


        AddMainButton(mnuQuotes)
        mnuQuotes.Show("Quote Tools", Resources.Images.QuoteTool16)

        tgTop.SelectedTabPage = lcgReference

        ' Creates the submenu wrappers that CreateQuoteToolMenuItem adds tool buttons to.
        mnuDirectQuoteTools = New BelnorexBarItem(Of BarSubItem)
        mnuTBSPricingTools = New BelnorexBarItem(Of BarSubItem)
        mnuLinks = New BelnorexBarItem(Of BarSubItem)
        mnuBrochures = New BelnorexBarItem(Of BarSubItem)
        mnuTBSVendorTools = New BelnorexBarItem(Of BarSubItem)
        mnuInstallQuoteTools = New BelnorexBarItem(Of BarSubItem)
        mnuApplicationQuoteTools = New BelnorexBarItem(Of BarSubItem)

        ' Show sets each button's caption, and the image where one is given. Hide then keeps all
        ' three of these order-link buttons out of view when the form opens.
        btnPRITETROLink = AddToolbarButton(Of BarButtonItem)(Nothing, Nothing)
        btnPRITETROLink.BarLink.BeginGroup = True
        btnPRITETROLink.Show("Link PRITETRO Order")
        btnPRITETROLink.Hide()
        AddHandler btnPRITETROLink.ItemClick, AddressOf btnPRITETROLink_ItemClick

        btnPRITETROShow = AddToolbarButton(Of BarButtonItem)(Nothing, Nothing)
        btnPRITETROShow.Show("Open PRITETRO", Resources.Images.TelstraLogoSvg)
        btnPRITETROShow.Hide()
        AddHandler btnPRITETROShow.ItemClick, AddressOf btnPRITETROShow_ItemClick

        btnPRITETROUpdate = AddToolbarButton(Of BarButtonItem)(Nothing, Nothing)
        btnPRITETROUpdate.Show("Update PRITETRO Sales Figures")
        btnPRITETROUpdate.Hide()
        AddHandler btnPRITETROUpdate.ItemClick, AddressOf btnPRITETROUpdate_ItemClick

        AddMainButton(btnLockLeadSource)
        btnLockLeadSource.BarLink.BeginGroup = True
        AddHandler btnLockLeadSource.ItemClick, AddressOf btnLockLeadSource_ItemClick

        ' Adds each submenu to the Quote Tools menu and keeps the returned link in BarLink.
        ' CreateQuoteToolMenuItem later makes that link visible. The order of these calls sets the
        ' order of entries in the menu.
        mnuInstallQuoteTools.BarLink = mnuQuotes.Item.AddItem(mnuInstallQuoteTools.Item)
        mnuDirectQuoteTools.BarLink = mnuQuotes.Item.AddItem(mnuDirectQuoteTools.Item)
        mnuTBSVendorTools.BarLink = mnuQuotes.Item.AddItem(mnuTBSVendorTools.Item)
        mnuApplicationQuoteTools.BarLink = mnuQuotes.Item.AddItem(mnuApplicationQuoteTools.Item)
        mnuTBSPricingTools.BarLink = mnuQuotes.Item.AddItem(mnuTBSPricingTools.Item)
        mnuBrochures.BarLink = mnuQuotes.Item.AddItem(mnuBrochures.Item)
        mnuLinks.BarLink = mnuQuotes.Item.AddItem(mnuLinks.Item)


        ' All submenus start hidden, so a submenu appears only once a tool of its type has been
        ' added to it.
        mnuDirectQuoteTools.Hide()
        mnuTBSPricingTools.Hide()
        mnuTBSVendorTools.Hide()
        mnuInstallQuoteTools.Hide()
        mnuApplicationQuoteTools.Hide()
        mnuBrochures.Hide()
        mnuLinks.Hide()

        With gridFinancials.AddToolbarButton(Of BarCheckItem)(Nothing)
            .Show("Show non-submitted Contracts")
            ' Stores the check state in ShowNonSubmittedFinancials and refreshes the grid's data
            ' so the rows are read again with the new setting.
            AddHandler .Item.CheckedChanged, Sub(o, a)
                                                 Dim btn = CType(a.Item, BarCheckItem)
                                                 ShowNonSubmittedFinancials = btn.Checked
                                                 gridFinancials.GridView.RefreshData()
                                             End Sub

        End With

        ' The "Show RE" toggle is added only for users allowed to view vendor service commissions,
        ' and it starts checked.
        If Allowed(Security.SecuritySystem.Structure.VendorServiceCommission.Access.View) Then
            With gridFinancials.AddToolbarButton(Of BarCheckItem)(Nothing)
                .Show("Show RE")
                .Item.Checked = True
                AddHandler .Item.CheckedChanged, AddressOf btnVendorService_CheckedChanged
            End With
        End If

        With gridFinancials.AddToolbarButton(Of BarButtonItem)(Nothing)
            AddHandler .ItemClick, AddressOf btnExportFinancial_ItemClick
            .Show("Copy Financials grid to clipboard", Resources.Images.CopySvg)
        End With

        mnuInstallQuoteTools.Item.Caption = "Install Quote Tool"
        mnuDirectQuoteTools.Item.Caption = "Direct Quote Tools"
        mnuTBSVendorTools.Item.Caption = "TBS Vendor Quote Tools"
        mnuTBSPricingTools.Item.Caption = "TBS Pricing Tools"
        mnuApplicationQuoteTools.Item.Caption = "Pricing Tool Applications"
        mnuLinks.Item.Caption = "Helpful Links"
        mnuBrochures.Item.Caption = "Brochures/Promotions"

        ' The toolbar buttons are added in this order. Their click handlers and initial visibility
        ' are set up below.
        btnCompleteSale = AddToolbarButton(Of BarButtonItem)(Nothing, Nothing)
        btnApproveSale = AddToolbarButton(Of BarButtonItem)(Nothing, Nothing)
        mnuProject = AddToolbarButton(Of BarSubItem)(Nothing, Nothing)
        btnInstallJob = AddToolbarButton(Of BarButtonItem)(Nothing, Nothing)
        btnDeleteSale = AddToolbarButton(Of BarButtonItem)(Nothing, Nothing)
        btnWatchSale = AddToolbarButton(Of BarButtonItem)(Nothing, Nothing)
        btnCreateNewRelatedSale = AddToolbarButton(Of BarButtonItem)(Nothing, Nothing)
        btnCreateNewRelatedSale.Show("Create New Related Sale")
        AddHandler btnCreateNewRelatedSale.ItemClick, AddressOf btnCreateNewRelatedSale_ItemClick

        btnDeleteSale.Hide()
        AddHandler btnDeleteSale.ItemClick, AddressOf btnDeleteSale_ItemClick

        btnCompleteSale.BarLink.Visible = False
        AddHandler btnCompleteSale.ItemClick, AddressOf btnCompleteSale_ItemClick

        btnApproveSale.BarLink.Visible = False
        AddHandler btnApproveSale.ItemClick, AddressOf btnApproveSale_ItemClick

        mnuProject.Item.Caption = "Add to Project"
        mnuProject.Hide()
        AddHandler btnWatchSale.ItemClick, AddressOf btnWatchSale_ItemClick
        ' GetItemData is raised each time the submenu is about to open, so mnuProject_GetItemData
        ' rebuilds its items every time.
        AddHandler mnuProject.Item.GetItemData, AddressOf mnuProject_GetItemData
        btnInstallJob.BarLink.Visible = False
        AddHandler btnInstallJob.ItemClick, AddressOf btnInstallJob_ItemClick

        ClientDisplay.AppearanceClientName.Font = New Font(ClientDisplay.AppearanceClientName.Font, FontStyle.Bold)
        ' Only users allowed to modify reporting assignments get the New Assignment button.
        If Allowed(Belnorex.Security.SecuritySystem.Structure.Sale.ModifyReportingAssignments, Session.UserId) Then

            btnNewSaleReportingAssignment = gridReportingAssignment.AddToolbarButton(Of BarButtonItem)(Nothing)
            btnNewSaleReportingAssignment.Show("New Assignment", Resources.Images.SaleChartSvg.AddOverlay(Resources.OverlayTypeEnum.Plus, ContentAlignment.BottomRight, 0.55))
            AddHandler btnNewSaleReportingAssignment.ItemClick, Sub(o, a)
                                                                    Dim sr As New SaleReportingAssignment(Session)

                                                                    ' Percentages are fractions of 1, so a new
                                                                    ' assignment takes whatever is left. With existing
                                                                    ' 0.6 and 0.25 it gets 0.15. If the existing ones
                                                                    ' total 1.2, the remainder of -0.2 is clamped to 0.
                                                                    Dim decRemaining As Decimal = 1
                                                                    decRemaining -= Sale.ReportingAssignments.Sum(Function(r) r.Percent)
                                                                    sr.Percent = If(decRemaining >= 0, decRemaining, 0)

                                                                    Sale.ReportingAssignments.Add(sr)
                                                                End Sub
        End If

        ' Delete and edit rights on these grids follow the current user's permissions, checked
        ' against the session's user id.
        gridSupplierPayments.Info.AllowDelete = Allowed(Security.SecuritySystem.Structure.SupplierCommissionPayment.Access.Delete, Session.UserId)
        gridReportingAssignment.Info.AllowDelete = Allowed(Belnorex.Security.SecuritySystem.Structure.Sale.ModifyReportingAssignments, Session.UserId)
        gridReportingAssignment.GridView.OptionsBehavior.Editable = Allowed(Belnorex.Security.SecuritySystem.Structure.Sale.ModifyReportingAssignments, Session.UserId)

    End Sub

    ''' <summary>
    ''' Only a Yes answer continues; No and Cancel both leave things unchanged. The new-sale dialog
    ''' receives this sale's ID as RelatedSaleId, and Using disposes it after the modal dialog
    ''' closes.
    ''' </summary>
    Private Sub btnCreateNewRelatedSale_ItemClick(sender As Object, e As ItemClickEventArgs)
        If XtraMessageBox.Show("Are you sure you wish to create a related sale?, this will create a new sale with the current client, dealer assignments etc", "Create new related sale?", System.Windows.Forms.MessageBoxButtons.YesNoCancel, System.Windows.Forms.MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            Using frmNew As New frmSaleNew
                frmNew.RelatedSaleId = Sale.ID
                frmNew.ShowDialog(Me)
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Copies an HTML summary to the clipboard. A bold title and indented sale details come first,
    ''' followed by the financials grid exported as an HTML table.
    ''' </summary>
    Private Sub btnExportFinancial_ItemClick(sender As Object, e As ItemClickEventArgs)
        Using ms As New MemoryStream
            Dim strTitle As String = String.Empty
            strTitle = "Sale: " & Sale.ID
            Dim strHTML As String = ""

            strTitle &= " " & Sale.Client.DisplayName
            strHTML = $"<b>{strTitle}</b>"
            strHTML &= $"<div style=""text-indent: 15px"">Type: {Sale.Category?.Title}</div>"
            strHTML &= $"<div style=""text-indent: 15px"">Status: {Sale.Status?.Title}</div>"
            strHTML &= $"<div style=""text-indent: 15px"">Dealer: {Sale.Dealer.TradingName}</div>"
            ' Shows "nil" when the sale has no primary dealer assignment or that assignment has no
            ' salesperson.
            strHTML &= $"<div style=""text-indent: 15px"">Sale Person: {If(Sale.PrimaryDealerAssignment?.SalePerson?.Fullname, "nil")}</div>"
            ' The format gives the short weekday name, a two-digit day, the abbreviated month and
            ' a two-digit year.
            strHTML &= $"<div style=""text-indent: 15px"">Sale Date:  {Sale.SaleDate.ToString("ddd dd-MMM-yy")}</div>"

            Dim strGrid As String = ""
            ' Turns AutoWidth off so the exported columns keep their own widths instead of being
            ' stretched to fit the page.
            gridFinancials.GridView.OptionsPrint.AutoWidth = False
            gridFinancials.GridView.ExportToHtml(ms, New HtmlExportOptions With {.InlineCss = True, .TableLayout = True, .AllowURLsWithJSContent = False, .EmbedImagesInHTML = True})
            ' The export leaves the stream position at its end, so the stream is rewound before it
            ' is read back.
            ms.Seek(0, SeekOrigin.Begin)
            Using sr As New StreamReader(ms)
                strGrid = sr.ReadToEnd
            End Using

            ' Drops everything before the first table tag, then removes the closing body and html
            ' tags. This leaves only the table markup to append after the header block.
            strGrid = strGrid.Substring(strGrid.IndexOf("<table"))


            strGrid = strGrid.Replace("</body>", "")
            strGrid = strGrid.Replace("</html>", "")


            strHTML &= strGrid
            Helpers.ClipboardHelper.CopyToClipboard(strHTML, "")
        End Using
    End Sub

    ''' <summary>
    ''' Adds Reallocate and Change Status to the context menu only when the click is on a data row
    ''' and the user may modify supplier payments. The event args are passed on so each handler can
    ''' find the clicked row.
    ''' </summary>
    Private Sub gridSupplier_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles gridSupplierPayments.PopupMenuShowing
        If e.HitInfo.InDataRow AndAlso Allowed(Security.SecuritySystem.Structure.SupplierCommissionPayment.Access.Modify, Session.UserId) Then
            e.Menu.Items.Add(New DXMenuItem("Reallocate", Sub(o, a)
                                                              miReallocateSupplierPayment_Click(e, o, a)
                                                          End Sub))
            e.Menu.Items.Add(New DXMenuItem("Change Status", Sub(o, a)
                                                                 miSetSupplierPaymentStatus_Click(e, o, a)
                                                             End Sub))
        End If
    End Sub

    ''' <summary>
    ''' Creates the user lookup repository item on first access and reuses it after that. The same
    ''' instance serves every AssignedTo column set up in the ViewChanged handler.
    ''' </summary>
    Public ReadOnly Property SaleSolutionUserEdit As RepositoryItemBelnorexLookupEdit
        Get
            If fSaleSolutionUserEdit Is Nothing Then
                fSaleSolutionUserEdit = New RepositoryItemBelnorexLookupEdit
                SetupLookupEditAsync(Of User)(fSaleSolutionUserEdit, Nothing, False, False, False)
            End If
            Return fSaleSolutionUserEdit
        End Get
    End Property

    ''' <summary>
    ''' Runs on ViewChanged and reapplies editors each time. A column whose field name starts with
    ''' the AssignedTo property name and ends with "Key" gets the user lookup. That column and the
    ''' Percent column are made editable and focusable; other columns are left unchanged.
    ''' </summary>
    Private Sub gridReportingAssignment_LoadDefaultViewCompleted(sender As Object, e As EventArgs) Handles gridReportingAssignment.ViewChanged
        Dim col As GridColumn
        For Each col In gridReportingAssignment.GridView.Columns

            If col.FieldName.StartsWith(Data.Objects.SaleReportingAssignment.Fields.AssignedTo.PropertyName) AndAlso col.FieldName.EndsWith("Key") Then
                col.ColumnEdit = SaleSolutionUserEdit
                col.OptionsColumn.AllowEdit = True
                col.OptionsColumn.AllowFocus = True

            ElseIf col.FieldName = Data.Objects.SaleReportingAssignment.Fields.Percent.PropertyName Then
                col.OptionsColumn.AllowEdit = True
                col.OptionsColumn.AllowFocus = True
            End If

        Next
    End Sub

    ''' <summary>
    ''' When NeedToClose is set, the form closes straight away without binding. Otherwise fShown is
    ''' set before BindControls runs, and binding happens only when a sale is present.
    ''' </summary>
    Private Sub frmSale_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If NeedToClose Then
            Me.Close()
            Return
        End If

        fShown = True
        If Not Sale Is Nothing Then
            BindControls()
        End If
    End Sub

    ''' <summary>
    ''' Loads the double-clicked commission into the editor and opens the popup. A row that is not a
    ''' SaleCommission yields Nothing, so no popup opens.
    ''' </summary>
    Private Sub gridSaleCommission_MouseDoubleClick(sender As Object, e As RowDoubleClickEventArgs) Handles gridSaleCommission.RowDoubleClick
        Dim gv = e.GridView
        editSaleCommission.SaleCommission = TryCast(e.RowObject, SaleCommission)
        If Not editSaleCommission.SaleCommission Is Nothing Then
            pnlSaleCommission.ShowPopup()
        End If
    End Sub

    ''' <summary>
    ''' Shows the commission type as its number and its enum name. A value of 2 displays as "2-"
    ''' followed by the name of the PaymentTypeEnum member equal to 2. If no member matches, GetName
    ''' returns Nothing and only "2-" is shown.
    ''' </summary>
    Private Sub gvVendor_CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs)
        If e.Column.FieldName = Data.Objects.SaleCommission.Fields.CommissionType.PropertyName Or e.Column.FieldName = Data.Objects.VendorServiceCommission.Fields.CommissionType.PropertyName Then
            e.DisplayText = CInt(e.Value).ToString & "-" & System.Enum.GetName(GetType(PaymentTypeEnum), e.Value)
        End If
    End Sub

    Private Sub LayoutControlGroup15_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs)
        Dim id = CStr(e.Button.Properties.Tag)
        If String.IsNullOrEmpty(id) Then

        End If



    End Sub

    ''' <summary>
    ''' Before the salesperson list opens, an XPView source is filtered to users whose dealer
    ''' trading name equals the text shown in luDealer. With no dealer selected the filter is
    ''' cleared. Any other kind of data source is left as it is.
    ''' </summary>
    Private Sub luSalePerson_BeforePopup(sender As Object, e As EventArgs) Handles luSalePerson.BeforePopup
        Dim xpv = TryCast(luSalePerson.Properties.DataSource, DevExpress.Xpo.XPView)
        If Not xpv Is Nothing Then
            If luDealer.EditValue Is Nothing Then
                xpv.Filter = Nothing
            Else
                xpv.Filter = New BinaryOperator(User.Fields.Dealer.TradingName, New OperandValue(luDealer.Properties.GetDisplayText(luDealer.EditValue)), BinaryOperatorType.Equal)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds the submenu from scratch. It always has New Project, and for a saved sale it also
    ''' has one entry per open project form.
    ''' </summary>
    Private Sub mnuProject_GetItemData(sender As Object, e As EventArgs)
        mnuProject.Item.ClearLinks()

        Dim rbtn As New BarButtonItem With {.Caption = "New Project"}
        AddHandler rbtn.ItemClick, AddressOf btnNewProject_ItemClick
        mnuProject.Item.AddItem(rbtn)

        If Not DirectCast(Sale, BaseObject).IsNew Then

            For Each frm In DefaultFormHandler.Handler.OpenForms
                Dim prj = TryCast(frm, frmProject)
                If prj IsNot Nothing Then
                    ' The caption reads "Project New - title" for an unsaved project, or the
                    ' project ID and title otherwise, e.g. "Project 42 - title".
                    Dim rbtnPR As New BarButtonItem With {.Caption = String.Format("Project {0} - {1}", IIf(DirectCast(prj.Project, BaseObject).IsNew, "New", prj.Project.ID), prj.Project.Title)
                                                          }
                    ' The lambda captures this loop's prj, so each entry adds the sale to its own
                    ' project form.
                    AddHandler rbtnPR.ItemClick, Sub()
                                                     prj.UpdateSale(Sale)
                                                 End Sub
                    Dim link As BarItemLink = mnuProject.Item.AddItem(rbtnPR)
                    ' A count of 2 means the link just added is the first project entry, so a
                    ' separator is placed between New Project and the list of projects.
                    If mnuProject.Item.ItemLinks.Count = 2 Then link.BeginGroup = True

                End If
            Next
        End If
    End Sub
End Class
