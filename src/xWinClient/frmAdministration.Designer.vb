Namespace xWinClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdministration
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
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdministration))
		Me.grdAdministration = New DevExpress.XtraGrid.GridControl
		Me.grdvAdministration = New DevExpress.XtraGrid.Views.Grid.GridView
		Me.liClassNames = New DevExpress.XtraEditors.ListBoxControl
		Me.SplitterControl1 = New DevExpress.XtraEditors.SplitterControl
		Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
		Me.Bar1 = New DevExpress.XtraBars.Bar
		Me.btnPrev = New DevExpress.XtraBars.BarButtonItem
		Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem
		Me.mnuCurrentPage = New DevExpress.XtraBars.BarStaticItem
		Me.BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem
		Me.mnuTotalPage = New DevExpress.XtraBars.BarStaticItem
		Me.btnNext = New DevExpress.XtraBars.BarButtonItem
		Me.BarStaticItem5 = New DevExpress.XtraBars.BarStaticItem
		Me.mnuPageSize = New DevExpress.XtraBars.BarStaticItem
		Me.BarStaticItem7 = New DevExpress.XtraBars.BarStaticItem
		Me.StandaloneBarDockControl1 = New DevExpress.XtraBars.StandaloneBarDockControl
		Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
		Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
		Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
		Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
		CType(Me.grdAdministration, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.grdvAdministration, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.liClassNames, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'grdAdministration
		'
		Me.grdAdministration.Dock = System.Windows.Forms.DockStyle.Fill
		Me.grdAdministration.Location = New System.Drawing.Point(212, 23)
		Me.grdAdministration.MainView = Me.grdvAdministration
		Me.grdAdministration.Name = "grdAdministration"
		Me.grdAdministration.Size = New System.Drawing.Size(812, 688)
		Me.grdAdministration.TabIndex = 0
		Me.grdAdministration.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvAdministration})
		Me.grdAdministration.Visible = False
		'
		'grdvAdministration
		'
		Me.grdvAdministration.GridControl = Me.grdAdministration
		Me.grdvAdministration.Name = "grdvAdministration"
		Me.grdvAdministration.OptionsDetail.EnableMasterViewMode = False
		Me.grdvAdministration.OptionsView.ColumnAutoWidth = False
		Me.grdvAdministration.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
		Me.grdvAdministration.OptionsView.ShowAutoFilterRow = True
		Me.grdvAdministration.OptionsView.ShowGroupPanel = False
		Me.grdvAdministration.OptionsView.ShowViewCaption = True
		Me.grdvAdministration.ViewCaption = "Database Viewer"
		'
		'liClassNames
		'
		Me.liClassNames.Dock = System.Windows.Forms.DockStyle.Left
		Me.liClassNames.IncrementalSearch = True
		Me.liClassNames.Location = New System.Drawing.Point(0, 0)
		Me.liClassNames.Name = "liClassNames"
		Me.liClassNames.Size = New System.Drawing.Size(206, 711)
		Me.liClassNames.TabIndex = 2
		'
		'SplitterControl1
		'
		Me.SplitterControl1.Location = New System.Drawing.Point(206, 0)
		Me.SplitterControl1.Name = "SplitterControl1"
		Me.SplitterControl1.Size = New System.Drawing.Size(6, 711)
		Me.SplitterControl1.TabIndex = 3
		Me.SplitterControl1.TabStop = False
		'
		'BarManager1
		'
		Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
		Me.BarManager1.DockControls.Add(Me.barDockControlTop)
		Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
		Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
		Me.BarManager1.DockControls.Add(Me.barDockControlRight)
		Me.BarManager1.DockControls.Add(Me.StandaloneBarDockControl1)
		Me.BarManager1.Form = Me
		Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnPrev, Me.btnNext, Me.BarStaticItem1, Me.mnuCurrentPage, Me.BarStaticItem3, Me.mnuTotalPage, Me.BarStaticItem5, Me.mnuPageSize, Me.BarStaticItem7})
		Me.BarManager1.MaxItemId = 9
		'
		'Bar1
		'
		Me.Bar1.BarName = "PageSelector"
		Me.Bar1.DockCol = 0
		Me.Bar1.DockRow = 0
		Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
		Me.Bar1.FloatLocation = New System.Drawing.Point(622, 220)
		Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrev), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuCurrentPage), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTotalPage), New DevExpress.XtraBars.LinkPersistInfo(Me.btnNext, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem5), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuPageSize), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem7)})
		Me.Bar1.OptionsBar.AllowQuickCustomization = False
		Me.Bar1.OptionsBar.DisableClose = True
		Me.Bar1.OptionsBar.DisableCustomization = True
		Me.Bar1.OptionsBar.DrawDragBorder = False
		Me.Bar1.OptionsBar.UseWholeRow = True
		Me.Bar1.StandaloneBarDockControl = Me.StandaloneBarDockControl1
		Me.Bar1.Text = "PageSelector"
		Me.Bar1.Visible = False
		'
		'btnPrev
		'
		Me.btnPrev.Caption = "< Prev"
		Me.btnPrev.Enabled = False
		Me.btnPrev.Id = 0
		Me.btnPrev.Name = "btnPrev"
		'
		'BarStaticItem1
		'
		Me.BarStaticItem1.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
		Me.BarStaticItem1.Caption = "Page"
		Me.BarStaticItem1.Id = 2
		Me.BarStaticItem1.Name = "BarStaticItem1"
		Me.BarStaticItem1.TextAlignment = System.Drawing.StringAlignment.Near
		'
		'mnuCurrentPage
		'
		Me.mnuCurrentPage.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
		Me.mnuCurrentPage.Caption = "1"
		Me.mnuCurrentPage.Id = 3
		Me.mnuCurrentPage.Name = "mnuCurrentPage"
		Me.mnuCurrentPage.TextAlignment = System.Drawing.StringAlignment.Near
		'
		'BarStaticItem3
		'
		Me.BarStaticItem3.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
		Me.BarStaticItem3.Caption = "of"
		Me.BarStaticItem3.Id = 4
		Me.BarStaticItem3.Name = "BarStaticItem3"
		Me.BarStaticItem3.TextAlignment = System.Drawing.StringAlignment.Near
		'
		'mnuTotalPage
		'
		Me.mnuTotalPage.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
		Me.mnuTotalPage.Caption = "1"
		Me.mnuTotalPage.Id = 5
		Me.mnuTotalPage.Name = "mnuTotalPage"
		Me.mnuTotalPage.TextAlignment = System.Drawing.StringAlignment.Near
		'
		'btnNext
		'
		Me.btnNext.Caption = "Next >"
		Me.btnNext.Enabled = False
		Me.btnNext.Id = 1
		Me.btnNext.Name = "btnNext"
		'
		'BarStaticItem5
		'
		Me.BarStaticItem5.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
		Me.BarStaticItem5.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
		Me.BarStaticItem5.Caption = "Showing"
		Me.BarStaticItem5.Id = 6
		Me.BarStaticItem5.Name = "BarStaticItem5"
		Me.BarStaticItem5.TextAlignment = System.Drawing.StringAlignment.Near
		'
		'mnuPageSize
		'
		Me.mnuPageSize.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
		Me.mnuPageSize.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
		Me.mnuPageSize.Caption = "20"
		Me.mnuPageSize.Id = 7
		Me.mnuPageSize.Name = "mnuPageSize"
		Me.mnuPageSize.TextAlignment = System.Drawing.StringAlignment.Near
		'
		'BarStaticItem7
		'
		Me.BarStaticItem7.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
		Me.BarStaticItem7.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
		Me.BarStaticItem7.Caption = "records at a time"
		Me.BarStaticItem7.Id = 8
		Me.BarStaticItem7.Name = "BarStaticItem7"
		Me.BarStaticItem7.TextAlignment = System.Drawing.StringAlignment.Near
		'
		'StandaloneBarDockControl1
		'
		Me.StandaloneBarDockControl1.CausesValidation = False
		Me.StandaloneBarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
		Me.StandaloneBarDockControl1.Location = New System.Drawing.Point(212, 0)
		Me.StandaloneBarDockControl1.Name = "StandaloneBarDockControl1"
		Me.StandaloneBarDockControl1.Size = New System.Drawing.Size(812, 23)
		Me.StandaloneBarDockControl1.Text = "StandaloneBarDockControl1"
		'
		'barDockControlTop
		'
		Me.barDockControlTop.CausesValidation = False
		Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
		Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
		Me.barDockControlTop.Size = New System.Drawing.Size(1024, 0)
		'
		'barDockControlBottom
		'
		Me.barDockControlBottom.CausesValidation = False
		Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.barDockControlBottom.Location = New System.Drawing.Point(0, 711)
		Me.barDockControlBottom.Size = New System.Drawing.Size(1024, 0)
		'
		'barDockControlLeft
		'
		Me.barDockControlLeft.CausesValidation = False
		Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
		Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
		Me.barDockControlLeft.Size = New System.Drawing.Size(0, 711)
		'
		'barDockControlRight
		'
		Me.barDockControlRight.CausesValidation = False
		Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
		Me.barDockControlRight.Location = New System.Drawing.Point(1024, 0)
		Me.barDockControlRight.Size = New System.Drawing.Size(0, 711)
		'
		'frmAdministration
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(1024, 711)
		Me.Controls.Add(Me.grdAdministration)
		Me.Controls.Add(Me.StandaloneBarDockControl1)
		Me.Controls.Add(Me.SplitterControl1)
		Me.Controls.Add(Me.liClassNames)
		Me.Controls.Add(Me.barDockControlLeft)
		Me.Controls.Add(Me.barDockControlRight)
		Me.Controls.Add(Me.barDockControlBottom)
		Me.Controls.Add(Me.barDockControlTop)
		Me.Icon = Belnorex.Resources.Images.Gear
		Me.IconPNG = Belnorex.Resources.Images.Gear16
		Me.Name = "frmAdministration"
		Me.Text = "Administration"
		CType(Me.grdAdministration, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.grdvAdministration, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.liClassNames, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents grdAdministration As DevExpress.XtraGrid.GridControl
	Friend WithEvents grdvAdministration As DevExpress.XtraGrid.Views.Grid.GridView
	Friend WithEvents liClassNames As DevExpress.XtraEditors.ListBoxControl
	Friend WithEvents SplitterControl1 As DevExpress.XtraEditors.SplitterControl
	Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
	Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
	Friend WithEvents btnPrev As DevExpress.XtraBars.BarButtonItem
	Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
	Friend WithEvents mnuCurrentPage As DevExpress.XtraBars.BarStaticItem
	Friend WithEvents BarStaticItem3 As DevExpress.XtraBars.BarStaticItem
	Friend WithEvents mnuTotalPage As DevExpress.XtraBars.BarStaticItem
	Friend WithEvents btnNext As DevExpress.XtraBars.BarButtonItem
	Friend WithEvents BarStaticItem5 As DevExpress.XtraBars.BarStaticItem
	Friend WithEvents mnuPageSize As DevExpress.XtraBars.BarStaticItem
	Friend WithEvents BarStaticItem7 As DevExpress.XtraBars.BarStaticItem
	Friend WithEvents StandaloneBarDockControl1 As DevExpress.XtraBars.StandaloneBarDockControl
	Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
	Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
	Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
	Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
End Class
End Namespace
