Namespace xWinClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnnouncement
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
        Me.components = New System.ComponentModel.Container()
        Dim EditorButtonImageOptions11 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject26 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject27 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject28 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject29 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions12 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions13 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject30 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject31 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject32 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject33 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.BelnorexRichEdit1 = New BelnorexRichEdit()
        Me.txtTitle = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.chkUserVisibility = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.chkHTML = New DevExpress.XtraEditors.CheckEdit()
        Me.gridAttachment = New BelnorexGridAttachment()
        Me.btnPreviewPDF = New DevExpress.XtraEditors.SimpleButton()
        Me.bteBroadcast = New DevExpress.XtraEditors.ButtonEdit()
        Me.chkDraft = New DevExpress.XtraEditors.CheckEdit()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.dteArchive = New DevExpress.XtraEditors.DateEdit()
        Me.luCategory = New DevExpress.XtraEditors.LookUpEdit()
        Me.ButtonEdit1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.lstFilter = New DevExpress.XtraEditors.ListBoxControl()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.luAnnouncedBy = New DevExpress.XtraEditors.LookUpEdit()
        Me.chkIsImportant = New DevExpress.XtraEditors.CheckEdit()
        Me.dteAnnounceOn = New DevExpress.XtraEditors.DateEdit()
        Me.chkHideRecipients = New DevExpress.XtraEditors.CheckEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciArchive = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCategory = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciBroadcast = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TabbedControlGroup1 = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.btnAddUser = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAddDealer = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAddDealerGroup = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAddDealerCategory = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAddDealerVendor = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAddAllUsers = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAddSalesPersons = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAddTechnicians = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAddDealerPrincipals = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAddAccountOfficers = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAddSalesCoordinators = New DevExpress.XtraBars.BarButtonItem()
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.chkUserVisibility.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHTML.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bteBroadcast.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDraft.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteArchive.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteArchive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luCategory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.luAnnouncedBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsImportant.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteAnnounceOn.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteAnnounceOn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHideRecipients.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciArchive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciBroadcast, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BelnorexRichEdit1
        '
        Me.BelnorexRichEdit1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BelnorexRichEdit1.Location = New System.Drawing.Point(0, 0)
        Me.BelnorexRichEdit1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BelnorexRichEdit1.Name = "BelnorexRichEdit1"
        Me.BelnorexRichEdit1.Size = New System.Drawing.Size(871, 294)
        Me.BelnorexRichEdit1.TabIndex = 0
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(115, 12)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(403, 20)
        Me.txtTitle.StyleController = Me.LayoutControl1
        Me.txtTitle.TabIndex = 5
        Me.txtTitle.ToolTip = "Add the title for the announcement. This will be the text users will see in the a" &
    "nnouncent list."
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.chkUserVisibility)
        Me.LayoutControl1.Controls.Add(Me.chkHTML)
        Me.LayoutControl1.Controls.Add(Me.gridAttachment)
        Me.LayoutControl1.Controls.Add(Me.btnPreviewPDF)
        Me.LayoutControl1.Controls.Add(Me.bteBroadcast)
        Me.LayoutControl1.Controls.Add(Me.chkDraft)
        Me.LayoutControl1.Controls.Add(Me.SimpleButton1)
        Me.LayoutControl1.Controls.Add(Me.dteArchive)
        Me.LayoutControl1.Controls.Add(Me.luCategory)
        Me.LayoutControl1.Controls.Add(Me.ButtonEdit1)
        Me.LayoutControl1.Controls.Add(Me.lstFilter)
        Me.LayoutControl1.Controls.Add(Me.PanelControl1)
        Me.LayoutControl1.Controls.Add(Me.luAnnouncedBy)
        Me.LayoutControl1.Controls.Add(Me.chkIsImportant)
        Me.LayoutControl1.Controls.Add(Me.dteAnnounceOn)
        Me.LayoutControl1.Controls.Add(Me.txtTitle)
        Me.LayoutControl1.Controls.Add(Me.chkHideRecipients)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 181)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(803, 375, 250, 350)
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(919, 518)
        Me.LayoutControl1.TabIndex = 4
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'chkUserVisibility
        '
        Me.chkUserVisibility.Location = New System.Drawing.Point(115, 59)
        Me.chkUserVisibility.MenuManager = Me.basebarManager
        Me.chkUserVisibility.Name = "chkUserVisibility"
        Me.chkUserVisibility.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.chkUserVisibility.Size = New System.Drawing.Size(403, 20)
        Me.chkUserVisibility.StyleController = Me.LayoutControl1
        Me.chkUserVisibility.TabIndex = 90
        '
        'chkHTML
        '
        Me.chkHTML.Location = New System.Drawing.Point(685, 132)
        Me.chkHTML.MenuManager = Me.basebarManager
        Me.chkHTML.Name = "chkHTML"
        Me.chkHTML.Properties.Caption = "Send as HTML"
        Me.chkHTML.Size = New System.Drawing.Size(89, 19)
        Me.chkHTML.StyleController = Me.LayoutControl1
        Me.chkHTML.TabIndex = 89
        '
        'gridAttachment
        '
        Me.gridAttachment.DetailItem = Nothing
        Me.gridAttachment.IsReadOnly = False
        Me.gridAttachment.Location = New System.Drawing.Point(24, 200)
        Me.gridAttachment.Name = "gridAttachment"
        Me.gridAttachment.Size = New System.Drawing.Size(871, 294)
        Me.gridAttachment.TabIndex = 88
        '
        'btnPreviewPDF
        '
        Me.btnPreviewPDF.AutoWidthInLayoutControl = True
        Me.btnPreviewPDF.ImageOptions.SvgImage = Global.Belnorex.Resources.Images.DocumentPDFSvg
        Me.btnPreviewPDF.ImageOptions.SvgImageSize = New System.Drawing.Size(24, 24)
        Me.btnPreviewPDF.Location = New System.Drawing.Point(811, 132)
        Me.btnPreviewPDF.Name = "btnPreviewPDF"
        Me.btnPreviewPDF.Size = New System.Drawing.Size(96, 30)
        Me.btnPreviewPDF.StyleController = Me.LayoutControl1
        Me.btnPreviewPDF.TabIndex = 87
        Me.btnPreviewPDF.Text = "Preview PDF"
        '
        'bteBroadcast
        '
        Me.bteBroadcast.Location = New System.Drawing.Point(635, 108)
        Me.bteBroadcast.MenuManager = Me.basebarManager
        Me.bteBroadcast.Name = "bteBroadcast"
        Me.bteBroadcast.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.bteBroadcast.Properties.DisplayFormat.FormatString = "dd-MMM-yy HH:mm"
        Me.bteBroadcast.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.bteBroadcast.Properties.ReadOnly = True
        Me.bteBroadcast.Size = New System.Drawing.Size(272, 20)
        Me.bteBroadcast.StyleController = Me.LayoutControl1
        Me.bteBroadcast.TabIndex = 86
        '
        'chkDraft
        '
        Me.chkDraft.Location = New System.Drawing.Point(267, 36)
        Me.chkDraft.MenuManager = Me.basebarManager
        Me.chkDraft.Name = "chkDraft"
        Me.chkDraft.Properties.Caption = "Is Draft (only visible to you)"
        Me.chkDraft.Size = New System.Drawing.Size(251, 19)
        Me.chkDraft.StyleController = Me.LayoutControl1
        Me.chkDraft.TabIndex = 85
        '
        'SimpleButton1
        '
        Me.SimpleButton1.AutoWidthInLayoutControl = True
        Me.SimpleButton1.Location = New System.Drawing.Point(532, 132)
        Me.SimpleButton1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(149, 22)
        Me.SimpleButton1.StyleController = Me.LayoutControl1
        Me.SimpleButton1.TabIndex = 16
        Me.SimpleButton1.Text = "Save and Broadcast via Email"
        '
        'dteArchive
        '
        Me.dteArchive.EditValue = Nothing
        Me.dteArchive.Location = New System.Drawing.Point(635, 84)
        Me.dteArchive.MenuManager = Me.basebarManager
        Me.dteArchive.Name = "dteArchive"
        Me.dteArchive.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear, "", -1, True, True, False, EditorButtonImageOptions11, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, SerializableAppearanceObject29, "Clear the date", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.dteArchive.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dteArchive.Size = New System.Drawing.Size(272, 20)
        Me.dteArchive.StyleController = Me.LayoutControl1
        Me.dteArchive.TabIndex = 15
        Me.dteArchive.ToolTip = "Date which the announcement will be marked archived, which will require users to " &
    "specifically show archived announcements to be able to see"
        '
        'luCategory
        '
        Me.luCategory.Location = New System.Drawing.Point(635, 12)
        Me.luCategory.MenuManager = Me.basebarManager
        Me.luCategory.Name = "luCategory"
        Me.luCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luCategory.Properties.NullText = ""
        Me.luCategory.Properties.NullValuePrompt = "<enter category>"
        Me.luCategory.Size = New System.Drawing.Size(272, 20)
        Me.luCategory.StyleController = Me.LayoutControl1
        Me.luCategory.TabIndex = 14
        '
        'ButtonEdit1
        '
        Me.ButtonEdit1.Location = New System.Drawing.Point(418, 142)
        Me.ButtonEdit1.MaximumSize = New System.Drawing.Size(100, 0)
        Me.ButtonEdit1.MinimumSize = New System.Drawing.Size(100, 0)
        Me.ButtonEdit1.Name = "ButtonEdit1"
        Me.ButtonEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Add", -1, True, True, False, EditorButtonImageOptions12, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Clear", -1, True, True, False, EditorButtonImageOptions13, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject30, SerializableAppearanceObject31, SerializableAppearanceObject32, SerializableAppearanceObject33, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.ButtonEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ButtonEdit1.Size = New System.Drawing.Size(100, 20)
        Me.ButtonEdit1.StyleController = Me.LayoutControl1
        Me.ButtonEdit1.TabIndex = 10
        '
        'lstFilter
        '
        Me.lstFilter.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstFilter.Location = New System.Drawing.Point(115, 83)
        Me.lstFilter.MinimumSize = New System.Drawing.Size(0, 50)
        Me.lstFilter.MultiColumn = True
        Me.lstFilter.Name = "lstFilter"
        Me.lstFilter.Size = New System.Drawing.Size(403, 55)
        Me.lstFilter.StyleController = Me.LayoutControl1
        Me.lstFilter.TabIndex = 9
        Me.lstFilter.ToolTip = "Here you can select which users are allowed to see the announcement. You can pick" &
    " from single users or groups of users if you have them setup."
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.BelnorexRichEdit1)
        Me.PanelControl1.Location = New System.Drawing.Point(24, 200)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(871, 294)
        Me.PanelControl1.TabIndex = 8
        '
        'luAnnouncedBy
        '
        Me.luAnnouncedBy.Location = New System.Drawing.Point(635, 36)
        Me.luAnnouncedBy.Name = "luAnnouncedBy"
        Me.luAnnouncedBy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luAnnouncedBy.Properties.NullText = ""
        Me.luAnnouncedBy.Properties.NullValuePrompt = "<nothing selected>"
        Me.luAnnouncedBy.Size = New System.Drawing.Size(272, 20)
        Me.luAnnouncedBy.StyleController = Me.LayoutControl1
        Me.luAnnouncedBy.TabIndex = 7
        Me.luAnnouncedBy.ToolTip = "Select your name or if you are creating the announcement on behalf of someone els" &
    "e, you can select their name from the list."
        '
        'chkIsImportant
        '
        Me.chkIsImportant.Location = New System.Drawing.Point(115, 36)
        Me.chkIsImportant.MenuManager = Me.basebarManager
        Me.chkIsImportant.Name = "chkIsImportant"
        Me.chkIsImportant.Properties.Caption = "Is Important"
        Me.chkIsImportant.Size = New System.Drawing.Size(148, 19)
        Me.chkIsImportant.StyleController = Me.LayoutControl1
        Me.chkIsImportant.TabIndex = 13
        '
        'dteAnnounceOn
        '
        Me.dteAnnounceOn.EditValue = Nothing
        Me.dteAnnounceOn.Location = New System.Drawing.Point(635, 60)
        Me.dteAnnounceOn.Name = "dteAnnounceOn"
        Me.dteAnnounceOn.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteAnnounceOn.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dteAnnounceOn.Size = New System.Drawing.Size(272, 20)
        Me.dteAnnounceOn.StyleController = Me.LayoutControl1
        Me.dteAnnounceOn.TabIndex = 6
        Me.dteAnnounceOn.ToolTip = "You can set the date for when the announcement is visable to BMS users."
        '
        'chkHideRecipients
        '
        Me.chkHideRecipients.Location = New System.Drawing.Point(115, 142)
        Me.chkHideRecipients.MenuManager = Me.basebarManager
        Me.chkHideRecipients.Name = "chkHideRecipients"
        Me.chkHideRecipients.Properties.Caption = "Do not show recipients when viewing"
        Me.chkHideRecipients.Size = New System.Drawing.Size(299, 19)
        Me.chkHideRecipients.StyleController = Me.LayoutControl1
        Me.chkHideRecipients.TabIndex = 12
        Me.chkHideRecipients.ToolTip = "Should users be able to see who this announcement was addressed to"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup3, Me.LayoutControlGroup2, Me.TabbedControlGroup1})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(919, 518)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.CustomizationFormText = "LayoutControlGroup3"
        Me.LayoutControlGroup3.GroupBordersVisible = False
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2, Me.LayoutControlItem7, Me.LayoutControlItem1, Me.LayoutControlItem8, Me.LayoutControlItem6, Me.EmptySpaceItem1, Me.LayoutControlItem10, Me.LayoutControlItem14})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(520, 154)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.txtTitle
        Me.LayoutControlItem2.CustomizationFormText = "Title"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(510, 24)
        Me.LayoutControlItem2.Text = "Title"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(100, 13)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.chkIsImportant
        Me.LayoutControlItem7.CustomizationFormText = "Is Important"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(255, 23)
        Me.LayoutControlItem7.Text = " "
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(100, 13)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.AppearanceItemCaption.Options.UseTextOptions = True
        Me.LayoutControlItem1.AppearanceItemCaption.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.LayoutControlItem1.Control = Me.lstFilter
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 71)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(510, 59)
        Me.LayoutControlItem1.Text = "Filter:"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(100, 13)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.chkHideRecipients
        Me.LayoutControlItem8.CustomizationFormText = "LayoutControlItem8"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 130)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(406, 24)
        Me.LayoutControlItem8.Text = " "
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(100, 13)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.ButtonEdit1
        Me.LayoutControlItem6.ControlAlignment = System.Drawing.ContentAlignment.TopRight
        Me.LayoutControlItem6.CustomizationFormText = " "
        Me.LayoutControlItem6.Location = New System.Drawing.Point(406, 130)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(104, 24)
        Me.LayoutControlItem6.Text = " "
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(510, 0)
        Me.EmptySpaceItem1.MaxSize = New System.Drawing.Size(10, 0)
        Me.EmptySpaceItem1.MinSize = New System.Drawing.Size(10, 10)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(10, 154)
        Me.EmptySpaceItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.chkDraft
        Me.LayoutControlItem10.Location = New System.Drawing.Point(255, 24)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(255, 23)
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.chkUserVisibility
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 47)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(510, 24)
        Me.LayoutControlItem14.Text = "User Visibility:"
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(100, 13)
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.CustomizationFormText = "LayoutControlGroup2"
        Me.LayoutControlGroup2.GroupBordersVisible = False
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3, Me.lciArchive, Me.LayoutControlItem4, Me.lciCategory, Me.EmptySpaceItem2, Me.LayoutControlItem9, Me.lciBroadcast, Me.LayoutControlItem11, Me.LayoutControlItem13})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(520, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(379, 154)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.dteAnnounceOn
        Me.LayoutControlItem3.CustomizationFormText = "Announced On:"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(379, 24)
        Me.LayoutControlItem3.Text = "Make visible on:"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(100, 13)
        '
        'lciArchive
        '
        Me.lciArchive.Control = Me.dteArchive
        Me.lciArchive.CustomizationFormText = "Archive on:"
        Me.lciArchive.Location = New System.Drawing.Point(0, 72)
        Me.lciArchive.Name = "lciArchive"
        Me.lciArchive.Size = New System.Drawing.Size(379, 24)
        Me.lciArchive.Text = "Archive on:"
        Me.lciArchive.TextSize = New System.Drawing.Size(100, 13)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.luAnnouncedBy
        Me.LayoutControlItem4.CustomizationFormText = "Announced By:"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(379, 24)
        Me.LayoutControlItem4.Text = "Announced By:"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(100, 13)
        '
        'lciCategory
        '
        Me.lciCategory.Control = Me.luCategory
        Me.lciCategory.CustomizationFormText = "Category:"
        Me.lciCategory.Location = New System.Drawing.Point(0, 0)
        Me.lciCategory.Name = "lciCategory"
        Me.lciCategory.Size = New System.Drawing.Size(379, 24)
        Me.lciCategory.Text = "Category:"
        Me.lciCategory.TextSize = New System.Drawing.Size(100, 13)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.CustomizationFormText = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(246, 120)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(33, 34)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.SimpleButton1
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 120)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(153, 34)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'lciBroadcast
        '
        Me.lciBroadcast.Control = Me.bteBroadcast
        Me.lciBroadcast.Location = New System.Drawing.Point(0, 96)
        Me.lciBroadcast.Name = "lciBroadcast"
        Me.lciBroadcast.Size = New System.Drawing.Size(379, 24)
        Me.lciBroadcast.Text = "Last Broadcast Sent:"
        Me.lciBroadcast.TextSize = New System.Drawing.Size(100, 13)
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.btnPreviewPDF
        Me.LayoutControlItem11.Location = New System.Drawing.Point(279, 120)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(100, 34)
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextVisible = False
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.chkHTML
        Me.LayoutControlItem13.Location = New System.Drawing.Point(153, 120)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(93, 34)
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem13.TextVisible = False
        '
        'TabbedControlGroup1
        '
        Me.TabbedControlGroup1.Location = New System.Drawing.Point(0, 154)
        Me.TabbedControlGroup1.Name = "TabbedControlGroup1"
        Me.TabbedControlGroup1.SelectedTabPage = Me.LayoutControlGroup4
        Me.TabbedControlGroup1.Size = New System.Drawing.Size(899, 344)
        Me.TabbedControlGroup1.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup4, Me.LayoutControlGroup5})
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem5})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(875, 298)
        Me.LayoutControlGroup4.Text = "Body"
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.PanelControl1
        Me.LayoutControlItem5.CustomizationFormText = "Content"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(875, 298)
        Me.LayoutControlItem5.Text = "Body"
        Me.LayoutControlItem5.TextLocation = DevExpress.Utils.Locations.Left
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlGroup5
        '
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem12})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(875, 298)
        Me.LayoutControlGroup5.Text = "Attachments"
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.gridAttachment
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(875, 298)
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextVisible = False
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnAddUser), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAddDealer), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAddDealerGroup), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAddDealerCategory), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAddDealerVendor)})
        Me.PopupMenu1.Manager = Me.basebarManager
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'btnAddUser
        '
        Me.btnAddUser.Caption = "Specific User"
        Me.btnAddUser.Id = 42
        Me.btnAddUser.Name = "btnAddUser"
        '
        'btnAddDealer
        '
        Me.btnAddDealer.Caption = "Dealer"
        Me.btnAddDealer.Id = 43
        Me.btnAddDealer.Name = "btnAddDealer"
        '
        'btnAddDealerGroup
        '
        Me.btnAddDealerGroup.Caption = "Dealer Group"
        Me.btnAddDealerGroup.Id = 43
        Me.btnAddDealerGroup.Name = "btnAddDealerGroup"
        '
        'btnAddDealerCategory
        '
        Me.btnAddDealerCategory.Caption = "Dealer Category"
        Me.btnAddDealerCategory.Id = 44
        Me.btnAddDealerCategory.Name = "btnAddDealerCategory"
        '
        'btnAddDealerVendor
        '
        Me.btnAddDealerVendor.Caption = "Dealer Vendor"
        Me.btnAddDealerVendor.Id = 45
        Me.btnAddDealerVendor.Name = "btnAddDealerVendor"
        '
        'btnAddAllUsers
        '
        Me.btnAddAllUsers.Caption = "All Users"
        Me.btnAddAllUsers.Id = 44
        Me.btnAddAllUsers.Name = "btnAddAllUsers"
        '
        'btnAddSalesPersons
        '
        Me.btnAddSalesPersons.Caption = "All Sales Persons"
        Me.btnAddSalesPersons.Id = 45
        Me.btnAddSalesPersons.Name = "btnAddSalesPersons"
        '
        'btnAddTechnicians
        '
        Me.btnAddTechnicians.Caption = "All Technicians"
        Me.btnAddTechnicians.Id = 46
        Me.btnAddTechnicians.Name = "btnAddTechnicians"
        '
        'btnAddDealerPrincipals
        '
        Me.btnAddDealerPrincipals.Caption = "All Dealer Principals"
        Me.btnAddDealerPrincipals.Id = 43
        Me.btnAddDealerPrincipals.Name = "btnAddDealerPrincipals"
        '
        'btnAddAccountOfficers
        '
        Me.btnAddAccountOfficers.Caption = "All Accounts Officers"
        Me.btnAddAccountOfficers.Id = 44
        Me.btnAddAccountOfficers.Name = "btnAddAccountOfficers"
        '
        'btnAddSalesCoordinators
        '
        Me.btnAddSalesCoordinators.Caption = "All Sales Co-Ordinators"
        Me.btnAddSalesCoordinators.Id = 45
        Me.btnAddSalesCoordinators.Name = "btnAddSalesCoordinators"
        '
        'frmAnnouncement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Category = Belnorex.xUi.BaseForm.FormCategory.Calendar
        Me.ClientSize = New System.Drawing.Size(919, 699)
        Me.Controls.Add(Me.LayoutControl1)
        Me.HeaderTitle = "Announcement"
        Me.LayoutControl = Me.LayoutControl1
        Me.Name = "frmAnnouncement"
        Me.Text = "Announcement"
        Me.Controls.SetChildIndex(Me.LayoutControl1, 0)
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.chkUserVisibility.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHTML.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bteBroadcast.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDraft.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteArchive.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteArchive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.luAnnouncedBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsImportant.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteAnnounceOn.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteAnnounceOn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHideRecipients.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciArchive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciBroadcast, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents BelnorexRichEdit1 As BelnorexRichEdit
    Friend WithEvents luAnnouncedBy As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents dteAnnounceOn As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lstFilter As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ButtonEdit1 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents btnAddUser As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAddDealer As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAddAllUsers As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAddSalesPersons As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAddTechnicians As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents chkHideRecipients As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents chkIsImportant As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents dteArchive As DevExpress.XtraEditors.DateEdit
    Friend WithEvents luCategory As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents lciArchive As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCategory As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents btnAddDealerPrincipals As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAddAccountOfficers As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAddSalesCoordinators As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents chkDraft As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents bteBroadcast As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents lciBroadcast As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnPreviewPDF As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents gridAttachment As BelnorexGridAttachment
    Friend WithEvents TabbedControlGroup1 As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents LayoutControlGroup5 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents chkHTML As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnAddDealerGroup As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAddDealerCategory As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAddDealerVendor As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents chkUserVisibility As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
End Class
End Namespace
