Namespace xWinClient
Partial Class frmClient
    Inherits Belnorex.xUi.BaseDetailForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClient))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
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
        Dim LabelControlAppearanceObject1 As DevExpress.XtraEditors.LabelControlAppearanceObject = New DevExpress.XtraEditors.LabelControlAppearanceObject()
        Dim LabelControlAppearanceObject2 As DevExpress.XtraEditors.LabelControlAppearanceObject = New DevExpress.XtraEditors.LabelControlAppearanceObject()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem16 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem17 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem18 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem19 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem20 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem15 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem3 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem21 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim EditorButtonImageOptions6 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject21 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject22 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject24 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem22 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem16 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions7 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject25 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject26 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject27 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject28 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip17 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem23 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem17 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions8 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject29 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject30 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject31 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject32 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip18 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem24 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem18 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions4 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions5 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.layMain = New DevExpress.XtraLayout.LayoutControl()
        Me.BelnorexGridInterestLevels1 = New Belnorex.BelnorexGridInterestLevels()
        Me.gcSale = New DevExpress.XtraGrid.GridControl()
        Me.gvSale = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.dockClient = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.txtDisplayName = New DevExpress.XtraEditors.TextEdit()
        Me.gcLinkedClients = New DevExpress.XtraGrid.GridControl()
        Me.gvLinkedClients = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colLinkAction = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.rbteLinkAction = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.colLinkDisplayName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLinkTradingName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLinkCIDN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLinkAddress = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLinkContact1DisplayName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLinkContact1Phone = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLinkContact1Mobile = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLinkContact1Email = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.clientParent = New Belnorex.BelnorexClientView()
        Me.txtAEEmail = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.PritetroLinkEdit1 = New Belnorex.xUi.PRITETROLinkEdit()
        Me.luCompanyType = New DevExpress.XtraEditors.LookUpEdit()
        Me.luTelstraIndustry = New DevExpress.XtraEditors.LookUpEdit()
        Me.luTelstraBusinessUnit = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtCIDN = New DevExpress.XtraEditors.TextEdit()
        Me.adrPostal = New Belnorex.BelnorexAddress()
        Me.txtEmployees = New DevExpress.XtraEditors.SpinEdit()
        Me.txtYearEstablished = New DevExpress.XtraEditors.SpinEdit()
        Me.BelnorexClientJob1 = New Belnorex.BelnorexClientJob()
        Me.adrStreet = New Belnorex.BelnorexAddress()
        Me.GridAttachment1 = New Belnorex.BelnorexGridAttachment()
        Me.GridNoteList1 = New Belnorex.BelnorexGridNoteList()
        Me.AlertNoteEdit = New DevExpress.XtraEditors.MemoEdit()
        Me.ReferenceEdit = New DevExpress.XtraEditors.MemoEdit()
        Me.Contact3FaxEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.Contact3AltPhoneEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.Contact3PhoneEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.CommentsEdit = New DevExpress.XtraEditors.MemoEdit()
        Me.Contact2FaxEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.Contact2AltPhoneEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.Contact2PhoneEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.Contact1EmailEdit = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.Contact1FaxEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.Contact1AltPhoneEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.Contact1PhoneEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.MainFaxEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.MainPhoneEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.AccountStatusEdit = New Belnorex.xUi.BelnorexLookupEdit()
        Me.VendorEdit = New Belnorex.xUi.BelnorexLookupEdit()
        Me.SectorEdit = New Belnorex.xUi.BelnorexLookupEdit()
        Me.DealerEdit = New Belnorex.xUi.BelnorexLookupEdit()
        Me.IndustryEdit = New Belnorex.xUi.BelnorexLookupEdit()
        Me.AccountManagerEdit = New Belnorex.xUi.BelnorexLookupEdit()
        Me.Contact3EmailEdit = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.Contact3PositionEdit = New DevExpress.XtraEditors.TextEdit()
        Me.Contact3DisplayNameEdit = New DevExpress.XtraEditors.TextEdit()
        Me.Contact3LastNameEdit = New DevExpress.XtraEditors.TextEdit()
        Me.Contact3FirstNameEdit = New DevExpress.XtraEditors.TextEdit()
        Me.Contact2EmailEdit = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.Contact2PositionEdit = New DevExpress.XtraEditors.TextEdit()
        Me.Contact2DisplayNameEdit = New DevExpress.XtraEditors.TextEdit()
        Me.Contact2LastNameEdit = New DevExpress.XtraEditors.TextEdit()
        Me.Contact2FirstNameEdit = New DevExpress.XtraEditors.TextEdit()
        Me.Contact1LastNameEdit = New DevExpress.XtraEditors.TextEdit()
        Me.Contact1FirstNameEdit = New DevExpress.XtraEditors.TextEdit()
        Me.Contact1PositionEdit = New DevExpress.XtraEditors.TextEdit()
        Me.WebsiteEdit = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.MainEmailEdit = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.TradingNameEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.LegalNameEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.ABNEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.ACNEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.Contact1DisplayNameEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.tabGeneral = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem32 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem46 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem60 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem61 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem34 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem43 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem51 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabgroupMain = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.tabContactDetails = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup10 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem37 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem38 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem36 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem52 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem47 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem35 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem42 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem55 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem17 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem18 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem22 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem19 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem20 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem25 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem26 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem27 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem28 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem21 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem23 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem33 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem44 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup7 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem62 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleSeparator3 = New DevExpress.XtraLayout.SimpleSeparator()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.tabInfo = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem29 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem30 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleSeparator1 = New DevExpress.XtraLayout.SimpleSeparator()
        Me.SimpleSeparator2 = New DevExpress.XtraLayout.SimpleSeparator()
        Me.LayoutControlGroup9 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgLinkedClient = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem50 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabNotes = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem31 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabSales = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem41 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem53 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup12 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem39 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabVendorService = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup14 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.tabJobs = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem59 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabInterestLevel = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem40 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup6 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem45 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCIDN = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem49 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem48 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.item0 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem24 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciParentClient = New DevExpress.XtraLayout.LayoutControlItem()
        Me.RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlyoutPanel1 = New DevExpress.Utils.FlyoutPanel()
        Me.FlyoutPanelControl1 = New DevExpress.Utils.FlyoutPanelControl()
        Me.editClient = New Belnorex.BelnorexClientSimpleEdit()
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.layMain.SuspendLayout()
        CType(Me.gcSale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvSale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDisplayName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcLinkedClients, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvLinkedClients, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbteLinkAction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAEEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PritetroLinkEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luCompanyType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luTelstraIndustry.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luTelstraBusinessUnit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCIDN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployees.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYearEstablished.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AlertNoteEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReferenceEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact3FaxEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact3AltPhoneEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact3PhoneEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentsEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact2FaxEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact2AltPhoneEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact2PhoneEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact1EmailEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact1FaxEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact1AltPhoneEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact1PhoneEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainFaxEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainPhoneEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AccountStatusEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VendorEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SectorEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DealerEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IndustryEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AccountManagerEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact3EmailEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact3PositionEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact3DisplayNameEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact3LastNameEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact3FirstNameEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact2EmailEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact2PositionEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact2DisplayNameEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact2LastNameEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact2FirstNameEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact1LastNameEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact1FirstNameEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact1PositionEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WebsiteEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainEmailEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TradingNameEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LegalNameEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ABNEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ACNEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact1DisplayNameEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabgroupMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabContactDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleSeparator3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleSeparator2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgLinkedClient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabVendorService, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabJobs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabInterestLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCIDN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.item0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciParentClient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanel1.SuspendLayout()
        CType(Me.FlyoutPanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanelControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'layMain
        '
        Me.layMain.Controls.Add(Me.BelnorexGridInterestLevels1)
        Me.layMain.Controls.Add(Me.gcSale)
        Me.layMain.Controls.Add(Me.dockClient)
        Me.layMain.Controls.Add(Me.txtDisplayName)
        Me.layMain.Controls.Add(Me.gcLinkedClients)
        Me.layMain.Controls.Add(Me.clientParent)
        Me.layMain.Controls.Add(Me.txtAEEmail)
        Me.layMain.Controls.Add(Me.PritetroLinkEdit1)
        Me.layMain.Controls.Add(Me.luCompanyType)
        Me.layMain.Controls.Add(Me.luTelstraIndustry)
        Me.layMain.Controls.Add(Me.luTelstraBusinessUnit)
        Me.layMain.Controls.Add(Me.txtCIDN)
        Me.layMain.Controls.Add(Me.adrPostal)
        Me.layMain.Controls.Add(Me.txtEmployees)
        Me.layMain.Controls.Add(Me.txtYearEstablished)
        Me.layMain.Controls.Add(Me.BelnorexClientJob1)
        Me.layMain.Controls.Add(Me.adrStreet)
        Me.layMain.Controls.Add(Me.GridAttachment1)
        Me.layMain.Controls.Add(Me.GridNoteList1)
        Me.layMain.Controls.Add(Me.AlertNoteEdit)
        Me.layMain.Controls.Add(Me.ReferenceEdit)
        Me.layMain.Controls.Add(Me.Contact3FaxEdit)
        Me.layMain.Controls.Add(Me.Contact3AltPhoneEdit)
        Me.layMain.Controls.Add(Me.Contact3PhoneEdit)
        Me.layMain.Controls.Add(Me.CommentsEdit)
        Me.layMain.Controls.Add(Me.Contact2FaxEdit)
        Me.layMain.Controls.Add(Me.Contact2AltPhoneEdit)
        Me.layMain.Controls.Add(Me.Contact2PhoneEdit)
        Me.layMain.Controls.Add(Me.Contact1EmailEdit)
        Me.layMain.Controls.Add(Me.Contact1FaxEdit)
        Me.layMain.Controls.Add(Me.Contact1AltPhoneEdit)
        Me.layMain.Controls.Add(Me.Contact1PhoneEdit)
        Me.layMain.Controls.Add(Me.MainFaxEdit)
        Me.layMain.Controls.Add(Me.MainPhoneEdit)
        Me.layMain.Controls.Add(Me.AccountStatusEdit)
        Me.layMain.Controls.Add(Me.VendorEdit)
        Me.layMain.Controls.Add(Me.SectorEdit)
        Me.layMain.Controls.Add(Me.DealerEdit)
        Me.layMain.Controls.Add(Me.IndustryEdit)
        Me.layMain.Controls.Add(Me.AccountManagerEdit)
        Me.layMain.Controls.Add(Me.Contact3EmailEdit)
        Me.layMain.Controls.Add(Me.Contact3PositionEdit)
        Me.layMain.Controls.Add(Me.Contact3DisplayNameEdit)
        Me.layMain.Controls.Add(Me.Contact3LastNameEdit)
        Me.layMain.Controls.Add(Me.Contact3FirstNameEdit)
        Me.layMain.Controls.Add(Me.Contact2EmailEdit)
        Me.layMain.Controls.Add(Me.Contact2PositionEdit)
        Me.layMain.Controls.Add(Me.Contact2DisplayNameEdit)
        Me.layMain.Controls.Add(Me.Contact2LastNameEdit)
        Me.layMain.Controls.Add(Me.Contact2FirstNameEdit)
        Me.layMain.Controls.Add(Me.Contact1LastNameEdit)
        Me.layMain.Controls.Add(Me.Contact1FirstNameEdit)
        Me.layMain.Controls.Add(Me.Contact1PositionEdit)
        Me.layMain.Controls.Add(Me.WebsiteEdit)
        Me.layMain.Controls.Add(Me.MainEmailEdit)
        Me.layMain.Controls.Add(Me.TradingNameEdit)
        Me.layMain.Controls.Add(Me.LegalNameEdit)
        Me.layMain.Controls.Add(Me.ABNEdit)
        Me.layMain.Controls.Add(Me.ACNEdit)
        Me.layMain.Controls.Add(Me.Contact1DisplayNameEdit)
        Me.layMain.Location = New System.Drawing.Point(0, 67)
        Me.layMain.Name = "layMain"
        Me.layMain.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1383, 445, 704, 350)
        Me.layMain.Root = Me.LayoutControlGroup1
        Me.layMain.Size = New System.Drawing.Size(1050, 855)
        Me.layMain.TabIndex = 0
        Me.layMain.Text = "LayoutControl1"
        '
        'BelnorexGridInterestLevels1
        '
        Me.BelnorexGridInterestLevels1.Collection = Nothing
        Me.BelnorexGridInterestLevels1.IsReadOnly = False
        Me.BelnorexGridInterestLevels1.Location = New System.Drawing.Point(17, 379)
        Me.BelnorexGridInterestLevels1.Name = "BelnorexGridInterestLevels1"
        Me.BelnorexGridInterestLevels1.Size = New System.Drawing.Size(1016, 459)
        Me.BelnorexGridInterestLevels1.TabIndex = 121
        '
        'gcSale
        '
        Me.gcSale.Location = New System.Drawing.Point(17, 406)
        Me.gcSale.MainView = Me.gvSale
        Me.gcSale.MenuManager = Me.basebarManager
        Me.gcSale.Name = "gcSale"
        Me.gcSale.ShowOnlyPredefinedDetails = True
        Me.gcSale.Size = New System.Drawing.Size(1016, 432)
        Me.gcSale.TabIndex = 119
        Me.gcSale.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvSale})
        '
        'gvSale
        '
        Me.gvSale.GridControl = Me.gcSale
        Me.gvSale.Name = "gvSale"
        Me.gvSale.OptionsView.ShowGroupPanel = False
        '
        'dockClient
        '
        Me.dockClient.CausesValidation = False
        Me.dockClient.Location = New System.Drawing.Point(17, 379)
        Me.dockClient.Manager = Me.basebarManager
        Me.dockClient.Name = "dockClient"
        Me.dockClient.Size = New System.Drawing.Size(1016, 23)
        Me.dockClient.Text = "StandaloneBarDockControl1"
        '
        'txtDisplayName
        '
        Me.txtDisplayName.Location = New System.Drawing.Point(110, 114)
        Me.txtDisplayName.MenuManager = Me.basebarManager
        Me.txtDisplayName.Name = "txtDisplayName"
        Me.txtDisplayName.Size = New System.Drawing.Size(545, 20)
        Me.txtDisplayName.StyleController = Me.layMain
        Me.txtDisplayName.TabIndex = 118
        '
        'gcLinkedClients
        '
        Me.gcLinkedClients.Location = New System.Drawing.Point(29, 412)
        Me.gcLinkedClients.MainView = Me.gvLinkedClients
        Me.gcLinkedClients.MenuManager = Me.basebarManager
        Me.gcLinkedClients.Name = "gcLinkedClients"
        Me.gcLinkedClients.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.rbteLinkAction})
        Me.gcLinkedClients.ShowOnlyPredefinedDetails = True
        Me.gcLinkedClients.Size = New System.Drawing.Size(992, 414)
        Me.gcLinkedClients.TabIndex = 117
        Me.gcLinkedClients.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvLinkedClients})
        '
        'gvLinkedClients
        '
        Me.gvLinkedClients.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colLinkAction, Me.colLinkDisplayName, Me.colLinkTradingName, Me.colLinkCIDN, Me.colLinkAddress, Me.colLinkContact1DisplayName, Me.colLinkContact1Phone, Me.colLinkContact1Mobile, Me.colLinkContact1Email})
        Me.gvLinkedClients.GridControl = Me.gcLinkedClients
        Me.gvLinkedClients.Name = "gvLinkedClients"
        Me.gvLinkedClients.OptionsView.ColumnAutoWidth = False
        Me.gvLinkedClients.OptionsView.ShowGroupPanel = False
        '
        'colLinkAction
        '
        Me.colLinkAction.ColumnEdit = Me.rbteLinkAction
        Me.colLinkAction.Name = "colLinkAction"
        Me.colLinkAction.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLinkAction.OptionsColumn.AllowIncrementalSearch = False
        Me.colLinkAction.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLinkAction.OptionsColumn.AllowMove = False
        Me.colLinkAction.OptionsColumn.AllowShowHide = False
        Me.colLinkAction.OptionsColumn.AllowSize = False
        Me.colLinkAction.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLinkAction.Visible = True
        Me.colLinkAction.VisibleIndex = 0
        Me.colLinkAction.Width = 50
        '
        'rbteLinkAction
        '
        Me.rbteLinkAction.AutoHeight = False
        EditorButtonImageOptions1.Image = CType(resources.GetObject("EditorButtonImageOptions1.Image"), System.Drawing.Image)
        EditorButtonImageOptions2.Image = CType(resources.GetObject("EditorButtonImageOptions2.Image"), System.Drawing.Image)
        Me.rbteLinkAction.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Open", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "Open the client", "open", Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "Quick edit client details", "edit", Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.rbteLinkAction.Name = "rbteLinkAction"
        Me.rbteLinkAction.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'colLinkDisplayName
        '
        Me.colLinkDisplayName.Caption = "Trading Name"
        Me.colLinkDisplayName.Name = "colLinkDisplayName"
        Me.colLinkDisplayName.Visible = True
        Me.colLinkDisplayName.VisibleIndex = 1
        Me.colLinkDisplayName.Width = 109
        '
        'colLinkTradingName
        '
        Me.colLinkTradingName.Caption = "Trading Name"
        Me.colLinkTradingName.Name = "colLinkTradingName"
        Me.colLinkTradingName.Visible = True
        Me.colLinkTradingName.VisibleIndex = 2
        Me.colLinkTradingName.Width = 129
        '
        'colLinkCIDN
        '
        Me.colLinkCIDN.Caption = "CIDN"
        Me.colLinkCIDN.Name = "colLinkCIDN"
        Me.colLinkCIDN.Visible = True
        Me.colLinkCIDN.VisibleIndex = 3
        '
        'colLinkAddress
        '
        Me.colLinkAddress.Caption = "Address"
        Me.colLinkAddress.Name = "colLinkAddress"
        Me.colLinkAddress.Visible = True
        Me.colLinkAddress.VisibleIndex = 4
        Me.colLinkAddress.Width = 157
        '
        'colLinkContact1DisplayName
        '
        Me.colLinkContact1DisplayName.Caption = "Contact 1"
        Me.colLinkContact1DisplayName.Name = "colLinkContact1DisplayName"
        Me.colLinkContact1DisplayName.Visible = True
        Me.colLinkContact1DisplayName.VisibleIndex = 5
        Me.colLinkContact1DisplayName.Width = 95
        '
        'colLinkContact1Phone
        '
        Me.colLinkContact1Phone.Caption = "Contact 1 Phone"
        Me.colLinkContact1Phone.Name = "colLinkContact1Phone"
        Me.colLinkContact1Phone.Visible = True
        Me.colLinkContact1Phone.VisibleIndex = 6
        Me.colLinkContact1Phone.Width = 95
        '
        'colLinkContact1Mobile
        '
        Me.colLinkContact1Mobile.Caption = "Contact 1 Mobile"
        Me.colLinkContact1Mobile.Name = "colLinkContact1Mobile"
        Me.colLinkContact1Mobile.Visible = True
        Me.colLinkContact1Mobile.VisibleIndex = 7
        Me.colLinkContact1Mobile.Width = 94
        '
        'colLinkContact1Email
        '
        Me.colLinkContact1Email.Caption = "Contact 1 Email"
        Me.colLinkContact1Email.Name = "colLinkContact1Email"
        Me.colLinkContact1Email.Visible = True
        Me.colLinkContact1Email.VisibleIndex = 8
        Me.colLinkContact1Email.Width = 106
        '
        'clientParent
        '
        Me.clientParent.Client = Nothing
        Me.clientParent.Collapsed = True
        Me.clientParent.IsReadOnly = False
        Me.clientParent.Location = New System.Drawing.Point(12, 12)
        Me.clientParent.Name = "clientParent"
        Me.clientParent.Session = Nothing
        Me.clientParent.Size = New System.Drawing.Size(655, 65)
        Me.clientParent.TabIndex = 116
        Me.clientParent.TextCaption = "Parent Client:"
        '
        'txtAEEmail
        '
        Me.txtAEEmail.Location = New System.Drawing.Point(790, 210)
        Me.txtAEEmail.Name = "txtAEEmail"
        Me.txtAEEmail.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OpenText)})
        Me.txtAEEmail.Properties.SingleClick = False
        Me.txtAEEmail.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.txtAEEmail.Size = New System.Drawing.Size(236, 20)
        Me.txtAEEmail.StyleController = Me.layMain
        ToolTipTitleItem1.Text = "General Email"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = resources.GetString("ToolTipItem1.Text")
        ToolTipTitleItem2.LeftIndent = 6
        ToolTipTitleItem2.Text = "To set the anti-spam click on the arrow button on the right hand side of the fiel" &
    "d."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipTitleItem2)
        Me.txtAEEmail.SuperTip = SuperToolTip1
        Me.txtAEEmail.TabIndex = 85
        '
        'PritetroLinkEdit1
        '
        Me.PritetroLinkEdit1.Location = New System.Drawing.Point(790, 234)
        Me.PritetroLinkEdit1.MenuManager = Me.basebarManager
        Me.PritetroLinkEdit1.Name = "PritetroLinkEdit1"
        EditorButtonImageOptions3.Image = CType(resources.GetObject("EditorButtonImageOptions3.Image"), System.Drawing.Image)
        EditorButtonImageOptions4.Image = CType(resources.GetObject("EditorButtonImageOptions4.Image"), System.Drawing.Image)
        Me.PritetroLinkEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Update PRITETRO Tools", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "Update the linked PRITETRO Tools with the current Client information", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "View PRITETRO Links", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "View the PRITETRO tools linked to this client", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.PritetroLinkEdit1.Properties.Session = Nothing
        Me.PritetroLinkEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.PritetroLinkEdit1.Size = New System.Drawing.Size(236, 24)
        Me.PritetroLinkEdit1.StyleController = Me.layMain
        Me.PritetroLinkEdit1.TabIndex = 115
        '
        'luCompanyType
        '
        Me.luCompanyType.Location = New System.Drawing.Point(110, 264)
        Me.luCompanyType.MenuManager = Me.basebarManager
        Me.luCompanyType.Name = "luCompanyType"
        Me.luCompanyType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Repository)})
        Me.luCompanyType.Properties.NullText = ""
        Me.luCompanyType.Size = New System.Drawing.Size(256, 20)
        Me.luCompanyType.StyleController = Me.layMain
        Me.luCompanyType.TabIndex = 114
        '
        'luTelstraIndustry
        '
        Me.luTelstraIndustry.Location = New System.Drawing.Point(790, 162)
        Me.luTelstraIndustry.MenuManager = Me.basebarManager
        Me.luTelstraIndustry.Name = "luTelstraIndustry"
        Me.luTelstraIndustry.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Repository)})
        Me.luTelstraIndustry.Properties.NullText = ""
        Me.luTelstraIndustry.Size = New System.Drawing.Size(236, 20)
        Me.luTelstraIndustry.StyleController = Me.layMain
        Me.luTelstraIndustry.TabIndex = 113
        '
        'luTelstraBusinessUnit
        '
        Me.luTelstraBusinessUnit.Location = New System.Drawing.Point(790, 138)
        Me.luTelstraBusinessUnit.MenuManager = Me.basebarManager
        Me.luTelstraBusinessUnit.Name = "luTelstraBusinessUnit"
        Me.luTelstraBusinessUnit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Repository)})
        Me.luTelstraBusinessUnit.Properties.NullText = ""
        Me.luTelstraBusinessUnit.Size = New System.Drawing.Size(236, 20)
        Me.luTelstraBusinessUnit.StyleController = Me.layMain
        Me.luTelstraBusinessUnit.TabIndex = 112
        '
        'txtCIDN
        '
        Me.txtCIDN.Location = New System.Drawing.Point(790, 186)
        Me.txtCIDN.MenuManager = Me.basebarManager
        Me.txtCIDN.Name = "txtCIDN"
        Me.txtCIDN.Size = New System.Drawing.Size(236, 20)
        Me.txtCIDN.StyleController = Me.layMain
        Me.txtCIDN.TabIndex = 111
        '
        'adrPostal
        '
        Me.adrPostal.IsReadOnly = False
        LabelControlAppearanceObject1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        LabelControlAppearanceObject1.Options.UseFont = True
        Me.adrPostal.LabelAppearance = LabelControlAppearanceObject1
        Me.adrPostal.Location = New System.Drawing.Point(561, 488)
        Me.adrPostal.MinimumSize = New System.Drawing.Size(360, 0)
        Me.adrPostal.Name = "adrPostal"
        Me.adrPostal.Size = New System.Drawing.Size(467, 78)
        Me.adrPostal.TabIndex = 110
        Me.adrPostal.Text = "Postal Address:"
        '
        'txtEmployees
        '
        Me.txtEmployees.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtEmployees.Location = New System.Drawing.Point(283, 288)
        Me.txtEmployees.MenuManager = Me.basebarManager
        Me.txtEmployees.Name = "txtEmployees"
        Me.txtEmployees.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtEmployees.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtEmployees.Properties.SpinButtonIndex = 1
        Me.txtEmployees.Size = New System.Drawing.Size(83, 20)
        Me.txtEmployees.StyleController = Me.layMain
        Me.txtEmployees.TabIndex = 108
        '
        'txtYearEstablished
        '
        Me.txtYearEstablished.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtYearEstablished.Location = New System.Drawing.Point(110, 288)
        Me.txtYearEstablished.MenuManager = Me.basebarManager
        Me.txtYearEstablished.Name = "txtYearEstablished"
        Me.txtYearEstablished.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtYearEstablished.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtYearEstablished.Properties.SpinButtonIndex = 1
        Me.txtYearEstablished.Size = New System.Drawing.Size(83, 20)
        Me.txtYearEstablished.StyleController = Me.layMain
        Me.txtYearEstablished.TabIndex = 107
        '
        'BelnorexClientJob1
        '
        Me.BelnorexClientJob1.Client = Nothing
        Me.BelnorexClientJob1.IsReadOnly = False
        Me.BelnorexClientJob1.Location = New System.Drawing.Point(17, 379)
        Me.BelnorexClientJob1.Name = "BelnorexClientJob1"
        Me.BelnorexClientJob1.Size = New System.Drawing.Size(1016, 459)
        Me.BelnorexClientJob1.TabIndex = 105
        '
        'adrStreet
        '
        Me.adrStreet.IsReadOnly = False
        LabelControlAppearanceObject2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        LabelControlAppearanceObject2.Options.UseFont = True
        Me.adrStreet.LabelAppearance = LabelControlAppearanceObject2
        Me.adrStreet.Location = New System.Drawing.Point(561, 405)
        Me.adrStreet.MinimumSize = New System.Drawing.Size(360, 0)
        Me.adrStreet.Name = "adrStreet"
        Me.adrStreet.Size = New System.Drawing.Size(467, 78)
        Me.adrStreet.TabIndex = 109
        Me.adrStreet.Text = "Street Address:"
        '
        'GridAttachment1
        '
        Me.GridAttachment1.DetailItem = Nothing
        Me.GridAttachment1.IsReadOnly = False
        Me.GridAttachment1.Location = New System.Drawing.Point(17, 379)
        Me.GridAttachment1.Name = "GridAttachment1"
        Me.GridAttachment1.Size = New System.Drawing.Size(1016, 459)
        Me.GridAttachment1.TabIndex = 98
        '
        'GridNoteList1
        '
        Me.GridNoteList1.Collection = Nothing
        Me.GridNoteList1.IsReadOnly = False
        Me.GridNoteList1.Location = New System.Drawing.Point(17, 379)
        Me.GridNoteList1.MinimumSize = New System.Drawing.Size(430, 0)
        Me.GridNoteList1.Name = "GridNoteList1"
        Me.GridNoteList1.Size = New System.Drawing.Size(1016, 459)
        Me.GridNoteList1.TabIndex = 96
        '
        'AlertNoteEdit
        '
        Me.AlertNoteEdit.Location = New System.Drawing.Point(17, 480)
        Me.AlertNoteEdit.MinimumSize = New System.Drawing.Size(0, 45)
        Me.AlertNoteEdit.Name = "AlertNoteEdit"
        Me.AlertNoteEdit.Size = New System.Drawing.Size(1016, 59)
        Me.AlertNoteEdit.StyleController = Me.layMain
        ToolTipTitleItem3.Text = "Important Information"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "This section is used for important notes for the client. This note will popup whe" &
    "never a Sale or a Job is created for the client." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Notes that could be o" &
    "f importance: "
        ToolTipTitleItem4.LeftIndent = 6
        ToolTipTitleItem4.Text = """Please call first, guard dogs on site""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & """Client is on STOP CREDIT, please contact accounts"""
        SuperToolTip2.Items.Add(ToolTipTitleItem3)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.Items.Add(ToolTipTitleItem4)
        Me.AlertNoteEdit.SuperTip = SuperToolTip2
        Me.AlertNoteEdit.TabIndex = 94
        '
        'ReferenceEdit
        '
        Me.ReferenceEdit.Location = New System.Drawing.Point(17, 560)
        Me.ReferenceEdit.MinimumSize = New System.Drawing.Size(0, 45)
        Me.ReferenceEdit.Name = "ReferenceEdit"
        Me.ReferenceEdit.Size = New System.Drawing.Size(1016, 278)
        Me.ReferenceEdit.StyleController = Me.layMain
        ToolTipTitleItem5.Text = "Reference Numbers"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "This section can be used to store information regarding dial in codes to a clients" &
    " system or any type of account reference numbers. This could be for the clients " &
    "carrier or ISP. "
        SuperToolTip3.Items.Add(ToolTipTitleItem5)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.ReferenceEdit.SuperTip = SuperToolTip3
        Me.ReferenceEdit.TabIndex = 92
        Me.ReferenceEdit.ToolTip = "This section can be used to store important reference numbers for the customer. T" &
    "his could be codes to enter the building, carrier account numbers, etc."
        '
        'Contact3FaxEdit
        '
        Me.Contact3FaxEdit.Location = New System.Drawing.Point(134, 757)
        Me.Contact3FaxEdit.Name = "Contact3FaxEdit"
        Me.Contact3FaxEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OpenText)})
        Me.Contact3FaxEdit.Size = New System.Drawing.Size(147, 20)
        Me.Contact3FaxEdit.StyleController = Me.layMain
        Me.Contact3FaxEdit.TabIndex = 90
        '
        'Contact3AltPhoneEdit
        '
        Me.Contact3AltPhoneEdit.Location = New System.Drawing.Point(392, 733)
        Me.Contact3AltPhoneEdit.Name = "Contact3AltPhoneEdit"
        Me.Contact3AltPhoneEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OpenText)})
        Me.Contact3AltPhoneEdit.Size = New System.Drawing.Size(150, 20)
        Me.Contact3AltPhoneEdit.StyleController = Me.layMain
        Me.Contact3AltPhoneEdit.TabIndex = 89
        '
        'Contact3PhoneEdit
        '
        Me.Contact3PhoneEdit.Location = New System.Drawing.Point(134, 733)
        Me.Contact3PhoneEdit.Name = "Contact3PhoneEdit"
        Me.Contact3PhoneEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OpenText)})
        Me.Contact3PhoneEdit.Size = New System.Drawing.Size(147, 20)
        Me.Contact3PhoneEdit.StyleController = Me.layMain
        Me.Contact3PhoneEdit.TabIndex = 88
        '
        'CommentsEdit
        '
        Me.CommentsEdit.Location = New System.Drawing.Point(17, 397)
        Me.CommentsEdit.MinimumSize = New System.Drawing.Size(0, 30)
        Me.CommentsEdit.Name = "CommentsEdit"
        Me.CommentsEdit.Size = New System.Drawing.Size(1016, 60)
        Me.CommentsEdit.StyleController = Me.layMain
        ToolTipTitleItem6.Text = "General Information"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "In this section you can specify specfic notes on the client. This could be inform" &
    "ation regarding the type of phone system the client has and how many extension."
        SuperToolTip4.Items.Add(ToolTipTitleItem6)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.CommentsEdit.SuperTip = SuperToolTip4
        Me.CommentsEdit.TabIndex = 93
        '
        'Contact2FaxEdit
        '
        Me.Contact2FaxEdit.Location = New System.Drawing.Point(134, 630)
        Me.Contact2FaxEdit.Name = "Contact2FaxEdit"
        Me.Contact2FaxEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OpenText)})
        Me.Contact2FaxEdit.Size = New System.Drawing.Size(147, 20)
        Me.Contact2FaxEdit.StyleController = Me.layMain
        Me.Contact2FaxEdit.TabIndex = 87
        '
        'Contact2AltPhoneEdit
        '
        Me.Contact2AltPhoneEdit.Location = New System.Drawing.Point(392, 606)
        Me.Contact2AltPhoneEdit.Name = "Contact2AltPhoneEdit"
        Me.Contact2AltPhoneEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OpenText)})
        Me.Contact2AltPhoneEdit.Size = New System.Drawing.Size(150, 20)
        Me.Contact2AltPhoneEdit.StyleController = Me.layMain
        Me.Contact2AltPhoneEdit.TabIndex = 86
        '
        'Contact2PhoneEdit
        '
        Me.Contact2PhoneEdit.Location = New System.Drawing.Point(134, 606)
        Me.Contact2PhoneEdit.Name = "Contact2PhoneEdit"
        Me.Contact2PhoneEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OpenText)})
        Me.Contact2PhoneEdit.Size = New System.Drawing.Size(147, 20)
        Me.Contact2PhoneEdit.StyleController = Me.layMain
        Me.Contact2PhoneEdit.TabIndex = 85
        '
        'Contact1EmailEdit
        '
        Me.Contact1EmailEdit.Location = New System.Drawing.Point(392, 503)
        Me.Contact1EmailEdit.Name = "Contact1EmailEdit"
        Me.Contact1EmailEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OpenText)})
        Me.Contact1EmailEdit.Properties.SingleClick = False
        Me.Contact1EmailEdit.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.Contact1EmailEdit.Size = New System.Drawing.Size(150, 20)
        Me.Contact1EmailEdit.StyleController = Me.layMain
        Me.Contact1EmailEdit.TabIndex = 83
        '
        'Contact1FaxEdit
        '
        Me.Contact1FaxEdit.Location = New System.Drawing.Point(134, 503)
        Me.Contact1FaxEdit.Name = "Contact1FaxEdit"
        Me.Contact1FaxEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OpenText)})
        Me.Contact1FaxEdit.Size = New System.Drawing.Size(147, 20)
        Me.Contact1FaxEdit.StyleController = Me.layMain
        Me.Contact1FaxEdit.TabIndex = 82
        '
        'Contact1AltPhoneEdit
        '
        Me.Contact1AltPhoneEdit.Location = New System.Drawing.Point(392, 479)
        Me.Contact1AltPhoneEdit.Name = "Contact1AltPhoneEdit"
        Me.Contact1AltPhoneEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OpenText)})
        Me.Contact1AltPhoneEdit.Size = New System.Drawing.Size(150, 20)
        Me.Contact1AltPhoneEdit.StyleController = Me.layMain
        Me.Contact1AltPhoneEdit.TabIndex = 81
        '
        'Contact1PhoneEdit
        '
        Me.Contact1PhoneEdit.Location = New System.Drawing.Point(134, 479)
        Me.Contact1PhoneEdit.Name = "Contact1PhoneEdit"
        Me.Contact1PhoneEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OpenText)})
        Me.Contact1PhoneEdit.Size = New System.Drawing.Size(147, 20)
        Me.Contact1PhoneEdit.StyleController = Me.layMain
        Me.Contact1PhoneEdit.TabIndex = 80
        '
        'MainFaxEdit
        '
        Me.MainFaxEdit.Location = New System.Drawing.Point(456, 240)
        Me.MainFaxEdit.Name = "MainFaxEdit"
        Me.MainFaxEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OpenText)})
        Me.MainFaxEdit.Size = New System.Drawing.Size(199, 20)
        Me.MainFaxEdit.StyleController = Me.layMain
        ToolTipTitleItem7.Text = "Office Fax"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "Input the company's main fax number."
        ToolTipTitleItem8.LeftIndent = 6
        ToolTipTitleItem8.Text = "To set the anti-spam click on the arrow button on the right hand side of the fiel" &
    "d."
        SuperToolTip5.Items.Add(ToolTipTitleItem7)
        SuperToolTip5.Items.Add(ToolTipItem5)
        SuperToolTip5.Items.Add(ToolTipTitleItem8)
        Me.MainFaxEdit.SuperTip = SuperToolTip5
        Me.MainFaxEdit.TabIndex = 78
        '
        'MainPhoneEdit
        '
        Me.MainPhoneEdit.Location = New System.Drawing.Point(456, 216)
        Me.MainPhoneEdit.Name = "MainPhoneEdit"
        Me.MainPhoneEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OpenText)})
        Me.MainPhoneEdit.Size = New System.Drawing.Size(199, 20)
        Me.MainPhoneEdit.StyleController = Me.layMain
        ToolTipTitleItem9.Text = "Office Phone"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "Input the company's main phone number."
        ToolTipTitleItem10.LeftIndent = 6
        ToolTipTitleItem10.Text = "To set the anti-spam click on the arrow button on the right hand side of the fiel" &
    "d."
        SuperToolTip6.Items.Add(ToolTipTitleItem9)
        SuperToolTip6.Items.Add(ToolTipItem6)
        SuperToolTip6.Items.Add(ToolTipTitleItem10)
        Me.MainPhoneEdit.SuperTip = SuperToolTip6
        Me.MainPhoneEdit.TabIndex = 76
        Me.MainPhoneEdit.ToolTip = "This section you can add client assets from previous sales or from manual entry"
        '
        'AccountStatusEdit
        '
        Me.AccountStatusEdit.Location = New System.Drawing.Point(110, 312)
        Me.AccountStatusEdit.Name = "AccountStatusEdit"
        Me.AccountStatusEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Repository)})
        Me.AccountStatusEdit.Properties.NullText = ""
        Me.AccountStatusEdit.Size = New System.Drawing.Size(256, 20)
        Me.AccountStatusEdit.StyleController = Me.layMain
        ToolTipTitleItem11.Text = "Account Status"
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "This is used for the status of the client's account. If the client hasn't paid the" &
    "ir account you can set this to STOP."
        SuperToolTip7.Items.Add(ToolTipTitleItem11)
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.AccountStatusEdit.SuperTip = SuperToolTip7
        Me.AccountStatusEdit.TabIndex = 74
        Me.AccountStatusEdit.ToolTip = "Here you can set the account status for the customer. (Eg. COD, STOP, Account, PO" &
    " Required, etc)."
        '
        'VendorEdit
        '
        Me.VendorEdit.AllowHtmlTextInToolTip = DevExpress.Utils.DefaultBoolean.[True]
        Me.VendorEdit.Location = New System.Drawing.Point(456, 312)
        Me.VendorEdit.Name = "VendorEdit"
        Me.VendorEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Repository)})
        Me.VendorEdit.Properties.NullText = ""
        Me.VendorEdit.Size = New System.Drawing.Size(199, 20)
        Me.VendorEdit.StyleController = Me.layMain
        ToolTipTitleItem12.Text = "Vendor"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "If the client is from a assocatied company (such as NEC) then you can select a Ve" &
    "ndor for the client. "
        SuperToolTip8.Items.Add(ToolTipTitleItem12)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.VendorEdit.SuperTip = SuperToolTip8
        Me.VendorEdit.TabIndex = 73
        Me.VendorEdit.ToolTip = resources.GetString("VendorEdit.ToolTip")
        '
        'SectorEdit
        '
        Me.SectorEdit.Location = New System.Drawing.Point(110, 216)
        Me.SectorEdit.Name = "SectorEdit"
        Me.SectorEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Repository)})
        Me.SectorEdit.Properties.NullText = ""
        Me.SectorEdit.Size = New System.Drawing.Size(256, 20)
        Me.SectorEdit.StyleController = Me.layMain
        ToolTipTitleItem13.Text = "Sector"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "This is where you can input in details about the sector in which the company opera" &
    "tes. This can come in handy when filter searching. "
        SuperToolTip9.Items.Add(ToolTipTitleItem13)
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.SectorEdit.SuperTip = SuperToolTip9
        Me.SectorEdit.TabIndex = 72
        '
        'DealerEdit
        '
        Me.DealerEdit.Location = New System.Drawing.Point(790, 45)
        Me.DealerEdit.Name = "DealerEdit"
        Me.DealerEdit.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.DealerEdit.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.DealerEdit.Properties.Appearance.Options.UseFont = True
        Me.DealerEdit.Properties.Appearance.Options.UseForeColor = True
        Me.DealerEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Repository)})
        Me.DealerEdit.Properties.NullText = ""
        Me.DealerEdit.Size = New System.Drawing.Size(236, 20)
        Me.DealerEdit.StyleController = Me.layMain
        ToolTipTitleItem14.Text = "Dealer Details"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "This section is where you can assign the client to a particular dealer. This will" &
    " set the client to only being able to be viewed by the dealer assigned. "
        SuperToolTip10.Items.Add(ToolTipTitleItem14)
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.DealerEdit.SuperTip = SuperToolTip10
        Me.DealerEdit.TabIndex = 71
        Me.DealerEdit.ToolTip = "Select a branch or dealer to assign the customer to. This will make the customer " &
    "visable to the branch/dealer if you have security on the groups."
        '
        'IndustryEdit
        '
        Me.IndustryEdit.Location = New System.Drawing.Point(110, 240)
        Me.IndustryEdit.Name = "IndustryEdit"
        Me.IndustryEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Repository)})
        Me.IndustryEdit.Properties.NullText = ""
        Me.IndustryEdit.Size = New System.Drawing.Size(256, 20)
        Me.IndustryEdit.StyleController = Me.layMain
        ToolTipTitleItem15.Text = "Industry"
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "This is where you can input in details about the industry in which the company op" &
    "erates. This can come in handy when filter searching. "
        SuperToolTip11.Items.Add(ToolTipTitleItem15)
        SuperToolTip11.Items.Add(ToolTipItem11)
        Me.IndustryEdit.SuperTip = SuperToolTip11
        Me.IndustryEdit.TabIndex = 70
        '
        'AccountManagerEdit
        '
        Me.AccountManagerEdit.Location = New System.Drawing.Point(790, 69)
        Me.AccountManagerEdit.Name = "AccountManagerEdit"
        Me.AccountManagerEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Repository)})
        Me.AccountManagerEdit.Properties.NullText = ""
        Me.AccountManagerEdit.Size = New System.Drawing.Size(236, 20)
        Me.AccountManagerEdit.StyleController = Me.layMain
        ToolTipTitleItem16.Text = "Account Manager"
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "When set this client can only be edited by the account manager. "
        SuperToolTip12.Items.Add(ToolTipTitleItem16)
        SuperToolTip12.Items.Add(ToolTipItem12)
        Me.AccountManagerEdit.SuperTip = SuperToolTip12
        Me.AccountManagerEdit.TabIndex = 68
        Me.AccountManagerEdit.ToolTip = "Select an account manager for the customer. This will be the sales person who dea" &
    "ls with this customer. "
        '
        'Contact3EmailEdit
        '
        Me.Contact3EmailEdit.Location = New System.Drawing.Point(392, 757)
        Me.Contact3EmailEdit.Name = "Contact3EmailEdit"
        Me.Contact3EmailEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OpenText)})
        Me.Contact3EmailEdit.Properties.SingleClick = False
        Me.Contact3EmailEdit.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.Contact3EmailEdit.Size = New System.Drawing.Size(150, 20)
        Me.Contact3EmailEdit.StyleController = Me.layMain
        Me.Contact3EmailEdit.TabIndex = 46
        '
        'Contact3PositionEdit
        '
        Me.Contact3PositionEdit.Location = New System.Drawing.Point(392, 685)
        Me.Contact3PositionEdit.Name = "Contact3PositionEdit"
        Me.Contact3PositionEdit.Size = New System.Drawing.Size(150, 20)
        Me.Contact3PositionEdit.StyleController = Me.layMain
        Me.Contact3PositionEdit.TabIndex = 42
        '
        'Contact3DisplayNameEdit
        '
        Me.Contact3DisplayNameEdit.Location = New System.Drawing.Point(134, 685)
        Me.Contact3DisplayNameEdit.Name = "Contact3DisplayNameEdit"
        Me.Contact3DisplayNameEdit.Size = New System.Drawing.Size(147, 20)
        Me.Contact3DisplayNameEdit.StyleController = Me.layMain
        Me.Contact3DisplayNameEdit.TabIndex = 41
        '
        'Contact3LastNameEdit
        '
        Me.Contact3LastNameEdit.Location = New System.Drawing.Point(392, 709)
        Me.Contact3LastNameEdit.Name = "Contact3LastNameEdit"
        Me.Contact3LastNameEdit.Size = New System.Drawing.Size(150, 20)
        Me.Contact3LastNameEdit.StyleController = Me.layMain
        Me.Contact3LastNameEdit.TabIndex = 40
        '
        'Contact3FirstNameEdit
        '
        Me.Contact3FirstNameEdit.Location = New System.Drawing.Point(134, 709)
        Me.Contact3FirstNameEdit.Name = "Contact3FirstNameEdit"
        Me.Contact3FirstNameEdit.Size = New System.Drawing.Size(147, 20)
        Me.Contact3FirstNameEdit.StyleController = Me.layMain
        Me.Contact3FirstNameEdit.TabIndex = 39
        '
        'Contact2EmailEdit
        '
        Me.Contact2EmailEdit.Location = New System.Drawing.Point(392, 630)
        Me.Contact2EmailEdit.Name = "Contact2EmailEdit"
        Me.Contact2EmailEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OpenText)})
        Me.Contact2EmailEdit.Properties.SingleClick = False
        Me.Contact2EmailEdit.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.Contact2EmailEdit.Size = New System.Drawing.Size(150, 20)
        Me.Contact2EmailEdit.StyleController = Me.layMain
        Me.Contact2EmailEdit.TabIndex = 37
        '
        'Contact2PositionEdit
        '
        Me.Contact2PositionEdit.Location = New System.Drawing.Point(392, 558)
        Me.Contact2PositionEdit.Name = "Contact2PositionEdit"
        Me.Contact2PositionEdit.Size = New System.Drawing.Size(150, 20)
        Me.Contact2PositionEdit.StyleController = Me.layMain
        Me.Contact2PositionEdit.TabIndex = 32
        '
        'Contact2DisplayNameEdit
        '
        Me.Contact2DisplayNameEdit.Location = New System.Drawing.Point(134, 558)
        Me.Contact2DisplayNameEdit.Name = "Contact2DisplayNameEdit"
        Me.Contact2DisplayNameEdit.Size = New System.Drawing.Size(147, 20)
        Me.Contact2DisplayNameEdit.StyleController = Me.layMain
        Me.Contact2DisplayNameEdit.TabIndex = 31
        '
        'Contact2LastNameEdit
        '
        Me.Contact2LastNameEdit.Location = New System.Drawing.Point(392, 582)
        Me.Contact2LastNameEdit.Name = "Contact2LastNameEdit"
        Me.Contact2LastNameEdit.Size = New System.Drawing.Size(150, 20)
        Me.Contact2LastNameEdit.StyleController = Me.layMain
        Me.Contact2LastNameEdit.TabIndex = 30
        '
        'Contact2FirstNameEdit
        '
        Me.Contact2FirstNameEdit.Location = New System.Drawing.Point(134, 582)
        Me.Contact2FirstNameEdit.Name = "Contact2FirstNameEdit"
        Me.Contact2FirstNameEdit.Size = New System.Drawing.Size(147, 20)
        Me.Contact2FirstNameEdit.StyleController = Me.layMain
        Me.Contact2FirstNameEdit.TabIndex = 29
        '
        'Contact1LastNameEdit
        '
        Me.Contact1LastNameEdit.Location = New System.Drawing.Point(392, 455)
        Me.Contact1LastNameEdit.Name = "Contact1LastNameEdit"
        Me.Contact1LastNameEdit.Size = New System.Drawing.Size(150, 20)
        Me.Contact1LastNameEdit.StyleController = Me.layMain
        Me.Contact1LastNameEdit.TabIndex = 22
        '
        'Contact1FirstNameEdit
        '
        Me.Contact1FirstNameEdit.Location = New System.Drawing.Point(134, 455)
        Me.Contact1FirstNameEdit.Name = "Contact1FirstNameEdit"
        Me.Contact1FirstNameEdit.Size = New System.Drawing.Size(147, 20)
        Me.Contact1FirstNameEdit.StyleController = Me.layMain
        Me.Contact1FirstNameEdit.TabIndex = 21
        '
        'Contact1PositionEdit
        '
        Me.Contact1PositionEdit.Location = New System.Drawing.Point(392, 431)
        Me.Contact1PositionEdit.Name = "Contact1PositionEdit"
        Me.Contact1PositionEdit.Size = New System.Drawing.Size(150, 20)
        Me.Contact1PositionEdit.StyleController = Me.layMain
        Me.Contact1PositionEdit.TabIndex = 20
        '
        'WebsiteEdit
        '
        Me.WebsiteEdit.Location = New System.Drawing.Point(456, 288)
        Me.WebsiteEdit.Name = "WebsiteEdit"
        Me.WebsiteEdit.Properties.SingleClick = False
        Me.WebsiteEdit.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.WebsiteEdit.Size = New System.Drawing.Size(199, 20)
        Me.WebsiteEdit.StyleController = Me.layMain
        ToolTipTitleItem17.Text = "Website"
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "Type in the company's website address."
        SuperToolTip13.Items.Add(ToolTipTitleItem17)
        SuperToolTip13.Items.Add(ToolTipItem13)
        Me.WebsiteEdit.SuperTip = SuperToolTip13
        Me.WebsiteEdit.TabIndex = 11
        '
        'MainEmailEdit
        '
        Me.MainEmailEdit.Location = New System.Drawing.Point(456, 264)
        Me.MainEmailEdit.Name = "MainEmailEdit"
        Me.MainEmailEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OpenText)})
        Me.MainEmailEdit.Properties.SingleClick = False
        Me.MainEmailEdit.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.MainEmailEdit.Size = New System.Drawing.Size(199, 20)
        Me.MainEmailEdit.StyleController = Me.layMain
        ToolTipTitleItem18.Text = "General Email"
        ToolTipItem14.LeftIndent = 6
        ToolTipItem14.Text = resources.GetString("ToolTipItem14.Text")
        ToolTipTitleItem19.LeftIndent = 6
        ToolTipTitleItem19.Text = "To set the anti-spam click on the arrow button on the right hand side of the fiel" &
    "d."
        SuperToolTip14.Items.Add(ToolTipTitleItem18)
        SuperToolTip14.Items.Add(ToolTipItem14)
        SuperToolTip14.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip14.Items.Add(ToolTipTitleItem19)
        Me.MainEmailEdit.SuperTip = SuperToolTip14
        Me.MainEmailEdit.TabIndex = 8
        '
        'TradingNameEdit
        '
        Me.TradingNameEdit.Location = New System.Drawing.Point(110, 138)
        Me.TradingNameEdit.Name = "TradingNameEdit"
        Me.TradingNameEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "ABR", -1, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "Check with ABR, obtain Legal Name, ABN and ACN", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.TradingNameEdit.Size = New System.Drawing.Size(545, 22)
        Me.TradingNameEdit.StyleController = Me.layMain
        ToolTipTitleItem20.Text = "Trading Name"
        ToolTipItem15.LeftIndent = 6
        ToolTipItem15.Text = "This is the name that the company trades under. You can use the ABR button to doub" &
    "le check this information. "
        ToolTipTitleItem21.LeftIndent = 6
        ToolTipTitleItem21.Text = "Alternatively, you can go to www.abr.gov.au"
        SuperToolTip15.Items.Add(ToolTipTitleItem20)
        SuperToolTip15.Items.Add(ToolTipItem15)
        SuperToolTip15.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip15.Items.Add(ToolTipTitleItem21)
        Me.TradingNameEdit.SuperTip = SuperToolTip15
        Me.TradingNameEdit.TabIndex = 4
        '
        'LegalNameEdit
        '
        Me.LegalNameEdit.Location = New System.Drawing.Point(110, 164)
        Me.LegalNameEdit.Name = "LegalNameEdit"
        Me.LegalNameEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "ABR", -1, True, True, False, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "Check with ABR, obtain Legal Name, ABN and ACN", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.LegalNameEdit.Size = New System.Drawing.Size(545, 22)
        Me.LegalNameEdit.StyleController = Me.layMain
        ToolTipTitleItem22.Text = "Legal Name"
        ToolTipItem16.LeftIndent = 6
        ToolTipItem16.Text = "The Legal name of a company can vary from the Trading name. Some companies may hav" &
    "e the Legal name of JOHN CITIZEN & MARY SAMPLE but are trading as Harbourside " &
    "Cafe"
        SuperToolTip16.Items.Add(ToolTipTitleItem22)
        SuperToolTip16.Items.Add(ToolTipItem16)
        Me.LegalNameEdit.SuperTip = SuperToolTip16
        Me.LegalNameEdit.TabIndex = 5
        '
        'ABNEdit
        '
        Me.ABNEdit.Location = New System.Drawing.Point(110, 190)
        Me.ABNEdit.Name = "ABNEdit"
        Me.ABNEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "ABR", -1, True, True, False, EditorButtonImageOptions7, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "Check with ABR, obtain Legal Name, ABN and ACN", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.ABNEdit.Size = New System.Drawing.Size(256, 22)
        Me.ABNEdit.StyleController = Me.layMain
        ToolTipTitleItem23.Text = "ABN"
        ToolTipItem17.LeftIndent = 6
        ToolTipItem17.Text = "The ABN is the Australian Business Number. Click on the ABR number to search the A" &
    "BR database for the company."
        SuperToolTip17.Items.Add(ToolTipTitleItem23)
        SuperToolTip17.Items.Add(ToolTipItem17)
        Me.ABNEdit.SuperTip = SuperToolTip17
        Me.ABNEdit.TabIndex = 16
        '
        'ACNEdit
        '
        Me.ACNEdit.Location = New System.Drawing.Point(456, 190)
        Me.ACNEdit.Name = "ACNEdit"
        Me.ACNEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "ABR", -1, True, True, False, EditorButtonImageOptions8, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject29, SerializableAppearanceObject30, SerializableAppearanceObject31, SerializableAppearanceObject32, "Check with ABR, obtain Legal Name, ABN and ACN", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.ACNEdit.Size = New System.Drawing.Size(199, 22)
        Me.ACNEdit.StyleController = Me.layMain
        ToolTipTitleItem24.Text = "ACN"
        ToolTipItem18.LeftIndent = 6
        ToolTipItem18.Text = "The ACN is the Australian Company Number. Click on the ABR number to search the A" &
    "BR database for the company. Or alernaively you can search www.asic.gov.au"
        SuperToolTip18.Items.Add(ToolTipTitleItem24)
        SuperToolTip18.Items.Add(ToolTipItem18)
        Me.ACNEdit.SuperTip = SuperToolTip18
        Me.ACNEdit.TabIndex = 17
        '
        'Contact1DisplayNameEdit
        '
        Me.Contact1DisplayNameEdit.Location = New System.Drawing.Point(134, 431)
        Me.Contact1DisplayNameEdit.Name = "Contact1DisplayNameEdit"
        Me.Contact1DisplayNameEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.Contact1DisplayNameEdit.Size = New System.Drawing.Size(147, 20)
        Me.Contact1DisplayNameEdit.StyleController = Me.layMain
        Me.Contact1DisplayNameEdit.TabIndex = 19
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "Root"
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.tabGeneral, Me.tabgroupMain, Me.LayoutControlGroup6, Me.item0, Me.lciParentClient})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1050, 855)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'tabGeneral
        '
        Me.tabGeneral.CaptionImageOptions.Image = CType(resources.GetObject("tabGeneral.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.tabGeneral.CustomizationFormText = "General Details"
        Me.tabGeneral.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem13, Me.LayoutControlItem12, Me.LayoutControlItem7, Me.LayoutControlItem3, Me.LayoutControlItem32, Me.LayoutControlItem9, Me.LayoutControlItem46, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.LayoutControlItem60, Me.LayoutControlItem61, Me.LayoutControlItem34, Me.LayoutControlItem43, Me.LayoutControlItem51, Me.LayoutControlItem2, Me.LayoutControlItem1})
        Me.tabGeneral.Location = New System.Drawing.Point(0, 69)
        Me.tabGeneral.Name = "tabGeneral"
        Me.tabGeneral.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.tabGeneral.Size = New System.Drawing.Size(659, 267)
        Me.tabGeneral.Text = "Company Details"
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.ACNEdit
        Me.LayoutControlItem13.CustomizationFormText = "ACN:"
        Me.LayoutControlItem13.Location = New System.Drawing.Point(346, 76)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(289, 26)
        Me.LayoutControlItem13.Text = "ACN:"
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(83, 13)
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.ABNEdit
        Me.LayoutControlItem12.CustomizationFormText = "ABN:"
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 76)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(346, 26)
        Me.LayoutControlItem12.Text = "ABN:"
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(83, 13)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.MainPhoneEdit
        Me.LayoutControlItem7.CustomizationFormText = "Office Phone:"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(346, 102)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(289, 24)
        Me.LayoutControlItem7.Text = "Office Phone:"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(83, 13)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.MainFaxEdit
        Me.LayoutControlItem3.CustomizationFormText = "Office Fax"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(346, 126)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(289, 24)
        Me.LayoutControlItem3.Text = "Office Fax"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(83, 13)
        '
        'LayoutControlItem32
        '
        Me.LayoutControlItem32.Control = Me.SectorEdit
        Me.LayoutControlItem32.CustomizationFormText = "Sector:"
        Me.LayoutControlItem32.Location = New System.Drawing.Point(0, 102)
        Me.LayoutControlItem32.Name = "LayoutControlItem32"
        Me.LayoutControlItem32.Size = New System.Drawing.Size(346, 24)
        Me.LayoutControlItem32.Text = "Sector:"
        Me.LayoutControlItem32.TextSize = New System.Drawing.Size(83, 13)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.IndustryEdit
        Me.LayoutControlItem9.CustomizationFormText = "Industry:"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 126)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(346, 24)
        Me.LayoutControlItem9.Text = "Industry:"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(83, 13)
        '
        'LayoutControlItem46
        '
        Me.LayoutControlItem46.Control = Me.luCompanyType
        Me.LayoutControlItem46.Location = New System.Drawing.Point(0, 150)
        Me.LayoutControlItem46.Name = "LayoutControlItem46"
        Me.LayoutControlItem46.Size = New System.Drawing.Size(346, 24)
        Me.LayoutControlItem46.Text = "Company Type:"
        Me.LayoutControlItem46.TextSize = New System.Drawing.Size(83, 13)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.MainEmailEdit
        Me.LayoutControlItem5.CustomizationFormText = "General Email:"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(346, 150)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(289, 24)
        Me.LayoutControlItem5.Text = "General Email:"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(83, 13)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.WebsiteEdit
        Me.LayoutControlItem6.CustomizationFormText = "Website:"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(346, 174)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(289, 24)
        Me.LayoutControlItem6.Text = "Website:"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(83, 13)
        '
        'LayoutControlItem60
        '
        Me.LayoutControlItem60.Control = Me.txtYearEstablished
        Me.LayoutControlItem60.CustomizationFormText = "Year Established:"
        Me.LayoutControlItem60.Location = New System.Drawing.Point(0, 174)
        Me.LayoutControlItem60.Name = "LayoutControlItem60"
        Me.LayoutControlItem60.Size = New System.Drawing.Size(173, 24)
        Me.LayoutControlItem60.Text = "Year Established:"
        Me.LayoutControlItem60.TextSize = New System.Drawing.Size(83, 13)
        '
        'LayoutControlItem61
        '
        Me.LayoutControlItem61.Control = Me.txtEmployees
        Me.LayoutControlItem61.CustomizationFormText = "Employees:"
        Me.LayoutControlItem61.Location = New System.Drawing.Point(173, 174)
        Me.LayoutControlItem61.Name = "LayoutControlItem61"
        Me.LayoutControlItem61.Size = New System.Drawing.Size(173, 24)
        Me.LayoutControlItem61.Text = "Employees:"
        Me.LayoutControlItem61.TextSize = New System.Drawing.Size(83, 13)
        '
        'LayoutControlItem34
        '
        Me.LayoutControlItem34.Control = Me.VendorEdit
        Me.LayoutControlItem34.CustomizationFormText = "Vendor:"
        Me.LayoutControlItem34.Location = New System.Drawing.Point(346, 198)
        Me.LayoutControlItem34.Name = "LayoutControlItem34"
        Me.LayoutControlItem34.Size = New System.Drawing.Size(289, 24)
        Me.LayoutControlItem34.Text = "Vendor:"
        Me.LayoutControlItem34.TextSize = New System.Drawing.Size(83, 13)
        '
        'LayoutControlItem43
        '
        Me.LayoutControlItem43.Control = Me.AccountStatusEdit
        Me.LayoutControlItem43.CustomizationFormText = "Account Status:"
        Me.LayoutControlItem43.Location = New System.Drawing.Point(0, 198)
        Me.LayoutControlItem43.Name = "LayoutControlItem43"
        Me.LayoutControlItem43.Size = New System.Drawing.Size(346, 24)
        Me.LayoutControlItem43.Text = "Account Status:"
        Me.LayoutControlItem43.TextSize = New System.Drawing.Size(83, 13)
        '
        'LayoutControlItem51
        '
        Me.LayoutControlItem51.Control = Me.txtDisplayName
        Me.LayoutControlItem51.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem51.Name = "LayoutControlItem51"
        Me.LayoutControlItem51.Size = New System.Drawing.Size(635, 24)
        Me.LayoutControlItem51.Text = "Display Name:"
        Me.LayoutControlItem51.TextSize = New System.Drawing.Size(83, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.LegalNameEdit
        Me.LayoutControlItem2.CustomizationFormText = "Legal Name:"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 50)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(635, 26)
        Me.LayoutControlItem2.Text = "Legal Name:"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(83, 13)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.TradingNameEdit
        Me.LayoutControlItem1.CustomizationFormText = "Trading Name:"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(635, 26)
        Me.LayoutControlItem1.Text = "Trading Name:"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(83, 13)
        '
        'tabgroupMain
        '
        Me.tabgroupMain.CustomizationFormText = "TabbedControlGroup1"
        Me.tabgroupMain.Location = New System.Drawing.Point(0, 336)
        Me.tabgroupMain.Name = "tabgroupMain"
        Me.tabgroupMain.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.tabgroupMain.SelectedTabPage = Me.tabContactDetails
        Me.tabgroupMain.Size = New System.Drawing.Size(1030, 499)
        Me.tabgroupMain.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.tabInfo, Me.tabContactDetails, Me.LayoutControlGroup9, Me.tabNotes, Me.tabSales, Me.LayoutControlGroup12, Me.tabVendorService, Me.tabJobs, Me.tabInterestLevel})
        '
        'tabContactDetails
        '
        Me.tabContactDetails.CaptionImageOptions.Image = CType(resources.GetObject("tabContactDetails.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.tabContactDetails.CustomizationFormText = "Contact Details:"
        Me.tabContactDetails.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup5, Me.LayoutControlGroup7, Me.EmptySpaceItem1})
        Me.tabContactDetails.Location = New System.Drawing.Point(0, 0)
        Me.tabContactDetails.Name = "tabContactDetails"
        Me.tabContactDetails.Size = New System.Drawing.Size(1020, 463)
        Me.tabContactDetails.Text = "Contact Details"
        '
        'LayoutControlGroup5
        '
        Me.LayoutControlGroup5.CustomizationFormText = "Service Contact"
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup10, Me.LayoutControlGroup2, Me.LayoutControlGroup4})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
        Me.LayoutControlGroup5.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(539, 463)
        Me.LayoutControlGroup5.Text = "Contacts"
        '
        'LayoutControlGroup10
        '
        Me.LayoutControlGroup10.CustomizationFormText = "Service Contact:"
        Me.LayoutControlGroup10.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem37, Me.LayoutControlItem38, Me.LayoutControlItem36, Me.LayoutControlItem52, Me.LayoutControlItem47, Me.LayoutControlItem35, Me.LayoutControlItem42, Me.LayoutControlItem55})
        Me.LayoutControlGroup10.Location = New System.Drawing.Point(0, 254)
        Me.LayoutControlGroup10.Name = "LayoutControlGroup10"
        Me.LayoutControlGroup10.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup10.Size = New System.Drawing.Size(529, 178)
        Me.LayoutControlGroup10.Text = "Service Contact:"
        '
        'LayoutControlItem37
        '
        Me.LayoutControlItem37.Control = Me.Contact3DisplayNameEdit
        Me.LayoutControlItem37.CustomizationFormText = "Display Name:"
        Me.LayoutControlItem37.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem37.Name = "LayoutControlItem37"
        Me.LayoutControlItem37.Size = New System.Drawing.Size(258, 24)
        Me.LayoutControlItem37.Text = "Display Name:"
        Me.LayoutControlItem37.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlItem38
        '
        Me.LayoutControlItem38.Control = Me.Contact3PositionEdit
        Me.LayoutControlItem38.CustomizationFormText = "Position:"
        Me.LayoutControlItem38.Location = New System.Drawing.Point(258, 0)
        Me.LayoutControlItem38.Name = "LayoutControlItem38"
        Me.LayoutControlItem38.Size = New System.Drawing.Size(261, 24)
        Me.LayoutControlItem38.Text = "Position:"
        Me.LayoutControlItem38.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlItem36
        '
        Me.LayoutControlItem36.Control = Me.Contact3LastNameEdit
        Me.LayoutControlItem36.CustomizationFormText = "Last Name:"
        Me.LayoutControlItem36.Location = New System.Drawing.Point(258, 24)
        Me.LayoutControlItem36.Name = "LayoutControlItem36"
        Me.LayoutControlItem36.Size = New System.Drawing.Size(261, 24)
        Me.LayoutControlItem36.Text = "Last Name:"
        Me.LayoutControlItem36.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlItem52
        '
        Me.LayoutControlItem52.Control = Me.Contact3AltPhoneEdit
        Me.LayoutControlItem52.CustomizationFormText = "Alt Phone/Mobile:"
        Me.LayoutControlItem52.Location = New System.Drawing.Point(258, 48)
        Me.LayoutControlItem52.Name = "LayoutControlItem52"
        Me.LayoutControlItem52.Size = New System.Drawing.Size(261, 24)
        Me.LayoutControlItem52.Text = "Alt Phone/Mobile:"
        Me.LayoutControlItem52.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlItem47
        '
        Me.LayoutControlItem47.Control = Me.Contact3PhoneEdit
        Me.LayoutControlItem47.CustomizationFormText = "Phone:"
        Me.LayoutControlItem47.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem47.Name = "LayoutControlItem47"
        Me.LayoutControlItem47.Size = New System.Drawing.Size(258, 24)
        Me.LayoutControlItem47.Text = "Phone:"
        Me.LayoutControlItem47.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlItem35
        '
        Me.LayoutControlItem35.Control = Me.Contact3FirstNameEdit
        Me.LayoutControlItem35.CustomizationFormText = "First Name:"
        Me.LayoutControlItem35.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem35.Name = "LayoutControlItem35"
        Me.LayoutControlItem35.Size = New System.Drawing.Size(258, 24)
        Me.LayoutControlItem35.Text = "First Name:"
        Me.LayoutControlItem35.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlItem42
        '
        Me.LayoutControlItem42.Control = Me.Contact3EmailEdit
        Me.LayoutControlItem42.CustomizationFormText = "Email:"
        Me.LayoutControlItem42.Location = New System.Drawing.Point(258, 72)
        Me.LayoutControlItem42.Name = "LayoutControlItem42"
        Me.LayoutControlItem42.Size = New System.Drawing.Size(261, 75)
        Me.LayoutControlItem42.Text = "Email:"
        Me.LayoutControlItem42.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlItem55
        '
        Me.LayoutControlItem55.Control = Me.Contact3FaxEdit
        Me.LayoutControlItem55.CustomizationFormText = "Fax:"
        Me.LayoutControlItem55.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem55.Name = "LayoutControlItem55"
        Me.LayoutControlItem55.Size = New System.Drawing.Size(258, 75)
        Me.LayoutControlItem55.Text = "Fax:"
        Me.LayoutControlItem55.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.CustomizationFormText = "Primary Contact"
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem17, Me.LayoutControlItem18, Me.LayoutControlItem15, Me.LayoutControlItem16, Me.LayoutControlItem4, Me.LayoutControlItem22, Me.LayoutControlItem19, Me.LayoutControlItem20})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(529, 127)
        Me.LayoutControlGroup2.Text = "Primary Contact"
        '
        'LayoutControlItem17
        '
        Me.LayoutControlItem17.Control = Me.Contact1FirstNameEdit
        Me.LayoutControlItem17.CustomizationFormText = "First Name:"
        Me.LayoutControlItem17.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem17.Name = "LayoutControlItem17"
        Me.LayoutControlItem17.Size = New System.Drawing.Size(258, 24)
        Me.LayoutControlItem17.Text = "First Name:"
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlItem18
        '
        Me.LayoutControlItem18.Control = Me.Contact1LastNameEdit
        Me.LayoutControlItem18.CustomizationFormText = "Last Name:"
        Me.LayoutControlItem18.Location = New System.Drawing.Point(258, 24)
        Me.LayoutControlItem18.Name = "LayoutControlItem18"
        Me.LayoutControlItem18.Size = New System.Drawing.Size(261, 24)
        Me.LayoutControlItem18.Text = "Last Name:"
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.Contact1DisplayNameEdit
        Me.LayoutControlItem15.CustomizationFormText = "Display Name:"
        Me.LayoutControlItem15.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(258, 24)
        Me.LayoutControlItem15.Text = "Display Name:"
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.Contact1PositionEdit
        Me.LayoutControlItem16.CustomizationFormText = "Position:"
        Me.LayoutControlItem16.Location = New System.Drawing.Point(258, 0)
        Me.LayoutControlItem16.Name = "LayoutControlItem16"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(261, 24)
        Me.LayoutControlItem16.Text = "Position:"
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.Contact1PhoneEdit
        Me.LayoutControlItem4.CustomizationFormText = "Phone:"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(258, 24)
        Me.LayoutControlItem4.Text = "Phone:"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlItem22
        '
        Me.LayoutControlItem22.Control = Me.Contact1AltPhoneEdit
        Me.LayoutControlItem22.CustomizationFormText = "Alt Phone/Mobile:"
        Me.LayoutControlItem22.Location = New System.Drawing.Point(258, 48)
        Me.LayoutControlItem22.Name = "LayoutControlItem22"
        Me.LayoutControlItem22.Size = New System.Drawing.Size(261, 24)
        Me.LayoutControlItem22.Text = "Alt Phone/Mobile:"
        Me.LayoutControlItem22.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlItem19
        '
        Me.LayoutControlItem19.Control = Me.Contact1FaxEdit
        Me.LayoutControlItem19.CustomizationFormText = "Fax:"
        Me.LayoutControlItem19.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem19.Name = "LayoutControlItem19"
        Me.LayoutControlItem19.Size = New System.Drawing.Size(258, 24)
        Me.LayoutControlItem19.Text = "Fax:"
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlItem20
        '
        Me.LayoutControlItem20.Control = Me.Contact1EmailEdit
        Me.LayoutControlItem20.CustomizationFormText = "LayoutControlItem20"
        Me.LayoutControlItem20.Location = New System.Drawing.Point(258, 72)
        Me.LayoutControlItem20.Name = "LayoutControlItem20"
        Me.LayoutControlItem20.Size = New System.Drawing.Size(261, 24)
        Me.LayoutControlItem20.Text = "Email:"
        Me.LayoutControlItem20.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.CustomizationFormText = "Secondary Contact"
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem25, Me.LayoutControlItem26, Me.LayoutControlItem27, Me.LayoutControlItem28, Me.LayoutControlItem21, Me.LayoutControlItem23, Me.LayoutControlItem33, Me.LayoutControlItem44})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 127)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(529, 127)
        Me.LayoutControlGroup4.Text = "Secondary Contact"
        '
        'LayoutControlItem25
        '
        Me.LayoutControlItem25.Control = Me.Contact2FirstNameEdit
        Me.LayoutControlItem25.CustomizationFormText = "First Name:"
        Me.LayoutControlItem25.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem25.Name = "LayoutControlItem25"
        Me.LayoutControlItem25.Size = New System.Drawing.Size(258, 24)
        Me.LayoutControlItem25.Text = "First Name:"
        Me.LayoutControlItem25.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlItem26
        '
        Me.LayoutControlItem26.Control = Me.Contact2LastNameEdit
        Me.LayoutControlItem26.CustomizationFormText = "Last Name:"
        Me.LayoutControlItem26.Location = New System.Drawing.Point(258, 24)
        Me.LayoutControlItem26.Name = "LayoutControlItem26"
        Me.LayoutControlItem26.Size = New System.Drawing.Size(261, 24)
        Me.LayoutControlItem26.Text = "Last Name:"
        Me.LayoutControlItem26.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlItem27
        '
        Me.LayoutControlItem27.Control = Me.Contact2DisplayNameEdit
        Me.LayoutControlItem27.CustomizationFormText = "Display Name:"
        Me.LayoutControlItem27.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem27.Name = "LayoutControlItem27"
        Me.LayoutControlItem27.Size = New System.Drawing.Size(258, 24)
        Me.LayoutControlItem27.Text = "Display Name:"
        Me.LayoutControlItem27.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlItem28
        '
        Me.LayoutControlItem28.Control = Me.Contact2PositionEdit
        Me.LayoutControlItem28.CustomizationFormText = "Position:"
        Me.LayoutControlItem28.Location = New System.Drawing.Point(258, 0)
        Me.LayoutControlItem28.Name = "LayoutControlItem28"
        Me.LayoutControlItem28.Size = New System.Drawing.Size(261, 24)
        Me.LayoutControlItem28.Text = "Position:"
        Me.LayoutControlItem28.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlItem21
        '
        Me.LayoutControlItem21.Control = Me.Contact2PhoneEdit
        Me.LayoutControlItem21.CustomizationFormText = "Phone:"
        Me.LayoutControlItem21.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem21.Name = "LayoutControlItem21"
        Me.LayoutControlItem21.Size = New System.Drawing.Size(258, 24)
        Me.LayoutControlItem21.Text = "Phone:"
        Me.LayoutControlItem21.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlItem23
        '
        Me.LayoutControlItem23.Control = Me.Contact2AltPhoneEdit
        Me.LayoutControlItem23.CustomizationFormText = "Alt Phone/Mobile:"
        Me.LayoutControlItem23.Location = New System.Drawing.Point(258, 48)
        Me.LayoutControlItem23.Name = "LayoutControlItem23"
        Me.LayoutControlItem23.Size = New System.Drawing.Size(261, 24)
        Me.LayoutControlItem23.Text = "Alt Phone/Mobile:"
        Me.LayoutControlItem23.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlItem33
        '
        Me.LayoutControlItem33.Control = Me.Contact2EmailEdit
        Me.LayoutControlItem33.CustomizationFormText = "Email:"
        Me.LayoutControlItem33.Location = New System.Drawing.Point(258, 72)
        Me.LayoutControlItem33.Name = "LayoutControlItem33"
        Me.LayoutControlItem33.Size = New System.Drawing.Size(261, 24)
        Me.LayoutControlItem33.Text = "Email:"
        Me.LayoutControlItem33.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlItem44
        '
        Me.LayoutControlItem44.Control = Me.Contact2FaxEdit
        Me.LayoutControlItem44.CustomizationFormText = "Fax:"
        Me.LayoutControlItem44.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem44.Name = "LayoutControlItem44"
        Me.LayoutControlItem44.Size = New System.Drawing.Size(258, 24)
        Me.LayoutControlItem44.Text = "Fax:"
        Me.LayoutControlItem44.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlGroup7
        '
        Me.LayoutControlGroup7.CustomizationFormText = "Address:"
        Me.LayoutControlGroup7.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem62, Me.LayoutControlItem8, Me.SimpleSeparator3})
        Me.LayoutControlGroup7.Location = New System.Drawing.Point(539, 0)
        Me.LayoutControlGroup7.Name = "LayoutControlGroup7"
        Me.LayoutControlGroup7.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup7.Size = New System.Drawing.Size(481, 196)
        Me.LayoutControlGroup7.Text = "Address:"
        '
        'LayoutControlItem62
        '
        Me.LayoutControlItem62.Control = Me.adrStreet
        Me.LayoutControlItem62.CustomizationFormText = "LayoutControlItem62"
        Me.LayoutControlItem62.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem62.Name = "LayoutControlItem62"
        Me.LayoutControlItem62.Size = New System.Drawing.Size(471, 82)
        Me.LayoutControlItem62.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem62.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.adrPostal
        Me.LayoutControlItem8.CustomizationFormText = "LayoutControlItem8"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 83)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(471, 82)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'SimpleSeparator3
        '
        Me.SimpleSeparator3.AllowHotTrack = False
        Me.SimpleSeparator3.CustomizationFormText = "SimpleSeparator3"
        Me.SimpleSeparator3.Location = New System.Drawing.Point(0, 82)
        Me.SimpleSeparator3.Name = "SimpleSeparator3"
        Me.SimpleSeparator3.Size = New System.Drawing.Size(471, 1)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(539, 196)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(481, 267)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'tabInfo
        '
        Me.tabInfo.CaptionImageOptions.Image = CType(resources.GetObject("tabInfo.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.tabInfo.CustomizationFormText = "General Information"
        Me.tabInfo.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem29, Me.LayoutControlItem30, Me.LayoutControlItem14, Me.SimpleSeparator1, Me.SimpleSeparator2})
        Me.tabInfo.Location = New System.Drawing.Point(0, 0)
        Me.tabInfo.Name = "tabInfo"
        Me.tabInfo.Size = New System.Drawing.Size(1020, 463)
        Me.tabInfo.Text = "General Information"
        '
        'LayoutControlItem29
        '
        Me.LayoutControlItem29.AllowHtmlStringInCaption = True
        Me.LayoutControlItem29.Control = Me.CommentsEdit
        Me.LayoutControlItem29.CustomizationFormText = "General Information on Client <i>(Create a note for Conversations/Actions, do not " &
    "place it here)</i>"
        Me.LayoutControlItem29.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem29.Name = "LayoutControlItem29"
        Me.LayoutControlItem29.Size = New System.Drawing.Size(1020, 82)
        Me.LayoutControlItem29.Text = "General Information on Client <i>(Create a note for Conversations/Actions, do no" &
    "t place it here)</i>"
        Me.LayoutControlItem29.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem29.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem29.TextSize = New System.Drawing.Size(448, 13)
        Me.LayoutControlItem29.TextToControlDistance = 5
        '
        'LayoutControlItem30
        '
        Me.LayoutControlItem30.Control = Me.AlertNoteEdit
        Me.LayoutControlItem30.CustomizationFormText = "Important Information that will be displayed when a Sale or Job is logged"
        Me.LayoutControlItem30.Location = New System.Drawing.Point(0, 83)
        Me.LayoutControlItem30.Name = "LayoutControlItem30"
        Me.LayoutControlItem30.Size = New System.Drawing.Size(1020, 81)
        Me.LayoutControlItem30.Text = "Important Information that will be displayed when a Sale or Job is logged"
        Me.LayoutControlItem30.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem30.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem30.TextSize = New System.Drawing.Size(349, 13)
        Me.LayoutControlItem30.TextToControlDistance = 5
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.ReferenceEdit
        Me.LayoutControlItem14.CustomizationFormText = "Reference Numbers:"
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 165)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(1020, 298)
        Me.LayoutControlItem14.Text = "Reference Numbers:"
        Me.LayoutControlItem14.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(104, 13)
        '
        'SimpleSeparator1
        '
        Me.SimpleSeparator1.AllowHotTrack = False
        Me.SimpleSeparator1.CustomizationFormText = "SimpleSeparator1"
        Me.SimpleSeparator1.Location = New System.Drawing.Point(0, 82)
        Me.SimpleSeparator1.Name = "SimpleSeparator1"
        Me.SimpleSeparator1.Size = New System.Drawing.Size(1020, 1)
        '
        'SimpleSeparator2
        '
        Me.SimpleSeparator2.AllowHotTrack = False
        Me.SimpleSeparator2.CustomizationFormText = "SimpleSeparator2"
        Me.SimpleSeparator2.Location = New System.Drawing.Point(0, 164)
        Me.SimpleSeparator2.Name = "SimpleSeparator2"
        Me.SimpleSeparator2.Size = New System.Drawing.Size(1020, 1)
        '
        'LayoutControlGroup9
        '
        Me.LayoutControlGroup9.CaptionImageOptions.Image = CType(resources.GetObject("LayoutControlGroup9.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.LayoutControlGroup9.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgLinkedClient})
        Me.LayoutControlGroup9.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup9.Name = "LayoutControlGroup9"
        Me.LayoutControlGroup9.Size = New System.Drawing.Size(1020, 463)
        Me.LayoutControlGroup9.Text = "Linked Clients"
        '
        'lcgLinkedClient
        '
        Me.lcgLinkedClient.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Quick Add New Site", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, "quickadd", -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Link Existing Client as Site", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, "linksite", -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Link Existing Client as Parent Client", True, ButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, "linkparent", -1)})
        Me.lcgLinkedClient.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgLinkedClient.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem50})
        Me.lcgLinkedClient.Location = New System.Drawing.Point(0, 0)
        Me.lcgLinkedClient.Name = "lcgLinkedClient"
        Me.lcgLinkedClient.Size = New System.Drawing.Size(1020, 463)
        Me.lcgLinkedClient.Text = "Linked Clients"
        '
        'LayoutControlItem50
        '
        Me.LayoutControlItem50.Control = Me.gcLinkedClients
        Me.LayoutControlItem50.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem50.Name = "LayoutControlItem50"
        Me.LayoutControlItem50.Size = New System.Drawing.Size(996, 418)
        Me.LayoutControlItem50.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem50.TextVisible = False
        '
        'tabNotes
        '
        Me.tabNotes.CaptionImageOptions.Image = CType(resources.GetObject("tabNotes.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.tabNotes.CustomizationFormText = "LayoutControlGroup11"
        Me.tabNotes.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem31})
        Me.tabNotes.Location = New System.Drawing.Point(0, 0)
        Me.tabNotes.Name = "tabNotes"
        Me.tabNotes.OptionsToolTip.ToolTip = "Here you can add any new communication notes or follow up reminders for tasks rel" &
    "eated to the client."
        Me.tabNotes.OptionsToolTip.ToolTipTitle = "Client Notes"
        Me.tabNotes.Size = New System.Drawing.Size(1020, 463)
        Me.tabNotes.Text = "Client Notes"
        '
        'LayoutControlItem31
        '
        Me.LayoutControlItem31.Control = Me.GridNoteList1
        Me.LayoutControlItem31.CustomizationFormText = "LayoutControlItem31"
        Me.LayoutControlItem31.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem31.Name = "LayoutControlItem31"
        Me.LayoutControlItem31.Size = New System.Drawing.Size(1020, 463)
        Me.LayoutControlItem31.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem31.TextVisible = False
        '
        'tabSales
        '
        Me.tabSales.CaptionImageOptions.Image = CType(resources.GetObject("tabSales.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.tabSales.CustomizationFormText = "Sales"
        Me.tabSales.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem41, Me.LayoutControlItem53})
        Me.tabSales.Location = New System.Drawing.Point(0, 0)
        Me.tabSales.Name = "tabSales"
        Me.tabSales.OptionsToolTip.ToolTip = "Sales"
        Me.tabSales.OptionsToolTip.ToolTipTitle = "Sales"
        Me.tabSales.Size = New System.Drawing.Size(1020, 463)
        Me.tabSales.Text = "Sales"
        '
        'LayoutControlItem41
        '
        Me.LayoutControlItem41.Control = Me.gcSale
        Me.LayoutControlItem41.Location = New System.Drawing.Point(0, 27)
        Me.LayoutControlItem41.Name = "LayoutControlItem41"
        Me.LayoutControlItem41.Size = New System.Drawing.Size(1020, 436)
        Me.LayoutControlItem41.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem41.TextVisible = False
        '
        'LayoutControlItem53
        '
        Me.LayoutControlItem53.Control = Me.dockClient
        Me.LayoutControlItem53.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem53.Name = "LayoutControlItem53"
        Me.LayoutControlItem53.Size = New System.Drawing.Size(1020, 27)
        Me.LayoutControlItem53.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem53.TextVisible = False
        '
        'LayoutControlGroup12
        '
        Me.LayoutControlGroup12.CaptionImageOptions.Image = CType(resources.GetObject("LayoutControlGroup12.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.LayoutControlGroup12.CustomizationFormText = "Attachments"
        Me.LayoutControlGroup12.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem39})
        Me.LayoutControlGroup12.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup12.Name = "LayoutControlGroup12"
        Me.LayoutControlGroup12.OptionsToolTip.ToolTip = "Attachments"
        Me.LayoutControlGroup12.OptionsToolTip.ToolTipTitle = "Attachments"
        Me.LayoutControlGroup12.Size = New System.Drawing.Size(1020, 463)
        Me.LayoutControlGroup12.Text = "Attachments"
        '
        'LayoutControlItem39
        '
        Me.LayoutControlItem39.Control = Me.GridAttachment1
        Me.LayoutControlItem39.CustomizationFormText = "LayoutControlItem39"
        Me.LayoutControlItem39.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem39.Name = "LayoutControlItem39"
        Me.LayoutControlItem39.Size = New System.Drawing.Size(1020, 463)
        Me.LayoutControlItem39.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem39.TextVisible = False
        '
        'tabVendorService
        '
        Me.tabVendorService.CaptionImageOptions.Image = CType(resources.GetObject("tabVendorService.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.tabVendorService.CustomizationFormText = "Agreements"
        Me.tabVendorService.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup14})
        Me.tabVendorService.Location = New System.Drawing.Point(0, 0)
        Me.tabVendorService.Name = "tabVendorService"
        Me.tabVendorService.OptionsToolTip.ToolTip = "In this section you can find all agreements or contracts that have been sold to th" &
    "e client. "
        Me.tabVendorService.OptionsToolTip.ToolTipTitle = "Agreements"
        Me.tabVendorService.Size = New System.Drawing.Size(1020, 463)
        Me.tabVendorService.Text = "Vendor Services"
        Me.tabVendorService.TextVisible = False
        Me.tabVendorService.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'LayoutControlGroup14
        '
        Me.LayoutControlGroup14.CustomizationFormText = "Callplans/Carrier Services"
        Me.LayoutControlGroup14.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup14.Name = "LayoutControlGroup14"
        Me.LayoutControlGroup14.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup14.Size = New System.Drawing.Size(1020, 463)
        Me.LayoutControlGroup14.Text = "Vendor Services"
        '
        'tabJobs
        '
        Me.tabJobs.CaptionImageOptions.Image = CType(resources.GetObject("tabJobs.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.tabJobs.CustomizationFormText = "Jobs"
        Me.tabJobs.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem59})
        Me.tabJobs.Location = New System.Drawing.Point(0, 0)
        Me.tabJobs.Name = "tabJobs"
        Me.tabJobs.OptionsToolTip.ToolTip = "Thsi section will list all jobs that are related to the client."
        Me.tabJobs.OptionsToolTip.ToolTipTitle = "Jobs"
        Me.tabJobs.Size = New System.Drawing.Size(1020, 463)
        Me.tabJobs.Text = "Jobs"
        Me.tabJobs.TextVisible = False
        Me.tabJobs.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'LayoutControlItem59
        '
        Me.LayoutControlItem59.Control = Me.BelnorexClientJob1
        Me.LayoutControlItem59.CustomizationFormText = "LayoutControlItem59"
        Me.LayoutControlItem59.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem59.Name = "LayoutControlItem59"
        Me.LayoutControlItem59.Size = New System.Drawing.Size(1020, 463)
        Me.LayoutControlItem59.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem59.TextVisible = False
        '
        'tabInterestLevel
        '
        Me.tabInterestLevel.CaptionImageOptions.SvgImage = CType(resources.GetObject("tabInterestLevel.CaptionImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.tabInterestLevel.CaptionImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.tabInterestLevel.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem40})
        Me.tabInterestLevel.Location = New System.Drawing.Point(0, 0)
        Me.tabInterestLevel.Name = "tabInterestLevel"
        Me.tabInterestLevel.Size = New System.Drawing.Size(1020, 463)
        Me.tabInterestLevel.Text = "Interest Levels"
        '
        'LayoutControlItem40
        '
        Me.LayoutControlItem40.Control = Me.BelnorexGridInterestLevels1
        Me.LayoutControlItem40.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem40.Name = "LayoutControlItem40"
        Me.LayoutControlItem40.Size = New System.Drawing.Size(1020, 463)
        Me.LayoutControlItem40.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem40.TextVisible = False
        '
        'LayoutControlGroup6
        '
        Me.LayoutControlGroup6.CaptionImageOptions.Image = CType(resources.GetObject("LayoutControlGroup6.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem11, Me.LayoutControlItem45, Me.lciCIDN, Me.LayoutControlItem49, Me.LayoutControlItem48})
        Me.LayoutControlGroup6.Location = New System.Drawing.Point(659, 93)
        Me.LayoutControlGroup6.Name = "LayoutControlGroup6"
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(371, 243)
        Me.LayoutControlGroup6.Text = "Telstra"
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.luTelstraBusinessUnit
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(347, 24)
        Me.LayoutControlItem11.Text = "Telstra Business Unit:"
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlItem45
        '
        Me.LayoutControlItem45.Control = Me.luTelstraIndustry
        Me.LayoutControlItem45.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem45.Name = "LayoutControlItem45"
        Me.LayoutControlItem45.Size = New System.Drawing.Size(347, 24)
        Me.LayoutControlItem45.Text = "Telstra Industry:"
        Me.LayoutControlItem45.TextSize = New System.Drawing.Size(104, 13)
        '
        'lciCIDN
        '
        Me.lciCIDN.Control = Me.txtCIDN
        Me.lciCIDN.Location = New System.Drawing.Point(0, 48)
        Me.lciCIDN.Name = "lciCIDN"
        Me.lciCIDN.Size = New System.Drawing.Size(347, 24)
        Me.lciCIDN.Text = "CIDN Reference:"
        Me.lciCIDN.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlItem49
        '
        Me.LayoutControlItem49.Control = Me.txtAEEmail
        Me.LayoutControlItem49.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem49.Name = "LayoutControlItem49"
        Me.LayoutControlItem49.Size = New System.Drawing.Size(347, 24)
        Me.LayoutControlItem49.Text = "Telstra AE Email:"
        Me.LayoutControlItem49.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlItem48
        '
        Me.LayoutControlItem48.Control = Me.PritetroLinkEdit1
        Me.LayoutControlItem48.Location = New System.Drawing.Point(0, 96)
        Me.LayoutControlItem48.Name = "LayoutControlItem48"
        Me.LayoutControlItem48.Size = New System.Drawing.Size(347, 102)
        Me.LayoutControlItem48.Text = "PRITETRO Links:"
        Me.LayoutControlItem48.TextSize = New System.Drawing.Size(104, 13)
        '
        'item0
        '
        Me.item0.CaptionImageOptions.Image = CType(resources.GetObject("item0.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.item0.CustomizationFormText = "Dealer Details"
        Me.item0.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem24, Me.LayoutControlItem10})
        Me.item0.Location = New System.Drawing.Point(659, 0)
        Me.item0.Name = "item0"
        Me.item0.Size = New System.Drawing.Size(371, 93)
        Me.item0.Text = "Dealer Details"
        '
        'LayoutControlItem24
        '
        Me.LayoutControlItem24.Control = Me.DealerEdit
        Me.LayoutControlItem24.CustomizationFormText = "Assigned Dealer:"
        Me.LayoutControlItem24.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem24.Name = "LayoutControlItem24"
        Me.LayoutControlItem24.Size = New System.Drawing.Size(347, 24)
        Me.LayoutControlItem24.Text = "Assigned Dealer:"
        Me.LayoutControlItem24.TextSize = New System.Drawing.Size(104, 13)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.AccountManagerEdit
        Me.LayoutControlItem10.CustomizationFormText = "Dodgy User:"
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(347, 24)
        Me.LayoutControlItem10.Text = "Primary Sales Person:"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(104, 13)
        '
        'lciParentClient
        '
        Me.lciParentClient.Control = Me.clientParent
        Me.lciParentClient.Location = New System.Drawing.Point(0, 0)
        Me.lciParentClient.Name = "lciParentClient"
        Me.lciParentClient.Size = New System.Drawing.Size(659, 69)
        Me.lciParentClient.TextSize = New System.Drawing.Size(0, 0)
        Me.lciParentClient.TextVisible = False
        '
        'RepositoryItemLookUpEdit1
        '
        Me.RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.CustomizationFormText = "Primary Contact"
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.OptionsItemText.TextToControlDistance = 5
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(104, 54)
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(38, 29)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(543, 21)
        Me.FlowLayoutPanel1.TabIndex = 65
        '
        'FlyoutPanel1
        '
        Me.FlyoutPanel1.Controls.Add(Me.FlyoutPanelControl1)
        Me.FlyoutPanel1.Location = New System.Drawing.Point(1070, 214)
        Me.FlyoutPanel1.Name = "FlyoutPanel1"
        Me.FlyoutPanel1.Options.AnchorType = DevExpress.Utils.Win.PopupToolWindowAnchor.TopOrLeft
        Me.FlyoutPanel1.OptionsButtonPanel.ButtonPanelLocation = DevExpress.Utils.FlyoutPanelButtonPanelLocation.Bottom
        ButtonImageOptions4.Image = CType(resources.GetObject("ButtonImageOptions4.Image"), System.Drawing.Image)
        ButtonImageOptions5.Image = CType(resources.GetObject("ButtonImageOptions5.Image"), System.Drawing.Image)
        Me.FlyoutPanel1.OptionsButtonPanel.Buttons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.Utils.PeekFormButton("Create", True, ButtonImageOptions4, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, 1, -1, False), New DevExpress.Utils.PeekFormButton("Cancel", True, ButtonImageOptions5, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, 0, -1, False)})
        Me.FlyoutPanel1.OptionsButtonPanel.ShowButtonPanel = True
        Me.FlyoutPanel1.OwnerControl = Me
        Me.FlyoutPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 30)
        Me.FlyoutPanel1.Size = New System.Drawing.Size(415, 537)
        Me.FlyoutPanel1.TabIndex = 85
        '
        'FlyoutPanelControl1
        '
        Me.FlyoutPanelControl1.Controls.Add(Me.editClient)
        Me.FlyoutPanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlyoutPanelControl1.FlyoutPanel = Me.FlyoutPanel1
        Me.FlyoutPanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.FlyoutPanelControl1.Name = "FlyoutPanelControl1"
        Me.FlyoutPanelControl1.Size = New System.Drawing.Size(415, 507)
        Me.FlyoutPanelControl1.TabIndex = 0
        '
        'editClient
        '
        Me.editClient.AppearanceTitle.FontSizeDelta = 3
        Me.editClient.AppearanceTitle.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.editClient.AppearanceTitle.Options.UseFont = True
        Me.editClient.Client = Nothing
        Me.editClient.Dock = System.Windows.Forms.DockStyle.Fill
        Me.editClient.Location = New System.Drawing.Point(2, 2)
        Me.editClient.Name = "editClient"
        Me.editClient.ShowBusinessUnit = True
        Me.editClient.ShowCompanyType = True
        Me.editClient.ShowDealer = True
        Me.editClient.ShowIndustry = True
        Me.editClient.ShowPostal = False
        Me.editClient.ShowTitle = True
        Me.editClient.Size = New System.Drawing.Size(411, 503)
        Me.editClient.TabIndex = 0
        Me.editClient.Text = "Client Details"
        '
        'frmClient
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Category = Belnorex.xUi.BaseForm.FormCategory.[New]
        Me.ClientSize = New System.Drawing.Size(1497, 999)
        Me.Controls.Add(Me.FlyoutPanel1)
        Me.Controls.Add(Me.layMain)
        Me.HeaderColor = System.Drawing.Color.DarkGray
        Me.HeaderTitle = "Client Viewer"
        Me.IconOptions.Icon = CType(resources.GetObject("frmClient.IconOptions.Icon"), System.Drawing.Icon)
        Me.IconPNG = CType(resources.GetObject("$this.IconPNG"), System.Drawing.Image)
        Me.LayoutControl = Me.layMain
        Me.LayoutControlTabGroup = Me.tabgroupMain
        Me.Name = "frmClient"
        Me.Controls.SetChildIndex(Me.layMain, 0)
        Me.Controls.SetChildIndex(Me.FlyoutPanel1, 0)
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.layMain.ResumeLayout(False)
        CType(Me.gcSale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvSale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDisplayName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcLinkedClients, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvLinkedClients, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbteLinkAction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAEEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PritetroLinkEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luCompanyType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luTelstraIndustry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luTelstraBusinessUnit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCIDN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployees.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYearEstablished.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AlertNoteEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReferenceEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact3FaxEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact3AltPhoneEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact3PhoneEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentsEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact2FaxEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact2AltPhoneEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact2PhoneEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact1EmailEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact1FaxEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact1AltPhoneEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact1PhoneEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainFaxEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainPhoneEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AccountStatusEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VendorEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SectorEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DealerEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IndustryEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AccountManagerEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact3EmailEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact3PositionEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact3DisplayNameEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact3LastNameEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact3FirstNameEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact2EmailEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact2PositionEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact2DisplayNameEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact2LastNameEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact2FirstNameEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact1LastNameEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact1FirstNameEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact1PositionEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WebsiteEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainEmailEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TradingNameEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LegalNameEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ABNEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ACNEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact1DisplayNameEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabgroupMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabContactDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgLinkedClient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabVendorService, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabJobs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabInterestLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCIDN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.item0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciParentClient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanel1.ResumeLayout(False)
        CType(Me.FlyoutPanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanelControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
