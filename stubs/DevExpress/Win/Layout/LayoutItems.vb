' Stand-in for DevExpress.XtraLayout items (not served here): items, groups and tabbed groups keep the designer's
' tree; LayoutControl (LayoutControl.vb) shows it over the controls the designer placed.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports DevExpress.Utils
Imports DevExpress.XtraLayout.Utils

Namespace DevExpress.XtraLayout.Utils
	Public Enum LayoutVisibility
		Always
		Never
		OnlyInCustomization
		OnlyInRuntime
	End Enum
	Public Enum LayoutMode
		[Default]
		Regular
		Flow
		Table
	End Enum
	Public Structure Padding
		Public Sub New(all As Integer)
			Me.New(all, all, all, all)
		End Sub
		Public Sub New(left As Integer, right As Integer, top As Integer, bottom As Integer)
			Me.Left = left : Me.Right = right : Me.Top = top : Me.Bottom = bottom
		End Sub
		Public Property Left As Integer
		Public Property Right As Integer
		Public Property Top As Integer
		Public Property Bottom As Integer
	End Structure
End Namespace

Namespace DevExpress.XtraLayout
	Public Enum TextAlignModeItem
		UseParentOptions
		AutoSize
		CustomSize
		AlignLocal
		AlignInGroups
	End Enum
	Public Enum TextAlignModeGroup
		UseParentOptions
		AlignLocal
		AlignWithChildren
		AutoSize
		CustomSize
	End Enum
	Public Enum MoveFocusDirectionGroup
		AcrossThenDown
		DownThenAcross
	End Enum
	Public Enum SizeConstraintsType
		[Default]
		SupportHorzAlignment
		Custom
	End Enum

	Public Class LayoutOptionsPrint
		Public ReadOnly Property AppearanceItem As New AppearanceObject
		Public ReadOnly Property AppearanceItemCaption As New AppearanceObject
		Public ReadOnly Property AppearanceGroupCaption As New AppearanceObject
		Public ReadOnly Property AppearanceItemControl As New AppearanceObject
		Public Property AllowPrint As Boolean = True
	End Class
	Public Class LayoutOptionsToolTip
		Public Property ToolTip As String = ""
		Public Property ToolTipTitle As String = ""
		Public Property AllowHtmlString As DefaultBoolean
		Public Property IconToolTip As String = ""
	End Class
	Public Class LayoutOptionsItemText
		Public Property TextAlignMode As TextAlignModeGroup
		Public Property TextToControlDistance As Integer = 5
	End Class
	Public Class LayoutGroupCaptionImageOptions
		Inherits ImageCollectionImageOptions
		Public Property Location As GroupElementLocation
		Public Property Padding As Utils.Padding
	End Class
	Public Class TabPageAppearance
		Public ReadOnly Property Header As New AppearanceObject
		Public ReadOnly Property HeaderActive As New AppearanceObject
		Public ReadOnly Property HeaderHotTracked As New AppearanceObject
		Public ReadOnly Property PageClient As New AppearanceObject
	End Class

	Public Class BaseLayoutItem
		Inherits Component
		Implements ISupportInitialize
		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub
		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub
		Private fVisibility As LayoutVisibility
		Private fText As String = ""
		Private fTextVisible As Boolean = True

		Public Property Name As String = ""
		Public Property Location As Point
		Public Property Size As Size
		Public Property CustomizationFormText As String = ""
		Public Property TextSize As Size
		Public Property TextLocation As Locations
		Public Property TextToControlDistance As Integer = 5
		Public Property Padding As Utils.Padding
		Public Property Spacing As Utils.Padding
		Public Property AllowHotTrack As Boolean
		Private fMinSize As Size
		' A group's minimum size is its designed size unless set.
		Public Property MinSize As Size
			Get
				If fMinSize.IsEmpty AndAlso TypeOf Me Is LayoutControlGroup Then Return Size
				Return fMinSize
			End Get
			Set(value As Size)
				fMinSize = value
			End Set
		End Property
		Public Property MaxSize As Size
		Public Property SizeConstraintsType As SizeConstraintsType
		Public Property ShowInCustomizationForm As Boolean = True
		Public Property AllowHtmlStringInCaption As Boolean
		Public Property Tag As Object
		Public Property Parent As LayoutControlGroup
		Public ReadOnly Property AppearanceItemCaption As New AppearanceObject
		Public ReadOnly Property OptionsPrint As New LayoutOptionsPrint
		Public ReadOnly Property OptionsToolTip As New LayoutOptionsToolTip

		Public Overridable ReadOnly Property Owner As LayoutControl
			Get
				Return Parent?.Owner
			End Get
		End Property

		Public Property Visibility As LayoutVisibility
			Get
				Return fVisibility
			End Get
			Set(value As LayoutVisibility)
				fVisibility = value
				Changed()
			End Set
		End Property
		Public Property Text As String
			Get
				Return fText
			End Get
			Set(value As String)
				fText = If(value, "")
				Changed()
			End Set
		End Property
		Public Property TextVisible As Boolean
			Get
				Return fTextVisible
			End Get
			Set(value As Boolean)
				fTextVisible = value
				Changed()
			End Set
		End Property
		' Shown unless hidden by Visibility or by being in LayoutControl.HiddenItems.
		Public ReadOnly Property IsHidden As Boolean
			Get
				' An item set to OnlyInCustomization always counts as hidden in this stub,
				' whatever mode the layout is in; in DevExpress such an item is shown while the
				' layout is being customized and hidden only otherwise.
				Return fVisibility = LayoutVisibility.Never OrElse fVisibility = LayoutVisibility.OnlyInCustomization OrElse (Owner IsNot Nothing AndAlso Owner.HiddenItems.Contains(Me))
			End Get
		End Property
		Public ReadOnly Property Width As Integer
			Get
				Return Size.Width
			End Get
		End Property
		Public ReadOnly Property Height As Integer
			Get
				Return Size.Height
			End Get
		End Property

		' Asks the owning LayoutControl to show the change.
		Protected Sub Changed()
			Owner?.RefreshLayout()
		End Sub
	End Class

	Public Class LayoutControlItem
		Inherits BaseLayoutItem
		Private fControl As Control
		Private fContentVisible As Boolean = True

		Public Property TextAlignMode As TextAlignModeItem
		Public Property ControlAlignment As ContentAlignment
		Public Property Control As Control
			Get
				Return fControl
			End Get
			Set(value As Control)
				fControl = value
				Changed()
			End Set
		End Property
		Public Property ContentVisible As Boolean
			Get
				Return fContentVisible
			End Get
			Set(value As Boolean)
				fContentVisible = value
				Changed()
			End Set
		End Property
	End Class

	Public Class EmptySpaceItem
		Inherits BaseLayoutItem
		Public Sub New()
			TextVisible = False
		End Sub
	End Class

	Public Class SplitterItem
		Inherits BaseLayoutItem
		Public Property IsVertical As Boolean
	End Class

	Public Class SimpleSeparator
		Inherits BaseLayoutItem
	End Class

	Public Class SimpleLabelItem
		Inherits BaseLayoutItem
		Public Property TextAlignMode As TextAlignModeItem
	End Class

	Public Class LayoutItemCollection
		Inherits Collection(Of BaseLayoutItem)
		Private ReadOnly fGroup As LayoutControlGroup
		Friend Sub New(group As LayoutControlGroup)
			fGroup = group
		End Sub
		Public Sub AddRange(items As BaseLayoutItem())
			For Each i In items
				Add(i)
			Next
		End Sub
		Protected Overrides Sub InsertItem(index As Integer, item As BaseLayoutItem)
			MyBase.InsertItem(index, item)
			item.Parent = fGroup
			fGroup.Owner?.RefreshLayout()
		End Sub
		Default Public Overloads ReadOnly Property Item(name As String) As BaseLayoutItem
			Get
				Return Me.FirstOrDefault(Function(i) i.Name = name)
			End Get
		End Property
	End Class

	Public Class LayoutControlGroup
		Inherits BaseLayoutItem
		Private fExpanded As Boolean = True
		Friend fOwner As LayoutControl

		Public Sub New()
			Items = New LayoutItemCollection(Me)
			AddHandler CustomHeaderButtons.CollectionChanged, Sub() Changed()
		End Sub

		Public ReadOnly Property Items As LayoutItemCollection
		Public Property GroupBordersVisible As Boolean = True
		Public Property EnableIndentsWithoutBorders As DefaultBoolean
		Public Property HeaderButtonsLocation As GroupElementLocation
		Public Property GroupStyle As GroupStyle
		Public Property LayoutMode As LayoutMode
		Public Property MoveFocusDirection As MoveFocusDirectionGroup
		Public Property CaptionImage As Image
		Public Property ContentImage As Image
		Public Property ExpandButtonVisible As Boolean
		Public Property ExpandButtonLocation As GroupElementLocation
		Public Property ExpandOnDoubleClick As Boolean
		Public ReadOnly Property CaptionImageOptions As New LayoutGroupCaptionImageOptions
		Public ReadOnly Property CustomHeaderButtons As New XtraEditors.ButtonsPanelControl.HeaderButtonCollection
		Public ReadOnly Property AppearanceGroup As New AppearanceObject
		Public ReadOnly Property AppearanceTabPage As New TabPageAppearance
		Public ReadOnly Property OptionsItemText As New LayoutOptionsItemText
		' The tabbed group this group is a page of, if any.
		Public Property TabOwner As TabbedControlGroup

		Public Overrides ReadOnly Property Owner As LayoutControl
			Get
				Return If(fOwner, MyBase.Owner)
			End Get
		End Property

		' Collapsed groups hide their content.
		Public Property Expanded As Boolean
			Get
				Return fExpanded
			End Get
			Set(value As Boolean)
				fExpanded = value
				Changed()
			End Set
		End Property

		Public Event CustomButtonClick As XtraBars.Docking2010.BaseButtonEventHandler
		Public Event CustomButtonChecked As XtraBars.Docking2010.BaseButtonEventHandler
		Public Event CustomButtonUnchecked As XtraBars.Docking2010.BaseButtonEventHandler
		Friend Sub RaiseHeaderButton(button As XtraEditors.ButtonPanel.IBaseButton, kind As Integer)
			Dim e As New XtraBars.Docking2010.BaseButtonEventArgs(button)
			Select Case kind
				Case 0 : RaiseEvent CustomButtonClick(Me, e)
				Case 1 : RaiseEvent CustomButtonChecked(Me, e)
				Case Else : RaiseEvent CustomButtonUnchecked(Me, e)
			End Select
		End Sub

		' This group's items and all items of nested groups.
		Public Function AllItems() As IEnumerable(Of BaseLayoutItem)
			Dim l As New List(Of BaseLayoutItem)
			For Each i In Items
				l.Add(i)
				Dim g = TryCast(i, LayoutControlGroup)
				If g IsNot Nothing Then l.AddRange(g.AllItems())
				Dim t = TryCast(i, TabbedControlGroup)
				If t IsNot Nothing Then
					For Each p In t.TabPages
						l.Add(p)
						l.AddRange(p.AllItems())
					Next
				End If
			Next
			Return l
		End Function
	End Class

	Public Class TabPageCollection
		Inherits Collection(Of LayoutControlGroup)
		Private ReadOnly fOwner As TabbedControlGroup
		Friend Sub New(owner As TabbedControlGroup)
			fOwner = owner
		End Sub
		Public Sub AddRange(pages As BaseLayoutItem())
			For Each p In pages
				Add(DirectCast(p, LayoutControlGroup))
			Next
		End Sub
		Protected Overrides Sub InsertItem(index As Integer, item As LayoutControlGroup)
			MyBase.InsertItem(index, item)
			item.Parent = fOwner.Parent
			item.TabOwner = fOwner
			fOwner.Owner?.RefreshLayout()
		End Sub
	End Class

	Public Class LayoutTabPageChangedEventArgs
		Inherits EventArgs
		Public Sub New(page As LayoutControlGroup, prevPage As LayoutControlGroup)
			Me.Page = page
			Me.PrevPage = prevPage
		End Sub
		Public ReadOnly Property Page As LayoutControlGroup
		Public ReadOnly Property PrevPage As LayoutControlGroup
	End Class
	Public Delegate Sub LayoutTabPageChangedEventHandler(sender As Object, e As LayoutTabPageChangedEventArgs)

	Public Class LayoutTabPageChangingEventArgs
		Inherits CancelEventArgs
		Public Sub New(page As LayoutControlGroup, prevPage As LayoutControlGroup)
			Me.Page = page
			Me.PrevPage = prevPage
		End Sub
		Public ReadOnly Property Page As LayoutControlGroup
		Public ReadOnly Property PrevPage As LayoutControlGroup
	End Class
	Public Delegate Sub LayoutTabPageChangingEventHandler(sender As Object, e As LayoutTabPageChangingEventArgs)

	Public Class TabbedControlGroup
		Inherits BaseLayoutItem
		Private fSelected As LayoutControlGroup

		Public Sub New()
			TabPages = New TabPageCollection(Me)
		End Sub
		Public ReadOnly Property TabPages As TabPageCollection
		Public Property ShowTabHeader As DefaultBoolean = DefaultBoolean.Default
		Public ReadOnly Property AppearanceTabPage As New TabPageAppearance

		Public Event SelectedPageChanged As LayoutTabPageChangedEventHandler
		Public Event SelectedPageChanging As LayoutTabPageChangingEventHandler

		Public Property SelectedTabPage As LayoutControlGroup
			Get
				Return If(fSelected, TabPages.FirstOrDefault())
			End Get
			Set(value As LayoutControlGroup)
				Dim prev = SelectedTabPage
				If value Is prev AndAlso fSelected IsNot Nothing Then Return
				Dim quiet = Owner Is Nothing OrElse Owner.IsInitializing
				Dim ce As New LayoutTabPageChangingEventArgs(value, prev)
				If Not quiet Then RaiseEvent SelectedPageChanging(Me, ce)
				If ce.Cancel Then Return
				fSelected = value
				Changed()
				If Not quiet Then RaiseEvent SelectedPageChanged(Me, New LayoutTabPageChangedEventArgs(value, prev))
			End Set
		End Property
		Public Property SelectedTabPageIndex As Integer
			Get
				Return TabPages.IndexOf(SelectedTabPage)
			End Get
			Set(value As Integer)
				If value >= 0 AndAlso value < TabPages.Count Then SelectedTabPage = TabPages(value)
			End Set
		End Property
	End Class

End Namespace
