<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMaintenance
    Inherits Belnorex.xUi.BaseForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnUpdateInvoiceItems = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClawbackRCTI = New DevExpress.XtraEditors.SimpleButton()
        Me.btnFixAllComms = New DevExpress.XtraEditors.SimpleButton()
        Me.btnImportStock = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnImportLeads = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnImportBSB = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnImportGPSiLeads = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'btnUpdateInvoiceItems
        '
        Me.btnUpdateInvoiceItems.Location = New System.Drawing.Point(152, 55)
        Me.btnUpdateInvoiceItems.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnUpdateInvoiceItems.Name = "btnUpdateInvoiceItems"
        Me.btnUpdateInvoiceItems.Size = New System.Drawing.Size(246, 28)
        Me.btnUpdateInvoiceItems.TabIndex = 0
        Me.btnUpdateInvoiceItems.Text = "Update Invoice Items"
        '
        'btnClawbackRCTI
        '
        Me.btnClawbackRCTI.Location = New System.Drawing.Point(152, 133)
        Me.btnClawbackRCTI.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnClawbackRCTI.Name = "btnClawbackRCTI"
        Me.btnClawbackRCTI.Size = New System.Drawing.Size(246, 28)
        Me.btnClawbackRCTI.TabIndex = 1
        Me.btnClawbackRCTI.Text = "Clawback RCTI's and regenerate comm"
        '
        'btnFixAllComms
        '
        Me.btnFixAllComms.Location = New System.Drawing.Point(152, 197)
        Me.btnFixAllComms.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnFixAllComms.Name = "btnFixAllComms"
        Me.btnFixAllComms.Size = New System.Drawing.Size(246, 28)
        Me.btnFixAllComms.TabIndex = 2
        Me.btnFixAllComms.Text = "Fix Comms"
        '
        'btnImportStock
        '
        Me.btnImportStock.Location = New System.Drawing.Point(530, 222)
        Me.btnImportStock.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnImportStock.Name = "btnImportStock"
        Me.btnImportStock.Size = New System.Drawing.Size(184, 28)
        Me.btnImportStock.TabIndex = 3
        Me.btnImportStock.Text = "Import Mobile Stock"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(152, 289)
        Me.SimpleButton1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(225, 28)
        Me.SimpleButton1.TabIndex = 4
        Me.SimpleButton1.Text = "Set All Dealer Bands"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(485, 314)
        Me.SimpleButton2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(114, 28)
        Me.SimpleButton2.TabIndex = 5
        Me.SimpleButton2.Text = "Fix TBS"
        '
        'btnImportLeads
        '
        Me.btnImportLeads.Location = New System.Drawing.Point(434, 432)
        Me.btnImportLeads.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnImportLeads.Name = "btnImportLeads"
        Me.btnImportLeads.Size = New System.Drawing.Size(114, 28)
        Me.btnImportLeads.TabIndex = 6
        Me.btnImportLeads.Text = "Import Leads"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Location = New System.Drawing.Point(134, 345)
        Me.SimpleButton3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(87, 28)
        Me.SimpleButton3.TabIndex = 7
        Me.SimpleButton3.Text = "Import Reject"
        '
        'btnImportBSB
        '
        Me.btnImportBSB.Location = New System.Drawing.Point(134, 470)
        Me.btnImportBSB.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnImportBSB.Name = "btnImportBSB"
        Me.btnImportBSB.Size = New System.Drawing.Size(87, 28)
        Me.btnImportBSB.TabIndex = 8
        Me.btnImportBSB.Text = "Import BSB"
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Location = New System.Drawing.Point(597, 452)
        Me.SimpleButton4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(246, 28)
        Me.SimpleButton4.TabIndex = 9
        Me.SimpleButton4.Text = "Send Recovery ENS"
        '
        'btnImportGPSiLeads
        '
        Me.btnImportGPSiLeads.Location = New System.Drawing.Point(530, 55)
        Me.btnImportGPSiLeads.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnImportGPSiLeads.Name = "btnImportGPSiLeads"
        Me.btnImportGPSiLeads.Size = New System.Drawing.Size(184, 28)
        Me.btnImportGPSiLeads.TabIndex = 10
        Me.btnImportGPSiLeads.Text = "Import GPSi Leads"
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Location = New System.Drawing.Point(562, 163)
        Me.SimpleButton5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(281, 28)
        Me.SimpleButton5.TabIndex = 11
        Me.SimpleButton5.Text = "Reset All Passwords"
        '
        'frmMaintenance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(967, 658)
        Me.Controls.Add(Me.SimpleButton5)
        Me.Controls.Add(Me.btnImportGPSiLeads)
        Me.Controls.Add(Me.SimpleButton4)
        Me.Controls.Add(Me.btnImportBSB)
        Me.Controls.Add(Me.SimpleButton3)
        Me.Controls.Add(Me.btnImportLeads)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.btnImportStock)
        Me.Controls.Add(Me.btnFixAllComms)
        Me.Controls.Add(Me.btnClawbackRCTI)
        Me.Controls.Add(Me.btnUpdateInvoiceItems)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmMaintenance"
        Me.Text = "frmMaintenance"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnUpdateInvoiceItems As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClawbackRCTI As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnFixAllComms As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnImportStock As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnImportLeads As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnImportBSB As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnImportGPSiLeads As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
End Class
