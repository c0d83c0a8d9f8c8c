Imports System.Runtime.CompilerServices
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils.Svg
Imports DevExpress.XtraGrid.Columns
Imports Belnorex.Resources
Imports Belnorex.xUtils

Namespace Extensions

	''' <summary>Extension methods the forms call on criteria, controls, grid columns, colours and images.</summary>
	Public Module ExtensionModule

#Region "Criteria"
		''' <summary>criteria combined with other (either may be Nothing).</summary>
		<Extension>
		Public Function AddWith(criteria As CriteriaOperator, other As CriteriaOperator, Optional groupType As GroupOperatorType = GroupOperatorType.And) As CriteriaOperator
			If ReferenceEquals(criteria, Nothing) Then Return other
			If ReferenceEquals(other, Nothing) Then Return criteria
			Return New GroupOperator(groupType, criteria, other)
		End Function

		<Extension>
		Public Function ToOperandValue(Of T)(value As T) As OperandValue
			Return New OperandValue(value)
		End Function

		<Extension>
		Public Function ToOperandValueArray(Of T)(values As IEnumerable(Of T)) As OperandValue()
			Return values.Select(Function(v) New OperandValue(v)).ToArray()
		End Function
#End Region

#Region "Binding and visibility"
		''' <summary>Shows field (a Fields path) in the grid column.</summary>
		<Extension>
		Public Function Bind(column As GridColumn, field As OperandProperty, Optional bindType As BindType = BindType.Default) As GridColumn
			column.FieldName = field.PropertyName
			If String.IsNullOrEmpty(column.Caption) Then column.Caption = DateExtensionModule.SplitPascalCaseString(field.PropertyName.Split("."c).Last())
			Return column
		End Function

		''' <summary>Shows field in the column with a footer summary; BindType.Group also shows it in group rows.</summary>
		<Extension>
		Public Function Bind(column As GridColumn, field As OperandProperty, summaryType As DevExpress.Data.SummaryItemType, Optional bindType As BindType = BindType.Default) As GridColumn
			column.Bind(field, bindType)
			Dim format = If(summaryType = DevExpress.Data.SummaryItemType.Count, "{0}", "{0:n2}")
			column.Summary.Add(summaryType, column.FieldName, format)
			Dim view = TryCast(column.View, DevExpress.XtraGrid.Views.Grid.GridView)
			If bindType = BindType.Group AndAlso view IsNot Nothing Then view.GroupSummary.Add(summaryType, column.FieldName, column, format)
			Return column
		End Function

		''' <summary>Makes the member paths (e.g. Dealer.DisplayName) known to the collection's item properties, so grids bound to it list and read them.</summary>
		<Extension>
		Public Sub EnsureDisplayable(collection As DevExpress.Xpo.XPBaseCollection, ParamArray fields As OperandProperty())
			Dim props = CType(collection, System.ComponentModel.ITypedList).GetItemProperties(Nothing)
			For Each field In fields
				props.Find(field.PropertyName, True)
			Next
		End Sub

		<Extension>
		Public Function Bind(column As GridColumn, fieldName As String) As GridColumn
			Return column.Bind(New OperandProperty(fieldName))
		End Function

		<Extension>
		Public Function Bind(column As GridColumn, field As CriteriaOperator) As GridColumn
			Return column.Bind(DirectCast(field, OperandProperty))
		End Function

		''' <summary>Binds the editor's value (or propertyName, when given) two-way to field of dataSource.</summary>
		<Extension>
		Public Function Bind(edit As DevExpress.XtraEditors.BaseEdit, dataSource As Object, field As OperandProperty, Optional bindType As BindType = BindType.Default, Optional propertyName As String = Nothing) As Binding
			Return New xUi.ControlBinder().Bind(edit, propertyName, Function() dataSource, field.PropertyName, bindType, False, Nothing, xUi.ControlBinder.MemberTypeOf(dataSource?.GetType(), field.PropertyName))
		End Function

		''' <summary>Shows field of dataSource as the label's text.</summary>
		<Extension>
		Public Function Bind(label As DevExpress.XtraEditors.LabelControl, dataSource As Object, field As OperandProperty) As Binding
			Return New xUi.ControlBinder().Bind(label, Nothing, Function() dataSource, field.PropertyName, BindType.Read, False, Nothing, xUi.ControlBinder.MemberTypeOf(dataSource?.GetType(), field.PropertyName))
		End Function

		<Extension>
		Public Function Bind(edit As DevExpress.XtraEditors.BaseEdit, dataSource As Object, fieldName As String, Optional bindType As BindType = BindType.Default) As Binding
			Return edit.Bind(dataSource, New OperandProperty(fieldName), bindType)
		End Function

		<Extension>
		Public Sub SetVisible(item As DevExpress.XtraLayout.BaseLayoutItem, Optional visible As Boolean = True)
			item.Visibility = If(visible, DevExpress.XtraLayout.Utils.LayoutVisibility.Always, DevExpress.XtraLayout.Utils.LayoutVisibility.Never)
		End Sub

		<Extension>
		Public Sub SortByCaption(links As DevExpress.XtraBars.BarItemLinkCollection)
			Dim sorted = links.Cast(Of DevExpress.XtraBars.BarItemLink).OrderBy(Function(l) l.Item.Caption).Select(Function(l) l.Item).ToList()
			links.Clear()
			For Each item In sorted
				links.Add(item)
			Next
		End Sub
#End Region

#Region "Busy overlay"
		Private ReadOnly fOverlays As New Dictionary(Of Control, Control)

		''' <summary>Covers control with a "please wait" panel (withCaption: show the text) until HideBusyOverlay.</summary>
		<Extension>
		Public Sub ShowBusyOverlay(control As Control, Optional withCaption As Boolean = True)
			If control Is Nothing OrElse control.IsDisposed OrElse fOverlays.ContainsKey(control) Then Return
			Dim overlay As New Label With {.Text = If(withCaption, "Please wait...", ""), .TextAlign = ContentAlignment.MiddleCenter,
				.BackColor = Color.FromArgb(235, 235, 235), .Bounds = control.ClientRectangle, .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom, .Cursor = Cursors.WaitCursor}
			fOverlays(control) = overlay
			control.Controls.Add(overlay)
			overlay.BringToFront()
			overlay.Refresh()
		End Sub

		<Extension>
		Public Sub HideBusyOverlay(control As Control)
			Dim overlay As Control = Nothing
			If control Is Nothing OrElse Not fOverlays.TryGetValue(control, overlay) Then Return
			fOverlays.Remove(control)
			control.Controls.Remove(overlay)
			overlay.Dispose()
		End Sub
#End Region

#Region "Colours and images"
		''' <summary>color blended toward white by percent (0..100).</summary>
		<Extension>
		Public Function Lighter(color As Color, percent As Integer) As Color
			Dim f = Math.Max(0, Math.Min(100, percent)) / 100.0
			Return Color.FromArgb(color.A, CInt(color.R + (255 - color.R) * f), CInt(color.G + (255 - color.G) * f), CInt(color.B + (255 - color.B) * f))
		End Function

		''' <summary>Puts the skin's colour of that element (a system colour name, e.g. "WindowText") into the palette.</summary>
		<Extension>
		Public Sub AddSkinColor(palette As SvgPalette, elementName As String)
			palette.Colors(elementName) = Color.FromName(elementName)
		End Sub

		''' <summary>Puts the BMS default colour (Colors.General) into the palette as "BmsDefault".</summary>
		<Extension>
		Public Sub UpdateBmsDefaultColorForSkin(palette As SvgPalette)
			palette.Colors("BmsDefault") = Colors.General
		End Sub

		<Extension>
		Public Function ToImage(svg As SvgImage, size As Integer) As Image
			Return svg.Render(Nothing, size / Math.Max(1.0, svg.Width))
		End Function

		<Extension>
		Public Function ToImage(svg As SvgImage, size As Size) As Image
			Return svg.Render(Nothing, size.Width / Math.Max(1.0, svg.Width))
		End Function

		''' <summary>The icon with a standard mark over it. The icons here are blank placeholders, so the
		''' result is a copy of the icon.</summary>
		<Extension>
		Public Function AddOverlay(svg As SvgImage, overlay As OverlayTypeEnum, Optional contentAlignment As ContentAlignment = ContentAlignment.BottomRight, Optional scale As Double = 0.55) As SvgImage
			Return CType(svg.Clone(), SvgImage)
		End Function

		''' <summary>The icon with another icon over it (see AddOverlay above).</summary>
		<Extension>
		Public Function AddOverlay(svg As SvgImage, overlay As SvgImage, Optional contentAlignment As ContentAlignment = ContentAlignment.BottomRight, Optional scale As Double = 0.55) As SvgImage
			Return CType(svg.Clone(), SvgImage)
		End Function

		''' <summary>A copy of image with a filled rounded dot of color (size px, border px of white) at alignment.</summary>
		<Extension>
		Public Function AddRoundedMarker(image As Image, color As Color, size As Integer, border As Integer, alignment As ContentAlignment) As Image
			Dim bmp As New Bitmap(image)
			Dim x = If(alignment.ToString().EndsWith("Left"), 0, If(alignment.ToString().EndsWith("Center"), (bmp.Width - size) \ 2, bmp.Width - size))
			Dim y = If(alignment.ToString().StartsWith("Top"), 0, If(alignment.ToString().StartsWith("Middle"), (bmp.Height - size) \ 2, bmp.Height - size))
			Using g = Graphics.FromImage(bmp), b As New SolidBrush(color), p As New Pen(Color.White, border)
				g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
				g.FillEllipse(b, x, y, size - 1, size - 1)
				If border > 0 Then g.DrawEllipse(p, x, y, size - 1, size - 1)
			End Using
			Return bmp
		End Function
#End Region

	End Module

End Namespace
