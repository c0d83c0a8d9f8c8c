' Binds the dealer detail form's editors, lookups and grids to the current Dealer, and fills each
' lookup's choices. BindControls connects controls to Dealer fields, and SetupLookups loads lookup
' sources, each mostly through base-form helpers. When the shown item changes, Form_ItemChanged
' points the child grids at the dealer's collections, runs the health checks (which commit the
' session) and then refreshes the checks grid on the UI thread. If an open action asks for a
' particular note or attachment, that item is shown and its tab selected. For a new dealer with no
' group, one default membership is then added.
Imports Belnorex.Data.Objects
Imports Belnorex.Actions
Imports Belnorex.xUi
Imports Belnorex.xUtils
Imports Belnorex.Extensions
Imports DevExpress.Xpo
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Docs


Namespace xWinClient
Partial Public Class frmDealer
    Inherits BaseDetailForm

#Region " Methods "

    Protected Overrides Sub BindControls()
        ' Each Bind pairs one control with one field descriptor taken from Dealer.Fields, so a
        ' field renamed on the data object must be renamed here as well.
        With Dealer.Fields
            ' The form's own HeaderDetailTitle property is bound to TradingName with
            ' BindType.Read, unlike the editors below, so the header follows the trading name.
            Bind(Me, "HeaderDetailTitle", .TradingName, BindType.Read)

            Bind(TradingNameEdit, .TradingName)
            Bind(LegalNameEdit, .LegalName)
            Bind(ABNEdit, .ABN)
            Bind(ACNEdit, .ACN)
            Bind(OfficePhoneEdit, .OfficePhone)
            Bind(OfficeFaxEdit, .OfficeFax)
            Bind(OfficeEmailEdit, .OfficeEmail)
            Bind(CodeEdit, .Code)
            Bind(TypeEdit, .Category, True)
            Bind(StatusEdit, .Status, True)
            Bind(luBillFromDealer, .BillFromDealer, True)
            Bind(luSalesCoordinator, .PrimarySalesCoordinator, True)
            Bind(luAccountsOfficer, .PrimaryAccountsOfficer, True)
            Bind(luDealerPrincipal, .PrimaryDealerPrincipal, True)
            Bind(luReportingGroup, .ReportingGroup, True)
            Bind(luSalesSolutionsManager, .SaleSolutionManager, True)
            Bind(luTechnicalManager, .TechnicalManager, True)
            Bind(luPartnerSupportManager, .PartnerSupportManager, True)
            Bind(luBusinessManager, .BusinessManager, True)

            Bind(DealerCodeEdit, .TBSDealerCode)
            Bind(txtPremiseCode, .PremiseCode)
            Bind(txtOnlineServicesCode, .OnlineServicesCode)
            Bind(txtTPSACode, .TPSACode)
            Bind(txtMultiplierComplexData, .BandComplexData)
            Bind(txtMultiplierFixed, .BandFixed)
            Bind(txtMultiplierMobility, .BandMobility)
            Bind(txtMultiplierTBS, .BandTBS)

            ' Both address controls take the same WeatherCode field, so the physical and postal
            ' blocks share one weather code value.
            adrAddress.BindObject(Dealer, .Address1, .Address2, .Suburb, .State, .PostCode, .WeatherCode)
            adrPostal.BindObject(Dealer, .PostalAddress1, .PostalAddress2, .PostalSuburb, .PostalState, .PostalPostCode, .WeatherCode)

            ' The logo picture editor is bound to the Logo field like any other field.
            Bind(picLogo, .Logo)

            Bind(txtAccountingName, .AccountingName)
            Bind(luPaymentStatus, .CommissionPaymentStatus)
            Bind(txtBankName, .BankName)
            Bind(txtBankAccountName, .BankAccountName)
            Bind(txtBankBSB, .BankBSB)
            Bind(txtBankAccountNumber, .BankAccount)

            Bind(StoreContactTextEdit, .StoreContact)
            Bind(StorePositionTextEdit, .StorePosition)
            Bind(StorePhoneTextEdit, .StorePhone)
            Bind(StoreFaxTextEdit, .StoreFax)
            Bind(StoreEmailTextEdit, .StoreEmail)
            Bind(PurchasingContactTextEdit, .PurchasingContact)
            Bind(PurchasingPositionTextEdit, .PurchasingPosition)
            Bind(PurchasingPhoneTextEdit, .PurchasingPhone)
            Bind(PurchasingFaxTextEdit, .PurchasingFax)
            Bind(PurchasingEmailTextEdit, .PurchasingEmail)

            Bind(CommentsEdit, .Comments)

            Bind(luP2PStatus, .P2PStatus)
            Bind(luP2PExperience, .P2PExperience)
            ' Signed-by and terms-agreed use BindType.Write, while the other P2P fields around
            ' them use the default binding type.
            Bind(txtP2PSignedBy, .P2PSignedBy, BindType.Write)
            Bind(txtP2PSignedOn, .P2PSignedOn)
            Bind(txtP2PTerms, .P2PTermsAgreed, BindType.Write)
            Bind(txtP2PStatusComment, .P2PStatusComment)

            Bind(luReferralPartnerStatus, .ReferralPartnerStatus)
            Bind(luSupplierStatus, .VendorStatus)

            'PP-309
            Bind(luTelstraTDAStatus, .TelstraTDAStatus)
            Bind(dteTelstraTDAExpiry, .TelstraTDAExpiry)
            Bind(luTelstraTNDAStatus, .TelstraTNDAStatus)
            Bind(dteTelstraTNDAExpiry, .TelstraTNDAExpiry)
            Bind(luTelstraTPSAStatus, .TelstraTPSAStatus)
            Bind(dteTelstraTPSAExpiry, .TelstraTPSAExpiry)
            Bind(luTelstraTPSNAStatus, .TelstraTPSNAStatus)
            Bind(dteTelstraTPSNAExpiry, .TelstraTPSNAExpiry)

        End With

        ' Runs after every Bind above so the error provider covers all the bindings just made.
        baseErrorProvider.UpdateBinding()
    End Sub

    ''' <summary>
    ''' Reads the health checks into viewChecks, commits, then refreshes the checks grid. Callers
    ''' must allow for the commit saving every other pending change in the session.
    ''' </summary>
    Private Sub LoadDealerChecks()
        viewChecks = DealerHealthCheck.PerformAndUpdate(Dealer) 'INFO: changes are committed with this method
        Session.CommitChanges()
        ' Going through UIThreadInvoke lets UpdateDealerChecks touch the grid on the UI thread,
        ' whichever thread calls this method.
        Me.UIThreadInvoke(AddressOf UpdateDealerChecks) 'INFO: This updates the dealer grid on Dealer - Active.
    End Sub

    Protected Overloads Sub Form_ItemChanged() Handles Me.ItemChanged
        ' Every later line reads from Dealer, so with no item loaded nothing is wired.
        If Dealer Is Nothing Then Return

        ' Grids are bound directly to the dealer's live collections, so edits in them change the
        ' dealer in the same session.
        UserGrid.DataSource = Dealer.Users
        VendorGrid.DataSource = Dealer.Vendors

        GridNotes1.Collection = Dealer.Notes
        GridAttachment1.DetailItem = Dealer

        ' The health checks commit the session, so anything changed in the session before this
        ' line is saved here as well. A new dealer gets its key there, so whether it was new is
        ' read first.
        Dim isNewDealer = Dealer.IsNew
        LoadDealerChecks()

        ' Associates and group memberships are bound after the commit above, so the grids show the
        ' data as saved.
        lstDealer.DataSource = Dealer.Associates
        grdDealer.DataSource = Dealer.DealerGroups
        colDealerGroup.Bind(DealerGroupMembership.Fields.DealerGroup)

        UpdateCategoryAssociates()

        ' Data must be present and numeric before it is passed on. For example, a note action
        ' whose Data is "17" makes that note visible and switches to the Notes tab. Data that is
        ' not numeric leaves the tab as it was.
        If OpenActions.Exists(Of ActionView) AndAlso OpenActions.Get(Of ActionView).ItemType = ActionView.ItemTypeEnum.Note Then
            If OpenActions.Get(Of ActionView).Data IsNot Nothing AndAlso IsNumeric(OpenActions.Get(Of ActionView).Data) Then
                GridNotes1.MakeNoteVisible(OpenActions.Get(Of ActionView).Data)
                TabbedControlGroup1.SelectedTabPage = tabNotes
            End If
        End If

        ' This block checks a different ItemType from the note block, so for one open action at
        ' most one of the two blocks acts.
        If OpenActions.Exists(Of ActionView) AndAlso OpenActions.Get(Of ActionView).ItemType = ActionView.ItemTypeEnum.Attachment Then
            If OpenActions.Get(Of ActionView).Data IsNot Nothing AndAlso IsNumeric(OpenActions.Get(Of ActionView).Data) Then
                GridAttachment1.MakeAttachmentVisible(OpenActions.Get(Of ActionView).Data)
                TabbedControlGroup1.SelectedTabPage = tabAttachment
            End If
        End If

        ' Uses the IsNew value read before the commit. The membership is added after
        ' LoadDealerChecks has committed, so it stays pending in the session until the next save.
        ' It is added only when the dealer has no groups at all.
        If isNewDealer AndAlso Dealer.DealerGroups.Count = 0 Then
            Dim dgm As New DealerGroupMembership(Session)
            dgm.DealerGroup = Session.GetObjectByKey(Of DealerGroup)(51) 'INFO: Partner group
            Dealer.DealerGroups.Add(dgm)
        End If
        ' The band assignments grid is wired last, after any default group membership has been
        ' added.
        gridBand.Collection = Dealer.BandAssignments

    End Sub

    ''' <summary>
    ''' The window title shows the dealer code rather than the trading name used for the header.
    ''' </summary>
    Protected Overrides Function GetTitle() As String
        Return Dealer.Code
    End Function

    Protected Overloads Sub PropertyChanged(ByVal sender As Object, ByVal e As ObjectChangeEventArgs) Handles Me.ItemPropertyChanged
        Dim name As String = e.PropertyName

    End Sub

    ''' <summary>
    ''' The whole setup runs in one Try. If any call throws, every lookup after it stays unset, and
    ''' the failure is reported through ErrorOccurred rather than raised.
    ''' </summary>
    Protected Overrides Sub SetupLookups()
        Try
            ' Builds a pair of enum value and name for each VendorTypeEnum member. A member named
            ' X shows the text "X" and stores the enum value itself.
            Dim VendorTypes As New List(Of KeyValuePair(Of DealerVendor.VendorTypeEnum, String))
            For Each Type As DealerVendor.VendorTypeEnum In System.Enum.GetValues(GetType(DealerVendor.VendorTypeEnum))
                VendorTypes.Add(New KeyValuePair(Of DealerVendor.VendorTypeEnum, String)(Type, Type.ToString))
            Next

            ' ===============================================pricing Setup start=======================================================
            VendorTypeLookup.DataSource = VendorTypes
            VendorTypeLookup.DisplayMember = "Value"
            VendorTypeLookup.ValueMember = "Key"
            ' Clearing the columns before adding "Value" leaves the dropdown with one column
            ' showing the name only, never the raw key.
            VendorTypeLookup.Columns.Clear()
            VendorTypeLookup.Columns.Add(New LookUpColumnInfo("Value"))

            SetupLookupEditAsync(Of DealerBand)(rluBand)
            SetupLookupEditAsync(Of DealerBandCategory)(rluBandCategory)
            SetupLookupEditAsync(Of DealerBandTemplate)(rluBandTemplate)

            ' ===============================================pricing Setup end=======================================================
            SetupLookupEditAsync(Of User)(luPartnerSupportManager)
            SetupLookupEditAsync(Of User)(luBusinessManager)
            SetupLookupEditAsync(Of User)(luTechnicalManager)
            SetupLookupEditAsync(Of User)(luSalesSolutionsManager)

            SetupLookupEditAsync(Of DealerBandTemplate)(txtMultiplierComplexData, Nothing, False, True)
            SetupLookupEditAsync(Of DealerBandTemplate)(txtMultiplierTBS, Nothing, False, True)
            SetupLookupEditAsync(Of DealerBandTemplate)(txtMultiplierMobility, Nothing, False, True)
            SetupLookupEditAsync(Of DealerBandTemplate)(txtMultiplierFixed, Nothing, False, True)

            SetupLookupEditAsync(Of DealerManufacturer)(ManufacturerLookup)

            ' The filter leaves the current dealer out of the bill-from choices, so a dealer
            ' cannot pick itself. It compares against Dealer.ID as it is when the lookups are set
            ' up.
            SetupLookupEditAsync(Of Dealer)(luBillFromDealer, Dealer.Fields.ID <> Dealer.ID, False, True)

            SetupLookupEditAsync(Of QuoteTool)(PRITETROEdit)

            SetupLookupEditAsync(Of DealerCategory)(TypeEdit)
            SetupLookupEditAsync(Of DealerStatus)(StatusEdit)

            SetupLookupEditAsync(Of User)(luCategoryAdd)
            SetupLookupEditAsync(Of User)(luDealerAdd)

            SetupLookupEditAsync(Of DealerGroup)(rluDealerGroup)

            SetupLookupEditAsync(Of UserRole)(RepositoryItemLookUpEdit1)
            SetupLookupEditAsync(Of DealerGroup)(luReportingGroup, Nothing, False, True)

            ' Enum types are handed to the same generic helper as the persistent classes above to
            ' fill the status lookups.
            SetupLookupEditAsync(Of Dealer.DealerPaymentStatusEnum)(luPaymentStatus)

            SetupLookupEditAsync(Of DealerTelstraStatusEnum)(luTelstraTDAStatus)
            SetupLookupEditAsync(Of DealerTelstraStatusEnum)(luTelstraTNDAStatus)
            SetupLookupEditAsync(Of DealerTelstraStatusEnum)(luTelstraTPSAStatus)
            SetupLookupEditAsync(Of DealerTelstraStatusEnum)(luTelstraTPSNAStatus)

            SetupLookupEditAsync(Of DealerReferralStatusEnum)(luReferralPartnerStatus)
            SetupLookupEditAsync(Of DealerVendorStatusEnum)(luSupplierStatus)

            SetupLookupEditAsync(Of DealerP2PStatusEnum)(luP2PStatus)
            SetupLookupEditAsync(Of DealerP2PExperienceEnum)(luP2PExperience)

            ' These three lookups are filled by their own refresh methods rather than by
            ' SetupLookupEditAsync here.
            Me.RefreshSalesCoordinatorLookup()
            Me.RefreshAccountsOfficerLookup()
            Me.RefreshDealerPrincipalLookup()

        Catch Ex As Exception
            ErrorOccurred("SetupLookups Failed", Ex)
        End Try

    End Sub

    Private Sub btnAddUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddUser.Click
        ' The new user form gets an action carrying this dealer's ID, so the user starts out tied
        ' to the dealer shown.
        DefaultFormHandler.Handler.OpenDetailForm(Of User)(New FormActionCollection(New ActionNewWithDealer(Dealer.ID)))
    End Sub

#End Region

End Class
End Namespace
