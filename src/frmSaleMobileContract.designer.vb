<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSaleMobileContract
    Inherits Belnorex.xUi.BaseDetailForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSaleMobileContract))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject21 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject22 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject24 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SerializableAppearanceObject25 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject26 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject27 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject28 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem15 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem16 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem16 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.txtOrderReference = New DevExpress.XtraEditors.TextEdit()
        Me.lcMain = New DevExpress.XtraLayout.LayoutControl()
        Me.txtMobileNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtClientReference = New DevExpress.XtraEditors.TextEdit()
        Me.dteContractDate = New DevExpress.XtraEditors.DateEdit()
        Me.grdMaterial = New Belnorex.BelnorexGridMaterial()
        Me.txtInvoiceInc = New DevExpress.XtraEditors.TextEdit()
        Me.luCategory = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtInvoiceEx = New DevExpress.XtraEditors.TextEdit()
        Me.luPlan = New Belnorex.xUi.BelnorexLookupEdit()
        Me.txtComment = New DevExpress.XtraEditors.MemoEdit()
        Me.luTerm = New Belnorex.xUi.BelnorexLookupEdit()
        Me.ButtonEdit1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtPhoneSellPriceInc = New DevExpress.XtraEditors.TextEdit()
        Me.luCallspend = New Belnorex.xUi.BelnorexLookupEdit()
        Me.txtPhoneSellPriceEx = New DevExpress.XtraEditors.TextEdit()
        Me.luBonusOption = New Belnorex.xUi.BelnorexLookupEdit()
        Me.txtPhoneCost = New DevExpress.XtraEditors.TextEdit()
        Me.luMRORate = New Belnorex.xUi.BelnorexLookupEdit()
        Me.txtPhoneStockLocation = New DevExpress.XtraEditors.TextEdit()
        Me.luMROTerm = New Belnorex.xUi.BelnorexLookupEdit()
        Me.txtPhoneSerial = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtPhoneSelect = New DevExpress.XtraEditors.ButtonEdit()
        Me.chkSimSupplied = New DevExpress.XtraEditors.CheckEdit()
        Me.txtPhone = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtSimSerial = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgLeft = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lcgMain = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciMobileNumber = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciClientReference = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciOrderReference = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciContractDate = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSaleType = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgContract = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciPlan = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTerm = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCallSpend = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciBonusOption = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciMroRate = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciMroTerm = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSimSupplied = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSimSerial = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgPhone = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciSelectPhone = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPhone = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSelectStock = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPhoneSerial = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciStockLocation = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPhoneCost = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPhoneSellPriceEx = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPhoneSellPriceInc = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgRight = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup12 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup13 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgTotalAmount = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem5 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlGroup11 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem25 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOrderReference.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.lcMain.SuspendLayout()
        CType(Me.txtMobileNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClientReference.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteContractDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteContractDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceInc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luCategory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceEx.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luPlan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luTerm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhoneSellPriceInc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luCallspend.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhoneSellPriceEx.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luBonusOption.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhoneCost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luMRORate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhoneStockLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luMROTerm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhoneSerial.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhoneSelect.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSimSupplied.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSimSerial.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMobileNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciClientReference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciOrderReference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciContractDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSaleType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgContract, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPlan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTerm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCallSpend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciBonusOption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMroRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMroTerm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSimSupplied, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSimSerial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSelectPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSelectStock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPhoneSerial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciStockLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPhoneCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPhoneSellPriceEx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPhoneSellPriceInc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtOrderReference
        '
        Me.txtOrderReference.Location = New System.Drawing.Point(112, 60)
        Me.txtOrderReference.MenuManager = Me.basebarManager
        Me.txtOrderReference.Name = "txtOrderReference"
        Me.txtOrderReference.Size = New System.Drawing.Size(226, 20)
        Me.txtOrderReference.StyleController = Me.lcMain
        ToolTipTitleItem1.Text = "Order Ref"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Type in the order reference number. This will be the reference number you get fro" & _
    "m your supplier or from your accounting system."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.txtOrderReference.SuperTip = SuperToolTip1
        Me.txtOrderReference.TabIndex = 29
        '
        'lcMain
        '
        Me.lcMain.Controls.Add(Me.txtMobileNumber)
        Me.lcMain.Controls.Add(Me.txtClientReference)
        Me.lcMain.Controls.Add(Me.txtOrderReference)
        Me.lcMain.Controls.Add(Me.dteContractDate)
        Me.lcMain.Controls.Add(Me.grdMaterial)
        Me.lcMain.Controls.Add(Me.txtInvoiceInc)
        Me.lcMain.Controls.Add(Me.luCategory)
        Me.lcMain.Controls.Add(Me.txtInvoiceEx)
        Me.lcMain.Controls.Add(Me.luPlan)
        Me.lcMain.Controls.Add(Me.txtComment)
        Me.lcMain.Controls.Add(Me.luTerm)
        Me.lcMain.Controls.Add(Me.ButtonEdit1)
        Me.lcMain.Controls.Add(Me.txtPhoneSellPriceInc)
        Me.lcMain.Controls.Add(Me.luCallspend)
        Me.lcMain.Controls.Add(Me.txtPhoneSellPriceEx)
        Me.lcMain.Controls.Add(Me.luBonusOption)
        Me.lcMain.Controls.Add(Me.txtPhoneCost)
        Me.lcMain.Controls.Add(Me.luMRORate)
        Me.lcMain.Controls.Add(Me.txtPhoneStockLocation)
        Me.lcMain.Controls.Add(Me.luMROTerm)
        Me.lcMain.Controls.Add(Me.txtPhoneSerial)
        Me.lcMain.Controls.Add(Me.txtPhoneSelect)
        Me.lcMain.Controls.Add(Me.chkSimSupplied)
        Me.lcMain.Controls.Add(Me.txtPhone)
        Me.lcMain.Controls.Add(Me.txtSimSerial)
        Me.lcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lcMain.Location = New System.Drawing.Point(0, 67)
        Me.lcMain.Name = "lcMain"
        Me.lcMain.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1399, 397, 343, 580)
        Me.lcMain.Root = Me.LayoutControlGroup5
        Me.lcMain.Size = New System.Drawing.Size(837, 725)
        Me.lcMain.TabIndex = 85
        Me.lcMain.Text = "LayoutControl1"
        '
        'txtMobileNumber
        '
        Me.txtMobileNumber.Location = New System.Drawing.Point(112, 12)
        Me.txtMobileNumber.Name = "txtMobileNumber"
        Me.txtMobileNumber.Size = New System.Drawing.Size(226, 20)
        Me.txtMobileNumber.StyleController = Me.lcMain
        Me.txtMobileNumber.TabIndex = 4
        '
        'txtClientReference
        '
        Me.txtClientReference.Location = New System.Drawing.Point(112, 36)
        Me.txtClientReference.Name = "txtClientReference"
        Me.txtClientReference.Size = New System.Drawing.Size(226, 20)
        Me.txtClientReference.StyleController = Me.lcMain
        ToolTipTitleItem2.Text = "Client Ref"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Type in the customer reference number. This might be a purchase order number."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.txtClientReference.SuperTip = SuperToolTip2
        Me.txtClientReference.TabIndex = 27
        '
        'dteContractDate
        '
        Me.dteContractDate.EditValue = Nothing
        Me.dteContractDate.Location = New System.Drawing.Point(112, 84)
        Me.dteContractDate.Name = "dteContractDate"
        Me.dteContractDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("dteContractDate.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, True)})
        Me.dteContractDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dteContractDate.Size = New System.Drawing.Size(226, 22)
        Me.dteContractDate.StyleController = Me.lcMain
        ToolTipTitleItem3.Text = "Contract Date"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Enter the start date for the new contract."
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.dteContractDate.SuperTip = SuperToolTip3
        Me.dteContractDate.TabIndex = 5
        '
        'grdMaterial
        '
        Me.grdMaterial.Collection = Nothing
        Me.grdMaterial.IsReadOnly = False
        Me.grdMaterial.Location = New System.Drawing.Point(370, 179)
        Me.grdMaterial.Name = "grdMaterial"
        Me.grdMaterial.NewMaterial = Nothing
        Me.grdMaterial.Size = New System.Drawing.Size(454, 533)
        Me.grdMaterial.TabIndex = 21
        '
        'txtInvoiceInc
        '
        Me.txtInvoiceInc.Location = New System.Drawing.Point(754, 31)
        Me.txtInvoiceInc.MaximumSize = New System.Drawing.Size(70, 0)
        Me.txtInvoiceInc.MinimumSize = New System.Drawing.Size(70, 0)
        Me.txtInvoiceInc.Name = "txtInvoiceInc"
        Me.txtInvoiceInc.Properties.DisplayFormat.FormatString = "c2"
        Me.txtInvoiceInc.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtInvoiceInc.Properties.EditFormat.FormatString = "c2"
        Me.txtInvoiceInc.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtInvoiceInc.Size = New System.Drawing.Size(70, 20)
        Me.txtInvoiceInc.StyleController = Me.lcMain
        Me.txtInvoiceInc.TabIndex = 25
        '
        'luCategory
        '
        Me.luCategory.Location = New System.Drawing.Point(112, 110)
        Me.luCategory.Name = "luCategory"
        Me.luCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.luCategory.Properties.NullText = ""
        Me.luCategory.Size = New System.Drawing.Size(226, 20)
        Me.luCategory.StyleController = Me.lcMain
        ToolTipTitleItem4.Text = "Sale Type"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Selete the sale type for the contract. Note that this is dependant on your BMS Co" & _
    "nfiguration."
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.luCategory.SuperTip = SuperToolTip4
        Me.luCategory.TabIndex = 6
        '
        'txtInvoiceEx
        '
        Me.txtInvoiceEx.Location = New System.Drawing.Point(580, 31)
        Me.txtInvoiceEx.MaximumSize = New System.Drawing.Size(70, 0)
        Me.txtInvoiceEx.MinimumSize = New System.Drawing.Size(70, 0)
        Me.txtInvoiceEx.Name = "txtInvoiceEx"
        Me.txtInvoiceEx.Properties.DisplayFormat.FormatString = "c2"
        Me.txtInvoiceEx.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtInvoiceEx.Properties.EditFormat.FormatString = "c2"
        Me.txtInvoiceEx.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtInvoiceEx.Size = New System.Drawing.Size(70, 20)
        Me.txtInvoiceEx.StyleController = Me.lcMain
        Me.txtInvoiceEx.TabIndex = 24
        '
        'luPlan
        '
        Me.luPlan.Location = New System.Drawing.Point(113, 167)
        Me.luPlan.Name = "luPlan"
        Me.luPlan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.luPlan.Properties.NullText = ""
        Me.luPlan.Size = New System.Drawing.Size(224, 20)
        Me.luPlan.StyleController = Me.lcMain
        ToolTipTitleItem5.Text = "Plan"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "Select the plan for the mobile contract."
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.luPlan.SuperTip = SuperToolTip5
        Me.luPlan.TabIndex = 7
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(370, 83)
        Me.txtComment.MinimumSize = New System.Drawing.Size(0, 50)
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(454, 64)
        Me.txtComment.StyleController = Me.lcMain
        Me.txtComment.TabIndex = 23
        '
        'luTerm
        '
        Me.luTerm.Location = New System.Drawing.Point(113, 191)
        Me.luTerm.Name = "luTerm"
        Me.luTerm.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.luTerm.Properties.NullText = ""
        Me.luTerm.Size = New System.Drawing.Size(224, 20)
        Me.luTerm.StyleController = Me.lcMain
        ToolTipTitleItem6.Text = "Term"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "Select the term for the mobile contact."
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.luTerm.SuperTip = SuperToolTip6
        Me.luTerm.TabIndex = 8
        '
        'ButtonEdit1
        '
        Me.ButtonEdit1.Location = New System.Drawing.Point(13, 392)
        Me.ButtonEdit1.MinimumSize = New System.Drawing.Size(200, 0)
        Me.ButtonEdit1.Name = "ButtonEdit1"
        Me.ButtonEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "Select Phone", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("ButtonEdit1.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", 20, True, False, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, True)})
        Me.ButtonEdit1.Properties.NullText = "[EditValue is null]"
        Me.ButtonEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ButtonEdit1.Size = New System.Drawing.Size(324, 22)
        Me.ButtonEdit1.StyleController = Me.lcMain
        ToolTipTitleItem7.Text = "Select Phone"
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "Select a phone from the list."
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.ButtonEdit1.SuperTip = SuperToolTip7
        Me.ButtonEdit1.TabIndex = 28
        '
        'txtPhoneSellPriceInc
        '
        Me.txtPhoneSellPriceInc.Location = New System.Drawing.Point(278, 540)
        Me.txtPhoneSellPriceInc.Name = "txtPhoneSellPriceInc"
        Me.txtPhoneSellPriceInc.Properties.DisplayFormat.FormatString = "c2"
        Me.txtPhoneSellPriceInc.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtPhoneSellPriceInc.Properties.EditFormat.FormatString = "c2"
        Me.txtPhoneSellPriceInc.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtPhoneSellPriceInc.Size = New System.Drawing.Size(59, 20)
        Me.txtPhoneSellPriceInc.StyleController = Me.lcMain
        Me.txtPhoneSellPriceInc.TabIndex = 18
        '
        'luCallspend
        '
        Me.luCallspend.Location = New System.Drawing.Point(113, 215)
        Me.luCallspend.Name = "luCallspend"
        Me.luCallspend.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.luCallspend.Properties.NullText = ""
        Me.luCallspend.Size = New System.Drawing.Size(224, 20)
        Me.luCallspend.StyleController = Me.lcMain
        Me.luCallspend.TabIndex = 9
        '
        'txtPhoneSellPriceEx
        '
        Me.txtPhoneSellPriceEx.Location = New System.Drawing.Point(113, 540)
        Me.txtPhoneSellPriceEx.Name = "txtPhoneSellPriceEx"
        Me.txtPhoneSellPriceEx.Properties.DisplayFormat.FormatString = "c2"
        Me.txtPhoneSellPriceEx.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtPhoneSellPriceEx.Properties.EditFormat.FormatString = "c2"
        Me.txtPhoneSellPriceEx.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtPhoneSellPriceEx.Size = New System.Drawing.Size(61, 20)
        Me.txtPhoneSellPriceEx.StyleController = Me.lcMain
        Me.txtPhoneSellPriceEx.TabIndex = 17
        '
        'luBonusOption
        '
        Me.luBonusOption.Location = New System.Drawing.Point(113, 239)
        Me.luBonusOption.Name = "luBonusOption"
        Me.luBonusOption.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.luBonusOption.Properties.NullText = ""
        Me.luBonusOption.Size = New System.Drawing.Size(224, 20)
        Me.luBonusOption.StyleController = Me.lcMain
        ToolTipTitleItem8.Text = "Bonus Option"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Select the bonus option for the mobile contract."
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.luBonusOption.SuperTip = SuperToolTip8
        Me.luBonusOption.TabIndex = 10
        '
        'txtPhoneCost
        '
        Me.txtPhoneCost.Location = New System.Drawing.Point(113, 516)
        Me.txtPhoneCost.Name = "txtPhoneCost"
        Me.txtPhoneCost.Properties.DisplayFormat.FormatString = "c2"
        Me.txtPhoneCost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtPhoneCost.Properties.ReadOnly = True
        Me.txtPhoneCost.Size = New System.Drawing.Size(224, 20)
        Me.txtPhoneCost.StyleController = Me.lcMain
        ToolTipTitleItem9.Text = "Phone Cost"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "This shows the cost of the phone that has been selected."
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.txtPhoneCost.SuperTip = SuperToolTip9
        Me.txtPhoneCost.TabIndex = 16
        '
        'luMRORate
        '
        Me.luMRORate.Location = New System.Drawing.Point(113, 263)
        Me.luMRORate.Name = "luMRORate"
        Me.luMRORate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.luMRORate.Properties.NullText = ""
        Me.luMRORate.Size = New System.Drawing.Size(224, 20)
        Me.luMRORate.StyleController = Me.lcMain
        ToolTipTitleItem10.Text = "MRO"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "Select the MRO (Mobile Repayment Option) for the mobile contract."
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.luMRORate.SuperTip = SuperToolTip10
        Me.luMRORate.TabIndex = 19
        '
        'txtPhoneStockLocation
        '
        Me.txtPhoneStockLocation.Location = New System.Drawing.Point(113, 492)
        Me.txtPhoneStockLocation.Name = "txtPhoneStockLocation"
        Me.txtPhoneStockLocation.Properties.ReadOnly = True
        Me.txtPhoneStockLocation.Size = New System.Drawing.Size(224, 20)
        Me.txtPhoneStockLocation.StyleController = Me.lcMain
        ToolTipTitleItem11.Text = "Stock Location"
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "This shows the location of the phone you have selected."
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipItem11)
        Me.txtPhoneStockLocation.SuperTip = SuperToolTip11
        Me.txtPhoneStockLocation.TabIndex = 15
        '
        'luMROTerm
        '
        Me.luMROTerm.Location = New System.Drawing.Point(113, 287)
        Me.luMROTerm.Name = "luMROTerm"
        Me.luMROTerm.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.luMROTerm.Properties.NullText = ""
        Me.luMROTerm.Size = New System.Drawing.Size(224, 20)
        Me.luMROTerm.StyleController = Me.lcMain
        ToolTipTitleItem12.Text = "MRO Term"
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "Select the MRO term for the mobile contract."
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipItem12)
        Me.luMROTerm.SuperTip = SuperToolTip12
        Me.luMROTerm.TabIndex = 20
        '
        'txtPhoneSerial
        '
        Me.txtPhoneSerial.Location = New System.Drawing.Point(113, 468)
        Me.txtPhoneSerial.Name = "txtPhoneSerial"
        Me.txtPhoneSerial.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "Unassign Stock from this contract", Nothing, Nothing, True)})
        Me.txtPhoneSerial.Properties.ReadOnly = True
        Me.txtPhoneSerial.Size = New System.Drawing.Size(224, 20)
        Me.txtPhoneSerial.StyleController = Me.lcMain
        ToolTipTitleItem13.Text = "Phone ESN/IMEI"
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "This will show the ESN or IMEI number for the phone you have selected from stock."
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipItem13)
        Me.txtPhoneSerial.SuperTip = SuperToolTip13
        Me.txtPhoneSerial.TabIndex = 14
        '
        'txtPhoneSelect
        '
        Me.txtPhoneSelect.Location = New System.Drawing.Point(113, 442)
        Me.txtPhoneSelect.Name = "txtPhoneSelect"
        Me.txtPhoneSelect.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "Select Stock", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleLeft, CType(resources.GetObject("txtPhoneSelect.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, False, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("txtPhoneSelect.Properties.Buttons1"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, Nothing, True)})
        Me.txtPhoneSelect.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.txtPhoneSelect.Size = New System.Drawing.Size(224, 22)
        Me.txtPhoneSelect.StyleController = Me.lcMain
        ToolTipTitleItem14.Text = "Select Stock"
        ToolTipItem14.LeftIndent = 6
        ToolTipItem14.Text = "Press this to select a phone which is already in stock."
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        SuperToolTip14.Items.Add(ToolTipItem14)
        Me.txtPhoneSelect.SuperTip = SuperToolTip14
        Me.txtPhoneSelect.TabIndex = 26
        '
        'chkSimSupplied
        '
        Me.chkSimSupplied.Location = New System.Drawing.Point(113, 311)
        Me.chkSimSupplied.Name = "chkSimSupplied"
        Me.chkSimSupplied.Properties.Caption = ""
        Me.chkSimSupplied.Size = New System.Drawing.Size(224, 19)
        Me.chkSimSupplied.StyleController = Me.lcMain
        Me.chkSimSupplied.TabIndex = 11
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(113, 418)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "Remove Phone from Contract", Nothing, Nothing, True)})
        Me.txtPhone.Properties.ReadOnly = True
        Me.txtPhone.Size = New System.Drawing.Size(224, 20)
        Me.txtPhone.StyleController = Me.lcMain
        ToolTipTitleItem15.Text = "Phone"
        ToolTipItem15.LeftIndent = 6
        ToolTipItem15.Text = "This shows the phone selected for the mobile contract."
        SuperToolTip15.Items.Add(ToolTipTitleItem15)
        SuperToolTip15.Items.Add(ToolTipItem15)
        Me.txtPhone.SuperTip = SuperToolTip15
        Me.txtPhone.TabIndex = 13
        Me.txtPhone.TabStop = False
        '
        'txtSimSerial
        '
        Me.txtSimSerial.Location = New System.Drawing.Point(113, 334)
        Me.txtSimSerial.Name = "txtSimSerial"
        Me.txtSimSerial.Size = New System.Drawing.Size(224, 20)
        Me.txtSimSerial.StyleController = Me.lcMain
        ToolTipTitleItem16.Text = "SIM Serial"
        ToolTipItem16.LeftIndent = 6
        ToolTipItem16.Text = "Select the SIM Serial Number from stock."
        SuperToolTip16.Items.Add(ToolTipTitleItem16)
        SuperToolTip16.Items.Add(ToolTipItem16)
        Me.txtSimSerial.SuperTip = SuperToolTip16
        Me.txtSimSerial.TabIndex = 12
        '
        'LayoutControlGroup5
        '
        Me.LayoutControlGroup5.CustomizationFormText = "Root"
        Me.LayoutControlGroup5.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup5.GroupBordersVisible = False
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgLeft, Me.lcgRight, Me.SplitterItem1})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup5.Name = "Root"
        Me.LayoutControlGroup5.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(837, 725)
        Me.LayoutControlGroup5.TextVisible = False
        '
        'lcgLeft
        '
        Me.lcgLeft.CustomizationFormText = "Left Panel"
        Me.lcgLeft.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.lcgLeft.GroupBordersVisible = False
        Me.lcgLeft.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem4, Me.lcgMain, Me.lcgContract, Me.lcgPhone})
        Me.lcgLeft.Location = New System.Drawing.Point(0, 0)
        Me.lcgLeft.Name = "lcgLeft"
        Me.lcgLeft.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 5, 2, 2)
        Me.lcgLeft.Size = New System.Drawing.Size(349, 721)
        Me.lcgLeft.Text = "Left Panel"
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.AllowHotTrack = False
        Me.EmptySpaceItem4.CustomizationFormText = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(0, 561)
        Me.EmptySpaceItem4.MaxSize = New System.Drawing.Size(338, 106)
        Me.EmptySpaceItem4.MinSize = New System.Drawing.Size(338, 106)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(338, 152)
        Me.EmptySpaceItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        '
        'lcgMain
        '
        Me.lcgMain.CustomizationFormText = "Main Detail"
        Me.lcgMain.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.lcgMain.GroupBordersVisible = False
        Me.lcgMain.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciMobileNumber, Me.lciClientReference, Me.lciOrderReference, Me.lciContractDate, Me.lciSaleType})
        Me.lcgMain.Location = New System.Drawing.Point(0, 0)
        Me.lcgMain.Name = "lcgMain"
        Me.lcgMain.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.lcgMain.Size = New System.Drawing.Size(338, 130)
        Me.lcgMain.Text = "Main Detail"
        '
        'lciMobileNumber
        '
        Me.lciMobileNumber.Control = Me.txtMobileNumber
        Me.lciMobileNumber.CustomizationFormText = "Mobile Number:"
        Me.lciMobileNumber.Location = New System.Drawing.Point(0, 0)
        Me.lciMobileNumber.Name = "lciMobileNumber"
        Me.lciMobileNumber.Size = New System.Drawing.Size(330, 24)
        Me.lciMobileNumber.Text = "Mobile Number:"
        Me.lciMobileNumber.TextSize = New System.Drawing.Size(97, 13)
        '
        'lciClientReference
        '
        Me.lciClientReference.Control = Me.txtClientReference
        Me.lciClientReference.CustomizationFormText = "Client Reference:"
        Me.lciClientReference.Location = New System.Drawing.Point(0, 24)
        Me.lciClientReference.Name = "lciClientReference"
        Me.lciClientReference.Size = New System.Drawing.Size(330, 24)
        Me.lciClientReference.Text = "Client Reference:"
        Me.lciClientReference.TextSize = New System.Drawing.Size(97, 13)
        '
        'lciOrderReference
        '
        Me.lciOrderReference.Control = Me.txtOrderReference
        Me.lciOrderReference.CustomizationFormText = "Order Reference:"
        Me.lciOrderReference.Location = New System.Drawing.Point(0, 48)
        Me.lciOrderReference.Name = "lciOrderReference"
        Me.lciOrderReference.Size = New System.Drawing.Size(330, 24)
        Me.lciOrderReference.Text = "Order Reference:"
        Me.lciOrderReference.TextSize = New System.Drawing.Size(97, 13)
        '
        'lciContractDate
        '
        Me.lciContractDate.Control = Me.dteContractDate
        Me.lciContractDate.CustomizationFormText = "Contract Date:"
        Me.lciContractDate.Location = New System.Drawing.Point(0, 72)
        Me.lciContractDate.Name = "lciContractDate"
        Me.lciContractDate.Size = New System.Drawing.Size(330, 26)
        Me.lciContractDate.Text = "Contract Date:"
        Me.lciContractDate.TextSize = New System.Drawing.Size(97, 13)
        '
        'lciSaleType
        '
        Me.lciSaleType.Control = Me.luCategory
        Me.lciSaleType.CustomizationFormText = "Sale Type"
        Me.lciSaleType.Location = New System.Drawing.Point(0, 98)
        Me.lciSaleType.Name = "lciSaleType"
        Me.lciSaleType.Size = New System.Drawing.Size(330, 24)
        Me.lciSaleType.Text = "Sale Type:"
        Me.lciSaleType.TextSize = New System.Drawing.Size(97, 13)
        '
        'lcgContract
        '
        Me.lcgContract.CaptionImage = Belnorex.Resources.Images.Mobile16
        Me.lcgContract.CustomizationFormText = "Mobile Contract"
        Me.lcgContract.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciPlan, Me.lciTerm, Me.lciCallSpend, Me.lciBonusOption, Me.lciMroRate, Me.lciMroTerm, Me.lciSimSupplied, Me.lciSimSerial})
        Me.lcgContract.Location = New System.Drawing.Point(0, 130)
        Me.lcgContract.Name = "lcgContract"
        Me.lcgContract.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.lcgContract.Size = New System.Drawing.Size(338, 225)
        Me.lcgContract.Text = "Mobile Contract"
        '
        'lciPlan
        '
        Me.lciPlan.Control = Me.luPlan
        Me.lciPlan.CustomizationFormText = "Plan:"
        Me.lciPlan.Location = New System.Drawing.Point(0, 0)
        Me.lciPlan.Name = "lciPlan"
        Me.lciPlan.Size = New System.Drawing.Size(328, 24)
        Me.lciPlan.Text = "Plan:"
        Me.lciPlan.TextSize = New System.Drawing.Size(97, 13)
        '
        'lciTerm
        '
        Me.lciTerm.Control = Me.luTerm
        Me.lciTerm.CustomizationFormText = "Term:"
        Me.lciTerm.Location = New System.Drawing.Point(0, 24)
        Me.lciTerm.Name = "lciTerm"
        Me.lciTerm.Size = New System.Drawing.Size(328, 24)
        Me.lciTerm.Text = "Term:"
        Me.lciTerm.TextSize = New System.Drawing.Size(97, 13)
        '
        'lciCallSpend
        '
        Me.lciCallSpend.Control = Me.luCallspend
        Me.lciCallSpend.CustomizationFormText = "Call Spend:"
        Me.lciCallSpend.Location = New System.Drawing.Point(0, 48)
        Me.lciCallSpend.Name = "lciCallSpend"
        Me.lciCallSpend.Size = New System.Drawing.Size(328, 24)
        Me.lciCallSpend.Text = "Call Spend:"
        Me.lciCallSpend.TextSize = New System.Drawing.Size(97, 13)
        '
        'lciBonusOption
        '
        Me.lciBonusOption.Control = Me.luBonusOption
        Me.lciBonusOption.CustomizationFormText = "Bonus Option:"
        Me.lciBonusOption.Location = New System.Drawing.Point(0, 72)
        Me.lciBonusOption.Name = "lciBonusOption"
        Me.lciBonusOption.Size = New System.Drawing.Size(328, 24)
        Me.lciBonusOption.Text = "Bonus Option:"
        Me.lciBonusOption.TextSize = New System.Drawing.Size(97, 13)
        '
        'lciMroRate
        '
        Me.lciMroRate.Control = Me.luMRORate
        Me.lciMroRate.CustomizationFormText = "MRO:"
        Me.lciMroRate.Location = New System.Drawing.Point(0, 96)
        Me.lciMroRate.Name = "lciMroRate"
        Me.lciMroRate.Size = New System.Drawing.Size(328, 24)
        Me.lciMroRate.Text = "MRO:"
        Me.lciMroRate.TextSize = New System.Drawing.Size(97, 13)
        '
        'lciMroTerm
        '
        Me.lciMroTerm.Control = Me.luMROTerm
        Me.lciMroTerm.CustomizationFormText = "MRO Term:"
        Me.lciMroTerm.Location = New System.Drawing.Point(0, 120)
        Me.lciMroTerm.Name = "lciMroTerm"
        Me.lciMroTerm.Size = New System.Drawing.Size(328, 24)
        Me.lciMroTerm.Text = "MRO Term:"
        Me.lciMroTerm.TextSize = New System.Drawing.Size(97, 13)
        '
        'lciSimSupplied
        '
        Me.lciSimSupplied.Control = Me.chkSimSupplied
        Me.lciSimSupplied.CustomizationFormText = "Is SIM Supplied?"
        Me.lciSimSupplied.Location = New System.Drawing.Point(0, 144)
        Me.lciSimSupplied.Name = "lciSimSupplied"
        Me.lciSimSupplied.Size = New System.Drawing.Size(328, 23)
        Me.lciSimSupplied.Text = "Is SIM Supplied?"
        Me.lciSimSupplied.TextSize = New System.Drawing.Size(97, 13)
        '
        'lciSimSerial
        '
        Me.lciSimSerial.Control = Me.txtSimSerial
        Me.lciSimSerial.CustomizationFormText = "SIM Serial #:"
        Me.lciSimSerial.Location = New System.Drawing.Point(0, 167)
        Me.lciSimSerial.Name = "lciSimSerial"
        Me.lciSimSerial.Size = New System.Drawing.Size(328, 24)
        Me.lciSimSerial.Text = "SIM Serial #:"
        Me.lciSimSerial.TextSize = New System.Drawing.Size(97, 13)
        '
        'lcgPhone
        '
        Me.lcgPhone.CaptionImage = Belnorex.Resources.Images.Mobile16
        Me.lcgPhone.CustomizationFormText = "Phone"
        Me.lcgPhone.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciSelectPhone, Me.lciPhone, Me.lciSelectStock, Me.lciPhoneSerial, Me.lciStockLocation, Me.lciPhoneCost, Me.lciPhoneSellPriceEx, Me.lciPhoneSellPriceInc})
        Me.lcgPhone.Location = New System.Drawing.Point(0, 355)
        Me.lcgPhone.Name = "lcgPhone"
        Me.lcgPhone.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.lcgPhone.Size = New System.Drawing.Size(338, 206)
        Me.lcgPhone.Text = "Phone"
        '
        'lciSelectPhone
        '
        Me.lciSelectPhone.Control = Me.ButtonEdit1
        Me.lciSelectPhone.CustomizationFormText = "Select Phone"
        Me.lciSelectPhone.Location = New System.Drawing.Point(0, 0)
        Me.lciSelectPhone.Name = "lciSelectPhone"
        Me.lciSelectPhone.Size = New System.Drawing.Size(328, 26)
        Me.lciSelectPhone.Text = "Select Phone"
        Me.lciSelectPhone.TextSize = New System.Drawing.Size(0, 0)
        Me.lciSelectPhone.TextVisible = False
        '
        'lciPhone
        '
        Me.lciPhone.Control = Me.txtPhone
        Me.lciPhone.CustomizationFormText = "Phone:"
        Me.lciPhone.Location = New System.Drawing.Point(0, 26)
        Me.lciPhone.Name = "lciPhone"
        Me.lciPhone.Size = New System.Drawing.Size(328, 24)
        Me.lciPhone.Text = "Phone:"
        Me.lciPhone.TextSize = New System.Drawing.Size(97, 13)
        '
        'lciSelectStock
        '
        Me.lciSelectStock.Control = Me.txtPhoneSelect
        Me.lciSelectStock.CustomizationFormText = "Select Stock"
        Me.lciSelectStock.Location = New System.Drawing.Point(0, 50)
        Me.lciSelectStock.Name = "lciSelectStock"
        Me.lciSelectStock.Size = New System.Drawing.Size(328, 26)
        Me.lciSelectStock.Text = " "
        Me.lciSelectStock.TextSize = New System.Drawing.Size(97, 13)
        '
        'lciPhoneSerial
        '
        Me.lciPhoneSerial.Control = Me.txtPhoneSerial
        Me.lciPhoneSerial.CustomizationFormText = "Phone ESN/IMEI #:"
        Me.lciPhoneSerial.Location = New System.Drawing.Point(0, 76)
        Me.lciPhoneSerial.Name = "lciPhoneSerial"
        Me.lciPhoneSerial.Size = New System.Drawing.Size(328, 24)
        Me.lciPhoneSerial.Text = "Phone ESN/IMEI #:"
        Me.lciPhoneSerial.TextSize = New System.Drawing.Size(97, 13)
        '
        'lciStockLocation
        '
        Me.lciStockLocation.Control = Me.txtPhoneStockLocation
        Me.lciStockLocation.CustomizationFormText = "Stock Location:"
        Me.lciStockLocation.Location = New System.Drawing.Point(0, 100)
        Me.lciStockLocation.Name = "lciStockLocation"
        Me.lciStockLocation.Size = New System.Drawing.Size(328, 24)
        Me.lciStockLocation.Text = "Stock Location:"
        Me.lciStockLocation.TextSize = New System.Drawing.Size(97, 13)
        '
        'lciPhoneCost
        '
        Me.lciPhoneCost.Control = Me.txtPhoneCost
        Me.lciPhoneCost.CustomizationFormText = "Phone Cost:"
        Me.lciPhoneCost.Location = New System.Drawing.Point(0, 124)
        Me.lciPhoneCost.Name = "lciPhoneCost"
        Me.lciPhoneCost.Size = New System.Drawing.Size(328, 24)
        Me.lciPhoneCost.Text = "Phone Cost:"
        Me.lciPhoneCost.TextSize = New System.Drawing.Size(97, 13)
        '
        'lciPhoneSellPriceEx
        '
        Me.lciPhoneSellPriceEx.Control = Me.txtPhoneSellPriceEx
        Me.lciPhoneSellPriceEx.CustomizationFormText = "Phone Sell (ex GST)"
        Me.lciPhoneSellPriceEx.Location = New System.Drawing.Point(0, 148)
        Me.lciPhoneSellPriceEx.Name = "lciPhoneSellPriceEx"
        Me.lciPhoneSellPriceEx.Size = New System.Drawing.Size(165, 24)
        Me.lciPhoneSellPriceEx.Text = "Phone Sell (ex GST)"
        Me.lciPhoneSellPriceEx.TextSize = New System.Drawing.Size(97, 13)
        '
        'lciPhoneSellPriceInc
        '
        Me.lciPhoneSellPriceInc.Control = Me.txtPhoneSellPriceInc
        Me.lciPhoneSellPriceInc.CustomizationFormText = "Phone Sell (Inc GST)"
        Me.lciPhoneSellPriceInc.Location = New System.Drawing.Point(165, 148)
        Me.lciPhoneSellPriceInc.Name = "lciPhoneSellPriceInc"
        Me.lciPhoneSellPriceInc.Size = New System.Drawing.Size(163, 24)
        Me.lciPhoneSellPriceInc.Text = "Phone Sell (Inc GST)"
        Me.lciPhoneSellPriceInc.TextSize = New System.Drawing.Size(97, 13)
        '
        'lcgRight
        '
        Me.lcgRight.CustomizationFormText = "Right Panel"
        Me.lcgRight.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.lcgRight.GroupBordersVisible = False
        Me.lcgRight.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup12, Me.LayoutControlGroup13, Me.lcgTotalAmount})
        Me.lcgRight.Location = New System.Drawing.Point(354, 0)
        Me.lcgRight.Name = "lcgRight"
        Me.lcgRight.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 2, 2, 2)
        Me.lcgRight.Size = New System.Drawing.Size(479, 721)
        Me.lcgRight.Text = "Right Panel"
        '
        'LayoutControlGroup12
        '
        Me.LayoutControlGroup12.CustomizationFormText = "Comments:"
        Me.LayoutControlGroup12.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4})
        Me.LayoutControlGroup12.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlGroup12.Name = "LayoutControlGroup12"
        Me.LayoutControlGroup12.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup12.Size = New System.Drawing.Size(468, 96)
        Me.LayoutControlGroup12.Text = "Comments:"
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.txtComment
        Me.LayoutControlItem4.CustomizationFormText = "Comments"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(458, 68)
        Me.LayoutControlItem4.Text = "Comments"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlGroup13
        '
        Me.LayoutControlGroup13.CustomizationFormText = "Accessories"
        Me.LayoutControlGroup13.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2})
        Me.LayoutControlGroup13.Location = New System.Drawing.Point(0, 148)
        Me.LayoutControlGroup13.Name = "LayoutControlGroup13"
        Me.LayoutControlGroup13.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup13.Size = New System.Drawing.Size(468, 565)
        Me.LayoutControlGroup13.Text = "Accessories"
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.grdMaterial
        Me.LayoutControlItem2.CustomizationFormText = "LayoutControlItem2"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(458, 537)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'lcgTotalAmount
        '
        Me.lcgTotalAmount.CustomizationFormText = "Total Amount"
        Me.lcgTotalAmount.GroupBordersVisible = False
        Me.lcgTotalAmount.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem5, Me.LayoutControlGroup11})
        Me.lcgTotalAmount.Location = New System.Drawing.Point(0, 0)
        Me.lcgTotalAmount.Name = "lcgTotalAmount"
        Me.lcgTotalAmount.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.lcgTotalAmount.Size = New System.Drawing.Size(468, 52)
        Me.lcgTotalAmount.Text = "Total Amount"
        '
        'EmptySpaceItem5
        '
        Me.EmptySpaceItem5.AllowHotTrack = False
        Me.EmptySpaceItem5.CustomizationFormText = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(0, 0)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(110, 52)
        Me.EmptySpaceItem5.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup11
        '
        Me.LayoutControlGroup11.CustomizationFormText = "Invoice Amount"
        Me.LayoutControlGroup11.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem25, Me.LayoutControlItem6})
        Me.LayoutControlGroup11.Location = New System.Drawing.Point(110, 0)
        Me.LayoutControlGroup11.Name = "LayoutControlGroup11"
        Me.LayoutControlGroup11.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup11.Size = New System.Drawing.Size(358, 52)
        Me.LayoutControlGroup11.Text = "Invoice Amount"
        '
        'LayoutControlItem25
        '
        Me.LayoutControlItem25.AllowHtmlStringInCaption = True
        Me.LayoutControlItem25.Control = Me.txtInvoiceEx
        Me.LayoutControlItem25.CustomizationFormText = "Total ex GST:"
        Me.LayoutControlItem25.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem25.Name = "LayoutControlItem25"
        Me.LayoutControlItem25.Size = New System.Drawing.Size(174, 24)
        Me.LayoutControlItem25.Text = "Total ex GST:"
        Me.LayoutControlItem25.TextSize = New System.Drawing.Size(97, 13)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.AllowHtmlStringInCaption = True
        Me.LayoutControlItem6.Control = Me.txtInvoiceInc
        Me.LayoutControlItem6.CustomizationFormText = "Total Inc GST:"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(174, 0)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(174, 24)
        Me.LayoutControlItem6.Text = "Total Inc GST:"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(97, 13)
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.CustomizationFormText = "SplitterItem1"
        Me.SplitterItem1.Location = New System.Drawing.Point(349, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(5, 721)
        '
        'frmSaleMobileContract
        '
        Me.ClientSize = New System.Drawing.Size(837, 792)
        Me.Controls.Add(Me.lcMain)
        Me.HeaderColor = System.Drawing.Color.PaleTurquoise
        Me.HeaderTitle = "Mobile Contract"
        Me.LayoutControl = Me.lcMain
        Me.Name = "frmSaleMobileContract"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Controls.SetChildIndex(Me.lcMain, 0)
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOrderReference.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.lcMain.ResumeLayout(False)
        CType(Me.txtMobileNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClientReference.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteContractDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteContractDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceInc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceEx.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luPlan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luTerm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhoneSellPriceInc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luCallspend.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhoneSellPriceEx.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luBonusOption.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhoneCost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luMRORate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhoneStockLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luMROTerm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhoneSerial.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhoneSelect.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSimSupplied.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSimSerial.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciMobileNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciClientReference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciOrderReference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciContractDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSaleType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgContract, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPlan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTerm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCallSpend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciBonusOption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciMroRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciMroTerm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSimSupplied, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSimSerial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSelectPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSelectStock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPhoneSerial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciStockLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPhoneCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPhoneSellPriceEx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPhoneSellPriceInc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtPhoneSellPriceEx As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPhoneCost As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPhoneStockLocation As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkSimSupplied As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents luCategory As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents dteContractDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtMobileNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPhoneSellPriceInc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtComment As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents grdMaterial As BelnorexGridMaterial
    Friend WithEvents txtInvoiceInc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtInvoiceEx As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPhoneSelect As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtClientReference As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ButtonEdit1 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtPhone As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtPhoneSerial As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtSimSerial As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtOrderReference As DevExpress.XtraEditors.TextEdit
    Friend WithEvents luPlan As Belnorex.xUi.BelnorexLookupEdit
    Friend WithEvents luTerm As Belnorex.xUi.BelnorexLookupEdit
    Friend WithEvents luCallspend As Belnorex.xUi.BelnorexLookupEdit
    Friend WithEvents luMRORate As Belnorex.xUi.BelnorexLookupEdit
    Friend WithEvents luMROTerm As Belnorex.xUi.BelnorexLookupEdit
    Friend WithEvents luBonusOption As Belnorex.xUi.BelnorexLookupEdit
    Friend WithEvents lcMain As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup5 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcgLeft As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EmptySpaceItem4 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents lcgMain As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciMobileNumber As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciClientReference As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciOrderReference As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciContractDate As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciSaleType As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgContract As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciPlan As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTerm As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCallSpend As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciBonusOption As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciMroRate As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciMroTerm As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciSimSupplied As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciSimSerial As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgPhone As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciSelectPhone As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPhone As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciSelectStock As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPhoneSerial As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciStockLocation As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPhoneCost As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPhoneSellPriceEx As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPhoneSellPriceInc As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents lcgRight As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup11 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem25 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem5 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlGroup12 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup13 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgTotalAmount As DevExpress.XtraLayout.LayoutControlGroup
End Class
