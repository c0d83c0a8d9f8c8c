' Hosts the administration screen: a nav bar whose groups mirror the security groups and whose
' items each open one admin editor inside panHost. On load, the groups are built and sorted first.
' Each editor is then registered against a security item and added only if the current user is
' allowed it, and empty groups are hidden at the end. Clicking an item runs SetActive, which first
' asks IsReady to resolve unsaved changes in the current editor's session. It then builds the new
' editor from the type recorded for that item and swaps it into the panel through
' ActiveAdminControl. Closing the form goes through the same unsaved-changes check.
Imports DevExpress.XtraNavBar
Imports Belnorex.xUi
Imports Belnorex.Extensions
Imports DevExpress.XtraEditors

Namespace xWinClient
Public Class frmAdmin
    ''' <summary>
    ''' The nav bar item whose editor is currently shown; SetActive compares against it so clicking
    ''' the already open item again does nothing.
    ''' </summary>
    Public Property ActiveNavBarItem As DevExpress.XtraNavBar.NavBarItem
    Private fActiveControl As AdminBase
    ''' <summary>
    ''' Swapping the editor empties the panel and disposes the previous control before the new one
    ''' is stored, added and docked to fill, so the panel hosts one editor at a time.
    ''' </summary>
    Public Property ActiveAdminControl As AdminBase
        Get
            Return fActiveControl
        End Get
        Set(value As AdminBase)
            panHost.Controls.Clear()
            If ActiveAdminControl IsNot Nothing AndAlso TypeOf (ActiveAdminControl) Is IDisposable Then
                DirectCast(ActiveAdminControl, IDisposable).Dispose()
            End If
            fActiveControl = value
            panHost.Controls.Add(ActiveAdminControl)
            fActiveControl.Dock = DockStyle.Fill
        End Set
    End Property

    ''' <summary>
    ''' Every link click, in any group, routes to SetActive with the clicked item.
    ''' </summary>
    Private Sub NavBarControl1_LinkClicked(sender As Object, e As NavBarLinkEventArgs) Handles nbItems.LinkClicked
        SetActive(e.Link.Item)
    End Sub
    ''' <summary>
    ''' Returns True when it is fine to leave the current editor. No editor or no open transaction
    ''' passes straight through, Yes commits and No rolls back the session before returning True,
    ''' and only Cancel returns False so the caller stays where it is.
    ''' </summary>
    Private Function IsReady() As Boolean
        If ActiveAdminControl IsNot Nothing AndAlso ActiveAdminControl.Session.InTransaction Then
            Select Case XtraMessageBox.Show("Changes have been made, do you wish to save first?", "Unsaved Changes", MessageBoxButtons.YesNoCancel)
                Case DialogResult.Yes
                    ActiveAdminControl.Session.CommitChanges()
                Case DialogResult.No
                    ActiveAdminControl.Session.RollbackTransaction()
                Case DialogResult.Cancel
                    Return False
            End Select
        End If
        Return True
    End Function
    ''' <summary>
    ''' Maps each registered nav item to the type it opens: either a BaseObject subclass, shown
    ''' through AdminGeneric, or an AdminBase subclass created directly.
    ''' </summary>
    Private AdminControls As New Dictionary(Of NavBarItem, Type)
    ''' <summary>
    ''' Maps each security group to its nav group. It is filled in frmAdmin_Load before any item is
    ''' registered, because RegisterAdminItem looks the group up here.
    ''' </summary>
    Private AdminGroups As New Dictionary(Of Belnorex.Security.SecurityGroupBase, NavBarGroup)
    Public Sub SetActive(item As NavBarItem)
        If item Is ActiveNavBarItem Then Exit Sub
        If Not IsReady() Then Exit Sub
        Dim tmp = ActiveAdminControl
        ActiveNavBarItem = item
        ' Data object types get the generic editor built for that type rather than a dedicated
        ' control.
        If GetType(Belnorex.Data.Objects.BaseObject).IsAssignableFrom(AdminControls(item)) Then
            ActiveAdminControl = New AdminGeneric(AdminControls(item))
        Else
            ' Custom editor types are created through Activator, so they need a public
            ' parameterless constructor.
            Dim tmpc As Control = CType(Activator.CreateInstance(AdminControls(item)), Control)
            ' Holding Ctrl while clicking a detail-style editor replaces it with the generic
            ' editor over its ListType, and the unused detail control is disposed.
            If Control.ModifierKeys.Is(Keys.Control) Then
                Dim tmpd = TryCast(tmpc, AdminDetailBase)
                If tmpd IsNot Nothing Then
                    tmpc = New AdminGeneric(tmpd.ListType)
                    tmpd.Dispose()
                End If
            End If
            ActiveAdminControl = CType(tmpc, AdminBase)
        End If
        If tmp IsNot Nothing Then tmp.Dispose()
    End Sub

    ''' <summary>
    ''' The constraint limits this wrapper to data object types, which SetActive later wraps in
    ''' AdminGeneric.
    ''' </summary>
    Private Sub RegisterAdminGenericItem(Of T As Data.Objects.BaseObject)(Item As Belnorex.Security.SecurityItem, Optional Title As String = Nothing)
        RegisterAdminItem(Item, GetType(T), Title)
    End Sub
    ''' <summary>
    ''' The constraint limits this wrapper to AdminBase controls, which SetActive creates directly.
    ''' </summary>
    Private Sub RegisterAdminCustomItem(Of T As AdminBase)(Item As Belnorex.Security.SecurityItem, Optional Title As String = Nothing)
        RegisterAdminItem(Item, GetType(T), Title)
    End Sub
    ''' <summary>
    ''' Adds a nav item under the security item's group only when the current user is allowed it,
    ''' and Title, when given, overrides the security item's own title. The group must already be in
    ''' AdminGroups or the lookup throws. Links are re-sorted by caption after every add, so
    ''' registration order does not decide display order.
    ''' </summary>
    Private Sub RegisterAdminItem(Item As Belnorex.Security.SecurityItem, Control As Type, Optional Title As String = Nothing)
        If Item.Allowed(Session.UserId) Then
            Dim tmp = AdminGroups(Item.Group).AddItem().Item
            tmp.Caption = If(Title, Item.Title)
            AdminGroups(Item.Group).ItemLinks.SortByCaption()
            AdminControls.Add(tmp, Control)
        End If
    End Sub
    Private Sub frmAdmin_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is cancelled only when the user picks Cancel in the unsaved-changes prompt.
        e.Cancel = Not IsReady()
    End Sub

    Private Sub frmAdmin_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Creates one nav group per security group and re-sorts all groups by caption after each
        ' add. For example, adding Sale and then Job leaves the order Job, Sale, with each group
        ' moved to its sorted index.
        For Each tmp In Security.SecuritySystem.Structure.Administration.ConfigureAccess.Groups
            Dim name = tmp.DisplayName
            Dim g = nbItems.Groups.Add
            g.Caption = name
            AdminGroups.Add(tmp, g)
            Dim tmpgs = nbItems.Groups.ToList.OrderBy(Function(g1) g1.Caption).ToList
            For x = 0 To nbItems.Groups.Count - 1
                nbItems.Groups.Move(nbItems.Groups.IndexOf(tmpgs(x)), x)
            Next
            g.Expanded = True
        Next

        ' Each registration below pairs an editor type with the security item that gates it. A
        ' type may be registered under more than one group, like Product under Sale and Client,
        ' which gives separate nav items.
        Dim s = Security.SecuritySystem.Structure.Administration.ConfigureAccess.Mobile
        RegisterAdminCustomItem(Of AdminMobilePlan)(s.Plans)
        RegisterAdminCustomItem(Of AdminMobileCategory)(s.Category)
        RegisterAdminGenericItem(Of Data.Objects.MobilePlanTerm)(s.Term)
        RegisterAdminGenericItem(Of Data.Objects.StockBuilding)(s.StoreBuildings)
        RegisterAdminGenericItem(Of Data.Objects.StockLocation)(s.StoreLocations)
        RegisterAdminGenericItem(Of Data.Objects.MobileMRORate)(s.MroRates)
        RegisterAdminGenericItem(Of Data.Objects.MobileMROTerm)(s.MroTerms)

        ' Several entries reuse one security item, such as s1.Category for sale categories,
        ' engagement type and qualification categories, so one permission shows or hides all of
        ' them together.
        Dim s1 = Security.SecuritySystem.Structure.Administration.ConfigureAccess.Sale
        RegisterAdminCustomItem(Of AdminQuotetool)(s1.QuoteTools)
        RegisterAdminCustomItem(Of AdminSaleCategory)(s1.Category)
        RegisterAdminCustomItem(Of AdminSaleEngagementType)(s1.Category, "Engagement Type")
        RegisterAdminCustomItem(Of AdminFeeCategory)(s1.FeeCategory)
        RegisterAdminCustomItem(Of AdminSaleWorkflow)(s1.Workflow, "Sale Category Workflow")
        RegisterAdminGenericItem(Of Data.Objects.SaleStatus)(s1.Status)
        RegisterAdminGenericItem(Of Data.Objects.SalePaymentStatus)(s1.Status, "Payment Status")
        RegisterAdminGenericItem(Of Data.Objects.SaleDealerAssignmentDealType)(s1.DealSplits, "Dealer Assignment Type")
        RegisterAdminGenericItem(Of Data.Objects.SaleStatusCategory)(s1.StatusCategory)
        RegisterAdminGenericItem(Of Data.Objects.LeadSource)(s1.Leadsource)

        RegisterAdminGenericItem(Of Data.Objects.Product)(s1.Products)
        RegisterAdminGenericItem(Of Data.Objects.ProductGroup)(s1.ProductGroups)
        RegisterAdminCustomItem(Of AdminCallplanProduct)(s1.CallplanProducts)
        RegisterAdminCustomItem(Of AdminVendorServiceProducts)(s1.Products, "Vendor Service Products")
        RegisterAdminGenericItem(Of Data.Objects.SaleFinance)(s1.FinanceTypes)
        RegisterAdminGenericItem(Of Data.Objects.SaleDealSplit)(s1.DealSplits)
        RegisterAdminCustomItem(Of AdminSaleStatusNotification)(s1.SaleStatusNotification)
        RegisterAdminGenericItem(Of Data.Objects.VendorServiceQualificationCategory)(s1.Category, "Vendor Service Qualification Categories")

        Dim s2 = Security.SecuritySystem.Structure.Administration.ConfigureAccess.Supplier
        RegisterAdminGenericItem(Of Data.Objects.SupplierStatus)(s2.Status)
        RegisterAdminGenericItem(Of Data.Objects.SupplierStatusState)(s2.Status, "Status State")
        RegisterAdminGenericItem(Of Data.Objects.SupplierCategory)(s2.Category)

        Dim s3 = Security.SecuritySystem.Structure.Administration.ConfigureAccess.TaskItem
        RegisterAdminCustomItem(Of AdminTaskTypes)(s3.TaskType)
        RegisterAdminCustomItem(Of AdminTaskTemplate)(s3.TaskTemplate)

        Dim s4 = Security.SecuritySystem.Structure.Administration.ConfigureAccess.Client
        RegisterAdminGenericItem(Of Data.Objects.EntitySector)(s4.Sector)
        RegisterAdminGenericItem(Of Data.Objects.EntityIndustry)(s4.Industry)
        RegisterAdminGenericItem(Of Data.Objects.EntityAccountStatus)(s4.AccountStatus)
        RegisterAdminGenericItem(Of Data.Objects.Product)(s4.Products)
        RegisterAdminGenericItem(Of Data.Objects.ProductGroup)(s4.ProductGroups)
        RegisterAdminGenericItem(Of Data.Objects.InterestLevel)(s4.InterestLevels)

        Dim s5 = Belnorex.Security.SecuritySystem.Structure.Administration.ConfigureAccess.Inventory
        RegisterAdminGenericItem(Of Data.Objects.PartCategory)(s5.PartCategory)
        RegisterAdminGenericItem(Of Data.Objects.PurchaseOrderStatus)(s5.PurchaseOrderStatus)
        RegisterAdminGenericItem(Of Data.Objects.PurchaseOrderPaymentType)(s5.PurchaseOrderPaymentType)
        Dim s6 = Belnorex.Security.SecuritySystem.Structure.Administration.ConfigureAccess.Accounts
        RegisterAdminGenericItem(Of Data.Objects.SalePaymentType)(s6.SalePaymentType)
        RegisterAdminGenericItem(Of Data.Objects.AgreementPaymentType)(s6.AgreementPaymentType)
        RegisterAdminGenericItem(Of Data.Objects.MobileContractPaymentType)(s6.MobilePaymentType)

        Dim s7 = Belnorex.Security.SecuritySystem.Structure.Administration.ConfigureAccess.Job
        RegisterAdminGenericItem(Of Data.Objects.JobCategory)(s7.Category)
        RegisterAdminGenericItem(Of Data.Objects.JobStatus)(s7.Status)
        RegisterAdminGenericItem(Of Data.Objects.JobStatusCategory)(s7.StatusCategory)
        RegisterAdminGenericItem(Of Data.Objects.JobSLA)(s7.SLA)
        RegisterAdminGenericItem(Of Data.Objects.ActionCategory)(s7.ActionCategory)

        Dim s8 = Belnorex.Security.SecuritySystem.Structure.Administration.ConfigureAccess.User
        RegisterAdminCustomItem(Of AdminUserRole)(s8.Roles)
        RegisterAdminGenericItem(Of Data.Objects.UserSkillCategory)(s8.SkillCategory)
        RegisterAdminGenericItem(Of Data.Objects.UserSkill)(s8.Skill)

        Dim s9 = Belnorex.Security.SecuritySystem.Structure.Administration.ConfigureAccess.Dealer
        RegisterAdminGenericItem(Of Data.Objects.DealerManufacturer)(s9.Manufacturers)
        RegisterAdminGenericItem(Of Data.Objects.DealerCategory)(s9.Category)
        RegisterAdminGenericItem(Of Data.Objects.DealerStatus)(s9.Status)
        RegisterAdminGenericItem(Of Data.Objects.DealerStatusState)(s9.Status, "Status State")
        RegisterAdminGenericItem(Of Data.Objects.TelstraGeozone)(s9.Geozones)
        RegisterAdminGenericItem(Of Data.Objects.DealerBandCategory)(s9.BandCategory)
        RegisterAdminCustomItem(Of AdminP2P)(s9.P2PTerms)

        Dim s11 = Belnorex.Security.SecuritySystem.Structure.Administration.ConfigureAccess.Announcement
        RegisterAdminGenericItem(Of Data.Objects.AnnouncementCategory)(s11.Category)

        Dim s10 = Belnorex.Security.SecuritySystem.Structure.Administration.ConfigureAccess.System
        RegisterAdminCustomItem(Of AdminBmsSettings)(s10.Settings)
        RegisterAdminGenericItem(Of Data.Objects.AttachmentCategory)(s10.AttachmentCategory)

        ' Groups in which the user was allowed no items end up with no visible links and are
        ' hidden.
        For Each group As NavBarGroup In nbItems.Groups
            group.Visible = group.VisibleItemLinks.Count > 0
        Next
    End Sub

End Class
End Namespace
