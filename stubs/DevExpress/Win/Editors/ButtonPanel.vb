' Stand-in for DevExpress.XtraEditors.ButtonPanel / ButtonsPanelControl (not served here): header buttons of groups,
' shown as real buttons in the group's caption bar; clicks raise the owner's CustomButtonClick/Checked/Unchecked.
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraEditors.ButtonPanel

Namespace DevExpress.XtraEditors.ButtonPanel
	Public Interface IBaseButton
		Inherits IButton
	End Interface
End Namespace

Namespace DevExpress.XtraEditors.ButtonsPanelControl
	Public Class ButtonImageOptions
		Inherits ImageOptions
	End Class

	Public Class GroupBoxButton
		Inherits BaseButton
		Public Sub New()
		End Sub
		''' <summary>
		''' The useImage and visibleIndex arguments are ignored here: the image is still shown, and
		''' buttons keep their collection order. DevExpress honors UseImage and orders header
		''' buttons by VisibleIndex.
		''' </summary>
		Public Sub New(caption As String, useCaption As Boolean, imageOptions As ButtonImageOptions, style As ButtonStyle, toolTip As String,
					   groupIndex As Integer, enabled As Boolean, superTip As SuperToolTip, useImage As Boolean, checked As Boolean,
					   visible As Boolean, tag As Object, visibleIndex As Integer)
			MyBase.New(caption, checked, style, toolTip, enabled, superTip, visible, useCaption, tag, groupIndex)
			If imageOptions IsNot Nothing Then Me.ImageOptions = imageOptions
		End Sub
		Public Property ImageOptions As New ButtonImageOptions
		Public Overrides ReadOnly Property Image As Image
			Get
				Return ImageOptions.GetImage()
			End Get
		End Property
	End Class

	' Tells its owner also when one of its buttons changes (is shown or hidden, checked, enabled), so the caption bar shows it.
	Public Class HeaderButtonCollection
		Inherits Controls.NotifyingCollection(Of IBaseButton)
		Public Overloads Sub AddRange(buttons As IBaseButton())
			MyBase.AddRange(buttons)
		End Sub
		Protected Overrides Sub InsertItem(index As Integer, item As IBaseButton)
			Dim b = TryCast(item, BaseButton)
			If b IsNot Nothing Then AddHandler b.Changed, Sub() OnCollectionChanged()
			MyBase.InsertItem(index, item)
		End Sub
	End Class
End Namespace

Namespace DevExpress.XtraEditors
	' Lays header buttons out as real buttons (check buttons as toggles) in a caption bar.
	Friend NotInheritable Class HeaderButtonsPanel
		Public Shared Sub Fill(panel As FlowLayoutPanel, buttons As IEnumerable(Of IBaseButton), owner As Object)
			For Each c In panel.Controls.Cast(Of Control)().ToList()
				c.Dispose()
			Next
			For Each b In buttons
				Dim btn = b
				Dim bb = TryCast(b, BaseButton)
				If Not b.Properties.Visible Then Continue For
				Dim text = If(bb Is Nothing OrElse bb.Properties.UseCaption, b.Properties.Caption, "")
				Dim img = If(bb Is Nothing, Nothing, bb.Image)
				Dim c As ButtonBase
				If b.Properties.Style = ButtonStyle.CheckButton Then
					Dim cb As New CheckBox With {.Appearance = Appearance.Button, .Checked = b.Properties.Checked}
					AddHandler cb.CheckedChanged, Sub()
													  btn.Properties.Checked = cb.Checked
													  Raise(owner, btn, If(cb.Checked, 1, 2))
													  Raise(owner, btn, 0)
												  End Sub
					c = cb
				Else
					Dim pb As New Button
					AddHandler pb.Click, Sub() Raise(owner, btn, 0)
					c = pb
				End If
				c.Text = text
				c.Tag = b
				c.Image = img
				c.Enabled = b.Properties.Enabled
				c.AutoSize = True
				c.FlatStyle = FlatStyle.Flat
				c.Margin = New Padding(1)
				c.Height = panel.Height - 2
				c.TextImageRelation = TextImageRelation.ImageBeforeText
				panel.Controls.Add(c)
			Next
		End Sub
		Private Shared Sub Raise(owner As Object, b As IBaseButton, kind As Integer)
			Dim g = TryCast(owner, GroupControl)
			If g IsNot Nothing Then
				g.RaiseHeaderButton(b, kind)
			Else
				DirectCast(owner, XtraLayout.LayoutControlGroup).RaiseHeaderButton(b, kind)
			End If
		End Sub
	End Class
End Namespace
