' Code-behind for the client detail form. It ties editors, header captions, the two address
' controls and the grid columns to fields of the current client, and loads the lookup lists. When
' the shown item changes it points the notes, attachments, interest-level, job and linked-client
' controls at that client. It also handles email links, a contact-1 vCard export and a flyout that
' edits a separate client in its own session. The `Client` object and `editClient.Client` are
' shared across these handlers. The flyout's Hidden handler is what releases the session of
' `editClient.Client`.
Imports System.ComponentModel
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraGrid
Imports DevExpress.Data.Filtering
Imports EWSoftware.PDI.Objects
Imports EWSoftware.PDI.Properties
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports DevExpress.Xpo
Imports Belnorex.Actions
Imports Belnorex.xUi
Imports Belnorex.xUtils
Imports Belnorex.Extensions
Imports Belnorex.Validation
Imports Belnorex.Paths
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.Data.Objects.Entity

Namespace xWinClient
    Partial Public Class frmClient
        Inherits BaseDetailForm

        ''' <summary>
        ''' Binds every editor and form property to a client field, so that later loads and edits
        ''' flow through the base form's binding. Three lookups are bound by string property names,
        ''' not `Fields` members, so renaming those properties is not caught when compiling.
        ''' </summary>
        Protected Overrides Sub BindControls()
            Bind(Me, NameOf(HeaderDetailTitle), Fields.TradingName)
            Bind(luTelstraIndustry, New OperandProperty("SectorEltera"), BindType.Auto)
            Bind(luTelstraBusinessUnit, New OperandProperty("ElteraBusinessUnit"), BindType.Auto)
            Bind(luCompanyType, New OperandProperty("CompanyType"), BindType.Auto)
            Bind(TradingNameEdit, Fields.TradingName)
            Bind(LegalNameEdit, Fields.LegalName)
            Bind(txtDisplayName, Fields.DisplayName)
            Bind(ABNEdit, Fields.ABN)
            Bind(ACNEdit, Fields.ACN)
            Bind(MainPhoneEdit, Fields.MainPhone)
            Bind(MainFaxEdit, Fields.MainFax)
            Bind(txtCIDN, Fields.CIDN)
            Bind(MainEmailEdit, Fields.MainEmail)
            Bind(txtAEEmail, New OperandProperty("AEEmail"))
            Bind(WebsiteEdit, Fields.Website)
            Bind(VendorEdit, Fields.VendorLegacy)
            ' These lookups also name a second field, the readable title or name, next to the key
            ' field.
            Bind(SectorEdit, Fields.Sector, True, Fields.SectorTitle)
            Bind(IndustryEdit, Fields.Industry, True, Fields.IndustryTitle)
            Bind(AccountManagerEdit, Fields.AccountManager, True, Fields.AccountManagerFullname)
            Bind(AccountStatusEdit, Fields.AccountStatus, True, Fields.AccountStatusTitle)
            Bind(DealerEdit, Fields.Dealer, True, Fields.DealerTradingName)
            Bind(CommentsEdit, Fields.Comments)
            Bind(AlertNoteEdit, Fields.AlertNote)
            Bind(ReferenceEdit, Fields.References)
            Bind(txtEmployees, Fields.Employees)
            Bind(txtYearEstablished, Fields.YearEstablished)
            ' The header captions bind to the same contact-1 fields as the editors below, so they
            ' change together.
            Bind(Me, NameOf(HeaderContactName), Fields.Contact1DisplayName)
            Bind(Me, NameOf(HeaderContactPhone), Fields.Contact1Phone)
            Bind(Contact1DisplayNameEdit, Fields.Contact1DisplayName)
            Bind(Contact1PositionEdit, Fields.Contact1Position)
            Bind(Contact1FirstNameEdit, Fields.Contact1FirstName)
            Bind(Contact1LastNameEdit, Fields.Contact1LastName)
            Bind(Contact1PhoneEdit, Fields.Contact1Phone)
            Bind(Contact1AltPhoneEdit, Fields.Contact1AltPhone)
            Bind(Contact1FaxEdit, Fields.Contact1Fax)
            Bind(Contact1EmailEdit, Fields.Contact1Email)
            Bind(Contact2DisplayNameEdit, Fields.Contact2DisplayName)
            Bind(Contact2PositionEdit, Fields.Contact2Position)
            Bind(Contact2FirstNameEdit, Fields.Contact2FirstName)
            Bind(Contact2LastNameEdit, Fields.Contact2LastName)
            Bind(Contact2PhoneEdit, Fields.Contact2Phone)
            Bind(Contact2AltPhoneEdit, Fields.Contact2AltPhone)
            Bind(Contact2FaxEdit, Fields.Contact2Fax)
            Bind(Contact2EmailEdit, Fields.Contact2Email)
            Bind(Contact3DisplayNameEdit, Fields.Contact3DisplayName)
            Bind(Contact3PositionEdit, Fields.Contact3Position)
            Bind(Contact3FirstNameEdit, Fields.Contact3FirstName)
            Bind(Contact3LastNameEdit, Fields.Contact3LastName)
            Bind(Contact3PhoneEdit, Fields.Contact3Phone)
            Bind(Contact3AltPhoneEdit, Fields.Contact3AltPhone)
            Bind(Contact3FaxEdit, Fields.Contact3Fax)
            Bind(Contact3EmailEdit, Fields.Contact3Email)
            ' Each address control takes six fields in a fixed order. The postal address is also
            ' given `Fields.Country`, so both controls edit the same country value.
            adrStreet.BindObject(Client, Fields.Street, Fields.Street2, Fields.Suburb, Fields.State, Fields.PostCode, Fields.Country)
            adrPostal.BindObject(Client, Fields.PostalAddress1, Fields.PostalAddress2, Fields.PostalSuburb, Fields.PostalState, Fields.PostalPostCode, Fields.Country)
            ' These are grid columns bound by field name. They show the same client fields for
            ' each row of their grid's data source.
            colLinkAddress.Bind(Fields.Address)
            colLinkCIDN.Bind(Fields.CIDN)
            colLinkContact1DisplayName.Bind(Fields.Contact1DisplayName)
            colLinkContact1Email.Bind(Fields.Contact1Email)
            colLinkContact1Mobile.Bind(Fields.Contact1AltPhone)
            colLinkContact1Phone.Bind(Fields.Contact1Phone)
            colLinkDisplayName.Bind(Fields.DisplayName)
            colLinkTradingName.Bind(Fields.TradingName)
            ' Runs after all bindings exist, so the error provider picks up every bound control.
            baseErrorProvider.UpdateBinding()
        End Sub

        ''' <summary>
        ''' When `DetailItem` is Nothing, nothing is touched and the child controls keep the
        ''' previous client.
        ''' </summary>
        Protected Sub Form_ItemChanged() Handles Me.ItemChanged
            If DetailItem IsNot Nothing Then
                PritetroLinkEdit1.EditValue = Client
                ' start notes
                GridNoteList1.Collection = Client.Notes
                GridAttachment1.DetailItem = Client
                BelnorexGridInterestLevels1.Collection = Client.InterestLevels
                ' For a client with a parent, the linked grid lists the parent's sites, so the
                ' client and its siblings appear. Otherwise it lists this client's own sites and
                ' clears the parent control.
                If Client.ParentEntity IsNot Nothing Then
                    clientParent.Client = Client.ParentEntity
                    gcLinkedClients.DataSource = Client.ParentEntity.Sites
                Else
                    clientParent.Client = Nothing
                    gcLinkedClients.DataSource = Client.Sites
                End If
                BelnorexClientJob1.Client = Client
                ' If the form was opened from an ActionView of type Client whose Data is numeric,
                ' that number is taken as a note ID. For example, Data "42" calls
                ' `MakeNoteVisible(42)` and switches to the Notes tab. Non-numeric data is
                ' ignored.
                If OpenActions.Exists(Of ActionView) AndAlso OpenActions.Get(Of ActionView)().ItemType = ActionView.ItemTypeEnum.Client AndAlso OpenActions.Get(Of ActionView)().Data IsNot Nothing Then
                    If IsNumeric(OpenActions.Get(Of ActionView)().Data) Then
                        GridNoteList1.MakeNoteVisible(CInt(OpenActions.Get(Of ActionView)().Data))
                        tabgroupMain.SelectedTabPage = tabNotes
                    End If
                End If
                ' A new, unsaved client has its Sales tab hidden, and the tab shows again once the
                ' item is no longer new.
                If DetailItem.IsNew Then
                    tabSales.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                Else
                    tabSales.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                End If
            End If
        End Sub

        ''' <summary>
        ''' The form title is the trading name; `Form_ItemPropertyChanged` calls `UpdateTitle` when
        ''' that field changes.
        ''' </summary>
        Protected Overrides Function GetTitle() As String
            Return Client.TradingName
        End Function


        ''' <summary>
        ''' Loads each lookup's list asynchronously for its entity type. Vendor and User pass True
        ''' as the fourth flag, while every other lookup passes False.
        ''' </summary>
        Protected Overrides Sub SetupLookups()
            SetupLookupEditAsync(Of EntityElteraBusinessUnit)(luTelstraBusinessUnit, Nothing, False, False, False)
            SetupLookupEditAsync(Of EntityCompanyType)(luCompanyType, Nothing, False, False, False)
            SetupLookupEditAsync(Of EntitySectorEltera)(luTelstraIndustry, Nothing, False, False, False)
            SetupLookupEditAsync(Of Vendor)(VendorEdit, Nothing, False, True, False)
            SetupLookupEditAsync(Of EntitySector)(SectorEdit, Nothing, False, False, False)
            SetupLookupEditAsync(Of EntityIndustry)(IndustryEdit, Nothing, False, False, False)
            SetupLookupEditAsync(Of EntityAccountStatus)(AccountStatusEdit, Nothing, False, False, False)
            SetupLookupEditAsync(Of Dealer)(DealerEdit, Nothing, False, False, False)
            SetupLookupEditAsync(Of User)(AccountManagerEdit, Nothing, False, True, False)
        End Sub

        ''' <summary>
        ''' Colours the status editor with the chosen status's colours. A colour equal to
        ''' Transparent (compared by ARGB) turns its Use flag off, so the default appearance
        ''' applies. When the status is Nothing, the earlier colours are left in place.
        ''' </summary>
        Private Sub AccountStatusEdit_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles AccountStatusEdit.EditValueChanged
            If Client.AccountStatus IsNot Nothing Then
                AccountStatusEdit.Properties.Appearance.BackColor = Client.AccountStatus.BackColor
                AccountStatusEdit.Properties.Appearance.Options.UseBackColor = (Client.AccountStatus.BackColor.ToArgb <> Color.Transparent.ToArgb)
                AccountStatusEdit.Properties.Appearance.ForeColor = Client.AccountStatus.ForeColor
                AccountStatusEdit.Properties.Appearance.Options.UseForeColor = (Client.AccountStatus.ForeColor.ToArgb <> Color.Transparent.ToArgb)
            End If
        End Sub

        ''' <summary>
        ''' Opens the new-sale form with the client's ID as its argument.
        ''' </summary>
        Private Sub BmsSaleMonitor1_NewSaleClick(sender As Object, e As EventArgs)
            DefaultFormHandler.Handler.OpenForm(Of frmSaleNew)(True, Nothing, FormHandlerBase.OpenFormType.Normal, Client.ID)
        End Sub

        Private Sub btnvCard_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs)
            CreatevCard()
        End Sub

        ''' <summary>
        ''' Requires `editClient.Client` to be set, since its session is read directly. The control
        ''' is cleared first, so it no longer holds an object whose session is then rolled back and
        ''' disposed.
        ''' </summary>
        Private Sub CancelNewClient()
            Dim editedClient = editClient.Client
            editClient.Client = Nothing
            Dim s = editedClient.Session
            s.DropChanges()
            s.Dispose()
        End Sub

        Private Sub Contact1DisplayNameEdit_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles Contact1DisplayNameEdit.ButtonClick
            CreatevCard()
        End Sub

        Private Sub Contact1EmailEdit_OpenLink(sender As System.Object, e As DevExpress.XtraEditors.Controls.OpenLinkEventArgs) Handles txtAEEmail.OpenLink, MainEmailEdit.OpenLink, Contact3EmailEdit.OpenLink, Contact2EmailEdit.OpenLink, Contact1EmailEdit.OpenLink
            If IsValidEmail(CStr(e.EditValue)) Then
                e.EditValue = "mailto:" & e.EditValue
                e.Handled = False
            Else
                XtraMessageBox.Show("The email address seems to be invalid, please check the email address, correct it and try again", "Email Address invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Handled = True
            End If
        End Sub

        ''' <summary>
        ''' Builds a vCard 2.1 from contact 1, the trading name and both addresses. It writes the
        ''' card to a fixed file under the base storage path and opens it with the shell.
        ''' </summary>
        Private Sub CreatevCard()
            Try
                Dim vcard As New EWSoftware.PDI.Objects.VCard()
                vcard.Version = SpecificationVersions.vCard21
                vcard.Name.GivenName = Client.Contact1FirstName
                vcard.Name.FamilyName = Client.Contact1LastName
                vcard.Nickname.Value = Client.Contact1DisplayName
                vcard.Title.Value = Client.Contact1Position
                vcard.Telephones.Add(PhoneTypes.Work, Client.Contact1Phone)
                vcard.Telephones.Add(PhoneTypes.Cell, Client.Contact1AltPhone)
                Dim MainAddress As New AddressProperty
                MainAddress.StreetAddress = Client.Street
                MainAddress.ExtendedAddress = Client.Street2
                MainAddress.PostalCode = Client.PostCode
                MainAddress.Locality = Client.Suburb
                MainAddress.Region = Client.State
                ' The street address carries four address-type flags combined with Or, while the
                ' postal address carries only Postal. No country is set on either address.
                MainAddress.AddressTypes = AddressTypes.International Or AddressTypes.Work Or AddressTypes.Parcel Or AddressTypes.Postal

                Dim PostalAddress As New AddressProperty
                PostalAddress.StreetAddress = Client.PostalAddress1
                PostalAddress.ExtendedAddress = Client.PostalAddress2
                PostalAddress.Locality = Client.PostalSuburb
                PostalAddress.Region = Client.PostalState
                PostalAddress.PostalCode = Client.PostalPostCode
                PostalAddress.AddressTypes = AddressTypes.Postal

                vcard.Addresses.Add(MainAddress)
                vcard.Addresses.Add(PostalAddress)
                vcard.Organization.Value = Client.TradingName
                vcard.EMailAddresses.Add(Client.Contact1Email)
                ' The file name is fixed, so each export overwrites the previous one. The folder
                ' is created on first use.
                Dim savepath As String = IO.Path.Combine(DataPathsModule.GetBaseStoragePath(), "vcard\tempvcard.vcf")
                If Not IO.Directory.Exists(IO.Path.GetDirectoryName(savepath)) Then
                    IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(savepath))
                End If
                Using streamwriter As New IO.StreamWriter(savepath)
                    vcard.WriteToStream(streamwriter)
                    streamwriter.Flush()
                    streamwriter.Close()
                End Using
                ' `Process.Start` on a .vcf path opens it with whatever application the system
                ' associates with that extension.
                Process.Start(savepath)
            Catch ex As Exception
                ' The clipboard write has its own Try, so a clipboard failure does not replace the
                ' original error, and the message box still shows.
                Try
                    Clipboard.SetText(ex.ToFullMessage)
                Catch exx As Exception

                End Try
                XtraMessageBox.Show("Could not export to vCard, (Full error message has been copied to your clipboard), Error occurred: " & ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' Flyout buttons are told apart by Tag. Tag 0 only closes the panel, and Tag 1 first
        ''' commits `editClient.Client`'s session if one is set.
        ''' </summary>
        Private Sub FlyoutPanel1_ButtonClick(sender As System.Object, e As DevExpress.Utils.FlyoutPanelButtonClickEventArgs) Handles FlyoutPanel1.ButtonClick
            Select Case e.Button.Tag
                Case 0
                Case 1
                    If editClient.Client IsNot Nothing Then
                        editClient.Client.Session.CommitChanges()
                    End If
            End Select
            ' Closing leads to `FlyoutPanel1_Hidden`. After a commit, the session there has
            ' nothing left to drop and is disposed. Without a commit, the pending edits are
            ' discarded.
            FlyoutPanel1.HidePopup()
        End Sub

        ''' <summary>
        ''' Any way of closing the panel ends the edit session, as long as a client is still
        ''' attached.
        ''' </summary>
        Private Sub FlyoutPanel1_Hidden(sender As System.Object, e As DevExpress.Utils.FlyoutPanelEventArgs) Handles FlyoutPanel1.Hidden
            If editClient.Client IsNot Nothing Then
                CancelNewClient()
            End If
        End Sub

        ''' <summary>
        ''' Only a TradingName change refreshes the title, because `GetTitle` reads no other field.
        ''' </summary>
        Private Sub Form_ItemPropertyChanged(sender As Object, e As DevExpress.Xpo.ObjectChangeEventArgs) Handles Me.ItemPropertyChanged
            If e.PropertyName IsNot Nothing Then
                If Fields.TradingName.Is(e.PropertyName) Then
                    UpdateTitle()
                End If
            End If
        End Sub
    End Class
End Namespace
