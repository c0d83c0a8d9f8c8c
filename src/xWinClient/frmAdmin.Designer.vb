Namespace xWinClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdmin
    Inherits Belnorex.xUi.BaseForm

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdmin))
        Me.nbItems = New DevExpress.XtraNavBar.NavBarControl()
        Me.nbiMobilePlan = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiMobileMRORate = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiMobileMROTerm = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiMobileBonusOption = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiMobilePhone = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiCommissionMobile = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiSalesStatus = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiSalesType = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiSaleFinanceType = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiSaleDealSplit = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiSaleFeeType = New DevExpress.XtraNavBar.NavBarItem()
        Me.NavBarItem1 = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiContractTypes = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiContract = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiProduct = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiProductGroup = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiClientInterestLevel = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiClientAccountStatus = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiCommissionContract = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiInventoryCategory = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiJobStatus = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiJobType = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiMobileCategory = New DevExpress.XtraNavBar.NavBarItem()
        Me.nbiSaleQuoteTool = New DevExpress.XtraNavBar.NavBarItem()
        Me.SplitterControl1 = New DevExpress.XtraEditors.SplitterControl()
        Me.panHost = New DevExpress.XtraEditors.PanelControl()
        CType(Me.nbItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panHost, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'nbItems
        '
        Me.nbItems.ActiveGroup = Nothing
        Me.nbItems.AllowSelectedLink = True
        Me.nbItems.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.nbItems.ContentButtonHint = Nothing
        Me.nbItems.Dock = System.Windows.Forms.DockStyle.Left
        Me.nbItems.ExplorerBarGroupOuterIndent = 3
        Me.nbItems.ExplorerBarShowGroupButtons = False
        Me.nbItems.Items.AddRange(New DevExpress.XtraNavBar.NavBarItem() {Me.nbiMobilePlan, Me.nbiMobileMRORate, Me.nbiMobileMROTerm, Me.nbiMobileBonusOption, Me.nbiMobilePhone, Me.nbiCommissionMobile, Me.nbiSalesStatus, Me.nbiSalesType, Me.nbiSaleFinanceType, Me.nbiSaleDealSplit, Me.nbiSaleFeeType, Me.NavBarItem1, Me.nbiContractTypes, Me.nbiContract, Me.nbiProduct, Me.nbiProductGroup, Me.nbiClientInterestLevel, Me.nbiClientAccountStatus, Me.nbiCommissionContract, Me.nbiInventoryCategory, Me.nbiJobStatus, Me.nbiJobType, Me.nbiMobileCategory, Me.nbiSaleQuoteTool})
        Me.nbItems.Location = New System.Drawing.Point(0, 0)
        Me.nbItems.Margin = New System.Windows.Forms.Padding(5)
        Me.nbItems.Name = "nbItems"
        Me.nbItems.OptionsNavPane.ExpandedWidth = 140
        Me.nbItems.OptionsNavPane.ShowExpandButton = False
        Me.nbItems.Padding = New System.Windows.Forms.Padding(5)
        Me.nbItems.Size = New System.Drawing.Size(174, 469)
        Me.nbItems.SkinExplorerBarViewScrollStyle = DevExpress.XtraNavBar.SkinExplorerBarViewScrollStyle.ScrollBar
        Me.nbItems.TabIndex = 0
        Me.nbItems.Text = "NavBarControl1"
        Me.nbItems.View = New DevExpress.XtraNavBar.ViewInfo.SkinExplorerBarViewInfoRegistrator()
        '
        'nbiMobilePlan
        '
        Me.nbiMobilePlan.Caption = "Plans"
        Me.nbiMobilePlan.Name = "nbiMobilePlan"
        '
        'nbiMobileMRORate
        '
        Me.nbiMobileMRORate.Caption = "MRO Rates"
        Me.nbiMobileMRORate.Name = "nbiMobileMRORate"
        '
        'nbiMobileMROTerm
        '
        Me.nbiMobileMROTerm.Caption = "MRO Terms"
        Me.nbiMobileMROTerm.Name = "nbiMobileMROTerm"
        '
        'nbiMobileBonusOption
        '
        Me.nbiMobileBonusOption.Caption = "Bonus Option"
        Me.nbiMobileBonusOption.Name = "nbiMobileBonusOption"
        '
        'nbiMobilePhone
        '
        Me.nbiMobilePhone.Caption = "Phones Available"
        Me.nbiMobilePhone.Name = "nbiMobilePhone"
        '
        'nbiCommissionMobile
        '
        Me.nbiCommissionMobile.Caption = "Mobile Commissions"
        Me.nbiCommissionMobile.Name = "nbiCommissionMobile"
        '
        'nbiSalesStatus
        '
        Me.nbiSalesStatus.Caption = "Statuses"
        Me.nbiSalesStatus.Name = "nbiSalesStatus"
        '
        'nbiSalesType
        '
        Me.nbiSalesType.Caption = "Types"
        Me.nbiSalesType.Name = "nbiSalesType"
        '
        'nbiSaleFinanceType
        '
        Me.nbiSaleFinanceType.Caption = "Finance Types"
        Me.nbiSaleFinanceType.Name = "nbiSaleFinanceType"
        '
        'nbiSaleDealSplit
        '
        Me.nbiSaleDealSplit.Caption = "Deal Splits"
        Me.nbiSaleDealSplit.Name = "nbiSaleDealSplit"
        '
        'nbiSaleFeeType
        '
        Me.nbiSaleFeeType.Caption = "Sales Fee Types"
        Me.nbiSaleFeeType.Name = "nbiSaleFeeType"
        '
        'NavBarItem1
        '
        Me.NavBarItem1.Caption = "Contract Commissions"
        Me.NavBarItem1.Name = "NavBarItem1"
        '
        'nbiContractTypes
        '
        Me.nbiContractTypes.Caption = "Contract Types"
        Me.nbiContractTypes.Name = "nbiContractTypes"
        '
        'nbiContract
        '
        Me.nbiContract.Caption = "Contracts"
        Me.nbiContract.Name = "nbiContract"
        '
        'nbiProduct
        '
        Me.nbiProduct.Caption = "Products"
        Me.nbiProduct.Name = "nbiProduct"
        '
        'nbiProductGroup
        '
        Me.nbiProductGroup.Caption = "Product Groups"
        Me.nbiProductGroup.Name = "nbiProductGroup"
        '
        'nbiClientInterestLevel
        '
        Me.nbiClientInterestLevel.Caption = "Interest Levels"
        Me.nbiClientInterestLevel.Name = "nbiClientInterestLevel"
        '
        'nbiClientAccountStatus
        '
        Me.nbiClientAccountStatus.Caption = "Account Status"
        Me.nbiClientAccountStatus.Name = "nbiClientAccountStatus"
        '
        'nbiCommissionContract
        '
        Me.nbiCommissionContract.Caption = "Contract Commissions"
        Me.nbiCommissionContract.Name = "nbiCommissionContract"
        '
        'nbiInventoryCategory
        '
        Me.nbiInventoryCategory.Caption = "Categories"
        Me.nbiInventoryCategory.Name = "nbiInventoryCategory"
        '
        'nbiJobStatus
        '
        Me.nbiJobStatus.Caption = "Statuses"
        Me.nbiJobStatus.Name = "nbiJobStatus"
        '
        'nbiJobType
        '
        Me.nbiJobType.Caption = "Types"
        Me.nbiJobType.Name = "nbiJobType"
        '
        'nbiMobileCategory
        '
        Me.nbiMobileCategory.Caption = "Contract Categories"
        Me.nbiMobileCategory.Name = "nbiMobileCategory"
        '
        'nbiSaleQuoteTool
        '
        Me.nbiSaleQuoteTool.Caption = "Quote Tools"
        Me.nbiSaleQuoteTool.Name = "nbiSaleQuoteTool"
        '
        'SplitterControl1
        '
        Me.SplitterControl1.Location = New System.Drawing.Point(174, 0)
        Me.SplitterControl1.Name = "SplitterControl1"
        Me.SplitterControl1.Size = New System.Drawing.Size(5, 469)
        Me.SplitterControl1.TabIndex = 1
        Me.SplitterControl1.TabStop = False
        '
        'panHost
        '
        Me.panHost.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.panHost.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panHost.Location = New System.Drawing.Point(179, 0)
        Me.panHost.Name = "panHost"
        Me.panHost.Size = New System.Drawing.Size(480, 469)
        Me.panHost.TabIndex = 2
        '
        'frmAdmin
        '
        Me.ClientSize = New System.Drawing.Size(659, 469)
        Me.Controls.Add(Me.panHost)
        Me.Controls.Add(Me.SplitterControl1)
        Me.Controls.Add(Me.nbItems)
        Me.Icon = Global.Belnorex.Resources.Images.Gear
        Me.IconPNG = Global.Belnorex.Resources.Images.Gear16
        Me.Name = "frmAdmin"
        Me.Text = "BMS Configuration"
        CType(Me.nbItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panHost, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents nbItems As DevExpress.XtraNavBar.NavBarControl
    Friend WithEvents nbiSaleFeeType As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiSaleDealSplit As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiSaleFinanceType As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiSalesStatus As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiSalesType As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiMobilePhone As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiMobilePlan As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiMobileBonusOption As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiMobileMRORate As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiMobileMROTerm As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiCommissionMobile As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents SplitterControl1 As DevExpress.XtraEditors.SplitterControl
    Friend WithEvents nbiClientAccountStatus As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiClientInterestLevel As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiProduct As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiProductGroup As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiContract As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiContractTypes As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem1 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiJobType As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiJobStatus As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiCommissionContract As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiInventoryCategory As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents panHost As DevExpress.XtraEditors.PanelControl
    Friend WithEvents nbiMobileCategory As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiSaleQuoteTool As DevExpress.XtraNavBar.NavBarItem
End Class
End Namespace
