Partial Public Class frmJob
    Inherits xUi.BaseDetailForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        lciVendorFax.Name = "lciVendorFax"
        lciVendorFax.Size = New System.Drawing.Size(290, 24)
        lciVendorFax.Text = "Fax"
        lciVendorFax.TextSize = New System.Drawing.Size(100, 13)
        '
        'lciVendorAltPhone
        '
        lciVendorAltPhone.Control = txtVendorAltPhone
        lciVendorAltPhone.CustomizationFormText = "Alt Phone"
        lciVendorAltPhone.Location = New System.Drawing.Point(0, 48)
        lciVendorAltPhone.Name = "lciVendorAltPhone"
        lciVendorAltPhone.Size = New System.Drawing.Size(290, 24)
        lciVendorAltPhone.Text = "Alt Phone"
        lciVendorAltPhone.TextSize = New System.Drawing.Size(100, 13)
        '
        'lciVendorPhone
        '
        lciVendorPhone.Control = txtVendorPhone
        lciVendorPhone.CustomizationFormText = "Phone"
        lciVendorPhone.Location = New System.Drawing.Point(0, 24)
        lciVendorPhone.Name = "lciVendorPhone"
        lciVendorPhone.Size = New System.Drawing.Size(290, 24)
        lciVendorPhone.Text = "Phone"
        lciVendorPhone.TextSize = New System.Drawing.Size(100, 13)
        '
        'lciVendorName
        '
        lciVendorName.Control = txtVendorName
        lciVendorName.CustomizationFormText = "Name"
        lciVendorName.Location = New System.Drawing.Point(0, 0)
        lciVendorName.Name = "lciVendorName"
        lciVendorName.Size = New System.Drawing.Size(290, 24)
        lciVendorName.Text = "Name"
        lciVendorName.TextSize = New System.Drawing.Size(100, 13)
        '
        'LayoutControlGroup14
        '
        LayoutControlGroup14.CustomizationFormText = "Secondary Site Contact"
        LayoutControlGroup14.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {lciContact2Email, lciContact2Fax, lciContact2AltPhone, lciContact2Phone, lciContact2Name})
        LayoutControlGroup14.Location = New System.Drawing.Point(307, 0)
        LayoutControlGroup14.Name = "LayoutControlGroup14"
        LayoutControlGroup14.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        LayoutControlGroup14.Size = New System.Drawing.Size(313, 152)
        LayoutControlGroup14.Text = "Secondary Site Contact"
        '
        'lciContact2Email
        '
        lciContact2Email.Control = txtContact2Email
        lciContact2Email.CustomizationFormText = "Email"
        lciContact2Email.Location = New System.Drawing.Point(0, 96)
        lciContact2Email.Name = "lciContact2Email"
        lciContact2Email.Size = New System.Drawing.Size(301, 24)
        lciContact2Email.Text = "Email"
        lciContact2Email.TextSize = New System.Drawing.Size(100, 13)
        '
        'lciContact2Fax
        '
        lciContact2Fax.Control = txtContact2Fax
        lciContact2Fax.CustomizationFormText = "Fax"
        lciContact2Fax.Location = New System.Drawing.Point(0, 72)
        lciContact2Fax.Name = "lciContact2Fax"
        lciContact2Fax.Size = New System.Drawing.Size(301, 24)
        lciContact2Fax.Text = "Fax"
        lciContact2Fax.TextSize = New System.Drawing.Size(100, 13)
        '
        'lciContact2AltPhone
        '
        lciContact2AltPhone.Control = txtContact2AltPhone
        lciContact2AltPhone.CustomizationFormText = "Alt Phone"
        lciContact2AltPhone.Location = New System.Drawing.Point(0, 48)
        lciContact2AltPhone.Name = "lciContact2AltPhone"
        lciContact2AltPhone.Size = New System.Drawing.Size(301, 24)
        lciContact2AltPhone.Text = "Alt Phone"
        lciContact2AltPhone.TextSize = New System.Drawing.Size(100, 13)
        '
        'lciContact2Phone
        '
        lciContact2Phone.Control = txtContact2Phone
        lciContact2Phone.CustomizationFormText = "Phone"
        lciContact2Phone.Location = New System.Drawing.Point(0, 24)
        lciContact2Phone.Name = "lciContact2Phone"
        lciContact2Phone.Size = New System.Drawing.Size(301, 24)
        lciContact2Phone.Text = "Phone"
        lciContact2Phone.TextSize = New System.Drawing.Size(100, 13)
        '
        'lciContact2Name
        '
        lciContact2Name.Control = txtContact2Name
        lciContact2Name.CustomizationFormText = "Name"
        lciContact2Name.Location = New System.Drawing.Point(0, 0)
        lciContact2Name.Name = "lciContact2Name"
        lciContact2Name.Size = New System.Drawing.Size(301, 24)
        lciContact2Name.Text = "Name"
        lciContact2Name.TextSize = New System.Drawing.Size(100, 13)
        '
        'SplitterItem6
        '
        SplitterItem6.AllowHotTrack = True
        SplitterItem6.CustomizationFormText = "SplitterItem6"
        SplitterItem6.Location = New System.Drawing.Point(620, 0)
        SplitterItem6.Name = "SplitterItem6"
        SplitterItem6.Size = New System.Drawing.Size(6, 295)
        '
        'LayoutControlGroup28
        '
        LayoutControlGroup28.CustomizationFormText = "Related Jobs"
        LayoutControlGroup28.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem54})
        LayoutControlGroup28.Location = New System.Drawing.Point(0, 0)
        LayoutControlGroup28.Name = "LayoutControlGroup28"
        LayoutControlGroup28.OptionsToolTip.ToolTip = "In this section you can see any jobs that are related. This could be a master job" &
    " or child jobs related to this job."
        LayoutControlGroup28.OptionsToolTip.ToolTipTitle = "Related Jobs"
        LayoutControlGroup28.Size = New System.Drawing.Size(928, 295)
        LayoutControlGroup28.Text = "Related Jobs"
        '
        'LayoutControlItem54
        '
        LayoutControlItem54.Control = grdRelatedJobs
        LayoutControlItem54.CustomizationFormText = "LayoutControlItem54"
        LayoutControlItem54.Location = New System.Drawing.Point(0, 0)
        LayoutControlItem54.Name = "LayoutControlItem54"
        LayoutControlItem54.Size = New System.Drawing.Size(928, 295)
        LayoutControlItem54.Text = "LayoutControlItem54"
        LayoutControlItem54.TextSize = New System.Drawing.Size(0, 0)
        LayoutControlItem54.TextToControlDistance = 0
        LayoutControlItem54.TextVisible = False
        '
        'LayoutControlGroup5
        '
        LayoutControlGroup5.CustomizationFormText = "Work Description"
        LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem8})
        LayoutControlGroup5.Location = New System.Drawing.Point(0, 0)
        LayoutControlGroup5.Name = "LayoutControlGroup5"
        LayoutControlGroup5.OptionsToolTip.ToolTip = "In this section enter in a description for the work that is to be done."
        LayoutControlGroup5.OptionsToolTip.ToolTipTitle = "Work Description"
        LayoutControlGroup5.Size = New System.Drawing.Size(928, 295)
        LayoutControlGroup5.Text = "Work Description"
        '
        'LayoutControlItem8
        '
        LayoutControlItem8.Control = grdWorkItem
        LayoutControlItem8.CustomizationFormText = "LayoutControlItem8"
        LayoutControlItem8.Location = New System.Drawing.Point(0, 0)
        LayoutControlItem8.Name = "LayoutControlItem8"
        LayoutControlItem8.Size = New System.Drawing.Size(928, 295)
        LayoutControlItem8.Text = "LayoutControlItem8"
        LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        LayoutControlItem8.TextToControlDistance = 0
        LayoutControlItem8.TextVisible = False
        '
        'tabNote
        '
        tabNote.CustomizationFormText = "Job Notes"
        tabNote.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem4})
        tabNote.Location = New System.Drawing.Point(0, 0)
        tabNote.Name = "tabNote"
        tabNote.OptionsToolTip.ToolTip = "In this section you can enter ay communication regarding the job. This can also" &
    " be used to set tasks for other users relating to the job."
        tabNote.OptionsToolTip.ToolTipTitle = "Job Notes"
        tabNote.Size = New System.Drawing.Size(928, 295)
        tabNote.Text = "Job Notes"
        '
        'LayoutControlItem4
        '
        LayoutControlItem4.Control = grdJobNotes
        LayoutControlItem4.CustomizationFormText = "LayoutControlItem4"
        LayoutControlItem4.Location = New System.Drawing.Point(0, 0)
        LayoutControlItem4.Name = "LayoutControlItem4"
        LayoutControlItem4.Size = New System.Drawing.Size(928, 295)
        LayoutControlItem4.Text = "LayoutControlItem4"
        LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        LayoutControlItem4.TextToControlDistance = 0
        LayoutControlItem4.TextVisible = False
        '
        'LayoutControlGroup12
        '
        LayoutControlGroup12.CustomizationFormText = "Action/Labour"
        LayoutControlGroup12.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem46})
        LayoutControlGroup12.Location = New System.Drawing.Point(0, 0)
        LayoutControlGroup12.Name = "LayoutControlGroup12"
        LayoutControlGroup12.OptionsToolTip.ToolTip = "In this section enter in any of the work action that have been performed for this" &
    " job."
        LayoutControlGroup12.OptionsToolTip.ToolTipTitle = "Action/Labour"
        LayoutControlGroup12.Size = New System.Drawing.Size(928, 295)
        LayoutControlGroup12.Text = "Action/Labour"
        '
        'LayoutControlItem46
        '
        LayoutControlItem46.Control = BelnorexGridAction1
        LayoutControlItem46.CustomizationFormText = "LayoutControlItem46"
        LayoutControlItem46.Location = New System.Drawing.Point(0, 0)
        LayoutControlItem46.Name = "LayoutControlItem46"
        LayoutControlItem46.Size = New System.Drawing.Size(928, 295)
        LayoutControlItem46.Text = "LayoutControlItem46"
        LayoutControlItem46.TextSize = New System.Drawing.Size(0, 0)
        LayoutControlItem46.TextToControlDistance = 0
        LayoutControlItem46.TextVisible = False
        '
        'LayoutControlGroup2
        '
        LayoutControlGroup2.CustomizationFormText = "Materials"
        LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem3})
        LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        LayoutControlGroup2.Name = "LayoutControlGroup2"
        LayoutControlGroup2.OptionsToolTip.ToolTip = "In this section enter in any materials that were needed to complete the job. If t" &
    "he job came from a sale, this will be an extra expense if the sale did not have " &
    "the parts."
        LayoutControlGroup2.OptionsToolTip.ToolTipTitle = "Materials"
        LayoutControlGroup2.Size = New System.Drawing.Size(928, 295)
        LayoutControlGroup2.Text = "Materials"
        '
        'LayoutControlItem3
        '
        LayoutControlItem3.Control = GridMaterial1
        LayoutControlItem3.CustomizationFormText = "LayoutControlItem3"
        LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        LayoutControlItem3.Name = "LayoutControlItem3"
        LayoutControlItem3.Size = New System.Drawing.Size(928, 295)
        LayoutControlItem3.Text = "LayoutControlItem3"
        LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        LayoutControlItem3.TextToControlDistance = 0
        LayoutControlItem3.TextVisible = False
        '
        'LayoutControlGroup11
        '
        LayoutControlGroup11.CustomizationFormText = "Expenses"
        LayoutControlGroup11.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem48})
        LayoutControlGroup11.Location = New System.Drawing.Point(0, 0)
        LayoutControlGroup11.Name = "LayoutControlGroup11"
        LayoutControlGroup11.OptionsToolTip.ToolTip = "In this section enter in any expenses that have been incurred for this job. This" &
    " could be contractor expenses."
        LayoutControlGroup11.OptionsToolTip.ToolTipTitle = "Expenses"
        LayoutControlGroup11.Size = New System.Drawing.Size(928, 295)
        LayoutControlGroup11.Text = "Expenses"
        '
        'LayoutControlItem48
        '
        LayoutControlItem48.Control = BelnorexGridExpense1
        LayoutControlItem48.CustomizationFormText = "LayoutControlItem48"
        LayoutControlItem48.Location = New System.Drawing.Point(0, 0)
        LayoutControlItem48.Name = "LayoutControlItem48"
        LayoutControlItem48.Size = New System.Drawing.Size(928, 295)
        LayoutControlItem48.Text = "LayoutControlItem48"
        LayoutControlItem48.TextSize = New System.Drawing.Size(0, 0)
        LayoutControlItem48.TextToControlDistance = 0
        LayoutControlItem48.TextVisible = False
        '
        'LayoutControlGroup4
        '
        LayoutControlGroup4.CustomizationFormText = "Attachments"
        LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem5})
        LayoutControlGroup4.Location = New System.Drawing.Point(0, 0)
        LayoutControlGroup4.Name = "LayoutControlGroup4"
        LayoutControlGroup4.OptionsToolTip.ToolTip = "In this section you can attach all files relating to this job."
        LayoutControlGroup4.OptionsToolTip.ToolTipTitle = "Attachments"
        LayoutControlGroup4.Size = New System.Drawing.Size(928, 295)
        LayoutControlGroup4.Text = "Attachments"
        '
        'LayoutControlItem5
        '
        LayoutControlItem5.Control = GridAttachment1
        LayoutControlItem5.CustomizationFormText = "LayoutControlItem5"
        LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        LayoutControlItem5.Name = "LayoutControlItem5"
        LayoutControlItem5.Size = New System.Drawing.Size(928, 295)
        LayoutControlItem5.Text = "LayoutControlItem5"
        LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        LayoutControlItem5.TextToControlDistance = 0
        LayoutControlItem5.TextVisible = False
        '
        'LayoutControlGroup10
        '
        LayoutControlGroup10.CustomizationFormText = "Special Rates"
        LayoutControlGroup10.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem38, LayoutControlItem39, LayoutControlItem40, LayoutControlItem41, LayoutControlItem42, LayoutControlItem43, LayoutControlItem44, LayoutControlItem45, EmptySpaceItem9, EmptySpaceItem11})
        LayoutControlGroup10.Location = New System.Drawing.Point(0, 0)
        LayoutControlGroup10.Name = "LayoutControlGroup10"
        LayoutControlGroup10.OptionsToolTip.ToolTip = "In this section special rates are shown. Special Rates are derived from the contr" &
    "acts/agreements that the client has. This can be found under the client file."
        LayoutControlGroup10.OptionsToolTip.ToolTipTitle = "Special Rates"
        LayoutControlGroup10.Size = New System.Drawing.Size(928, 295)
        LayoutControlGroup10.Text = "Special Rates"
        '
        'LayoutControlItem38
        '
        LayoutControlItem38.Control = chkSR
        LayoutControlItem38.CustomizationFormText = "LayoutControlItem38"
        LayoutControlItem38.Location = New System.Drawing.Point(0, 0)
        LayoutControlItem38.Name = "LayoutControlItem38"
        LayoutControlItem38.Size = New System.Drawing.Size(292, 23)
        LayoutControlItem38.Text = "LayoutControlItem38"
        LayoutControlItem38.TextSize = New System.Drawing.Size(0, 0)
        LayoutControlItem38.TextToControlDistance = 0
        LayoutControlItem38.TextVisible = False
        '
        'LayoutControlItem39
        '
        LayoutControlItem39.Control = txtSRCallout
        LayoutControlItem39.CustomizationFormText = "Callout Charge:"
        LayoutControlItem39.Location = New System.Drawing.Point(0, 23)
        LayoutControlItem39.Name = "LayoutControlItem39"
        LayoutControlItem39.Size = New System.Drawing.Size(292, 24)
        LayoutControlItem39.Text = "Callout Charge:"
        LayoutControlItem39.TextSize = New System.Drawing.Size(100, 13)
        '
        'LayoutControlItem40
        '
        LayoutControlItem40.Control = txtSRHourly
        LayoutControlItem40.CustomizationFormText = "Hourly Charge:"
        LayoutControlItem40.Location = New System.Drawing.Point(0, 47)
        LayoutControlItem40.Name = "LayoutControlItem40"
        LayoutControlItem40.Size = New System.Drawing.Size(292, 24)
        LayoutControlItem40.Text = "Hourly Charge:"
        LayoutControlItem40.TextSize = New System.Drawing.Size(100, 13)
        '
        'LayoutControlItem41
        '
        LayoutControlItem41.Control = txtSRTravel
        LayoutControlItem41.CustomizationFormText = "Travel Charge:"
        LayoutControlItem41.Location = New System.Drawing.Point(0, 71)
        LayoutControlItem41.Name = "LayoutControlItem41"
        LayoutControlItem41.Size = New System.Drawing.Size(292, 24)
        LayoutControlItem41.Text = "Travel Charge:"
        LayoutControlItem41.TextSize = New System.Drawing.Size(100, 13)
        '
        'LayoutControlItem42
        '
        LayoutControlItem42.Control = txtSRTravelKM
        LayoutControlItem42.CustomizationFormText = "Travel KM Charge:"
        LayoutControlItem42.Location = New System.Drawing.Point(0, 95)
        LayoutControlItem42.Name = "LayoutControlItem42"
        LayoutControlItem42.Size = New System.Drawing.Size(292, 24)
        LayoutControlItem42.Text = "Travel KM Charge:"
        LayoutControlItem42.TextSize = New System.Drawing.Size(100, 13)
        '
        'LayoutControlItem43
        '
        LayoutControlItem43.Control = txtSRTelAssist
        LayoutControlItem43.CustomizationFormText = "TelAssist Charge:"
        LayoutControlItem43.Location = New System.Drawing.Point(0, 119)
        LayoutControlItem43.Name = "LayoutControlItem43"
        LayoutControlItem43.Size = New System.Drawing.Size(292, 24)
        LayoutControlItem43.Text = "TelAssist Charge:"
        LayoutControlItem43.TextSize = New System.Drawing.Size(100, 13)
        '
        'LayoutControlItem44
        '
        LayoutControlItem44.Control = txtSRMinimum
        LayoutControlItem44.CustomizationFormText = "Minimum Charge:"
        LayoutControlItem44.Location = New System.Drawing.Point(0, 143)
        LayoutControlItem44.Name = "LayoutControlItem44"
        LayoutControlItem44.Size = New System.Drawing.Size(292, 24)
        LayoutControlItem44.Text = "Minimum Charge:"
        LayoutControlItem44.TextSize = New System.Drawing.Size(100, 13)
        '
        'LayoutControlItem45
        '
        LayoutControlItem45.Control = chkSRSetTravel
        LayoutControlItem45.CustomizationFormText = "LayoutControlItem45"
        LayoutControlItem45.Location = New System.Drawing.Point(0, 167)
        LayoutControlItem45.Name = "LayoutControlItem45"
        LayoutControlItem45.Size = New System.Drawing.Size(292, 23)
        LayoutControlItem45.Text = "LayoutControlItem45"
        LayoutControlItem45.TextSize = New System.Drawing.Size(0, 0)
        LayoutControlItem45.TextToControlDistance = 0
        LayoutControlItem45.TextVisible = False
        '
        'EmptySpaceItem9
        '
        EmptySpaceItem9.AllowHotTrack = False
        EmptySpaceItem9.CustomizationFormText = "EmptySpaceItem9"
        EmptySpaceItem9.Location = New System.Drawing.Point(292, 0)
        EmptySpaceItem9.Name = "EmptySpaceItem9"
        EmptySpaceItem9.Size = New System.Drawing.Size(636, 295)
        EmptySpaceItem9.Text = "EmptySpaceItem9"
        EmptySpaceItem9.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem11
        '
        EmptySpaceItem11.AllowHotTrack = False
        EmptySpaceItem11.CustomizationFormText = "EmptySpaceItem11"
        EmptySpaceItem11.Location = New System.Drawing.Point(0, 190)
        EmptySpaceItem11.Name = "EmptySpaceItem11"
        EmptySpaceItem11.Size = New System.Drawing.Size(292, 105)
        EmptySpaceItem11.Text = "EmptySpaceItem11"
        EmptySpaceItem11.TextSize = New System.Drawing.Size(0, 0)
        '
        'tabSummary
        '
        tabSummary.AppearanceItemCaption.Options.UseTextOptions = True
        tabSummary.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        tabSummary.CustomizationFormText = "Invoicing Details"
        tabSummary.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem24})
        tabSummary.Location = New System.Drawing.Point(0, 0)
        tabSummary.Name = "tabSummary"
        tabSummary.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        tabSummary.OptionsToolTip.ToolTip = "This section shows a break down of all costs, sales and GP for the job."
        tabSummary.OptionsToolTip.ToolTipTitle = "Invoicing Details"
        tabSummary.Size = New System.Drawing.Size(928, 295)
        tabSummary.Text = "Invoicing Details"
        '
        'LayoutControlItem24
        '
        LayoutControlItem24.Control = PanelControl1
        LayoutControlItem24.CustomizationFormText = "LayoutControlItem24"
        LayoutControlItem24.Location = New System.Drawing.Point(0, 0)
        LayoutControlItem24.Name = "LayoutControlItem24"
        LayoutControlItem24.Size = New System.Drawing.Size(928, 295)
        LayoutControlItem24.Text = "LayoutControlItem24"
        LayoutControlItem24.TextSize = New System.Drawing.Size(0, 0)
        LayoutControlItem24.TextToControlDistance = 0
        LayoutControlItem24.TextVisible = False
        '
        'lcgDetail
        '
        lcgDetail.CustomizationFormText = "LayoutControlGroup29"
        lcgDetail.GroupBordersVisible = False
        lcgDetail.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {lcgSite, lcsSiteDate, lcgDates, lcsDateAssign, lcgAssign})
        lcgDetail.Location = New System.Drawing.Point(0, 0)
        lcgDetail.Name = "lcgDetail"
        lcgDetail.Size = New System.Drawing.Size(938, 194)
        lcgDetail.Text = "lcgDetail"
        '
        'lcgSite
        '
        lcgSite.CustomizationFormText = "LayoutControlGroup18"
        lcgSite.GroupBordersVisible = False
        lcgSite.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem1, LayoutControlItem2, lciAccount, lciBillFromDealer, lciInvoiceReference})
        lcgSite.Location = New System.Drawing.Point(0, 0)
        lcgSite.Name = "lcgSite"
        lcgSite.Size = New System.Drawing.Size(437, 194)
        lcgSite.Text = "lcgSite"
        '
        'LayoutControlItem1
        '
        LayoutControlItem1.Control = bmsClient
        LayoutControlItem1.CustomizationFormText = "Site:"
        LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        LayoutControlItem1.Name = "LayoutControlItem1"
        LayoutControlItem1.Size = New System.Drawing.Size(437, 62)
        LayoutControlItem1.Text = "Site:"
        LayoutControlItem1.TextLocation = DevExpress.Utils.Locations.Right
        LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        LayoutControlItem1.TextToControlDistance = 0
        LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        LayoutControlItem2.Control = bmsBillTo
        LayoutControlItem2.CustomizationFormText = "Bill To:"
        LayoutControlItem2.Location = New System.Drawing.Point(0, 84)
        LayoutControlItem2.Name = "LayoutControlItem2"
        LayoutControlItem2.Size = New System.Drawing.Size(437, 62)
        LayoutControlItem2.Text = "Bill To:"
        LayoutControlItem2.TextLocation = DevExpress.Utils.Locations.Right
        LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        LayoutControlItem2.TextToControlDistance = 0
        LayoutControlItem2.TextVisible = False
        '
        'lciAccount
        '
        lciAccount.Control = btneAccount
        lciAccount.CustomizationFormText = "LayoutControlItem21"
        lciAccount.Location = New System.Drawing.Point(0, 62)
        lciAccount.Name = "lciAccount"
        lciAccount.Size = New System.Drawing.Size(437, 22)
        lciAccount.Text = "Account Status:"
        lciAccount.TextSize = New System.Drawing.Size(100, 13)
        '
        'lciBillFromDealer
        '
        lciBillFromDealer.Control = luBillFromDealer
        lciBillFromDealer.CustomizationFormText = "Bill From Dealer:"
        lciBillFromDealer.Location = New System.Drawing.Point(0, 170)
        lciBillFromDealer.Name = "lciBillFromDealer"
        lciBillFromDealer.Size = New System.Drawing.Size(437, 24)
        lciBillFromDealer.Text = "Bill From Dealer:"
        lciBillFromDealer.TextSize = New System.Drawing.Size(100, 13)
        '
        'lciInvoiceReference
        '
        lciInvoiceReference.Control = txtInvoiceReference
        lciInvoiceReference.CustomizationFormText = "Invoice Ref #:"
        lciInvoiceReference.Location = New System.Drawing.Point(0, 146)
        lciInvoiceReference.Name = "lciInvoiceReference"
        lciInvoiceReference.Size = New System.Drawing.Size(437, 24)
        lciInvoiceReference.Text = "Invoice Ref #:"
        lciInvoiceReference.TextSize = New System.Drawing.Size(100, 13)
        '
        'lcsSiteDate
        '
        lcsSiteDate.AllowHotTrack = True
        lcsSiteDate.CustomizationFormText = "SplitterItem4"
        lcsSiteDate.Location = New System.Drawing.Point(437, 0)
        lcsSiteDate.Name = "lcsSiteDate"
        lcsSiteDate.Size = New System.Drawing.Size(6, 194)
        '
        'lcgDates
        '
        lcgDates.CustomizationFormText = "LayoutControlGroup16"
        lcgDates.GroupBordersVisible = False
        lcgDates.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem36, LayoutControlItem14, LayoutControlItem13, LayoutControlItem26, EmptySpaceItem2, LayoutControlItem37, lciConfirmed})
        lcgDates.Location = New System.Drawing.Point(443, 0)
        lcgDates.Name = "lcgDates"
        lcgDates.Size = New System.Drawing.Size(259, 194)
        lcgDates.Text = "lcgDates"
        '
        'LayoutControlItem36
        '
        LayoutControlItem36.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        LayoutControlItem36.AppearanceItemCaption.ForeColor = System.Drawing.Color.DarkOrange
        LayoutControlItem36.AppearanceItemCaption.Options.UseFont = True
        LayoutControlItem36.AppearanceItemCaption.Options.UseForeColor = True
        LayoutControlItem36.Control = txtLogged
        LayoutControlItem36.CustomizationFormText = "Logged:"
        LayoutControlItem36.Location = New System.Drawing.Point(0, 0)
        LayoutControlItem36.Name = "LayoutControlItem36"
        LayoutControlItem36.Size = New System.Drawing.Size(259, 22)
        LayoutControlItem36.Text = "Logged:"
        LayoutControlItem36.TextSize = New System.Drawing.Size(100, 13)
        '
        'LayoutControlItem14
        '
        LayoutControlItem14.Control = dteRequiredBy
        LayoutControlItem14.CustomizationFormText = "Required By:"
        LayoutControlItem14.Location = New System.Drawing.Point(0, 44)
        LayoutControlItem14.Name = "LayoutControlItem14"
        LayoutControlItem14.Size = New System.Drawing.Size(259, 24)
        LayoutControlItem14.Text = "Required By:"
        LayoutControlItem14.TextSize = New System.Drawing.Size(100, 13)
        '
        'LayoutControlItem13
        '
        LayoutControlItem13.Control = dteCurrentETA
        LayoutControlItem13.CustomizationFormText = "Current ETA:"
        LayoutControlItem13.Location = New System.Drawing.Point(0, 68)
        LayoutControlItem13.Name = "LayoutControlItem13"
        LayoutControlItem13.Size = New System.Drawing.Size(259, 24)
        LayoutControlItem13.Text = "Current ETA:"
        LayoutControlItem13.TextSize = New System.Drawing.Size(100, 13)
        '
        'LayoutControlItem26
        '
        LayoutControlItem26.Control = txtCurrentETAComment
        LayoutControlItem26.CustomizationFormText = "Promised? Y/N:"
        LayoutControlItem26.Location = New System.Drawing.Point(0, 92)
        LayoutControlItem26.Name = "LayoutControlItem26"
        LayoutControlItem26.Size = New System.Drawing.Size(259, 24)
        LayoutControlItem26.Text = "ETA Comment:"
        LayoutControlItem26.TextSize = New System.Drawing.Size(100, 13)
        '
        'EmptySpaceItem2
        '
        EmptySpaceItem2.AllowHotTrack = False
        EmptySpaceItem2.CustomizationFormText = "EmptySpaceItem2"
        EmptySpaceItem2.Location = New System.Drawing.Point(0, 138)
        EmptySpaceItem2.Name = "EmptySpaceItem2"
        EmptySpaceItem2.Size = New System.Drawing.Size(259, 56)
        EmptySpaceItem2.Text = "EmptySpaceItem2"
        EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem37
        '
        LayoutControlItem37.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        LayoutControlItem37.AppearanceItemCaption.ForeColor = System.Drawing.Color.Maroon
        LayoutControlItem37.AppearanceItemCaption.Options.UseFont = True
        LayoutControlItem37.AppearanceItemCaption.Options.UseForeColor = True
        LayoutControlItem37.Control = txtCompleted
        LayoutControlItem37.CustomizationFormText = "Completed:"
        LayoutControlItem37.Location = New System.Drawing.Point(0, 116)
        LayoutControlItem37.Name = "LayoutControlItem37"
        LayoutControlItem37.Size = New System.Drawing.Size(259, 22)
        LayoutControlItem37.Text = "Completed:"
        LayoutControlItem37.TextSize = New System.Drawing.Size(100, 13)
        '
        'lciConfirmed
        '
        lciConfirmed.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lciConfirmed.AppearanceItemCaption.ForeColor = System.Drawing.Color.Green
        lciConfirmed.AppearanceItemCaption.Options.UseFont = True
        lciConfirmed.AppearanceItemCaption.Options.UseForeColor = True
        lciConfirmed.Control = txtConfirmedOn
        lciConfirmed.CustomizationFormText = "Confirmed:"
        lciConfirmed.Location = New System.Drawing.Point(0, 22)
        lciConfirmed.Name = "lciConfirmed"
        lciConfirmed.Size = New System.Drawing.Size(259, 22)
        lciConfirmed.Text = "Confirmed:"
        lciConfirmed.TextSize = New System.Drawing.Size(100, 13)
        '
        'lcsDateAssign
        '
        lcsDateAssign.AllowHotTrack = True
        lcsDateAssign.CustomizationFormText = "SplitterItem3"
        lcsDateAssign.Location = New System.Drawing.Point(702, 0)
        lcsDateAssign.Name = "lcsDateAssign"
        lcsDateAssign.Size = New System.Drawing.Size(6, 194)
        '
        'lcgAssign
        '
        lcgAssign.CustomizationFormText = "LayoutControlGroup17"
        lcgAssign.GroupBordersVisible = False
        lcgAssign.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem9, LayoutControlItem11, EmptySpaceItem6, LayoutControlItem20, LayoutControlItem7, LayoutControlItem25})
        lcgAssign.Location = New System.Drawing.Point(708, 0)
        lcgAssign.Name = "lcgAssign"
        lcgAssign.Size = New System.Drawing.Size(230, 194)
        lcgAssign.Text = "lcgAssign"
        '
        'LayoutControlItem9
        '
        LayoutControlItem9.Control = luTechAssigned
        LayoutControlItem9.CustomizationFormText = "Tech Assigned:"
        LayoutControlItem9.Location = New System.Drawing.Point(0, 24)
        LayoutControlItem9.Name = "LayoutControlItem9"
        LayoutControlItem9.Size = New System.Drawing.Size(230, 24)
        LayoutControlItem9.Text = "Tech Assigned:"
        LayoutControlItem9.TextSize = New System.Drawing.Size(100, 13)
        '
        'LayoutControlItem11
        '
        LayoutControlItem11.Control = luSLA
        LayoutControlItem11.CustomizationFormText = "Service Level:"
        LayoutControlItem11.Location = New System.Drawing.Point(0, 96)
        LayoutControlItem11.Name = "LayoutControlItem11"
        LayoutControlItem11.Size = New System.Drawing.Size(230, 24)
        LayoutControlItem11.Text = "Service Level:"
        LayoutControlItem11.TextSize = New System.Drawing.Size(100, 13)
        '
        'EmptySpaceItem6
        '
        EmptySpaceItem6.AllowHotTrack = False
        EmptySpaceItem6.CustomizationFormText = "EmptySpaceItem6"
        EmptySpaceItem6.Location = New System.Drawing.Point(0, 120)
        EmptySpaceItem6.Name = "EmptySpaceItem6"
        EmptySpaceItem6.Size = New System.Drawing.Size(230, 74)
        EmptySpaceItem6.Text = "EmptySpaceItem6"
        EmptySpaceItem6.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem20
        '
        LayoutControlItem20.Control = luDealer
        LayoutControlItem20.CustomizationFormText = "Dealer:"
        LayoutControlItem20.Location = New System.Drawing.Point(0, 0)
        LayoutControlItem20.Name = "LayoutControlItem20"
        LayoutControlItem20.Size = New System.Drawing.Size(230, 24)
        LayoutControlItem20.Text = "Dealer:"
        LayoutControlItem20.TextSize = New System.Drawing.Size(100, 13)
        '
        'LayoutControlItem7
        '
        LayoutControlItem7.Control = luCategory
        LayoutControlItem7.CustomizationFormText = "Type"
        LayoutControlItem7.Location = New System.Drawing.Point(0, 48)
        LayoutControlItem7.Name = "LayoutControlItem7"
        LayoutControlItem7.Size = New System.Drawing.Size(230, 24)
        LayoutControlItem7.Text = "Type:"
        LayoutControlItem7.TextSize = New System.Drawing.Size(100, 13)
        '
        'LayoutControlItem25
        '
        LayoutControlItem25.Control = tluStatus
        LayoutControlItem25.CustomizationFormText = "Status:"
        LayoutControlItem25.Location = New System.Drawing.Point(0, 72)
        LayoutControlItem25.Name = "LayoutControlItem25"
        LayoutControlItem25.Size = New System.Drawing.Size(230, 24)
        LayoutControlItem25.Text = "Status:"
        LayoutControlItem25.TextSize = New System.Drawing.Size(100, 13)
        '
        'SimpleSeparator3
        '
        SimpleSeparator3.AllowHotTrack = False
        SimpleSeparator3.CustomizationFormText = "SimpleSeparator3"
        SimpleSeparator3.Location = New System.Drawing.Point(0, 194)
        SimpleSeparator3.Name = "SimpleSeparator3"
        SimpleSeparator3.Size = New System.Drawing.Size(938, 2)
        SimpleSeparator3.Text = "SimpleSeparator3"
        '
        'grdClientNotes
        '
        grdClientNotes.Collection = Nothing
        grdClientNotes.Dock = System.Windows.Forms.DockStyle.Fill
        grdClientNotes.IsReadOnly = False
        grdClientNotes.Location = New System.Drawing.Point(0, 0)
        grdClientNotes.MinimumSize = New System.Drawing.Size(430, 150)
        grdClientNotes.Name = "grdClientNotes"
        grdClientNotes.Size = New System.Drawing.Size(931, 150)
        grdClientNotes.TabIndex = 69
        '
        'grdSaleNotes
        '
        grdSaleNotes.Collection = Nothing
        grdSaleNotes.Dock = System.Windows.Forms.DockStyle.Fill
        grdSaleNotes.IsReadOnly = False
        grdSaleNotes.Location = New System.Drawing.Point(0, 0)
        grdSaleNotes.MinimumSize = New System.Drawing.Size(430, 0)
        grdSaleNotes.Name = "grdSaleNotes"
        grdSaleNotes.Size = New System.Drawing.Size(933, 193)
        grdSaleNotes.TabIndex = 68
        '
        'BelnorexGridClientSiteNote1
        '
        BelnorexGridClientSiteNote1.Collection = Nothing
        BelnorexGridClientSiteNote1.Dock = System.Windows.Forms.DockStyle.Fill
        BelnorexGridClientSiteNote1.IsReadOnly = False
        BelnorexGridClientSiteNote1.Location = New System.Drawing.Point(0, 0)
        BelnorexGridClientSiteNote1.Name = "BelnorexGridClientSiteNote1"
        BelnorexGridClientSiteNote1.Size = New System.Drawing.Size(931, 130)
        BelnorexGridClientSiteNote1.TabIndex = 67
        '
        'grdSaleMaterials
        '
        grdSaleMaterials.Collection = Nothing
        grdSaleMaterials.Dock = System.Windows.Forms.DockStyle.Fill
        grdSaleMaterials.IsReadOnly = False
        grdSaleMaterials.Location = New System.Drawing.Point(0, 0)
        grdSaleMaterials.MinimumSize = New System.Drawing.Size(0, 200)
        grdSaleMaterials.Mode = Belnorex.BelnorexGridMaterial.GridMaterialModeEnum.Standard
        grdSaleMaterials.Name = "grdSaleMaterials"
        grdSaleMaterials.NewMaterial = Nothing
        grdSaleMaterials.Size = New System.Drawing.Size(933, 200)
        grdSaleMaterials.TabIndex = 63
        '
        'BelnorexGridClientRemoteAccess1
        '
        BelnorexGridClientRemoteAccess1.Collection = Nothing
        BelnorexGridClientRemoteAccess1.Dock = System.Windows.Forms.DockStyle.Fill
        BelnorexGridClientRemoteAccess1.IsReadOnly = False
        BelnorexGridClientRemoteAccess1.Location = New System.Drawing.Point(0, 0)
        BelnorexGridClientRemoteAccess1.Name = "BelnorexGridClientRemoteAccess1"
        BelnorexGridClientRemoteAccess1.Size = New System.Drawing.Size(931, 130)
        BelnorexGridClientRemoteAccess1.TabIndex = 66
        '
        'BelnorexGridAsset1
        '
        BelnorexGridAsset1.Collection = Nothing
        BelnorexGridAsset1.Dock = System.Windows.Forms.DockStyle.Fill
        BelnorexGridAsset1.IsReadOnly = False
        BelnorexGridAsset1.Location = New System.Drawing.Point(0, 0)
        BelnorexGridAsset1.Name = "BelnorexGridAsset1"
        BelnorexGridAsset1.Size = New System.Drawing.Size(931, 130)
        BelnorexGridAsset1.TabIndex = 65
        '
        'txtOldAgreementExpiry
        '
        txtOldAgreementExpiry.Location = New System.Drawing.Point(67, 55)
        txtOldAgreementExpiry.Name = "txtOldAgreementExpiry"
        txtOldAgreementExpiry.Size = New System.Drawing.Size(233, 20)
        txtOldAgreementExpiry.TabIndex = 38
        '
        'txtOldAgreement
        '
        txtOldAgreement.Location = New System.Drawing.Point(67, 29)
        txtOldAgreement.Name = "txtOldAgreement"
        txtOldAgreement.Size = New System.Drawing.Size(233, 20)
        txtOldAgreement.TabIndex = 37
        '
        'txtOldAgreementStatus
        '
        txtOldAgreementStatus.Location = New System.Drawing.Point(67, 3)
        txtOldAgreementStatus.Name = "txtOldAgreementStatus"
        txtOldAgreementStatus.Size = New System.Drawing.Size(233, 20)
        txtOldAgreementStatus.TabIndex = 36
        '
        'mnuConfirmed
        '
        mnuConfirmed.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(btnUnconfirm)})
        mnuConfirmed.Manager = basebarManager
        mnuConfirmed.Name = "mnuConfirmed"
        '
        'btnUnconfirm
        '
        btnUnconfirm.Caption = "Unconfirm"
        btnUnconfirm.Id = 42
        btnUnconfirm.Name = "btnUnconfirm"
        '
        'DockManager1
        '
        DockManager1.AutoHideContainers.AddRange(New DevExpress.XtraBars.Docking.AutoHideContainer() {hideContainerBottom})
        DockManager1.AutoHideSpeed = 300
        DockManager1.Controller = BarAndDockingController1
        DockManager1.Form = Me
        DockManager1.HiddenPanels.AddRange(New DevExpress.XtraBars.Docking.DockPanel() {DockPanel1})
        DockManager1.Images = ImageCollection1
        DockManager1.TopZIndexControls.AddRange(New String() {"System.Windows.Forms.StatusBar", "DevExpress.XtraBars.Ribbon.RibbonStatusBar", "DevExpress.XtraBars.Ribbon.RibbonControl"})
        '
        'hideContainerBottom
        '
        hideContainerBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        hideContainerBottom.Controls.Add(DockPanel2)
    End Sub

End Class
