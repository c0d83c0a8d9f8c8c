' Stand-in for DevExpress editors (not served here): CheckEdit, ToggleSwitch, DateEdit, SpinEdit, CalcEdit, MemoExEdit,
' HyperLinkEdit, PictureEdit, ProgressBarControl, MarqueeProgressBarControl, RadioGroup, TokenEdit, ColorEdit, SearchControl,
' each on the nearest WinForms control, and their repository items.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors.Controls
	Public Class RadioGroupItem
		Public Sub New()
		End Sub
		Public Sub New(value As Object, description As String)
			Me.Value = value
			Me.Description = description
		End Sub
		Public Sub New(value As Object, description As String, enabled As Boolean)
			Me.New(value, description)
			Me.Enabled = enabled
		End Sub
		Public Property Value As Object
		Public Property Description As String = ""
		Public Property Enabled As Boolean = True
		Public Property Tag As Object
	End Class

	Public Class RadioGroupItemCollection
		Inherits NotifyingCollection(Of RadioGroupItem)
		Public Overloads Sub AddRange(items As RadioGroupItem())
			MyBase.AddRange(items)
		End Sub
	End Class
End Namespace

Namespace DevExpress.XtraEditors.Repository
	Public Class CheckEditImageOptions
		Inherits ImageOptions
		Public Property ImageChecked As Image
		Public Property ImageUnchecked As Image
		Public Property ImageGrayed As Image
		Public Property SvgImageChecked As Utils.Svg.SvgImage
		Public Property SvgImageUnchecked As Utils.Svg.SvgImage
	End Class

	Public Class RepositoryItemCheckEdit
		Inherits RepositoryItem
		Private fCaption As String = "Check"
		Private fAllowGrayed As Boolean
		Public Property Caption As String
			Get
				Return fCaption
			End Get
			Set(value As String)
				fCaption = If(value, "")
				OnPropertiesChanged()
			End Set
		End Property
		Public Property AllowGrayed As Boolean
			Get
				Return fAllowGrayed
			End Get
			Set(value As Boolean)
				fAllowGrayed = value
				OnPropertiesChanged()
			End Set
		End Property
		Public Property CheckStyle As CheckStyles
		Public Property GlyphAlignment As HorzAlignment
		Public Property ValueChecked As Object = True
		Public Property ValueUnchecked As Object = False
		Public Property ValueGrayed As Object
		Public Property NullStyle As Integer
		Public ReadOnly Property ImageOptions As New CheckEditImageOptions
		Protected Overrides Function FormatValue(format As FormatInfo, editValue As Object) As String
			Return If(ListSource.Same(editValue, ValueChecked), "Checked", If(ListSource.Same(editValue, ValueUnchecked), "Unchecked", ""))
		End Function
		Public Overrides Function CreateEditor() As BaseEdit
			Dim e As New CheckEdit()
			e.SetProperties(Me)
			Return e
		End Function
	End Class

	Public Class RepositoryItemToggleSwitch
		Inherits RepositoryItemCheckEdit
		Private fOn As String = "On"
		Private fOff As String = "Off"
		Public Property OnText As String
			Get
				Return fOn
			End Get
			Set(value As String)
				fOn = value
				OnPropertiesChanged()
			End Set
		End Property
		Public Property OffText As String
			Get
				Return fOff
			End Get
			Set(value As String)
				fOff = value
				OnPropertiesChanged()
			End Set
		End Property
		Public Property ShowText As Boolean = True
		Public Overrides Function CreateEditor() As BaseEdit
			Dim e As New ToggleSwitch()
			e.SetProperties(Me)
			Return e
		End Function
	End Class

	Public Class RepositoryItemTimeEdit
		Inherits RepositoryItemButtonEdit
	End Class

	Public Class RepositoryItemDateEdit
		Inherits RepositoryItemPopupBase
		Public Sub New()
			DisplayFormat.FormatType = FormatType.DateTime
			EditFormat.FormatType = FormatType.DateTime
		End Sub
		Public ReadOnly Property CalendarTimeProperties As New RepositoryItemTimeEdit
		Public ReadOnly Property VistaTimeProperties As New RepositoryItemTimeEdit
		Public Property VistaDisplayMode As DefaultBoolean = DefaultBoolean.Default
		Public Property VistaEditTime As DefaultBoolean = DefaultBoolean.Default
		Public Property CalendarView As CalendarView
		Public Property VistaCalendarInitialViewStyle As VistaCalendarInitialViewStyle
		Public Property VistaCalendarViewStyle As VistaCalendarViewStyle
		Public Property MinValue As Date
		Public Property MaxValue As Date
		Public Property ShowClear As Boolean = True
		Public Property ShowToday As Boolean = True
		Public Property ShowWeekNumbers As Boolean

		' The date pattern shown: the mask when it is the display format, else DisplayFormat, else the short date.
		Friend Function DatePattern() As String
			If Mask.UseMaskAsDisplayFormat AndAlso Mask.IsDateTime AndAlso Mask.EditMask <> "" Then Return Mask.EditMask
			If DisplayFormat.FormatString <> "" Then Return DisplayFormat.FormatString
			Return "d"
		End Function
		Protected Overrides Function FormatValue(format As FormatInfo, editValue As Object) As String
			If TypeOf editValue Is Date Then
				If CDate(editValue) = Date.MinValue Then Return NullText
				Dim f = If(format Is DisplayFormat, DatePattern(), If(format.FormatString <> "", format.FormatString, DatePattern()))
				Try
					Return CDate(editValue).ToString(f)
				Catch ex As FormatException
					Return CDate(editValue).ToShortDateString()
				End Try
			End If
			Return MyBase.FormatValue(format, editValue)
		End Function
		Public Overrides Function CreateEditor() As BaseEdit
			Return Bind(New DateEdit())
		End Function
	End Class

	Public Class RepositoryItemBaseSpinEdit
		Inherits RepositoryItemButtonEdit
		Public Property SpinButtonIndex As Integer
	End Class

	Public Class RepositoryItemSpinEdit
		Inherits RepositoryItemBaseSpinEdit
		Private fMin As Decimal
		Private fMax As Decimal
		Public Property MinValue As Decimal
			Get
				Return fMin
			End Get
			Set(value As Decimal)
				fMin = value
				OnPropertiesChanged()
			End Set
		End Property
		Public Property MaxValue As Decimal
			Get
				Return fMax
			End Get
			Set(value As Decimal)
				fMax = value
				OnPropertiesChanged()
			End Set
		End Property
		Public Property Increment As Decimal = 1
		Public Property IsFloatValue As Boolean = True
		Public Overrides Function CreateEditor() As BaseEdit
			Return Bind(New SpinEdit())
		End Function
	End Class

	Public Class RepositoryItemCalcEdit
		Inherits RepositoryItemPopupBase
		Public Property Precision As Integer = 6
		Public Overrides Function CreateEditor() As BaseEdit
			Return Bind(New CalcEdit())
		End Function
	End Class

	Public Class RepositoryItemMemoExEdit
		Inherits RepositoryItemPopupBase
		Public Property ShowIcon As Boolean = True
		Public Property WordWrap As Boolean = True
		Public Property ScrollBars As ScrollBars = ScrollBars.Vertical
		Protected Overrides Function FormatValue(format As FormatInfo, editValue As Object) As String
			Dim s = MyBase.FormatValue(format, editValue)
			Dim i = s.IndexOfAny({ControlChars.Cr, ControlChars.Lf})
			Return If(i >= 0, s.Substring(0, i) & " ...", s)
		End Function
		Public Overrides Function CreateEditor() As BaseEdit
			Return Bind(New MemoExEdit())
		End Function
	End Class

	Public Class RepositoryItemHyperLinkEdit
		Inherits RepositoryItemButtonEdit
		Public Sub New()
			Buttons.Clear()
		End Sub
		Public Property SingleClick As Boolean
		Public Property Caption As String = ""
		Public Property LinkColor As Color = Color.Blue
		Public Property Image As Image
		Public Event OpenLink As OpenLinkEventHandler
		Friend Sub RaiseOpenLink(sender As Object, e As OpenLinkEventArgs)
			RaiseEvent OpenLink(sender, e)
		End Sub
		Public Overrides Function CreateEditor() As BaseEdit
			Return Bind(New HyperLinkEdit())
		End Function
	End Class

	Public Class RepositoryItemPictureEdit
		Inherits RepositoryItem
		Private fSizeMode As PictureSizeMode
		Public Property SizeMode As PictureSizeMode
			Get
				Return fSizeMode
			End Get
			Set(value As PictureSizeMode)
				fSizeMode = value
				OnPropertiesChanged()
			End Set
		End Property
		Public Property PictureAlignment As ContentAlignment = ContentAlignment.MiddleCenter
		Public Property ShowMenu As Boolean = True
		Public Property ShowZoomSubMenu As DefaultBoolean = DefaultBoolean.Default
		Public Property ShowCameraMenuItem As CameraMenuItemVisibility
		Public Property PictureStoreMode As PictureStoreMode
		Public Property CustomHeight As Integer
		Public Property Padding As Padding
		Public Property NullText As String = ""
		Public ReadOnly Property InitialImageOptions As New ImageOptions
		Protected Overrides Function FormatValue(format As FormatInfo, editValue As Object) As String
			Return ""
		End Function
		Public Overrides Function CreateEditor() As BaseEdit
			Dim e As New PictureEdit()
			e.SetProperties(Me)
			Return e
		End Function
	End Class

	Public Class RepositoryItemBaseProgressBar
		Inherits RepositoryItem
		Public Property ShowTitle As Boolean
		Public Property ProgressViewStyle As ProgressViewStyle
		Public Property StartColor As Color
		Public Property EndColor As Color
	End Class

	Public Class RepositoryItemProgressBar
		Inherits RepositoryItemBaseProgressBar
		Private fMin As Integer
		Private fMax As Integer = 100
		Public Property Minimum As Integer
			Get
				Return fMin
			End Get
			Set(value As Integer)
				fMin = value
				OnPropertiesChanged()
			End Set
		End Property
		Public Property Maximum As Integer
			Get
				Return fMax
			End Get
			Set(value As Integer)
				fMax = value
				OnPropertiesChanged()
			End Set
		End Property
		Public Property [Step] As Integer = 10
		Public Property PercentView As Boolean = True
		Public Overrides Function CreateEditor() As BaseEdit
			Dim e As New ProgressBarControl()
			e.SetProperties(Me)
			Return e
		End Function
	End Class

	Public Class RepositoryItemMarqueeProgressBar
		Inherits RepositoryItemBaseProgressBar
		Public Property MarqueeAnimationSpeed As Integer = 100
		Public Property Stopped As Boolean
		Protected Overrides Function FormatValue(format As FormatInfo, editValue As Object) As String
			Return If(editValue Is Nothing, "", editValue.ToString())
		End Function
		Public Overrides Function CreateEditor() As BaseEdit
			Dim e As New MarqueeProgressBarControl()
			e.SetProperties(Me)
			Return e
		End Function
	End Class

	Public Class RepositoryItemRadioGroup
		Inherits RepositoryItem
		Private fColumns As Integer
		Public Sub New()
			AddHandler Items.CollectionChanged, Sub() OnPropertiesChanged()
		End Sub
		Public ReadOnly Property Items As New RadioGroupItemCollection
		Public Property Columns As Integer
			Get
				Return fColumns
			End Get
			Set(value As Integer)
				fColumns = value
				OnPropertiesChanged()
			End Set
		End Property
		Public Property ItemsLayout As Integer
		Public Property GlyphAlignment As HorzAlignment
		Protected Overrides Function FormatValue(format As FormatInfo, editValue As Object) As String
			Dim i = Items.FirstOrDefault(Function(x) ListSource.Same(x.Value, editValue))
			Return If(i Is Nothing, "", i.Description)
		End Function
		Public Overrides Function CreateEditor() As BaseEdit
			Dim e As New RadioGroup()
			e.SetProperties(Me)
			Return e
		End Function
	End Class

	Public Class TokenEditToken
		Public Sub New()
		End Sub
		Public Sub New(value As Object, description As String)
			Me.Value = value
			Me.Description = description
		End Sub
		Public Property Value As Object
		Public Property Description As String = ""
		Public Overrides Function ToString() As String
			Return Description
		End Function
	End Class

	Public Class TokenEditTokenCollection
		Inherits NotifyingCollection(Of TokenEditToken)
		Public Sub AddToken(description As String, value As Object)
			Add(New TokenEditToken(value, description))
		End Sub
		Public Function FindToken(value As Object) As TokenEditToken
			Return Me.FirstOrDefault(Function(t) ListSource.Same(t.Value, value))
		End Function
	End Class

	Public Class TokenEditPopupPanelOptions
		Public Property ShowPopupPanel As Boolean = True
	End Class

	Public Class RepositoryItemTokenEdit
		Inherits RepositoryItem
		Public Sub New()
			AddHandler Tokens.CollectionChanged, Sub() OnPropertiesChanged()
		End Sub
		Public ReadOnly Property Tokens As New TokenEditTokenCollection
		Public ReadOnly Property Separators As New List(Of String)
		Public ReadOnly Property PopupPanelOptions As New TokenEditPopupPanelOptions
		Public Property EditMode As TokenEditMode
		Public Property TokenPopulateMode As TokenEditTokenPopulateMode
		Public Property EditValueType As TokenEditValueType
		Public Property AutoHeightMode As TokenEditAutoHeightMode
		Public Property DeleteTokenOnGlyphClick As DefaultBoolean = DefaultBoolean.Default
		Public Property ShowDropDown As Boolean = True
		Public Overrides Function CreateEditor() As BaseEdit
			Dim e As New TokenEdit()
			e.SetProperties(Me)
			Return e
		End Function
	End Class

	Public Class RepositoryItemColorEdit
		Inherits RepositoryItemPopupBase
		Protected Overrides Function FormatValue(format As FormatInfo, editValue As Object) As String
			If TypeOf editValue Is Color Then Return ColorTranslator.ToHtml(CType(editValue, Color))
			Return MyBase.FormatValue(format, editValue)
		End Function
		Public Overrides Function CreateEditor() As BaseEdit
			Return Bind(New ColorEdit())
		End Function
	End Class

	Public Class RepositoryItemSearchControl
		Inherits RepositoryItemButtonEdit
		Public Sub New()
			Buttons.Clear()
		End Sub
		Public Property Client As Object
		Public Property ShowSearchButton As Boolean = True
		Public Property ShowClearButton As Boolean = True
	End Class

	Public Class ClearButton
		Inherits EditorButton
		Public Sub New()
			MyBase.New(ButtonPredefines.Clear)
		End Sub
	End Class

	Public Class SearchButton
		Inherits EditorButton
		Public Sub New()
			MyBase.New(ButtonPredefines.Search)
		End Sub
	End Class

	Public Enum CalendarView
		[Default]
		Classic
		Vista
		TouchUI
	End Enum
End Namespace

Namespace DevExpress.XtraEditors
	Public Enum VistaCalendarViewStyle
		[Default]
		MonthView
		YearView
		YearsGroupView
		CenturyView
	End Enum
	Public Enum VistaCalendarInitialViewStyle
		MonthView
		YearView
		YearsGroupView
		CenturyView
	End Enum
	Public Enum TokenEditMode
		[Default]
		TokenList
		Manual
	End Enum
	Public Enum TokenEditTokenPopulateMode
		[Default]
		NewTokens
		AllTokens
	End Enum
	Public Enum TokenEditValueType
		[String]
		List
		[Enum]
	End Enum
	Public Enum TokenEditAutoHeightMode
		[Default]
		RestrictedExpand
		Expand
		Multiline
	End Enum

	Public Class BaseCheckEdit
		Inherits BaseEdit
	End Class

	Public Class CheckEdit
		Inherits BaseCheckEdit

		Protected Overrides Function CreateInnerControl() As Control
			Return New CheckBox With {.AutoSize = False, .UseVisualStyleBackColor = False}
		End Function
		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemCheckEdit()
		End Function
		Public Shadows ReadOnly Property Properties As RepositoryItemCheckEdit
			Get
				Return DirectCast(MyBase.Properties, RepositoryItemCheckEdit)
			End Get
		End Property

		Public Sub New()
			MyBase.EditValue = False
			Dim cb = DirectCast(InnerControl, CheckBox)
			AddHandler cb.CheckStateChanged, Sub()
												 If fUpdatingDisplay > 0 Then Return
												 If Properties.ReadOnly Then
													 UpdateDisplay()
												 Else
													 SetEditValue(ValueOf(cb.CheckState), False)
												 End If
											 End Sub
		End Sub

		Protected ReadOnly Property CheckBox As CheckBox
			Get
				Return DirectCast(InnerControl, CheckBox)
			End Get
		End Property

		Private Function ValueOf(state As CheckState) As Object
			Select Case state
				Case CheckState.Checked : Return Properties.ValueChecked
				Case CheckState.Unchecked : Return Properties.ValueUnchecked
				Case Else : Return Properties.ValueGrayed
			End Select
		End Function
		Private Function StateOf(value As Object) As CheckState
			If ListSource.Same(value, Properties.ValueChecked) OrElse (TypeOf value Is Boolean AndAlso CBool(value)) Then Return CheckState.Checked
			If ListSource.Same(value, Properties.ValueUnchecked) OrElse TypeOf value Is Boolean Then Return CheckState.Unchecked
			Return If(Properties.AllowGrayed, CheckState.Indeterminate, CheckState.Unchecked)
		End Function

		Public Event CheckedChanged As EventHandler
		Public Event CheckStateChanged As EventHandler
		Protected Overrides Sub OnEditValueChanged()
			MyBase.OnEditValueChanged()
			RaiseEvent CheckStateChanged(Me, EventArgs.Empty)
			RaiseEvent CheckedChanged(Me, EventArgs.Empty)
		End Sub

		Public Property Checked As Boolean
			Get
				Return CheckState = CheckState.Checked
			End Get
			Set(value As Boolean)
				CheckState = If(value, CheckState.Checked, CheckState.Unchecked)
			End Set
		End Property
		Public Property CheckState As CheckState
			Get
				Return StateOf(EditValue)
			End Get
			Set(value As CheckState)
				EditValue = ValueOf(value)
			End Set
		End Property

		Protected Overrides Sub UpdateDisplay()
			If InnerControl Is Nothing OrElse Properties Is Nothing Then Return
			Dim s = StateOf(EditValue)
			If CheckBox.CheckState <> s Then Display(Sub() CheckBox.CheckState = s)
		End Sub
		Protected Overrides Sub OnPropertiesChanged()
			If InnerControl Is Nothing OrElse Properties Is Nothing Then Return
			CheckBox.Text = Properties.Caption
			CheckBox.ThreeState = Properties.AllowGrayed
			CheckBox.AutoCheck = Not Properties.ReadOnly
			MyBase.OnPropertiesChanged()
		End Sub
		Protected Overrides Sub SetText(value As String)
			Properties.Caption = value
		End Sub
		Public Overrides Property Text As String
			Get
				Return Properties.Caption
			End Get
			Set(value As String)
				Properties.Caption = value
			End Set
		End Property
	End Class

	Public Class ToggleSwitch
		Inherits CheckEdit
		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemToggleSwitch()
		End Function
		Public Shadows ReadOnly Property Properties As RepositoryItemToggleSwitch
			Get
				Return DirectCast(MyBase.Properties, RepositoryItemToggleSwitch)
			End Get
		End Property
		Public Sub New()
			CheckBox.Appearance = Windows.Forms.Appearance.Button
			CheckBox.TextAlign = ContentAlignment.MiddleCenter
		End Sub
		Public Event Toggled As EventHandler
		Protected Overrides Sub OnEditValueChanged()
			MyBase.OnEditValueChanged()
			RaiseEvent Toggled(Me, EventArgs.Empty)
		End Sub
		Public Property IsOn As Boolean
			Get
				Return Checked
			End Get
			Set(value As Boolean)
				Checked = value
			End Set
		End Property
		Protected Overrides Sub UpdateDisplay()
			MyBase.UpdateDisplay()
			If Properties IsNot Nothing AndAlso InnerControl IsNot Nothing Then CheckBox.Text = If(Checked, Properties.OnText, Properties.OffText)
		End Sub
		Protected Overrides Sub OnPropertiesChanged()
			MyBase.OnPropertiesChanged()
			UpdateDisplay()
		End Sub
	End Class

	Public Class DateEdit
		Inherits PopupBaseEdit
		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemDateEdit()
		End Function
		Public Shadows ReadOnly Property Properties As RepositoryItemDateEdit
			Get
				Return DirectCast(MyBase.Properties, RepositoryItemDateEdit)
			End Get
		End Property

		Protected Overrides Function ConvertText(text As String) As Object
			If String.IsNullOrWhiteSpace(text) Then Return Nothing
			Dim d As Date
			Dim p = Properties.DatePattern()
			If p.Length > 1 AndAlso Date.TryParseExact(text, p, Globalization.CultureInfo.CurrentCulture, Globalization.DateTimeStyles.AllowWhiteSpaces, d) Then Return d
			If Date.TryParse(text, d) Then Return d
			Return EditValue
		End Function

		Public Property DateTime As Date
			Get
				Return If(TypeOf EditValue Is Date, CDate(EditValue), Date.MinValue)
			End Get
			Set(value As Date)
				EditValue = value
			End Set
		End Property
		Public Property DateOnly As Date
			Get
				Return DateTime.Date
			End Get
			Set(value As Date)
				EditValue = value.Date
			End Set
		End Property

		Protected Overrides Function CreatePopupContent() As Control
			' The calendar popup here does not apply RepositoryItemDateEdit.MinValue or MaxValue,
			' unlike DevExpress, where dates outside that range cannot be picked.
			Dim cal As New MonthCalendar With {.MaxSelectionCount = 1, .Font = New Font(FontFamily.GenericSansSerif, 8)}
			If TypeOf EditValue Is Date Then cal.SetDate(CDate(EditValue))
			AddHandler cal.DateSelected, Sub(s, e)
											 Dim cur = If(TypeOf EditValue Is Date, CDate(EditValue), e.Start)
											 EditValue = e.Start.Date.Add(cur.TimeOfDay)
											 IsModified = True
											 ClosePopup()
										 End Sub
			cal.Size = cal.SingleMonthSize
			Return cal
		End Function
	End Class

	Public Class BaseSpinEdit
		Inherits ButtonEdit
	End Class

	Public Class SpinEdit
		Inherits BaseSpinEdit

		Protected Overrides Function CreateInnerControl() As Control
			Return New NumericUpDown With {.BorderStyle = Windows.Forms.BorderStyle.FixedSingle, .Minimum = Decimal.MinValue, .Maximum = Decimal.MaxValue}
		End Function
		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemSpinEdit()
		End Function
		Public Shadows ReadOnly Property Properties As RepositoryItemSpinEdit
			Get
				Return DirectCast(MyBase.Properties, RepositoryItemSpinEdit)
			End Get
		End Property

		Public Sub New()
			MyBase.EditValue = 0D
			Dim n = Spin
			AddHandler n.ValueChanged, Sub()
										   If fUpdatingDisplay = 0 Then SetEditValue(n.Value, False)
									   End Sub
		End Sub
		Private ReadOnly Property Spin As NumericUpDown
			Get
				Return DirectCast(InnerControl, NumericUpDown)
			End Get
		End Property
		''' <summary>
		''' The NumericUpDown's own arrows stand in for the spin buttons, and no entry of Buttons is
		''' ever shown, unlike DevExpress, where extra buttons in the collection appear beside the
		''' spin buttons.
		''' </summary>
		Protected Overrides Function ShowsButton(b As EditorButton) As Boolean
			Return False
		End Function

		Public Property Value As Decimal
			Get
				Return If(EditValue Is Nothing OrElse TypeOf EditValue Is DBNull, 0D, Convert.ToDecimal(EditValue))
			End Get
			Set(value As Decimal)
				EditValue = value
			End Set
		End Property

		Protected Overrides Sub UpdateDisplay()
			If InnerControl Is Nothing OrElse Properties Is Nothing Then Return
			Dim v = Math.Min(Spin.Maximum, Math.Max(Spin.Minimum, Value))
			If Spin.Value <> v Then Display(Sub() Spin.Value = v)
		End Sub
		Protected Overrides Sub OnPropertiesChanged()
			MyBase.OnPropertiesChanged()
			If InnerControl Is Nothing OrElse Properties Is Nothing Then Return
			Dim p = Properties
			' When MinValue and MaxValue are both zero, this stub still clamps the value to
			' ±1,000,000,000, unlike DevExpress, which leaves it unbounded in that case.
			Dim bounded = p.MinValue <> 0 OrElse p.MaxValue <> 0
			Display(Sub()
						Spin.Minimum = If(bounded, p.MinValue, -1000000000D)
						Spin.Maximum = If(bounded, p.MaxValue, 1000000000D)
						Spin.Increment = p.Increment
						Spin.ReadOnly = p.ReadOnly
						Spin.DecimalPlaces = If(p.IsFloatValue, DecimalPlaces(p), 0)
					End Sub)
			UpdateDisplay()
		End Sub
		Private Shared Function DecimalPlaces(p As RepositoryItemSpinEdit) As Integer
			Dim f = If(p.Mask.EditMask <> "", p.Mask.EditMask, p.DisplayFormat.FormatString)
			Dim m = System.Text.RegularExpressions.Regex.Match(If(f, ""), "^[nNfFcCpP](\d+)$")
			If m.Success Then Return CInt(m.Groups(1).Value)
			Dim dot = If(f, "").IndexOf("."c)
			If dot >= 0 Then Return f.Length - dot - 1
			Return 2
		End Function
		Public Overrides Sub SelectAll()
			Spin.Select(0, Spin.Text.Length)
		End Sub
	End Class

	Public Class CalcEdit
		Inherits PopupBaseEdit
		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemCalcEdit()
		End Function
		Public Shadows ReadOnly Property Properties As RepositoryItemCalcEdit
			Get
				Return DirectCast(MyBase.Properties, RepositoryItemCalcEdit)
			End Get
		End Property
		Protected Overrides Function ShowsButton(b As EditorButton) As Boolean
			Return b.Visible AndAlso b.Kind <> ButtonPredefines.Combo
		End Function
		Protected Overrides Function ConvertText(text As String) As Object
			If String.IsNullOrWhiteSpace(text) Then Return Nothing
			Dim n As Decimal
			If Decimal.TryParse(text, Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, n) Then Return n
			Return EditValue
		End Function
		Public Property Value As Decimal
			Get
				Return If(EditValue Is Nothing OrElse TypeOf EditValue Is DBNull, 0D, Convert.ToDecimal(EditValue))
			End Get
			Set(value As Decimal)
				EditValue = value
			End Set
		End Property
	End Class

	Public Class MemoExEdit
		Inherits PopupBaseEdit
		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemMemoExEdit()
		End Function
		Public Shadows ReadOnly Property Properties As RepositoryItemMemoExEdit
			Get
				Return DirectCast(MyBase.Properties, RepositoryItemMemoExEdit)
			End Get
		End Property
		Protected Overrides Function IsTextLocked() As Boolean
			Return True
		End Function
		Protected Overrides Function CreatePopupContent() As Control
			Return New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Vertical, .Size = New Size(Math.Max(Width, 250), 150),
				.Text = If(EditValue, "").ToString(), .ReadOnly = Properties.ReadOnly}
		End Function
		Protected Overrides Sub OnPopupClosed(content As Control)
			If Not Properties.ReadOnly Then EditValue = content.Text
		End Sub
	End Class

	Public Class ColorEdit
		Inherits PopupBaseEdit
		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemColorEdit()
		End Function
		Public Property Color As Color
			Get
				Return If(TypeOf EditValue Is Color, CType(EditValue, Color), Color.Empty)
			End Get
			Set(value As Color)
				EditValue = value
			End Set
		End Property
		''' <summary>
		''' A modal ColorDialog replaces the drop-down palette of the DevExpress ColorEdit. Closed
		''' always reports PopupCloseMode.Normal here, even when the dialog is cancelled.
		''' </summary>
		Public Overrides Sub ShowPopup()
			If Properties.ReadOnly OrElse Not RaiseOpening() Then Return
			Using d As New ColorDialog With {.Color = Color}
				If d.ShowDialog(FindForm()) = DialogResult.OK Then Color = d.Color
			End Using
			RaiseClosed(PopupCloseMode.Normal)
		End Sub
		Protected Overrides Function ConvertText(text As String) As Object
			Try
				Return ColorTranslator.FromHtml(text)
			Catch ex As Exception
				Return EditValue
			End Try
		End Function
	End Class

	Public Class HyperLinkEdit
		Inherits ButtonEdit
		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemHyperLinkEdit()
		End Function
		Public Shadows ReadOnly Property Properties As RepositoryItemHyperLinkEdit
			Get
				Return DirectCast(MyBase.Properties, RepositoryItemHyperLinkEdit)
			End Get
		End Property
		Public Event OpenLink As OpenLinkEventHandler

		Public Sub New()
			AddHandler InnerControl.MouseClick, Sub(s, e)
													If e.Button = MouseButtons.Left AndAlso (Properties.SingleClick OrElse ModifierKeys = Keys.Control) Then ShowBrowser()
												End Sub
			AddHandler InnerControl.DoubleClick, Sub() ShowBrowser()
		End Sub

		' Raises OpenLink; unless a handler handles it, opens the link with the system.
		Public Sub ShowBrowser()
			Dim e As New OpenLinkEventArgs(EditValue)
			RaiseEvent OpenLink(Me, e)
			Properties.RaiseOpenLink(Me, e)
			If e.Handled OrElse e.EditValue Is Nothing OrElse e.EditValue.ToString().Trim() = "" Then Return
			Try
				Process.Start(e.EditValue.ToString())
			Catch ex As Exception
			End Try
		End Sub

		Protected Overrides Sub OnPropertiesChanged()
			MyBase.OnPropertiesChanged()
			If InnerControl Is Nothing OrElse Properties Is Nothing Then Return
			InnerControl.ForeColor = Properties.LinkColor
			InnerControl.Font = New Font(Font, FontStyle.Underline)
			InnerControl.Cursor = Cursors.Hand
		End Sub
	End Class

	Public Class PictureEdit
		Inherits BaseEdit
		Protected Overrides Function CreateInnerControl() As Control
			Return New PictureBox With {.SizeMode = PictureBoxSizeMode.Zoom}
		End Function
		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemPictureEdit()
		End Function
		Public Shadows ReadOnly Property Properties As RepositoryItemPictureEdit
			Get
				Return DirectCast(MyBase.Properties, RepositoryItemPictureEdit)
			End Get
		End Property
		Private ReadOnly Property Box As PictureBox
			Get
				Return DirectCast(InnerControl, PictureBox)
			End Get
		End Property

		Private fSvg As Utils.Svg.SvgImage
		Public Property SvgImage As Utils.Svg.SvgImage
			Get
				Return fSvg
			End Get
			Set(value As Utils.Svg.SvgImage)
				fSvg = value
				EditValue = If(value Is Nothing, Nothing, value.Render(Nothing))
			End Set
		End Property
		Public Property Image As Image
			Get
				Return ToImage(EditValue)
			End Get
			Set(value As Image)
				EditValue = value
			End Set
		End Property

		Private Shared Function ToImage(v As Object) As Image
			If TypeOf v Is Image Then Return DirectCast(v, Image)
			Dim b = TryCast(v, Byte())
			If b IsNot Nothing AndAlso b.Length > 0 Then
				Try
					Return Image.FromStream(New IO.MemoryStream(b))
				Catch ex As Exception
				End Try
			End If
			Return Nothing
		End Function

		Protected Overrides Sub UpdateDisplay()
			If InnerControl Is Nothing OrElse Properties Is Nothing Then Return
			Box.Image = If(ToImage(EditValue), Properties.InitialImageOptions.Image)
		End Sub
		Protected Overrides Sub OnPropertiesChanged()
			If InnerControl Is Nothing OrElse Properties Is Nothing Then Return
			Select Case Properties.SizeMode
				' StretchHorizontal and StretchVertical stretch the image both ways here, unlike
				' DevExpress, which stretches only the named dimension.
				Case PictureSizeMode.Stretch, PictureSizeMode.StretchHorizontal, PictureSizeMode.StretchVertical : Box.SizeMode = PictureBoxSizeMode.StretchImage
				Case PictureSizeMode.Clip : Box.SizeMode = PictureBoxSizeMode.Normal
				Case PictureSizeMode.Squeeze
					Dim img = Box.Image
					Box.SizeMode = If(img IsNot Nothing AndAlso img.Width <= Box.Width AndAlso img.Height <= Box.Height, PictureBoxSizeMode.CenterImage, PictureBoxSizeMode.Zoom)
				Case Else : Box.SizeMode = PictureBoxSizeMode.Zoom
			End Select
			MyBase.OnPropertiesChanged()
		End Sub
		Protected Overrides Sub SetText(value As String)
		End Sub
		Public Overrides Property Text As String
			Get
				Return ""
			End Get
			Set(value As String)
			End Set
		End Property
	End Class

	Public Class BaseProgressBarControl
		Inherits BaseEdit
		Protected Overrides Function CreateInnerControl() As Control
			Return New ProgressBar()
		End Function
		Protected ReadOnly Property Bar As ProgressBar
			Get
				Return DirectCast(InnerControl, ProgressBar)
			End Get
		End Property
		Public Property ShowProgressInTaskBar As Boolean
		Protected Overrides Sub SetText(value As String)
			MyBase.EditValue = value
		End Sub
	End Class

	Public Class ProgressBarControl
		Inherits BaseProgressBarControl
		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemProgressBar()
		End Function
		Public Shadows ReadOnly Property Properties As RepositoryItemProgressBar
			Get
				Return DirectCast(MyBase.Properties, RepositoryItemProgressBar)
			End Get
		End Property
		Public Sub New()
			MyBase.EditValue = 0
		End Sub
		Public Property Position As Integer
			Get
				Return If(EditValue Is Nothing OrElse TypeOf EditValue Is DBNull, 0, CInt(Convert.ToDouble(EditValue)))
			End Get
			Set(value As Integer)
				EditValue = value
			End Set
		End Property
		Public Sub Increment(value As Integer)
			Position = Math.Min(Properties.Maximum, Position + value)
		End Sub
		Public Sub PerformStep()
			Increment(Properties.Step)
		End Sub
		''' <summary>
		''' ShowTitle and PercentView are never read, so no text is drawn over the bar, unlike
		''' DevExpress, which shows the position text when ShowTitle is set.
		''' </summary>
		Protected Overrides Sub UpdateDisplay()
			If InnerControl Is Nothing OrElse Properties Is Nothing Then Return
			Bar.Value = Math.Max(Bar.Minimum, Math.Min(Bar.Maximum, Position))
		End Sub
		Protected Overrides Sub OnPropertiesChanged()
			If InnerControl Is Nothing OrElse Properties Is Nothing Then Return
			Bar.Minimum = Properties.Minimum
			Bar.Maximum = Math.Max(Properties.Minimum, Properties.Maximum)
			Bar.Step = Properties.Step
			MyBase.OnPropertiesChanged()
		End Sub
	End Class

	Public Class MarqueeProgressBarControl
		Inherits BaseProgressBarControl
		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemMarqueeProgressBar()
		End Function
		Public Shadows ReadOnly Property Properties As RepositoryItemMarqueeProgressBar
			Get
				Return DirectCast(MyBase.Properties, RepositoryItemMarqueeProgressBar)
			End Get
		End Property
		Public Sub New()
			Bar.Style = ProgressBarStyle.Marquee
		End Sub
		Protected Overrides Sub OnPropertiesChanged()
			If InnerControl Is Nothing OrElse Properties Is Nothing Then Return
			Bar.MarqueeAnimationSpeed = If(Properties.Stopped, 0, Math.Max(1, Properties.MarqueeAnimationSpeed))
			MyBase.OnPropertiesChanged()
		End Sub
	End Class

	Public Class RadioGroup
		Inherits BaseEdit
		Protected Overrides Function CreateInnerControl() As Control
			Return New TableLayoutPanel With {.AutoScroll = True}
		End Function
		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemRadioGroup()
		End Function
		Public Shadows ReadOnly Property Properties As RepositoryItemRadioGroup
			Get
				Return DirectCast(MyBase.Properties, RepositoryItemRadioGroup)
			End Get
		End Property
		Private ReadOnly Property Panel As TableLayoutPanel
			Get
				Return DirectCast(InnerControl, TableLayoutPanel)
			End Get
		End Property

		Public Event SelectedIndexChanged As EventHandler
		Protected Overrides Sub OnEditValueChanged()
			MyBase.OnEditValueChanged()
			RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
		End Sub

		Public Property SelectedIndex As Integer
			Get
				For i = 0 To Properties.Items.Count - 1
					If ListSource.Same(Properties.Items(i).Value, EditValue) Then Return i
				Next
				Return -1
			End Get
			Set(value As Integer)
				EditValue = If(value >= 0 AndAlso value < Properties.Items.Count, Properties.Items(value).Value, Nothing)
			End Set
		End Property

		Protected Overrides Sub OnPropertiesChanged()
			If InnerControl Is Nothing OrElse Properties Is Nothing Then Return
			Dim items = Properties.Items
			Dim cols = If(Properties.Columns > 0, Properties.Columns, Math.Max(1, items.Count))
			Panel.SuspendLayout()
			Panel.Controls.Clear()
			Panel.ColumnStyles.Clear()
			Panel.ColumnCount = cols
			Panel.RowCount = CInt(Math.Ceiling(items.Count / cols))
			For c = 1 To cols
				Panel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0F / cols))
			Next
			For i = 0 To items.Count - 1
				Dim item = items(i)
				Dim rb As New RadioButton With {.Text = item.Description, .AutoSize = True, .Enabled = item.Enabled, .Tag = item}
				AddHandler rb.CheckedChanged, Sub()
												  If fUpdatingDisplay > 0 OrElse Not rb.Checked Then Return
												  If Properties.ReadOnly Then UpdateDisplay() Else SetEditValue(item.Value, False)
											  End Sub
				Panel.Controls.Add(rb, i Mod cols, i \ cols)
			Next
			Panel.ResumeLayout()
			MyBase.OnPropertiesChanged()
		End Sub
		Protected Overrides Sub UpdateDisplay()
			If InnerControl Is Nothing OrElse Properties Is Nothing Then Return
			Display(Sub()
						For Each rb As RadioButton In Panel.Controls
							rb.Checked = ListSource.Same(DirectCast(rb.Tag, RadioGroupItem).Value, EditValue)
						Next
					End Sub)
		End Sub
		Protected Overrides Sub SetText(value As String)
		End Sub
	End Class

	Public Class TokenEditCustomDrawTokenGlyphEventArgs
		Inherits EventArgs
		Public Sub New(graphics As Graphics, glyphBounds As Rectangle, token As TokenEditToken)
			Me.Graphics = graphics
			Me.GlyphBounds = glyphBounds
			Me.Token = token
		End Sub
		Public ReadOnly Property Graphics As Graphics
		Public ReadOnly Property GlyphBounds As Rectangle
		Public ReadOnly Property Token As TokenEditToken
		Public Property Handled As Boolean
	End Class
	Public Delegate Sub TokenEditCustomDrawTokenGlyphEventHandler(sender As Object, e As TokenEditCustomDrawTokenGlyphEventArgs)

	' Shows the tokens of EditValue (a list of token values, or separated text) as labels.
	Public Class TokenEdit
		Inherits BaseEdit
		''' <summary>
		''' Tokens appear only as labels in a FlowLayoutPanel with no text input. Unlike the
		''' DevExpress TokenEdit, the user cannot type, pick or remove tokens, and they change only
		''' when EditValue is set.
		''' </summary>
		Protected Overrides Function CreateInnerControl() As Control
			Return New FlowLayoutPanel With {.AutoScroll = True, .BorderStyle = Windows.Forms.BorderStyle.FixedSingle, .Padding = New Padding(1)}
		End Function
		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemTokenEdit()
		End Function
		Public Shadows ReadOnly Property Properties As RepositoryItemTokenEdit
			Get
				Return DirectCast(MyBase.Properties, RepositoryItemTokenEdit)
			End Get
		End Property
		Public Event CustomDrawTokenGlyph As TokenEditCustomDrawTokenGlyphEventHandler

		Private Function Values() As IEnumerable(Of Object)
			Dim v = EditValue
			If v Is Nothing OrElse TypeOf v Is DBNull Then Return New Object() {}
			If TypeOf v Is String Then
				Dim seps = If(Properties.Separators.Count > 0, Properties.Separators.ToArray(), {","})
				Return CStr(v).Split(seps, StringSplitOptions.RemoveEmptyEntries).Select(Function(s) CObj(s.Trim()))
			End If
			If TypeOf v Is IEnumerable Then Return DirectCast(v, IEnumerable).Cast(Of Object)()
			Return {v}
		End Function

		Protected Overrides Sub UpdateDisplay()
			If InnerControl Is Nothing OrElse Properties Is Nothing Then Return
			Dim panel = DirectCast(InnerControl, FlowLayoutPanel)
			panel.SuspendLayout()
			For Each c As Control In panel.Controls.Cast(Of Control)().ToList()
				c.Dispose()
			Next
			For Each v In Values()
				Dim t = If(Properties.Tokens.FindToken(v), New TokenEditToken(v, Convert.ToString(v)))
				Dim l As New Label With {.Text = t.Description, .AutoSize = True, .BackColor = SystemColors.ControlLight, .Padding = New Padding(18, 2, 4, 2), .Margin = New Padding(2), .Tag = t}
				Dim tok = t
				AddHandler l.Paint, Sub(s, e)
										Dim args As New TokenEditCustomDrawTokenGlyphEventArgs(e.Graphics, New Rectangle(2, (l.Height - 14) \ 2, 14, 14), tok)
										RaiseEvent CustomDrawTokenGlyph(Me, args)
									End Sub
				HookInner(l)
				panel.Controls.Add(l)
			Next
			panel.ResumeLayout()
		End Sub

		' Which token is under a point of this control.
		Public Function CalcHitInfo(pt As Point) As ViewInfo.TokenEditHitInfo
			Dim panel = DirectCast(InnerControl, FlowLayoutPanel)
			For Each c As Control In panel.Controls
				Dim r = RectangleToClient(c.RectangleToScreen(c.ClientRectangle))
				If r.Contains(pt) Then Return New ViewInfo.TokenEditHitInfo(DirectCast(c.Tag, TokenEditToken))
			Next
			Return New ViewInfo.TokenEditHitInfo(Nothing)
		End Function
		Protected Overrides Sub SetText(value As String)
			EditValue = value
		End Sub
	End Class

	Public Class SearchControl
		Inherits ButtonEdit
		Protected Overrides Function CreateRepositoryItem() As RepositoryItem
			Return New RepositoryItemSearchControl()
		End Function
		Public Shadows ReadOnly Property Properties As RepositoryItemSearchControl
			Get
				Return DirectCast(MyBase.Properties, RepositoryItemSearchControl)
			End Get
		End Property
		''' <summary>
		''' Client is only stored here, and the search text never filters it, unlike DevExpress,
		''' where the attached client is filtered by what is typed.
		''' </summary>
		Public Property Client As Object
			Get
				Return Properties.Client
			End Get
			Set(value As Object)
				Properties.Client = value
			End Set
		End Property
		Protected Overrides Sub OnButtonClick(e As ButtonPressedEventArgs)
			MyBase.OnButtonClick(e)
			If e.Button.Kind = ButtonPredefines.Clear Then EditValue = Nothing
		End Sub
	End Class
End Namespace

Namespace DevExpress.XtraEditors.ViewInfo
	Public Class TokenEditHitInfo
		Public Sub New(token As Repository.TokenEditToken)
			Me.Token = token
		End Sub
		Public ReadOnly Property Token As Repository.TokenEditToken
		Public ReadOnly Property InToken As Boolean
			Get
				Return Token IsNot Nothing
			End Get
		End Property
	End Class
End Namespace
