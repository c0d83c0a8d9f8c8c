<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserMonitor
    Inherits Belnorex.xUi.BaseMonitor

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserMonitor))
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.LayoutViewCard1 = New DevExpress.XtraGrid.Views.Layout.LayoutViewCard()
        Me.rbtneOpen = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.UserGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUserName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFullname = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEmail = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDealer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDealerGroup = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colInactive = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsSalesPerson = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsTechnician = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAdmin = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPosition = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLastActivity = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UserGrid = New DevExpress.XtraGrid.GridControl()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutViewCard1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbtneOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UserGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UserGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ImageCollection1.Images.SetKeyName(0, "index.png")
        '
        'LayoutViewCard1
        '
        Me.LayoutViewCard1.CustomizationFormText = "LayoutViewCard1"
        Me.LayoutViewCard1.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.LayoutViewCard1.Name = "LayoutViewCard1"
        Me.LayoutViewCard1.OptionsItemText.TextToControlDistance = 5
        Me.LayoutViewCard1.Text = "LayoutViewCard1"
        '
        'rbtneOpen
        '
        Me.rbtneOpen.AutoHeight = False
        EditorButtonImageOptions1.EnableTransparency = False
        Me.rbtneOpen.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Open", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.rbtneOpen.Name = "rbtneOpen"
        Me.rbtneOpen.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'UserGridView
        '
        Me.UserGridView.Appearance.FocusedRow.BackColor = System.Drawing.Color.Transparent
        Me.UserGridView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.UserGridView.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.UserGridView.Appearance.Row.Options.UseForeColor = True
        Me.UserGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID, Me.colUserName, Me.colFullname, Me.colEmail, Me.colDealer, Me.colDealerGroup, Me.colInactive, Me.colIsSalesPerson, Me.colIsTechnician, Me.colAdmin, Me.colPosition, Me.colLastActivity})
        Me.UserGridView.GridControl = Me.UserGrid
        Me.UserGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "ID", Nothing, "{0} Users")})
        Me.UserGridView.Name = "UserGridView"
        Me.UserGridView.OptionsBehavior.AllowPixelScrolling = DevExpress.Utils.DefaultBoolean.[True]
        Me.UserGridView.OptionsCustomization.AllowRowSizing = True
        Me.UserGridView.OptionsLayout.Columns.StoreAllOptions = True
        Me.UserGridView.OptionsLayout.LayoutVersion = "5"
        Me.UserGridView.OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.[True]
        Me.UserGridView.OptionsMenu.ShowConditionalFormattingItem = True
        Me.UserGridView.OptionsMenu.ShowFooterItem = True
        Me.UserGridView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.UserGridView.OptionsView.ColumnAutoWidth = False
        Me.UserGridView.OptionsView.ShowAutoFilterRow = True
        Me.UserGridView.OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowForFocusedRow
        Me.UserGridView.OptionsView.ShowGroupPanel = False
        Me.UserGridView.OptionsView.ShowIndicator = False
        Me.UserGridView.OptionsView.ShowVerticalLines = DevExpress.Utils.DefaultBoolean.[False]
        '
        'colID
        '
        Me.colID.Caption = "ID"
        Me.colID.Name = "colID"
        Me.colID.OptionsColumn.AllowFocus = False
        '
        'colUserName
        '
        Me.colUserName.Caption = "Username"
        Me.colUserName.Name = "colUserName"
        Me.colUserName.OptionsColumn.AllowFocus = False
        Me.colUserName.Visible = True
        Me.colUserName.VisibleIndex = 0
        Me.colUserName.Width = 96
        '
        'colFullname
        '
        Me.colFullname.Caption = "Fullname"
        Me.colFullname.Name = "colFullname"
        Me.colFullname.OptionsColumn.AllowFocus = False
        Me.colFullname.Visible = True
        Me.colFullname.VisibleIndex = 1
        Me.colFullname.Width = 96
        '
        'colEmail
        '
        Me.colEmail.Caption = "E-Mail"
        Me.colEmail.Name = "colEmail"
        Me.colEmail.OptionsColumn.AllowFocus = False
        Me.colEmail.Visible = True
        Me.colEmail.VisibleIndex = 3
        Me.colEmail.Width = 96
        '
        'colDealer
        '
        Me.colDealer.Caption = "Dealer"
        Me.colDealer.Name = "colDealer"
        Me.colDealer.OptionsColumn.AllowFocus = False
        Me.colDealer.Visible = True
        Me.colDealer.VisibleIndex = 4
        Me.colDealer.Width = 96
        '
        'colDealerGroup
        '
        Me.colDealerGroup.Caption = "Dealer Group"
        Me.colDealerGroup.Name = "colDealerGroup"
        Me.colDealerGroup.OptionsColumn.AllowFocus = False
        Me.colDealerGroup.Width = 96
        '
        'colInactive
        '
        Me.colInactive.Caption = "Inactive"
        Me.colInactive.Name = "colInactive"
        Me.colInactive.OptionsColumn.AllowFocus = False
        Me.colInactive.Visible = True
        Me.colInactive.VisibleIndex = 7
        Me.colInactive.Width = 93
        '
        'colIsSalesPerson
        '
        Me.colIsSalesPerson.Caption = "Salesperson"
        Me.colIsSalesPerson.Name = "colIsSalesPerson"
        Me.colIsSalesPerson.OptionsColumn.AllowFocus = False
        Me.colIsSalesPerson.Visible = True
        Me.colIsSalesPerson.VisibleIndex = 8
        Me.colIsSalesPerson.Width = 93
        '
        'colIsTechnician
        '
        Me.colIsTechnician.Caption = "Technician"
        Me.colIsTechnician.Name = "colIsTechnician"
        Me.colIsTechnician.OptionsColumn.AllowFocus = False
        Me.colIsTechnician.Visible = True
        Me.colIsTechnician.VisibleIndex = 9
        Me.colIsTechnician.Width = 102
        '
        'colAdmin
        '
        Me.colAdmin.Caption = "BMS Seat Assigned"
        Me.colAdmin.Name = "colAdmin"
        Me.colAdmin.OptionsColumn.AllowFocus = False
        Me.colAdmin.Visible = True
        Me.colAdmin.VisibleIndex = 6
        Me.colAdmin.Width = 105
        '
        'colPosition
        '
        Me.colPosition.Caption = "Position"
        Me.colPosition.Name = "colPosition"
        Me.colPosition.OptionsColumn.AllowFocus = False
        Me.colPosition.Visible = True
        Me.colPosition.VisibleIndex = 2
        Me.colPosition.Width = 96
        '
        'colLastActivity
        '
        Me.colLastActivity.Caption = "Last Activity"
        Me.colLastActivity.Name = "colLastActivity"
        Me.colLastActivity.OptionsColumn.AllowFocus = False
        Me.colLastActivity.Visible = True
        Me.colLastActivity.VisibleIndex = 5
        '
        'UserGrid
        '
        Me.UserGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserGrid.Location = New System.Drawing.Point(0, 31)
        Me.UserGrid.MainView = Me.UserGridView
        Me.UserGrid.Name = "UserGrid"
        Me.UserGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.rbtneOpen})
        Me.UserGrid.ShowOnlyPredefinedDetails = True
        Me.UserGrid.Size = New System.Drawing.Size(973, 538)
        Me.UserGrid.TabIndex = 4
        Me.UserGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.UserGridView})
        '
        'frmUserMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Category = Belnorex.xUi.BaseForm.FormCategory.Administration
        Me.ClientSize = New System.Drawing.Size(973, 595)
        Me.Controls.Add(Me.UserGrid)
        Me.GridControl = Me.UserGrid
        Me.HeaderTitle = "User Monitor"
        Me.LoadDataOnOpen = True
        Me.Name = "frmUserMonitor"
        Me.OpenButtonEdit = Me.rbtneOpen
        Me.Text = "User Monitor"
        Me.Controls.SetChildIndex(Me.UserGrid, 0)
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutViewCard1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbtneOpen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UserGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UserGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LayoutViewCard1 As DevExpress.XtraGrid.Views.Layout.LayoutViewCard
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents UserGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents UserGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents rbtneOpen As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUserName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFullname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEmail As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDealer As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDealerGroup As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colInactive As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsSalesPerson As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsTechnician As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAdmin As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPosition As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLastActivity As DevExpress.XtraGrid.Columns.GridColumn
End Class
