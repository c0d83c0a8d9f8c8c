Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering

Namespace Data.Objects
	''' <summary>
	''' One targeting rule of an announcement. FilterType says which kind of record FilterID holds
	''' the ID of, and Title is the display text.
	''' </summary>
	<Persistent("tblAnnouncementFilter")>
	Public Class AnnouncementFilter
		Inherits BaseObject
		Public Sub New(session As Session)
			MyBase.New(session)
		End Sub
		Private fFilterType As AnnouncementFilter.FilterTypeEnum
		Public Property FilterType As AnnouncementFilter.FilterTypeEnum
			Get
				Return fFilterType
			End Get
			Set(value As AnnouncementFilter.FilterTypeEnum)
				SetPropertyValue(NameOf(FilterType), fFilterType, value)
			End Set
		End Property
		''' <summary>
		''' A bare integer, not a reference, so the same column can point at a user, dealer, dealer
		''' category, group or vendor. FilterType decides which one.
		''' </summary>
		Private fFilterID As Integer
		Public Property FilterID As Integer
			Get
				Return fFilterID
			End Get
			Set(value As Integer)
				SetPropertyValue(NameOf(FilterID), fFilterID, value)
			End Set
		End Property
		Private fTitle As String
		Public Property Title As String
			Get
				Return fTitle
			End Get
			Set(value As String)
				SetPropertyValue(NameOf(Title), fTitle, value)
			End Set
		End Property
		Private fAnnouncement As Announcement
		<Association("Announcement-Filter")>
		Public Property Announcement As Announcement
			Get
				Return fAnnouncement
			End Get
			Set(value As Announcement)
				SetPropertyValue(NameOf(Announcement), fAnnouncement, value)
			End Set
		End Property
		''' <summary>
		''' The explicit numbers fix the stored value of each kind. Renumbering would make existing
		''' rows point at the wrong kind of record.
		''' </summary>
		Public Enum FilterTypeEnum
			User = 0
			Dealer = 1
			DealerCategory = 2
			DealerGroup = 3
			DealerVendor = 4
		End Enum

		''' <summary>
		''' Creates the filter in the source object's session and copies the source's ID. The result
		''' is not yet attached to an announcement, so the caller must add it to Announcement.Filter
		''' or set its Announcement.
		''' </summary>
		Private Shared Function Create(source As BaseObject, type As FilterTypeEnum, title As String) As AnnouncementFilter
			Return New AnnouncementFilter(source.Session) With {.FilterType = type, .FilterID = source.ID, .Title = title}
		End Function

		''' <summary>
		''' Each factory builds the title from a fixed prefix and a display property of the source.
		''' A Nothing argument fails on that property before Create runs.
		''' </summary>
		Public Shared Function User(value As User) As AnnouncementFilter
			Return Create(value, FilterTypeEnum.User, "User: " & value.Fullname)
		End Function

		Public Shared Function Dealer(value As Dealer) As AnnouncementFilter
			Return Create(value, FilterTypeEnum.Dealer, "Dealer: " & value.TradingName)
		End Function

		Public Shared Function DealerCategory(value As DealerCategory) As AnnouncementFilter
			Return Create(value, FilterTypeEnum.DealerCategory, "Dealer category: " & value.Title)
		End Function

		Public Shared Function DealerGroup(value As DealerGroup) As AnnouncementFilter
			Return Create(value, FilterTypeEnum.DealerGroup, "Dealer group: " & value.Name)
		End Function

		''' <summary>
		''' Takes a DealerManufacturer but records the kind as DealerVendor, with the vendor prefix.
		''' </summary>
		Public Shared Function DealerVendor(value As DealerManufacturer) As AnnouncementFilter
			Return Create(value, FilterTypeEnum.DealerVendor, "Dealer vendor: " & value.Title)
		End Function

		''' <summary>
		''' Lets lists and editors show the title, for example "Dealer group: " followed by the
		''' group's name.
		''' </summary>
		Public Overrides Function ToString() As String
			Return Title
		End Function
		''' <summary>
		''' Adds no operands, so criteria on filters must use the inherited fields or the property
		''' names.
		''' </summary>
		Public Shadows Class FieldsClass
			Inherits BaseObject.FieldsClass
			Public Sub New()
				MyBase.New()
			End Sub
			Public Sub New(propertyName As String)
				MyBase.New(propertyName)
			End Sub
		End Class
		Private Shared _fields As FieldsClass
		Public Shared Shadows ReadOnly Property Fields As FieldsClass
			Get
				If _fields Is Nothing Then _fields = New FieldsClass()
				Return _fields
			End Get
		End Property
	End Class
End Namespace
