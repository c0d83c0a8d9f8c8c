<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdminCallplanProduct
    Inherits AdminBase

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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdminCallplanProduct))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Me.grdAdmin = New DevExpress.XtraGrid.GridControl
        Me.grdvAdmin = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colPlanType = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPlanName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPlanTitle = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPlanDescription = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPlanPeriod = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colRevenue = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colRepGp = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colObsolete = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colObsoleteOn = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCreatedOn = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCreatedBy = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colImportRef = New DevExpress.XtraGrid.Columns.GridColumn
        Me.BelnorexLoading1 = New Belnorex.BelnorexLoading
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem
        Me.btnCancel = New DevExpress.XtraBars.BarButtonItem
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem
        Me.btnObsoleteVisible = New DevExpress.XtraBars.BarButtonItem
        Me.btnShowObsolete = New DevExpress.XtraBars.BarCheckItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        CType(Me.grdAdmin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvAdmin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdAdmin
        '
        Me.grdAdmin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdAdmin.EmbeddedNavigator.Buttons.Edit.Visible = False
        Me.grdAdmin.EmbeddedNavigator.Buttons.Remove.Visible = False
        Me.grdAdmin.Location = New System.Drawing.Point(0, 32)
        Me.grdAdmin.MainView = Me.grdvAdmin
        Me.grdAdmin.Name = "grdAdmin"
        Me.grdAdmin.ShowOnlyPredefinedDetails = True
        Me.grdAdmin.Size = New System.Drawing.Size(729, 341)
        Me.grdAdmin.TabIndex = 0
        Me.grdAdmin.UseEmbeddedNavigator = True
        Me.grdAdmin.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvAdmin})
        '
        'grdvAdmin
        '
        Me.grdvAdmin.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colPlanType, Me.colPlanName, Me.colPlanTitle, Me.colPlanDescription, Me.colPlanPeriod, Me.colRevenue, Me.colRepGp, Me.colObsolete, Me.colObsoleteOn, Me.colCreatedOn, Me.colCreatedBy, Me.colImportRef})
        Me.grdvAdmin.GridControl = Me.grdAdmin
        Me.grdvAdmin.Name = "grdvAdmin"
        Me.grdvAdmin.OptionsDetail.EnableMasterViewMode = False
        Me.grdvAdmin.OptionsView.ColumnAutoWidth = False
        Me.grdvAdmin.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
        Me.grdvAdmin.OptionsView.ShowAutoFilterRow = True
        Me.grdvAdmin.OptionsView.ShowGroupPanel = False
        '
        'colPlanType
        '
        Me.colPlanType.Caption = "Plan Type"
        Me.colPlanType.Name = "colPlanType"
        Me.colPlanType.Visible = True
        Me.colPlanType.VisibleIndex = 0
        '
        'colPlanName
        '
        Me.colPlanName.Caption = "Plan Name"
        Me.colPlanName.Name = "colPlanName"
        Me.colPlanName.Visible = True
        Me.colPlanName.VisibleIndex = 1
        '
        'colPlanTitle
        '
        Me.colPlanTitle.Caption = "Plan Title"
        Me.colPlanTitle.Name = "colPlanTitle"
        Me.colPlanTitle.Visible = True
        Me.colPlanTitle.VisibleIndex = 2
        '
        'colPlanDescription
        '
        Me.colPlanDescription.Caption = "Plan Description"
        Me.colPlanDescription.Name = "colPlanDescription"
        Me.colPlanDescription.Visible = True
        Me.colPlanDescription.VisibleIndex = 3
        Me.colPlanDescription.Width = 139
        '
        'colPlanPeriod
        '
        Me.colPlanPeriod.Caption = "Plan Period"
        Me.colPlanPeriod.DisplayFormat.FormatString = "n0"
        Me.colPlanPeriod.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colPlanPeriod.Name = "colPlanPeriod"
        Me.colPlanPeriod.Visible = True
        Me.colPlanPeriod.VisibleIndex = 4
        '
        'colRevenue
        '
        Me.colRevenue.Caption = "Revenue"
        Me.colRevenue.DisplayFormat.FormatString = "c2"
        Me.colRevenue.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colRevenue.Name = "colRevenue"
        Me.colRevenue.Visible = True
        Me.colRevenue.VisibleIndex = 5
        '
        'colRepGp
        '
        Me.colRepGp.Caption = "Base GP"
        Me.colRepGp.DisplayFormat.FormatString = "c2"
        Me.colRepGp.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colRepGp.Name = "colRepGp"
        Me.colRepGp.Visible = True
        Me.colRepGp.VisibleIndex = 6
        '
        'colObsolete
        '
        Me.colObsolete.Caption = "Obsolete"
        Me.colObsolete.Name = "colObsolete"
        Me.colObsolete.Visible = True
        Me.colObsolete.VisibleIndex = 7
        Me.colObsolete.Width = 52
        '
        'colObsoleteOn
        '
        Me.colObsoleteOn.Caption = "Obsolete On"
        Me.colObsoleteOn.Name = "colObsoleteOn"
        Me.colObsoleteOn.Visible = True
        Me.colObsoleteOn.VisibleIndex = 8
        '
        'colCreatedOn
        '
        Me.colCreatedOn.Caption = "Created On"
        Me.colCreatedOn.Name = "colCreatedOn"
        Me.colCreatedOn.Visible = True
        Me.colCreatedOn.VisibleIndex = 9
        '
        'colCreatedBy
        '
        Me.colCreatedBy.Caption = "Created By"
        Me.colCreatedBy.Name = "colCreatedBy"
        Me.colCreatedBy.Visible = True
        Me.colCreatedBy.VisibleIndex = 10
        '
        'colImportRef
        '
        Me.colImportRef.Caption = "Import Ref"
        Me.colImportRef.Name = "colImportRef"
        Me.colImportRef.Visible = True
        Me.colImportRef.VisibleIndex = 11
        '
        'BelnorexLoading1
        '
        Me.BelnorexLoading1.BackColor = System.Drawing.Color.White
        Me.BelnorexLoading1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BelnorexLoading1.ImageSize = 48
        Me.BelnorexLoading1.IsRunnning = False
        Me.BelnorexLoading1.Location = New System.Drawing.Point(0, 40)
        Me.BelnorexLoading1.Name = "BelnorexLoading1"
        Me.BelnorexLoading1.Size = New System.Drawing.Size(359, 219)
        Me.BelnorexLoading1.TabIndex = 1
        Me.BelnorexLoading1.Text = "   Loading..."
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnSave, Me.btnCancel, Me.btnObsoleteVisible, Me.BarButtonItem1, Me.BarSubItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.btnShowObsolete})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 10
        '
        'Bar2
        '
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSave, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnCancel, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarSubItem1, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnObsoleteVisible, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnShowObsolete, True)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DisableClose = True
        Me.Bar2.OptionsBar.DisableCustomization = True
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save Changes"
        Me.btnSave.Enabled = False
        Me.btnSave.Id = 0
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.Name = "btnSave"
        '
        'btnCancel
        '
        Me.btnCancel.Caption = "Cancel Changes"
        Me.btnCancel.Enabled = False
        Me.btnCancel.Id = 1
        Me.btnCancel.ImageOptions.Image = CType(resources.GetObject("btnCancel.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCancel.Name = "btnCancel"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "Import"
        Me.BarSubItem1.Id = 6
        Me.BarSubItem1.ImageOptions.Image = CType(resources.GetObject("BarSubItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarSubItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem2, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3, True)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Import Sheet..."
        Me.BarButtonItem2.Id = 7
        Me.BarButtonItem2.ImageOptions.Image = CType(resources.GetObject("BarButtonItem2.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem2.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem2.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem2.Name = "BarButtonItem2"
        ToolTipTitleItem1.Text = "Import Sheet"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Once filling out an import sheet template with the necessary data, click this to " & _
            "import the sheet into BMS."
        ToolTipTitleItem2.Appearance.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipTitleItem2.Appearance.Options.UseImage = True
        ToolTipTitleItem2.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipTitleItem2.LeftIndent = 6
        ToolTipTitleItem2.Text = "Note: The sheet should be in the format as exported in the command below" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Export new import template)"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipTitleItem2)
        Me.BarButtonItem2.SuperTip = SuperToolTip1
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Export new import template"
        Me.BarButtonItem3.Id = 8
        Me.BarButtonItem3.ImageOptions.Image = CType(resources.GetObject("BarButtonItem3.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem3.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem3.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'btnObsoleteVisible
        '
        Me.btnObsoleteVisible.Caption = "Obsolete All"
        Me.btnObsoleteVisible.Id = 3
        Me.btnObsoleteVisible.ImageOptions.Image = CType(resources.GetObject("btnObsoleteVisible.ImageOptions.Image"), System.Drawing.Image)
        Me.btnObsoleteVisible.ImageOptions.LargeImage = CType(resources.GetObject("btnObsoleteVisible.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnObsoleteVisible.Name = "btnObsoleteVisible"
        '
        'btnShowObsolete
        '
        Me.btnShowObsolete.Caption = "Show Obsolete"
        Me.btnShowObsolete.Id = 9
        Me.btnShowObsolete.Name = "btnShowObsolete"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(729, 32)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 373)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(729, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 32)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 341)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(729, 32)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 341)
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Create/Save Import Template"
        Me.BarButtonItem1.Id = 5
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'AdminCallplanProduct
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.BelnorexLoading1)
        Me.Controls.Add(Me.grdAdmin)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "AdminCallplanProduct"
        Me.Size = New System.Drawing.Size(729, 373)
        CType(Me.grdAdmin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvAdmin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdAdmin As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdvAdmin As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BelnorexLoading1 As Belnorex.BelnorexLoading
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCancel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents btnObsoleteVisible As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents colPlanType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPlanName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPlanTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPlanDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPlanPeriod As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRevenue As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRepGp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colObsolete As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colObsoleteOn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCreatedOn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCreatedBy As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnShowObsolete As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents colImportRef As DevExpress.XtraGrid.Columns.GridColumn
End Class
