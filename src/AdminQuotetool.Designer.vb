<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdminQuotetool
    Inherits AdminDetailBase

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdminQuotetool))
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.txtDescription = New DevExpress.XtraEditors.MemoEdit()
        Me.picImage = New DevExpress.XtraEditors.PictureEdit()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.lstManufacturer = New Belnorex.BelnorexListEdit()
        Me.btnDownload = New DevExpress.XtraEditors.SimpleButton()
        Me.btnUpload = New DevExpress.XtraEditors.SimpleButton()
        Me.txtFolderLocation = New DevExpress.XtraEditors.TextEdit()
        Me.txtFilename = New DevExpress.XtraEditors.TextEdit()
        Me.lblFile = New DevExpress.XtraEditors.LabelControl()
        Me.btnDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.luTypeFilter = New DevExpress.XtraEditors.LookUpEdit()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.txtTitle = New DevExpress.XtraEditors.TextEdit()
        Me.btnAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.lstCategory = New DevExpress.XtraEditors.ListBoxControl()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAdd = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgDetail = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lciSave = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCancel = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDelete = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgToolFile = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciUpload = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFileLabel = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciManufacturer = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSaveClose = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciTitle = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFolderLocation = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFilename = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciImage = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDescription = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picImage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFolderLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilename.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luTypeFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgToolFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciUpload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFileLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciManufacturer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSaveClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFolderLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFilename, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.AllowDrop = True
        Me.LayoutControl1.Controls.Add(Me.txtDescription)
        Me.LayoutControl1.Controls.Add(Me.picImage)
        Me.LayoutControl1.Controls.Add(Me.btnClose)
        Me.LayoutControl1.Controls.Add(Me.lstManufacturer)
        Me.LayoutControl1.Controls.Add(Me.btnDownload)
        Me.LayoutControl1.Controls.Add(Me.btnUpload)
        Me.LayoutControl1.Controls.Add(Me.txtFolderLocation)
        Me.LayoutControl1.Controls.Add(Me.txtFilename)
        Me.LayoutControl1.Controls.Add(Me.lblFile)
        Me.LayoutControl1.Controls.Add(Me.btnDelete)
        Me.LayoutControl1.Controls.Add(Me.luTypeFilter)
        Me.LayoutControl1.Controls.Add(Me.btnCancel)
        Me.LayoutControl1.Controls.Add(Me.txtTitle)
        Me.LayoutControl1.Controls.Add(Me.btnAdd)
        Me.LayoutControl1.Controls.Add(Me.lstCategory)
        Me.LayoutControl1.Controls.Add(Me.btnSave)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(706, 503)
        Me.LayoutControl1.TabIndex = 1
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(443, 152)
        Me.txtDescription.MinimumSize = New System.Drawing.Size(0, 48)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Properties.LinesCount = 2
        Me.txtDescription.Properties.MaxLength = 255
        Me.txtDescription.Size = New System.Drawing.Size(251, 48)
        Me.txtDescription.StyleController = Me.LayoutControl1
        Me.txtDescription.TabIndex = 26
        '
        'picImage
        '
        Me.picImage.Location = New System.Drawing.Point(443, 100)
        Me.picImage.MinimumSize = New System.Drawing.Size(48, 48)
        Me.picImage.Name = "picImage"
        Me.picImage.Properties.InitialImageOptions.Image = CType(resources.GetObject("picImage.Properties.InitialImageOptions.Image"), System.Drawing.Image)
        Me.picImage.Properties.PictureStoreMode = DevExpress.XtraEditors.Controls.PictureStoreMode.Image
        Me.picImage.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.picImage.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.picImage.Size = New System.Drawing.Size(251, 48)
        Me.picImage.StyleController = Me.LayoutControl1
        Me.picImage.TabIndex = 25
        Me.picImage.ToolTip = "Image up to 48x48, will be resized if bigger."
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(471, 12)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(110, 22)
        Me.btnClose.StyleController = Me.LayoutControl1
        Me.btnClose.TabIndex = 22
        Me.btnClose.Text = "Save && Close"
        '
        'lstManufacturer
        '
        Me.lstManufacturer.BaseCollection = Nothing
        Me.lstManufacturer.DisplayMember = ""
        Me.lstManufacturer.IsReadOnly = False
        Me.lstManufacturer.Location = New System.Drawing.Point(363, 311)
        Me.lstManufacturer.Name = "lstManufacturer"
        Me.lstManufacturer.SelectedCollection = Nothing
        Me.lstManufacturer.Size = New System.Drawing.Size(331, 169)
        Me.lstManufacturer.TabIndex = 23
        '
        'btnDownload
        '
        Me.btnDownload.ImageOptions.Image = Global.Belnorex.Resources.Images.Import16
        Me.btnDownload.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDownload.Location = New System.Drawing.Point(363, 269)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(171, 22)
        Me.btnDownload.StyleController = Me.LayoutControl1
        Me.btnDownload.TabIndex = 20
        Me.btnDownload.Text = "Save File from Server"
        '
        'btnUpload
        '
        Me.btnUpload.ImageOptions.Image = Global.Belnorex.Resources.Images.Export16
        Me.btnUpload.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnUpload.Location = New System.Drawing.Point(538, 269)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(156, 22)
        Me.btnUpload.StyleController = Me.LayoutControl1
        Me.btnUpload.TabIndex = 19
        Me.btnUpload.Text = "Send File to Server"
        '
        'txtFolderLocation
        '
        Me.txtFolderLocation.Location = New System.Drawing.Point(443, 204)
        Me.txtFolderLocation.Name = "txtFolderLocation"
        Me.txtFolderLocation.Size = New System.Drawing.Size(251, 20)
        Me.txtFolderLocation.StyleController = Me.LayoutControl1
        Me.txtFolderLocation.TabIndex = 18
        '
        'txtFilename
        '
        Me.txtFilename.Location = New System.Drawing.Point(443, 228)
        Me.txtFilename.Name = "txtFilename"
        Me.txtFilename.Size = New System.Drawing.Size(251, 20)
        Me.txtFilename.StyleController = Me.LayoutControl1
        Me.txtFilename.TabIndex = 17
        '
        'lblFile
        '
        Me.lblFile.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblFile.Location = New System.Drawing.Point(363, 252)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(331, 13)
        Me.lblFile.StyleController = Me.LayoutControl1
        Me.lblFile.TabIndex = 22
        Me.lblFile.Text = "LabelControl1"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(363, 38)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(331, 22)
        Me.btnDelete.StyleController = Me.LayoutControl1
        Me.btnDelete.TabIndex = 21
        Me.btnDelete.Text = "Delete Tool/Collateral"
        '
        'luTypeFilter
        '
        Me.luTypeFilter.Location = New System.Drawing.Point(68, 38)
        Me.luTypeFilter.Name = "luTypeFilter"
        Me.luTypeFilter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luTypeFilter.Size = New System.Drawing.Size(286, 20)
        Me.luTypeFilter.StyleController = Me.LayoutControl1
        Me.luTypeFilter.TabIndex = 16
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(585, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(109, 22)
        Me.btnCancel.StyleController = Me.LayoutControl1
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(443, 76)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(251, 20)
        Me.txtTitle.StyleController = Me.LayoutControl1
        Me.txtTitle.TabIndex = 7
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(12, 12)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(342, 22)
        Me.btnAdd.StyleController = Me.LayoutControl1
        Me.btnAdd.TabIndex = 5
        Me.btnAdd.Text = "Add New <Tool>"
        '
        'lstCategory
        '
        Me.lstCategory.Location = New System.Drawing.Point(12, 62)
        Me.lstCategory.Name = "lstCategory"
        Me.lstCategory.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstCategory.Size = New System.Drawing.Size(342, 429)
        Me.lstCategory.StyleController = Me.LayoutControl1
        Me.lstCategory.TabIndex = 4
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(363, 12)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(104, 22)
        Me.btnSave.StyleController = Me.LayoutControl1
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "Save"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.lciAdd, Me.lcgDetail, Me.LayoutControlItem3, Me.SplitterItem1})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(706, 503)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.lstCategory
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 50)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(346, 433)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'lciAdd
        '
        Me.lciAdd.Control = Me.btnAdd
        Me.lciAdd.CustomizationFormText = "LayoutControlItem2"
        Me.lciAdd.Location = New System.Drawing.Point(0, 0)
        Me.lciAdd.Name = "lciAdd"
        Me.lciAdd.Size = New System.Drawing.Size(346, 26)
        Me.lciAdd.TextSize = New System.Drawing.Size(0, 0)
        Me.lciAdd.TextVisible = False
        '
        'lcgDetail
        '
        Me.lcgDetail.CustomizationFormText = "LayoutControlGroup2"
        Me.lcgDetail.GroupBordersVisible = False
        Me.lcgDetail.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem3, Me.lciSave, Me.lciCancel, Me.lciDelete, Me.lcgToolFile, Me.lciManufacturer, Me.lciSaveClose, Me.EmptySpaceItem1, Me.LayoutControlGroup2})
        Me.lcgDetail.Location = New System.Drawing.Point(351, 0)
        Me.lcgDetail.Name = "lcgDetail"
        Me.lcgDetail.Size = New System.Drawing.Size(335, 483)
        Me.lcgDetail.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.CustomizationFormText = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(0, 52)
        Me.EmptySpaceItem3.MaxSize = New System.Drawing.Size(0, 12)
        Me.EmptySpaceItem3.MinSize = New System.Drawing.Size(10, 12)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(335, 12)
        Me.EmptySpaceItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'lciSave
        '
        Me.lciSave.Control = Me.btnSave
        Me.lciSave.CustomizationFormText = "Save"
        Me.lciSave.Location = New System.Drawing.Point(0, 0)
        Me.lciSave.Name = "lciSave"
        Me.lciSave.Size = New System.Drawing.Size(108, 26)
        Me.lciSave.Text = "Save"
        Me.lciSave.TextSize = New System.Drawing.Size(0, 0)
        Me.lciSave.TextVisible = False
        '
        'lciCancel
        '
        Me.lciCancel.Control = Me.btnCancel
        Me.lciCancel.CustomizationFormText = "lciCancel"
        Me.lciCancel.Location = New System.Drawing.Point(222, 0)
        Me.lciCancel.Name = "lciCancel"
        Me.lciCancel.Size = New System.Drawing.Size(113, 26)
        Me.lciCancel.TextSize = New System.Drawing.Size(0, 0)
        Me.lciCancel.TextVisible = False
        '
        'lciDelete
        '
        Me.lciDelete.Control = Me.btnDelete
        Me.lciDelete.CustomizationFormText = "lciDelete"
        Me.lciDelete.Location = New System.Drawing.Point(0, 26)
        Me.lciDelete.Name = "lciDelete"
        Me.lciDelete.Size = New System.Drawing.Size(335, 26)
        Me.lciDelete.TextSize = New System.Drawing.Size(0, 0)
        Me.lciDelete.TextVisible = False
        '
        'lcgToolFile
        '
        Me.lcgToolFile.CustomizationFormText = "lcgToolFile"
        Me.lcgToolFile.GroupBordersVisible = False
        Me.lcgToolFile.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4, Me.lciUpload, Me.lciFileLabel})
        Me.lcgToolFile.Location = New System.Drawing.Point(0, 240)
        Me.lcgToolFile.Name = "lcgToolFile"
        Me.lcgToolFile.Size = New System.Drawing.Size(335, 43)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.btnDownload
        Me.LayoutControlItem4.CustomizationFormText = "LayoutControlItem4"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 17)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(175, 26)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'lciUpload
        '
        Me.lciUpload.Control = Me.btnUpload
        Me.lciUpload.CustomizationFormText = "lciUpload"
        Me.lciUpload.Location = New System.Drawing.Point(175, 17)
        Me.lciUpload.Name = "lciUpload"
        Me.lciUpload.Size = New System.Drawing.Size(160, 26)
        Me.lciUpload.TextSize = New System.Drawing.Size(0, 0)
        Me.lciUpload.TextVisible = False
        '
        'lciFileLabel
        '
        Me.lciFileLabel.Control = Me.lblFile
        Me.lciFileLabel.CustomizationFormText = "lciFileLabel"
        Me.lciFileLabel.Location = New System.Drawing.Point(0, 0)
        Me.lciFileLabel.Name = "lciFileLabel"
        Me.lciFileLabel.Size = New System.Drawing.Size(335, 17)
        Me.lciFileLabel.TextSize = New System.Drawing.Size(0, 0)
        Me.lciFileLabel.TextVisible = False
        '
        'lciManufacturer
        '
        Me.lciManufacturer.Control = Me.lstManufacturer
        Me.lciManufacturer.CustomizationFormText = "Assign Quote Tool to Manufacturer"
        Me.lciManufacturer.Location = New System.Drawing.Point(0, 283)
        Me.lciManufacturer.Name = "lciManufacturer"
        Me.lciManufacturer.Size = New System.Drawing.Size(335, 189)
        Me.lciManufacturer.Text = "Assign Quote Tool to Manufacturer"
        Me.lciManufacturer.TextLocation = DevExpress.Utils.Locations.Top
        Me.lciManufacturer.TextSize = New System.Drawing.Size(168, 13)
        '
        'lciSaveClose
        '
        Me.lciSaveClose.Control = Me.btnClose
        Me.lciSaveClose.CustomizationFormText = "LayoutControlItem5"
        Me.lciSaveClose.Location = New System.Drawing.Point(108, 0)
        Me.lciSaveClose.Name = "lciSaveClose"
        Me.lciSaveClose.Size = New System.Drawing.Size(114, 26)
        Me.lciSaveClose.TextSize = New System.Drawing.Size(0, 0)
        Me.lciSaveClose.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 472)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(335, 11)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.CustomizationFormText = "LayoutControlGroup2"
        Me.LayoutControlGroup2.GroupBordersVisible = False
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciTitle, Me.lciFolderLocation, Me.lciFilename, Me.lciImage, Me.lciDescription})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 64)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(335, 176)
        '
        'lciTitle
        '
        Me.lciTitle.Control = Me.txtTitle
        Me.lciTitle.CustomizationFormText = "Title:"
        Me.lciTitle.Location = New System.Drawing.Point(0, 0)
        Me.lciTitle.Name = "lciTitle"
        Me.lciTitle.Size = New System.Drawing.Size(335, 24)
        Me.lciTitle.Text = "Title:"
        Me.lciTitle.TextSize = New System.Drawing.Size(77, 13)
        '
        'lciFolderLocation
        '
        Me.lciFolderLocation.Control = Me.txtFolderLocation
        Me.lciFolderLocation.CustomizationFormText = "Folder Location:"
        Me.lciFolderLocation.Location = New System.Drawing.Point(0, 128)
        Me.lciFolderLocation.Name = "lciFolderLocation"
        Me.lciFolderLocation.Size = New System.Drawing.Size(335, 24)
        Me.lciFolderLocation.Text = "Folder Location:"
        Me.lciFolderLocation.TextSize = New System.Drawing.Size(77, 13)
        '
        'lciFilename
        '
        Me.lciFilename.Control = Me.txtFilename
        Me.lciFilename.CustomizationFormText = "File:"
        Me.lciFilename.Location = New System.Drawing.Point(0, 152)
        Me.lciFilename.Name = "lciFilename"
        Me.lciFilename.Size = New System.Drawing.Size(335, 24)
        Me.lciFilename.Text = "File:"
        Me.lciFilename.TextSize = New System.Drawing.Size(77, 13)
        '
        'lciImage
        '
        Me.lciImage.Control = Me.picImage
        Me.lciImage.Location = New System.Drawing.Point(0, 24)
        Me.lciImage.Name = "lciImage"
        Me.lciImage.Size = New System.Drawing.Size(335, 52)
        Me.lciImage.Text = "Image:"
        Me.lciImage.TextSize = New System.Drawing.Size(77, 13)
        Me.lciImage.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'lciDescription
        '
        Me.lciDescription.Control = Me.txtDescription
        Me.lciDescription.Location = New System.Drawing.Point(0, 76)
        Me.lciDescription.Name = "lciDescription"
        Me.lciDescription.Size = New System.Drawing.Size(335, 52)
        Me.lciDescription.Text = "Description:"
        Me.lciDescription.TextSize = New System.Drawing.Size(77, 13)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.luTypeFilter
        Me.LayoutControlItem3.CustomizationFormText = "Tool Type:"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(346, 24)
        Me.LayoutControlItem3.Text = "Tool Type:"
        Me.LayoutControlItem3.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AlignLocal
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(51, 13)
        Me.LayoutControlItem3.TextToControlDistance = 5
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.CustomizationFormText = "SplitterItem1"
        Me.SplitterItem1.Location = New System.Drawing.Point(346, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(5, 483)
        '
        'AdminQuotetool
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Name = "AdminQuotetool"
        Me.Size = New System.Drawing.Size(706, 531)
        Me.Controls.SetChildIndex(Me.LayoutControl1, 0)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picImage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFolderLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilename.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luTypeFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgToolFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciUpload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFileLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciManufacturer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSaveClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFolderLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFilename, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
	Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents txtTitle As DevExpress.XtraEditors.TextEdit
	Friend WithEvents btnAdd As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents lstCategory As DevExpress.XtraEditors.ListBoxControl
	Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
	Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents lciAdd As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
	Friend WithEvents lcgDetail As DevExpress.XtraLayout.LayoutControlGroup
	Friend WithEvents lciTitle As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
	Friend WithEvents lciSave As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents lciCancel As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents luTypeFilter As DevExpress.XtraEditors.LookUpEdit
	Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents txtFilename As DevExpress.XtraEditors.TextEdit
	Friend WithEvents lciFilename As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents btnDownload As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents btnUpload As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents txtFolderLocation As DevExpress.XtraEditors.TextEdit
	Friend WithEvents lciFolderLocation As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents lciUpload As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents btnDelete As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents lciDelete As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents lblFile As DevExpress.XtraEditors.LabelControl
	Friend WithEvents lciFileLabel As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents lcgToolFile As DevExpress.XtraLayout.LayoutControlGroup
	Friend WithEvents lstManufacturer As Belnorex.BelnorexListEdit
	Friend WithEvents lciManufacturer As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents lciSaveClose As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
	Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
	Friend WithEvents picImage As DevExpress.XtraEditors.PictureEdit
	Friend WithEvents lciImage As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents txtDescription As DevExpress.XtraEditors.MemoEdit
	Friend WithEvents lciDescription As DevExpress.XtraLayout.LayoutControlItem

End Class
