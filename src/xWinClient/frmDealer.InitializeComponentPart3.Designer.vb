Namespace xWinClient
Partial Public Class frmDealer
    Inherits Belnorex.xUi.BaseDetailForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDealer))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions6 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject21 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject22 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject24 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions7 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject25 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject26 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject27 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject28 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.ACNEdit.Name = "ACNEdit"
        Me.ACNEdit.Properties.MaxLength = 50
        Me.ACNEdit.Size = New System.Drawing.Size(292, 20)
        Me.ACNEdit.StyleController = Me.LayoutControl1
        Me.ACNEdit.TabIndex = 8
        Me.ABNEdit.Location = New System.Drawing.Point(157, 72)
        Me.ABNEdit.Name = "ABNEdit"
        Me.ABNEdit.Properties.MaxLength = 50
        Me.ABNEdit.Size = New System.Drawing.Size(292, 20)
        Me.ABNEdit.StyleController = Me.LayoutControl1
        Me.ABNEdit.TabIndex = 7
        Me.Contact2AltPhoneEdit.Location = New System.Drawing.Point(142, 472)
        Me.Contact2AltPhoneEdit.Name = "Contact2AltPhoneEdit"
        Me.Contact2AltPhoneEdit.Properties.MaxLength = 50
        Me.Contact2AltPhoneEdit.Size = New System.Drawing.Size(265, 20)
        Me.Contact2AltPhoneEdit.StyleController = Me.LayoutControl1
        Me.Contact2AltPhoneEdit.TabIndex = 20
        Me.Contact2PhoneEdit.Location = New System.Drawing.Point(142, 448)
        Me.Contact2PhoneEdit.Name = "Contact2PhoneEdit"
        Me.Contact2PhoneEdit.Properties.MaxLength = 50
        Me.Contact2PhoneEdit.Size = New System.Drawing.Size(265, 20)
        Me.Contact2PhoneEdit.StyleController = Me.LayoutControl1
        Me.Contact2PhoneEdit.TabIndex = 19
        Me.Contact2Edit.Location = New System.Drawing.Point(142, 400)
        Me.Contact2Edit.Name = "Contact2Edit"
        Me.Contact2Edit.Properties.MaxLength = 50
        Me.Contact2Edit.Size = New System.Drawing.Size(265, 20)
        Me.Contact2Edit.StyleController = Me.LayoutControl1
        Me.Contact2Edit.TabIndex = 17
        Me.Contact1AltPhoneEdit.Location = New System.Drawing.Point(154, 340)
        Me.Contact1AltPhoneEdit.Name = "Contact1AltPhoneEdit"
        Me.Contact1AltPhoneEdit.Properties.MaxLength = 50
        Me.Contact1AltPhoneEdit.Size = New System.Drawing.Size(265, 20)
        Me.Contact1AltPhoneEdit.StyleController = Me.LayoutControl1
        Me.Contact1AltPhoneEdit.TabIndex = 15
        Me.Contact1PhoneEdit.Location = New System.Drawing.Point(154, 316)
        Me.Contact1PhoneEdit.Name = "Contact1PhoneEdit"
        Me.Contact1PhoneEdit.Properties.MaxLength = 50
        Me.Contact1PhoneEdit.Size = New System.Drawing.Size(265, 20)
        Me.Contact1PhoneEdit.StyleController = Me.LayoutControl1
        Me.Contact1PhoneEdit.TabIndex = 14
        Me.Contact1Edit.EditValue = ""
        Me.Contact1Edit.Location = New System.Drawing.Point(154, 268)
        Me.Contact1Edit.Name = "Contact1Edit"
        Me.Contact1Edit.Properties.MaxLength = 50
        Me.Contact1Edit.Size = New System.Drawing.Size(265, 20)
        Me.Contact1Edit.StyleController = Me.LayoutControl1
        Me.Contact1Edit.TabIndex = 12
        Me.OfficeFaxEdit.Location = New System.Drawing.Point(157, 241)
        Me.OfficeFaxEdit.Name = "OfficeFaxEdit"
        Me.OfficeFaxEdit.Properties.MaxLength = 50
        Me.OfficeFaxEdit.Size = New System.Drawing.Size(868, 20)
        Me.OfficeFaxEdit.StyleController = Me.LayoutControl1
        Me.OfficeFaxEdit.TabIndex = 10
        Me.OfficePhoneEdit.Location = New System.Drawing.Point(157, 217)
        Me.OfficePhoneEdit.Name = "OfficePhoneEdit"
        Me.OfficePhoneEdit.Properties.MaxLength = 50
        Me.OfficePhoneEdit.Size = New System.Drawing.Size(868, 20)
        Me.OfficePhoneEdit.StyleController = Me.LayoutControl1
        Me.OfficePhoneEdit.TabIndex = 9
        Me.LegalNameEdit.Location = New System.Drawing.Point(157, 48)
        Me.LegalNameEdit.Name = "LegalNameEdit"
        Me.LegalNameEdit.Properties.MaxLength = 100
        Me.LegalNameEdit.Size = New System.Drawing.Size(292, 20)
        Me.LegalNameEdit.StyleController = Me.LayoutControl1
        ToolTipTitleItem1.Text = "Legal Name"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "The Legal name of a company can vary from the Trading name. Some companies may ha" &
    "ve the Legal name of JOHN CITIZEN & MARY SAMPLE but are trading as Corner Deli"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.LegalNameEdit.SuperTip = SuperToolTip1
        Me.LegalNameEdit.TabIndex = 6
        Me.TradingNameEdit.Location = New System.Drawing.Point(157, 24)
        Me.TradingNameEdit.Name = "TradingNameEdit"
        Me.TradingNameEdit.Properties.MaxLength = 100
        Me.TradingNameEdit.Size = New System.Drawing.Size(292, 20)
        Me.TradingNameEdit.StyleController = Me.LayoutControl1
        ToolTipTitleItem2.Text = "Trading Name"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "This is the name that the company trades under. "
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.TradingNameEdit.SuperTip = SuperToolTip2
        Me.TradingNameEdit.TabIndex = 5
        Me.CodeEdit.Location = New System.Drawing.Point(620, 24)
        Me.CodeEdit.MaximumSize = New System.Drawing.Size(260, 0)
        Me.CodeEdit.Name = "CodeEdit"
        Me.CodeEdit.Properties.MaxLength = 50
        Me.CodeEdit.Size = New System.Drawing.Size(251, 20)
        Me.CodeEdit.StyleController = Me.LayoutControl1
        ToolTipTitleItem3.Text = "Code"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "The Code section can be used for abrreviation of the partner, or can be another " &
    "type of reference code to the partner."
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.CodeEdit.SuperTip = SuperToolTip3
        Me.CodeEdit.TabIndex = 0
        Me.CodeEdit.ToolTip = "Type in a code for the branch/partner if you use this as an identifier in your co" &
    "mpany. This could be a code used in other tracking software."
        Me.UserGrid.Location = New System.Drawing.Point(36, 475)
        Me.UserGrid.MainView = Me.UserGridView
        Me.UserGrid.Name = "UserGrid"
        Me.UserGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit1, Me.RepositoryItemLookUpEdit1})
        Me.UserGrid.ShowOnlyPredefinedDetails = True
        Me.UserGrid.Size = New System.Drawing.Size(1196, 197)
        Me.UserGrid.TabIndex = 30
        Me.UserGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.UserGridView})
        Me.UserGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colAction, Me.colPosition, Me.colEmailAddress, Me.colFax, Me.colFullname, Me.colInactive, Me.colInitials, Me.colMobile, Me.colPhone, Me.colUsername, Me.colRole, Me.colAllowLogin, Me.colIsBMSAdmin, Me.colSales, Me.colSalesCoordinator, Me.colAccountsOfficer, Me.colDealerPrincipal})
        Me.UserGridView.GridControl = Me.UserGrid
        Me.UserGridView.Name = "UserGridView"
        Me.UserGridView.OptionsDetail.EnableMasterViewMode = False
        Me.UserGridView.OptionsView.ColumnAutoWidth = False
        Me.UserGridView.OptionsView.ShowGroupPanel = False
        Me.UserGridView.OptionsView.ShowIndicator = False
        Me.colAction.Caption = "GridColumn4"
        Me.colAction.ColumnEdit = Me.RepositoryItemButtonEdit1
        Me.colAction.Name = "colAction"
        Me.colAction.OptionsColumn.AllowMove = False
        Me.colAction.OptionsColumn.AllowShowHide = False
        Me.colAction.OptionsColumn.AllowSize = False
        Me.colAction.OptionsColumn.FixedWidth = True
        Me.colAction.OptionsColumn.ShowCaption = False
        Me.colAction.Visible = True
        Me.colAction.VisibleIndex = 0
        Me.colAction.Width = 55
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Open", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        Me.RepositoryItemButtonEdit1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.colPosition.FieldName = "Position"
        Me.colPosition.Name = "colPosition"
        Me.colPosition.OptionsColumn.AllowEdit = False
        Me.colPosition.Visible = True
        Me.colPosition.VisibleIndex = 5
        Me.colEmailAddress.FieldName = "EmailAddress"
        Me.colEmailAddress.Name = "colEmailAddress"
        Me.colEmailAddress.OptionsColumn.AllowEdit = False
        Me.colEmailAddress.Visible = True
        Me.colEmailAddress.VisibleIndex = 9
        Me.colFax.FieldName = "Fax"
        Me.colFax.Name = "colFax"
        Me.colFax.OptionsColumn.AllowEdit = False
        Me.colFax.Visible = True
        Me.colFax.VisibleIndex = 8
        Me.colFullname.FieldName = "Fullname"
        Me.colFullname.Name = "colFullname"
        Me.colFullname.OptionsColumn.AllowEdit = False
        Me.colFullname.Visible = True
        Me.colFullname.VisibleIndex = 3
        Me.colInactive.FieldName = "Inactive"
        Me.colInactive.Name = "colInactive"
        Me.colInactive.OptionsColumn.AllowEdit = False
        Me.colInactive.Visible = True
        Me.colInactive.VisibleIndex = 13
        Me.colInitials.FieldName = "Initials"
        Me.colInitials.Name = "colInitials"
        Me.colInitials.OptionsColumn.AllowEdit = False
        Me.colInitials.Visible = True
        Me.colInitials.VisibleIndex = 4
        Me.colMobile.FieldName = "Mobile"
        Me.colMobile.Name = "colMobile"
        Me.colMobile.OptionsColumn.AllowEdit = False
        Me.colMobile.Visible = True
        Me.colMobile.VisibleIndex = 7
        Me.colPhone.FieldName = "Phone"
        Me.colPhone.Name = "colPhone"
        Me.colPhone.OptionsColumn.AllowEdit = False
        Me.colPhone.Visible = True
        Me.colPhone.VisibleIndex = 6
        Me.colUsername.FieldName = "Username"
        Me.colUsername.Name = "colUsername"
        Me.colUsername.OptionsColumn.AllowEdit = False
        Me.colUsername.Visible = True
        Me.colUsername.VisibleIndex = 1
        Me.colRole.Caption = "Role"
        Me.colRole.ColumnEdit = Me.RepositoryItemLookUpEdit1
        Me.colRole.FieldName = "Role!Key"
        Me.colRole.Name = "colRole"
        Me.colRole.Visible = True
        Me.colRole.VisibleIndex = 2
        Me.colRole.Width = 112
        Me.RepositoryItemLookUpEdit1.AutoHeight = False
        Me.RepositoryItemLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
        Me.RepositoryItemLookUpEdit1.NullText = "<no role assigned>"
        Me.colAllowLogin.Caption = "Allow Login?"
        Me.colAllowLogin.FieldName = "AllowLogin"
        Me.colAllowLogin.Name = "colAllowLogin"
        Me.colAllowLogin.OptionsColumn.AllowEdit = False
        Me.colAllowLogin.Visible = True
        Me.colAllowLogin.VisibleIndex = 10
        Me.colIsBMSAdmin.Caption = "Is BMS Administrator?"
        Me.colIsBMSAdmin.FieldName = "IsBMSAdministrator"
        Me.colIsBMSAdmin.Name = "colIsBMSAdmin"
        Me.colIsBMSAdmin.Visible = True
        Me.colIsBMSAdmin.VisibleIndex = 11
        Me.colSales.Caption = "Is Sales Rep?"
        Me.colSales.FieldName = "IsSalesPerson"
        Me.colSales.Name = "colSales"
        Me.colSales.OptionsColumn.AllowEdit = False
        Me.colSales.Visible = True
        Me.colSales.VisibleIndex = 12
        Me.colSalesCoordinator.Caption = "Sales Co-Ordinator"
        Me.colSalesCoordinator.FieldName = "IsSalesCoordinator"
        Me.colSalesCoordinator.Name = "colSalesCoordinator"
        Me.colSalesCoordinator.Visible = True
        Me.colSalesCoordinator.VisibleIndex = 14
        Me.colAccountsOfficer.Caption = "Accounts Officer"
        Me.colAccountsOfficer.FieldName = "IsAccountsOfficer"
        Me.colAccountsOfficer.Name = "colAccountsOfficer"
        Me.colAccountsOfficer.Visible = True
        Me.colAccountsOfficer.VisibleIndex = 15
        Me.colDealerPrincipal.Caption = "Partner Principal"
        Me.colDealerPrincipal.FieldName = "IsDealerPrincipal"
        Me.colDealerPrincipal.Name = "colDealerPrincipal"
        Me.colDealerPrincipal.Visible = True
        Me.colDealerPrincipal.VisibleIndex = 16
        Me.PanelControl1.Controls.Add(Me.VendorGrid)
        Me.PanelControl1.Location = New System.Drawing.Point(24, 243)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1220, 441)
        Me.PanelControl1.TabIndex = 34
        Me.VendorGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VendorGrid.Location = New System.Drawing.Point(2, 2)
        Me.VendorGrid.MainView = Me.VendorGridView
        Me.VendorGrid.Name = "VendorGrid"
        Me.VendorGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.ManufacturerLookup, Me.RepositoryItemComboBox1, Me.VendorTypeLookup, Me.VendorAction, Me.VendorNewEditor, Me.PRITETROEdit, Me.PRITETRODisabledEdit})
        Me.VendorGrid.ShowOnlyPredefinedDetails = True
        Me.VendorGrid.Size = New System.Drawing.Size(1216, 437)
        Me.VendorGrid.TabIndex = 0
        Me.VendorGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.VendorGridView, Me.GridView2})
        Me.VendorGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colVendorAction, Me.colIsModified, Me.colID, Me.colManufacturer, Me.colPRITETRO, Me.colExperience, Me.colSkillCertificationReference, Me.colSkillIsCertified, Me.colEffectiveDate, Me.colAccountRef, Me.colExpiryDate, Me.colSkillIsValidated, Me.colSkillExperienceComment})
        Me.VendorGridView.GridControl = Me.VendorGrid
        Me.VendorGridView.Name = "VendorGridView"
        Me.VendorGridView.NewItemRowText = "Click here to start adding a new vendor for this location"
        Me.VendorGridView.OptionsDetail.EnableMasterViewMode = False
        Me.VendorGridView.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
        Me.VendorGridView.OptionsView.ShowGroupPanel = False
        Me.VendorGridView.OptionsView.ShowIndicator = False
        Me.colVendorAction.Caption = "GridColumn4"
        Me.colVendorAction.ColumnEdit = Me.VendorAction
        Me.colVendorAction.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.colVendorAction.Name = "colVendorAction"
        Me.colVendorAction.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colVendorAction.OptionsColumn.AllowIncrementalSearch = False
        Me.colVendorAction.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colVendorAction.OptionsColumn.AllowMove = False
        Me.colVendorAction.OptionsColumn.AllowShowHide = False
        Me.colVendorAction.OptionsColumn.AllowSize = False
        Me.colVendorAction.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colVendorAction.OptionsColumn.FixedWidth = True
        Me.colVendorAction.OptionsColumn.ShowCaption = False
        Me.colVendorAction.OptionsFilter.AllowAutoFilter = False
        Me.colVendorAction.OptionsFilter.AllowFilter = False
        Me.colVendorAction.Visible = True
        Me.colVendorAction.VisibleIndex = 0
        Me.colVendorAction.Width = 52
        Me.VendorAction.AutoHeight = False
        EditorButtonImageOptions2.Image = CType(resources.GetObject("EditorButtonImageOptions5.Image"), System.Drawing.Image)
        EditorButtonImageOptions3.EnableTransparency = False
        EditorButtonImageOptions3.Image = CType(resources.GetObject("EditorButtonImageOptions6.Image"), System.Drawing.Image)
        EditorButtonImageOptions4.EnableTransparency = False
        EditorButtonImageOptions4.Image = CType(resources.GetObject("EditorButtonImageOptions7.Image"), System.Drawing.Image)
        EditorButtonImageOptions5.EnableTransparency = False
        EditorButtonImageOptions5.Image = CType(resources.GetObject("EditorButtonImageOptions8.Image"), System.Drawing.Image)
        Me.VendorAction.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, False, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, False, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, False, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.VendorAction.Name = "VendorAction"
        Me.VendorAction.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.colIsModified.FieldName = "IsModified"
        Me.colIsModified.Name = "colIsModified"
        Me.colIsModified.OptionsColumn.ReadOnly = True
        Me.colID.FieldName = "ID"
        Me.colID.Name = "colID"
        Me.colManufacturer.Caption = "Vendor"
        Me.colManufacturer.ColumnEdit = Me.ManufacturerLookup
        Me.colManufacturer.FieldName = "Manufacturer!Key"
        Me.colManufacturer.Name = "colManufacturer"
        Me.colManufacturer.ToolTip = "Select from the list the manufacturer"
        Me.colManufacturer.Visible = True
        Me.colManufacturer.VisibleIndex = 1
        Me.colManufacturer.Width = 163
        Me.ManufacturerLookup.AutoHeight = False
        Me.ManufacturerLookup.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ManufacturerLookup.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Title", "Title", 20, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Default, DevExpress.Data.ColumnSortOrder.Ascending, DevExpress.Utils.DefaultBoolean.Default)})
        Me.ManufacturerLookup.DisplayMember = "Title"
        Me.ManufacturerLookup.Name = "ManufacturerLookup"
        Me.ManufacturerLookup.NullText = ""
        Me.ManufacturerLookup.ValueMember = "ID"
        Me.colPRITETRO.Caption = "PRITETRO Link"
        Me.colPRITETRO.ColumnEdit = Me.PRITETROEdit
        Me.colPRITETRO.FieldName = "PRITETRO!Key"
        Me.colPRITETRO.Name = "colPRITETRO"
        Me.colPRITETRO.ToolTip = "Type in the name of the ""Alias"" that you used when you created the TBS Tool Databa" &
    "se link within the Nexus Database Manager"
        Me.colPRITETRO.Visible = True
        Me.colPRITETRO.VisibleIndex = 2
        Me.colPRITETRO.Width = 129
        Me.PRITETROEdit.AutoHeight = False
        Me.PRITETROEdit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.PRITETROEdit.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Title", "Title", 200, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Default, DevExpress.Data.ColumnSortOrder.Ascending, DevExpress.Utils.DefaultBoolean.Default)})
        Me.PRITETROEdit.DisplayMember = "Title"
        Me.PRITETROEdit.DropDownRows = 15
        Me.PRITETROEdit.Name = "PRITETROEdit"
        Me.PRITETROEdit.NullText = "No PRITETRO"
        Me.PRITETROEdit.PopupWidth = 300
        Me.PRITETROEdit.ValueMember = "ID"
        Me.colExperience.Caption = "Experience"
        Me.colExperience.FieldName = "ExperienceLevel"
        Me.colExperience.Name = "colExperience"
        Me.colExperience.Visible = True
        Me.colExperience.VisibleIndex = 3
        Me.colExperience.Width = 78
        Me.colSkillCertificationReference.Caption = "Certification Reference"
        Me.colSkillCertificationReference.FieldName = "CertificationReference"
        Me.colSkillCertificationReference.Name = "colSkillCertificationReference"
        Me.colSkillCertificationReference.Visible = True
        Me.colSkillCertificationReference.VisibleIndex = 6
        Me.colSkillCertificationReference.Width = 140
        Me.colSkillIsCertified.Caption = "Is Certified?"
        Me.colSkillIsCertified.FieldName = "IsCertified"
        Me.colSkillIsCertified.Name = "colSkillIsCertified"
        Me.colSkillIsCertified.Visible = True
        Me.colSkillIsCertified.VisibleIndex = 5
        Me.colSkillIsCertified.Width = 62
        Me.colEffectiveDate.Caption = "Effective Date"
        Me.colEffectiveDate.FieldName = "EffectiveDate"
        Me.colEffectiveDate.Name = "colEffectiveDate"
        Me.colEffectiveDate.Visible = True
        Me.colEffectiveDate.VisibleIndex = 8
        Me.colEffectiveDate.Width = 124
        Me.colAccountRef.Caption = "Account Ref"
        Me.colAccountRef.FieldName = "AccountRef"
        Me.colAccountRef.Name = "colAccountRef"
        Me.colAccountRef.ToolTip = "This will be the Telstra Dealer Code"
        Me.colAccountRef.Visible = True
        Me.colAccountRef.VisibleIndex = 7
        Me.colAccountRef.Width = 95
        Me.colExpiryDate.Caption = "Expiry Date"
        Me.colExpiryDate.FieldName = "ExpiryDate"
        Me.colExpiryDate.Name = "colExpiryDate"
        Me.colExpiryDate.Visible = True
        Me.colExpiryDate.VisibleIndex = 9
        Me.colExpiryDate.Width = 128
        Me.colSkillIsValidated.Caption = "Is Validated?"
        Me.colSkillIsValidated.FieldName = "IsValidated"
        Me.colSkillIsValidated.Name = "colSkillIsValidated"
        Me.colSkillIsValidated.Visible = True
        Me.colSkillIsValidated.VisibleIndex = 10
        Me.colSkillIsValidated.Width = 78
        Me.colSkillExperienceComment.Caption = "Experience Comment"
        Me.colSkillExperienceComment.FieldName = "ExperienceComment"
        Me.colSkillExperienceComment.Name = "colSkillExperienceComment"
        Me.colSkillExperienceComment.Visible = True
        Me.colSkillExperienceComment.VisibleIndex = 4
        Me.colSkillExperienceComment.Width = 163
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        Me.VendorTypeLookup.AutoHeight = False
        Me.VendorTypeLookup.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.VendorTypeLookup.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Title", "Title", 20, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Default, DevExpress.Data.ColumnSortOrder.Ascending, DevExpress.Utils.DefaultBoolean.Default)})
        Me.VendorTypeLookup.Name = "VendorTypeLookup"
        Me.VendorTypeLookup.NullText = ""
        Me.VendorNewEditor.AutoHeight = False
        EditorButtonImageOptions6.Image = CType(resources.GetObject("EditorButtonImageOptions9.Image"), System.Drawing.Image)
        EditorButtonImageOptions7.Image = CType(resources.GetObject("EditorButtonImageOptions10.Image"), System.Drawing.Image)
        ToolTipTitleItem4.Text = "Save"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Accept the new row you have entered"
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.VendorNewEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions7, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "", Nothing, SuperToolTip4, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.VendorNewEditor.Name = "VendorNewEditor"
        Me.VendorNewEditor.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.PRITETRODisabledEdit.AutoHeight = False
        Me.PRITETRODisabledEdit.Name = "PRITETRODisabledEdit"
        Me.PRITETRODisabledEdit.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.GridView2.GridControl = Me.VendorGrid
        Me.GridView2.Name = "GridView2"
        Me.luBillFromDealer.Location = New System.Drawing.Point(157, 120)
        Me.luBillFromDealer.MenuManager = Me.basebarManager
        Me.luBillFromDealer.Name = "luBillFromDealer"
        Me.luBillFromDealer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luBillFromDealer.Properties.NullText = "Unassigned"
        Me.luBillFromDealer.Size = New System.Drawing.Size(292, 20)
        Me.luBillFromDealer.StyleController = Me.LayoutControl1
        Me.luBillFromDealer.TabIndex = 101
        Me.StatusEdit.Location = New System.Drawing.Point(620, 72)
        Me.StatusEdit.Name = "StatusEdit"
        Me.StatusEdit.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.StatusEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.StatusEdit.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Title", "Title", 90, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Default, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.Default), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 310, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Default, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.Default), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Order", "Order", 20, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Default, DevExpress.Data.ColumnSortOrder.Ascending, DevExpress.Utils.DefaultBoolean.Default)})
        Me.StatusEdit.Properties.DisplayMember = "Title"
        Me.StatusEdit.Properties.NullText = "<no status>"
        Me.StatusEdit.Properties.PopupFormMinSize = New System.Drawing.Size(400, 0)
        Me.StatusEdit.Properties.ValueMember = "This"
        Me.StatusEdit.Size = New System.Drawing.Size(251, 20)
        Me.StatusEdit.StyleController = Me.LayoutControl1
        ToolTipTitleItem5.Text = "Status"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "This section can be used to track the partner from first contact to the time that " &
    "they become an active dealership with in your system."
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.StatusEdit.SuperTip = SuperToolTip5
        Me.StatusEdit.TabIndex = 3
        Me.StatusEdit.Tag = "Status!"
        Me.TypeEdit.Location = New System.Drawing.Point(620, 48)
        Me.TypeEdit.Name = "TypeEdit"
        Me.TypeEdit.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.TypeEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TypeEdit.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Title", "Title", 50, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Default, DevExpress.Data.ColumnSortOrder.Ascending, DevExpress.Utils.DefaultBoolean.Default)})
        Me.TypeEdit.Properties.DisplayMember = "Title"
        Me.TypeEdit.Properties.NullText = "<no type>"
        Me.TypeEdit.Properties.ValueMember = "This"
        Me.TypeEdit.Size = New System.Drawing.Size(251, 20)
        Me.TypeEdit.StyleController = Me.LayoutControl1
        ToolTipTitleItem6.Text = "Type"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "This will depend on what type of branches you have. This could be ""Retail Sales"" " &
    "or ""Mobile Sales"". Or this could be ""Branch01"" or ""Franchise01"". This all depends" &
    " on how you have configured your BMS. "
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.TypeEdit.SuperTip = SuperToolTip6
        Me.TypeEdit.TabIndex = 2
        Me.TypeEdit.ToolTip = "Select the type of branch/partner. (Eg. Sales and Service, Service Only, Retail On" &
    "ly, etc)"
        Me.txtMultiplierComplexData.Location = New System.Drawing.Point(973, 50)
        Me.txtMultiplierComplexData.MenuManager = Me.basebarManager
        Me.txtMultiplierComplexData.Name = "txtMultiplierComplexData"
        Me.txtMultiplierComplexData.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtMultiplierComplexData.Properties.NullText = ""
        Me.txtMultiplierComplexData.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtMultiplierComplexData.Size = New System.Drawing.Size(271, 20)
        Me.txtMultiplierComplexData.StyleController = Me.LayoutControl1
        Me.txtMultiplierComplexData.TabIndex = 123
        Me.txtMultiplierFixed.Location = New System.Drawing.Point(973, 74)
        Me.txtMultiplierFixed.MenuManager = Me.basebarManager
        Me.txtMultiplierFixed.Name = "txtMultiplierFixed"
        Me.txtMultiplierFixed.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtMultiplierFixed.Properties.NullText = ""
        Me.txtMultiplierFixed.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtMultiplierFixed.Size = New System.Drawing.Size(271, 20)
        Me.txtMultiplierFixed.StyleController = Me.LayoutControl1
        Me.txtMultiplierFixed.TabIndex = 124
        Me.txtMultiplierMobility.Location = New System.Drawing.Point(973, 98)
        Me.txtMultiplierMobility.MenuManager = Me.basebarManager
        Me.txtMultiplierMobility.Name = "txtMultiplierMobility"
        Me.txtMultiplierMobility.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtMultiplierMobility.Properties.NullText = ""
        Me.txtMultiplierMobility.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtMultiplierMobility.Size = New System.Drawing.Size(271, 20)
        Me.txtMultiplierMobility.StyleController = Me.LayoutControl1
        Me.txtMultiplierMobility.TabIndex = 125
        Me.txtMultiplierTBS.Location = New System.Drawing.Point(973, 122)
        Me.txtMultiplierTBS.MenuManager = Me.basebarManager
        Me.txtMultiplierTBS.Name = "txtMultiplierTBS"
        Me.txtMultiplierTBS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtMultiplierTBS.Properties.NullText = ""
        Me.txtMultiplierTBS.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtMultiplierTBS.Size = New System.Drawing.Size(271, 20)
        Me.txtMultiplierTBS.StyleController = Me.LayoutControl1
        Me.txtMultiplierTBS.TabIndex = 126
        Me.LayoutControlGroup5.CustomizationFormText = "Secondary Contact"
        Me.LayoutControlGroup5.ExpandButtonVisible = True
        Me.LayoutControlGroup5.Expanded = False
        Me.LayoutControlGroup5.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem21, Me.LayoutControlItem23, Me.LayoutControlItem22, Me.LayoutControlItem24, Me.LayoutControlItem34})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(0, 162)
        Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(411, 42)
        Me.LayoutControlGroup5.Text = "Secondary Contact"
        Me.LayoutControlItem21.Control = Me.Contact2Edit
        Me.LayoutControlItem21.CustomizationFormText = "Contact Name"
        Me.LayoutControlItem21.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem21.Name = "LayoutControlItem21"
        Me.LayoutControlItem21.Size = New System.Drawing.Size(387, 24)
        Me.LayoutControlItem21.Text = "Contact Name"
        Me.LayoutControlItem21.TextSize = New System.Drawing.Size(77, 13)
        Me.LayoutControlItem23.Control = Me.Contact2AltPhoneEdit
        Me.LayoutControlItem23.CustomizationFormText = "Alt Phone (Mob)"
        Me.LayoutControlItem23.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem23.Name = "LayoutControlItem23"
        Me.LayoutControlItem23.Size = New System.Drawing.Size(387, 24)
        Me.LayoutControlItem23.Text = "Alt Phone (Mob)"
        Me.LayoutControlItem23.TextSize = New System.Drawing.Size(77, 13)
        Me.LayoutControlItem22.Control = Me.Contact2PhoneEdit
        Me.LayoutControlItem22.CustomizationFormText = "Phone"
        Me.LayoutControlItem22.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem22.Name = "LayoutControlItem22"
        Me.LayoutControlItem22.Size = New System.Drawing.Size(387, 24)
        Me.LayoutControlItem22.Text = "Phone"
        Me.LayoutControlItem22.TextSize = New System.Drawing.Size(77, 13)
        Me.LayoutControlItem24.Control = Me.Contact2EmailEdit
        Me.LayoutControlItem24.CustomizationFormText = "Email"
        Me.LayoutControlItem24.Location = New System.Drawing.Point(0, 96)
        Me.LayoutControlItem24.Name = "LayoutControlItem24"
        Me.LayoutControlItem24.Size = New System.Drawing.Size(387, 24)
        Me.LayoutControlItem24.Text = "Email"
        Me.LayoutControlItem24.TextSize = New System.Drawing.Size(77, 13)
        Me.LayoutControlItem34.Control = Me.Contact2PositionEdit
        Me.LayoutControlItem34.CustomizationFormText = "Position"
        Me.LayoutControlItem34.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem34.Name = "LayoutControlItem34"
        Me.LayoutControlItem34.Size = New System.Drawing.Size(387, 24)
        Me.LayoutControlItem34.Text = "Position"
        Me.LayoutControlItem34.TextSize = New System.Drawing.Size(77, 13)
        Me.LayoutControlGroup4.CustomizationFormText = "Primary Contact"
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem17, Me.LayoutControlItem18, Me.LayoutControlItem19, Me.LayoutControlItem20, Me.LayoutControlItem33})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(411, 204)
        Me.LayoutControlGroup4.Text = "Primary Contact"
        Me.LayoutControlItem17.Control = Me.Contact1Edit
        Me.LayoutControlItem17.CustomizationFormText = "Contact Name"
        Me.LayoutControlItem17.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem17.Name = "LayoutControlItem17"
        Me.LayoutControlItem17.Size = New System.Drawing.Size(387, 24)
        Me.LayoutControlItem17.Text = "Contact Name"
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(77, 13)
        Me.LayoutControlItem18.Control = Me.Contact1PhoneEdit
        Me.LayoutControlItem18.CustomizationFormText = "Phone"
        Me.LayoutControlItem18.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem18.Name = "LayoutControlItem18"
        Me.LayoutControlItem18.Size = New System.Drawing.Size(387, 24)
        Me.LayoutControlItem18.Text = "Phone"
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(77, 13)
        Me.LayoutControlItem19.Control = Me.Contact1AltPhoneEdit
        Me.LayoutControlItem19.CustomizationFormText = "Alt Phone (Mob)"
        Me.LayoutControlItem19.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem19.Name = "LayoutControlItem19"
        Me.LayoutControlItem19.Size = New System.Drawing.Size(387, 24)
        Me.LayoutControlItem19.Text = "Alt Phone (Mob)"
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(77, 13)
        Me.LayoutControlItem20.Control = Me.Contact1EmailEdit
        Me.LayoutControlItem20.CustomizationFormText = "Email"
        Me.LayoutControlItem20.Location = New System.Drawing.Point(0, 96)
        Me.LayoutControlItem20.Name = "LayoutControlItem20"
        Me.LayoutControlItem20.Size = New System.Drawing.Size(387, 66)
        Me.LayoutControlItem20.Text = "Email"
        Me.LayoutControlItem20.TextSize = New System.Drawing.Size(77, 13)
        Me.LayoutControlItem33.Control = Me.Contact1PositionEdit
        Me.LayoutControlItem33.CustomizationFormText = "Position"
        Me.LayoutControlItem33.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem33.Name = "LayoutControlItem33"
        Me.LayoutControlItem33.Size = New System.Drawing.Size(387, 24)
    End Sub
End Class
End Namespace
