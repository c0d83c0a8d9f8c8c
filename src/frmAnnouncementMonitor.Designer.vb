<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnnouncementMonitor
    Inherits xUi.BaseMonitor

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnnouncementMonitor))
        Dim EditorButtonImageOptions38 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject97 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject98 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject99 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject100 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions39 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject101 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject102 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject103 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject104 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions40 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject105 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject106 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject107 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject108 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions41 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject109 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject110 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject111 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject112 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions42 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject113 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject114 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject115 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject116 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions43 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject117 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject118 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject119 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject120 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.AnnouncementGrid = New DevExpress.XtraGrid.GridControl()
        Me.AnnouncementGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.OpenDealerButton = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemCheckEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.LayoutViewCard1 = New DevExpress.XtraGrid.Views.Layout.LayoutViewCard()
        Me.RichEditControl1 = New DevExpress.XtraRichEdit.RichEditControl()
        Me.splitpnlMain = New DevExpress.XtraEditors.SplitContainerControl()
        Me.tokenAttachment = New DevExpress.XtraEditors.TokenEdit()
        Me.pnlHeader = New DevExpress.XtraEditors.PanelControl()
        Me.lblFrom = New DevExpress.XtraEditors.LabelControl()
        Me.pnlDate = New DevExpress.XtraEditors.PanelControl()
        Me.lblSentOn = New DevExpress.XtraEditors.LabelControl()
        Me.lblSentOnTitle = New DevExpress.XtraEditors.LabelControl()
        Me.pnlTo = New DevExpress.XtraEditors.PanelControl()
        Me.lblTo = New DevExpress.XtraEditors.LabelControl()
        Me.lblToTitle = New DevExpress.XtraEditors.LabelControl()
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
        Me.TextEdit1 = New DevExpress.XtraEditors.ButtonEdit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AnnouncementGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AnnouncementGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OpenDealerButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutViewCard1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitpnlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitpnlMain.SuspendLayout()
        CType(Me.tokenAttachment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeader.SuspendLayout()
        CType(Me.pnlDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDate.SuspendLayout()
        CType(Me.pnlTo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTo.SuspendLayout()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style16
        Me.RepositoryItemCheckEdit1.ImageOptions.ImageChecked = CType(resources.GetObject("RepositoryItemCheckEdit1.ImageOptions.ImageChecked"), System.Drawing.Image)
        Me.RepositoryItemCheckEdit1.ImageOptions.ImageUnchecked = CType(resources.GetObject("RepositoryItemCheckEdit1.ImageOptions.ImageUnchecked"), System.Drawing.Image)
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ImageCollection1.Images.SetKeyName(0, "index.png")
        '
        'AnnouncementGrid
        '
        Me.AnnouncementGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AnnouncementGrid.Location = New System.Drawing.Point(0, 0)
        Me.AnnouncementGrid.MainView = Me.AnnouncementGridView
        Me.AnnouncementGrid.Name = "AnnouncementGrid"
        Me.AnnouncementGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.OpenDealerButton, Me.RepositoryItemCheckEdit1, Me.RepositoryItemCheckEdit2})
        Me.AnnouncementGrid.ShowOnlyPredefinedDetails = True
        Me.AnnouncementGrid.Size = New System.Drawing.Size(1054, 207)
        Me.AnnouncementGrid.TabIndex = 4
        Me.AnnouncementGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.AnnouncementGridView})
        '
        'AnnouncementGridView
        '
        Me.AnnouncementGridView.Appearance.FocusedRow.BackColor = System.Drawing.Color.Transparent
        Me.AnnouncementGridView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.AnnouncementGridView.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.AnnouncementGridView.Appearance.Row.Options.UseForeColor = True
        Me.AnnouncementGridView.GridControl = Me.AnnouncementGrid
        Me.AnnouncementGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "ID", Nothing, "{0} Announcements")})
        Me.AnnouncementGridView.Name = "AnnouncementGridView"
        Me.AnnouncementGridView.OptionsBehavior.AllowPixelScrolling = DevExpress.Utils.DefaultBoolean.[True]
        Me.AnnouncementGridView.OptionsCustomization.AllowRowSizing = True
        Me.AnnouncementGridView.OptionsDetail.EnableMasterViewMode = False
        Me.AnnouncementGridView.OptionsLayout.Columns.StoreAllOptions = True
        Me.AnnouncementGridView.OptionsLayout.LayoutVersion = "5"
        Me.AnnouncementGridView.OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.[True]
        Me.AnnouncementGridView.OptionsMenu.ShowConditionalFormattingItem = True
        Me.AnnouncementGridView.OptionsMenu.ShowFooterItem = True
        Me.AnnouncementGridView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.AnnouncementGridView.OptionsView.ColumnAutoWidth = False
        Me.AnnouncementGridView.OptionsView.ShowAutoFilterRow = True
        Me.AnnouncementGridView.OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowOnlyInEditor
        Me.AnnouncementGridView.OptionsView.ShowGroupPanel = False
        Me.AnnouncementGridView.OptionsView.ShowIndicator = False
        Me.AnnouncementGridView.OptionsView.ShowVerticalLines = DevExpress.Utils.DefaultBoolean.[False]
        '
        'OpenDealerButton
        '
        Me.OpenDealerButton.AutoHeight = False
        EditorButtonImageOptions38.EnableTransparency = False
        Me.OpenDealerButton.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit", -1, True, True, False, EditorButtonImageOptions38, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject97, SerializableAppearanceObject98, SerializableAppearanceObject99, SerializableAppearanceObject100, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.OpenDealerButton.Name = "OpenDealerButton"
        Me.OpenDealerButton.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemCheckEdit2
        '
        Me.RepositoryItemCheckEdit2.AutoHeight = False
        Me.RepositoryItemCheckEdit2.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style16
        Me.RepositoryItemCheckEdit2.ImageOptions.ImageChecked = CType(resources.GetObject("RepositoryItemCheckEdit2.ImageOptions.ImageChecked"), System.Drawing.Image)
        Me.RepositoryItemCheckEdit2.Name = "RepositoryItemCheckEdit2"
        '
        'LayoutViewCard1
        '
        Me.LayoutViewCard1.CustomizationFormText = "LayoutViewCard1"
        Me.LayoutViewCard1.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.LayoutViewCard1.Name = "LayoutViewCard1"
        Me.LayoutViewCard1.OptionsItemText.TextToControlDistance = 5
        Me.LayoutViewCard1.Text = "LayoutViewCard1"
        '
        'RichEditControl1
        '
        Me.RichEditControl1.ActiveViewType = DevExpress.XtraRichEdit.RichEditViewType.Simple
        Me.RichEditControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichEditControl1.LayoutUnit = DevExpress.XtraRichEdit.DocumentLayoutUnit.Pixel
        Me.RichEditControl1.Location = New System.Drawing.Point(0, 90)
        Me.RichEditControl1.MenuManager = Me.BarManagerBase
        Me.RichEditControl1.Name = "RichEditControl1"
        Me.RichEditControl1.Options.Hyperlinks.ModifierKeys = System.Windows.Forms.Keys.None
        Me.RichEditControl1.ReadOnly = True
        Me.RichEditControl1.Size = New System.Drawing.Size(1054, 331)
        Me.RichEditControl1.TabIndex = 7
        Me.RichEditControl1.Views.SimpleView.Padding = New System.Windows.Forms.Padding(4, 4, 4, 0)
        '
        'splitpnlMain
        '
        Me.splitpnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitpnlMain.Horizontal = False
        Me.splitpnlMain.Location = New System.Drawing.Point(0, 31)
        Me.splitpnlMain.Name = "splitpnlMain"
        '
        'splitpnlMain.Panel1
        '
        Me.splitpnlMain.Panel1.Controls.Add(Me.AnnouncementGrid)
        Me.splitpnlMain.Panel1.Text = "Panel1"
        '
        'splitpnlMain.Panel2
        '
        Me.splitpnlMain.Panel2.Controls.Add(Me.RichEditControl1)
        Me.splitpnlMain.Panel2.Controls.Add(Me.tokenAttachment)
        Me.splitpnlMain.Panel2.Controls.Add(Me.pnlHeader)
        Me.splitpnlMain.Panel2.Text = "Panel2"
        Me.splitpnlMain.Size = New System.Drawing.Size(1054, 633)
        Me.splitpnlMain.SplitterPosition = 207
        Me.splitpnlMain.TabIndex = 12
        Me.splitpnlMain.Text = "SplitContainerControl1"
        '
        'tokenAttachment
        '
        Me.tokenAttachment.Dock = System.Windows.Forms.DockStyle.Top
        Me.tokenAttachment.Location = New System.Drawing.Point(0, 70)
        Me.tokenAttachment.MenuManager = Me.BarManagerBase
        Me.tokenAttachment.Name = "tokenAttachment"
        Me.tokenAttachment.Properties.AutoHeightMode = DevExpress.XtraEditors.TokenEditAutoHeightMode.Multiline
        Me.tokenAttachment.Properties.DeleteTokenOnGlyphClick = DevExpress.Utils.DefaultBoolean.[False]
        Me.tokenAttachment.Properties.PopupPanelOptions.ShowPopupPanel = False
        Me.tokenAttachment.Properties.ReadOnly = True
        Me.tokenAttachment.Properties.Separators.AddRange(New String() {","})
        Me.tokenAttachment.Properties.ShowDropDown = False
        Me.tokenAttachment.Size = New System.Drawing.Size(1054, 20)
        Me.tokenAttachment.TabIndex = 8
        '
        'pnlHeader
        '
        Me.pnlHeader.AutoSize = True
        Me.pnlHeader.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlHeader.Controls.Add(Me.lblFrom)
        Me.pnlHeader.Controls.Add(Me.pnlDate)
        Me.pnlHeader.Controls.Add(Me.pnlTo)
        Me.pnlHeader.Controls.Add(Me.lblTitle)
        Me.pnlHeader.Controls.Add(Me.TextEdit1)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.MinimumSize = New System.Drawing.Size(0, 20)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(1054, 70)
        Me.pnlHeader.TabIndex = 8
        '
        'lblFrom
        '
        Me.lblFrom.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblFrom.Appearance.Options.UseFont = True
        Me.lblFrom.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblFrom.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblFrom.Location = New System.Drawing.Point(2, 22)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblFrom.Size = New System.Drawing.Size(846, 20)
        Me.lblFrom.TabIndex = 3
        Me.lblFrom.Text = "<announced by>"
        '
        'pnlDate
        '
        Me.pnlDate.AutoSize = True
        Me.pnlDate.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlDate.Controls.Add(Me.lblSentOn)
        Me.pnlDate.Controls.Add(Me.lblSentOnTitle)
        Me.pnlDate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDate.Location = New System.Drawing.Point(2, 42)
        Me.pnlDate.Name = "pnlDate"
        Me.pnlDate.Size = New System.Drawing.Size(846, 13)
        Me.pnlDate.TabIndex = 6
        '
        'lblSentOn
        '
        Me.lblSentOn.AllowHtmlString = True
        Me.lblSentOn.Appearance.Options.UseTextOptions = True
        Me.lblSentOn.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lblSentOn.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblSentOn.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSentOn.Location = New System.Drawing.Point(35, 0)
        Me.lblSentOn.Name = "lblSentOn"
        Me.lblSentOn.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblSentOn.Size = New System.Drawing.Size(811, 13)
        Me.lblSentOn.TabIndex = 4
        Me.lblSentOn.Text = "<date announced>"
        '
        'lblSentOnTitle
        '
        Me.lblSentOnTitle.AllowHtmlString = True
        Me.lblSentOnTitle.Appearance.Options.UseTextOptions = True
        Me.lblSentOnTitle.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lblSentOnTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblSentOnTitle.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblSentOnTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblSentOnTitle.Name = "lblSentOnTitle"
        Me.lblSentOnTitle.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblSentOnTitle.Size = New System.Drawing.Size(35, 13)
        Me.lblSentOnTitle.TabIndex = 5
        Me.lblSentOnTitle.Text = "Date:"
        '
        'pnlTo
        '
        Me.pnlTo.AutoSize = True
        Me.pnlTo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlTo.Controls.Add(Me.lblTo)
        Me.pnlTo.Controls.Add(Me.lblToTitle)
        Me.pnlTo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTo.Location = New System.Drawing.Point(2, 55)
        Me.pnlTo.Name = "pnlTo"
        Me.pnlTo.Size = New System.Drawing.Size(846, 13)
        Me.pnlTo.TabIndex = 5
        '
        'lblTo
        '
        Me.lblTo.AllowHtmlString = True
        Me.lblTo.Appearance.Options.UseTextOptions = True
        Me.lblTo.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lblTo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblTo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTo.Location = New System.Drawing.Point(35, 0)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblTo.Size = New System.Drawing.Size(811, 13)
        Me.lblTo.TabIndex = 4
        Me.lblTo.Text = "<sent to>"
        '
        'lblToTitle
        '
        Me.lblToTitle.AllowHtmlString = True
        Me.lblToTitle.Appearance.Options.UseTextOptions = True
        Me.lblToTitle.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lblToTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblToTitle.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblToTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblToTitle.Name = "lblToTitle"
        Me.lblToTitle.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblToTitle.Size = New System.Drawing.Size(35, 13)
        Me.lblToTitle.TabIndex = 5
        Me.lblToTitle.Text = "To:"
        '
        'lblTitle
        '
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Appearance.Options.UseFont = True
        Me.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblTitle.Location = New System.Drawing.Point(2, 2)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.lblTitle.Size = New System.Drawing.Size(846, 20)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "<announcement title>"
        '
        'TextEdit1
        '
        Me.TextEdit1.Dock = System.Windows.Forms.DockStyle.Right
        Me.TextEdit1.Location = New System.Drawing.Point(848, 2)
        Me.TextEdit1.MenuManager = Me.BarManagerBase
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.TextEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        EditorButtonImageOptions39.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        EditorButtonImageOptions39.SvgImage = CType(resources.GetObject("EditorButtonImageOptions2.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions39.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.TextEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "View as PDF", -1, True, True, False, EditorButtonImageOptions39, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject101, SerializableAppearanceObject102, SerializableAppearanceObject103, SerializableAppearanceObject104, "View as PDF", "pdf", Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Mark as read", -1, True, True, False, EditorButtonImageOptions40, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject105, SerializableAppearanceObject106, SerializableAppearanceObject107, SerializableAppearanceObject108, "Mark announcement as read", "read", Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Mark as unread", -1, True, False, False, EditorButtonImageOptions41, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject109, SerializableAppearanceObject110, SerializableAppearanceObject111, SerializableAppearanceObject112, "Mark this announcement as unread", "unread", Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up, "", 20, True, True, False, EditorButtonImageOptions42, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject113, SerializableAppearanceObject114, SerializableAppearanceObject115, SerializableAppearanceObject116, "Hide details", "hide", Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown, "", 20, True, False, False, EditorButtonImageOptions43, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject117, SerializableAppearanceObject118, SerializableAppearanceObject119, SerializableAppearanceObject120, "Show more details", "show", Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.TextEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.TextEdit1.Size = New System.Drawing.Size(204, 20)
        Me.TextEdit1.TabIndex = 7
        '
        'frmAnnouncementMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1054, 690)
        Me.Controls.Add(Me.splitpnlMain)
        Me.GridControl = Me.AnnouncementGrid
        Me.HeaderTitle = ""
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IconPNG = CType(resources.GetObject("$this.IconPNG"), System.Drawing.Image)
        Me.LoadDataOnOpen = True
        Me.Name = "frmAnnouncementMonitor"
        Me.OpenButtonEdit = Me.OpenDealerButton
        Me.Text = "Announcement Monitor"
        Me.Controls.SetChildIndex(Me.splitpnlMain, 0)
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AnnouncementGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AnnouncementGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OpenDealerButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutViewCard1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.splitpnlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitpnlMain.ResumeLayout(False)
        CType(Me.tokenAttachment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlHeader.PerformLayout()
        CType(Me.pnlDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDate.ResumeLayout(False)
        CType(Me.pnlTo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTo.ResumeLayout(False)
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents AnnouncementGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents AnnouncementGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutViewCard1 As DevExpress.XtraGrid.Views.Layout.LayoutViewCard
    Friend WithEvents OpenDealerButton As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents RichEditControl1 As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents splitpnlMain As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents pnlHeader As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblTo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFrom As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pnlDate As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblSentOn As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSentOnTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pnlTo As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblToTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents tokenAttachment As DevExpress.XtraEditors.TokenEdit
End Class
