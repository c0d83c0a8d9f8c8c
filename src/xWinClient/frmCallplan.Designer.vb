Namespace xWinClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCallplan
    Inherits Belnorex.xUi.BaseDetailForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCallplan))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.txtBaseRepGp = New DevExpress.XtraEditors.TextEdit()
        Me.CallplanProductEdit1 = New Belnorex.xUi.CallplanProductEdit()
        Me.dtePaidUpTo = New DevExpress.XtraEditors.DateEdit()
        Me.txtSale = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtSalePrice = New DevExpress.XtraEditors.TextEdit()
        Me.txtTotalAmount = New DevExpress.XtraEditors.TextEdit()
        Me.txtInstallmentCount = New DevExpress.XtraEditors.TextEdit()
        Me.txtOrder = New DevExpress.XtraEditors.TextEdit()
        Me.txtPlanName = New DevExpress.XtraEditors.TextEdit()
        Me.grdPayments = New DevExpress.XtraGrid.GridControl()
        Me.grdvPayments = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.colAmount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.txtInstallmentInterval = New DevExpress.XtraEditors.TextEdit()
        Me.txtInstallmentAmount = New DevExpress.XtraEditors.TextEdit()
        Me.txtUpfrontAmount = New DevExpress.XtraEditors.TextEdit()
        Me.dteEndDate = New DevExpress.XtraEditors.DateEdit()
        Me.txtNotes = New DevExpress.XtraEditors.MemoEdit()
        Me.txtSignedBy = New DevExpress.XtraEditors.TextEdit()
        Me.txtPeriod = New DevExpress.XtraEditors.TextEdit()
        Me.dteStartDate = New DevExpress.XtraEditors.DateEdit()
        Me.txtSignedOn = New DevExpress.XtraEditors.DateEdit()
        Me.txtClient = New DevExpress.XtraEditors.ButtonEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciOrder = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem17 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem18 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgFigures = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleSeparator1 = New DevExpress.XtraLayout.SimpleSeparator()
        Me.SimpleSeparator3 = New DevExpress.XtraLayout.SimpleSeparator()
        Me.LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleSeparator2 = New DevExpress.XtraLayout.SimpleSeparator()
        Me.lgPayments = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem19 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.txtBaseRepGp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CallplanProductEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtePaidUpTo.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtePaidUpTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSalePrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalAmount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInstallmentCount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOrder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPlanName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInstallmentInterval.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInstallmentAmount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUpfrontAmount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteEndDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteEndDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSignedBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPeriod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteStartDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteStartDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSignedOn.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSignedOn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClient.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgFigures, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleSeparator3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleSeparator2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lgPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.txtBaseRepGp)
        Me.LayoutControl1.Controls.Add(Me.CallplanProductEdit1)
        Me.LayoutControl1.Controls.Add(Me.dtePaidUpTo)
        Me.LayoutControl1.Controls.Add(Me.txtSale)
        Me.LayoutControl1.Controls.Add(Me.txtSalePrice)
        Me.LayoutControl1.Controls.Add(Me.txtTotalAmount)
        Me.LayoutControl1.Controls.Add(Me.txtInstallmentCount)
        Me.LayoutControl1.Controls.Add(Me.txtOrder)
        Me.LayoutControl1.Controls.Add(Me.txtPlanName)
        Me.LayoutControl1.Controls.Add(Me.grdPayments)
        Me.LayoutControl1.Controls.Add(Me.txtInstallmentInterval)
        Me.LayoutControl1.Controls.Add(Me.txtInstallmentAmount)
        Me.LayoutControl1.Controls.Add(Me.txtUpfrontAmount)
        Me.LayoutControl1.Controls.Add(Me.dteEndDate)
        Me.LayoutControl1.Controls.Add(Me.txtNotes)
        Me.LayoutControl1.Controls.Add(Me.txtSignedBy)
        Me.LayoutControl1.Controls.Add(Me.txtPeriod)
        Me.LayoutControl1.Controls.Add(Me.dteStartDate)
        Me.LayoutControl1.Controls.Add(Me.txtSignedOn)
        Me.LayoutControl1.Controls.Add(Me.txtClient)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 67)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1092, 456, 250, 350)
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(684, 528)
        Me.LayoutControl1.TabIndex = 71
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'txtBaseRepGp
        '
        Me.txtBaseRepGp.Location = New System.Drawing.Point(586, 92)
        Me.txtBaseRepGp.Name = "txtBaseRepGp"
        Me.txtBaseRepGp.Properties.DisplayFormat.FormatString = "c2"
        Me.txtBaseRepGp.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtBaseRepGp.Size = New System.Drawing.Size(74, 20)
        Me.txtBaseRepGp.StyleController = Me.LayoutControl1
        Me.txtBaseRepGp.TabIndex = 85
        Me.txtBaseRepGp.ToolTip = "If an upfront amount is expected, then type in the amount here."
        '
        'CallplanProductEdit1
        '
        Me.CallplanProductEdit1.Location = New System.Drawing.Point(123, 24)
        Me.CallplanProductEdit1.MenuManager = Me.basebarManager
        Me.CallplanProductEdit1.Name = "CallplanProductEdit1"
        Me.CallplanProductEdit1.Properties.ActionButtonIndex = 0
        Me.CallplanProductEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Search", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("CallplanProductEdit1.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "Click to search/list callplans", Nothing, Nothing, True)})
        Me.CallplanProductEdit1.Properties.EditValueChangedDelay = 300000
        Me.CallplanProductEdit1.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.CallplanProductEdit1.Properties.Session = Nothing
        Me.CallplanProductEdit1.Size = New System.Drawing.Size(336, 22)
        Me.CallplanProductEdit1.StyleController = Me.LayoutControl1
        Me.CallplanProductEdit1.TabIndex = 27
        '
        'dtePaidUpTo
        '
        Me.dtePaidUpTo.EditValue = Nothing
        Me.dtePaidUpTo.Location = New System.Drawing.Point(123, 344)
        Me.dtePaidUpTo.MenuManager = Me.basebarManager
        Me.dtePaidUpTo.Name = "dtePaidUpTo"
        Me.dtePaidUpTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtePaidUpTo.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtePaidUpTo.Properties.CalendarView = DevExpress.XtraEditors.Repository.CalendarView.Classic
        Me.dtePaidUpTo.Properties.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtePaidUpTo.Size = New System.Drawing.Size(537, 20)
        Me.dtePaidUpTo.StyleController = Me.LayoutControl1
        Me.dtePaidUpTo.TabIndex = 26
        Me.dtePaidUpTo.ToolTip = "This will show when the plan is paid up until."
        '
        'txtSale
        '
        Me.txtSale.Location = New System.Drawing.Point(123, 278)
        Me.txtSale.MenuManager = Me.basebarManager
        Me.txtSale.Name = "txtSale"
        Me.txtSale.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OK, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.txtSale.Size = New System.Drawing.Size(336, 20)
        Me.txtSale.StyleController = Me.LayoutControl1
        Me.txtSale.TabIndex = 25
        '
        'txtSalePrice
        '
        Me.txtSalePrice.Location = New System.Drawing.Point(574, 12)
        Me.txtSalePrice.MenuManager = Me.basebarManager
        Me.txtSalePrice.Name = "txtSalePrice"
        Me.txtSalePrice.Properties.DisplayFormat.FormatString = "c2"
        Me.txtSalePrice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtSalePrice.Size = New System.Drawing.Size(98, 20)
        Me.txtSalePrice.StyleController = Me.LayoutControl1
        Me.txtSalePrice.TabIndex = 23
        '
        'txtTotalAmount
        '
        Me.txtTotalAmount.Location = New System.Drawing.Point(586, 192)
        Me.txtTotalAmount.MenuManager = Me.basebarManager
        Me.txtTotalAmount.Name = "txtTotalAmount"
        Me.txtTotalAmount.Properties.DisplayFormat.FormatString = "c2"
        Me.txtTotalAmount.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtTotalAmount.Size = New System.Drawing.Size(74, 20)
        Me.txtTotalAmount.StyleController = Me.LayoutControl1
        Me.txtTotalAmount.TabIndex = 22
        '
        'txtInstallmentCount
        '
        Me.txtInstallmentCount.Location = New System.Drawing.Point(586, 166)
        Me.txtInstallmentCount.MenuManager = Me.basebarManager
        Me.txtInstallmentCount.Name = "txtInstallmentCount"
        Me.txtInstallmentCount.Size = New System.Drawing.Size(74, 20)
        Me.txtInstallmentCount.StyleController = Me.LayoutControl1
        ToolTipTitleItem1.Text = "Instalment Count"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Type in the instalment intervals. This could be a 24 month contract with payment" &
    "s each quarter, the value would then be 8"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.txtInstallmentCount.SuperTip = SuperToolTip1
        Me.txtInstallmentCount.TabIndex = 21
        Me.txtInstallmentCount.ToolTip = "."
        '
        'txtOrder
        '
        Me.txtOrder.Location = New System.Drawing.Point(123, 74)
        Me.txtOrder.Name = "txtOrder"
        Me.txtOrder.Size = New System.Drawing.Size(336, 20)
        Me.txtOrder.StyleController = Me.LayoutControl1
        Me.txtOrder.TabIndex = 20
        Me.txtOrder.ToolTip = "Type in the order reference number. This will be supplied by the customer or it w" &
    "ill be from Telstra."
        '
        'txtPlanName
        '
        Me.txtPlanName.Location = New System.Drawing.Point(123, 50)
        Me.txtPlanName.Name = "txtPlanName"
        Me.txtPlanName.Size = New System.Drawing.Size(336, 20)
        Me.txtPlanName.StyleController = Me.LayoutControl1
        Me.txtPlanName.TabIndex = 19
        '
        'grdPayments
        '
        Me.grdPayments.Location = New System.Drawing.Point(24, 368)
        Me.grdPayments.MainView = Me.grdvPayments
        Me.grdPayments.Name = "grdPayments"
        Me.grdPayments.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemLookUpEdit1, Me.RepositoryItemDateEdit1})
        Me.grdPayments.Size = New System.Drawing.Size(636, 136)
        Me.grdPayments.TabIndex = 18
        Me.grdPayments.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvPayments})
        '
        'grdvPayments
        '
        Me.grdvPayments.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colType, Me.colDate, Me.colAmount, Me.colComment})
        Me.grdvPayments.GridControl = Me.grdPayments
        Me.grdvPayments.Name = "grdvPayments"
        Me.grdvPayments.OptionsDetail.EnableMasterViewMode = False
        Me.grdvPayments.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
        Me.grdvPayments.OptionsView.ShowGroupPanel = False
        '
        'colType
        '
        Me.colType.Caption = "Type"
        Me.colType.ColumnEdit = Me.RepositoryItemLookUpEdit1
        Me.colType.Name = "colType"
        Me.colType.Visible = True
        Me.colType.VisibleIndex = 0
        '
        'RepositoryItemLookUpEdit1
        '
        Me.RepositoryItemLookUpEdit1.AutoHeight = False
        Me.RepositoryItemLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
        Me.RepositoryItemLookUpEdit1.NullText = ""
        '
        'colDate
        '
        Me.colDate.Caption = "Date"
        Me.colDate.ColumnEdit = Me.RepositoryItemDateEdit1
        Me.colDate.Name = "colDate"
        Me.colDate.Visible = True
        Me.colDate.VisibleIndex = 1
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        '
        'colAmount
        '
        Me.colAmount.Caption = "Amount"
        Me.colAmount.DisplayFormat.FormatString = "c2"
        Me.colAmount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colAmount.Name = "colAmount"
        Me.colAmount.Visible = True
        Me.colAmount.VisibleIndex = 2
        '
        'colComment
        '
        Me.colComment.Caption = "Comment"
        Me.colComment.Name = "colComment"
        Me.colComment.Visible = True
        Me.colComment.VisibleIndex = 3
        '
        'txtInstallmentInterval
        '
        Me.txtInstallmentInterval.Location = New System.Drawing.Point(586, 142)
        Me.txtInstallmentInterval.Name = "txtInstallmentInterval"
        Me.txtInstallmentInterval.Size = New System.Drawing.Size(74, 20)
        Me.txtInstallmentInterval.StyleController = Me.LayoutControl1
        ToolTipTitleItem2.Text = "Instalment Interval"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Type in the instalment intervals. This could be a 24 month contract with payment" &
    "s each quarter, the value would then be 4."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.txtInstallmentInterval.SuperTip = SuperToolTip2
        Me.txtInstallmentInterval.TabIndex = 14
        '
        'txtInstallmentAmount
        '
        Me.txtInstallmentAmount.Location = New System.Drawing.Point(586, 118)
        Me.txtInstallmentAmount.Name = "txtInstallmentAmount"
        Me.txtInstallmentAmount.Properties.DisplayFormat.FormatString = "c2"
        Me.txtInstallmentAmount.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtInstallmentAmount.Size = New System.Drawing.Size(74, 20)
        Me.txtInstallmentAmount.StyleController = Me.LayoutControl1
        ToolTipTitleItem3.Text = "Instalment Amount"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "In this section, divide the amount of the agreement by the instalment count. This" &
    " will be the Instalment Amount value."
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.txtInstallmentAmount.SuperTip = SuperToolTip3
        Me.txtInstallmentAmount.TabIndex = 13
        '
        'txtUpfrontAmount
        '
        Me.txtUpfrontAmount.Location = New System.Drawing.Point(586, 68)
        Me.txtUpfrontAmount.Name = "txtUpfrontAmount"
        Me.txtUpfrontAmount.Properties.DisplayFormat.FormatString = "c2"
        Me.txtUpfrontAmount.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtUpfrontAmount.Size = New System.Drawing.Size(74, 20)
        Me.txtUpfrontAmount.StyleController = Me.LayoutControl1
        Me.txtUpfrontAmount.TabIndex = 12
        Me.txtUpfrontAmount.ToolTip = "If an upfront amount is expected, then type in the amount here."
        '
        'dteEndDate
        '
        Me.dteEndDate.EditValue = Nothing
        Me.dteEndDate.Location = New System.Drawing.Point(338, 176)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.dteEndDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, False, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.dteEndDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dteEndDate.Properties.ReadOnly = True
        Me.dteEndDate.Size = New System.Drawing.Size(109, 18)
        Me.dteEndDate.StyleController = Me.LayoutControl1
        Me.dteEndDate.TabIndex = 16
        Me.dteEndDate.ToolTip = "This field is auto-calculated from the start date and the period to give the end " &
    "date."
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(123, 210)
        Me.txtNotes.MinimumSize = New System.Drawing.Size(0, 40)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(336, 40)
        Me.txtNotes.StyleController = Me.LayoutControl1
        Me.txtNotes.TabIndex = 10
        Me.txtNotes.ToolTip = "Added any notes related to the callplan here. This could be config information on " &
    "how the lines are setup or the plan that they are on."
        '
        'txtSignedBy
        '
        Me.txtSignedBy.Location = New System.Drawing.Point(135, 128)
        Me.txtSignedBy.Name = "txtSignedBy"
        Me.txtSignedBy.Size = New System.Drawing.Size(76, 20)
        Me.txtSignedBy.StyleController = Me.LayoutControl1
        Me.txtSignedBy.TabIndex = 8
        Me.txtSignedBy.ToolTip = "Type in the name of the company representative who authorised the agreement."
        '
        'txtPeriod
        '
        Me.txtPeriod.Location = New System.Drawing.Point(338, 152)
        Me.txtPeriod.Name = "txtPeriod"
        Me.txtPeriod.Size = New System.Drawing.Size(109, 20)
        Me.txtPeriod.StyleController = Me.LayoutControl1
        Me.txtPeriod.TabIndex = 6
        Me.txtPeriod.ToolTip = "This will show length in months of the agreement."
        '
        'dteStartDate
        '
        Me.dteStartDate.EditValue = Nothing
        Me.dteStartDate.Location = New System.Drawing.Point(338, 128)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteStartDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dteStartDate.Size = New System.Drawing.Size(109, 20)
        Me.dteStartDate.StyleController = Me.LayoutControl1
        Me.dteStartDate.TabIndex = 5
        Me.dteStartDate.ToolTip = "Select the start date for the beginning of the agreement."
        '
        'txtSignedOn
        '
        Me.txtSignedOn.EditValue = Nothing
        Me.txtSignedOn.Location = New System.Drawing.Point(135, 152)
        Me.txtSignedOn.Name = "txtSignedOn"
        Me.txtSignedOn.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtSignedOn.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtSignedOn.Properties.Mask.EditMask = ""
        Me.txtSignedOn.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.txtSignedOn.Size = New System.Drawing.Size(76, 20)
        Me.txtSignedOn.StyleController = Me.LayoutControl1
        Me.txtSignedOn.TabIndex = 9
        Me.txtSignedOn.ToolTip = "Select the date on which this happened. "
        '
        'txtClient
        '
        Me.txtClient.Location = New System.Drawing.Point(123, 254)
        Me.txtClient.MenuManager = Me.basebarManager
        Me.txtClient.Name = "txtClient"
        Me.txtClient.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OK, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, "", Nothing, Nothing, True)})
        Me.txtClient.Size = New System.Drawing.Size(336, 20)
        Me.txtClient.StyleController = Me.LayoutControl1
        Me.txtClient.TabIndex = 24
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup2, Me.lcgFigures, Me.lgPayments, Me.LayoutControlItem16})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(684, 528)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.CustomizationFormText = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4, Me.lciOrder, Me.LayoutControlGroup3, Me.LayoutControlGroup4, Me.LayoutControlItem7, Me.LayoutControlItem17, Me.LayoutControlItem18, Me.LayoutControlItem8})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(463, 302)
        Me.LayoutControlGroup2.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.txtPlanName
        Me.LayoutControlItem4.CustomizationFormText = "Name:"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(439, 24)
        Me.LayoutControlItem4.Text = "Name:"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciOrder
        '
        Me.lciOrder.Control = Me.txtOrder
        Me.lciOrder.CustomizationFormText = "Order #:"
        Me.lciOrder.Location = New System.Drawing.Point(0, 50)
        Me.lciOrder.Name = "lciOrder"
        Me.lciOrder.Size = New System.Drawing.Size(439, 24)
        Me.lciOrder.Text = "Order #:"
        Me.lciOrder.TextSize = New System.Drawing.Size(96, 13)
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.CustomizationFormText = "Callplan Period"
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem13})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(203, 74)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(236, 112)
        Me.LayoutControlGroup3.Text = "Callplan Period"
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.dteStartDate
        Me.LayoutControlItem2.CustomizationFormText = "Start Dtae: "
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(212, 24)
        Me.LayoutControlItem2.Text = "Start Date:"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(96, 13)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.txtPeriod
        Me.LayoutControlItem3.CustomizationFormText = "Period: "
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(212, 24)
        Me.LayoutControlItem3.Text = "Period: "
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(96, 13)
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.dteEndDate
        Me.LayoutControlItem13.CustomizationFormText = "End Date"
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(212, 22)
        Me.LayoutControlItem13.Text = "End Date:"
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(96, 13)
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.CustomizationFormText = "Authorised By"
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem5, Me.LayoutControlItem6})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 74)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(203, 112)
        Me.LayoutControlGroup4.Text = "Authorised By"
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.txtSignedBy
        Me.LayoutControlItem5.CustomizationFormText = "Signed By"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(179, 24)
        Me.LayoutControlItem5.Text = "Signed By"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(96, 13)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.txtSignedOn
        Me.LayoutControlItem6.CustomizationFormText = "Signed On"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(179, 46)
        Me.LayoutControlItem6.Text = "Signed On"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(96, 13)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.txtNotes
        Me.LayoutControlItem7.CustomizationFormText = "Notes: "
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 186)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(439, 44)
        Me.LayoutControlItem7.Text = "Notes: "
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(96, 13)
        '
        'LayoutControlItem17
        '
        Me.LayoutControlItem17.Control = Me.txtClient
        Me.LayoutControlItem17.CustomizationFormText = "Linked to Client:"
        Me.LayoutControlItem17.Location = New System.Drawing.Point(0, 230)
        Me.LayoutControlItem17.Name = "LayoutControlItem17"
        Me.LayoutControlItem17.Size = New System.Drawing.Size(439, 24)
        Me.LayoutControlItem17.Text = "Linked to Client:"
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(96, 13)
        '
        'LayoutControlItem18
        '
        Me.LayoutControlItem18.Control = Me.txtSale
        Me.LayoutControlItem18.CustomizationFormText = "Linked to Sale:"
        Me.LayoutControlItem18.Location = New System.Drawing.Point(0, 254)
        Me.LayoutControlItem18.Name = "LayoutControlItem18"
        Me.LayoutControlItem18.Size = New System.Drawing.Size(439, 24)
        Me.LayoutControlItem18.Text = "Linked to Sale:"
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(96, 13)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.CallplanProductEdit1
        Me.LayoutControlItem8.CustomizationFormText = "Agreement:"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(439, 26)
        Me.LayoutControlItem8.Text = "Agreement:"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(96, 13)
        '
        'lcgFigures
        '
        Me.lcgFigures.CustomizationFormText = "LayoutControlGroup3"
        Me.lcgFigures.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem10, Me.LayoutControlItem11, Me.EmptySpaceItem1, Me.LayoutControlItem12, Me.LayoutControlItem9, Me.LayoutControlItem1, Me.SimpleSeparator1, Me.SimpleSeparator3, Me.LayoutControlItem14, Me.SimpleSeparator2})
        Me.lcgFigures.Location = New System.Drawing.Point(463, 24)
        Me.lcgFigures.Name = "lcgFigures"
        Me.lcgFigures.Size = New System.Drawing.Size(201, 278)
        Me.lcgFigures.Text = "Commission Info"
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.txtInstallmentAmount
        Me.LayoutControlItem10.CustomizationFormText = "Traililngs:"
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(177, 24)
        Me.LayoutControlItem10.Text = "Instalment Amount:"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(96, 13)
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.txtInstallmentInterval
        Me.LayoutControlItem11.CustomizationFormText = "Frequency:"
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 76)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(177, 24)
        Me.LayoutControlItem11.Text = "Instalment Interval:"
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(96, 13)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 150)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(177, 86)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.txtInstallmentCount
        Me.LayoutControlItem12.CustomizationFormText = "Installment Count"
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 100)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(177, 24)
        Me.LayoutControlItem12.Text = "Instalment Count:"
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(96, 13)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.txtUpfrontAmount
        Me.LayoutControlItem9.CustomizationFormText = "Upfront GP:"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 2)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(177, 24)
        Me.LayoutControlItem9.Text = "Total Revenue:"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(96, 13)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.txtBaseRepGp
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(177, 24)
        Me.LayoutControlItem1.Text = "Base Rep GP:"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(96, 13)
        '
        'SimpleSeparator1
        '
        Me.SimpleSeparator1.AllowHotTrack = False
        Me.SimpleSeparator1.Location = New System.Drawing.Point(0, 50)
        Me.SimpleSeparator1.Name = "SimpleSeparator1"
        Me.SimpleSeparator1.Size = New System.Drawing.Size(177, 2)
        '
        'SimpleSeparator3
        '
        Me.SimpleSeparator3.AllowHotTrack = False
        Me.SimpleSeparator3.Location = New System.Drawing.Point(0, 0)
        Me.SimpleSeparator3.Name = "SimpleSeparator3"
        Me.SimpleSeparator3.Size = New System.Drawing.Size(177, 2)
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.txtSalePrice
        Me.LayoutControlItem16.CustomizationFormText = "Sale Price:"
        Me.LayoutControlItem16.Location = New System.Drawing.Point(463, 0)
        Me.LayoutControlItem16.Name = "LayoutControlItem16"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(201, 24)
        Me.LayoutControlItem16.Text = "Sale Price:"
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(96, 13)
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.txtTotalAmount
        Me.LayoutControlItem14.CustomizationFormText = "Total Amount:"
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 126)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(177, 24)
        Me.LayoutControlItem14.Text = "Total Amount:"
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(96, 13)
        '
        'SimpleSeparator2
        '
        Me.SimpleSeparator2.AllowHotTrack = False
        Me.SimpleSeparator2.Location = New System.Drawing.Point(0, 124)
        Me.SimpleSeparator2.Name = "SimpleSeparator2"
        Me.SimpleSeparator2.Size = New System.Drawing.Size(177, 2)
        '
        'lgPayments
        '
        Me.lgPayments.CustomizationFormText = "Payments"
        Me.lgPayments.ExpandButtonVisible = True
        Me.lgPayments.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem15, Me.LayoutControlItem19})
        Me.lgPayments.Location = New System.Drawing.Point(0, 302)
        Me.lgPayments.Name = "lgPayments"
        Me.lgPayments.Size = New System.Drawing.Size(664, 206)
        Me.lgPayments.Text = "Payments"
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.grdPayments
        Me.LayoutControlItem15.CustomizationFormText = "LayoutControlItem15"
        Me.LayoutControlItem15.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(640, 140)
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem15.TextVisible = False
        '
        'LayoutControlItem19
        '
        Me.LayoutControlItem19.Control = Me.dtePaidUpTo
        Me.LayoutControlItem19.CustomizationFormText = "Paid Up Until:"
        Me.LayoutControlItem19.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem19.Name = "LayoutControlItem19"
        Me.LayoutControlItem19.Size = New System.Drawing.Size(640, 24)
        Me.LayoutControlItem19.Text = "Paid Up Until:"
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(96, 13)
        '
        'frmCallplan
        '
        Me.ClientSize = New System.Drawing.Size(684, 595)
        Me.Controls.Add(Me.LayoutControl1)
        Me.HeaderColor = System.Drawing.Color.PaleTurquoise
        Me.HeaderTitle = "Carrier Connection/Callplan"
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LayoutControl = Me.LayoutControl1
        Me.Name = "frmCallplan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Controls.SetChildIndex(Me.LayoutControl1, 0)
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.txtBaseRepGp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CallplanProductEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtePaidUpTo.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtePaidUpTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSalePrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalAmount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInstallmentCount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOrder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPlanName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInstallmentInterval.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInstallmentAmount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUpfrontAmount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteEndDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteEndDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNotes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSignedBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPeriod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteStartDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteStartDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSignedOn.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSignedOn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClient.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgFigures, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lgPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents dteStartDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtPeriod As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtNotes As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtSignedBy As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtInstallmentInterval As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtInstallmentAmount As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtUpfrontAmount As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents dteEndDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgFigures As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents grdPayments As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdvPayments As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlItem15 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents colType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAmount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents RepositoryItemLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents txtPlanName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtOrder As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciOrder As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lgPayments As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents txtSignedOn As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents txtTotalAmount As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtInstallmentCount As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtSalePrice As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem16 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtClient As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LayoutControlItem17 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtSale As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LayoutControlItem18 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents dtePaidUpTo As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LayoutControlItem19 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CallplanProductEdit1 As Belnorex.xUi.CallplanProductEdit
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtBaseRepGp As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleSeparator1 As DevExpress.XtraLayout.SimpleSeparator
    Friend WithEvents SimpleSeparator3 As DevExpress.XtraLayout.SimpleSeparator
    Friend WithEvents SimpleSeparator2 As DevExpress.XtraLayout.SimpleSeparator
End Class
End Namespace
