Namespace xWinClient
Partial Class frmDealer
    Inherits Belnorex.xUi.BaseDetailForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDealer))
        Me.LayoutControlItem33.Text = "Position"
        Me.LayoutControlItem33.TextSize = New System.Drawing.Size(77, 13)
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.TabbedControlGroup1, Me.LayoutControlGroup8, Me.SplitterItem1, Me.LayoutControlGroup14, Me.TabbedControlGroup2})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1268, 708)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'TabbedControlGroup1
        '
        Me.TabbedControlGroup1.CustomizationFormText = "TabbedControlGroup1"
        Me.TabbedControlGroup1.Location = New System.Drawing.Point(0, 170)
        Me.TabbedControlGroup1.Name = "TabbedControlGroup1"
        Me.TabbedControlGroup1.SelectedTabPage = Me.LayoutControlGroup7
        Me.TabbedControlGroup1.Size = New System.Drawing.Size(1248, 518)
        Me.TabbedControlGroup1.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup7, Me.LayoutControlGroup6, Me.tabAgreements, Me.tabGeneral, Me.tabNotes, Me.tabVendors, Me.tabAssociates, Me.tabAttachment, Me.LayoutControlGroup9, Me.LayoutControlGroup15})
        Me.TabbedControlGroup1.Text = "Link Users"
        '
        'LayoutControlGroup7
        '
        Me.LayoutControlGroup7.CustomizationFormText = "Contact Details"
        Me.LayoutControlGroup7.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup12, Me.tabContacts, Me.LayoutControlGroup16, Me.LayoutControlItem14, Me.LayoutControlItem15, Me.LayoutControlItem16})
        Me.LayoutControlGroup7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup7.Name = "LayoutControlGroup7"
        Me.LayoutControlGroup7.Size = New System.Drawing.Size(1224, 471)
        Me.LayoutControlGroup7.Text = "Contact Details"
        '
        'LayoutControlGroup12
        '
        Me.LayoutControlGroup12.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem51, Me.LayoutControlItem52})
        Me.LayoutControlGroup12.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlGroup12.Name = "LayoutControlGroup12"
        Me.LayoutControlGroup12.Size = New System.Drawing.Size(1005, 127)
        Me.LayoutControlGroup12.Text = "Addresses"
        '
        'LayoutControlItem51
        '
        Me.LayoutControlItem51.Control = Me.adrAddress
        Me.LayoutControlItem51.CustomizationFormText = "LayoutControlItem51"
        Me.LayoutControlItem51.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem51.Name = "LayoutControlItem51"
        Me.LayoutControlItem51.Size = New System.Drawing.Size(490, 82)
        Me.LayoutControlItem51.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem51.TextVisible = False
        '
        'LayoutControlItem52
        '
        Me.LayoutControlItem52.Control = Me.adrPostal
        Me.LayoutControlItem52.CustomizationFormText = "LayoutControlItem52"
        Me.LayoutControlItem52.Location = New System.Drawing.Point(490, 0)
        Me.LayoutControlItem52.Name = "LayoutControlItem52"
        Me.LayoutControlItem52.Size = New System.Drawing.Size(491, 82)
        Me.LayoutControlItem52.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem52.TextVisible = False
        '
        'tabContacts
        '
        Me.tabContacts.CustomizationFormText = "LayoutControlGroup10"
        Me.tabContacts.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.UserGridItem, Me.LayoutControlItem44, Me.EmptySpaceItem1, Me.LayoutControlItem43})
        Me.tabContacts.Location = New System.Drawing.Point(0, 199)
        Me.tabContacts.Name = "tabContacts"
        Me.tabContacts.Size = New System.Drawing.Size(1224, 272)
        Me.tabContacts.Text = "Contacts / Users"
        '
        'UserGridItem
        '
        Me.UserGridItem.Control = Me.UserGrid
        Me.UserGridItem.CustomizationFormText = "UserGridItem"
        Me.UserGridItem.Location = New System.Drawing.Point(0, 26)
        Me.UserGridItem.Name = "UserGridItem"
        Me.UserGridItem.Size = New System.Drawing.Size(1200, 201)
        Me.UserGridItem.TextSize = New System.Drawing.Size(0, 0)
        Me.UserGridItem.TextVisible = False
        '
        'LayoutControlItem44
        '
        Me.LayoutControlItem44.Control = Me.btnUserRefresh
        Me.LayoutControlItem44.CustomizationFormText = "LayoutControlItem44"
        Me.LayoutControlItem44.Location = New System.Drawing.Point(1132, 0)
        Me.LayoutControlItem44.Name = "LayoutControlItem44"
        Me.LayoutControlItem44.Size = New System.Drawing.Size(68, 26)
        Me.LayoutControlItem44.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem44.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(118, 0)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(1014, 26)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem43
        '
        Me.LayoutControlItem43.Control = Me.btnAddUser
        Me.LayoutControlItem43.CustomizationFormText = "LayoutControlItem43"
        Me.LayoutControlItem43.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem43.Name = "LayoutControlItem43"
        Me.LayoutControlItem43.Size = New System.Drawing.Size(118, 26)
        Me.LayoutControlItem43.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem43.TextVisible = False
        '
        'LayoutControlGroup16
        '
        Me.LayoutControlGroup16.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4})
        Me.LayoutControlGroup16.Location = New System.Drawing.Point(1005, 0)
        Me.LayoutControlGroup16.Name = "LayoutControlGroup16"
        Me.LayoutControlGroup16.Size = New System.Drawing.Size(219, 199)
        Me.LayoutControlGroup16.Text = "Logo"
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.picLogo
        Me.LayoutControlItem4.CustomizationFormText = "Logo"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(195, 154)
        Me.LayoutControlItem4.Text = "right click box for menu"
        Me.LayoutControlItem4.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem4.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextToControlDistance = 0
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.OfficePhoneEdit
        Me.LayoutControlItem14.CustomizationFormText = "Office Phone"
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(1005, 24)
        Me.LayoutControlItem14.Text = "Office Phone"
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.OfficeFaxEdit
        Me.LayoutControlItem15.CustomizationFormText = "Office Fax"
        Me.LayoutControlItem15.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(1005, 24)
        Me.LayoutControlItem15.Text = "Office Fax"
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.OfficeEmailEdit
        Me.LayoutControlItem16.CustomizationFormText = "Office Email"
        Me.LayoutControlItem16.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem16.Name = "LayoutControlItem16"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(1005, 24)
        Me.LayoutControlItem16.Text = "Office Email"
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlGroup6
        '
        Me.LayoutControlGroup6.CustomizationFormText = "Banking Details"
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup10, Me.LayoutControlGroup11, Me.LayoutControlGroup13, Me.LayoutControlItem31, Me.lciPaymentStatus})
        Me.LayoutControlGroup6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup6.Name = "LayoutControlGroup6"
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(1224, 471)
        Me.LayoutControlGroup6.Text = "Purchasing Details"
        '
        'LayoutControlGroup10
        '
        Me.LayoutControlGroup10.CustomizationFormText = "Banking Details"
        Me.LayoutControlGroup10.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem11, Me.LayoutControlItem39, Me.LayoutControlItem41, Me.LayoutControlItem42})
        Me.LayoutControlGroup10.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlGroup10.Name = "LayoutControlGroup10"
        Me.LayoutControlGroup10.OptionsToolTip.ToolTip = "Type in the banking details for the partner. This will show on the invoices and p" &
    "urchases orders."
        Me.LayoutControlGroup10.OptionsToolTip.ToolTipTitle = "Banking Details"
        Me.LayoutControlGroup10.Size = New System.Drawing.Size(1224, 117)
        Me.LayoutControlGroup10.Text = "Banking Details"
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.txtBankName
        Me.LayoutControlItem11.CustomizationFormText = "Bank Name:"
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(1200, 24)
        Me.LayoutControlItem11.Text = "Bank Name:"
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlItem39
        '
        Me.LayoutControlItem39.Control = Me.txtBankAccountName
        Me.LayoutControlItem39.CustomizationFormText = "Bank Account Name:"
        Me.LayoutControlItem39.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem39.Name = "LayoutControlItem39"
        Me.LayoutControlItem39.Size = New System.Drawing.Size(1200, 24)
        Me.LayoutControlItem39.Text = "Bank Account Name:"
        Me.LayoutControlItem39.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlItem41
        '
        Me.LayoutControlItem41.Control = Me.txtBankBSB
        Me.LayoutControlItem41.CustomizationFormText = "Bank BSB:"
        Me.LayoutControlItem41.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem41.Name = "LayoutControlItem41"
        Me.LayoutControlItem41.Size = New System.Drawing.Size(452, 24)
        Me.LayoutControlItem41.Text = "Bank BSB:"
        Me.LayoutControlItem41.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlItem42
        '
        Me.LayoutControlItem42.Control = Me.txtBankAccountNumber
        Me.LayoutControlItem42.CustomizationFormText = "Bank Acc #:"
        Me.LayoutControlItem42.Location = New System.Drawing.Point(452, 48)
        Me.LayoutControlItem42.Name = "LayoutControlItem42"
        Me.LayoutControlItem42.Size = New System.Drawing.Size(748, 24)
        Me.LayoutControlItem42.Text = "Bank Acc #:"
        Me.LayoutControlItem42.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlGroup11
        '
        Me.LayoutControlGroup11.CustomizationFormText = "Purchasing Officer"
        Me.LayoutControlGroup11.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem56, Me.LayoutControlItem47, Me.LayoutControlItem48, Me.LayoutControlItem49, Me.LayoutControlItem50})
        Me.LayoutControlGroup11.Location = New System.Drawing.Point(0, 306)
        Me.LayoutControlGroup11.Name = "LayoutControlGroup11"
        Me.LayoutControlGroup11.Size = New System.Drawing.Size(1224, 165)
        Me.LayoutControlGroup11.Text = "Purchasing Officer"
        '
        'LayoutControlItem56
        '
        Me.LayoutControlItem56.Control = Me.PurchasingContactTextEdit
        Me.LayoutControlItem56.CustomizationFormText = "Purchasing Contact:"
        Me.LayoutControlItem56.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem56.Name = "LayoutControlItem56"
        Me.LayoutControlItem56.Size = New System.Drawing.Size(1200, 24)
        Me.LayoutControlItem56.Text = "Purchasing Contact:"
        Me.LayoutControlItem56.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlItem47
        '
        Me.LayoutControlItem47.Control = Me.PurchasingPositionTextEdit
        Me.LayoutControlItem47.CustomizationFormText = "Purchasing Position:"
        Me.LayoutControlItem47.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem47.Name = "LayoutControlItem47"
        Me.LayoutControlItem47.Size = New System.Drawing.Size(1200, 24)
        Me.LayoutControlItem47.Text = "Purchasing Position:"
        Me.LayoutControlItem47.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlItem48
        '
        Me.LayoutControlItem48.Control = Me.PurchasingPhoneTextEdit
        Me.LayoutControlItem48.CustomizationFormText = "Purchasing Phone:"
        Me.LayoutControlItem48.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem48.Name = "LayoutControlItem48"
        Me.LayoutControlItem48.Size = New System.Drawing.Size(1200, 24)
        Me.LayoutControlItem48.Text = "Purchasing Phone:"
        Me.LayoutControlItem48.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlItem49
        '
        Me.LayoutControlItem49.Control = Me.PurchasingFaxTextEdit
        Me.LayoutControlItem49.CustomizationFormText = "Purchasing Fax:"
        Me.LayoutControlItem49.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem49.Name = "LayoutControlItem49"
        Me.LayoutControlItem49.Size = New System.Drawing.Size(1200, 24)
        Me.LayoutControlItem49.Text = "Purchasing Fax:"
        Me.LayoutControlItem49.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlItem50
        '
        Me.LayoutControlItem50.Control = Me.PurchasingEmailTextEdit
        Me.LayoutControlItem50.CustomizationFormText = "Purchasing Email:"
        Me.LayoutControlItem50.Location = New System.Drawing.Point(0, 96)
        Me.LayoutControlItem50.Name = "LayoutControlItem50"
        Me.LayoutControlItem50.Size = New System.Drawing.Size(1200, 24)
        Me.LayoutControlItem50.Text = "Purchasing Email:"
        Me.LayoutControlItem50.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlGroup13
        '
        Me.LayoutControlGroup13.CustomizationFormText = "Stores Person"
        Me.LayoutControlGroup13.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem55, Me.LayoutControlItem57, Me.LayoutControlItem58, Me.LayoutControlItem59, Me.LayoutControlItem60})
        Me.LayoutControlGroup13.Location = New System.Drawing.Point(0, 141)
        Me.LayoutControlGroup13.Name = "LayoutControlGroup13"
        Me.LayoutControlGroup13.Size = New System.Drawing.Size(1224, 165)
        Me.LayoutControlGroup13.Text = "Stores Person"
        '
        'LayoutControlItem55
        '
        Me.LayoutControlItem55.Control = Me.StoreContactTextEdit
        Me.LayoutControlItem55.CustomizationFormText = "Store Contact:"
        Me.LayoutControlItem55.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem55.Name = "LayoutControlItem55"
        Me.LayoutControlItem55.Size = New System.Drawing.Size(1200, 24)
        Me.LayoutControlItem55.Text = "Store Contact:"
        Me.LayoutControlItem55.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlItem57
        '
        Me.LayoutControlItem57.Control = Me.StorePositionTextEdit
        Me.LayoutControlItem57.CustomizationFormText = "Store Position:"
        Me.LayoutControlItem57.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem57.Name = "LayoutControlItem57"
        Me.LayoutControlItem57.Size = New System.Drawing.Size(1200, 24)
        Me.LayoutControlItem57.Text = "Store Position:"
        Me.LayoutControlItem57.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlItem58
        '
        Me.LayoutControlItem58.Control = Me.StorePhoneTextEdit
        Me.LayoutControlItem58.CustomizationFormText = "Store Phone:"
        Me.LayoutControlItem58.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem58.Name = "LayoutControlItem58"
        Me.LayoutControlItem58.Size = New System.Drawing.Size(1200, 24)
        Me.LayoutControlItem58.Text = "Store Phone:"
        Me.LayoutControlItem58.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlItem59
        '
        Me.LayoutControlItem59.Control = Me.StoreFaxTextEdit
        Me.LayoutControlItem59.CustomizationFormText = "Store Fax:"
        Me.LayoutControlItem59.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem59.Name = "LayoutControlItem59"
        Me.LayoutControlItem59.Size = New System.Drawing.Size(1200, 24)
        Me.LayoutControlItem59.Text = "Store Fax:"
        Me.LayoutControlItem59.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlItem60
        '
        Me.LayoutControlItem60.Control = Me.StoreEmailTextEdit
        Me.LayoutControlItem60.CustomizationFormText = "Store Email:"
        Me.LayoutControlItem60.Location = New System.Drawing.Point(0, 96)
        Me.LayoutControlItem60.Name = "LayoutControlItem60"
        Me.LayoutControlItem60.Size = New System.Drawing.Size(1200, 24)
        Me.LayoutControlItem60.Text = "Store Email:"
        Me.LayoutControlItem60.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlItem31
        '
        Me.LayoutControlItem31.Control = Me.txtAccountingName
        Me.LayoutControlItem31.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem31.Name = "LayoutControlItem31"
        Me.LayoutControlItem31.Size = New System.Drawing.Size(561, 24)
        Me.LayoutControlItem31.Text = "Accounting Name:"
        Me.LayoutControlItem31.TextSize = New System.Drawing.Size(130, 13)
        '
        'lciPaymentStatus
        '
        Me.lciPaymentStatus.Control = Me.luPaymentStatus
        Me.lciPaymentStatus.Location = New System.Drawing.Point(561, 0)
        Me.lciPaymentStatus.Name = "lciPaymentStatus"
        Me.lciPaymentStatus.Size = New System.Drawing.Size(663, 24)
        Me.lciPaymentStatus.Text = "Payment Status"
        Me.lciPaymentStatus.TextSize = New System.Drawing.Size(130, 13)
        '
        'tabAgreements
        '
        Me.tabAgreements.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lgTelstraTDA, Me.lgTelstraTPSA, Me.LayoutControlGroup19, Me.SplitterItem2, Me.EmptySpaceItem4, Me.lgTelstraTNDA, Me.lgTelstraTPSNA, Me.EmptySpaceItem3, Me.EmptySpaceItem6, Me.SplitterItem3, Me.lgSupplier, Me.lgReferralPartner})
        Me.tabAgreements.Location = New System.Drawing.Point(0, 0)
        Me.tabAgreements.Name = "tabAgreements"
        Me.tabAgreements.Size = New System.Drawing.Size(1224, 471)
        Me.tabAgreements.Text = "Agreements"
        '
        'lgTelstraTDA
        '
        Me.lgTelstraTDA.CaptionImageOptions.SvgImage = CType(resources.GetObject("lgTelstraTDA.CaptionImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.lgTelstraTDA.CaptionImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.lgTelstraTDA.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciTelstraTDAStatus, Me.lciTelstraTDAExpiry})
        Me.lgTelstraTDA.Location = New System.Drawing.Point(353, 0)
        Me.lgTelstraTDA.Name = "lgTelstraTDA"
        Me.lgTelstraTDA.Size = New System.Drawing.Size(409, 93)
        Me.lgTelstraTDA.Text = "Telstra TDA"
        '
        'lciTelstraTDAStatus
        '
        Me.lciTelstraTDAStatus.Control = Me.luTelstraTDAStatus
        Me.lciTelstraTDAStatus.Location = New System.Drawing.Point(0, 0)
        Me.lciTelstraTDAStatus.Name = "lciTelstraTDAStatus"
        Me.lciTelstraTDAStatus.Size = New System.Drawing.Size(385, 24)
        Me.lciTelstraTDAStatus.Text = "Status"
        Me.lciTelstraTDAStatus.TextSize = New System.Drawing.Size(130, 13)
        '
        'lciTelstraTDAExpiry
        '
        Me.lciTelstraTDAExpiry.Control = Me.dteTelstraTDAExpiry
        Me.lciTelstraTDAExpiry.Location = New System.Drawing.Point(0, 24)
        Me.lciTelstraTDAExpiry.Name = "lciTelstraTDAExpiry"
        Me.lciTelstraTDAExpiry.Size = New System.Drawing.Size(385, 24)
        Me.lciTelstraTDAExpiry.Text = "Expiry"
        Me.lciTelstraTDAExpiry.TextSize = New System.Drawing.Size(130, 13)
        '
        'lgTelstraTPSA
        '
        Me.lgTelstraTPSA.CaptionImageOptions.SvgImage = CType(resources.GetObject("lgTelstraTPSA.CaptionImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.lgTelstraTPSA.CaptionImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.lgTelstraTPSA.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciTelstraTPSAStatus, Me.lciTelstraTPSAExpiry})
        Me.lgTelstraTPSA.Location = New System.Drawing.Point(353, 93)
        Me.lgTelstraTPSA.Name = "lgTelstraTPSA"
        Me.lgTelstraTPSA.Size = New System.Drawing.Size(409, 93)
        Me.lgTelstraTPSA.Text = "Telstra TPSA"
        '
        'lciTelstraTPSAStatus
        '
        Me.lciTelstraTPSAStatus.Control = Me.luTelstraTPSAStatus
        Me.lciTelstraTPSAStatus.Location = New System.Drawing.Point(0, 0)
        Me.lciTelstraTPSAStatus.Name = "lciTelstraTPSAStatus"
        Me.lciTelstraTPSAStatus.Size = New System.Drawing.Size(385, 24)
        Me.lciTelstraTPSAStatus.Text = "Status"
        Me.lciTelstraTPSAStatus.TextSize = New System.Drawing.Size(130, 13)
        '
        'lciTelstraTPSAExpiry
        '
        Me.lciTelstraTPSAExpiry.Control = Me.dteTelstraTPSAExpiry
        Me.lciTelstraTPSAExpiry.Location = New System.Drawing.Point(0, 24)
        Me.lciTelstraTPSAExpiry.Name = "lciTelstraTPSAExpiry"
        Me.lciTelstraTPSAExpiry.Size = New System.Drawing.Size(385, 24)
        Me.lciTelstraTPSAExpiry.Text = "Expiry"
        Me.lciTelstraTPSAExpiry.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlGroup19
        '
        Me.LayoutControlGroup19.CaptionImageOptions.SvgImage = CType(resources.GetObject("LayoutControlGroup19.CaptionImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlGroup19.CaptionImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.LayoutControlGroup19.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciP2PTerms, Me.LayoutControlItem61, Me.lciP2PSignedBy, Me.lciP2PExperience, Me.lciP2PStatus, Me.lciP2PStatusComment})
        Me.LayoutControlGroup19.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup19.Name = "LayoutControlGroup19"
        Me.LayoutControlGroup19.Size = New System.Drawing.Size(343, 189)
        Me.LayoutControlGroup19.Text = "P2P"
        '
        'lciP2PTerms
        '
        Me.lciP2PTerms.Control = Me.txtP2PTerms
        Me.lciP2PTerms.Location = New System.Drawing.Point(0, 120)
        Me.lciP2PTerms.Name = "lciP2PTerms"
        Me.lciP2PTerms.Size = New System.Drawing.Size(319, 24)
        Me.lciP2PTerms.Text = "Terms Signed"
        Me.lciP2PTerms.TextSize = New System.Drawing.Size(130, 13)
        '
        'LayoutControlItem61
        '
        Me.LayoutControlItem61.Control = Me.txtP2PSignedOn
        Me.LayoutControlItem61.Location = New System.Drawing.Point(0, 96)
        Me.LayoutControlItem61.Name = "LayoutControlItem61"
        Me.LayoutControlItem61.Size = New System.Drawing.Size(319, 24)
        Me.LayoutControlItem61.Text = "Signed On"
        Me.LayoutControlItem61.TextSize = New System.Drawing.Size(130, 13)
        '
        'lciP2PSignedBy
        '
        Me.lciP2PSignedBy.Control = Me.txtP2PSignedBy
        Me.lciP2PSignedBy.Location = New System.Drawing.Point(0, 72)
        Me.lciP2PSignedBy.Name = "lciP2PSignedBy"
        Me.lciP2PSignedBy.Size = New System.Drawing.Size(319, 24)
        Me.lciP2PSignedBy.Text = "Signed By"
        Me.lciP2PSignedBy.TextSize = New System.Drawing.Size(130, 13)
        '
        'lciP2PExperience
        '
        Me.lciP2PExperience.Control = Me.luP2PExperience
        Me.lciP2PExperience.Location = New System.Drawing.Point(0, 48)
        Me.lciP2PExperience.Name = "lciP2PExperience"
        Me.lciP2PExperience.Size = New System.Drawing.Size(319, 24)
        Me.lciP2PExperience.Text = "Experience"
        Me.lciP2PExperience.TextSize = New System.Drawing.Size(130, 13)
        '
        'lciP2PStatus
        '
        Me.lciP2PStatus.Control = Me.luP2PStatus
        Me.lciP2PStatus.Location = New System.Drawing.Point(0, 0)
        Me.lciP2PStatus.Name = "lciP2PStatus"
        Me.lciP2PStatus.Size = New System.Drawing.Size(319, 24)
        Me.lciP2PStatus.Text = "Status"
        Me.lciP2PStatus.TextSize = New System.Drawing.Size(130, 13)
        '
        'lciP2PStatusComment
        '
        Me.lciP2PStatusComment.Control = Me.txtP2PStatusComment
        Me.lciP2PStatusComment.Location = New System.Drawing.Point(0, 24)
        Me.lciP2PStatusComment.Name = "lciP2PStatusComment"
        Me.lciP2PStatusComment.Size = New System.Drawing.Size(319, 24)
        Me.lciP2PStatusComment.Text = "Status Comment"
        Me.lciP2PStatusComment.TextSize = New System.Drawing.Size(130, 13)
        '
        'SplitterItem2
        '
        Me.SplitterItem2.AllowHotTrack = True
        Me.SplitterItem2.Location = New System.Drawing.Point(343, 0)
        Me.SplitterItem2.Name = "SplitterItem2"
        Me.SplitterItem2.Size = New System.Drawing.Size(10, 471)
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.AllowHotTrack = False
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(0, 327)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(343, 144)
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        '
        'lgTelstraTNDA
        '
        Me.lgTelstraTNDA.CaptionImageOptions.SvgImage = CType(resources.GetObject("lgTelstraTNDA.CaptionImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.lgTelstraTNDA.CaptionImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.lgTelstraTNDA.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciTelstraTNDAStatus, Me.lciTelstraTNDAExpiry})
        Me.lgTelstraTNDA.Location = New System.Drawing.Point(353, 186)
        Me.lgTelstraTNDA.Name = "lgTelstraTNDA"
        Me.lgTelstraTNDA.Size = New System.Drawing.Size(409, 93)
        Me.lgTelstraTNDA.Text = "Telstra TNDA"
        Me.lgTelstraTNDA.TextLocation = DevExpress.Utils.Locations.[Default]
        '
        'lciTelstraTNDAStatus
        '
        Me.lciTelstraTNDAStatus.Control = Me.luTelstraTNDAStatus
        Me.lciTelstraTNDAStatus.Location = New System.Drawing.Point(0, 0)
        Me.lciTelstraTNDAStatus.Name = "lciTelstraTNDAStatus"
        Me.lciTelstraTNDAStatus.Size = New System.Drawing.Size(385, 24)
        Me.lciTelstraTNDAStatus.Text = "Status"
        Me.lciTelstraTNDAStatus.TextSize = New System.Drawing.Size(130, 13)
        '
        'lciTelstraTNDAExpiry
        '
        Me.lciTelstraTNDAExpiry.Control = Me.dteTelstraTNDAExpiry
        Me.lciTelstraTNDAExpiry.Location = New System.Drawing.Point(0, 24)
        Me.lciTelstraTNDAExpiry.Name = "lciTelstraTNDAExpiry"
        Me.lciTelstraTNDAExpiry.Size = New System.Drawing.Size(385, 24)
        Me.lciTelstraTNDAExpiry.Text = "Expiry"
        Me.lciTelstraTNDAExpiry.TextSize = New System.Drawing.Size(130, 13)
        '
        'lgTelstraTPSNA
        '
        Me.lgTelstraTPSNA.CaptionImageOptions.SvgImage = CType(resources.GetObject("lgTelstraTPSNA.CaptionImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.lgTelstraTPSNA.CaptionImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.lgTelstraTPSNA.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciTelstraTPSNAExpiry, Me.lciTelstraTPSNAStatus})
        Me.lgTelstraTPSNA.Location = New System.Drawing.Point(353, 279)
        Me.lgTelstraTPSNA.Name = "lgTelstraTPSNA"
        Me.lgTelstraTPSNA.Size = New System.Drawing.Size(409, 93)
        Me.lgTelstraTPSNA.Text = "Telstra TPSNA"
        '
        'lciTelstraTPSNAExpiry
        '
        Me.lciTelstraTPSNAExpiry.Control = Me.dteTelstraTPSNAExpiry
        Me.lciTelstraTPSNAExpiry.Location = New System.Drawing.Point(0, 24)
        Me.lciTelstraTPSNAExpiry.Name = "lciTelstraTPSNAExpiry"
        Me.lciTelstraTPSNAExpiry.Size = New System.Drawing.Size(385, 24)
        Me.lciTelstraTPSNAExpiry.Text = "Expiry"
        Me.lciTelstraTPSNAExpiry.TextSize = New System.Drawing.Size(130, 13)
        '
        'lciTelstraTPSNAStatus
        '
        Me.lciTelstraTPSNAStatus.Control = Me.luTelstraTPSNAStatus
        Me.lciTelstraTPSNAStatus.Location = New System.Drawing.Point(0, 0)
        Me.lciTelstraTPSNAStatus.Name = "lciTelstraTPSNAStatus"
        Me.lciTelstraTPSNAStatus.Size = New System.Drawing.Size(385, 24)
        Me.lciTelstraTPSNAStatus.Text = "Status"
        Me.lciTelstraTPSNAStatus.TextSize = New System.Drawing.Size(130, 13)
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(353, 372)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(409, 99)
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem6
        '
        Me.EmptySpaceItem6.AllowHotTrack = False
        Me.EmptySpaceItem6.Location = New System.Drawing.Point(772, 0)
        Me.EmptySpaceItem6.Name = "EmptySpaceItem6"
        Me.EmptySpaceItem6.Size = New System.Drawing.Size(452, 471)
        Me.EmptySpaceItem6.TextSize = New System.Drawing.Size(0, 0)
        '
        'SplitterItem3
        '
        Me.SplitterItem3.AllowHotTrack = True
        Me.SplitterItem3.Location = New System.Drawing.Point(762, 0)
        Me.SplitterItem3.Name = "SplitterItem3"
        Me.SplitterItem3.Size = New System.Drawing.Size(10, 471)
        '
        'lgSupplier
        '
        Me.lgSupplier.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciSupplierStatus})
        Me.lgSupplier.Location = New System.Drawing.Point(0, 258)
        Me.lgSupplier.Name = "lgSupplier"
        Me.lgSupplier.Size = New System.Drawing.Size(343, 69)
        Me.lgSupplier.Text = "Supplier/Vendor"
        '
        'lciSupplierStatus
        '
        Me.lciSupplierStatus.Control = Me.luSupplierStatus
        Me.lciSupplierStatus.Location = New System.Drawing.Point(0, 0)
        Me.lciSupplierStatus.Name = "lciSupplierStatus"
        Me.lciSupplierStatus.Size = New System.Drawing.Size(319, 24)
        Me.lciSupplierStatus.Text = "Status"
        Me.lciSupplierStatus.TextSize = New System.Drawing.Size(130, 13)
        '
        'lgReferralPartner
        '
        Me.lgReferralPartner.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciReferralPartnerStatus})
        Me.lgReferralPartner.Location = New System.Drawing.Point(0, 189)
        Me.lgReferralPartner.Name = "lgReferralPartner"
        Me.lgReferralPartner.Size = New System.Drawing.Size(343, 69)
        Me.lgReferralPartner.Text = "Referral Partner"
        '
        'lciReferralPartnerStatus
        '
        Me.lciReferralPartnerStatus.Control = Me.luReferralPartnerStatus
        Me.lciReferralPartnerStatus.Location = New System.Drawing.Point(0, 0)
        Me.lciReferralPartnerStatus.Name = "lciReferralPartnerStatus"
        Me.lciReferralPartnerStatus.Size = New System.Drawing.Size(319, 24)
        Me.lciReferralPartnerStatus.Text = "Status"
        Me.lciReferralPartnerStatus.TextSize = New System.Drawing.Size(130, 13)
        '
        'tabGeneral
        '
        Me.tabGeneral.CustomizationFormText = "General Information"
        Me.tabGeneral.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem32})
        Me.tabGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tabGeneral.Name = "tabGeneral"
        Me.tabGeneral.Size = New System.Drawing.Size(1224, 471)
        Me.tabGeneral.Text = "General Information"
        '
        'LayoutControlItem32
        '
        Me.LayoutControlItem32.Control = Me.CommentsEdit
        Me.LayoutControlItem32.CustomizationFormText = "LayoutControlItem32"
        Me.LayoutControlItem32.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem32.Name = "LayoutControlItem32"
        Me.LayoutControlItem32.Size = New System.Drawing.Size(1224, 471)
        Me.LayoutControlItem32.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem32.TextVisible = False
        '
        'tabNotes
        '
        Me.tabNotes.CustomizationFormText = "Notes"
        Me.tabNotes.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.NotesGridItem})
        Me.tabNotes.Location = New System.Drawing.Point(0, 0)
        Me.tabNotes.Name = "tabNotes"
        Me.tabNotes.Size = New System.Drawing.Size(1224, 471)
        Me.tabNotes.Text = "Notes"
        '
        'NotesGridItem
        '
        Me.NotesGridItem.Control = Me.GridNotes1
        Me.NotesGridItem.CustomizationFormText = "LayoutControlItem30"
        Me.NotesGridItem.Location = New System.Drawing.Point(0, 0)
        Me.NotesGridItem.Name = "NotesGridItem"
        Me.NotesGridItem.Size = New System.Drawing.Size(1224, 471)
        Me.NotesGridItem.TextSize = New System.Drawing.Size(0, 0)
        Me.NotesGridItem.TextVisible = False
        '
        'tabVendors
        '
        Me.tabVendors.CustomizationFormText = "Vendors"
        Me.tabVendors.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.VendorGridItem, Me.LayoutControlItem27, Me.LayoutControlItem36, Me.EmptySpaceItem5})
        Me.tabVendors.Location = New System.Drawing.Point(0, 0)
        Me.tabVendors.Name = "tabVendors"
        Me.tabVendors.Size = New System.Drawing.Size(1224, 471)
        Me.tabVendors.Text = "Services/Skills Offered"
        '
        'VendorGridItem
        '
        Me.VendorGridItem.Control = Me.PanelControl1
        Me.VendorGridItem.CustomizationFormText = "LayoutControlItem31"
        Me.VendorGridItem.Location = New System.Drawing.Point(0, 26)
        Me.VendorGridItem.Name = "VendorGridItem"
        Me.VendorGridItem.Size = New System.Drawing.Size(1224, 445)
        Me.VendorGridItem.TextSize = New System.Drawing.Size(0, 0)
        Me.VendorGridItem.TextVisible = False
        '
        'LayoutControlItem27
        '
        Me.LayoutControlItem27.Control = Me.btnPRITETROUpdate
        Me.LayoutControlItem27.CustomizationFormText = "LayoutControlItem27"
        Me.LayoutControlItem27.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem27.MaxSize = New System.Drawing.Size(305, 26)
        Me.LayoutControlItem27.MinSize = New System.Drawing.Size(305, 26)
        Me.LayoutControlItem27.Name = "LayoutControlItem27"
        Me.LayoutControlItem27.Size = New System.Drawing.Size(305, 26)
        Me.LayoutControlItem27.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem27.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem27.TextVisible = False
        '
        'LayoutControlItem36
        '
        Me.LayoutControlItem36.Control = Me.btnPRITETRONew
        Me.LayoutControlItem36.CustomizationFormText = "LayoutControlItem36"
        Me.LayoutControlItem36.Location = New System.Drawing.Point(1027, 0)
        Me.LayoutControlItem36.MaxSize = New System.Drawing.Size(197, 26)
        Me.LayoutControlItem36.MinSize = New System.Drawing.Size(197, 26)
        Me.LayoutControlItem36.Name = "LayoutControlItem36"
        Me.LayoutControlItem36.Size = New System.Drawing.Size(197, 26)
        Me.LayoutControlItem36.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem36.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem36.TextVisible = False
        Me.LayoutControlItem36.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'EmptySpaceItem5
        '
        Me.EmptySpaceItem5.AllowHotTrack = False
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(305, 0)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(722, 26)
        Me.EmptySpaceItem5.TextSize = New System.Drawing.Size(0, 0)
        '
        'tabAssociates
        '
        Me.tabAssociates.CustomizationFormText = "LayoutControlGroup6"
        Me.tabAssociates.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcilstCategory, Me.LayoutControlItem38, Me.lciluCategory, Me.LayoutControlItem40})
        Me.tabAssociates.Location = New System.Drawing.Point(0, 0)
        Me.tabAssociates.Name = "tabAssociates"
        Me.tabAssociates.Size = New System.Drawing.Size(1224, 471)
        Me.tabAssociates.Text = "Associated Users"
        '
        'lcilstCategory
        '
        Me.lcilstCategory.Control = Me.lstCategory
        Me.lcilstCategory.CustomizationFormText = "Users Associated with Partner Category (Dbl Click to remove user)"
        Me.lcilstCategory.Location = New System.Drawing.Point(0, 26)
        Me.lcilstCategory.Name = "lcilstCategory"
        Me.lcilstCategory.Size = New System.Drawing.Size(472, 445)
        Me.lcilstCategory.Text = "Users Associated with Partner Category (Dbl Click to remove user)"
        Me.lcilstCategory.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lcilstCategory.TextLocation = DevExpress.Utils.Locations.Top
        Me.lcilstCategory.TextSize = New System.Drawing.Size(318, 13)
        Me.lcilstCategory.TextToControlDistance = 5
        '
        'LayoutControlItem38
        '
        Me.LayoutControlItem38.Control = Me.lstDealer
        Me.LayoutControlItem38.CustomizationFormText = "Users associated with just this partner (Dbl Click to remove user)"
        Me.LayoutControlItem38.Location = New System.Drawing.Point(472, 26)
        Me.LayoutControlItem38.Name = "LayoutControlItem38"
        Me.LayoutControlItem38.Size = New System.Drawing.Size(752, 445)
        Me.LayoutControlItem38.Text = "Users associated with just this partner (Dbl Click to remove user)"
        Me.LayoutControlItem38.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem38.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem38.TextSize = New System.Drawing.Size(310, 13)
        Me.LayoutControlItem38.TextToControlDistance = 5
        '
        'lciluCategory
        '
        Me.lciluCategory.Control = Me.luCategoryAdd
        Me.lciluCategory.CustomizationFormText = "Select User to Add:"
        Me.lciluCategory.Location = New System.Drawing.Point(0, 0)
        Me.lciluCategory.Name = "lciluCategory"
        Me.lciluCategory.Size = New System.Drawing.Size(472, 26)
        Me.lciluCategory.Text = "Select User to Add:"
        Me.lciluCategory.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciluCategory.TextSize = New System.Drawing.Size(93, 13)
        Me.lciluCategory.TextToControlDistance = 5
        '
        'LayoutControlItem40
        '
        Me.LayoutControlItem40.Control = Me.luDealerAdd
        Me.LayoutControlItem40.CustomizationFormText = "Select User to Add:"
        Me.LayoutControlItem40.Location = New System.Drawing.Point(472, 0)
        Me.LayoutControlItem40.Name = "LayoutControlItem40"
        Me.LayoutControlItem40.Size = New System.Drawing.Size(752, 26)
        Me.LayoutControlItem40.Text = "Select User to Add:"
        Me.LayoutControlItem40.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem40.TextSize = New System.Drawing.Size(93, 13)
        Me.LayoutControlItem40.TextToControlDistance = 5
        '
        'tabAttachment
        '
        Me.tabAttachment.CustomizationFormText = "Attachments"
        Me.tabAttachment.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.AttachmentItem})
        Me.tabAttachment.Location = New System.Drawing.Point(0, 0)
        Me.tabAttachment.Name = "tabAttachment"
        Me.tabAttachment.Size = New System.Drawing.Size(1224, 471)
        Me.tabAttachment.Text = "Attachments"
        '
        'AttachmentItem
        '
        Me.AttachmentItem.Control = Me.GridAttachment1
        Me.AttachmentItem.CustomizationFormText = "AttachmentItem"
        Me.AttachmentItem.Location = New System.Drawing.Point(0, 0)
        Me.AttachmentItem.Name = "AttachmentItem"
        Me.AttachmentItem.Size = New System.Drawing.Size(1224, 471)
        Me.AttachmentItem.TextSize = New System.Drawing.Size(0, 0)
        Me.AttachmentItem.TextVisible = False
        '
        'LayoutControlGroup9
        '
        Me.LayoutControlGroup9.CustomizationFormText = "Partner Group Memberships"
    End Sub

End Class
End Namespace
