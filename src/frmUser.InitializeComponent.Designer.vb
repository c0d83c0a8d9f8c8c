Partial Class frmUser
    Inherits Belnorex.xUi.BaseDetailForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim LabelControlAppearanceObject1 As DevExpress.XtraEditors.LabelControlAppearanceObject = New DevExpress.XtraEditors.LabelControlAppearanceObject()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim LabelControlAppearanceObject2 As DevExpress.XtraEditors.LabelControlAppearanceObject = New DevExpress.XtraEditors.LabelControlAppearanceObject()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem15 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem16 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem16 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip17 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem17 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem17 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUser))
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.chkBmsAdministrator = New DevExpress.XtraEditors.CheckEdit()
        Me.chkIgnoreBroadcastAnnouncements = New DevExpress.XtraEditors.CheckEdit()
        Me.txtEmailENS = New DevExpress.XtraEditors.TextEdit()
        Me.chkAccountsOfficer = New DevExpress.XtraEditors.CheckEdit()
        Me.chkDealerPrincipal = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSalesCoordinator = New DevExpress.XtraEditors.CheckEdit()
        Me.luRole = New Belnorex.xUi.BelnorexLookupEdit()
        Me.grdSkill = New DevExpress.XtraGrid.GridControl()
        Me.grdvSkill = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colSkill = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.rluSkill = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colSkillAcquired = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.colSkillExpires = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSkillReference = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSkillDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoExEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoExEdit()
        Me.colSkillComment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSkillInactive = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.txtSuperReference = New DevExpress.XtraEditors.TextEdit()
        Me.txtSuperProvider = New DevExpress.XtraEditors.TextEdit()
        Me.dteTerminated = New DevExpress.XtraEditors.DateEdit()
        Me.dteStarted = New DevExpress.XtraEditors.DateEdit()
        Me.txtNotes = New DevExpress.XtraEditors.MemoEdit()
        Me.txtTaxFileNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtBankAccountNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtBankBSB = New DevExpress.XtraEditors.TextEdit()
        Me.txtBankAccountName = New DevExpress.XtraEditors.TextEdit()
        Me.txtBankProvider = New DevExpress.XtraEditors.TextEdit()
        Me.lblAge = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblLastPasswordChange = New DevExpress.XtraEditors.LabelControl()
        Me.grdAttachments = New Belnorex.BelnorexGridAttachment()
        Me.txtWorkExtension = New DevExpress.XtraEditors.TextEdit()
        Me.txtHourlySell = New DevExpress.XtraEditors.CalcEdit()
        Me.txtHourlyCost = New DevExpress.XtraEditors.CalcEdit()
        Me.optGender = New DevExpress.XtraEditors.RadioGroup()
        Me.dteDateOfBirth = New DevExpress.XtraEditors.DateEdit()
        Me.adrPostal = New Belnorex.BelnorexAddress()
        Me.chkInactive = New DevExpress.XtraEditors.CheckEdit()
        Me.adrAddress = New Belnorex.BelnorexAddress()
        Me.grdNotes = New Belnorex.BelnorexGridNoteList()
        Me.txtPosition = New DevExpress.XtraEditors.TextEdit()
        Me.luDealer = New DevExpress.XtraEditors.LookUpEdit()
        Me.liSupervises = New DevExpress.XtraEditors.ListBoxControl()
        Me.luDealerGroup = New Belnorex.xUi.BelnorexLookupEdit()
        Me.luUsersToSupervise = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtEmailAddress = New DevExpress.XtraEditors.TextEdit()
        Me.txtInitials = New DevExpress.XtraEditors.TextEdit()
        Me.txtuserName = New DevExpress.XtraEditors.TextEdit()
        Me.txtFax = New DevExpress.XtraEditors.TextEdit()
        Me.chkAllowLogin = New DevExpress.XtraEditors.CheckEdit()
        Me.txtAltPhone = New DevExpress.XtraEditors.TextEdit()
        Me.chkIsSalesPerson = New DevExpress.XtraEditors.CheckEdit()
        Me.txtPhone = New DevExpress.XtraEditors.TextEdit()
        Me.btnSuperviseeAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.txtRepName = New DevExpress.XtraEditors.TextEdit()
        Me.txtPassword = New DevExpress.XtraEditors.ButtonEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.tabgroupMain = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.tabDetails = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup6 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem20 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem19 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem32 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem17 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciEmailENS = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem28 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem44 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabDetailsAdvanced = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem5 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.liPassword = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleSeparator1 = New DevExpress.XtraLayout.SimpleSeparator()
        Me.LayoutControlItem34 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem26 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem7 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem27 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSalesPerson = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem18 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem29 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup8 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem43 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem42 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem39 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem31 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem24 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem41 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem40 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem35 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem36 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem37 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem38 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup7 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem6 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.tabSupervises = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem21 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem22 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem23 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabSkills = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem45 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabNotes = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem25 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabAttachments = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem33 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem9 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.chkIsP2PCoOrd = New DevExpress.XtraEditors.CheckEdit()
        Me.LayoutControlItem30 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.chkP2PSuper = New DevExpress.XtraEditors.CheckEdit()
        Me.LayoutControlItem46 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.basebarManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.chkBmsAdministrator.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIgnoreBroadcastAnnouncements.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmailENS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAccountsOfficer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDealerPrincipal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSalesCoordinator.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luRole.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdSkill, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvSkill, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rluSkill, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoExEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSuperReference.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSuperProvider.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteTerminated.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteTerminated.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteStarted.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteStarted.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxFileNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBankAccountNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBankBSB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBankAccountName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBankProvider.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWorkExtension.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHourlySell.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHourlyCost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optGender.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteDateOfBirth.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteDateOfBirth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInactive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPosition.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luDealer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.liSupervises, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luDealerGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luUsersToSupervise.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmailAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInitials.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtuserName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAllowLogin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAltPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsSalesPerson.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRepName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabgroupMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEmailENS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabDetailsAdvanced, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.liPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSalesPerson, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabSupervises, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabSkills, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabAttachments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsP2PCoOrd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkP2PSuper.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem46, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barDockControlTop
        '
        Me.barDockControlTop.Size = New System.Drawing.Size(1124, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 808)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1124, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 808)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.Location = New System.Drawing.Point(1124, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 808)
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.chkP2PSuper)
        Me.LayoutControl1.Controls.Add(Me.chkIsP2PCoOrd)
        Me.LayoutControl1.Controls.Add(Me.chkBmsAdministrator)
        Me.LayoutControl1.Controls.Add(Me.chkIgnoreBroadcastAnnouncements)
        Me.LayoutControl1.Controls.Add(Me.txtEmailENS)
        Me.LayoutControl1.Controls.Add(Me.chkAccountsOfficer)
        Me.LayoutControl1.Controls.Add(Me.chkDealerPrincipal)
        Me.LayoutControl1.Controls.Add(Me.chkSalesCoordinator)
        Me.LayoutControl1.Controls.Add(Me.luRole)
        Me.LayoutControl1.Controls.Add(Me.grdSkill)
        Me.LayoutControl1.Controls.Add(Me.txtSuperReference)
        Me.LayoutControl1.Controls.Add(Me.txtSuperProvider)
        Me.LayoutControl1.Controls.Add(Me.dteTerminated)
        Me.LayoutControl1.Controls.Add(Me.dteStarted)
        Me.LayoutControl1.Controls.Add(Me.txtNotes)
        Me.LayoutControl1.Controls.Add(Me.txtTaxFileNumber)
        Me.LayoutControl1.Controls.Add(Me.txtBankAccountNumber)
        Me.LayoutControl1.Controls.Add(Me.txtBankBSB)
        Me.LayoutControl1.Controls.Add(Me.txtBankAccountName)
        Me.LayoutControl1.Controls.Add(Me.txtBankProvider)
        Me.LayoutControl1.Controls.Add(Me.lblAge)
        Me.LayoutControl1.Controls.Add(Me.LabelControl1)
        Me.LayoutControl1.Controls.Add(Me.lblLastPasswordChange)
        Me.LayoutControl1.Controls.Add(Me.grdAttachments)
        Me.LayoutControl1.Controls.Add(Me.txtWorkExtension)
        Me.LayoutControl1.Controls.Add(Me.txtHourlySell)
        Me.LayoutControl1.Controls.Add(Me.txtHourlyCost)
        Me.LayoutControl1.Controls.Add(Me.optGender)
        Me.LayoutControl1.Controls.Add(Me.dteDateOfBirth)
        Me.LayoutControl1.Controls.Add(Me.adrPostal)
        Me.LayoutControl1.Controls.Add(Me.chkInactive)
        Me.LayoutControl1.Controls.Add(Me.adrAddress)
        Me.LayoutControl1.Controls.Add(Me.grdNotes)
        Me.LayoutControl1.Controls.Add(Me.txtPosition)
        Me.LayoutControl1.Controls.Add(Me.luDealer)
        Me.LayoutControl1.Controls.Add(Me.liSupervises)
        Me.LayoutControl1.Controls.Add(Me.luDealerGroup)
        Me.LayoutControl1.Controls.Add(Me.luUsersToSupervise)
        Me.LayoutControl1.Controls.Add(Me.txtEmailAddress)
        Me.LayoutControl1.Controls.Add(Me.txtInitials)
        Me.LayoutControl1.Controls.Add(Me.txtuserName)
        Me.LayoutControl1.Controls.Add(Me.txtFax)
        Me.LayoutControl1.Controls.Add(Me.chkAllowLogin)
        Me.LayoutControl1.Controls.Add(Me.txtAltPhone)
        Me.LayoutControl1.Controls.Add(Me.chkIsSalesPerson)
        Me.LayoutControl1.Controls.Add(Me.txtPhone)
        Me.LayoutControl1.Controls.Add(Me.btnSuperviseeAdd)
        Me.LayoutControl1.Controls.Add(Me.txtRepName)
        Me.LayoutControl1.Controls.Add(Me.txtPassword)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 181)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(628, 430, 938, 608)
        Me.LayoutControl1.OptionsCustomizationForm.ShowPropertyGrid = True
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(1124, 627)
        Me.LayoutControl1.TabIndex = 71
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'chkBmsAdministrator
        '
        Me.chkBmsAdministrator.Location = New System.Drawing.Point(517, 164)
        Me.chkBmsAdministrator.MenuManager = Me.basebarManager
        Me.chkBmsAdministrator.Name = "chkBmsAdministrator"
        Me.chkBmsAdministrator.Properties.Caption = "Is BMS Administrator?"
        Me.chkBmsAdministrator.Size = New System.Drawing.Size(554, 19)
        Me.chkBmsAdministrator.StyleController = Me.LayoutControl1
        Me.chkBmsAdministrator.TabIndex = 110
        Me.chkBmsAdministrator.ToolTip = "This allows the user to edit users in the User Widget"
        '
        'chkIgnoreBroadcastAnnouncements
        '
        Me.chkIgnoreBroadcastAnnouncements.Location = New System.Drawing.Point(36, 361)
        Me.chkIgnoreBroadcastAnnouncements.MenuManager = Me.basebarManager
        Me.chkIgnoreBroadcastAnnouncements.Name = "chkIgnoreBroadcastAnnouncements"
        Me.chkIgnoreBroadcastAnnouncements.Properties.Caption = "Ignore Broadcast Announcements"
        Me.chkIgnoreBroadcastAnnouncements.Size = New System.Drawing.Size(453, 19)
        Me.chkIgnoreBroadcastAnnouncements.StyleController = Me.LayoutControl1
        Me.chkIgnoreBroadcastAnnouncements.TabIndex = 109
        '
        'txtEmailENS
        '
        Me.txtEmailENS.Location = New System.Drawing.Point(114, 337)
        Me.txtEmailENS.Name = "txtEmailENS"
        Me.txtEmailENS.Size = New System.Drawing.Size(375, 20)
        Me.txtEmailENS.StyleController = Me.LayoutControl1
        Me.txtEmailENS.TabIndex = 85
        '
        'chkAccountsOfficer
        '
        Me.chkAccountsOfficer.Location = New System.Drawing.Point(517, 347)
        Me.chkAccountsOfficer.MenuManager = Me.basebarManager
        Me.chkAccountsOfficer.Name = "chkAccountsOfficer"
        Me.chkAccountsOfficer.Properties.Caption = "Is Accounts Officer"
        Me.chkAccountsOfficer.Size = New System.Drawing.Size(307, 19)
        Me.chkAccountsOfficer.StyleController = Me.LayoutControl1
        Me.chkAccountsOfficer.TabIndex = 108
        '
        'chkDealerPrincipal
        '
        Me.chkDealerPrincipal.Location = New System.Drawing.Point(517, 370)
        Me.chkDealerPrincipal.MenuManager = Me.basebarManager
        Me.chkDealerPrincipal.Name = "chkDealerPrincipal"
        Me.chkDealerPrincipal.Properties.Caption = "Is Dealer Principal"
        Me.chkDealerPrincipal.Size = New System.Drawing.Size(307, 19)
        Me.chkDealerPrincipal.StyleController = Me.LayoutControl1
        Me.chkDealerPrincipal.TabIndex = 107
        '
        'chkSalesCoordinator
        '
        Me.chkSalesCoordinator.Location = New System.Drawing.Point(517, 324)
        Me.chkSalesCoordinator.MenuManager = Me.basebarManager
        Me.chkSalesCoordinator.Name = "chkSalesCoordinator"
        Me.chkSalesCoordinator.Properties.Caption = "Is Sales Co-Ordinator"
        Me.chkSalesCoordinator.Size = New System.Drawing.Size(307, 19)
        Me.chkSalesCoordinator.StyleController = Me.LayoutControl1
        Me.chkSalesCoordinator.TabIndex = 106
        '
        'luRole
        '
        Me.luRole.Location = New System.Drawing.Point(587, 251)
        Me.luRole.MenuManager = Me.basebarManager
        Me.luRole.Name = "luRole"
        Me.luRole.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luRole.Size = New System.Drawing.Size(237, 20)
        Me.luRole.StyleController = Me.LayoutControl1
        Me.luRole.TabIndex = 105
        '
        'grdSkill
        '
        Me.grdSkill.Location = New System.Drawing.Point(24, 46)
        Me.grdSkill.MainView = Me.grdvSkill
        Me.grdSkill.MenuManager = Me.basebarManager
        Me.grdSkill.Name = "grdSkill"
        Me.grdSkill.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemDateEdit1, Me.RepositoryItemMemoExEdit1, Me.rluSkill})
        Me.grdSkill.Size = New System.Drawing.Size(1059, 581)
        Me.grdSkill.TabIndex = 104
        Me.grdSkill.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvSkill})
        '
        'grdvSkill
        '
        Me.grdvSkill.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colSkill, Me.colSkillAcquired, Me.colSkillExpires, Me.colSkillReference, Me.colSkillDescription, Me.colSkillComment, Me.colSkillInactive})
        Me.grdvSkill.GridControl = Me.grdSkill
        Me.grdvSkill.Name = "grdvSkill"
        Me.grdvSkill.OptionsDetail.EnableMasterViewMode = False
        Me.grdvSkill.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
        Me.grdvSkill.OptionsView.ShowGroupPanel = False
        '
        'colSkill
        '
        Me.colSkill.Caption = "Skill"
        Me.colSkill.ColumnEdit = Me.rluSkill
        Me.colSkill.Name = "colSkill"
        Me.colSkill.Visible = True
        Me.colSkill.VisibleIndex = 0
        '
        'rluSkill
        '
        Me.rluSkill.AutoHeight = False
        Me.rluSkill.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rluSkill.Name = "rluSkill"
        '
        'colSkillAcquired
        '
        Me.colSkillAcquired.Caption = "Acquired"
        Me.colSkillAcquired.ColumnEdit = Me.RepositoryItemDateEdit1
        Me.colSkillAcquired.Name = "colSkillAcquired"
        Me.colSkillAcquired.Visible = True
        Me.colSkillAcquired.VisibleIndex = 1
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        '
        'colSkillExpires
        '
        Me.colSkillExpires.Caption = "Expires"
        Me.colSkillExpires.ColumnEdit = Me.RepositoryItemDateEdit1
        Me.colSkillExpires.Name = "colSkillExpires"
        Me.colSkillExpires.Visible = True
        Me.colSkillExpires.VisibleIndex = 2
        '
        'colSkillReference
        '
        Me.colSkillReference.Caption = "Reference #"
        Me.colSkillReference.Name = "colSkillReference"
        Me.colSkillReference.Visible = True
        Me.colSkillReference.VisibleIndex = 3
        '
        'colSkillDescription
        '
        Me.colSkillDescription.Caption = "Description"
        Me.colSkillDescription.ColumnEdit = Me.RepositoryItemMemoExEdit1
        Me.colSkillDescription.Name = "colSkillDescription"
        Me.colSkillDescription.Visible = True
        Me.colSkillDescription.VisibleIndex = 4
        '
        'RepositoryItemMemoExEdit1
        '
        Me.RepositoryItemMemoExEdit1.AutoHeight = False
        Me.RepositoryItemMemoExEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemMemoExEdit1.Name = "RepositoryItemMemoExEdit1"
        Me.RepositoryItemMemoExEdit1.ShowIcon = False
        '
        'colSkillComment
        '
        Me.colSkillComment.Caption = "Comment"
        Me.colSkillComment.Name = "colSkillComment"
        Me.colSkillComment.Visible = True
        Me.colSkillComment.VisibleIndex = 5
        '
        'colSkillInactive
        '
        Me.colSkillInactive.Caption = "Inactive"
        Me.colSkillInactive.Name = "colSkillInactive"
        Me.colSkillInactive.Visible = True
        Me.colSkillInactive.VisibleIndex = 6
        '
        'txtSuperReference
        '
        Me.txtSuperReference.Location = New System.Drawing.Point(116, 220)
        Me.txtSuperReference.MenuManager = Me.basebarManager
        Me.txtSuperReference.Name = "txtSuperReference"
        Me.txtSuperReference.Size = New System.Drawing.Size(432, 20)
        Me.txtSuperReference.StyleController = Me.LayoutControl1
        Me.txtSuperReference.TabIndex = 102
        '
        'txtSuperProvider
        '
        Me.txtSuperProvider.Location = New System.Drawing.Point(116, 196)
        Me.txtSuperProvider.MenuManager = Me.basebarManager
        Me.txtSuperProvider.Name = "txtSuperProvider"
        Me.txtSuperProvider.Size = New System.Drawing.Size(432, 20)
        Me.txtSuperProvider.StyleController = Me.LayoutControl1
        Me.txtSuperProvider.TabIndex = 101
        '
        'dteTerminated
        '
        Me.dteTerminated.EditValue = Nothing
        Me.dteTerminated.Location = New System.Drawing.Point(116, 100)
        Me.dteTerminated.MenuManager = Me.basebarManager
        Me.dteTerminated.Name = "dteTerminated"
        Me.dteTerminated.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.dteTerminated.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteTerminated.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dteTerminated.Size = New System.Drawing.Size(432, 20)
        Me.dteTerminated.StyleController = Me.LayoutControl1
        Me.dteTerminated.TabIndex = 100
        '
        'dteStarted
        '
        Me.dteStarted.EditValue = Nothing
        Me.dteStarted.Location = New System.Drawing.Point(116, 76)
        Me.dteStarted.MenuManager = Me.basebarManager
        Me.dteStarted.Name = "dteStarted"
        Me.dteStarted.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.dteStarted.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteStarted.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dteStarted.Size = New System.Drawing.Size(432, 20)
        Me.dteStarted.StyleController = Me.LayoutControl1
        Me.dteStarted.TabIndex = 99
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(505, 477)
        Me.txtNotes.MenuManager = Me.basebarManager
        Me.txtNotes.MinimumSize = New System.Drawing.Size(0, 150)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(578, 150)
        Me.txtNotes.StyleController = Me.LayoutControl1
        Me.txtNotes.TabIndex = 103
        '
        'txtTaxFileNumber
        '
        Me.txtTaxFileNumber.Location = New System.Drawing.Point(116, 172)
        Me.txtTaxFileNumber.MenuManager = Me.basebarManager
        Me.txtTaxFileNumber.Name = "txtTaxFileNumber"
        Me.txtTaxFileNumber.Size = New System.Drawing.Size(432, 20)
        Me.txtTaxFileNumber.StyleController = Me.LayoutControl1
        Me.txtTaxFileNumber.TabIndex = 98
        '
        'txtBankAccountNumber
        '
        Me.txtBankAccountNumber.Location = New System.Drawing.Point(656, 141)
        Me.txtBankAccountNumber.MenuManager = Me.basebarManager
        Me.txtBankAccountNumber.Name = "txtBankAccountNumber"
        Me.txtBankAccountNumber.Size = New System.Drawing.Size(422, 20)
        Me.txtBankAccountNumber.StyleController = Me.LayoutControl1
        Me.txtBankAccountNumber.TabIndex = 97
        '
        'txtBankBSB
        '
        Me.txtBankBSB.Location = New System.Drawing.Point(656, 117)
        Me.txtBankBSB.MenuManager = Me.basebarManager
        Me.txtBankBSB.Name = "txtBankBSB"
        Me.txtBankBSB.Size = New System.Drawing.Size(422, 20)
        Me.txtBankBSB.StyleController = Me.LayoutControl1
        Me.txtBankBSB.TabIndex = 96
        '
        'txtBankAccountName
        '
        Me.txtBankAccountName.Location = New System.Drawing.Point(656, 93)
        Me.txtBankAccountName.MenuManager = Me.basebarManager
        Me.txtBankAccountName.Name = "txtBankAccountName"
        Me.txtBankAccountName.Size = New System.Drawing.Size(422, 20)
        Me.txtBankAccountName.StyleController = Me.LayoutControl1
        Me.txtBankAccountName.TabIndex = 95
        '
        'txtBankProvider
        '
        Me.txtBankProvider.Location = New System.Drawing.Point(656, 69)
        Me.txtBankProvider.MenuManager = Me.basebarManager
        Me.txtBankProvider.Name = "txtBankProvider"
        Me.txtBankProvider.Size = New System.Drawing.Size(422, 20)
        Me.txtBankProvider.StyleController = Me.LayoutControl1
        Me.txtBankProvider.TabIndex = 94
        '
        'lblAge
        '
        Me.lblAge.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblAge.Location = New System.Drawing.Point(114, 176)
        Me.lblAge.Name = "lblAge"
        Me.lblAge.Size = New System.Drawing.Size(375, 13)
        Me.lblAge.StyleController = Me.LayoutControl1
        Me.lblAge.TabIndex = 93
        Me.lblAge.Text = "<not provided>"
        '
        'LabelControl1
        '
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(587, 76)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(484, 13)
        Me.LabelControl1.StyleController = Me.LayoutControl1
        Me.LabelControl1.TabIndex = 92
        Me.LabelControl1.Text = "<before tracking>"
        '
        'lblLastPasswordChange
        '
        Me.lblLastPasswordChange.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblLastPasswordChange.Location = New System.Drawing.Point(587, 234)
        Me.lblLastPasswordChange.Name = "lblLastPasswordChange"
        Me.lblLastPasswordChange.Size = New System.Drawing.Size(237, 13)
        Me.lblLastPasswordChange.StyleController = Me.LayoutControl1
        Me.lblLastPasswordChange.TabIndex = 90
        Me.lblLastPasswordChange.Text = "<before tracking>"
        '
        'grdAttachments
        '
        Me.grdAttachments.DetailItem = Nothing
        Me.grdAttachments.IsReadOnly = False
        Me.grdAttachments.Location = New System.Drawing.Point(24, 46)
        Me.grdAttachments.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grdAttachments.Name = "grdAttachments"
        Me.grdAttachments.Size = New System.Drawing.Size(1059, 581)
        Me.grdAttachments.TabIndex = 89
        '
        'txtWorkExtension
        '
        Me.txtWorkExtension.Location = New System.Drawing.Point(114, 241)
        Me.txtWorkExtension.MenuManager = Me.basebarManager
        Me.txtWorkExtension.MinimumSize = New System.Drawing.Size(50, 0)
        Me.txtWorkExtension.Name = "txtWorkExtension"
        Me.txtWorkExtension.Size = New System.Drawing.Size(375, 20)
        Me.txtWorkExtension.StyleController = Me.LayoutControl1
        Me.txtWorkExtension.TabIndex = 88
        '
        'txtHourlySell
        '
        Me.txtHourlySell.Location = New System.Drawing.Point(116, 148)
        Me.txtHourlySell.MenuManager = Me.basebarManager
        Me.txtHourlySell.Name = "txtHourlySell"
        Me.txtHourlySell.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtHourlySell.Properties.Mask.EditMask = "c2"
        Me.txtHourlySell.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtHourlySell.Size = New System.Drawing.Size(432, 20)
        Me.txtHourlySell.StyleController = Me.LayoutControl1
        Me.txtHourlySell.TabIndex = 87
        '
        'txtHourlyCost
        '
        Me.txtHourlyCost.Location = New System.Drawing.Point(116, 124)
        Me.txtHourlyCost.MenuManager = Me.basebarManager
        Me.txtHourlyCost.Name = "txtHourlyCost"
        Me.txtHourlyCost.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtHourlyCost.Properties.Mask.EditMask = "c2"
        Me.txtHourlyCost.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtHourlyCost.Size = New System.Drawing.Size(432, 20)
        Me.txtHourlyCost.StyleController = Me.LayoutControl1
        Me.txtHourlyCost.TabIndex = 86
        '
        'optGender
        '
        Me.optGender.Location = New System.Drawing.Point(114, 124)
        Me.optGender.MaximumSize = New System.Drawing.Size(0, 24)
        Me.optGender.MenuManager = Me.basebarManager
        Me.optGender.MinimumSize = New System.Drawing.Size(0, 24)
        Me.optGender.Name = "optGender"
        Me.optGender.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.optGender.Properties.Appearance.Options.UseBackColor = True
        Me.optGender.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.optGender.Properties.Columns = 2
        Me.optGender.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("M", "Male"), New DevExpress.XtraEditors.Controls.RadioGroupItem("F", "Female")})
        Me.optGender.Size = New System.Drawing.Size(375, 24)
        Me.optGender.StyleController = Me.LayoutControl1
        Me.optGender.TabIndex = 85
        '
        'dteDateOfBirth
        '
        Me.dteDateOfBirth.EditValue = Nothing
        Me.dteDateOfBirth.Location = New System.Drawing.Point(114, 152)
        Me.dteDateOfBirth.MenuManager = Me.basebarManager
        Me.dteDateOfBirth.Name = "dteDateOfBirth"
        Me.dteDateOfBirth.Properties.ActionButtonIndex = 1
        Me.dteDateOfBirth.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.dteDateOfBirth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear, "", -1, True, True, False, ButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "Clear value", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteDateOfBirth.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dteDateOfBirth.Size = New System.Drawing.Size(375, 20)
        Me.dteDateOfBirth.StyleController = Me.LayoutControl1
        Me.dteDateOfBirth.TabIndex = 84
        '
        'adrPostal
        '
        Me.adrPostal.IsReadOnly = False
        Me.adrPostal.LabelAppearance = LabelControlAppearanceObject1
        Me.adrPostal.Location = New System.Drawing.Point(29, 361)
        Me.adrPostal.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.adrPostal.MinimumSize = New System.Drawing.Size(360, 0)
        Me.adrPostal.Name = "adrPostal"
        Me.adrPostal.Size = New System.Drawing.Size(526, 78)
        Me.adrPostal.TabIndex = 83
        Me.adrPostal.Text = "Postal Address:"
        '
        'chkInactive
        '
        Me.chkInactive.Location = New System.Drawing.Point(517, 187)
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Properties.Caption = "Inactive (Hide User)"
        Me.chkInactive.Size = New System.Drawing.Size(554, 19)
        Me.chkInactive.StyleController = Me.LayoutControl1
        ToolTipTitleItem8.Text = "Inactive"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Tick this if you wish to make the user account inactive."
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.chkInactive.SuperTip = SuperToolTip8
        Me.chkInactive.TabIndex = 80
        '
        'adrAddress
        '
        Me.adrAddress.IsReadOnly = False
        Me.adrAddress.LabelAppearance = LabelControlAppearanceObject2
        Me.adrAddress.Location = New System.Drawing.Point(29, 279)
        Me.adrAddress.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.adrAddress.MinimumSize = New System.Drawing.Size(360, 0)
        Me.adrAddress.Name = "adrAddress"
        Me.adrAddress.Size = New System.Drawing.Size(526, 78)
        Me.adrAddress.TabIndex = 82
        Me.adrAddress.Text = "Street Address:"
        '
        'grdNotes
        '
        Me.grdNotes.Collection = Nothing
        Me.grdNotes.IsReadOnly = False
        Me.grdNotes.Location = New System.Drawing.Point(24, 46)
        Me.grdNotes.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grdNotes.MinimumSize = New System.Drawing.Size(430, 0)
        Me.grdNotes.Name = "grdNotes"
        Me.grdNotes.Size = New System.Drawing.Size(1059, 581)
        Me.grdNotes.TabIndex = 0
        '
        'txtPosition
        '
        Me.txtPosition.Location = New System.Drawing.Point(114, 100)
        Me.txtPosition.Name = "txtPosition"
        Me.txtPosition.Size = New System.Drawing.Size(375, 20)
        Me.txtPosition.StyleController = Me.LayoutControl1
        ToolTipTitleItem9.Text = "Position"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "Enter the user's position in the company."
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.txtPosition.SuperTip = SuperToolTip9
        Me.txtPosition.TabIndex = 10
        '
        'luDealer
        '
        Me.luDealer.Location = New System.Drawing.Point(587, 117)
        Me.luDealer.Name = "luDealer"
        Me.luDealer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luDealer.Properties.NullText = ""
        Me.luDealer.Size = New System.Drawing.Size(484, 20)
        Me.luDealer.StyleController = Me.LayoutControl1
        ToolTipTitleItem10.Text = "Dealer"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "Enter in the dealer (branch) for the user. "
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.luDealer.SuperTip = SuperToolTip10
        Me.luDealer.TabIndex = 9
        '
        'liSupervises
        '
        Me.liSupervises.Location = New System.Drawing.Point(24, 88)
        Me.liSupervises.Name = "liSupervises"
        Me.liSupervises.Size = New System.Drawing.Size(1059, 539)
        Me.liSupervises.StyleController = Me.LayoutControl1
        Me.liSupervises.TabIndex = 6
        '
        'luDealerGroup
        '
        Me.luDealerGroup.Location = New System.Drawing.Point(587, 277)
        Me.luDealerGroup.Name = "luDealerGroup"
        Me.luDealerGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luDealerGroup.Properties.NullText = ""
        Me.luDealerGroup.Size = New System.Drawing.Size(237, 20)
        Me.luDealerGroup.StyleController = Me.LayoutControl1
        ToolTipTitleItem11.Text = "Dealer Group"
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "Enter in the dealer (branch) group for the user."
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipItem11)
        Me.luDealerGroup.SuperTip = SuperToolTip11
        Me.luDealerGroup.TabIndex = 8
        '
        'luUsersToSupervise
        '
        Me.luUsersToSupervise.Location = New System.Drawing.Point(247, 46)
        Me.luUsersToSupervise.Name = "luUsersToSupervise"
        Me.luUsersToSupervise.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luUsersToSupervise.Properties.NullText = ""
        Me.luUsersToSupervise.Size = New System.Drawing.Size(304, 20)
        Me.luUsersToSupervise.StyleController = Me.LayoutControl1
        Me.luUsersToSupervise.TabIndex = 4
        '
        'txtEmailAddress
        '
        Me.txtEmailAddress.Location = New System.Drawing.Point(114, 313)
        Me.txtEmailAddress.Name = "txtEmailAddress"
        Me.txtEmailAddress.Size = New System.Drawing.Size(375, 20)
        Me.txtEmailAddress.StyleController = Me.LayoutControl1
        Me.txtEmailAddress.TabIndex = 7
        '
        'txtInitials
        '
        Me.txtInitials.Location = New System.Drawing.Point(114, 193)
        Me.txtInitials.Name = "txtInitials"
        Me.txtInitials.Size = New System.Drawing.Size(375, 20)
        Me.txtInitials.StyleController = Me.LayoutControl1
        ToolTipTitleItem12.Text = "Initials"
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "Enter in the user's initals. For larger companies that have some users with the s" &
    "ame intials, you can put a prefix in front for the branch or location."
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipItem12)
        Me.txtInitials.SuperTip = SuperToolTip12
        Me.txtInitials.TabIndex = 6
        '
        'txtuserName
        '
        Me.txtuserName.Location = New System.Drawing.Point(587, 93)
        Me.txtuserName.Name = "txtuserName"
        Me.txtuserName.Size = New System.Drawing.Size(484, 20)
        Me.txtuserName.StyleController = Me.LayoutControl1
        ToolTipTitleItem13.Text = "Username"
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "Enter in the username for the user."
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipItem13)
        Me.txtuserName.SuperTip = SuperToolTip13
        Me.txtuserName.TabIndex = 5
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(114, 265)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(375, 20)
        Me.txtFax.StyleController = Me.LayoutControl1
        Me.txtFax.TabIndex = 6
        '
        'chkAllowLogin
        '
        Me.chkAllowLogin.Location = New System.Drawing.Point(517, 141)
        Me.chkAllowLogin.Name = "chkAllowLogin"
        Me.chkAllowLogin.Properties.Caption = "Allow Login?"
        Me.chkAllowLogin.Size = New System.Drawing.Size(554, 19)
        Me.chkAllowLogin.StyleController = Me.LayoutControl1
        ToolTipTitleItem14.Text = "Assign Login Licence"
        ToolTipItem14.LeftIndent = 6
        ToolTipItem14.Text = "This will allow this use to login with their Username and Password"
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        SuperToolTip14.Items.Add(ToolTipItem14)
        Me.chkAllowLogin.SuperTip = SuperToolTip14
        Me.chkAllowLogin.TabIndex = 6
        '
        'txtAltPhone
        '
        Me.txtAltPhone.Location = New System.Drawing.Point(114, 289)
        Me.txtAltPhone.Name = "txtAltPhone"
        Me.txtAltPhone.Size = New System.Drawing.Size(375, 20)
        Me.txtAltPhone.StyleController = Me.LayoutControl1
        Me.txtAltPhone.TabIndex = 5
        '
        'chkIsSalesPerson
        '
        Me.chkIsSalesPerson.Location = New System.Drawing.Point(517, 301)
        Me.chkIsSalesPerson.Name = "chkIsSalesPerson"
        Me.chkIsSalesPerson.Properties.Caption = "Is Sales Person"
        Me.chkIsSalesPerson.Size = New System.Drawing.Size(307, 19)
        Me.chkIsSalesPerson.StyleController = Me.LayoutControl1
        ToolTipTitleItem15.Text = "Assign Sales Licence"
        ToolTipItem15.LeftIndent = 6
        ToolTipItem15.Text = "This will allow you to assign this user to Sales files and have them visible in s" &
    "ales reports"
        SuperToolTip15.Items.Add(ToolTipTitleItem15)
        SuperToolTip15.Items.Add(ToolTipItem15)
        Me.chkIsSalesPerson.SuperTip = SuperToolTip15
        Me.chkIsSalesPerson.TabIndex = 4
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(114, 217)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(375, 20)
        Me.txtPhone.StyleController = Me.LayoutControl1
        Me.txtPhone.TabIndex = 4
        '
        'btnSuperviseeAdd
        '
        Me.btnSuperviseeAdd.Location = New System.Drawing.Point(555, 46)
        Me.btnSuperviseeAdd.Name = "btnSuperviseeAdd"
        Me.btnSuperviseeAdd.Size = New System.Drawing.Size(528, 22)
        Me.btnSuperviseeAdd.StyleController = Me.LayoutControl1
        Me.btnSuperviseeAdd.TabIndex = 5
        Me.btnSuperviseeAdd.Text = "Supervise"
        '
        'txtRepName
        '
        Me.txtRepName.Location = New System.Drawing.Point(114, 76)
        Me.txtRepName.Name = "txtRepName"
        Me.txtRepName.Size = New System.Drawing.Size(375, 20)
        Me.txtRepName.StyleController = Me.LayoutControl1
        ToolTipTitleItem16.Text = "Full Name"
        ToolTipItem16.LeftIndent = 6
        ToolTipItem16.Text = "Enter in the user's fullname."
        SuperToolTip16.Items.Add(ToolTipTitleItem16)
        SuperToolTip16.Items.Add(ToolTipItem16)
        Me.txtRepName.SuperTip = SuperToolTip16
        Me.txtRepName.TabIndex = 4
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(587, 210)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Reset Password", -1, True, True, False, ButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtPassword.Properties.EditValueChangedDelay = 1000
        Me.txtPassword.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.txtPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtPassword.Size = New System.Drawing.Size(237, 20)
        Me.txtPassword.StyleController = Me.LayoutControl1
        ToolTipTitleItem17.Text = "Password"
        ToolTipItem17.LeftIndent = 6
        ToolTipItem17.Text = "Enter in the password for the user."
        SuperToolTip17.Items.Add(ToolTipTitleItem17)
        SuperToolTip17.Items.Add(ToolTipItem17)
        Me.txtPassword.SuperTip = SuperToolTip17
        Me.txtPassword.TabIndex = 7
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.tabgroupMain})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1107, 651)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'tabgroupMain
        '
        Me.tabgroupMain.CustomizationFormText = "Notes"
        Me.tabgroupMain.Location = New System.Drawing.Point(0, 0)
        Me.tabgroupMain.Name = "tabgroupMain"
        Me.tabgroupMain.SelectedTabPage = Me.tabDetails
        Me.tabgroupMain.Size = New System.Drawing.Size(1087, 631)
        Me.tabgroupMain.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.tabDetails, Me.LayoutControlGroup5, Me.tabSupervises, Me.tabSkills, Me.tabNotes, Me.tabAttachments})
        Me.tabgroupMain.Text = "Sale Notifications"
        '
        'tabDetails
        '
        Me.tabDetails.CustomizationFormText = "Details"
        Me.tabDetails.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup6, Me.LayoutControlItem44, Me.tabDetailsAdvanced})
        Me.tabDetails.Location = New System.Drawing.Point(0, 0)
        Me.tabDetails.Name = "tabDetails"
        Me.tabDetails.Size = New System.Drawing.Size(1063, 585)
        Me.tabDetails.Text = "Details"
        '
        'LayoutControlGroup6
        '
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem7, Me.LayoutControlItem20, Me.LayoutControlItem16, Me.LayoutControlItem19, Me.LayoutControlItem3, Me.LayoutControlItem13, Me.LayoutControlItem32, Me.LayoutControlItem15, Me.LayoutControlItem8, Me.LayoutControlItem17, Me.lciEmailENS, Me.LayoutControlItem28})
        Me.LayoutControlGroup6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup6.MoveFocusDirection = DevExpress.XtraLayout.MoveFocusDirectionGroup.AcrossThenDown
        Me.LayoutControlGroup6.Name = "LayoutControlGroup6"
        Me.LayoutControlGroup6.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.CustomSize
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(481, 585)
        Me.LayoutControlGroup6.Text = "Personal Details"
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.txtRepName
        Me.LayoutControlItem1.CustomizationFormText = "Rep Name:"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(457, 24)
        Me.LayoutControlItem1.Text = "Full Name"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(75, 13)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.txtPosition
        Me.LayoutControlItem7.CustomizationFormText = "Position"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(457, 24)
        Me.LayoutControlItem7.Text = "Position"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(75, 13)
        '
        'LayoutControlItem20
        '
        Me.LayoutControlItem20.Control = Me.optGender
        Me.LayoutControlItem20.CustomizationFormText = "Gender"
        Me.LayoutControlItem20.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem20.Name = "LayoutControlItem20"
        Me.LayoutControlItem20.Size = New System.Drawing.Size(457, 28)
        Me.LayoutControlItem20.Text = "Gender"
        Me.LayoutControlItem20.TextSize = New System.Drawing.Size(75, 13)
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.dteDateOfBirth
        Me.LayoutControlItem16.CustomizationFormText = "Date Of Birth:"
        Me.LayoutControlItem16.Location = New System.Drawing.Point(0, 76)
        Me.LayoutControlItem16.Name = "LayoutControlItem16"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(457, 24)
        Me.LayoutControlItem16.Text = "Date Of Birth"
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(75, 13)
        '
        'LayoutControlItem19
        '
        Me.LayoutControlItem19.Control = Me.lblAge
        Me.LayoutControlItem19.CustomizationFormText = "LayoutControlItem19"
        Me.LayoutControlItem19.Location = New System.Drawing.Point(0, 100)
        Me.LayoutControlItem19.Name = "LayoutControlItem19"
        Me.LayoutControlItem19.Size = New System.Drawing.Size(457, 17)
        Me.LayoutControlItem19.Text = "Age"
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(75, 13)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.txtInitials
        Me.LayoutControlItem3.CustomizationFormText = "Initials"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 117)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(457, 24)
        Me.LayoutControlItem3.Text = "Initials"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(75, 13)
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.txtPhone
        Me.LayoutControlItem13.CustomizationFormText = "Phone"
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 141)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(457, 24)
        Me.LayoutControlItem13.Text = "Phone"
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(75, 13)
        '
        'LayoutControlItem32
        '
        Me.LayoutControlItem32.Control = Me.txtWorkExtension
        Me.LayoutControlItem32.CustomizationFormText = "LayoutControlItem32"
        Me.LayoutControlItem32.Location = New System.Drawing.Point(0, 165)
        Me.LayoutControlItem32.Name = "LayoutControlItem32"
        Me.LayoutControlItem32.Size = New System.Drawing.Size(457, 24)
        Me.LayoutControlItem32.Text = "Work Extension"
        Me.LayoutControlItem32.TextSize = New System.Drawing.Size(75, 13)
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.txtFax
        Me.LayoutControlItem15.CustomizationFormText = "Fax"
        Me.LayoutControlItem15.Location = New System.Drawing.Point(0, 189)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(457, 24)
        Me.LayoutControlItem15.Text = "Fax"
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(75, 13)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.txtAltPhone
        Me.LayoutControlItem8.CustomizationFormText = "Alt Phone"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 213)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(457, 24)
        Me.LayoutControlItem8.Text = "Mobile"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(75, 13)
        '
        'LayoutControlItem17
        '
        Me.LayoutControlItem17.Control = Me.txtEmailAddress
        Me.LayoutControlItem17.CustomizationFormText = "Email"
        Me.LayoutControlItem17.Location = New System.Drawing.Point(0, 237)
        Me.LayoutControlItem17.Name = "LayoutControlItem17"
        Me.LayoutControlItem17.Size = New System.Drawing.Size(457, 24)
        Me.LayoutControlItem17.Text = "Email"
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(75, 13)
        '
        'lciEmailENS
        '
        Me.lciEmailENS.Control = Me.txtEmailENS
        Me.lciEmailENS.Location = New System.Drawing.Point(0, 261)
        Me.lciEmailENS.Name = "lciEmailENS"
        Me.lciEmailENS.Size = New System.Drawing.Size(457, 24)
        Me.lciEmailENS.Text = "Email ENS"
        Me.lciEmailENS.TextSize = New System.Drawing.Size(75, 13)
        '
        'LayoutControlItem28
        '
        Me.LayoutControlItem28.Control = Me.chkIgnoreBroadcastAnnouncements
        Me.LayoutControlItem28.Location = New System.Drawing.Point(0, 285)
        Me.LayoutControlItem28.Name = "LayoutControlItem28"
        Me.LayoutControlItem28.Size = New System.Drawing.Size(457, 258)
        Me.LayoutControlItem28.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem28.TextVisible = False
        '
        'LayoutControlItem44
        '
        Me.LayoutControlItem44.Control = Me.txtNotes
        Me.LayoutControlItem44.CustomizationFormText = "General Notes"
        Me.LayoutControlItem44.Location = New System.Drawing.Point(481, 415)
        Me.LayoutControlItem44.Name = "LayoutControlItem44"
        Me.LayoutControlItem44.Size = New System.Drawing.Size(582, 170)
        Me.LayoutControlItem44.Text = "General Notes"
        Me.LayoutControlItem44.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem44.TextSize = New System.Drawing.Size(220, 13)
        '
        'tabDetailsAdvanced
        '
        Me.tabDetailsAdvanced.CustomizationFormText = "Advanced User Details"
        Me.tabDetailsAdvanced.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2, Me.LayoutControlItem5, Me.EmptySpaceItem5, Me.liPassword, Me.SimpleSeparator1, Me.LayoutControlItem34, Me.LayoutControlItem9, Me.LayoutControlItem14, Me.LayoutControlItem26, Me.EmptySpaceItem7, Me.LayoutControlItem27, Me.LayoutControlItem4, Me.lciSalesPerson, Me.LayoutControlItem11, Me.LayoutControlItem6, Me.LayoutControlItem18, Me.LayoutControlItem29, Me.LayoutControlItem30, Me.LayoutControlItem46})
        Me.tabDetailsAdvanced.Location = New System.Drawing.Point(481, 0)
        Me.tabDetailsAdvanced.Name = "tabDetailsAdvanced"
        Me.tabDetailsAdvanced.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.tabDetailsAdvanced.Size = New System.Drawing.Size(582, 415)
        Me.tabDetailsAdvanced.Text = "BMS Login Details"
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.txtuserName
        Me.LayoutControlItem2.CustomizationFormText = "Username"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 17)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(558, 24)
        Me.LayoutControlItem2.Text = "Username"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(67, 13)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.luDealerGroup
        Me.LayoutControlItem5.CustomizationFormText = "Dealer Group"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 201)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(311, 24)
        Me.LayoutControlItem5.Text = "Dealer Group"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(67, 13)
        '
        'EmptySpaceItem5
        '
        Me.EmptySpaceItem5.AllowHotTrack = False
        Me.EmptySpaceItem5.CustomizationFormText = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(0, 363)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(558, 10)
        Me.EmptySpaceItem5.TextSize = New System.Drawing.Size(0, 0)
        '
        'liPassword
        '
        Me.liPassword.Control = Me.txtPassword
        Me.liPassword.CustomizationFormText = "Password"
        Me.liPassword.Location = New System.Drawing.Point(0, 134)
        Me.liPassword.Name = "liPassword"
        Me.liPassword.Size = New System.Drawing.Size(311, 24)
        Me.liPassword.Text = "Password"
        Me.liPassword.TextSize = New System.Drawing.Size(67, 13)
        '
        'SimpleSeparator1
        '
        Me.SimpleSeparator1.AllowHotTrack = False
        Me.SimpleSeparator1.CustomizationFormText = "SimpleSeparator1"
        Me.SimpleSeparator1.Location = New System.Drawing.Point(0, 199)
        Me.SimpleSeparator1.Name = "SimpleSeparator1"
        Me.SimpleSeparator1.Size = New System.Drawing.Size(311, 2)
        '
        'LayoutControlItem34
        '
        Me.LayoutControlItem34.Control = Me.lblLastPasswordChange
        Me.LayoutControlItem34.CustomizationFormText = "Last Changed"
        Me.LayoutControlItem34.Location = New System.Drawing.Point(0, 158)
        Me.LayoutControlItem34.Name = "LayoutControlItem34"
        Me.LayoutControlItem34.Size = New System.Drawing.Size(311, 17)
        Me.LayoutControlItem34.Text = "Last Changed"
        Me.LayoutControlItem34.TextSize = New System.Drawing.Size(67, 13)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.luRole
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 175)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(311, 24)
        Me.LayoutControlItem9.Text = "Security Role:"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(67, 13)
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.chkSalesCoordinator
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 248)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(311, 23)
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem14.TextVisible = False
        '
        'LayoutControlItem26
        '
        Me.LayoutControlItem26.Control = Me.chkDealerPrincipal
        Me.LayoutControlItem26.Location = New System.Drawing.Point(0, 294)
        Me.LayoutControlItem26.Name = "LayoutControlItem26"
        Me.LayoutControlItem26.Size = New System.Drawing.Size(311, 23)
        Me.LayoutControlItem26.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem26.TextVisible = False
        '
        'EmptySpaceItem7
        '
        Me.EmptySpaceItem7.AllowHotTrack = False
        Me.EmptySpaceItem7.Location = New System.Drawing.Point(311, 134)
        Me.EmptySpaceItem7.Name = "EmptySpaceItem7"
        Me.EmptySpaceItem7.Size = New System.Drawing.Size(247, 229)
        Me.EmptySpaceItem7.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem27
        '
        Me.LayoutControlItem27.Control = Me.chkAccountsOfficer
        Me.LayoutControlItem27.Location = New System.Drawing.Point(0, 271)
        Me.LayoutControlItem27.Name = "LayoutControlItem27"
        Me.LayoutControlItem27.Size = New System.Drawing.Size(311, 23)
        Me.LayoutControlItem27.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem27.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.chkInactive
        Me.LayoutControlItem4.CustomizationFormText = "LayoutControlItem4"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 111)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(558, 23)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'lciSalesPerson
        '
        Me.lciSalesPerson.Control = Me.chkIsSalesPerson
        Me.lciSalesPerson.CustomizationFormText = "LayoutControlItem9"
        Me.lciSalesPerson.Location = New System.Drawing.Point(0, 225)
        Me.lciSalesPerson.Name = "lciSalesPerson"
        Me.lciSalesPerson.Size = New System.Drawing.Size(311, 23)
        Me.lciSalesPerson.TextSize = New System.Drawing.Size(0, 0)
        Me.lciSalesPerson.TextVisible = False
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.chkAllowLogin
        Me.LayoutControlItem11.CustomizationFormText = "LayoutControlItem11"
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 65)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(558, 23)
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.luDealer
        Me.LayoutControlItem6.CustomizationFormText = "Dealer"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 41)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(558, 24)
        Me.LayoutControlItem6.Text = "Dealer"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(67, 13)
        '
        'LayoutControlItem18
        '
        Me.LayoutControlItem18.Control = Me.LabelControl1
        Me.LayoutControlItem18.CustomizationFormText = "Last Activity"
        Me.LayoutControlItem18.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem18.Name = "LayoutControlItem18"
        Me.LayoutControlItem18.Size = New System.Drawing.Size(558, 17)
        Me.LayoutControlItem18.Text = "Last Activity"
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(67, 13)
        '
        'LayoutControlItem29
        '
        Me.LayoutControlItem29.Control = Me.chkBmsAdministrator
        Me.LayoutControlItem29.Location = New System.Drawing.Point(0, 88)
        Me.LayoutControlItem29.Name = "LayoutControlItem29"
        Me.LayoutControlItem29.Size = New System.Drawing.Size(558, 23)
        Me.LayoutControlItem29.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem29.TextVisible = False
        '
        'LayoutControlGroup5
        '
        Me.LayoutControlGroup5.CustomizationFormText = "Employment Details"
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup8, Me.LayoutControlGroup4, Me.LayoutControlGroup7, Me.EmptySpaceItem2, Me.EmptySpaceItem6})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(1063, 585)
        Me.LayoutControlGroup5.Text = "Employment Details"
        '
        'LayoutControlGroup8
        '
        Me.LayoutControlGroup8.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem43, Me.LayoutControlItem42, Me.LayoutControlItem39, Me.LayoutControlItem31, Me.LayoutControlItem24, Me.LayoutControlItem41, Me.LayoutControlItem40})
        Me.LayoutControlGroup8.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup8.Name = "LayoutControlGroup8"
        Me.LayoutControlGroup8.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup8.Size = New System.Drawing.Size(540, 210)
        Me.LayoutControlGroup8.Text = "Wages"
        '
        'LayoutControlItem43
        '
        Me.LayoutControlItem43.Control = Me.txtSuperReference
        Me.LayoutControlItem43.CustomizationFormText = "Super Ref #"
        Me.LayoutControlItem43.Location = New System.Drawing.Point(0, 144)
        Me.LayoutControlItem43.Name = "LayoutControlItem43"
        Me.LayoutControlItem43.Size = New System.Drawing.Size(516, 24)
        Me.LayoutControlItem43.Text = "Super Ref #"
        Me.LayoutControlItem43.TextSize = New System.Drawing.Size(77, 13)
        '
        'LayoutControlItem42
        '
        Me.LayoutControlItem42.Control = Me.txtSuperProvider
        Me.LayoutControlItem42.CustomizationFormText = "Super Provider"
        Me.LayoutControlItem42.Location = New System.Drawing.Point(0, 120)
        Me.LayoutControlItem42.Name = "LayoutControlItem42"
        Me.LayoutControlItem42.Size = New System.Drawing.Size(516, 24)
        Me.LayoutControlItem42.Text = "Super Provider"
        Me.LayoutControlItem42.TextSize = New System.Drawing.Size(77, 13)
        '
        'LayoutControlItem39
        '
        Me.LayoutControlItem39.Control = Me.txtTaxFileNumber
        Me.LayoutControlItem39.CustomizationFormText = "Tax File Number:"
        Me.LayoutControlItem39.Location = New System.Drawing.Point(0, 96)
        Me.LayoutControlItem39.Name = "LayoutControlItem39"
        Me.LayoutControlItem39.Size = New System.Drawing.Size(516, 24)
        Me.LayoutControlItem39.Text = "Tax File Number"
        Me.LayoutControlItem39.TextSize = New System.Drawing.Size(77, 13)
        '
        'LayoutControlItem31
        '
        Me.LayoutControlItem31.Control = Me.txtHourlySell
        Me.LayoutControlItem31.CustomizationFormText = "Hourly Charge:"
        Me.LayoutControlItem31.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem31.Name = "LayoutControlItem31"
        Me.LayoutControlItem31.Size = New System.Drawing.Size(516, 24)
        Me.LayoutControlItem31.Text = "Hourly Charge:"
        Me.LayoutControlItem31.TextSize = New System.Drawing.Size(77, 13)
        '
        'LayoutControlItem24
        '
        Me.LayoutControlItem24.Control = Me.txtHourlyCost
        Me.LayoutControlItem24.CustomizationFormText = "Hourly Cost:"
        Me.LayoutControlItem24.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem24.Name = "LayoutControlItem24"
        Me.LayoutControlItem24.Size = New System.Drawing.Size(516, 24)
        Me.LayoutControlItem24.Text = "Hourly Cost:"
        Me.LayoutControlItem24.TextSize = New System.Drawing.Size(77, 13)
        '
        'LayoutControlItem41
        '
        Me.LayoutControlItem41.Control = Me.dteTerminated
        Me.LayoutControlItem41.CustomizationFormText = "Terminated:"
        Me.LayoutControlItem41.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem41.Name = "LayoutControlItem41"
        Me.LayoutControlItem41.Size = New System.Drawing.Size(516, 24)
        Me.LayoutControlItem41.Text = "Terminated:"
        Me.LayoutControlItem41.TextSize = New System.Drawing.Size(77, 13)
        '
        'LayoutControlItem40
        '
        Me.LayoutControlItem40.Control = Me.dteStarted
        Me.LayoutControlItem40.CustomizationFormText = "Started:"
        Me.LayoutControlItem40.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem40.Name = "LayoutControlItem40"
        Me.LayoutControlItem40.Size = New System.Drawing.Size(516, 24)
        Me.LayoutControlItem40.Text = "Started:"
        Me.LayoutControlItem40.TextSize = New System.Drawing.Size(77, 13)
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.CustomizationFormText = "Bank Details"
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem35, Me.LayoutControlItem36, Me.LayoutControlItem37, Me.LayoutControlItem38})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(540, 0)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup4.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(523, 124)
        Me.LayoutControlGroup4.Text = "Bank Details"
        '
        'LayoutControlItem35
        '
        Me.LayoutControlItem35.Control = Me.txtBankProvider
        Me.LayoutControlItem35.CustomizationFormText = "LayoutControlItem35"
        Me.LayoutControlItem35.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem35.Name = "LayoutControlItem35"
        Me.LayoutControlItem35.Size = New System.Drawing.Size(513, 24)
        Me.LayoutControlItem35.Text = "Banking Provider:"
        Me.LayoutControlItem35.TextSize = New System.Drawing.Size(84, 13)
        '
        'LayoutControlItem36
        '
        Me.LayoutControlItem36.Control = Me.txtBankAccountName
        Me.LayoutControlItem36.CustomizationFormText = "LayoutControlItem36"
        Me.LayoutControlItem36.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem36.Name = "LayoutControlItem36"
        Me.LayoutControlItem36.Size = New System.Drawing.Size(513, 24)
        Me.LayoutControlItem36.Text = "Account Name:"
        Me.LayoutControlItem36.TextSize = New System.Drawing.Size(84, 13)
        '
        'LayoutControlItem37
        '
        Me.LayoutControlItem37.Control = Me.txtBankBSB
        Me.LayoutControlItem37.CustomizationFormText = "LayoutControlItem37"
        Me.LayoutControlItem37.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem37.Name = "LayoutControlItem37"
        Me.LayoutControlItem37.Size = New System.Drawing.Size(513, 24)
        Me.LayoutControlItem37.Text = "BSB:"
        Me.LayoutControlItem37.TextSize = New System.Drawing.Size(84, 13)
        '
        'LayoutControlItem38
        '
        Me.LayoutControlItem38.Control = Me.txtBankAccountNumber
        Me.LayoutControlItem38.CustomizationFormText = "Account:"
        Me.LayoutControlItem38.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem38.Name = "LayoutControlItem38"
        Me.LayoutControlItem38.Size = New System.Drawing.Size(513, 24)
        Me.LayoutControlItem38.Text = "Account:"
        Me.LayoutControlItem38.TextSize = New System.Drawing.Size(84, 13)
        '
        'LayoutControlGroup7
        '
        Me.LayoutControlGroup7.CustomizationFormText = "LayoutControlGroup4"
        Me.LayoutControlGroup7.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem10, Me.LayoutControlItem12})
        Me.LayoutControlGroup7.Location = New System.Drawing.Point(0, 210)
        Me.LayoutControlGroup7.Name = "LayoutControlGroup7"
        Me.LayoutControlGroup7.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup7.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup7.Size = New System.Drawing.Size(540, 192)
        Me.LayoutControlGroup7.Text = "Personal Addresses:"
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.adrAddress
        Me.LayoutControlItem10.CustomizationFormText = "LayoutControlItem10"
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(530, 82)
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.adrPostal
        Me.LayoutControlItem12.CustomizationFormText = "LayoutControlItem12"
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 82)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(530, 82)
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextVisible = False
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(540, 124)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(523, 278)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem6
        '
        Me.EmptySpaceItem6.AllowHotTrack = False
        Me.EmptySpaceItem6.Location = New System.Drawing.Point(0, 402)
        Me.EmptySpaceItem6.Name = "EmptySpaceItem6"
        Me.EmptySpaceItem6.Size = New System.Drawing.Size(1063, 183)
        Me.EmptySpaceItem6.TextSize = New System.Drawing.Size(0, 0)
        '
        'tabSupervises
        '
        Me.tabSupervises.CustomizationFormText = "Supervises"
        Me.tabSupervises.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem21, Me.LayoutControlItem22, Me.LayoutControlItem23})
        Me.tabSupervises.Location = New System.Drawing.Point(0, 0)
        Me.tabSupervises.Name = "tabSupervises"
        Me.tabSupervises.OptionsToolTip.ToolTip = "Add any users that you want to have access to the current users files."
        Me.tabSupervises.OptionsToolTip.ToolTipTitle = "Supervises"
        Me.tabSupervises.Size = New System.Drawing.Size(1063, 585)
        Me.tabSupervises.Text = "Supervises"
        '
        'LayoutControlItem21
        '
        Me.LayoutControlItem21.Control = Me.luUsersToSupervise
        Me.LayoutControlItem21.CustomizationFormText = "Select Person to supervise"
        Me.LayoutControlItem21.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem21.Name = "LayoutControlItem21"
        Me.LayoutControlItem21.Size = New System.Drawing.Size(531, 26)
        Me.LayoutControlItem21.Text = "Select Person to supervise"
        Me.LayoutControlItem21.TextSize = New System.Drawing.Size(220, 13)
        '
        'LayoutControlItem22
        '
        Me.LayoutControlItem22.Control = Me.btnSuperviseeAdd
        Me.LayoutControlItem22.CustomizationFormText = "LayoutControlItem22"
        Me.LayoutControlItem22.Location = New System.Drawing.Point(531, 0)
        Me.LayoutControlItem22.Name = "LayoutControlItem22"
        Me.LayoutControlItem22.Size = New System.Drawing.Size(532, 26)
        Me.LayoutControlItem22.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem22.TextVisible = False
        '
        'LayoutControlItem23
        '
        Me.LayoutControlItem23.Control = Me.liSupervises
        Me.LayoutControlItem23.CustomizationFormText = "LayoutControlItem23"
        Me.LayoutControlItem23.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem23.Name = "LayoutControlItem23"
        Me.LayoutControlItem23.Size = New System.Drawing.Size(1063, 559)
        Me.LayoutControlItem23.Text = "Currently Supervising (double click to remove)"
        Me.LayoutControlItem23.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem23.TextSize = New System.Drawing.Size(220, 13)
        '
        'tabSkills
        '
        Me.tabSkills.CustomizationFormText = "Skills/Certifications"
        Me.tabSkills.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem45})
        Me.tabSkills.Location = New System.Drawing.Point(0, 0)
        Me.tabSkills.Name = "tabSkills"
        Me.tabSkills.Size = New System.Drawing.Size(1063, 585)
        Me.tabSkills.Text = "Skills/Certifications"
        '
        'LayoutControlItem45
        '
        Me.LayoutControlItem45.Control = Me.grdSkill
        Me.LayoutControlItem45.CustomizationFormText = "LayoutControlItem45"
        Me.LayoutControlItem45.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem45.Name = "LayoutControlItem45"
        Me.LayoutControlItem45.Size = New System.Drawing.Size(1063, 585)
        Me.LayoutControlItem45.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem45.TextVisible = False
        '
        'tabNotes
        '
        Me.tabNotes.CustomizationFormText = "Notes"
        Me.tabNotes.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem25})
        Me.tabNotes.Location = New System.Drawing.Point(0, 0)
        Me.tabNotes.Name = "tabNotes"
        Me.tabNotes.Size = New System.Drawing.Size(1063, 585)
        Me.tabNotes.Text = "Notes"
        '
        'LayoutControlItem25
        '
        Me.LayoutControlItem25.Control = Me.grdNotes
        Me.LayoutControlItem25.CustomizationFormText = "LayoutControlItem25"
        Me.LayoutControlItem25.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem25.Name = "LayoutControlItem25"
        Me.LayoutControlItem25.Size = New System.Drawing.Size(1063, 585)
        Me.LayoutControlItem25.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem25.TextVisible = False
        '
        'tabAttachments
        '
        Me.tabAttachments.CustomizationFormText = "Attachments"
        Me.tabAttachments.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem33})
        Me.tabAttachments.Location = New System.Drawing.Point(0, 0)
        Me.tabAttachments.Name = "tabAttachments"
        Me.tabAttachments.Size = New System.Drawing.Size(1063, 585)
        Me.tabAttachments.Text = "Attachments"
        '
        'LayoutControlItem33
        '
        Me.LayoutControlItem33.Control = Me.grdAttachments
        Me.LayoutControlItem33.CustomizationFormText = "LayoutControlItem33"
        Me.LayoutControlItem33.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem33.Name = "LayoutControlItem33"
        Me.LayoutControlItem33.Size = New System.Drawing.Size(1063, 585)
        Me.LayoutControlItem33.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem33.TextVisible = False
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.CustomizationFormText = "EmptySpaceItem2"
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(0, 40)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(171, 10)
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.AllowHotTrack = False
        Me.EmptySpaceItem4.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(0, 73)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(171, 28)
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(573, 0)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(378, 178)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem9
        '
        Me.EmptySpaceItem9.AllowHotTrack = False
        Me.EmptySpaceItem9.CustomizationFormText = "EmptySpaceItem9"
        Me.EmptySpaceItem9.Location = New System.Drawing.Point(0, 192)
        Me.EmptySpaceItem9.Name = "EmptySpaceItem9"
        Me.EmptySpaceItem9.Size = New System.Drawing.Size(1248, 407)
        Me.EmptySpaceItem9.TextSize = New System.Drawing.Size(0, 0)
        '
        'chkIsP2PCoOrd
        '
        Me.chkIsP2PCoOrd.Location = New System.Drawing.Point(517, 393)
        Me.chkIsP2PCoOrd.MenuManager = Me.basebarManager
        Me.chkIsP2PCoOrd.Name = "chkIsP2PCoOrd"
        Me.chkIsP2PCoOrd.Properties.Caption = "Is P2P Co-Ordinator"
        Me.chkIsP2PCoOrd.Size = New System.Drawing.Size(307, 19)
        Me.chkIsP2PCoOrd.StyleController = Me.LayoutControl1
        Me.chkIsP2PCoOrd.TabIndex = 108
        '
        'LayoutControlItem30
        '
        Me.LayoutControlItem30.Control = Me.chkIsP2PCoOrd
        Me.LayoutControlItem30.Location = New System.Drawing.Point(0, 317)
        Me.LayoutControlItem30.Name = "LayoutControlItem30"
        Me.LayoutControlItem30.Size = New System.Drawing.Size(311, 23)
        Me.LayoutControlItem30.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem30.TextVisible = False
        '
        'chkP2PSuper
        '
        Me.chkP2PSuper.Location = New System.Drawing.Point(517, 416)
        Me.chkP2PSuper.MenuManager = Me.basebarManager
        Me.chkP2PSuper.Name = "chkP2PSuper"
        Me.chkP2PSuper.Properties.Caption = "Is P2P Supervisor"
        Me.chkP2PSuper.Size = New System.Drawing.Size(307, 19)
        Me.chkP2PSuper.StyleController = Me.LayoutControl1
        Me.chkP2PSuper.TabIndex = 108
        '
        'LayoutControlItem46
        '
        Me.LayoutControlItem46.Control = Me.chkP2PSuper
        Me.LayoutControlItem46.Location = New System.Drawing.Point(0, 340)
        Me.LayoutControlItem46.Name = "LayoutControlItem46"
        Me.LayoutControlItem46.Size = New System.Drawing.Size(311, 23)
        Me.LayoutControlItem46.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem46.TextVisible = False
        '
        'frmUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Category = Belnorex.xUi.BaseForm.FormCategory.Administration
        Me.ClientSize = New System.Drawing.Size(1124, 808)
        Me.Controls.Add(Me.LayoutControl1)
        Me.HeaderColor = System.Drawing.Color.Thistle
        Me.HeaderTitle = "User Viewer"
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LayoutControl = Me.LayoutControl1
        Me.Name = "frmUser"
        Me.Text = "User loading..."
        Me.Controls.SetChildIndex(Me.barDockControlTop, 0)
        Me.Controls.SetChildIndex(Me.barDockControlBottom, 0)
        Me.Controls.SetChildIndex(Me.barDockControlRight, 0)
        Me.Controls.SetChildIndex(Me.barDockControlLeft, 0)
        Me.Controls.SetChildIndex(Me.LayoutControl1, 0)
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.basebarManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.chkBmsAdministrator.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIgnoreBroadcastAnnouncements.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmailENS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAccountsOfficer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDealerPrincipal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSalesCoordinator.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luRole.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdSkill, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvSkill, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rluSkill, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoExEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSuperReference.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSuperProvider.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteTerminated.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteTerminated.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteStarted.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteStarted.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNotes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxFileNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBankAccountNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBankBSB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBankAccountName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBankProvider.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWorkExtension.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHourlySell.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHourlyCost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optGender.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteDateOfBirth.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteDateOfBirth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInactive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPosition.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luDealer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.liSupervises, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luDealerGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luUsersToSupervise.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmailAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInitials.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtuserName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAllowLogin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAltPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsSalesPerson.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRepName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabgroupMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciEmailENS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabDetailsAdvanced, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.liPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSalesPerson, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabSupervises, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabSkills, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabAttachments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsP2PCoOrd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkP2PSuper.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem46, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
