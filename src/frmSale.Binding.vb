' Keeps the sale detail form in step with the current Sale and the signed-in user's permissions.
' UpdateGUI runs after the base form's own refresh. It gates buttons, grids and layout groups with
' SecuritySystem checks for Session.UserId, and locks editors. It picks the engagement logo and
' shows tabs by the sale's category and status. It may also assign and commit a default engagement
' type. BindControls ties each editor and the form's header properties to a Sale field once the
' form has been shown, then refreshes the error provider's bindings.
Imports Belnorex.Data.Objects
Imports Belnorex.xUi
Imports Belnorex.xUtils
Imports Belnorex.Extensions
Imports Belnorex.Security
Imports Belnorex.Resources

Partial Public Class frmSale
    Inherits xUi.BaseDetailForm
    Implements IAttachmentCollectionProvider

    ''' <summary>
    ''' Rebuilds visibility, read-only and enabled states from the current Sale, so it must be
    ''' called again whenever the sale's status, category, engagement type or links change.
    ''' </summary>
    Public Overrides Sub UpdateGUI()
        MyBase.UpdateGUI()

        ' Every change below runs inside a WaitHelper scope that is disposed at End Using, even if
        ' a step throws.
        Using New WaitHelper
            ' Category and engagement type share one permission, so a user can change either both
            ' or neither.
            Me.txtCategory.Properties.Buttons(0).Visible = SecuritySystem.[Structure].Sale.AllowChangeCategory.Allowed(Session.UserId)
            Me.txtEngagementType.Properties.Buttons(0).Visible = SecuritySystem.[Structure].Sale.AllowChangeCategory.Allowed(Session.UserId)
            Me.txtDealer.Properties.Buttons(0).Visible = SecuritySystem.[Structure].Sale.ModifySaleDealerAssignments.Allowed(Session.UserId)

            Me.gvDealerAssignment.OptionsBehavior.Editable = SecuritySystem.[Structure].Sale.ModifySaleDealerAssignments.Allowed(Session.UserId)

            ' Each custom header button of the dealer-assignment group follows the same permission
            ' as the grid's editability.
            For i As Integer = 0 To Me.lcgSaleDealerAssignment.CustomHeaderButtons.Count - 1
                Me.lcgSaleDealerAssignment.CustomHeaderButtons(i).Properties.Visible = SecuritySystem.[Structure].Sale.ModifySaleDealerAssignments.Allowed(Session.UserId)
            Next

            ' These text boxes stay read-only whatever the permission; only their first button,
            ' shown per permission above, is left as a way in.
            SetReadOnlyState(Me.txtEngagementType, True)
            SetReadOnlyState(Me.txtCategory, True)
            SetReadOnlyState(Me.txtDealer, True)

            SetReadOnlyState(Me.txtAccountStatus, True)
            SetReadOnlyState(Me.txtMultiplierOverride, True)

            SetReadOnlyState(Me.btneProjectNumber, True)
            SetReadOnlyState(Me.dteReadyToOrder, True, True)
            SetReadOnlyState(Me.dteSaleReady, True, True)

            SetReadOnlyState(Me.dteProvisionedDate, True, True)
            ' The sale date becomes read-only once the status is sold; unsold or statusless sales
            ' keep it editable.
            If Sale.Status IsNot Nothing AndAlso Sale.Status.IsSold Then SetReadOnlyState(Me.dteSaleDate, True, True)
            SetReadOnlyState(Me.dteSubmissionDate, True, True)
            SetReadOnlyState(Me.dteInstallDate, True, True)
            SetReadOnlyState(Me.dteProvisionedDate, True, True)

            ' Both buttons of the multiplier override follow a single permission, while the text
            ' itself stays read-only.
            Me.txtMultiplierOverride.Properties.Buttons(0).Visible = SecuritySystem.[Structure].Sale.ModifyMultiplier.Allowed(Session.UserId)
            Me.txtMultiplierOverride.Properties.Buttons(1).Visible = SecuritySystem.[Structure].Sale.ModifyMultiplier.Allowed(Session.UserId)

            ' A sale without an engagement type gets the session default and is committed straight
            ' away. This runs before the logo is chosen so the picture reflects the default.
            ' Merely opening the form can therefore persist a change.
            If Sale.EngagementType Is Nothing Then
                Sale.EngagementType = Session.GetDefault(Of SaleEngagementType)()
                Session.CommitChanges()
            End If

            Dim img = Images.TbsdLogoSvg

            If Sale.EngagementType IsNot Nothing Then
                ' One base logo is chosen by IsP2P. A further logo is then overlaid at the
                ' bottom-right corner at 0.55 scale when the second flag is set.
                img = If(Sale.EngagementType.IsP2P, Images.Tbsdp2pSvg, Images.TbsdLogoSvg)

                If Sale.EngagementType.IsTelstra Then
                    img = img.AddOverlay(Images.TelstraLogoSvg, ContentAlignment.BottomRight, 0.55)
                End If
            End If

            Me.picEngagementType.SvgImage = img


            ' The PRITETRO link button shows only for TBS categories. Update and Show appear only
            ' once a client link exists, and all three are disabled while the sale is read-only.
            If Sale.Category Is Nothing OrElse Not Sale.Category.IsTBS Then
                Me.btnPRITETROLink.Hide()
                Me.btnPRITETROUpdate.Hide()
                Me.btnPRITETROShow.Hide()
            ElseIf Sale.Category IsNot Nothing AndAlso Sale.Category.IsTBS Then

                Me.btnPRITETROLink.Show()
                ' Update and Show depend on a client link existing. The Show button's key tip
                ' takes the linked tool's title, or Nothing when the link has no tool.
                If Sale.PRITETROClientLink IsNot Nothing Then
                    Me.btnPRITETROUpdate.Show()
                    Me.btnPRITETROShow.Show()
                    Me.btnPRITETROShow.BarLink.KeyTip = Sale.PRITETROClientLink.Tool?.Title
                Else
                    Me.btnPRITETROUpdate.Hide()
                    Me.btnPRITETROShow.Hide()
                End If

                Me.btnPRITETROLink.Enabled = Not Sale.IsReadOnly
                Me.btnPRITETROUpdate.Enabled = Not Sale.IsReadOnly
                Me.btnPRITETROShow.Enabled = Not Sale.IsReadOnly
            End If

            If Sale.Category IsNot Nothing Then
                ' Tab visibility comes straight from the category's flags. The contract tab
                ' appears when either HasContract or HasMobile is true. With no category, these
                ' tabs keep whatever state they already had.
                Me.tabInstallComments.SetVisible(Sale.Category.HasInstall)
                Me.tabMaterial.SetVisible(Sale.Category.HasMaterials)


                Me.gridVendorService.ShowMobile = Sale.Category.HasMobile

                Me.tabContract.SetVisible(Sale.Category.HasContract Or Sale.Category.HasMobile)
            End If

            ' Viewing and modifying payment status are separate permissions. A user may see the
            ' commission payment status but not edit it.
            Me.lciCommissionPaymentStatus.SetVisible(SecuritySystem.[Structure].Sale.ViewCommissionPaymentStatus.Allowed(Session.UserId))
            If Not SecuritySystem.[Structure].Sale.ModifyPaymentStatus.Allowed(Session.UserId) Then
                SetReadOnlyState(Me.luCommissionPaymentStatus, True, True)
                SetReadOnlyState(Me.luStatusPayment, True, True)

            End If

            Me.lciTotalRetainedEarningsProposed.SetVisible(SecuritySystem.[Structure].VendorServiceCommission.Access.View.Allowed(Session.UserId))

            ' Submission, provisioned and finalised dates are shown only for sold sales.
            Me.lciSubmissionDate.SetVisible(Sale.Status IsNot Nothing AndAlso Sale.Status.IsSold)
            Me.lciProvisionedDate.SetVisible(Sale.Status IsNot Nothing AndAlso Sale.Status.IsSold)

            Me.lciFinalisedDate.SetVisible(Sale.Status IsNot Nothing AndAlso Sale.Status.IsSold)
            Dim saleProject = Sale.Project

            ' The task tab is forced visible on every refresh.
            Me.tabTask.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always

            If Not SecuritySystem.[Structure].VendorServiceCommission.Access.View.Allowed(Session.UserId) Then
                Me.tabVendorCommission.SetVisible(False)
            End If

            ' The call-plan and mobile groups show only when the sale has at least one such
            ' record. Each refresh re-queries both collections.
            Me.lcgCallplan.SetVisible(Sale.Callplans().Count > 0)
            Me.lcgMobile.SetVisible(Sale.MobileContracts().Count > 0)

            Dim vendorServiceCommissionsView = SecuritySystem.[Structure].VendorServiceCommission.Access.View.Allowed(Session.UserId)

            Me.lgSupplierCommissionPayments.SetVisible(SecuritySystem.[Structure].SupplierCommissionPayment.Access.View.Allowed(Session.UserId))
            Me.lgDealerPayments.SetVisible(SecuritySystem.[Structure].DealerPayment.Access.View.Allowed(Session.UserId))

            ' Watch status is started without awaiting, so the rest of the refresh does not wait
            ' for it to finish.
            Call UpdateSaleWatchStatus.DoNotAwait

            Dim saleCommissionsView = SecuritySystem.[Structure].SaleCommission.Access.View.Allowed(Session.UserId)
            ' The lock-lead-source button needs both the permission and a sale that is not
            ' read-only. This method only ever hides it, never shows it.
            Dim showLockLeadsource = SecuritySystem.[Structure].Sale.ModifyLeadsourceLock.Allowed(Session.UserId) And Not Sale.IsReadOnly()
            If Not showLockLeadsource Then
                Me.btnLockLeadSource.Hide()
            End If

            ' Removal is offered only for unsold or statusless sales. The button is shown with its
            ' caption and a sale icon carrying a remove overlay.
            If Sale.Status Is Nothing OrElse Not Sale.Status.IsSold Then
                Me.btnDeleteSale.Show("Remove Sale", Images.SaleSvg.AddOverlay(OverlayTypeEnum.Remove, ContentAlignment.BottomRight, 0.55))
            Else
                Me.btnDeleteSale.Hide()
            End If


            ' The project menu appears only when the user may modify projects and the sale has no
            ' project yet. It is never hidden here.
            If SecuritySystem.[Structure].Project.Access.Modify.Allowed(Session.UserId) AndAlso
                    Sale.Project Is Nothing Then
                Me.mnuProject.Show()
            End If

        End Using
    End Sub

    ''' <summary>
    ''' Bindings are made only after the form has been shown. Layout is suspended so the many
    ''' bindings below do not each trigger a relayout.
    ''' </summary>
    Protected Overrides Sub BindControls()
        If fShown Then
            SuspendLayout()

            ' The header properties are bound on the form itself by name, so the title, contact
            ' name and phone follow the sale's client fields.
            Bind(Me, NameOf(HeaderDetailTitle), Sale.Fields.ClientTradingName)
            Bind(Me, NameOf(HeaderContactName), Sale.Fields.ClientContactName)
            Bind(Me, NameOf(HeaderContactPhone), Sale.Fields.ClientContactPhone)

            ' Account status and ready-to-order are bound with lock:=True. Most other editors use
            ' lock:=False.
            Bind(Me.txtAccountStatus, Sale.Fields.BillToAccountStatusTitle, lock:=True)
            Bind(Me.luCommissionPaymentStatus, Sale.Fields.CommissionPaymentStatus, lock:=False)

            Bind(Me.txtMaxim, Sale.Fields.MaximReference, lock:=False)

            Bind(Me.luFinance, Sale.Fields.Finance, True, Sale.Fields.FinanceTitle, lock:=False)
            Bind(Me.tlLeadSource, Sale.Fields.LeadSource, True, lock:=False)
            Bind(Me.tlProductGroup, Sale.Fields.ProductGroup, True, lock:=False)

            Bind(Me.tluStatus, Sale.Fields.Status, True, lock:=False)

            Bind(Me.luStatusPayment, Sale.Fields.StatusPayment, True, lock:=False)

            Bind(Me.luExpectation, Sale.Fields.ClosureExpectation, lock:=False)
            Bind(Me.luConfidence, Sale.Fields.ConfidenceLevel, lock:=False)

            Bind(Me.txtEstimatedSalePriceOnceOff, Sale.Fields.EstimatedSalePriceOnceOff, lock:=False)
            Bind(Me.txtEstimatedGrossProfitOnceOff, Sale.Fields.EstimatedGrossProfitOnceOff, lock:=False)
            Bind(Me.txtEstimatedGrossProfitMonthlyRecurring, Sale.Fields.EstimatedGrossProfitMonthlyRecurring, lock:=False)
            Bind(Me.txtEstimatedGrossProfitContractValue, Sale.Fields.EstimatedGrossProfitContractValue, lock:=False)

            Bind(Me.txtEstimatedSalePriceMonthlyRecurring, Sale.Fields.EstimatedSalePriceMonthlyRecurring, lock:=False)
            Bind(Me.txtEstimatedSalePriceContractValue, Sale.Fields.EstimatedSalePriceContractValue, lock:=False)
            Bind(Me.txtEstimatedSalePriceTerm, Sale.Fields.EstimatedSalePriceTerm, lock:=False)

            Bind(Me.txtTotalMaterialCost, Sale.Fields.TotalMaterialsCostPrice, lock:=False)
            Bind(Me.txtTotalMaterialSell, Sale.Fields.TotalMaterialsSellPrice, lock:=False)
            Bind(Me.txtTotalMaterialGP, Sale.Fields.TotalMaterialsGrossProfit, lock:=False)

            Bind(Me.txtPONReference, Sale.Fields.PONReference, lock:=False)
            Bind(Me.txtTRNReference, Sale.Fields.TRNReference, lock:=False)
            Bind(Me.txtNCPRef, Sale.Fields.NCPReference, lock:=False)
            Bind(Me.txtOrderNumber, Sale.Fields.OrderNumber, lock:=False)

            Bind(Me.txtSupportReference, Sale.Fields.SupportReference, lock:=False)

            Bind(Me.dteInstallDate, Sale.Fields.InstallDate, lock:=False)
            Bind(Me.dteSaleDate, Sale.Fields.SaleDate, lock:=False)
            Bind(Me.dteSubmissionDate, Sale.Fields.SubmissionDate, lock:=False)
            Bind(Me.dteProvisionedDate, Sale.Fields.ProvisionedDate, lock:=False)
            Bind(Me.dteSaleReady, Sale.Fields.SaleReadyOn, lock:=False)
            Bind(Me.dteFinalisedDate, Sale.Fields.FinalisedDate, lock:=False)

            Bind(Me.dteReadyToOrder, Sale.Fields.ReadyToOrderOn, lock:=True)

            Bind(Me.txtMultiplierOverride, Sale.Fields.MultiplierOverride, lock:=False)


            Bind(Me.txtTotalRetainedEarningsProposed, Sale.Fields.TotalRetainedEarningsProposed, lock:=False)
            Bind(Me.txtTotalAnnualRetailRevenueProposed, Sale.Fields.TotalRetailAnnualRevenueProposed, lock:=False)

            ' The total dealer payments box is formatted as currency with two decimals before
            ' binding, e.g. 1234.5 shows as 1,234.50 with the culture's currency symbol.
            Me.txtTotalDealerPayments.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Me.txtTotalDealerPayments.Properties.DisplayFormat.FormatString = "c2"
            Bind(Me.txtTotalDealerPayments, Sale.Fields.TotalDealerPayments, lock:=True)

            Bind(Me.txtInvoiceReference, Sale.Fields.InvoiceReference, lock:=False)

            Bind(Me.luDealerManager, Sale.Fields.DealerManager, True, lock:=False)
            Bind(Me.luProjectCoordinator, Sale.Fields.ProjectCoordinator, True, lock:=False)
            Bind(Me.luProjectManager, Sale.Fields.ProjectManager, True, lock:=False)
            Bind(Me.luTechnicalManager, Sale.Fields.TechnicalManager, True, lock:=False)

            'tab comment
            Bind(Me.txtSaleComments, Sale.Fields.Comments, lock:=False)
            Bind(Me.txtSolutionCurrentState, Sale.Fields.SolutionCurrentState, lock:=False)
            Bind(Me.txtSolutionProposed, Sale.Fields.SolutionProposed, lock:=False)
            Bind(Me.txtSolutionRisks, Sale.Fields.SolutionRisks, lock:=False)

            'tab actioning

            Bind(Me.txtDealerStatusComment, Sale.Fields.DealerStatusComment, lock:=False)
            ' The dealer status comment is also registered with LockedControls, unlocked, with
            ' onLockChange set.
            Me.LockedControls.Add(Me.txtDealerStatusComment, isLocked:=False, onLockChange:=True)

            Bind(Me.txtJobDescription, Sale.Fields.InstallJobDescription, lock:=False)
            Bind(Me.txtJobNote, Sale.Fields.InstallComments, lock:=False)

            ' Dealer, category and engagement type boxes show display titles. Changing them goes
            ' through their buttons, which UpdateGUI gates by permission.
            Bind(Me.txtDealer, Sale.Fields.DealerDisplayName, lock:=False)
            Bind(Me.txtCategory, Sale.Fields.CategoryTitle, lock:=False)

            Bind(Me.txtEngagementType, Sale.Fields.EngagementTypeTitle, lock:=False)

            ' The error provider is refreshed after all bindings exist, so validation covers every
            ' newly bound field.
            Me.baseErrorProvider.UpdateBinding()

            ResumeLayout(True)
        End If
    End Sub

End Class
