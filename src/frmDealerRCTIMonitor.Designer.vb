<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDealerRCTIMonitor
    Inherits xUi.BaseMonitor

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDealerRCTIMonitor))
        Dim ButtonsPanelControl_GroupBoxButton1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonsPanelControl_GroupBoxButton2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.rluPaymentType = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.gcRCTI = New DevExpress.XtraGrid.GridControl()
        Me.gvRCTI = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.DockManager1 = New DevExpress.XtraBars.Docking.DockManager(Me.components)
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.pnlahFilter = New Belnorex.BelnorexDockPanelAutoHide(Me.components)
        Me.pnlFilter = New DevExpress.XtraBars.Docking.DockPanel()
        Me.DockPanel1_Container = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.SplitterControl1 = New DevExpress.XtraEditors.SplitterControl()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.DropDownButton1 = New DevExpress.XtraEditors.DropDownButton()
        Me.filterDetail = New Belnorex.BelnorexFilterControl()
        Me.filterDate = New Belnorex.BelnorexFilterDate()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lgFilterGeneral = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lgFilterDetail = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.rluPaymentType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcRCTI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvRCTI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFilter.SuspendLayout()
        Me.DockPanel1_Container.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lgFilterGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lgFilterDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rluPaymentType
        '
        Me.rluPaymentType.AutoHeight = False
        Me.rluPaymentType.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rluPaymentType.Name = "rluPaymentType"
        Me.rluPaymentType.NullText = ""
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemDateEdit1.Mask.EditMask = "dd/MM/yy"
        Me.RepositoryItemDateEdit1.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTimeAdvancingCaret
        Me.RepositoryItemDateEdit1.Mask.UseMaskAsDisplayFormat = True
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        '
        'gcRCTI
        '
        Me.gcRCTI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcRCTI.Location = New System.Drawing.Point(253, 31)
        Me.gcRCTI.MainView = Me.gvRCTI
        Me.gcRCTI.MenuManager = Me.BarManagerBase
        Me.gcRCTI.Name = "gcRCTI"
        Me.gcRCTI.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemDateEdit1, Me.rluPaymentType})
        Me.gcRCTI.Size = New System.Drawing.Size(926, 543)
        Me.gcRCTI.TabIndex = 0
        Me.gcRCTI.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvRCTI})
        '
        'gvRCTI
        '
        Me.gvRCTI.GridControl = Me.gcRCTI
        Me.gvRCTI.Name = "gvRCTI"
        Me.gvRCTI.OptionsBehavior.AllowPixelScrolling = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvRCTI.OptionsDetail.EnableMasterViewMode = False
        Me.gvRCTI.OptionsLayout.Columns.StoreAllOptions = True
        Me.gvRCTI.OptionsLayout.LayoutVersion = "5"
        Me.gvRCTI.OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvRCTI.OptionsMenu.ShowConditionalFormattingItem = True
        Me.gvRCTI.OptionsMenu.ShowFooterItem = True
        Me.gvRCTI.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.gvRCTI.OptionsView.ColumnAutoWidth = False
        Me.gvRCTI.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
        Me.gvRCTI.OptionsView.ShowAutoFilterRow = True
        Me.gvRCTI.OptionsView.ShowGroupPanel = False
        '
        'DockManager1
        '
        Me.DockManager1.AutoHideSpeed = 300
        Me.DockManager1.DockingOptions.HideImmediatelyOnAutoHide = True
        Me.DockManager1.DockingOptions.ShowCaptionImage = True
        Me.DockManager1.Form = Me
        Me.DockManager1.Images = Me.ImageCollection1
        Me.DockManager1.TopZIndexControls.AddRange(New String() {"DevExpress.XtraBars.BarDockControl", "DevExpress.XtraBars.StandaloneBarDockControl", "System.Windows.Forms.StatusBar", "DevExpress.XtraBars.Ribbon.RibbonStatusBar", "DevExpress.XtraBars.Ribbon.RibbonControl"})
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ImageCollection1.Images.SetKeyName(0, "funnel.png")
        '
        'pnlahFilter
        '
        Me.pnlahFilter.DockedEx = DevExpress.XtraBars.Docking.DockingStatus.AutoHidden
        Me.pnlahFilter.DockPanel = Me.pnlFilter
        Me.pnlahFilter.DockWhenClosed = DevExpress.XtraBars.Docking.DockingStyle.Left
        '
        'pnlFilter
        '
        Me.pnlFilter.Controls.Add(Me.DockPanel1_Container)
        Me.pnlFilter.Dock = DevExpress.XtraBars.Docking.DockingStyle.Left
        Me.pnlFilter.FloatSize = New System.Drawing.Size(332, 505)
        Me.pnlFilter.ID = New System.Guid("2074e486-6bf6-4f62-b70d-dfc17d0c80af")
        Me.pnlFilter.Location = New System.Drawing.Point(0, 31)
        Me.pnlFilter.Name = "pnlFilter"
        Me.pnlFilter.OriginalSize = New System.Drawing.Size(214, 200)
        Me.pnlFilter.SavedSizeFactor = 0R
        Me.pnlFilter.Size = New System.Drawing.Size(214, 543)
        Me.pnlFilter.Text = "Filters"
        '
        'DockPanel1_Container
        '
        Me.DockPanel1_Container.AutoScroll = True
        Me.DockPanel1_Container.Controls.Add(Me.TableLayoutPanel1)
        Me.DockPanel1_Container.Location = New System.Drawing.Point(4, 24)
        Me.DockPanel1_Container.Name = "DockPanel1_Container"
        Me.DockPanel1_Container.Size = New System.Drawing.Size(205, 515)
        Me.DockPanel1_Container.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(205, 0)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'SplitterControl1
        '
        Me.SplitterControl1.Location = New System.Drawing.Point(248, 31)
        Me.SplitterControl1.Name = "SplitterControl1"
        Me.SplitterControl1.Size = New System.Drawing.Size(5, 543)
        Me.SplitterControl1.TabIndex = 14
        Me.SplitterControl1.TabStop = False
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.LayoutControl1)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl2.Location = New System.Drawing.Point(0, 31)
        Me.PanelControl2.MinimumSize = New System.Drawing.Size(200, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(248, 543)
        Me.PanelControl2.TabIndex = 13
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.DropDownButton1)
        Me.LayoutControl1.Controls.Add(Me.filterDetail)
        Me.LayoutControl1.Controls.Add(Me.filterDate)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(2, 2)
        Me.LayoutControl1.MinimumSize = New System.Drawing.Size(150, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(244, 539)
        Me.LayoutControl1.TabIndex = 40
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'DropDownButton1
        '
        Me.DropDownButton1.DropDownArrowStyle = DevExpress.XtraEditors.DropDownArrowStyle.Show
        Me.DropDownButton1.Location = New System.Drawing.Point(2, 113)
        Me.DropDownButton1.MenuManager = Me.BarManagerBase
        Me.DropDownButton1.Name = "DropDownButton1"
        Me.DropDownButton1.Size = New System.Drawing.Size(230, 22)
        Me.DropDownButton1.StyleController = Me.LayoutControl1
        Me.DropDownButton1.TabIndex = 48
        Me.DropDownButton1.Text = "Add Quick detail filters ..."
        '
        'filterDetail
        '
        Me.filterDetail.AllowAggregateEditing = DevExpress.XtraEditors.FilterControlAllowAggregateEditing.AggregateWithCondition
        Me.filterDetail.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.filterDetail.DataType = Nothing
        Me.filterDetail.Location = New System.Drawing.Point(2, 139)
        Me.filterDetail.MinimumSize = New System.Drawing.Size(0, 200)
        Me.filterDetail.Name = "filterDetail"
        Me.filterDetail.ShowGroupCommandsIcon = True
        Me.filterDetail.Size = New System.Drawing.Size(230, 364)
        Me.filterDetail.TabIndex = 47
        Me.filterDetail.Text = "BelnorexFilterControl1"
        '
        'filterDate
        '
        Me.filterDate.DateFilter = Belnorex.BelnorexFilterDate.FilterDateTypeEnum.FinancialYear
        Me.filterDate.DateValue = ""
        Me.filterDate.IsReadOnly = False
        Me.filterDate.Location = New System.Drawing.Point(7, 31)
        Me.filterDate.Name = "filterDate"
        Me.filterDate.Size = New System.Drawing.Size(230, 73)
        Me.filterDate.TabIndex = 44
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lgFilterGeneral, Me.lgFilterDetail})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(244, 539)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'lgFilterGeneral
        '
        Me.lgFilterGeneral.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lgFilterGeneral.AppearanceGroup.Options.UseFont = True
        Me.lgFilterGeneral.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Filter On", True, ButtonsPanelControl_GroupBoxButton1, DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton, "", 1, True, Nothing, True, True, True, Nothing, -1)})
        Me.lgFilterGeneral.CustomizationFormText = "General Filters"
        Me.lgFilterGeneral.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lgFilterGeneral.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2})
        Me.lgFilterGeneral.Location = New System.Drawing.Point(0, 0)
        Me.lgFilterGeneral.Name = "lgFilterGeneral"
        Me.lgFilterGeneral.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.lgFilterGeneral.Size = New System.Drawing.Size(244, 111)
        Me.lgFilterGeneral.Text = "General Filters"
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.filterDate
        Me.LayoutControlItem2.CustomizationFormText = "LayoutControlItem2"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(234, 77)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'lgFilterDetail
        '
        Me.lgFilterDetail.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lgFilterDetail.AppearanceGroup.Options.UseFont = True
        Me.lgFilterDetail.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Filter On", True, ButtonsPanelControl_GroupBoxButton2, DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton, "", 1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lgFilterDetail.CustomizationFormText = "Advanced Filtering"
        Me.lgFilterDetail.Expanded = False
        Me.lgFilterDetail.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lgFilterDetail.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem6, Me.LayoutControlItem1})
        Me.lgFilterDetail.Location = New System.Drawing.Point(0, 111)
        Me.lgFilterDetail.Name = "lgFilterDetail"
        Me.lgFilterDetail.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.lgFilterDetail.Size = New System.Drawing.Size(244, 428)
        Me.lgFilterDetail.Text = "Details Filter"
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.filterDetail
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(234, 368)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.DropDownButton1
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(234, 26)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'frmDealerRCTIMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1179, 600)
        Me.Controls.Add(Me.gcRCTI)
        Me.Controls.Add(Me.SplitterControl1)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.pnlFilter)
        Me.GridControl = Me.gcRCTI
        Me.HeaderTitle = "Agreement Monitor"
        Me.IconPNG = Global.Belnorex.Resources.Images.AgreementMonitor16
        Me.Name = "frmDealerRCTIMonitor"
        Me.Text = "RCTI Monitor"
        Me.Controls.SetChildIndex(Me.pnlFilter, 0)
        Me.Controls.SetChildIndex(Me.PanelControl2, 0)
        Me.Controls.SetChildIndex(Me.SplitterControl1, 0)
        Me.Controls.SetChildIndex(Me.gcRCTI, 0)
        CType(Me.rluPaymentType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcRCTI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvRCTI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFilter.ResumeLayout(False)
        Me.DockPanel1_Container.ResumeLayout(False)
        Me.DockPanel1_Container.PerformLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lgFilterGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lgFilterDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gcRCTI As DevExpress.XtraGrid.GridControl
    Friend WithEvents DockManager1 As DevExpress.XtraBars.Docking.DockManager
    Friend WithEvents pnlahFilter As BelnorexDockPanelAutoHide
    Friend WithEvents rluPaymentType As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents gvRCTI As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents pnlFilter As DevExpress.XtraBars.Docking.DockPanel
    Friend WithEvents DockPanel1_Container As DevExpress.XtraBars.Docking.ControlContainer
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents SplitterControl1 As DevExpress.XtraEditors.SplitterControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents DropDownButton1 As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents filterDetail As BelnorexFilterControl
    Friend WithEvents filterDate As BelnorexFilterDate
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lgFilterGeneral As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lgFilterDetail As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
End Class
