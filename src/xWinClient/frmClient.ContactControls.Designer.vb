Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraLayout
Imports DevExpress.XtraEditors.Repository
Imports Belnorex.xUi

Namespace xWinClient
Partial Class frmClient
    Inherits BaseDetailForm

    Friend WithEvents layMain As LayoutControl
    Friend WithEvents LayoutControlGroup1 As LayoutControlGroup
    Friend WithEvents MainEmailEdit As HyperLinkEdit
    Friend WithEvents WebsiteEdit As HyperLinkEdit
    Friend WithEvents Contact1LastNameEdit As TextEdit
    Friend WithEvents Contact1FirstNameEdit As TextEdit
    Friend WithEvents Contact1PositionEdit As TextEdit
    Friend WithEvents LayoutControlGroup3 As LayoutControlGroup
    Friend WithEvents Contact2EmailEdit As HyperLinkEdit
    Friend WithEvents Contact2PositionEdit As TextEdit
    Friend WithEvents Contact2DisplayNameEdit As TextEdit
    Friend WithEvents Contact2LastNameEdit As TextEdit
    Friend WithEvents Contact2FirstNameEdit As TextEdit
    Friend WithEvents Contact3EmailEdit As HyperLinkEdit
    Friend WithEvents Contact3PositionEdit As TextEdit
    Friend WithEvents Contact3DisplayNameEdit As TextEdit
    Friend WithEvents Contact3LastNameEdit As TextEdit
    Friend WithEvents Contact3FirstNameEdit As TextEdit
    Friend WithEvents RepositoryItemLookUpEdit1 As RepositoryItemLookUpEdit
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents AccountManagerEdit As BelnorexLookupEdit
    Friend WithEvents AccountStatusEdit As BelnorexLookupEdit
    Friend WithEvents VendorEdit As BelnorexLookupEdit
    Friend WithEvents SectorEdit As BelnorexLookupEdit
    Friend WithEvents DealerEdit As BelnorexLookupEdit
    Friend WithEvents IndustryEdit As BelnorexLookupEdit
    Friend WithEvents MainPhoneEdit As ButtonEdit
    Friend WithEvents MainFaxEdit As ButtonEdit
    Friend WithEvents Contact1EmailEdit As HyperLinkEdit
    Friend WithEvents Contact1FaxEdit As ButtonEdit
    Friend WithEvents Contact1AltPhoneEdit As ButtonEdit
    Friend WithEvents Contact1PhoneEdit As ButtonEdit
    Friend WithEvents Contact3FaxEdit As ButtonEdit
    Friend WithEvents Contact3AltPhoneEdit As ButtonEdit
    Friend WithEvents Contact3PhoneEdit As ButtonEdit
    Friend WithEvents Contact2FaxEdit As ButtonEdit
    Friend WithEvents Contact2AltPhoneEdit As ButtonEdit
    Friend WithEvents Contact2PhoneEdit As ButtonEdit
    Friend WithEvents ReferenceEdit As MemoEdit
    Friend WithEvents AlertNoteEdit As MemoEdit
    Friend WithEvents CommentsEdit As MemoEdit
    Friend WithEvents GridNoteList1 As BelnorexGridNoteList
    Friend WithEvents GridAttachment1 As BelnorexGridAttachment
    Friend WithEvents TradingNameEdit As ButtonEdit
    Friend WithEvents LegalNameEdit As ButtonEdit
    Friend WithEvents ABNEdit As ButtonEdit
End Class
End Namespace
