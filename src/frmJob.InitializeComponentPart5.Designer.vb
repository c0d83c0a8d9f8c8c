Imports DevExpress.XtraLayout

Partial Class frmJob
    Inherits Belnorex.xUi.BaseDetailForm 

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJob))
        Me.hideContainerBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.hideContainerBottom.Location = New System.Drawing.Point(0, 633)
        Me.hideContainerBottom.Name = "hideContainerBottom"
        Me.hideContainerBottom.Size = New System.Drawing.Size(944, 20)
        Me.DockPanel2.Controls.Add(Me.DockPanel2_Container)
        Me.DockPanel2.Dock = DevExpress.XtraBars.Docking.DockingStyle.Bottom
        Me.DockPanel2.ID = New System.Guid("4cef9c70-3a22-4862-a5c9-95e44653e676")
        Me.DockPanel2.ImageIndex = 1
        Me.DockPanel2.Location = New System.Drawing.Point(0, 0)
        Me.DockPanel2.Name = "DockPanel2"
        Me.DockPanel2.OriginalSize = New System.Drawing.Size(200, 182)
        Me.DockPanel2.SavedDock = DevExpress.XtraBars.Docking.DockingStyle.Bottom
        Me.DockPanel2.SavedIndex = 0
        Me.DockPanel2.Size = New System.Drawing.Size(944, 182)
        Me.DockPanel2.Text = "Client Related Information"
        Me.DockPanel2.Visibility = DevExpress.XtraBars.Docking.DockVisibility.AutoHide
        '
        'DockPanel2_Container
        '
        Me.DockPanel2_Container.Controls.Add(Me.XtraTabControl2)
        Me.DockPanel2_Container.Location = New System.Drawing.Point(4, 23)
        Me.DockPanel2_Container.Name = "DockPanel2_Container"
        Me.DockPanel2_Container.Size = New System.Drawing.Size(936, 155)
        Me.DockPanel2_Container.TabIndex = 0
        '
        'XtraTabControl2
        '
        Me.XtraTabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl2.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl2.Name = "XtraTabControl2"
        Me.XtraTabControl2.SelectedTabPage = Me.XtraTabPage3
        Me.XtraTabControl2.Size = New System.Drawing.Size(936, 155)
        Me.XtraTabControl2.TabIndex = 0
        Me.XtraTabControl2.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage3, Me.XtraTabPage4, Me.XtraTabPage5, Me.XtraTabPage6, Me.XtraTabPage7})
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.grdClientNotes)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(931, 130)
        Me.XtraTabPage3.Text = "Notes"
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.BelnorexGridClientRemoteAccess1)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(931, 130)
        Me.XtraTabPage4.Text = "Remote Access Details"
        '
        'XtraTabPage5
        '
        Me.XtraTabPage5.Controls.Add(Me.BelnorexGridClientSiteNote1)
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.Size = New System.Drawing.Size(931, 130)
        Me.XtraTabPage5.Text = "Site Specific Notes"
        '
        'XtraTabPage6
        '
        Me.XtraTabPage6.Controls.Add(Me.BelnorexGridAsset1)
        Me.XtraTabPage6.Name = "XtraTabPage6"
        Me.XtraTabPage6.Size = New System.Drawing.Size(931, 130)
        Me.XtraTabPage6.Text = "Assets"
        '
        'XtraTabPage7
        '
        Me.XtraTabPage7.AutoScroll = True
        Me.XtraTabPage7.Controls.Add(Me.LabelControl12)
        Me.XtraTabPage7.Controls.Add(Me.LabelControl11)
        Me.XtraTabPage7.Controls.Add(Me.LabelControl10)
        Me.XtraTabPage7.Controls.Add(Me.txtOldAgreementStatus)
        Me.XtraTabPage7.Controls.Add(Me.txtOldAgreement)
        Me.XtraTabPage7.Controls.Add(Me.txtOldAgreementExpiry)
        Me.XtraTabPage7.Name = "XtraTabPage7"
        Me.XtraTabPage7.Size = New System.Drawing.Size(931, 130)
        Me.XtraTabPage7.Text = "Client Agreements (OBSOLETE)"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(8, 58)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl12.TabIndex = 41
        Me.LabelControl12.Text = "Expiry"
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(8, 32)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl11.TabIndex = 40
        Me.LabelControl11.Text = "Agreement"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(8, 6)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(31, 13)
        Me.LabelControl10.TabIndex = 39
        Me.LabelControl10.Text = "Status"
        '
        'DockPanel1
        '
        Me.DockPanel1.Controls.Add(Me.DockPanel1_Container)
        Me.DockPanel1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Bottom
        Me.DockPanel1.FloatSize = New System.Drawing.Size(391, 338)
        Me.DockPanel1.ID = New System.Guid("8063af14-7048-43e3-b5e8-a85b770a0289")
        Me.DockPanel1.ImageIndex = 0
        Me.DockPanel1.Location = New System.Drawing.Point(0, 385)
        Me.DockPanel1.Name = "DockPanel1"
        Me.DockPanel1.OriginalSize = New System.Drawing.Size(200, 246)
        Me.DockPanel1.SavedDock = DevExpress.XtraBars.Docking.DockingStyle.Bottom
        Me.DockPanel1.SavedIndex = 0
        Me.DockPanel1.Size = New System.Drawing.Size(944, 246)
        Me.DockPanel1.Text = "Related Sale #####"
        Me.DockPanel1.Visibility = DevExpress.XtraBars.Docking.DockVisibility.Hidden
        '
        'DockPanel1_Container
        '
        Me.DockPanel1_Container.Controls.Add(Me.XtraTabControl1)
        Me.DockPanel1_Container.Location = New System.Drawing.Point(3, 25)
        Me.DockPanel1_Container.Name = "DockPanel1_Container"
        Me.DockPanel1_Container.Size = New System.Drawing.Size(938, 218)
        Me.DockPanel1_Container.TabIndex = 0
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(938, 218)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage8})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.grdSaleNotes)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(933, 193)
        Me.XtraTabPage1.Text = "Notes"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.grdSaleMaterials)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(933, 193)
        Me.XtraTabPage2.Text = "Materials"
        '
        'XtraTabPage8
        '
        Me.XtraTabPage8.Controls.Add(Me.grdSaleAttachment)
        Me.XtraTabPage8.Name = "XtraTabPage8"
        Me.XtraTabPage8.Size = New System.Drawing.Size(933, 193)
        Me.XtraTabPage8.Text = "Attachments"
        '
        'grdSaleAttachment
        '
        Me.grdSaleAttachment.DetailItem = Nothing
        Me.grdSaleAttachment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdSaleAttachment.IsReadOnly = False
        Me.grdSaleAttachment.Location = New System.Drawing.Point(0, 0)
        Me.grdSaleAttachment.Name = "grdSaleAttachment"
        Me.grdSaleAttachment.Size = New System.Drawing.Size(933, 193)
        Me.grdSaleAttachment.TabIndex = 0
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ImageCollection1.Images.SetKeyName(0, "sign_dollar_16.png")
        Me.ImageCollection1.Images.SetKeyName(1, "partner_16.png")
        '
        'frmJob
        '
        Me.Category = Belnorex.xUi.BaseForm.FormCategory.Iteration
        Me.ClientSize = New System.Drawing.Size(944, 653)
        Me.Controls.Add(Me.lcMain)
        Me.Controls.Add(Me.hideContainerBottom)
        Me.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HeaderTitle = "Job Viewer"
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IconPNG = Global.Belnorex.Resources.Images.Service16
        Me.LayoutControl = Me.lcMain
        Me.Name = "frmJob"
        Me.Text = "Job loading..."
        Me.Controls.SetChildIndex(Me.hideContainerBottom, 0)
        Me.Controls.SetChildIndex(Me.lcMain, 0)
        CType(Me.baseErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.lcMain.ResumeLayout(False)
        CType(Me.tluStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceReference.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luBillFromDealer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.txtActionCost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalGP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalSell.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtActionSell.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalCost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExpenseGP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtActionGP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExpenseSell.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaterialCost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExpenseCost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaterialSell.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaterialGP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuotedPrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalSalePrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContractExpiry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContractCoverage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRelatedJobs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvRelatedJobs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVendorEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVendorFax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVendorAltPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVendorPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVendorName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContact2Email.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContact2Fax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContact2AltPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContact2Phone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContact2Name.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSRSetTravel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSRMinimum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSRTelAssist.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSRTravelKM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSRTravel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSRHourly.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSRCallout.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompleted.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLogged.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luWebCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luWebStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVendorPartsSentTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVendorPartsSent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVendorPartsArrived.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCurrentETAComment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVendorRef.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClientRef.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btneAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luDealer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContact1Email.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContact1Fax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContact1AltPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContact1Phone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContact1Name.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteRequiredBy.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteRequiredBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteCurrentETA.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteCurrentETA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luVendor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luSLA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luMasterJob.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luTechAssigned.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdWorkItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvWorkItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConfirmedOn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSalesPerson.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContractType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabgroupMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciMasterJob, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciIsMasterJob, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lgSale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSalesPerson, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciJobRevenue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciVendorEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciVendorFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciVendorAltPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciVendorPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciVendorName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciContact2Email, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciContact2Fax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciContact2AltPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciContact2Phone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciContact2Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabNote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgSite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciBillFromDealer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInvoiceReference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcsSiteDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgDates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciConfirmed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcsDateAssign, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgAssign, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOldAgreementExpiry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOldAgreement.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOldAgreementStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mnuConfirmed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.hideContainerBottom.ResumeLayout(False)
        Me.DockPanel2.ResumeLayout(False)
        Me.DockPanel2_Container.ResumeLayout(False)
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl2.ResumeLayout(False)
        Me.XtraTabPage3.ResumeLayout(False)
        Me.XtraTabPage4.ResumeLayout(False)
        Me.XtraTabPage5.ResumeLayout(False)
        Me.XtraTabPage6.ResumeLayout(False)
        Me.XtraTabPage7.ResumeLayout(False)
        Me.XtraTabPage7.PerformLayout()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DockPanel1.ResumeLayout(False)
        Me.DockPanel1_Container.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage2.ResumeLayout(False)
        Me.XtraTabPage8.ResumeLayout(False)
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
