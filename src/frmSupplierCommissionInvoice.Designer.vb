<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSupplierCommissionInvoice
    Inherits xUi.BaseDetailForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.layMain = New DevExpress.XtraLayout.LayoutControl()
        Me.gridPayments = New Belnorex.BelnorexGrid()
        Me.txtVendorCommissionBalance = New DevExpress.XtraEditors.TextEdit()
        Me.txtVendorCommissionTotal = New DevExpress.XtraEditors.TextEdit()
        Me.txtItemTotalsBMS = New DevExpress.XtraEditors.TextEdit()
        Me.gridAttachment = New Belnorex.BelnorexGridAttachment()
        Me.txtBalance = New DevExpress.XtraEditors.TextEdit()
        Me.txtTotalItemEx = New DevExpress.XtraEditors.TextEdit()
        Me.txtTotalItemInc = New DevExpress.XtraEditors.TextEdit()
        Me.txtInvoiceTotalInc = New DevExpress.XtraEditors.TextEdit()
        Me.txtInvoiceNumber = New DevExpress.XtraEditors.TextEdit()
        Me.dteInvoiceDate = New DevExpress.XtraEditors.DateEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabMain = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.lcgItems = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciTotalInvoiceAmount = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabAttachment = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.layMain.SuspendLayout()
        CType(Me.txtVendorCommissionBalance.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVendorCommissionTotal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtItemTotalsBMS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalance.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalItemEx.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalItemInc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceTotalInc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteInvoiceDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteInvoiceDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTotalInvoiceAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'layMain
        '
        Me.layMain.Controls.Add(Me.gridPayments)
        Me.layMain.Controls.Add(Me.txtVendorCommissionBalance)
        Me.layMain.Controls.Add(Me.txtVendorCommissionTotal)
        Me.layMain.Controls.Add(Me.txtItemTotalsBMS)
        Me.layMain.Controls.Add(Me.gridAttachment)
        Me.layMain.Controls.Add(Me.txtBalance)
        Me.layMain.Controls.Add(Me.txtTotalItemEx)
        Me.layMain.Controls.Add(Me.txtTotalItemInc)
        Me.layMain.Controls.Add(Me.txtInvoiceTotalInc)
        Me.layMain.Controls.Add(Me.txtInvoiceNumber)
        Me.layMain.Controls.Add(Me.dteInvoiceDate)
        Me.layMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layMain.Location = New System.Drawing.Point(0, 67)
        Me.layMain.Name = "layMain"
        Me.layMain.Root = Me.LayoutControlGroup1
        Me.layMain.Size = New System.Drawing.Size(984, 536)
        Me.layMain.TabIndex = 73
        Me.layMain.Text = "LayoutControl1"
        '
        'gridPayments
        '
        Me.gridPayments.BarManager = Me.basebarManager
        Me.gridPayments.Collection = Nothing
        Me.gridPayments.CustomisationKey = "frmSupplierCommissionInvoice-gridPayment"
        Me.gridPayments.DataType = Nothing
        Me.gridPayments.IsReadOnly = False
        Me.gridPayments.Location = New System.Drawing.Point(24, 97)
        Me.gridPayments.Name = "gridPayments"
        Me.gridPayments.Size = New System.Drawing.Size(936, 415)
        Me.gridPayments.TabIndex = 83
        '
        'txtVendorCommissionBalance
        '
        Me.txtVendorCommissionBalance.Location = New System.Drawing.Point(690, 175)
        Me.txtVendorCommissionBalance.MenuManager = Me.basebarManager
        Me.txtVendorCommissionBalance.Name = "txtVendorCommissionBalance"
        Me.txtVendorCommissionBalance.Properties.DisplayFormat.FormatString = "c2"
        Me.txtVendorCommissionBalance.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtVendorCommissionBalance.Properties.ReadOnly = True
        Me.txtVendorCommissionBalance.Size = New System.Drawing.Size(258, 20)
        Me.txtVendorCommissionBalance.StyleController = Me.layMain
        Me.txtVendorCommissionBalance.TabIndex = 82
        '
        'txtVendorCommissionTotal
        '
        Me.txtVendorCommissionTotal.Location = New System.Drawing.Point(690, 151)
        Me.txtVendorCommissionTotal.MenuManager = Me.basebarManager
        Me.txtVendorCommissionTotal.Name = "txtVendorCommissionTotal"
        Me.txtVendorCommissionTotal.Properties.DisplayFormat.FormatString = "c2"
        Me.txtVendorCommissionTotal.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtVendorCommissionTotal.Properties.ReadOnly = True
        Me.txtVendorCommissionTotal.Size = New System.Drawing.Size(258, 20)
        Me.txtVendorCommissionTotal.StyleController = Me.layMain
        Me.txtVendorCommissionTotal.TabIndex = 81
        '
        'txtItemTotalsBMS
        '
        Me.txtItemTotalsBMS.Location = New System.Drawing.Point(690, 127)
        Me.txtItemTotalsBMS.MenuManager = Me.basebarManager
        Me.txtItemTotalsBMS.Name = "txtItemTotalsBMS"
        Me.txtItemTotalsBMS.Properties.DisplayFormat.FormatString = "c2"
        Me.txtItemTotalsBMS.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtItemTotalsBMS.Properties.ReadOnly = True
        Me.txtItemTotalsBMS.Size = New System.Drawing.Size(258, 20)
        Me.txtItemTotalsBMS.StyleController = Me.layMain
        Me.txtItemTotalsBMS.TabIndex = 80
        '
        'gridAttachment
        '
        Me.gridAttachment.DetailItem = Nothing
        Me.gridAttachment.IsReadOnly = False
        Me.gridAttachment.Location = New System.Drawing.Point(24, 97)
        Me.gridAttachment.Name = "gridAttachment"
        Me.gridAttachment.Size = New System.Drawing.Size(936, 415)
        Me.gridAttachment.TabIndex = 78
        '
        'txtBalance
        '
        Me.txtBalance.Location = New System.Drawing.Point(230, 199)
        Me.txtBalance.MenuManager = Me.basebarManager
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.Properties.DisplayFormat.FormatString = "c2"
        Me.txtBalance.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtBalance.Properties.ReadOnly = True
        Me.txtBalance.Size = New System.Drawing.Size(238, 20)
        Me.txtBalance.StyleController = Me.layMain
        Me.txtBalance.TabIndex = 76
        '
        'txtTotalItemEx
        '
        Me.txtTotalItemEx.Location = New System.Drawing.Point(230, 175)
        Me.txtTotalItemEx.MenuManager = Me.basebarManager
        Me.txtTotalItemEx.Name = "txtTotalItemEx"
        Me.txtTotalItemEx.Properties.DisplayFormat.FormatString = "c2"
        Me.txtTotalItemEx.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtTotalItemEx.Properties.ReadOnly = True
        Me.txtTotalItemEx.Size = New System.Drawing.Size(238, 20)
        Me.txtTotalItemEx.StyleController = Me.layMain
        Me.txtTotalItemEx.TabIndex = 75
        '
        'txtTotalItemInc
        '
        Me.txtTotalItemInc.Location = New System.Drawing.Point(230, 151)
        Me.txtTotalItemInc.MenuManager = Me.basebarManager
        Me.txtTotalItemInc.Name = "txtTotalItemInc"
        Me.txtTotalItemInc.Properties.DisplayFormat.FormatString = "c2"
        Me.txtTotalItemInc.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtTotalItemInc.Properties.ReadOnly = True
        Me.txtTotalItemInc.Size = New System.Drawing.Size(238, 20)
        Me.txtTotalItemInc.StyleController = Me.layMain
        Me.txtTotalItemInc.TabIndex = 74
        '
        'txtInvoiceTotalInc
        '
        Me.txtInvoiceTotalInc.Location = New System.Drawing.Point(230, 127)
        Me.txtInvoiceTotalInc.MenuManager = Me.basebarManager
        Me.txtInvoiceTotalInc.Name = "txtInvoiceTotalInc"
        Me.txtInvoiceTotalInc.Properties.DisplayFormat.FormatString = "c2"
        Me.txtInvoiceTotalInc.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtInvoiceTotalInc.Size = New System.Drawing.Size(238, 20)
        Me.txtInvoiceTotalInc.StyleController = Me.layMain
        Me.txtInvoiceTotalInc.TabIndex = 7
        '
        'txtInvoiceNumber
        '
        Me.txtInvoiceNumber.Location = New System.Drawing.Point(206, 36)
        Me.txtInvoiceNumber.MenuManager = Me.basebarManager
        Me.txtInvoiceNumber.Name = "txtInvoiceNumber"
        Me.txtInvoiceNumber.Size = New System.Drawing.Size(766, 20)
        Me.txtInvoiceNumber.StyleController = Me.layMain
        Me.txtInvoiceNumber.TabIndex = 5
        '
        'dteInvoiceDate
        '
        Me.dteInvoiceDate.EditValue = Nothing
        Me.dteInvoiceDate.Location = New System.Drawing.Point(206, 12)
        Me.dteInvoiceDate.MenuManager = Me.basebarManager
        Me.dteInvoiceDate.Name = "dteInvoiceDate"
        Me.dteInvoiceDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteInvoiceDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteInvoiceDate.Size = New System.Drawing.Size(766, 20)
        Me.dteInvoiceDate.StyleController = Me.layMain
        Me.dteInvoiceDate.TabIndex = 4
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[False]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2, Me.LayoutControlItem1, Me.tabMain})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(984, 536)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.txtInvoiceNumber
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(964, 24)
        Me.LayoutControlItem2.Text = "Invoice Number:"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(191, 13)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.dteInvoiceDate
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(964, 24)
        Me.LayoutControlItem1.Text = "Invoice Date:"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(191, 13)
        '
        'tabMain
        '
        Me.tabMain.Location = New System.Drawing.Point(0, 48)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedTabPage = Me.lcgItems
        Me.tabMain.SelectedTabPageIndex = 1
        Me.tabMain.Size = New System.Drawing.Size(964, 468)
        Me.tabMain.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup2, Me.lcgItems, Me.tabAttachment})
        Me.tabMain.Text = "Tabs"
        '
        'lcgItems
        '
        Me.lcgItems.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3})
        Me.lcgItems.Location = New System.Drawing.Point(0, 0)
        Me.lcgItems.Name = "lcgItems"
        Me.lcgItems.Size = New System.Drawing.Size(940, 419)
        Me.lcgItems.Text = "Items"
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.gridPayments
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(940, 419)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup3, Me.LayoutControlGroup4})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(940, 419)
        Me.LayoutControlGroup2.Text = "Summary"
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciTotalInvoiceAmount, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem5})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(460, 419)
        Me.LayoutControlGroup3.Text = "Vendor"
        '
        'lciTotalInvoiceAmount
        '
        Me.lciTotalInvoiceAmount.Control = Me.txtInvoiceTotalInc
        Me.lciTotalInvoiceAmount.Location = New System.Drawing.Point(0, 0)
        Me.lciTotalInvoiceAmount.Name = "lciTotalInvoiceAmount"
        Me.lciTotalInvoiceAmount.Size = New System.Drawing.Size(436, 24)
        Me.lciTotalInvoiceAmount.Text = "Vendor Remittance Amount (inc GST):"
        Me.lciTotalInvoiceAmount.TextSize = New System.Drawing.Size(191, 13)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.txtTotalItemEx
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(436, 24)
        Me.LayoutControlItem6.Text = "Total Imported Items Amount (ex GST):"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(191, 13)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.txtBalance
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(436, 305)
        Me.LayoutControlItem7.Text = "Balance:"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(191, 13)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.txtTotalItemInc
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(436, 24)
        Me.LayoutControlItem5.Text = "Total Imported Items Amount (inc GST):"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(191, 13)
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem9, Me.LayoutControlItem10, Me.LayoutControlItem11})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(460, 0)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(480, 419)
        Me.LayoutControlGroup4.Text = "BMS"
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.txtVendorCommissionTotal
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(456, 24)
        Me.LayoutControlItem9.Text = "Total Commissions Linked (ex GST):"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(191, 13)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.txtItemTotalsBMS
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(456, 24)
        Me.LayoutControlItem10.Text = "Total Items Amount (ex GST):"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(191, 13)
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.txtVendorCommissionBalance
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(456, 329)
        Me.LayoutControlItem11.Text = "BMS Balance:"
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(191, 13)
        '
        'tabAttachment
        '
        Me.tabAttachment.CaptionImageOptions.SvgImage = Global.Belnorex.Resources.Images.AttachmentSvg
        Me.tabAttachment.CaptionImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.tabAttachment.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem8})
        Me.tabAttachment.Location = New System.Drawing.Point(0, 0)
        Me.tabAttachment.Name = "tabAttachment"
        Me.tabAttachment.Size = New System.Drawing.Size(940, 419)
        Me.tabAttachment.Text = "Attachments"
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.gridAttachment
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(940, 419)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'frmSupplierCommissionInvoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 603)
        Me.Controls.Add(Me.layMain)
        Me.LayoutControl = Me.layMain
        Me.Name = "frmSupplierCommissionInvoice"
        Me.Text = "Supplier Commission Invoice"
        Me.Controls.SetChildIndex(Me.layMain, 0)
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.layMain.ResumeLayout(False)
        CType(Me.txtVendorCommissionBalance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVendorCommissionTotal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtItemTotalsBMS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalItemEx.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalItemInc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceTotalInc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteInvoiceDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteInvoiceDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTotalInvoiceAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabAttachment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents layMain As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents txtInvoiceNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents dteInvoiceDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtBalance As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTotalItemEx As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTotalItemInc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtInvoiceTotalInc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tabMain As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents tabAttachment As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcgItems As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents gridAttachment As BelnorexGridAttachment
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtVendorCommissionBalance As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtVendorCommissionTotal As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtItemTotalsBMS As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciTotalInvoiceAmount As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents gridPayments As Belnorex.BelnorexGrid
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
End Class
