' Shows and edits one supplier on top of BaseDetailForm. The overrides name the item type, title,
' lookups and field bindings. Once a supplier is loaded, the ItemChanged handler points the
' contact, note, attachment and band grids at its collections. Open actions passed to the
' constructor can bring a given note or attachment into view. Products load only when a group
' button asks for them, and another button opens the commission importer for the supplier's ID.
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports Belnorex.Actions
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.Resources
Imports Belnorex.xUtils
Imports Belnorex.xUi
Imports Belnorex.xWinClient

Namespace xWinClient
Public Class frmSupplier
    Inherits BaseDetailForm
    Public Sub New(ID As Object, OpenActions As FormActionCollection)
        MyBase.New(ID, OpenActions)


        InitializeComponent()

        HeaderColor = Colors.Supplier.Lighter(50)

        ' The contact tab is the default, but ItemChanged switches tabs when an open action
        ' targets a note or attachment.
        tgMain.SelectedTabPage = tabContact

    End Sub

    Public Overrides Function DetailItemType() As Type
        Return GetType(Supplier)
    End Function

    ''' <summary>
    ''' Typed view of DetailItem. It is Nothing until an item is loaded, which is why ItemChanged
    ''' checks it first.
    ''' </summary>
    Private ReadOnly Property Supplier As Supplier
        Get
            Return DetailItem
        End Get
    End Property

    Protected Overrides Function GetTitle() As String
        Return Supplier.Company
    End Function

    Protected Overrides Sub SetupLookups()
        ' Status and category lookups are filled asynchronously, with every option flag off.
        MyBase.SetupLookupEditAsync(Of SupplierStatus)(luStatus, Nothing, False, False, False)
        MyBase.SetupLookupEditAsync(Of SupplierCategory)(luCategory, Nothing, False, False, False)
    End Sub

    Protected Overrides Sub BindControls()
        With Supplier.Fields
            'Record Info
            txtTradingName.Bind(DetailItem, .Company)
            ' All three address controls take the same Comment field that txtComment also binds,
            ' so they read and write a single shared value.
            adrMain.BindObject(Supplier, .AddressLine1, .AddressLine2, .Suburb, .State, .PostCode, .Comment)
            BelnorexAddress1.BindObject(Supplier, .PostalAddressLine1, .PostalAddressLine2, .PostalSuburb, .PostalState, .PostalPostCode, .Comment)
            BelnorexAddress2.BindObject(Supplier, .WarehouseAddressLine1, .WarehouseAddressLine2, .WarehouseSuburb, .WarehouseState, .WarehousePostCode, .Comment)

            txtComment.Bind(DetailItem, .Comment)
            luCategory.Bind(DetailItem, .Category)
            luStatus.Bind(DetailItem, .Status)

            txtAlert.Bind(DetailItem, .PartAlertNote)
            txtWebsite.Bind(DetailItem, .Website)
            txtWebsitePassword.Bind(DetailItem, .WebsitePassword)
            txtWebsiteUsername.Bind(DetailItem, .WebsiteUsername)
            txtDefaultMultiplier.Bind(DetailItem, .DefaultVendorCommissionMultiplier)


            ' Only column-to-field mappings are set here. The product grid gets its rows later,
            ' from the load button.
            With VendorServiceProduct.Fields

                colLookupCode.Bind(.LookupCode)
                colCommissionCode.Bind(.CommissionCode)
                colCommissionRateGroup.Bind(.CommissionRateGroup)
                colGroup.Bind(.Group)
                colData1.Bind(.Data1)
                colData2.Bind(.Data2)
                colData3.Bind(.Data3)
                colData4.Bind(.Data4)
                colData5.Bind(.Data5)

                colDescription.Bind(.Description)
                colIsObsolete.Bind(.IsObsolete)
                colProductCode.Bind(.ProductCode)
                colTerm.Bind(.Term)
                colBaseSaleCommission.Bind(.TotalBaseSaleCommission)
                colBaseVendorCommission.Bind(.TotalBaseVendorCommission)

            End With

            With SupplierBand.Fields
                colTitle.Bind(.Title)
                colEffectiveFrom.Bind(.EffectiveFrom)
                colEffectiveTill.Bind(.EffectiveTill)

                With SupplierBandRate.Fields
                    colRateCommissionRateGroup.Bind(.CommissionRateGroup)
                    colRateData1.Bind(.Data1)
                    colRateData2.Bind(.Data2)
                    colRateData3.Bind(.Data3)
                    colRateData4.Bind(.Data4)
                    colRateData5.Bind(.Data5)
                    colRateGroup.Bind(.Group)
                    colRateMultiplier.Bind(.Multiplier)

                End With

                ' Empty bands can still be expanded, so a first rate can be entered through the
                ' new-item row that gvRate shows at the bottom.
                gvBand.OptionsDetail.AllowExpandEmptyDetails = True
                gvRate.OptionsView.NewItemRowPosition = NewItemRowPosition.Bottom

            End With

            ' Detail tabs are hidden, so band rows show their rates directly below them.
            gvBand.OptionsDetail.ShowDetailTabs = False

        End With
    End Sub

    Private Sub frmSupplier_ItemChanged() Handles Me.ItemChanged
        ' Nothing is wired until a supplier exists, since every later line reads its collections.
        If Supplier Is Nothing Then Exit Sub


        BelnorexGridAttachment1.DetailItem = Supplier


        'Lists
        gridContact.Collection = Supplier.Contacts

        BelnorexGridNote1.Collection = Supplier.Notes


        gcBand.DataSource = Supplier.Bands

        ' The note and attachment checks read the same action, and its ItemType lets at most one
        ' of them run. Data must be numeric, and the tab switched to is the parent group of the
        ' layout item holding that grid.
        If OpenActions.Exists(Of ActionView) Then
            With OpenActions.Get(Of ActionView)
                If .ItemType = ActionView.ItemTypeEnum.Note AndAlso (.Data IsNot Nothing AndAlso IsNumeric(.Data)) Then
                    BelnorexGridNote1.MakeNoteVisible(.Data)
                    tgMain.SelectedTabPage = LayoutControl1.GetItemByControl(BelnorexGridNote1).Parent
                End If
            End With


        End If

        If OpenActions.Exists(Of ActionView) Then
            With OpenActions.Get(Of ActionView)
                If .ItemType = ActionView.ItemTypeEnum.Attachment AndAlso (.Data IsNot Nothing AndAlso IsNumeric(.Data)) Then
                    BelnorexGridAttachment1.MakeAttachmentVisible(.Data)
                    tgMain.SelectedTabPage = LayoutControl1.GetItemByControl(BelnorexGridAttachment1).Parent
                End If
            End With


        End If

    End Sub


    Private Async Sub LayoutControlGroup11_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles LayoutControlGroup11.CustomButtonClick
        ' Buttons are chosen by Tag: 0 loads products, 1 opens the importer, an untagged button is
        ' ignored and any other tag does nothing.
        If e.Button.Properties.Tag Is Nothing Then Exit Sub

        Select Case CInt(e.Button.Properties.Tag)
            Case 0
                gcProduct.ShowBusyOverlay(True)
                Try
                    ' Commissions are prefetched off the UI thread, and the grid is bound after
                    ' the await. A failure shows its message, and Finally always removes the busy
                    ' overlay. Each click fetches again.
                    Await Task.Run(Sub()
                                       Supplier.Products.PreFetch(VendorServiceProduct.Fields.Commissions.PropertyName)
                                   End Sub)

                    gcProduct.DataSource = Supplier.Products
                Catch ex As Exception
                    XtraMessageBox.Show(Me, ex.Message)
                Finally
                    gcProduct.HideBusyOverlay()
                End Try

            Case 1
                ' The importer is modal and disposed on close, and the product grid is not rebound
                ' here.
                Using frm As New frmCommissionImporter(Supplier.ID)
                    frm.ShowDialog()
                End Using
        End Select
    End Sub


End Class
End Namespace
