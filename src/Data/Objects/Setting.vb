Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' Each instance is one row of tblSetting. It holds configuration values: two announcement
	''' texts, several integer limits, a tax rate, and a group of TBS values covering import, server
	''' details and references to Part and Vendor. Every setter goes through SetPropertyValue, so
	''' each change raises the same notification as on the other objects.
	''' </summary>
	<Persistent("tblSetting")>
	Public Class Setting
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		''' <summary>
		''' String properties that have never been assigned read back as Nothing, so callers should
		''' handle an unset announcement.
		''' </summary>
		Private fAnnouncementImportantText As String
		Public Property AnnouncementImportantText As String
			Get
				Return fAnnouncementImportantText
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(AnnouncementImportantText), fAnnouncementImportantText, value)
			End Set
		End Property
		Private fAnnouncementText As String
		Public Property AnnouncementText As String
			Get
				Return fAnnouncementText
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(AnnouncementText), fAnnouncementText, value)
			End Set
		End Property
		''' <summary>
		''' The field starts at False for a new object until it is assigned.
		''' </summary>
		Private fAutoAuthoriseClientHardware As Boolean
		Public Property AutoAuthoriseClientHardware As Boolean
			Get
				Return fAutoAuthoriseClientHardware
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(AutoAuthoriseClientHardware), fAutoAuthoriseClientHardware, value)
			End Set
		End Property
		''' <summary>
		''' The rate is stored as Decimal, so values such as 0.15 are kept exactly without binary
		''' rounding. This class does not fix whether the value is a fraction or a whole percentage.
		''' </summary>
		Private fCurrentTaxRate As Decimal
		Public Property CurrentTaxRate As Decimal
			Get
				Return fCurrentTaxRate
			End Get
			Set(value As Decimal)
				SetPropertyValue(NameOf(CurrentTaxRate), fCurrentTaxRate, value)
			End Set
		End Property
		''' <summary>
		''' FileInactivityClosureTime and FileInactivityWarningTime are independent integers. This
		''' class neither checks that the warning time is below the closure time or that either is
		''' positive, nor fixes their unit.
		''' </summary>
		Private fFileInactivityClosureTime As Integer
		Public Property FileInactivityClosureTime As Integer
			Get
				Return fFileInactivityClosureTime
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(FileInactivityClosureTime), fFileInactivityClosureTime, value)
			End Set
		End Property
		Private fFileInactivityWarningTime As Integer
		Public Property FileInactivityWarningTime As Integer
			Get
				Return fFileInactivityWarningTime
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(FileInactivityWarningTime), fFileInactivityWarningTime, value)
			End Set
		End Property
		''' <summary>
		''' A byte count computed as MaxFileSizeUploadMb * 1024 * 1024 in Integer arithmetic fits
		''' only up to 2047 (2047 * 1048576 = 2146435072). A value of 2048 reaches 2^31 and
		''' overflows, so widen to Long before multiplying.
		''' </summary>
		Private fMaxFileSizeUploadMb As Integer
		Public Property MaxFileSizeUploadMb As Integer
			Get
				Return fMaxFileSizeUploadMb
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(MaxFileSizeUploadMb), fMaxFileSizeUploadMb, value)
			End Set
		End Property
		Private fNoteAutoLockDayCount As Integer
		Public Property NoteAutoLockDayCount As Integer
			Get
				Return fNoteAutoLockDayCount
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(NoteAutoLockDayCount), fNoteAutoLockDayCount, value)
			End Set
		End Property
		''' <summary>
		''' This is an Integer id rather than a reference property, so no related object is loaded
		''' and nothing here checks that the id exists. An unassigned field reads as 0.
		''' </summary>
		Private fNoteNotificationTemplateId As Integer
		Public Property NoteNotificationTemplateId As Integer
			Get
				Return fNoteNotificationTemplateId
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(NoteNotificationTemplateId), fNoteNotificationTemplateId, value)
			End Set
		End Property
		Private fTBSAllowImportPartsPrices As Boolean
		Public Property TBSAllowImportPartsPrices As Boolean
			Get
				Return fTBSAllowImportPartsPrices
			End Get
			Set(value As Boolean)
				SetPropertyValue(NameOf(TBSAllowImportPartsPrices), fTBSAllowImportPartsPrices, value)
			End Set
		End Property
		''' <summary>
		''' TBSCommissionPart and TBSOEMPart both reference Part with no Association. Each is a
		''' one-way key in this row, and nothing stops both from pointing at the same Part.
		''' </summary>
		Private fTBSCommissionPart As Part
		Public Property TBSCommissionPart As Part
			Get
				Return fTBSCommissionPart
			End Get
			Set(value As Part)
				SetPropertyValue(NameOf(TBSCommissionPart), fTBSCommissionPart, value)
			End Set
		End Property
		Private fTBSOEMPart As Part
		Public Property TBSOEMPart As Part
			Get
				Return fTBSOEMPart
			End Get
			Set(value As Part)
				SetPropertyValue(NameOf(TBSOEMPart), fTBSOEMPart, value)
			End Set
		End Property
		''' <summary>
		''' The import folder, server, domain, username, password and shell path are all String
		''' columns with no validation or formatting in this class. Whatever was assigned is what
		''' gets persisted.
		''' </summary>
		Private fTBSPricingToolImportFolder As String
		Public Property TBSPricingToolImportFolder As String
			Get
				Return fTBSPricingToolImportFolder
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(TBSPricingToolImportFolder), fTBSPricingToolImportFolder, value)
			End Set
		End Property
		Private fTBSPricingToolServer As String
		Public Property TBSPricingToolServer As String
			Get
				Return fTBSPricingToolServer
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(TBSPricingToolServer), fTBSPricingToolServer, value)
			End Set
		End Property
		Private fTBSPricingToolServerDomain As String
		Public Property TBSPricingToolServerDomain As String
			Get
				Return fTBSPricingToolServerDomain
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(TBSPricingToolServerDomain), fTBSPricingToolServerDomain, value)
			End Set
		End Property
		Private fTBSPricingToolServerPassword As String
		Public Property TBSPricingToolServerPassword As String
			Get
				Return fTBSPricingToolServerPassword
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(TBSPricingToolServerPassword), fTBSPricingToolServerPassword, value)
			End Set
		End Property
		Private fTBSPricingToolServerUsername As String
		Public Property TBSPricingToolServerUsername As String
			Get
				Return fTBSPricingToolServerUsername
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(TBSPricingToolServerUsername), fTBSPricingToolServerUsername, value)
			End Set
		End Property
		Private fTBSPricingToolShellPath As String
		Public Property TBSPricingToolShellPath As String
			Get
				Return fTBSPricingToolShellPath
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(TBSPricingToolShellPath), fTBSPricingToolShellPath, value)
			End Set
		End Property
		''' <summary>
		''' This is a one-way reference to a Vendor, stored as its key in this row, with no
		''' collection on Vendor leading back here.
		''' </summary>
		Private fTBSVendor As Vendor
		Public Property TBSVendor As Vendor
			Get
				Return fTBSVendor
			End Get
			Set(value As Vendor)
				SetPropertyValue(NameOf(TBSVendor), fTBSVendor, value)
			End Set
		End Property
		''' <summary>
		''' This field set gives a typed path for every property of Setting. The three reference
		''' properties return nested field sets, so criteria can walk into Part or Vendor.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
			Public ReadOnly Property AnnouncementImportantText As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(AnnouncementImportantText)))
				End Get
			End Property
			Public ReadOnly Property AnnouncementText As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(AnnouncementText)))
				End Get
			End Property
			Public ReadOnly Property AutoAuthoriseClientHardware As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(AutoAuthoriseClientHardware)))
				End Get
			End Property
			Public ReadOnly Property CurrentTaxRate As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(CurrentTaxRate)))
				End Get
			End Property
			Public ReadOnly Property FileInactivityClosureTime As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(FileInactivityClosureTime)))
				End Get
			End Property
			Public ReadOnly Property FileInactivityWarningTime As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(FileInactivityWarningTime)))
				End Get
			End Property
			Public ReadOnly Property MaxFileSizeUploadMb As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(MaxFileSizeUploadMb)))
				End Get
			End Property
			Public ReadOnly Property NoteAutoLockDayCount As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(NoteAutoLockDayCount)))
				End Get
			End Property
			Public ReadOnly Property NoteNotificationTemplateId As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(NoteNotificationTemplateId)))
				End Get
			End Property
			Public ReadOnly Property TBSAllowImportPartsPrices As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TBSAllowImportPartsPrices)))
				End Get
			End Property
			''' <summary>
			''' Both Part paths share the Part.FieldsClass type but use different prefixes,
			''' TBSCommissionPart.&lt;member&gt; and TBSOEMPart.&lt;member&gt;. Criteria built from
			''' them therefore filter different references.
			''' </summary>
			Public ReadOnly Property TBSCommissionPart As Part.FieldsClass
				Get
					Return New Part.FieldsClass(GetNestedName(NameOf(TBSCommissionPart)))
				End Get
			End Property
			Public ReadOnly Property TBSOEMPart As Part.FieldsClass
				Get
					Return New Part.FieldsClass(GetNestedName(NameOf(TBSOEMPart)))
				End Get
			End Property
			Public ReadOnly Property TBSPricingToolImportFolder As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TBSPricingToolImportFolder)))
				End Get
			End Property
			Public ReadOnly Property TBSPricingToolServer As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TBSPricingToolServer)))
				End Get
			End Property
			Public ReadOnly Property TBSPricingToolServerDomain As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TBSPricingToolServerDomain)))
				End Get
			End Property
			Public ReadOnly Property TBSPricingToolServerPassword As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TBSPricingToolServerPassword)))
				End Get
			End Property
			Public ReadOnly Property TBSPricingToolServerUsername As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TBSPricingToolServerUsername)))
				End Get
			End Property
			Public ReadOnly Property TBSPricingToolShellPath As OperandProperty
				Get
					Return New OperandProperty(GetNestedName(NameOf(TBSPricingToolShellPath)))
				End Get
			End Property
			''' <summary>
			''' It returns Vendor's field set prefixed with "TBSVendor", so its members yield paths
			''' of the form TBSVendor.&lt;member&gt;.
			''' </summary>
			Public ReadOnly Property TBSVendor As Vendor.FieldsClass
				Get
					Return New Vendor.FieldsClass(GetNestedName(NameOf(TBSVendor)))
				End Get
			End Property
		End Class
		''' <summary>
		''' It is created on the first read of Fields and shared by every caller.
		''' </summary>
		Private Shared _fields As FieldsClass
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
