' Binds the job detail form's editors, header labels and tooltips to fields of the current Job,
' builds the window title and fills the related-jobs grid. Currency values use a shared
' two-decimal currency mask, and the two editable dates use a day/month/year time mask. The title
' is built from the job ID and client trading name, with fallbacks for new jobs and missing
' clients. Related jobs are read through an XPView filtered on the master-job link, loaded
' asynchronously and swapped into the grid, and the previous view is disposed after the swap.
Imports Belnorex.xUi
Imports Belnorex.Resources
Imports Belnorex.BelnorexControls
Imports Belnorex.Data.Objects
Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering
Imports Belnorex.Extensions
Imports DevExpress.XtraReports.UI
Imports Belnorex.Reports
Imports Belnorex.xUtils
Imports Belnorex.Utils

Partial Public Class frmJob
    Inherits BaseDetailForm


    ''' <summary>
    ''' Wires every editor on each tab to its Job field through the base form's Bind overloads. Some
    ''' editors get their mask passed into Bind, and others have the mask or display format set on
    ''' their Properties right after binding.
    ''' </summary>
    Protected Overrides Sub BindControls()
        ' "c2" is the numeric currency mask with two decimals in the current culture.
        ' UseMaskAsDisplayFormat makes the value look the same when the editor is not focused, so
        ' 1234.5 shows as a currency amount with two decimals.
        Dim currencyMask As New DevExpress.XtraEditors.Mask.MaskProperties With {.EditMask = "c2", .MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric, .UseMaskAsDisplayFormat = True}
        Dim datetimeMask As New DevExpress.XtraEditors.Mask.MaskProperties With {.EditMask = "dd/MM/yy HH:mm", .MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTimeAdvancingCaret, .UseMaskAsDisplayFormat = True}

        'Header
        Bind(Me, "HeaderDetailTitle", Job.Fields.ClientTradingName)
        Bind(Me, "HeaderContactName", Job.Fields.ClientContact)
        Bind(Me, "HeaderContactPhone", Job.Fields.ClientPhone)

        'Detail  tab
        Bind(txtInvoiceReference, Job.Fields.InvoiceReference)
        ' Every action, material, expense and overall total below gets the same currencyMask,
        ' passed as the last argument to Bind.
        Bind(txtActionCost, Job.Fields.ActionsTotalCostPrice, , , True, currencyMask)
        Bind(txtActionSell, Job.Fields.ActionsTotalSellPrice, , , True, currencyMask)
        Bind(txtActionGP, Job.Fields.ActionsTotalGrossProfit, , , True, currencyMask)
        Bind(txtMaterialCost, Job.Fields.MaterialsTotalCostPrice, , , True, currencyMask)
        Bind(txtMaterialSell, Job.Fields.MaterialsTotalSellPrice, , , True, currencyMask)
        Bind(txtMaterialGP, Job.Fields.MaterialsTotalGrossProfit, , , True, currencyMask)
        Bind(txtExpenseCost, Job.Fields.ExpensesTotalCostPrice, , , True, currencyMask)
        Bind(txtExpenseSell, Job.Fields.ExpensesTotalSellPrice, , , True, currencyMask)
        Bind(txtExpenseGP, Job.Fields.ExpensesTotalGrossProfit, , , True, currencyMask)
        Bind(txtTotalCost, Job.Fields.TotalCostPrice, , , True, currencyMask)
        Bind(txtTotalSell, Job.Fields.TotalSellPrice, , , True, currencyMask)
        Bind(txtTotalGP, Job.Fields.TotalGrossProfit, , , True, currencyMask)

        'Info tab
        Bind(btneAccount, Job.Fields.BillToAccountStatusTitle)
        Bind(luCategory, Job.Fields.Category, True)
        Bind(txtSalesPerson, Job.Fields.SalePersonName, , , True)
        Bind(txtQuotedPrice, Job.Fields.QuotedPrice, , , True)
        ' This editor is bound without a mask argument, so the currency mask is copied onto its
        ' Properties.Mask right after binding.
        txtQuotedPrice.Properties.Mask.Assign(currencyMask)
        Bind(txtTotalSalePrice, Job.Fields.SaleTotalPrice, , , True)
        txtTotalSalePrice.Properties.Mask.Assign(currencyMask)
        Bind(luMasterJob, Job.Fields.MasterJob, True)
        Bind(CheckEdit1, Job.Fields.IsMasterJob)
        Bind(luVendor, Job.Fields.Vendor)
        Bind(luTechAssigned, Job.Fields.TechnicianAssigned, True)
        Bind(luSLA, Job.Fields.SLA, True)
        Bind(luDealer, Job.Fields.Dealer, True)
        Bind(luBillFromDealer, Job.Fields.BillFromDealer, True)
        Bind(txtContact1Name, Job.Fields.ClientContact)
        Bind(txtContact1Phone, Job.Fields.ClientPhone)
        Bind(txtContact1AltPhone, Job.Fields.ClientAltPhone)
        Bind(txtContact1Fax, Job.Fields.ClientFax)
        Bind(txtContact1Email, Job.Fields.ClientEmail)
        Bind(txtContact2Name, Job.Fields.Client2Contact)
        Bind(txtContact2Phone, Job.Fields.Client2Phone)
        Bind(txtContact2AltPhone, Job.Fields.Client2AltPhone)
        Bind(txtContact2Fax, Job.Fields.Client2Fax)
        Bind(txtContact2Email, Job.Fields.Client2Email)
        Bind(txtVendorName, Job.Fields.VendorContact)
        Bind(txtVendorPhone, Job.Fields.VendorContactPhone)
        Bind(txtVendorAltPhone, Job.Fields.VendorContactAltPhone)
        Bind(txtVendorFax, Job.Fields.VendorContactFax)
        Bind(txtVendorEmail, Job.Fields.VendorContactEmail)

        'Milestones tab
        Bind(dteCurrentETA, Job.Fields.CurrentETA)
        ' Properties is cast to RepositoryItemTextEdit to reach its Mask. Assign copies the
        ' date-time mask, so typing moves the caret through day, month, year, hour and minute in
        ' turn.
        CType(dteCurrentETA.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.Assign(datetimeMask)
        Bind(tluStatus, Job.Fields.Status, True)
        Bind(dteRequiredBy, Job.Fields.RequiredBy)
        CType(dteRequiredBy.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.Assign(datetimeMask)
        Bind(txtCompleted, Job.Fields.CompletedDate)
        ' The "g" format string shows the general short date plus short time. Only the display
        ' format is set here, with no edit mask.
        CType(txtCompleted.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).DisplayFormat.FormatString = "g"
        Bind(txtConfirmedOn, Job.Fields.ConfirmedOn)
        CType(txtConfirmedOn.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).DisplayFormat.FormatString = "g"
        ' The same editor is bound two more times to non-value properties, so its tooltip title
        ' shows who confirmed the job and its tooltip body shows the ConfirmedWith value.
        Bind(txtConfirmedOn, "ToolTipTitle", Job.Fields.ConfirmedByFullName)
        Bind(txtConfirmedOn, "ToolTip", Job.Fields.ConfirmedWith)
        Bind(txtClientRef, Job.Fields.ClientReference)
        Bind(txtVendorRef, Job.Fields.VendorReference)
        Bind(txtLogged, Job.Fields.CallDate)
        CType(txtLogged.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).DisplayFormat.FormatString = "g"
        ' The tooltip on the logged date shows the full name of the job's creator.
        Bind(txtLogged, "ToolTip", Job.Fields.CreatedByFullname)
        Bind(txtCurrentETAComment, Job.Fields.LoggedBy)
        Bind(txtSale, Job.Fields.Sale, True, , True)

        'SR Tab
        Bind(chkSR, Job.Fields.SpecialRate)
        Bind(chkSRSetTravel, Job.Fields.FixedTravel)
        Bind(txtSRCallout, Job.Fields.Callout_Charge)
        txtSRCallout.Properties.Mask.Assign(currencyMask)
        Bind(txtSRHourly, Job.Fields.Hour_Charge)
        txtSRHourly.Properties.Mask.Assign(currencyMask)
        Bind(txtSRMinimum, Job.Fields.Minimum_Charge)
        txtSRMinimum.Properties.Mask.Assign(currencyMask)
        Bind(txtSRTelAssist, Job.Fields.TelAssist_Charge)
        txtSRTelAssist.Properties.Mask.Assign(currencyMask)
        Bind(txtSRTravel, Job.Fields.Travel_Charge)
        txtSRTravel.Properties.Mask.Assign(currencyMask)
        Bind(txtSRTravelKM, Job.Fields.TravelKM_Charge)
        txtSRTravelKM.Properties.Mask.Assign(currencyMask)

        '  Stock Movement
        Bind(txtVendorPartsArrived, Job.Fields.VendorPartsArrived)
        Bind(txtVendorPartsSent, Job.Fields.VendorPartsSent)
        Bind(txtVendorPartsSentTo, Job.Fields.VendorPartsSentTo)

    End Sub

    ''' <summary>
    ''' A new job omits the ID. A saved job with ID 42 and a client trading name gives "42 "
    ''' followed by that name. A saved job with ID 42 and no client, or a client with an empty
    ''' trading name, gives "42 No Client".
    ''' </summary>
    Protected Overrides Function GetTitle() As String
        Return $"{If(Job.IsNew, "", Job.ID.ToString & " ")}{If(Job.Client IsNot Nothing AndAlso Not String.IsNullOrEmpty(Job.Client.TradingName), Job.Client.TradingName, "No Client")}"
    End Function

    Private Sub UpdateRelatedJobs()
        'update related grid
        If Not Job.IsNew AndAlso Not (Job.MasterJob Is Nothing And Not Job.IsMasterJob) Then

            Dim criteria As CriteriaOperator = Nothing
            'if we have a master jor say we are in the related jobs of the master we need to find all jobs
            'with the same master plus the master
            If Job.MasterJob IsNot Nothing Then
                'show other jobs with the same parent
                criteria = CriteriaOperator.Or(New BinaryOperator(Job.Fields.ID, New OperandValue(Job.MasterJob.ID), BinaryOperatorType.Equal),
                                               New BinaryOperator(Job.Fields.MasterJob.ID, New OperandValue(Job.MasterJob.ID), BinaryOperatorType.Equal))
            ElseIf Job.IsMasterJob Then
                'if we have a master just show the jobs
                criteria = New BinaryOperator(Job.Fields.MasterJob.ID, New OperandValue(Job.ID), BinaryOperatorType.Equal)
            End If

            If criteria IsNot Nothing Then

                Dim view As XPView = Session.GetView(Of Job)(criteria, True, False, False)
                ' Each ViewProperty is named by the field's PropertyName and fetched with no
                ' sorting or grouping. This lets the grid columns bound below find their values in
                ' the view rows by that name.
                view.Properties.Add(New ViewProperty(Job.Fields.ID.PropertyName, SortDirection.None, Job.Fields.ID, False, True))
                view.Properties.Add(New ViewProperty(Job.Fields.CallDate.PropertyName, SortDirection.None, Job.Fields.CallDate, False, True))
                view.Properties.Add(New ViewProperty(Job.Fields.IsMasterJob.PropertyName, SortDirection.None, Job.Fields.IsMasterJob, False, True))
                view.Properties.Add(New ViewProperty(Job.Fields.Status.Title.PropertyName, SortDirection.None, Job.Fields.Status.Title, False, True))
                view.Properties.Add(New ViewProperty(Job.Fields.Category.Title.PropertyName, SortDirection.None, Job.Fields.Category.Title, False, True))
                view.Properties.Add(New ViewProperty(Job.Fields.CompletedDate.PropertyName, SortDirection.None, Job.Fields.CompletedDate, False, True))

                ' The columns are bound to the same field paths used as view property names, so
                ' each column finds its data.
                colID.Bind(Job.Fields.ID)
                colDate.Bind(Job.Fields.CallDate)
                colStatus.Bind(Job.Fields.Status.Title)
                colCategory.Bind(Job.Fields.Category.Title)
                colCompleted.Bind(Job.Fields.CompletedDate)

                ' The old view is captured before the grid's DataSource is replaced, and it is
                ' disposed only after the grid points at the new view. On the first load the
                ' DataSource is Nothing, and the null-conditional call skips the dispose.
                Dim oldView As XPView = CType(grdRelatedJobs.DataSource, XPView)
                view.LoadAsync()
                grdRelatedJobs.DataSource = view
                oldView?.Dispose()
            End If
        End If

    End Sub
End Class
