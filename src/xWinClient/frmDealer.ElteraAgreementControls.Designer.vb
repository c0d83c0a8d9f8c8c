Namespace xWinClient
Partial Class frmDealer
    Inherits Global.Belnorex.xUi.BaseDetailForm

    Friend WithEvents luElteraTPSNAStatus As Xui.BelnorexLookupEdit
    Friend WithEvents dteElteraTPSNAExpiry As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lgElteraTDA As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lgElteraTNDA As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lgElteraTPSA As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lgElteraTPSNA As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciElteraTPSNAExpiry As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciElteraTPSNAStatus As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents dteElteraTNDAExpiry As DevExpress.XtraEditors.DateEdit
    Friend WithEvents luElteraTNDAStatus As Xui.BelnorexLookupEdit
    Friend WithEvents dteElteraTPSAExpiry As DevExpress.XtraEditors.DateEdit
    Friend WithEvents luElteraTPSAStatus As Xui.BelnorexLookupEdit
    Friend WithEvents dteElteraTDAExpiry As DevExpress.XtraEditors.DateEdit
    Friend WithEvents luElteraTDAStatus As Xui.BelnorexLookupEdit
End Class
End Namespace
