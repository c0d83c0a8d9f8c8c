' Stand-in for DevExpress Docking2010 buttons (not served here): header/panel buttons (IButton with
' Properties), their event arguments, and WindowsUIButtonPanel, a row of real buttons raising ButtonClick.
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraEditors.ButtonPanel

Namespace DevExpress.XtraBars.Docking2010
	Public Enum ButtonStyle
		PushButton
		CheckButton
	End Enum
	Public Enum ImageLocation
		[Default]
		AboveText
		BelowText
		BeforeText
		AfterText
	End Enum

	Public Interface IButtonProperties
		Property Caption As String
		Property Checked As Boolean
		Property Enabled As Boolean
		Property Visible As Boolean
		Property Tag As Object
		Property ToolTip As String
		Property Style As ButtonStyle
		Property GroupIndex As Integer
	End Interface

	Public Interface IButton
		ReadOnly Property Properties As IButtonProperties
		ReadOnly Property IsChecked As Boolean?
	End Interface

	Public Class BaseButtonProperties
		Implements IButtonProperties
		Friend Owner As BaseButton
		Private fChecked As Boolean
		Private fVisible As Boolean = True
		Private fEnabled As Boolean = True
		Private fCaption As String = ""
		Public Property Caption As String Implements IButtonProperties.Caption
			Get
				Return fCaption
			End Get
			Set(value As String)
				fCaption = value
				Owner?.OnChanged()
			End Set
		End Property
		Public Property Checked As Boolean Implements IButtonProperties.Checked
			Get
				Return fChecked
			End Get
			Set(value As Boolean)
				fChecked = value
				Owner?.OnChanged()
			End Set
		End Property
		Public Property Enabled As Boolean Implements IButtonProperties.Enabled
			Get
				Return fEnabled
			End Get
			Set(value As Boolean)
				fEnabled = value
				Owner?.OnChanged()
			End Set
		End Property
		Public Property Visible As Boolean Implements IButtonProperties.Visible
			Get
				Return fVisible
			End Get
			Set(value As Boolean)
				fVisible = value
				Owner?.OnChanged()
			End Set
		End Property
		Public Property Tag As Object Implements IButtonProperties.Tag
		Public Property ToolTip As String = "" Implements IButtonProperties.ToolTip
		Public Property Style As ButtonStyle Implements IButtonProperties.Style
		Public Property GroupIndex As Integer = -1 Implements IButtonProperties.GroupIndex
		Public Property UseCaption As Boolean = True
		Public Property SuperTip As SuperToolTip
	End Class

End Namespace

Namespace DevExpress.XtraEditors.ButtonPanel
	' A button of a header or button panel (as DevExpress, in XtraEditors.ButtonPanel); derived classes set their image options.
	Public Class BaseButton
		Implements IBaseButton
		Public Sub New()
			Properties = New BaseButtonProperties() With {.Owner = Me}
		End Sub
		Public Sub New(caption As String, checked As Boolean, style As ButtonStyle, toolTip As String, enabled As Boolean, superTip As SuperToolTip, visible As Boolean, useCaption As Boolean, tag As Object, groupIndex As Integer)
			Me.New()
			With Properties
				.Caption = caption
				.Checked = checked
				.Style = style
				.ToolTip = If(toolTip, "")
				.Enabled = enabled
				.SuperTip = superTip
				.Visible = visible
				.UseCaption = useCaption
				.Tag = tag
				.GroupIndex = groupIndex
			End With
		End Sub
		Public ReadOnly Property Properties As BaseButtonProperties
		Private ReadOnly Property IButton_Properties As IButtonProperties Implements IButton.Properties
			Get
				Return Properties
			End Get
		End Property
		Public ReadOnly Property IsChecked As Boolean? Implements IButton.IsChecked
			Get
				If Properties.Style <> ButtonStyle.CheckButton Then Return Nothing
				Return Properties.Checked
			End Get
		End Property
		Public Property Caption As String
			Get
				Return Properties.Caption
			End Get
			Set(value As String)
				Properties.Caption = value
			End Set
		End Property
		Public Property Visible As Boolean
			Get
				Return Properties.Visible
			End Get
			Set(value As Boolean)
				Properties.Visible = value
			End Set
		End Property
		Public Property Enabled As Boolean
			Get
				Return Properties.Enabled
			End Get
			Set(value As Boolean)
				Properties.Enabled = value
			End Set
		End Property
		Public Property Tag As Object
			Get
				Return Properties.Tag
			End Get
			Set(value As Object)
				Properties.Tag = value
			End Set
		End Property
		Public Property ToolTip As String
			Get
				Return Properties.ToolTip
			End Get
			Set(value As String)
				Properties.ToolTip = value
			End Set
		End Property
		Public Overridable ReadOnly Property Image As Image
			Get
				Return Nothing
			End Get
		End Property
		' Raised when a property changes, so the control that shows the button can refresh.
		Public Event Changed As EventHandler
		Friend Sub OnChanged()
			RaiseEvent Changed(Me, EventArgs.Empty)
		End Sub
	End Class
End Namespace

Namespace DevExpress.XtraBars.Docking2010

	Public Delegate Sub BaseButtonEventHandler(sender As Object, e As BaseButtonEventArgs)
	Public Delegate Sub ButtonEventHandler(sender As Object, e As ButtonEventArgs)

	Public Class BaseButtonEventArgs
		Inherits EventArgs
		Public Sub New(button As IButton)
			Me.Button = button
		End Sub
		Public ReadOnly Property Button As IButton
	End Class

	Public Class ButtonEventArgs
		Inherits BaseButtonEventArgs
		Public Sub New(button As IButton)
			MyBase.New(button)
		End Sub
	End Class

	Public Class WindowsUIButtonImageOptions
		Inherits ImageOptions
		Public Property ImageUri As String = ""
	End Class

	Public Class WindowsUIButton
		Inherits BaseButton
		Public Sub New()
		End Sub
		''' <summary>
		''' The width, isLeft and isSeparator arguments are ignored here. A button built with
		''' isSeparator True still shows as a normal button, unlike in DevExpress.
		''' </summary>
		Public Sub New(caption As String, checked As Boolean, imageOptions As WindowsUIButtonImageOptions, style As ButtonStyle, toolTip As String, width As Integer, enabled As Boolean, superTip As SuperToolTip, visible As Boolean, isLeft As Boolean, useCaption As Boolean, tag As Object, groupIndex As Integer, isSeparator As Boolean)
			MyBase.New(caption, checked, style, toolTip, enabled, superTip, visible, useCaption, tag, groupIndex)
			If imageOptions IsNot Nothing Then Me.ImageOptions = imageOptions
		End Sub
		''' <summary>
		''' The imageIndex, imageLocation, visibleIndex, useImage, glyphs, isLeft and
		''' enableImageTransparency arguments are dropped. Only the image and the base button values
		''' are kept.
		''' </summary>
		Public Sub New(caption As String, image As Image, imageIndex As Integer, imageLocation As ImageLocation, style As ButtonStyle, toolTip As String, useCaption As Boolean, visibleIndex As Integer, enabled As Boolean, superTip As SuperToolTip, useImage As Boolean, checked As Boolean, visible As Boolean, glyphs As Object, tag As Object, groupIndex As Integer, isLeft As Boolean, enableImageTransparency As Boolean)
			MyBase.New(caption, checked, style, toolTip, enabled, superTip, visible, useCaption, tag, groupIndex)
			ImageOptions.Image = image
		End Sub
		Public Property ImageOptions As New WindowsUIButtonImageOptions()
		Public Overrides ReadOnly Property Image As Image
			Get
				Return ImageOptions.GetImage()
			End Get
		End Property
	End Class

	Public Class WindowsUISeparator
		Inherits BaseButton
	End Class

	Public Class WindowsUIButtonCollection
		Inherits List(Of BaseButton)
		Friend Event CollectionChanged As EventHandler
		Public Overloads Sub Add(b As BaseButton)
			MyBase.Add(b)
			RaiseEvent CollectionChanged(Me, EventArgs.Empty)
		End Sub
		Public Overloads Sub AddRange(buttons As IEnumerable(Of BaseButton))
			MyBase.AddRange(buttons)
			RaiseEvent CollectionChanged(Me, EventArgs.Empty)
		End Sub
		' The designers pass an IBaseButton() (which an IEnumerable(Of BaseButton) can't take at run time).
		Public Overloads Sub AddRange(buttons As DevExpress.XtraEditors.ButtonPanel.IBaseButton())
			AddRange(buttons.OfType(Of BaseButton)())
		End Sub
		Default Public Overloads ReadOnly Property Item(caption As String) As BaseButton
			Get
				Return Me.FirstOrDefault(Function(b) b.Properties.Caption = caption)
			End Get
		End Property
	End Class

	' A row of buttons (a FlowLayoutPanel of real Buttons/CheckBoxes).
	Public Class WindowsUIButtonPanel
		Inherits FlowLayoutPanel
		Private fButtonInterval As Integer = 2

		Public Sub New()
			AutoSize = False
			WrapContents = False
			AddHandler Buttons.CollectionChanged, Sub() Rebuild()
		End Sub

		Public ReadOnly Property Buttons As New WindowsUIButtonCollection()
		Public Property ContentAlignment As ContentAlignment = ContentAlignment.MiddleCenter
		Public Property EnableImageTransparency As Boolean
		Public Property UseButtonBackgroundImages As Boolean = True
		Public Property ButtonInterval As Integer
			Get
				Return fButtonInterval
			End Get
			Set(value As Integer)
				fButtonInterval = value
				Rebuild()
			End Set
		End Property

		Public Event ButtonClick As ButtonEventHandler
		Public Event ButtonChecked As ButtonEventHandler
		Public Event ButtonUnchecked As ButtonEventHandler

		Private Sub Rebuild()
			SuspendLayout()
			For Each c In Controls.Cast(Of Control)().ToList()
				c.Dispose()
			Next
			' Buttons always flow left to right in this stub. ContentAlignment and each button's
			' isLeft have no effect, unlike in DevExpress.
			FlowDirection = FlowDirection.LeftToRight
			For Each b In Buttons
				Dim btn = b
				Dim c As ButtonBase
				If TypeOf b Is WindowsUISeparator Then
					Controls.Add(New Label With {.Width = 8, .Height = 1})
					Continue For
				End If
				' Check buttons that share a GroupIndex don't uncheck one another here, while
				' DevExpress treats such buttons as one exclusive group.
				If b.Properties.Style = ButtonStyle.CheckButton Then
					Dim cb As New CheckBox With {.Appearance = Appearance.Button}
					AddHandler cb.CheckedChanged, Sub()
						If btn.Properties.Checked = cb.Checked Then Return
						btn.Properties.Checked = cb.Checked
						If cb.Checked Then
							RaiseEvent ButtonChecked(Me, New ButtonEventArgs(btn))
						Else
							RaiseEvent ButtonUnchecked(Me, New ButtonEventArgs(btn))
						End If
					End Sub
					c = cb
				Else
					c = New Button()
				End If
				c.AutoSize = True
				' The interval is applied to all four sides of each control. Two neighbouring
				' buttons therefore sit twice ButtonInterval apart, e.g. 4 pixels at the default
				' of 2.
				c.Margin = New Padding(fButtonInterval)
				c.TextImageRelation = TextImageRelation.ImageAboveText
				AddHandler c.Click, Sub() RaiseEvent ButtonClick(Me, New ButtonEventArgs(btn))
				AddHandler b.Changed, Sub() Apply(btn, c)
				Apply(b, c)
				Controls.Add(c)
			Next
			ResumeLayout()
		End Sub

		Private Sub Apply(b As BaseButton, c As ButtonBase)
			c.Text = If(b.Properties.UseCaption OrElse b.Image Is Nothing, b.Properties.Caption, "")
			c.Image = b.Image
			c.Visible = b.Properties.Visible
			c.Enabled = b.Properties.Enabled
			If TypeOf c Is CheckBox Then DirectCast(c, CheckBox).Checked = b.Properties.Checked
		End Sub
	End Class
End Namespace
