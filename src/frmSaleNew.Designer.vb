<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSaleNew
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
        Me.components = New System.ComponentModel.Container()
        Dim GroupTemplate4 As DevExpress.XtraEditors.TableLayout.ItemTemplateBase = New DevExpress.XtraEditors.TableLayout.ItemTemplateBase()
        Dim TemplatedItemElement10 As DevExpress.XtraEditors.TableLayout.TemplatedItemElement = New DevExpress.XtraEditors.TableLayout.TemplatedItemElement()
        Dim TemplatedItemElement11 As DevExpress.XtraEditors.TableLayout.TemplatedItemElement = New DevExpress.XtraEditors.TableLayout.TemplatedItemElement()
        Dim TableRowDefinition7 As DevExpress.XtraEditors.TableLayout.TableRowDefinition = New DevExpress.XtraEditors.TableLayout.TableRowDefinition()
        Dim TableRowDefinition8 As DevExpress.XtraEditors.TableLayout.TableRowDefinition = New DevExpress.XtraEditors.TableLayout.TableRowDefinition()
        Dim GroupTemplate5 As DevExpress.XtraEditors.TableLayout.ItemTemplateBase = New DevExpress.XtraEditors.TableLayout.ItemTemplateBase()
        Dim TemplatedItemElement12 As DevExpress.XtraEditors.TableLayout.TemplatedItemElement = New DevExpress.XtraEditors.TableLayout.TemplatedItemElement()
        Dim TemplatedItemElement13 As DevExpress.XtraEditors.TableLayout.TemplatedItemElement = New DevExpress.XtraEditors.TableLayout.TemplatedItemElement()
        Dim TableRowDefinition9 As DevExpress.XtraEditors.TableLayout.TableRowDefinition = New DevExpress.XtraEditors.TableLayout.TableRowDefinition()
        Dim TableRowDefinition10 As DevExpress.XtraEditors.TableLayout.TableRowDefinition = New DevExpress.XtraEditors.TableLayout.TableRowDefinition()
        Dim GroupTemplate6 As DevExpress.XtraEditors.TableLayout.ItemTemplateBase = New DevExpress.XtraEditors.TableLayout.ItemTemplateBase()
        Dim TemplatedItemElement14 As DevExpress.XtraEditors.TableLayout.TemplatedItemElement = New DevExpress.XtraEditors.TableLayout.TemplatedItemElement()
        Dim TemplatedItemElement15 As DevExpress.XtraEditors.TableLayout.TemplatedItemElement = New DevExpress.XtraEditors.TableLayout.TemplatedItemElement()
        Dim TableRowDefinition11 As DevExpress.XtraEditors.TableLayout.TableRowDefinition = New DevExpress.XtraEditors.TableLayout.TableRowDefinition()
        Dim TableRowDefinition12 As DevExpress.XtraEditors.TableLayout.TableRowDefinition = New DevExpress.XtraEditors.TableLayout.TableRowDefinition()
        Dim tileItemElement20 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim tileItemElement21 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim tileItemElement22 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim tileItemElement23 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim tileItemElement24 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim tileItemElement25 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Me.wizMain = New Belnorex.xUi.BelnorexWizardControl()
        Me.pageSaleCategory = New DevExpress.XtraWizard.WizardPage()
        Me.lstCategory = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.txtSearchType = New DevExpress.XtraEditors.TextEdit()
        Me.CompletionWizardPage1 = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.pageClient = New DevExpress.XtraWizard.WizardPage()
        Me.BelnorexClientSelect1 = New BelnorexClientSelect()
        Me.pageNewClient = New DevExpress.XtraWizard.WizardPage()
        Me.editClient = New BelnorexClientSimpleEdit()
        Me.pageDealer = New DevExpress.XtraWizard.WizardPage()
        Me.lstDealer = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.txtSearchDealer = New DevExpress.XtraEditors.TextEdit()
        Me.pageSalePerson = New DevExpress.XtraWizard.WizardPage()
        Me.lstSalePerson = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.txtSearchSalesPerson = New DevExpress.XtraEditors.TextEdit()
        Me.pageEngagement = New DevExpress.XtraWizard.WizardPage()
        Me.tcEngagement = New DevExpress.XtraEditors.TileControl()
        Me.groupTelstra = New DevExpress.XtraEditors.TileGroup()
        Me.groupDirect = New DevExpress.XtraEditors.TileGroup()
        Me.pageSaleType = New DevExpress.XtraWizard.WizardPage()
        Me.tcSaleType = New DevExpress.XtraEditors.TileControl()
        Me.groupSaleType = New DevExpress.XtraEditors.TileGroup()
        Me.tileOpportunity = New DevExpress.XtraEditors.TileItem()
        Me.tileSale = New DevExpress.XtraEditors.TileItem()
        Me.AdornerUIManager1 = New DevExpress.Utils.VisualEffects.AdornerUIManager(Me.components)
        CType(Me.wizMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wizMain.SuspendLayout()
        Me.pageSaleCategory.SuspendLayout()
        CType(Me.lstCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSearchType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageClient.SuspendLayout()
        Me.pageNewClient.SuspendLayout()
        Me.pageDealer.SuspendLayout()
        CType(Me.lstDealer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSearchDealer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageSalePerson.SuspendLayout()
        CType(Me.lstSalePerson, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSearchSalesPerson.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageEngagement.SuspendLayout()
        Me.pageSaleType.SuspendLayout()
        CType(Me.AdornerUIManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'wizMain
        '
        Me.wizMain.Controls.Add(Me.pageSaleCategory)
        Me.wizMain.Controls.Add(Me.CompletionWizardPage1)
        Me.wizMain.Controls.Add(Me.pageClient)
        Me.wizMain.Controls.Add(Me.pageNewClient)
        Me.wizMain.Controls.Add(Me.pageDealer)
        Me.wizMain.Controls.Add(Me.pageSalePerson)
        Me.wizMain.Controls.Add(Me.pageEngagement)
        Me.wizMain.Controls.Add(Me.pageSaleType)
        Me.wizMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wizMain.Location = New System.Drawing.Point(0, 0)
        Me.wizMain.Name = "wizMain"
        Me.wizMain.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.pageSaleType, Me.pageEngagement, Me.pageSaleCategory, Me.pageDealer, Me.pageSalePerson, Me.pageClient, Me.pageNewClient, Me.CompletionWizardPage1})
        Me.wizMain.Size = New System.Drawing.Size(731, 637)
        Me.wizMain.Text = "New Sale"
        Me.wizMain.UseAcceptButton = False
        Me.wizMain.UseCancelButton = False
        Me.wizMain.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'pageSaleCategory
        '
        Me.pageSaleCategory.AllowNext = False
        Me.pageSaleCategory.Controls.Add(Me.lstCategory)
        Me.pageSaleCategory.Controls.Add(Me.txtSearchType)
        Me.pageSaleCategory.Name = "pageSaleCategory"
        Me.pageSaleCategory.Size = New System.Drawing.Size(671, 469)
        Me.pageSaleCategory.Text = "Sale Type"
        '
        'lstCategory
        '
        Me.lstCategory.CheckMode = DevExpress.XtraEditors.CheckMode.[Single]
        Me.lstCategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstCategory.ItemHeight = 38
        Me.lstCategory.Location = New System.Drawing.Point(0, 20)
        Me.lstCategory.Name = "lstCategory"
        Me.lstCategory.Size = New System.Drawing.Size(671, 449)
        Me.lstCategory.TabIndex = 1
        TemplatedItemElement10.AnchorAlignment = DevExpress.Utils.AnchorAlignment.Left
        TemplatedItemElement10.Appearance.Normal.FontSizeDelta = 2
        TemplatedItemElement10.Appearance.Normal.Options.UseFont = True
        TemplatedItemElement10.FieldName = "Title"
        TemplatedItemElement10.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TemplatedItemElement10.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInside
        TemplatedItemElement10.Text = "Title"
        TemplatedItemElement10.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleLeft
        TemplatedItemElement11.FieldName = "Description"
        TemplatedItemElement11.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TemplatedItemElement11.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInside
        TemplatedItemElement11.RowIndex = 1
        TemplatedItemElement11.Text = "Description"
        TemplatedItemElement11.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleLeft
        TemplatedItemElement11.TextLocation = New System.Drawing.Point(5, 0)
        GroupTemplate4.Elements.Add(TemplatedItemElement10)
        GroupTemplate4.Elements.Add(TemplatedItemElement11)
        GroupTemplate4.Name = "main"
        TableRowDefinition7.Length.Value = 19.0R
        TableRowDefinition8.Length.Value = 15.0R
        GroupTemplate4.Rows.Add(TableRowDefinition7)
        GroupTemplate4.Rows.Add(TableRowDefinition8)
        Me.lstCategory.Templates.Add(GroupTemplate4)
        '
        'txtSearchType
        '
        Me.txtSearchType.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtSearchType.Location = New System.Drawing.Point(0, 0)
        Me.txtSearchType.Name = "txtSearchType"
        Me.txtSearchType.Properties.EditValueChangedDelay = 500
        Me.txtSearchType.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.txtSearchType.Properties.NullValuePrompt = "search"
        Me.txtSearchType.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtSearchType.Size = New System.Drawing.Size(671, 20)
        Me.txtSearchType.TabIndex = 2
        '
        'CompletionWizardPage1
        '
        Me.CompletionWizardPage1.Name = "CompletionWizardPage1"
        Me.CompletionWizardPage1.Size = New System.Drawing.Size(671, 469)
        '
        'pageClient
        '
        Me.pageClient.AllowFinish = False
        Me.pageClient.AllowNext = False
        Me.pageClient.Controls.Add(Me.BelnorexClientSelect1)
        Me.pageClient.Name = "pageClient"
        Me.pageClient.Size = New System.Drawing.Size(671, 469)
        Me.pageClient.Text = "Customer"
        '
        'BelnorexClientSelect1
        '
        Me.BelnorexClientSelect1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BelnorexClientSelect1.HideSites = False
        Me.BelnorexClientSelect1.Location = New System.Drawing.Point(0, 0)
        Me.BelnorexClientSelect1.Name = "BelnorexClientSelect1"
        Me.BelnorexClientSelect1.Size = New System.Drawing.Size(671, 469)
        Me.BelnorexClientSelect1.TabIndex = 0
        '
        'pageNewClient
        '
        Me.pageNewClient.AllowFinish = False
        Me.pageNewClient.Controls.Add(Me.editClient)
        Me.pageNewClient.Name = "pageNewClient"
        Me.pageNewClient.Size = New System.Drawing.Size(671, 469)
        Me.pageNewClient.Text = "New Customer"
        '
        'editClient
        '
        Me.editClient.AppearanceTitle.FontSizeDelta = 3
        Me.editClient.AppearanceTitle.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.editClient.AppearanceTitle.Options.UseFont = True
        Me.editClient.Client = Nothing
        Me.editClient.Dock = System.Windows.Forms.DockStyle.Fill
        Me.editClient.Location = New System.Drawing.Point(0, 0)
        Me.editClient.Name = "editClient"
        Me.editClient.ShowBusinessUnit = True
        Me.editClient.ShowCompanyType = True
        Me.editClient.ShowDealer = False
        Me.editClient.ShowIndustry = True
        Me.editClient.ShowPostal = False
        Me.editClient.ShowTitle = False
        Me.editClient.Size = New System.Drawing.Size(671, 469)
        Me.editClient.TabIndex = 0
        Me.editClient.Text = "Client Details"
        '
        'pageDealer
        '
        Me.pageDealer.Controls.Add(Me.lstDealer)
        Me.pageDealer.Controls.Add(Me.txtSearchDealer)
        Me.pageDealer.Name = "pageDealer"
        Me.pageDealer.Size = New System.Drawing.Size(671, 469)
        Me.pageDealer.Text = "Dealer"
        '
        'lstDealer
        '
        Me.lstDealer.CheckMode = DevExpress.XtraEditors.CheckMode.[Single]
        Me.lstDealer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstDealer.ItemHeight = 38
        Me.lstDealer.Location = New System.Drawing.Point(0, 20)
        Me.lstDealer.Name = "lstDealer"
        Me.lstDealer.Size = New System.Drawing.Size(671, 449)
        Me.lstDealer.TabIndex = 2
        TemplatedItemElement12.AnchorAlignment = DevExpress.Utils.AnchorAlignment.Left
        TemplatedItemElement12.Appearance.Normal.FontSizeDelta = 2
        TemplatedItemElement12.Appearance.Normal.Options.UseFont = True
        TemplatedItemElement12.FieldName = "TradingName"
        TemplatedItemElement12.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TemplatedItemElement12.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInside
        TemplatedItemElement12.Text = "TradingName"
        TemplatedItemElement12.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleLeft
        TemplatedItemElement13.FieldName = "Address"
        TemplatedItemElement13.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TemplatedItemElement13.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInside
        TemplatedItemElement13.RowIndex = 1
        TemplatedItemElement13.Text = "Address"
        TemplatedItemElement13.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleLeft
        TemplatedItemElement13.TextLocation = New System.Drawing.Point(5, 0)
        GroupTemplate5.Elements.Add(TemplatedItemElement12)
        GroupTemplate5.Elements.Add(TemplatedItemElement13)
        GroupTemplate5.Name = "main"
        TableRowDefinition9.Length.Value = 19.0R
        TableRowDefinition10.Length.Value = 15.0R
        GroupTemplate5.Rows.Add(TableRowDefinition9)
        GroupTemplate5.Rows.Add(TableRowDefinition10)
        Me.lstDealer.Templates.Add(GroupTemplate5)
        '
        'txtSearchDealer
        '
        Me.txtSearchDealer.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtSearchDealer.Location = New System.Drawing.Point(0, 0)
        Me.txtSearchDealer.Name = "txtSearchDealer"
        Me.txtSearchDealer.Properties.EditValueChangedDelay = 500
        Me.txtSearchDealer.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.txtSearchDealer.Properties.NullValuePrompt = "search"
        Me.txtSearchDealer.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtSearchDealer.Size = New System.Drawing.Size(671, 20)
        Me.txtSearchDealer.TabIndex = 3
        '
        'pageSalePerson
        '
        Me.pageSalePerson.Controls.Add(Me.lstSalePerson)
        Me.pageSalePerson.Controls.Add(Me.txtSearchSalesPerson)
        Me.pageSalePerson.Name = "pageSalePerson"
        Me.pageSalePerson.Size = New System.Drawing.Size(671, 469)
        Me.pageSalePerson.Text = "Sale Person"
        '
        'lstSalePerson
        '
        Me.lstSalePerson.CheckMode = DevExpress.XtraEditors.CheckMode.[Single]
        Me.lstSalePerson.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstSalePerson.ItemHeight = 38
        Me.lstSalePerson.Location = New System.Drawing.Point(0, 20)
        Me.lstSalePerson.Name = "lstSalePerson"
        Me.lstSalePerson.Size = New System.Drawing.Size(671, 449)
        Me.lstSalePerson.TabIndex = 3
        TemplatedItemElement14.AnchorAlignment = DevExpress.Utils.AnchorAlignment.Left
        TemplatedItemElement14.Appearance.Normal.FontSizeDelta = 2
        TemplatedItemElement14.Appearance.Normal.Options.UseFont = True
        TemplatedItemElement14.FieldName = "Fullname"
        TemplatedItemElement14.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TemplatedItemElement14.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInside
        TemplatedItemElement14.Text = "Fullname"
        TemplatedItemElement14.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleLeft
        TemplatedItemElement15.FieldName = "Position"
        TemplatedItemElement15.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TemplatedItemElement15.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInside
        TemplatedItemElement15.RowIndex = 1
        TemplatedItemElement15.Text = "Position"
        TemplatedItemElement15.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleLeft
        TemplatedItemElement15.TextLocation = New System.Drawing.Point(5, 0)
        GroupTemplate6.Elements.Add(TemplatedItemElement14)
        GroupTemplate6.Elements.Add(TemplatedItemElement15)
        GroupTemplate6.Name = "main"
        TableRowDefinition11.Length.Value = 19.0R
        TableRowDefinition12.Length.Value = 15.0R
        GroupTemplate6.Rows.Add(TableRowDefinition11)
        GroupTemplate6.Rows.Add(TableRowDefinition12)
        Me.lstSalePerson.Templates.Add(GroupTemplate6)
        '
        'txtSearchSalesPerson
        '
        Me.txtSearchSalesPerson.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtSearchSalesPerson.Location = New System.Drawing.Point(0, 0)
        Me.txtSearchSalesPerson.Name = "txtSearchSalesPerson"
        Me.txtSearchSalesPerson.Properties.EditValueChangedDelay = 500
        Me.txtSearchSalesPerson.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.txtSearchSalesPerson.Properties.NullValuePrompt = "search"
        Me.txtSearchSalesPerson.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtSearchSalesPerson.Size = New System.Drawing.Size(671, 20)
        Me.txtSearchSalesPerson.TabIndex = 4
        '
        'pageEngagement
        '
        Me.pageEngagement.AllowNext = False
        Me.pageEngagement.Controls.Add(Me.tcEngagement)
        Me.pageEngagement.DescriptionText = "Please select Engagement type"
        Me.pageEngagement.Name = "pageEngagement"
        Me.pageEngagement.Size = New System.Drawing.Size(671, 469)
        Me.pageEngagement.Text = "Engagement Type"
        '
        'tcEngagement
        '
        Me.tcEngagement.AllowDragTilesBetweenGroups = False
        Me.tcEngagement.AppearanceGroupText.FontSizeDelta = 6
        Me.tcEngagement.AppearanceGroupText.Options.UseFont = True
        Me.tcEngagement.AppearanceItem.Normal.BackColor = System.Drawing.Color.Gainsboro
        Me.tcEngagement.AppearanceItem.Normal.BorderColor = System.Drawing.Color.Black
        Me.tcEngagement.AppearanceItem.Normal.FontSizeDelta = 3
        Me.tcEngagement.AppearanceItem.Normal.ForeColor = System.Drawing.Color.Black
        Me.tcEngagement.AppearanceItem.Normal.Options.UseBackColor = True
        Me.tcEngagement.AppearanceItem.Normal.Options.UseBorderColor = True
        Me.tcEngagement.AppearanceItem.Normal.Options.UseFont = True
        Me.tcEngagement.AppearanceItem.Normal.Options.UseForeColor = True
        Me.tcEngagement.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcEngagement.Groups.Add(Me.groupTelstra)
        Me.tcEngagement.Groups.Add(Me.groupDirect)
        Me.tcEngagement.ItemSize = 130
        Me.tcEngagement.Location = New System.Drawing.Point(0, 0)
        Me.tcEngagement.MaxId = 5
        Me.tcEngagement.Name = "tcEngagement"
        Me.tcEngagement.ScrollMode = DevExpress.XtraEditors.TileControlScrollMode.ScrollBar
        Me.tcEngagement.ShowGroupText = True
        Me.tcEngagement.Size = New System.Drawing.Size(671, 469)
        Me.tcEngagement.TabIndex = 0
        Me.tcEngagement.Text = "TileControl1"
        '
        'groupTelstra
        '
        Me.groupTelstra.Name = "groupTelstra"
        Me.groupTelstra.Text = "Telstra Product"
        '
        'groupDirect
        '
        Me.groupDirect.Name = "groupDirect"
        Me.groupDirect.Text = "BRALEDOR & Partner Products"
        '
        'pageSaleType
        '
        Me.pageSaleType.Controls.Add(Me.tcSaleType)
        Me.pageSaleType.Name = "pageSaleType"
        Me.pageSaleType.Size = New System.Drawing.Size(671, 469)
        Me.pageSaleType.Text = "Sale Type"
        '
        'tcSaleType
        '
        Me.tcSaleType.AllowDragTilesBetweenGroups = False
        Me.tcSaleType.AppearanceGroupText.FontSizeDelta = 6
        Me.tcSaleType.AppearanceGroupText.Options.UseFont = True
        Me.tcSaleType.AppearanceItem.Normal.BackColor = System.Drawing.Color.Gainsboro
        Me.tcSaleType.AppearanceItem.Normal.BorderColor = System.Drawing.Color.Black
        Me.tcSaleType.AppearanceItem.Normal.FontSizeDelta = 3
        Me.tcSaleType.AppearanceItem.Normal.ForeColor = System.Drawing.Color.Black
        Me.tcSaleType.AppearanceItem.Normal.Options.UseBackColor = True
        Me.tcSaleType.AppearanceItem.Normal.Options.UseBorderColor = True
        Me.tcSaleType.AppearanceItem.Normal.Options.UseFont = True
        Me.tcSaleType.AppearanceItem.Normal.Options.UseForeColor = True
        Me.tcSaleType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcSaleType.Groups.Add(Me.groupSaleType)
        Me.tcSaleType.Location = New System.Drawing.Point(0, 0)
        Me.tcSaleType.MaxId = 5
        Me.tcSaleType.Name = "tcSaleType"
        Me.tcSaleType.ShowGroupText = True
        Me.tcSaleType.Size = New System.Drawing.Size(671, 469)
        Me.tcSaleType.TabIndex = 1
        Me.tcSaleType.Text = "TileControl2"
        '
        'groupSaleType
        '
        Me.groupSaleType.Items.Add(Me.tileOpportunity)
        Me.groupSaleType.Items.Add(Me.tileSale)
        Me.groupSaleType.Name = "groupSaleType"
        Me.groupSaleType.Text = "Sale Type"
        '
        'tileOpportunity
        '
        Me.tileOpportunity.AllowGlyphSkinning = DevExpress.Utils.[DefaultBoolean].[False]
        tileItemElement20.Text = "Sale Opportunity"
        tileItemElement21.AnchorAlignment = DevExpress.Utils.AnchorAlignment.TopRight
        tileItemElement21.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomRight
        tileItemElement21.ImageOptions.SvgImage = Belnorex.Resources.Images.SaleOpportunitySvg
        tileItemElement21.Text = ""
        tileItemElement22.AnchorElementIndex = 0
        tileItemElement22.Appearance.Normal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        tileItemElement22.Appearance.Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        tileItemElement22.Appearance.Normal.Options.UseFont = True
        tileItemElement22.Appearance.Normal.Options.UseForeColor = True
        tileItemElement22.Text = "Incoming Lead or Active Quote, track the opportunity prior to customer acceptanc" & _
    "e and Sale creation"
        Me.tileOpportunity.Elements.Add(tileItemElement20)
        Me.tileOpportunity.Elements.Add(tileItemElement21)
        Me.tileOpportunity.Elements.Add(tileItemElement22)
        Me.tileOpportunity.Id = 1
        Me.tileOpportunity.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.tileOpportunity.Name = "tileOpportunity"
        '
        'tileSale
        '
        tileItemElement23.Text = "Sale Order"
        tileItemElement24.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomRight
        tileItemElement24.ImageOptions.SvgImage = Belnorex.Resources.Images.SaleSvg
        tileItemElement24.Text = ""
        tileItemElement25.AnchorElementIndex = 0
        tileItemElement25.Appearance.Normal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        tileItemElement25.Appearance.Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        tileItemElement25.Appearance.Normal.Options.UseFont = True
        tileItemElement25.Appearance.Normal.Options.UseForeColor = True
        tileItemElement25.Text = "Quote is confirmed/accepted and Sale is ready to start being processed"
        Me.tileSale.Elements.Add(tileItemElement23)
        Me.tileSale.Elements.Add(tileItemElement24)
        Me.tileSale.Elements.Add(tileItemElement25)
        Me.tileSale.Id = 2
        Me.tileSale.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.tileSale.Name = "tileSale"
        '
        'frmSaleNew
        '
        Me.AdornerUIManager1.Owner = Me
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(731, 637)
        Me.Controls.Add(Me.wizMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSaleNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Sale"
        CType(Me.wizMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wizMain.ResumeLayout(False)
        Me.pageSaleCategory.ResumeLayout(False)
        CType(Me.lstCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSearchType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageClient.ResumeLayout(False)
        Me.pageNewClient.ResumeLayout(False)
        Me.pageDealer.ResumeLayout(False)
        CType(Me.lstDealer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSearchDealer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageSalePerson.ResumeLayout(False)
        CType(Me.lstSalePerson, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSearchSalesPerson.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageEngagement.ResumeLayout(False)
        Me.pageSaleType.ResumeLayout(False)
        CType(Me.AdornerUIManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wizMain As Belnorex.xUi.BelnorexWizardControl
    Friend WithEvents pageSaleCategory As DevExpress.XtraWizard.WizardPage
    Friend WithEvents CompletionWizardPage1 As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents pageClient As DevExpress.XtraWizard.WizardPage
    Friend WithEvents AdornerUIManager1 As DevExpress.Utils.VisualEffects.AdornerUIManager
    Friend WithEvents BelnorexClientSelect1 As BelnorexClientSelect
    Friend WithEvents lstCategory As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents pageNewClient As DevExpress.XtraWizard.WizardPage
    Friend WithEvents editClient As BelnorexClientSimpleEdit
    Friend WithEvents pageDealer As DevExpress.XtraWizard.WizardPage
    Friend WithEvents lstDealer As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents txtSearchType As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSearchDealer As DevExpress.XtraEditors.TextEdit
    Friend WithEvents pageSalePerson As DevExpress.XtraWizard.WizardPage
    Friend WithEvents lstSalePerson As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents txtSearchSalesPerson As DevExpress.XtraEditors.TextEdit
    Friend WithEvents pageEngagement As DevExpress.XtraWizard.WizardPage
    Friend WithEvents tcEngagement As DevExpress.XtraEditors.TileControl
    Friend WithEvents groupTelstra As DevExpress.XtraEditors.TileGroup
    Friend WithEvents groupDirect As DevExpress.XtraEditors.TileGroup
    Friend WithEvents pageSaleType As DevExpress.XtraWizard.WizardPage
    Friend WithEvents tcSaleType As DevExpress.XtraEditors.TileControl
    Friend WithEvents groupSaleType As DevExpress.XtraEditors.TileGroup
    Friend WithEvents tileSale As DevExpress.XtraEditors.TileItem
    Friend WithEvents tileOpportunity As DevExpress.XtraEditors.TileItem
End Class
