<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUser
  Inherits xUi.BaseDetailForm

  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing AndAlso components IsNot Nothing Then
      components.Dispose()
    End If
    MyBase.Dispose(disposing)
  End Sub

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
  Friend WithEvents txtInitials As DevExpress.XtraEditors.TextEdit
  Friend WithEvents txtuserName As DevExpress.XtraEditors.TextEdit
  Friend WithEvents txtRepName As DevExpress.XtraEditors.TextEdit
  Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
  Friend WithEvents txtPosition As DevExpress.XtraEditors.TextEdit
  Friend WithEvents luDealer As DevExpress.XtraEditors.LookUpEdit
  Friend WithEvents luDealerGroup As xUi.BelnorexLookupEdit
  Friend WithEvents chkAllowLogin As DevExpress.XtraEditors.CheckEdit
  Friend WithEvents chkIsSalesPerson As DevExpress.XtraEditors.CheckEdit
  Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
  Friend WithEvents EmptySpaceItem4 As DevExpress.XtraLayout.EmptySpaceItem
  Friend WithEvents txtEmailAddress As DevExpress.XtraEditors.TextEdit
  Friend WithEvents txtFax As DevExpress.XtraEditors.TextEdit
  Friend WithEvents txtAltPhone As DevExpress.XtraEditors.TextEdit
  Friend WithEvents txtPhone As DevExpress.XtraEditors.TextEdit
  Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
  Friend WithEvents liSupervises As DevExpress.XtraEditors.ListBoxControl
  Friend WithEvents btnSuperviseeAdd As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents luUsersToSupervise As DevExpress.XtraEditors.LookUpEdit
  Friend WithEvents grdNotes As BelnorexGridNoteList
  Friend WithEvents tabgroupMain As DevExpress.XtraLayout.TabbedControlGroup
  Friend WithEvents tabSupervises As DevExpress.XtraLayout.LayoutControlGroup
  Friend WithEvents LayoutControlItem21 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem22 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem23 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lstSaleStatus As DevExpress.XtraEditors.ListBoxControl
  Friend WithEvents lstSaleCategory As DevExpress.XtraEditors.ListBoxControl
  Friend WithEvents chkInactive As DevExpress.XtraEditors.CheckEdit
  Friend WithEvents adrAddress As BelnorexAddress
  Friend WithEvents adrPostal As BelnorexAddress
  Friend WithEvents dteDateOfBirth As DevExpress.XtraEditors.DateEdit
  Friend WithEvents optGender As DevExpress.XtraEditors.RadioGroup
  Friend WithEvents txtHourlySell As DevExpress.XtraEditors.CalcEdit
  Friend WithEvents txtHourlyCost As DevExpress.XtraEditors.CalcEdit
  Friend WithEvents txtWorkExtension As DevExpress.XtraEditors.TextEdit
  Friend WithEvents EmptySpaceItem9 As DevExpress.XtraLayout.EmptySpaceItem
  Friend WithEvents tabDetails As DevExpress.XtraLayout.LayoutControlGroup
  Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem20 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem32 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem15 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem17 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem16 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents grdAttachments As BelnorexGridAttachment
  Friend WithEvents tabAttachments As DevExpress.XtraLayout.LayoutControlGroup
  Friend WithEvents LayoutControlItem33 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents tabNotes As DevExpress.XtraLayout.LayoutControlGroup
  Friend WithEvents LayoutControlItem25 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lblLastPasswordChange As DevExpress.XtraEditors.LabelControl
  Friend WithEvents tabSkills As DevExpress.XtraLayout.LayoutControlGroup
  Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents lblAge As DevExpress.XtraEditors.LabelControl
  Friend WithEvents LayoutControlItem19 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents txtBankBSB As DevExpress.XtraEditors.TextEdit
  Friend WithEvents txtBankAccountName As DevExpress.XtraEditors.TextEdit
  Friend WithEvents txtBankProvider As DevExpress.XtraEditors.TextEdit
  Friend WithEvents txtTaxFileNumber As DevExpress.XtraEditors.TextEdit
  Friend WithEvents txtBankAccountNumber As DevExpress.XtraEditors.TextEdit
  Friend WithEvents dteTerminated As DevExpress.XtraEditors.DateEdit
  Friend WithEvents dteStarted As DevExpress.XtraEditors.DateEdit
  Friend WithEvents txtSuperReference As DevExpress.XtraEditors.TextEdit
  Friend WithEvents txtSuperProvider As DevExpress.XtraEditors.TextEdit
  Friend WithEvents txtNotes As DevExpress.XtraEditors.MemoEdit
  Friend WithEvents LayoutControlItem44 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents grdSkill As DevExpress.XtraGrid.GridControl
  Friend WithEvents grdvSkill As DevExpress.XtraGrid.Views.Grid.GridView
  Friend WithEvents colSkill As DevExpress.XtraGrid.Columns.GridColumn
  Friend WithEvents rluSkill As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
  Friend WithEvents colSkillAcquired As DevExpress.XtraGrid.Columns.GridColumn
  Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
  Friend WithEvents colSkillExpires As DevExpress.XtraGrid.Columns.GridColumn
  Friend WithEvents colSkillReference As DevExpress.XtraGrid.Columns.GridColumn
  Friend WithEvents colSkillDescription As DevExpress.XtraGrid.Columns.GridColumn
  Friend WithEvents RepositoryItemMemoExEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoExEdit
  Friend WithEvents colSkillComment As DevExpress.XtraGrid.Columns.GridColumn
  Friend WithEvents colSkillInactive As DevExpress.XtraGrid.Columns.GridColumn
  Friend WithEvents LayoutControlItem45 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents luRole As xUi.BelnorexLookupEdit
  Friend WithEvents chkAccountsOfficer As DevExpress.XtraEditors.CheckEdit
  Friend WithEvents chkDealerPrincipal As DevExpress.XtraEditors.CheckEdit
  Friend WithEvents chkSalesCoordinator As DevExpress.XtraEditors.CheckEdit
  Friend WithEvents txtEmailENS As DevExpress.XtraEditors.TextEdit
  Friend WithEvents lciEmailENS As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents chkIgnoreBroadcastAnnouncements As DevExpress.XtraEditors.CheckEdit
  Friend WithEvents LayoutControlItem28 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents txtPassword As DevExpress.XtraEditors.ButtonEdit
  Friend WithEvents LayoutControlGroup6 As DevExpress.XtraLayout.LayoutControlGroup
  Friend WithEvents tabDetailsAdvanced As DevExpress.XtraLayout.LayoutControlGroup
  Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lciSalesPerson As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents EmptySpaceItem5 As DevExpress.XtraLayout.EmptySpaceItem
  Friend WithEvents liPassword As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents SimpleSeparator1 As DevExpress.XtraLayout.SimpleSeparator
  Friend WithEvents LayoutControlItem34 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem18 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem26 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents EmptySpaceItem7 As DevExpress.XtraLayout.EmptySpaceItem
  Friend WithEvents LayoutControlItem27 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlGroup5 As DevExpress.XtraLayout.LayoutControlGroup
  Friend WithEvents LayoutControlGroup8 As DevExpress.XtraLayout.LayoutControlGroup
  Friend WithEvents LayoutControlItem43 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem42 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem39 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem31 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem24 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem41 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem40 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
  Friend WithEvents LayoutControlItem35 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem36 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem37 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem38 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlGroup7 As DevExpress.XtraLayout.LayoutControlGroup
  Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
  Friend WithEvents EmptySpaceItem6 As DevExpress.XtraLayout.EmptySpaceItem
  Friend WithEvents chkBmsAdministrator As DevExpress.XtraEditors.CheckEdit
  Friend WithEvents LayoutControlItem29 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents chkP2PSuper As DevExpress.XtraEditors.CheckEdit
  Friend WithEvents chkIsP2PCoOrd As DevExpress.XtraEditors.CheckEdit
  Friend WithEvents LayoutControlItem30 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem46 As DevExpress.XtraLayout.LayoutControlItem
End Class
