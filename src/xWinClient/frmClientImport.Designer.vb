Namespace xWinClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmClientImport
    Inherits Belnorex.xUi.BaseForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClientImport))
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.ButtonEdit1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.chkColumnHeaders = New DevExpress.XtraEditors.CheckEdit()
        Me.grdMapping = New DevExpress.XtraGrid.GridControl()
        Me.grdvMapping = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colField = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.luValueType = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colValue = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.luExcelColumns = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.lstFields = New DevExpress.XtraEditors.ListBoxControl()
        Me.SpinEdit1 = New DevExpress.XtraEditors.SpinEdit()
        Me.luSheets = New DevExpress.XtraEditors.LookUpEdit()
        Me.WizardControl1 = New DevExpress.XtraWizard.WizardControl()
        Me.pgeFile = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.pgeOption = New DevExpress.XtraWizard.WizardPage()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.SpinEdit2 = New DevExpress.XtraEditors.SpinEdit()
        Me.grdExample = New DevExpress.XtraGrid.GridControl()
        Me.grdvExample = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.btnRefreshExample = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.pgeResult = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.lblResultTotal = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.lblResultFailed = New DevExpress.XtraEditors.LabelControl()
        Me.lblResultSuccess = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.btnSaveLog = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.pgeMapping = New DevExpress.XtraWizard.WizardPage()
        Me.btnReset = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.pgeImport = New DevExpress.XtraWizard.WizardPage()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.lblFailed = New DevExpress.XtraEditors.LabelControl()
        Me.lblTotal = New DevExpress.XtraEditors.LabelControl()
        Me.lblSuccess = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.prgImport = New DevExpress.XtraEditors.ProgressBarControl()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkColumnHeaders.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdMapping, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvMapping, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luValueType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luExcelColumns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luSheets.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WizardControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardControl1.SuspendLayout()
        Me.pgeFile.SuspendLayout()
        Me.pgeOption.SuspendLayout()
        CType(Me.SpinEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdExample, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvExample, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeResult.SuspendLayout()
        Me.pgeMapping.SuspendLayout()
        Me.pgeImport.SuspendLayout()
        CType(Me.prgImport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem1, Me.BarButtonItem2})
        Me.BarManager1.MaxItemId = 2
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(825, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 545)
        Me.barDockControlBottom.Size = New System.Drawing.Size(825, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 545)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(825, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 545)
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Add Column"
        Me.BarButtonItem1.Id = 0
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Remove Column"
        Me.BarButtonItem2.Id = 1
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'ButtonEdit1
        '
        Me.ButtonEdit1.Location = New System.Drawing.Point(47, 23)
        Me.ButtonEdit1.Name = "ButtonEdit1"
        Me.ButtonEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ButtonEdit1.Size = New System.Drawing.Size(267, 20)
        Me.ButtonEdit1.TabIndex = 0
        '
        'chkColumnHeaders
        '
        Me.chkColumnHeaders.Location = New System.Drawing.Point(156, 73)
        Me.chkColumnHeaders.MenuManager = Me.BarManager1
        Me.chkColumnHeaders.Name = "chkColumnHeaders"
        Me.chkColumnHeaders.Properties.Caption = "First Row contains headers"
        Me.chkColumnHeaders.Size = New System.Drawing.Size(186, 19)
        Me.chkColumnHeaders.TabIndex = 12
        '
        'grdMapping
        '
        Me.grdMapping.AllowDrop = True
        Me.grdMapping.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdMapping.Location = New System.Drawing.Point(13, 34)
        Me.grdMapping.MainView = Me.grdvMapping
        Me.grdMapping.MenuManager = Me.BarManager1
        Me.grdMapping.Name = "grdMapping"
        Me.grdMapping.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox1, Me.luExcelColumns, Me.luValueType})
        Me.grdMapping.Size = New System.Drawing.Size(524, 334)
        Me.grdMapping.TabIndex = 11
        Me.grdMapping.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvMapping})
        '
        'grdvMapping
        '
        Me.grdvMapping.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colField, Me.colType, Me.colValue})
        Me.grdvMapping.GridControl = Me.grdMapping
        Me.grdvMapping.Name = "grdvMapping"
        Me.grdvMapping.OptionsDetail.EnableMasterViewMode = False
        Me.grdvMapping.OptionsView.ShowGroupPanel = False
        '
        'colField
        '
        Me.colField.Caption = "Field"
        Me.colField.FieldName = "Field"
        Me.colField.Name = "colField"
        Me.colField.Visible = True
        Me.colField.VisibleIndex = 0
        Me.colField.Width = 116
        '
        'colType
        '
        Me.colType.Caption = "Import From"
        Me.colType.ColumnEdit = Me.luValueType
        Me.colType.FieldName = "ValueType"
        Me.colType.Name = "colType"
        Me.colType.Visible = True
        Me.colType.VisibleIndex = 1
        Me.colType.Width = 111
        '
        'luValueType
        '
        Me.luValueType.AutoHeight = False
        Me.luValueType.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luValueType.DisplayMember = "Title"
        Me.luValueType.Name = "luValueType"
        Me.luValueType.NullText = ""
        Me.luValueType.ValueMember = "Value"
        '
        'colValue
        '
        Me.colValue.Caption = "Value"
        Me.colValue.FieldName = "colValue"
        Me.colValue.Name = "colValue"
        Me.colValue.UnboundType = DevExpress.Data.UnboundColumnType.Object
        Me.colValue.Visible = True
        Me.colValue.VisibleIndex = 2
        Me.colValue.Width = 122
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Items.AddRange(New Object() {"From Excel", "Entered Value"})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        Me.RepositoryItemComboBox1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'luExcelColumns
        '
        Me.luExcelColumns.AutoHeight = False
        Me.luExcelColumns.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luExcelColumns.DisplayMember = "Column"
        Me.luExcelColumns.Name = "luExcelColumns"
        Me.luExcelColumns.ValueMember = "This"
        '
        'lstFields
        '
        Me.lstFields.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstFields.Location = New System.Drawing.Point(563, 34)
        Me.lstFields.Name = "lstFields"
        Me.lstFields.Size = New System.Drawing.Size(191, 334)
        Me.lstFields.TabIndex = 2
        '
        'SpinEdit1
        '
        Me.SpinEdit1.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit1.Location = New System.Drawing.Point(158, 47)
        Me.SpinEdit1.MenuManager = Me.BarManager1
        Me.SpinEdit1.Name = "SpinEdit1"
        Me.SpinEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit1.Properties.MaxValue = New Decimal(New Integer() {65000, 0, 0, 0})
        Me.SpinEdit1.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit1.Size = New System.Drawing.Size(50, 20)
        Me.SpinEdit1.TabIndex = 6
        '
        'luSheets
        '
        Me.luSheets.Location = New System.Drawing.Point(158, 21)
        Me.luSheets.Name = "luSheets"
        Me.luSheets.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luSheets.Properties.NullText = ""
        Me.luSheets.Properties.NullValuePrompt = "<select sheet to import>"
        Me.luSheets.Size = New System.Drawing.Size(403, 20)
        Me.luSheets.TabIndex = 4
        '
        'WizardControl1
        '
        Me.WizardControl1.Controls.Add(Me.pgeFile)
        Me.WizardControl1.Controls.Add(Me.pgeOption)
        Me.WizardControl1.Controls.Add(Me.pgeResult)
        Me.WizardControl1.Controls.Add(Me.pgeMapping)
        Me.WizardControl1.Controls.Add(Me.pgeImport)
        Me.WizardControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WizardControl1.Location = New System.Drawing.Point(0, 0)
        Me.WizardControl1.Name = "WizardControl1"
        Me.WizardControl1.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.pgeFile, Me.pgeOption, Me.pgeMapping, Me.pgeImport, Me.pgeResult})
        Me.WizardControl1.Size = New System.Drawing.Size(825, 545)
        Me.WizardControl1.Text = "Client Import Utility"
        Me.WizardControl1.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'pgeFile
        '
        Me.pgeFile.AllowNext = False
        Me.pgeFile.Controls.Add(Me.LabelControl1)
        Me.pgeFile.Controls.Add(Me.ButtonEdit1)
        Me.pgeFile.Name = "pgeFile"
        Me.pgeFile.Size = New System.Drawing.Size(765, 383)
        Me.pgeFile.Text = "Select File to import"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(21, 26)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(20, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "File:"
        '
        'pgeOption
        '
        Me.pgeOption.AllowNext = False
        Me.pgeOption.Controls.Add(Me.LabelControl6)
        Me.pgeOption.Controls.Add(Me.SpinEdit2)
        Me.pgeOption.Controls.Add(Me.grdExample)
        Me.pgeOption.Controls.Add(Me.btnRefreshExample)
        Me.pgeOption.Controls.Add(Me.LabelControl3)
        Me.pgeOption.Controls.Add(Me.LabelControl2)
        Me.pgeOption.Controls.Add(Me.luSheets)
        Me.pgeOption.Controls.Add(Me.SpinEdit1)
        Me.pgeOption.Controls.Add(Me.chkColumnHeaders)
        Me.pgeOption.Name = "pgeOption"
        Me.pgeOption.Size = New System.Drawing.Size(765, 383)
        Me.pgeOption.Text = "Options for importing from excel"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(310, 104)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(102, 13)
        Me.LabelControl6.TabIndex = 16
        Me.LabelControl6.Text = "example rows to load"
        '
        'SpinEdit2
        '
        Me.SpinEdit2.EditValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.SpinEdit2.Location = New System.Drawing.Point(254, 101)
        Me.SpinEdit2.MenuManager = Me.BarManager1
        Me.SpinEdit2.Name = "SpinEdit2"
        Me.SpinEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit2.Properties.MaxValue = New Decimal(New Integer() {500, 0, 0, 0})
        Me.SpinEdit2.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit2.Size = New System.Drawing.Size(50, 20)
        Me.SpinEdit2.TabIndex = 15
        '
        'grdExample
        '
        Me.grdExample.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdExample.Location = New System.Drawing.Point(16, 137)
        Me.grdExample.MainView = Me.grdvExample
        Me.grdExample.MenuManager = Me.BarManager1
        Me.grdExample.Name = "grdExample"
        Me.grdExample.Size = New System.Drawing.Size(727, 229)
        Me.grdExample.TabIndex = 14
        Me.grdExample.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvExample})
        '
        'grdvExample
        '
        Me.grdvExample.Appearance.FocusedCell.BackColor = System.Drawing.Color.Transparent
        Me.grdvExample.Appearance.FocusedCell.Options.UseBackColor = True
        Me.grdvExample.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.grdvExample.GridControl = Me.grdExample
        Me.grdvExample.Name = "grdvExample"
        Me.grdvExample.OptionsBehavior.Editable = False
        Me.grdvExample.OptionsView.ColumnAutoWidth = False
        Me.grdvExample.OptionsView.ShowGroupPanel = False
        '
        'btnRefreshExample
        '
        Me.btnRefreshExample.Location = New System.Drawing.Point(158, 98)
        Me.btnRefreshExample.Name = "btnRefreshExample"
        Me.btnRefreshExample.Size = New System.Drawing.Size(81, 23)
        Me.btnRefreshExample.TabIndex = 13
        Me.btnRefreshExample.Text = "Load Example"
        '
        'LabelControl3
        '
        Me.LabelControl3.AllowHtmlString = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.Location = New System.Drawing.Point(32, 50)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(119, 14)
        Me.LabelControl3.TabIndex = 7
        Me.LabelControl3.Text = "Specify row data begins:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(39, 24)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(112, 13)
        Me.LabelControl2.TabIndex = 5
        Me.LabelControl2.Text = "Select Sheet to Import:"
        '
        'pgeResult
        '
        Me.pgeResult.AllowCancel = False
        Me.pgeResult.Controls.Add(Me.LabelControl14)
        Me.pgeResult.Controls.Add(Me.lblResultTotal)
        Me.pgeResult.Controls.Add(Me.LabelControl11)
        Me.pgeResult.Controls.Add(Me.LabelControl12)
        Me.pgeResult.Controls.Add(Me.lblResultFailed)
        Me.pgeResult.Controls.Add(Me.lblResultSuccess)
        Me.pgeResult.Controls.Add(Me.LabelControl10)
        Me.pgeResult.Controls.Add(Me.btnSaveLog)
        Me.pgeResult.Controls.Add(Me.LabelControl13)
        Me.pgeResult.FinishText = "Client Import has completed"
        Me.pgeResult.Name = "pgeResult"
        Me.pgeResult.ProceedText = "click Finish to close this window"
        Me.pgeResult.Size = New System.Drawing.Size(765, 383)
        Me.pgeResult.Text = "Results"
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl14.Location = New System.Drawing.Point(141, 8)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(126, 13)
        Me.LabelControl14.TabIndex = 13
        Me.LabelControl14.Text = ": Processed"
        '
        'lblResultTotal
        '
        Me.lblResultTotal.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblResultTotal.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblResultTotal.Location = New System.Drawing.Point(99, 8)
        Me.lblResultTotal.Name = "lblResultTotal"
        Me.lblResultTotal.Size = New System.Drawing.Size(36, 13)
        Me.lblResultTotal.TabIndex = 12
        Me.lblResultTotal.Text = "0"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl11.Location = New System.Drawing.Point(141, 51)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(111, 13)
        Me.LabelControl11.TabIndex = 11
        Me.LabelControl11.Text = ": Failed to import"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl12.Location = New System.Drawing.Point(141, 32)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(126, 13)
        Me.LabelControl12.TabIndex = 10
        Me.LabelControl12.Text = ": Successfully Imported"
        '
        'lblResultFailed
        '
        Me.lblResultFailed.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblResultFailed.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblResultFailed.Location = New System.Drawing.Point(99, 51)
        Me.lblResultFailed.Name = "lblResultFailed"
        Me.lblResultFailed.Size = New System.Drawing.Size(36, 13)
        Me.lblResultFailed.TabIndex = 9
        Me.lblResultFailed.Text = "0"
        '
        'lblResultSuccess
        '
        Me.lblResultSuccess.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblResultSuccess.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblResultSuccess.Location = New System.Drawing.Point(99, 32)
        Me.lblResultSuccess.Name = "lblResultSuccess"
        Me.lblResultSuccess.Size = New System.Drawing.Size(36, 13)
        Me.lblResultSuccess.TabIndex = 7
        Me.lblResultSuccess.Text = "0"
        '
        'LabelControl10
        '
        Me.LabelControl10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl10.Location = New System.Drawing.Point(4, 81)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(759, 26)
        Me.LabelControl10.TabIndex = 1
        Me.LabelControl10.Text = "Import complete, the import processed was logged, you can choose to save this log" &
    " to allow further viewing to help identify possible invalid rows/failed imported" &
    " rows."
        '
        'btnSaveLog
        '
        Me.btnSaveLog.Location = New System.Drawing.Point(3, 8)
        Me.btnSaveLog.Name = "btnSaveLog"
        Me.btnSaveLog.Size = New System.Drawing.Size(75, 23)
        Me.btnSaveLog.TabIndex = 0
        Me.btnSaveLog.Text = "Save Log"
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl13.LineLocation = DevExpress.XtraEditors.LineLocation.Bottom
        Me.LabelControl13.LineVisible = True
        Me.LabelControl13.Location = New System.Drawing.Point(96, 23)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(168, 10)
        Me.LabelControl13.TabIndex = 14
        '
        'pgeMapping
        '
        Me.pgeMapping.Controls.Add(Me.btnReset)
        Me.pgeMapping.Controls.Add(Me.LabelControl5)
        Me.pgeMapping.Controls.Add(Me.LabelControl4)
        Me.pgeMapping.Controls.Add(Me.lstFields)
        Me.pgeMapping.Controls.Add(Me.grdMapping)
        Me.pgeMapping.Name = "pgeMapping"
        Me.pgeMapping.Size = New System.Drawing.Size(765, 383)
        Me.pgeMapping.Text = "Column mapping"
        '
        'btnReset
        '
        Me.btnReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReset.Location = New System.Drawing.Point(462, 6)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(75, 23)
        Me.btnReset.TabIndex = 14
        Me.btnReset.Text = "Reset"
        '
        'LabelControl5
        '
        Me.LabelControl5.AllowHtmlString = True
        Me.LabelControl5.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.LabelControl5.Location = New System.Drawing.Point(13, 6)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(168, 28)
        Me.LabelControl5.TabIndex = 13
        Me.LabelControl5.Text = "<b>Mapped fields</b><br>Right Click on mapping to remove it"
        '
        'LabelControl4
        '
        Me.LabelControl4.AllowHtmlString = True
        Me.LabelControl4.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.LabelControl4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl4.Location = New System.Drawing.Point(563, 6)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(175, 28)
        Me.LabelControl4.TabIndex = 12
        Me.LabelControl4.Text = "<b>Available client fields to import</b><br>Drag fields to the left list"
        '
        'pgeImport
        '
        Me.pgeImport.AllowBack = False
        Me.pgeImport.AllowNext = False
        Me.pgeImport.Controls.Add(Me.LabelControl8)
        Me.pgeImport.Controls.Add(Me.LabelControl9)
        Me.pgeImport.Controls.Add(Me.lblFailed)
        Me.pgeImport.Controls.Add(Me.lblTotal)
        Me.pgeImport.Controls.Add(Me.lblSuccess)
        Me.pgeImport.Controls.Add(Me.LabelControl7)
        Me.pgeImport.Controls.Add(Me.prgImport)
        Me.pgeImport.Name = "pgeImport"
        Me.pgeImport.Size = New System.Drawing.Size(765, 383)
        Me.pgeImport.Text = "Importing"
        '
        'LabelControl8
        '
        Me.LabelControl8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl8.Location = New System.Drawing.Point(391, 90)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(78, 13)
        Me.LabelControl8.TabIndex = 6
        Me.LabelControl8.Text = "Failed to import:"
        '
        'LabelControl9
        '
        Me.LabelControl9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl9.Location = New System.Drawing.Point(267, 71)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(109, 13)
        Me.LabelControl9.TabIndex = 5
        Me.LabelControl9.Text = "Successfully Imported:"
        '
        'lblFailed
        '
        Me.lblFailed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFailed.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblFailed.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblFailed.Location = New System.Drawing.Point(709, 90)
        Me.lblFailed.Name = "lblFailed"
        Me.lblFailed.Size = New System.Drawing.Size(36, 13)
        Me.lblFailed.TabIndex = 4
        Me.lblFailed.Text = "0"
        '
        'lblTotal
        '
        Me.lblTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotal.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTotal.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblTotal.Location = New System.Drawing.Point(550, 48)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(195, 20)
        Me.lblTotal.TabIndex = 3
        Me.lblTotal.Text = "preparing"
        '
        'lblSuccess
        '
        Me.lblSuccess.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSuccess.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblSuccess.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblSuccess.Location = New System.Drawing.Point(709, 71)
        Me.lblSuccess.Name = "lblSuccess"
        Me.lblSuccess.Size = New System.Drawing.Size(36, 13)
        Me.lblSuccess.TabIndex = 2
        Me.lblSuccess.Text = "0"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(19, 52)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(88, 13)
        Me.LabelControl7.TabIndex = 1
        Me.LabelControl7.Text = "Importing Records"
        '
        'prgImport
        '
        Me.prgImport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prgImport.Location = New System.Drawing.Point(19, 22)
        Me.prgImport.MenuManager = Me.BarManager1
        Me.prgImport.Name = "prgImport"
        Me.prgImport.Properties.DisplayFormat.FormatString = "preparing \.\.\."
        Me.prgImport.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.prgImport.Properties.PercentView = False
        Me.prgImport.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.prgImport.Properties.ShowTitle = True
        Me.prgImport.Size = New System.Drawing.Size(726, 24)
        Me.prgImport.TabIndex = 0
        '
        'frmClientImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(825, 545)
        Me.Controls.Add(Me.WizardControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IconSvg = Global.Belnorex.Resources.Images.EntitySvg
        Me.Name = "frmClientImport"
        Me.Text = "Client Importer"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkColumnHeaders.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdMapping, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvMapping, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luValueType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luExcelColumns, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luSheets.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WizardControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardControl1.ResumeLayout(False)
        Me.pgeFile.ResumeLayout(False)
        Me.pgeFile.PerformLayout()
        Me.pgeOption.ResumeLayout(False)
        Me.pgeOption.PerformLayout()
        CType(Me.SpinEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdExample, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvExample, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgeResult.ResumeLayout(False)
        Me.pgeMapping.ResumeLayout(False)
        Me.pgeMapping.PerformLayout()
        Me.pgeImport.ResumeLayout(False)
        Me.pgeImport.PerformLayout()
        CType(Me.prgImport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents luSheets As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents ButtonEdit1 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents SpinEdit1 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents lstFields As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents grdMapping As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdvMapping As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colField As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents colValue As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents luExcelColumns As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents luValueType As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents chkColumnHeaders As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents WizardControl1 As DevExpress.XtraWizard.WizardControl
    Friend WithEvents pgeFile As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pgeOption As DevExpress.XtraWizard.WizardPage
    Friend WithEvents grdExample As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdvExample As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnRefreshExample As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pgeResult As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents pgeMapping As DevExpress.XtraWizard.WizardPage
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pgeImport As DevExpress.XtraWizard.WizardPage
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SpinEdit2 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents prgImport As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFailed As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTotal As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSuccess As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSaveLog As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblResultTotal As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblResultFailed As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblResultSuccess As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnReset As DevExpress.XtraEditors.SimpleButton
End Class
End Namespace
