<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdminGeneric
    Inherits Belnorex.AdminBase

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
        Me.components = New System.ComponentModel.Container()
        Me.grdAdmin = New DevExpress.XtraGrid.GridControl()
        Me.grdvAdmin = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BelnorexLoading1 = New Belnorex.BelnorexLoading()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCancel = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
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
        Me.grdAdmin.Location = New System.Drawing.Point(0, 24)
        Me.grdAdmin.MainView = Me.grdvAdmin
        Me.grdAdmin.Name = "grdAdmin"
        Me.grdAdmin.ShowOnlyPredefinedDetails = True
        Me.grdAdmin.Size = New System.Drawing.Size(359, 235)
        Me.grdAdmin.TabIndex = 0
        Me.grdAdmin.UseEmbeddedNavigator = True
        Me.grdAdmin.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvAdmin})
        '
        'grdvAdmin
        '
        Me.grdvAdmin.GridControl = Me.grdAdmin
        Me.grdvAdmin.Name = "grdvAdmin"
        Me.grdvAdmin.OptionsDetail.EnableMasterViewMode = False
        Me.grdvAdmin.OptionsView.ColumnAutoWidth = False
        Me.grdvAdmin.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
        Me.grdvAdmin.OptionsView.ShowAutoFilterRow = True
        Me.grdvAdmin.OptionsView.ShowGroupPanel = False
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
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnSave, Me.btnCancel})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 2
        '
        'Bar2
        '
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSave, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnCancel, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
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
        Me.btnSave.ImageOptions.SvgImage = Global.Belnorex.Resources.Images.SaveSvg
        Me.btnSave.Name = "btnSave"
        '
        'btnCancel
        '
        Me.btnCancel.Caption = "Cancel Changes"
        Me.btnCancel.Enabled = False
        Me.btnCancel.Id = 1
        Me.btnCancel.ImageOptions.SvgImage = Global.Belnorex.Resources.Images.CancelSvg
        Me.btnCancel.Name = "btnCancel"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(359, 24)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 259)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(359, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 24)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 235)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(359, 24)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 235)
        '
        'AdminGeneric
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.grdAdmin)
        Me.Controls.Add(Me.BelnorexLoading1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "AdminGeneric"
        Me.Size = New System.Drawing.Size(359, 259)
        CType(Me.grdAdmin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvAdmin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdAdmin As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdvAdmin As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BelnorexLoading1 As BelnorexLoading
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCancel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl

End Class
