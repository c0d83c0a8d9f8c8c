<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDealerNew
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
        Dim LabelControlAppearanceObject1 As DevExpress.XtraEditors.LabelControlAppearanceObject = New DevExpress.XtraEditors.LabelControlAppearanceObject()
        Dim LabelControlAppearanceObject2 As DevExpress.XtraEditors.LabelControlAppearanceObject = New DevExpress.XtraEditors.LabelControlAppearanceObject()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.txtTradingName = New DevExpress.XtraEditors.TextEdit()
        Me.lciTradingName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.txtLegalName = New DevExpress.XtraEditors.TextEdit()
        Me.lciLegalName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.txtABN = New DevExpress.XtraEditors.TextEdit()
        Me.lciABN = New DevExpress.XtraLayout.LayoutControlItem()
        Me.txtACN = New DevExpress.XtraEditors.TextEdit()
        Me.lciACN = New DevExpress.XtraLayout.LayoutControlItem()
        Me.txtDealerCode = New DevExpress.XtraEditors.TextEdit()
        Me.lciDealerCode = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.lciOfficePhone = New DevExpress.XtraLayout.LayoutControlItem()
        Me.adrStreet = New Belnorex.BelnorexAddress()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.adrPostal = New Belnorex.BelnorexAddress()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTradingName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTradingName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLegalName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLegalName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtABN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciABN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtACN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciACN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDealerCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDealerCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciOfficePhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.adrPostal)
        Me.LayoutControl1.Controls.Add(Me.adrStreet)
        Me.LayoutControl1.Controls.Add(Me.TextEdit1)
        Me.LayoutControl1.Controls.Add(Me.txtDealerCode)
        Me.LayoutControl1.Controls.Add(Me.txtACN)
        Me.LayoutControl1.Controls.Add(Me.txtABN)
        Me.LayoutControl1.Controls.Add(Me.txtLegalName)
        Me.LayoutControl1.Controls.Add(Me.txtTradingName)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(910, 402, 650, 400)
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(800, 450)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciTradingName, Me.EmptySpaceItem1, Me.lciLegalName, Me.lciABN, Me.lciDealerCode, Me.lciOfficePhone, Me.lciACN, Me.LayoutControlItem1, Me.LayoutControlItem2})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(800, 450)
        Me.Root.TextVisible = False
        '
        'txtTradingName
        '
        Me.txtTradingName.Location = New System.Drawing.Point(86, 36)
        Me.txtTradingName.Name = "txtTradingName"
        Me.txtTradingName.Size = New System.Drawing.Size(702, 20)
        Me.txtTradingName.StyleController = Me.LayoutControl1
        Me.txtTradingName.TabIndex = 4
        '
        'lciTradingName
        '
        Me.lciTradingName.Control = Me.txtTradingName
        Me.lciTradingName.Location = New System.Drawing.Point(0, 24)
        Me.lciTradingName.Name = "lciTradingName"
        Me.lciTradingName.Size = New System.Drawing.Size(780, 24)
        Me.lciTradingName.Text = "Trading Name:"
        Me.lciTradingName.TextSize = New System.Drawing.Size(70, 13)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 284)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(780, 146)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'txtLegalName
        '
        Me.txtLegalName.Location = New System.Drawing.Point(86, 60)
        Me.txtLegalName.Name = "txtLegalName"
        Me.txtLegalName.Size = New System.Drawing.Size(702, 20)
        Me.txtLegalName.StyleController = Me.LayoutControl1
        Me.txtLegalName.TabIndex = 5
        '
        'lciLegalName
        '
        Me.lciLegalName.Control = Me.txtLegalName
        Me.lciLegalName.Location = New System.Drawing.Point(0, 48)
        Me.lciLegalName.Name = "lciLegalName"
        Me.lciLegalName.Size = New System.Drawing.Size(780, 24)
        Me.lciLegalName.Text = "Legal Name:"
        Me.lciLegalName.TextSize = New System.Drawing.Size(70, 13)
        '
        'txtABN
        '
        Me.txtABN.Location = New System.Drawing.Point(86, 84)
        Me.txtABN.Name = "txtABN"
        Me.txtABN.Size = New System.Drawing.Size(312, 20)
        Me.txtABN.StyleController = Me.LayoutControl1
        Me.txtABN.TabIndex = 6
        '
        'lciABN
        '
        Me.lciABN.Control = Me.txtABN
        Me.lciABN.Location = New System.Drawing.Point(0, 72)
        Me.lciABN.Name = "lciABN"
        Me.lciABN.Size = New System.Drawing.Size(390, 24)
        Me.lciABN.Text = "ABN:"
        Me.lciABN.TextSize = New System.Drawing.Size(70, 13)
        '
        'txtACN
        '
        Me.txtACN.EditValue = ""
        Me.txtACN.Location = New System.Drawing.Point(476, 84)
        Me.txtACN.Name = "txtACN"
        Me.txtACN.Size = New System.Drawing.Size(312, 20)
        Me.txtACN.StyleController = Me.LayoutControl1
        Me.txtACN.TabIndex = 7
        '
        'lciACN
        '
        Me.lciACN.Control = Me.txtACN
        Me.lciACN.CustomizationFormText = "ACN:"
        Me.lciACN.Location = New System.Drawing.Point(390, 72)
        Me.lciACN.Name = "lciACN"
        Me.lciACN.Size = New System.Drawing.Size(390, 24)
        Me.lciACN.Text = "ACN:"
        Me.lciACN.TextSize = New System.Drawing.Size(70, 13)
        '
        'txtDealerCode
        '
        Me.txtDealerCode.Location = New System.Drawing.Point(86, 12)
        Me.txtDealerCode.Name = "txtDealerCode"
        Me.txtDealerCode.Size = New System.Drawing.Size(702, 20)
        Me.txtDealerCode.StyleController = Me.LayoutControl1
        Me.txtDealerCode.TabIndex = 8
        '
        'lciDealerCode
        '
        Me.lciDealerCode.Control = Me.txtDealerCode
        Me.lciDealerCode.Location = New System.Drawing.Point(0, 0)
        Me.lciDealerCode.Name = "lciDealerCode"
        Me.lciDealerCode.Size = New System.Drawing.Size(780, 24)
        Me.lciDealerCode.Text = "Dealer Code:"
        Me.lciDealerCode.TextSize = New System.Drawing.Size(70, 13)
        '
        'TextEdit1
        '
        Me.TextEdit1.Location = New System.Drawing.Point(86, 108)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Size = New System.Drawing.Size(702, 20)
        Me.TextEdit1.StyleController = Me.LayoutControl1
        Me.TextEdit1.TabIndex = 9
        '
        'lciOfficePhone
        '
        Me.lciOfficePhone.Control = Me.TextEdit1
        Me.lciOfficePhone.Location = New System.Drawing.Point(0, 96)
        Me.lciOfficePhone.Name = "lciOfficePhone"
        Me.lciOfficePhone.Size = New System.Drawing.Size(780, 24)
        Me.lciOfficePhone.Text = "Office Phone:"
        Me.lciOfficePhone.TextSize = New System.Drawing.Size(70, 13)
        '
        'adrStreet
        '
        Me.adrStreet.IsReadOnly = False
        Me.adrStreet.LabelAppearance = LabelControlAppearanceObject1
        Me.adrStreet.Location = New System.Drawing.Point(12, 132)
        Me.adrStreet.MinimumSize = New System.Drawing.Size(360, 0)
        Me.adrStreet.Name = "adrStreet"
        Me.adrStreet.Size = New System.Drawing.Size(776, 78)
        Me.adrStreet.TabIndex = 10
        Me.adrStreet.Text = "Street Address:"
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.adrStreet
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 120)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(780, 82)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'adrPostal
        '
        Me.adrPostal.IsReadOnly = False
        Me.adrPostal.LabelAppearance = LabelControlAppearanceObject2
        Me.adrPostal.Location = New System.Drawing.Point(12, 214)
        Me.adrPostal.MinimumSize = New System.Drawing.Size(360, 0)
        Me.adrPostal.Name = "adrPostal"
        Me.adrPostal.Size = New System.Drawing.Size(776, 78)
        Me.adrPostal.TabIndex = 11
        Me.adrPostal.Text = "Postal Address:"
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.adrPostal
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 202)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(780, 82)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'frmDealerNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Name = "frmDealerNew"
        Me.Text = "New Dealer"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTradingName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTradingName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLegalName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciLegalName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtABN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciABN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtACN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciACN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDealerCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDealerCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciOfficePhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents adrPostal As BelnorexAddress
    Friend WithEvents adrStreet As Belnorex.BelnorexAddress
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDealerCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtACN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtABN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtLegalName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTradingName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciTradingName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents lciLegalName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciABN As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciDealerCode As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciOfficePhone As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciACN As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
End Class
