' The security tree the program checks: SecuritySystem.Structure.<Area>.<Group>.<Item>.
' Each leaf's Path (e.g. "Sale.Access.View") is the key of a UserRole.Permissions line.
Namespace Security.Tree

	''' <summary>
	''' Root of the tree. Its empty name and Nothing parent give it the Path "", so each area below
	''' gets a Path equal to its own name, such as "Sale" or "Dashboard".
	''' </summary>
	Public Class SecurityRoot
		Inherits SecurityGroupBase
		Public Sub New()
			' The base constructor runs before the field initialisers below, so Path is already
			' set when each child group is built from Me.
			MyBase.New(Nothing, "")
		End Sub
		''' <summary>
		''' Field initialisers run in declaration order, and each group adds itself to this root's
		''' Groups as it is built, so Groups lists the areas in this order, with Administration
		''' first.
		''' </summary>
		Public ReadOnly Administration As New AdministrationGroup(Me)
		Public ReadOnly Announcement As New AnnouncementGroup(Me)
		Public ReadOnly Client As New ClientGroup(Me)
		''' <summary>
		''' Holds only a filter item, so its single right has the Path "Dashboard.Filter" and is
		''' read as a level through SecurityFilterItem.Value.
		''' </summary>
		Public ReadOnly Dashboard As New FilterGroup(Me, "Dashboard")
		Public ReadOnly Dealer As New DealerGroup(Me)
		Public ReadOnly DealerPayment As New DealerPaymentGroup(Me)
		''' <summary>
		''' DealerPaymentRun has only Access.View, with the Path "DealerPaymentRun.Access.View".
		''' </summary>
		Public ReadOnly DealerPaymentRun As New AreaGroup(Of ViewAccess)(Me, "DealerPaymentRun")
		''' <summary>
		''' The display name is given explicitly; the Path still uses the name,
		''' "DealerRCTI.Access.View".
		''' </summary>
		Public ReadOnly DealerRCTI As New AreaGroup(Of ViewAccess)(Me, "DealerRCTI", "Dealer RCTI")
		''' <summary>
		''' Job, Project and Supplier get View and Modify only, with no area items of their own.
		''' </summary>
		Public ReadOnly Job As New AreaGroup(Of ModifyAccess)(Me, "Job")
		Public ReadOnly Note As New NoteGroup(Me)
		Public ReadOnly PRITETRO As New PritetroGroup(Me)
		Public ReadOnly Project As New AreaGroup(Of ModifyAccess)(Me, "Project")
		Public ReadOnly Sale As New SaleGroup(Me)
		Public ReadOnly SaleCommission As New SaleCommissionGroup(Me)
		Public ReadOnly Supplier As New AreaGroup(Of ModifyAccess)(Me, "Supplier")
		Public ReadOnly SupplierCommissionPayment As New SupplierCommissionPaymentGroup(Me)
		Public ReadOnly User As New UserGroup(Me)
		Public ReadOnly VendorService As New VendorServiceGroup(Me)
		''' <summary>
		''' DeleteAccess gives View, Modify and Delete under "VendorServiceCommission.Access".
		''' </summary>
		Public ReadOnly VendorServiceCommission As New AreaGroup(Of DeleteAccess)(Me, "VendorServiceCommission")
	End Class

	' Access groups: View; View+Modify; +Export; +Delete; +Create.
	Public Class ViewAccess
		Inherits SecurityGroupBase
		Public Sub New(parent As SecurityGroupBase)
			' Every access group is named "Access", so its items read "<Area>.Access.<Right>";
			' renaming it would change every permission key beneath it.
			MyBase.New(parent, "Access")
		End Sub
		''' <summary>
		''' In each subclass the base's item initialisers run first, so Items lists rights in the
		''' order View, Modify, then Export, Delete or Create.
		''' </summary>
		Public ReadOnly View As SecurityItem = AddItem("View")
	End Class
	Public Class ModifyAccess
		Inherits ViewAccess
		Public Sub New(parent As SecurityGroupBase)
			' Each access subclass keeps this one-argument constructor, which AreaGroup needs
			' because it creates TAccess through Activator with Me as the only argument.
			MyBase.New(parent)
		End Sub
		Public ReadOnly Modify As SecurityItem = AddItem("Modify")
	End Class
	Public Class ExportAccess
		Inherits ModifyAccess
		Public Sub New(parent As SecurityGroupBase)
			MyBase.New(parent)
		End Sub
		Public ReadOnly Export As SecurityItem = AddItem("Export")
	End Class
	Public Class DeleteAccess
		Inherits ModifyAccess
		Public Sub New(parent As SecurityGroupBase)
			MyBase.New(parent)
		End Sub
		''' <summary>
		''' Delete builds on Modify, not on Export, so a DeleteAccess area has no Export right.
		''' </summary>
		Public ReadOnly Delete As SecurityItem = AddItem("Delete")
	End Class
	Public Class CreateDeleteAccess
		Inherits DeleteAccess
		Public Sub New(parent As SecurityGroupBase)
			MyBase.New(parent)
		End Sub
		''' <summary>
		''' CreateDeleteAccess ends with four items: View, Modify, Delete, Create.
		''' </summary>
		Public ReadOnly Create As SecurityItem = AddItem("Create")
	End Class
	Public Class CreateAccess
		Inherits ModifyAccess
		Public Sub New(parent As SecurityGroupBase)
			MyBase.New(parent)
		End Sub
		''' <summary>
		''' CreateAccess skips Delete, giving View, Modify, Create.
		''' </summary>
		Public ReadOnly Create As SecurityItem = AddItem("Create")
	End Class

	''' <summary>An area whose only child is its Access group.</summary>
	Public Class AreaGroup(Of TAccess As ViewAccess)
		Inherits SecurityGroupBase
		''' <summary>
		''' The base constructor sets Path first. The body then creates Access, which sees that
		''' Path, and only after that do a subclass's own field initialisers run, so Access is built
		''' before area items such as Client's Filter.
		''' </summary>
		Public Sub New(parent As SecurityGroupBase, name As String, Optional displayName As String = Nothing)
			MyBase.New(parent, name, displayName)
			' Activator looks for a public constructor taking one argument compatible with Me; a
			' TAccess without one fails here at run time with MissingMethodException, not at
			' compile time.
			Access = CType(Activator.CreateInstance(GetType(TAccess), Me), TAccess)
		End Sub
		''' <summary>
		''' Assigned in the constructor body, so it is Nothing while the base constructor runs.
		''' </summary>
		Public ReadOnly Access As TAccess
	End Class

	Public Class FilterGroup
		Inherits SecurityGroupBase
		Public Sub New(parent As SecurityGroupBase, name As String)
			MyBase.New(parent, name)
		End Sub
		''' <summary>
		''' AddFilter defaults the name to "Filter", so every filter right ends in ".Filter" under
		''' its area.
		''' </summary>
		Public ReadOnly Filter As SecurityFilterItem = AddFilter()
	End Class

	Public Class AnnouncementGroup
		Inherits AreaGroup(Of ModifyAccess)
		Public Sub New(parent As SecurityGroupBase)
			MyBase.New(parent, "Announcement")
		End Sub
		''' <summary>
		''' Area items sit beside Access, not inside it: "Announcement.CreateOnBehalf", unlike
		''' "Announcement.Access.Modify".
		''' </summary>
		Public ReadOnly CreateOnBehalf As SecurityItem = AddItem("CreateOnBehalf")
		Public ReadOnly ModifyOthers As SecurityItem = AddItem("ModifyOthers")
	End Class

	Public Class ClientGroup
		Inherits AreaGroup(Of ExportAccess)
		Public Sub New(parent As SecurityGroupBase)
			MyBase.New(parent, "Client")
		End Sub
		''' <summary>
		''' Path "Client.Filter"; its Value is a level of SecurityFilter rather than a yes/no right.
		''' </summary>
		Public ReadOnly Filter As SecurityFilterItem = AddFilter()
		Public ReadOnly Import As SecurityItem = AddItem("Import")
		Public ReadOnly Merge As SecurityItem = AddItem("Merge")
	End Class

	Public Class DealerGroup
		Inherits AreaGroup(Of ModifyAccess)
		Public Sub New(parent As SecurityGroupBase)
			MyBase.New(parent, "Dealer")
		End Sub
		Public ReadOnly ModifyDealerBandAssignments As SecurityItem = AddItem("ModifyDealerBandAssignments")
	End Class

	Public Class DealerPaymentGroup
		Inherits AreaGroup(Of ViewAccess)
		Public Sub New(parent As SecurityGroupBase)
			MyBase.New(parent, "DealerPayment")
		End Sub
		''' <summary>
		''' The title changes only what is shown; the key stays "DealerPayment.ShowHelds".
		''' </summary>
		Public ReadOnly ShowHelds As SecurityItem = AddItem("ShowHelds", "Show Held Payments")
	End Class

	Public Class NoteGroup
		Inherits AreaGroup(Of ViewAccess)
		Public Sub New(parent As SecurityGroupBase)
			MyBase.New(parent, "Note")
		End Sub
		Public ReadOnly Filter As SecurityFilterItem = AddFilter()
	End Class

	Public Class PritetroGroup
		Inherits SecurityGroupBase
		''' <summary>
		''' Not an AreaGroup, so PRITETRO has no Access group; its two rights are
		''' "PRITETRO.MainMenuAccess" and "PRITETRO.FullAccess".
		''' </summary>
		Public Sub New(parent As SecurityGroupBase)
			MyBase.New(parent, "PRITETRO")
		End Sub
		Public ReadOnly MainMenuAccess As SecurityItem = AddItem("MainMenuAccess")
		Public ReadOnly FullAccess As SecurityItem = AddItem("FullAccess")
	End Class

	Public Class SaleGroup
		Inherits AreaGroup(Of ModifyAccess)
		Public Sub New(parent As SecurityGroupBase)
			MyBase.New(parent, "Sale")
		End Sub
		''' <summary>
		''' Rights are looked up by Path, so this order affects only how Items enumerates them, with
		''' the filter sitting between two plain rights.
		''' </summary>
		Public ReadOnly AllowChangeCategory As SecurityItem = AddItem("AllowChangeCategory")
		Public ReadOnly Filter As SecurityFilterItem = AddFilter()
		Public ReadOnly ModifyLeadsourceLock As SecurityItem = AddItem("ModifyLeadsourceLock")
		Public ReadOnly ModifyMultiplier As SecurityItem = AddItem("ModifyMultiplier")
		Public ReadOnly ModifyPaymentStatus As SecurityItem = AddItem("ModifyPaymentStatus")
		Public ReadOnly ModifyReportingAssignments As SecurityItem = AddItem("ModifyReportingAssignments")
		Public ReadOnly ModifySaleDealerAssignments As SecurityItem = AddItem("ModifySaleDealerAssignments")
		Public ReadOnly ViewCommissionPaymentStatus As SecurityItem = AddItem("ViewCommissionPaymentStatus")
	End Class

	Public Class SaleCommissionGroup
		Inherits AreaGroup(Of DeleteAccess)
		Public Sub New(parent As SecurityGroupBase)
			MyBase.New(parent, "SaleCommission")
		End Sub
		Public ReadOnly Filter As SecurityFilterItem = AddFilter()
	End Class

	Public Class SupplierCommissionPaymentGroup
		Inherits AreaGroup(Of CreateDeleteAccess)
		''' <summary>
		''' The widest access group: four rights under "SupplierCommissionPayment.Access", plus
		''' PaymentPortal beside it.
		''' </summary>
		Public Sub New(parent As SecurityGroupBase)
			MyBase.New(parent, "SupplierCommissionPayment")
		End Sub
		Public ReadOnly PaymentPortal As SecurityItem = AddItem("PaymentPortal")
	End Class

	Public Class UserGroup
		Inherits AreaGroup(Of CreateAccess)
		Public Sub New(parent As SecurityGroupBase)
			MyBase.New(parent, "User")
		End Sub
		''' <summary>
		''' Keyed "User.Admin" though shown as "Change User Roles"; it is separate from the area
		''' right "User.Access.Create".
		''' </summary>
		Public ReadOnly Admin As SecurityItem = AddItem("Admin", "Change User Roles")
	End Class

	Public Class VendorServiceGroup
		Inherits AreaGroup(Of ViewAccess)
		Public Sub New(parent As SecurityGroupBase)
			MyBase.New(parent, "VendorService")
		End Sub
		Public ReadOnly ProductQuickObsolete As SecurityItem = AddItem("ProductQuickObsolete")
	End Class

	Public Class AdministrationGroup
		Inherits SecurityGroupBase
		Public Sub New(parent As SecurityGroupBase)
			MyBase.New(parent, "Administration")
		End Sub
		''' <summary>
		''' Declared before the items, but groups and items are kept in separate lists, so this
		''' order does not affect Items.
		''' </summary>
		Public ReadOnly ConfigureAccess As New ConfigureAccessGroup(Me)
		''' <summary>
		''' Path "Administration.ModifyReport"; the title is display text only.
		''' </summary>
		Public ReadOnly ModifyReport As SecurityItem = AddItem("ModifyReport", "Design/Edit Reports")
		Public ReadOnly ModifyToolLinks As SecurityItem = AddItem("ModifyToolLinks")
		Public ReadOnly PartnerHub As SecurityItem = AddItem("PartnerHub")
		Public ReadOnly UserHardware As SecurityItem = AddItem("UserHardware")
	End Class

	''' <summary>The administration areas of frmAdmin; Groups are its navigation groups.</summary>
	Public Class ConfigureAccessGroup
		Inherits SecurityGroupBase
		Public Sub New(parent As SecurityGroupBase)
			' Keyed by the name "ConfigureAccess" and shown as "Configure", so its children have
			' Paths like "Administration.ConfigureAccess.Sale.Status".
			MyBase.New(parent, "ConfigureAccess", "Configure")
		End Sub
		''' <summary>
		''' View sits directly under ConfigureAccess as "Administration.ConfigureAccess.View",
		''' alongside the admin area groups.
		''' </summary>
		Public ReadOnly View As SecurityItem = AddItem("View")
		Public ReadOnly Mobile As New AdminMobile(Me)
		''' <summary>
		''' Shares the name "Sale" with the root Sale area, but its Path starts with
		''' "Administration.ConfigureAccess", so the two never share a key.
		''' </summary>
		Public ReadOnly Sale As New AdminSale(Me)
		Public ReadOnly Supplier As New AdminSupplier(Me)
		Public ReadOnly TaskItem As New AdminTaskItem(Me)
		Public ReadOnly Client As New AdminClient(Me)
		Public ReadOnly Inventory As New AdminInventory(Me)
		Public ReadOnly Accounts As New AdminAccounts(Me)
		Public ReadOnly Job As New AdminJob(Me)
		Public ReadOnly User As New AdminUser(Me)
		Public ReadOnly Dealer As New AdminDealer(Me)
		Public ReadOnly Announcement As New AdminAnnouncement(Me)
		''' <summary>
		''' Bracketed so the name is taken as this field rather than the System namespace.
		''' </summary>
		Public ReadOnly [System] As New AdminSystem(Me)
	End Class

	Public Class AdminMobile
		Inherits SecurityGroupBase
		Public Sub New(parent As SecurityGroupBase)
			MyBase.New(parent, "Mobile")
		End Sub
		Public ReadOnly Plans As SecurityItem = AddItem("Plans")
		''' <summary>
		''' The title lets the Path keep the short name:
		''' "Administration.ConfigureAccess.Mobile.Category" is shown as "Contract Category".
		''' </summary>
		Public ReadOnly Category As SecurityItem = AddItem("Category", "Contract Category")
		Public ReadOnly Term As SecurityItem = AddItem("Term", "Plan Term")
		Public ReadOnly StoreBuildings As SecurityItem = AddItem("StoreBuildings")
		Public ReadOnly StoreLocations As SecurityItem = AddItem("StoreLocations")
		Public ReadOnly MroRates As SecurityItem = AddItem("MroRates", "MRO Rates")
		Public ReadOnly MroTerms As SecurityItem = AddItem("MroTerms", "MRO Terms")
	End Class

	Public Class AdminSale
		Inherits SecurityGroupBase
		Public Sub New(parent As SecurityGroupBase)
			MyBase.New(parent, "Sale")
		End Sub
		Public ReadOnly QuoteTools As SecurityItem = AddItem("QuoteTools")
		Public ReadOnly Category As SecurityItem = AddItem("Category")
		Public ReadOnly FeeCategory As SecurityItem = AddItem("FeeCategory")
		Public ReadOnly Workflow As SecurityItem = AddItem("Workflow")
		Public ReadOnly Status As SecurityItem = AddItem("Status")
		Public ReadOnly DealSplits As SecurityItem = AddItem("DealSplits")
		Public ReadOnly StatusCategory As SecurityItem = AddItem("StatusCategory")
		Public ReadOnly Leadsource As SecurityItem = AddItem("Leadsource", "Lead Source")
		Public ReadOnly Products As SecurityItem = AddItem("Products")
		Public ReadOnly ProductGroups As SecurityItem = AddItem("ProductGroups")
		Public ReadOnly CallplanProducts As SecurityItem = AddItem("CallplanProducts", "Callplan Products")
		Public ReadOnly FinanceTypes As SecurityItem = AddItem("FinanceTypes")
		Public ReadOnly SaleStatusNotification As SecurityItem = AddItem("SaleStatusNotification")
	End Class

	Public Class AdminSupplier
		Inherits SecurityGroupBase
		Public Sub New(parent As SecurityGroupBase)
			MyBase.New(parent, "Supplier")
		End Sub
		Public ReadOnly Status As SecurityItem = AddItem("Status")
		Public ReadOnly Category As SecurityItem = AddItem("Category")
	End Class

	Public Class AdminTaskItem
		Inherits SecurityGroupBase
		Public Sub New(parent As SecurityGroupBase)
			' Path segment "TaskItem", shown as "Tasks".
			MyBase.New(parent, "TaskItem", "Tasks")
		End Sub
		Public ReadOnly TaskType As SecurityItem = AddItem("TaskType", "Task Types")
		Public ReadOnly TaskTemplate As SecurityItem = AddItem("TaskTemplate", "Task Templates")
	End Class

	Public Class AdminClient
		Inherits SecurityGroupBase
		Public Sub New(parent As SecurityGroupBase)
			MyBase.New(parent, "Client")
		End Sub
		Public ReadOnly Sector As SecurityItem = AddItem("Sector")
		Public ReadOnly Industry As SecurityItem = AddItem("Industry")
		Public ReadOnly AccountStatus As SecurityItem = AddItem("AccountStatus")
		Public ReadOnly Products As SecurityItem = AddItem("Products")
		Public ReadOnly ProductGroups As SecurityItem = AddItem("ProductGroups")
		Public ReadOnly InterestLevels As SecurityItem = AddItem("InterestLevels")
	End Class

	Public Class AdminInventory
		Inherits SecurityGroupBase
		Public Sub New(parent As SecurityGroupBase)
			MyBase.New(parent, "Inventory")
		End Sub
		Public ReadOnly PartCategory As SecurityItem = AddItem("PartCategory")
		Public ReadOnly PurchaseOrderStatus As SecurityItem = AddItem("PurchaseOrderStatus")
		Public ReadOnly PurchaseOrderPaymentType As SecurityItem = AddItem("PurchaseOrderPaymentType")
	End Class

	Public Class AdminAccounts
		Inherits SecurityGroupBase
		Public Sub New(parent As SecurityGroupBase)
			MyBase.New(parent, "Accounts")
		End Sub
		Public ReadOnly SalePaymentType As SecurityItem = AddItem("SalePaymentType")
		Public ReadOnly AgreementPaymentType As SecurityItem = AddItem("AgreementPaymentType")
		Public ReadOnly MobilePaymentType As SecurityItem = AddItem("MobilePaymentType")
	End Class

	Public Class AdminJob
		Inherits SecurityGroupBase
		Public Sub New(parent As SecurityGroupBase)
			MyBase.New(parent, "Job")
		End Sub
		Public ReadOnly Category As SecurityItem = AddItem("Category")
		Public ReadOnly Status As SecurityItem = AddItem("Status")
		Public ReadOnly StatusCategory As SecurityItem = AddItem("StatusCategory")
		''' <summary>
		''' The title is passed explicitly and equals the name, so the default derived title is not
		''' used.
		''' </summary>
		Public ReadOnly SLA As SecurityItem = AddItem("SLA", "SLA")
		Public ReadOnly ActionCategory As SecurityItem = AddItem("ActionCategory")
	End Class

	Public Class AdminUser
		Inherits SecurityGroupBase
		Public Sub New(parent As SecurityGroupBase)
			MyBase.New(parent, "User")
		End Sub
		Public ReadOnly Roles As SecurityItem = AddItem("Roles")
		Public ReadOnly SkillCategory As SecurityItem = AddItem("SkillCategory")
		Public ReadOnly Skill As SecurityItem = AddItem("Skill", "Skills")
	End Class

	Public Class AdminDealer
		Inherits SecurityGroupBase
		Public Sub New(parent As SecurityGroupBase)
			MyBase.New(parent, "Dealer")
		End Sub
		Public ReadOnly Manufacturers As SecurityItem = AddItem("Manufacturers")
		Public ReadOnly Category As SecurityItem = AddItem("Category")
		Public ReadOnly Status As SecurityItem = AddItem("Status")
		Public ReadOnly Geozones As SecurityItem = AddItem("Geozones")
		Public ReadOnly BandCategory As SecurityItem = AddItem("BandCategory")
		''' <summary>
		''' Path "Administration.ConfigureAccess.Dealer.P2PTerms"; AdminDealer and the root Dealer
		''' area use separate keys.
		''' </summary>
		Public ReadOnly P2PTerms As SecurityItem = AddItem("P2PTerms", "P2P Terms")
	End Class

	Public Class AdminAnnouncement
		Inherits SecurityGroupBase
		Public Sub New(parent As SecurityGroupBase)
			MyBase.New(parent, "Announcement")
		End Sub
		Public ReadOnly Category As SecurityItem = AddItem("Category")
	End Class

	Public Class AdminSystem
		Inherits SecurityGroupBase
		Public Sub New(parent As SecurityGroupBase)
			MyBase.New(parent, "System")
		End Sub
		''' <summary>
		''' Like every admin item, its Path has four segments, here
		''' "Administration.ConfigureAccess.System.Settings", which is the most of any key in the
		''' tree.
		''' </summary>
		Public ReadOnly Settings As SecurityItem = AddItem("Settings")
		Public ReadOnly AttachmentCategory As SecurityItem = AddItem("AttachmentCategory")
	End Class

End Namespace
