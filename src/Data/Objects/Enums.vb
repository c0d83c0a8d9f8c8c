Namespace Data.Objects
	Public Enum AnnouncementUserVisibilityEnum
		Everyone = 0
		Filtered = 1
	End Enum

	''' <summary>Kind of record an attachment is linked to (with LinkID).</summary>
	Public Enum BelnorexObjectType
		''' <summary>
		''' None is 0, the value a BelnorexObjectType field holds before anything is assigned, so an
		''' unset link kind reads as None.
		''' </summary>
		None = 0
		ClientDetails = 1
		Sale = 2
		Announcement = 3
		Job = 4
		Dealer = 5
		Supplier = 6
		SupplierCommissionInvoice = 7
	End Enum

	''' <summary>Kind of record a note is linked to (with LinkID).</summary>
	Public Enum LinkType
		''' <summary>
		''' None is 0 here as well, but the numbering differs from BelnorexObjectType (Job is 3 here
		''' and 4 there), so values cannot be cast from one enum to the other.
		''' </summary>
		None = 0
		Client = 1
		Sale = 2
		Job = 3
		Partner = 4
		Supplier = 5
		User = 6
		Project = 7
	End Enum

	Public Enum DealerBandCategoryGroupEnum
		Fixed = 0
		Mobility = 1
		ComplexData = 2
		TBS = 3
	End Enum

	Public Enum DealerP2PExperienceEnum
		None = 0
		Basic = 1
		Intermediate = 2
		Advanced = 3
	End Enum

	Public Enum DealerP2PStatusEnum
		NotApplicable = 0
		Pending = 1
		Active = 2
		Suspended = 3
		Terminated = 4
	End Enum

	Public Enum DealerReferralStatusEnum
		NotApplicable = 0
		Pending = 1
		Active = 2
		Inactive = 3
	End Enum

	Public Enum DealerTelstraStatusEnum
		NotRequired = 0
		Pending = 1
		Signed = 2
		Expired = 3
	End Enum

	Public Enum DealerVendorStatusEnum
		''' <summary>
		''' Inactive is 0, so a vendor status that was never assigned reads as Inactive, not
		''' Pending.
		''' </summary>
		Inactive = 0
		Pending = 1
		Active = 2
	End Enum

	''' <summary>How a commission is paid.</summary>
	Public Enum PaymentTypeEnum
		''' <summary>
		''' Upfront is 0, so it is also what an unset payment type reads as.
		''' </summary>
		Upfront = 0
		Recurring = 1
		Bonus = 2
		Rebate = 3
		Adjustment = 4
	End Enum

	Public Enum SaleClosureExpectationEnum
		Unknown = 0
		ThisMonth = 1
		NextMonth = 2
		ThisQuarter = 3
		Later = 4
	End Enum

	Public Enum SaleConfidenceLevelEnum
		Unknown = 0
		Low = 1
		Medium = 2
		High = 3
	End Enum

	Public Enum VendorServiceTypeEnum
		Fixed = 0
		Mobile = 1
		Data = 2
		Hardware = 3
		Service = 4
	End Enum
End Namespace
