Imports System.Runtime.Serialization
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Namespace xUi

	''' <summary>A saved grid view (columns, their order, widths, sorting and the filter), written as XML
	''' with DataContractSerializer. Monitors subclass it to add their filter settings.</summary>
	<DataContract>
	Public Class GridViewCustomisationInfo

		''' <summary>Raised just before the info is written, so subclasses can capture more state.</summary>
		Public Event BeforeXmlSerilisation(sender As Object, e As EventArgs)

		<DataContract>
		Public Class ColumnInfo
			<DataMember> Public Property FieldName As String
			<DataMember> Public Property Caption As String
			<DataMember> Public Property UnboundExpression As String
			<DataMember> Public Property VisibleIndex As Integer
			<DataMember> Public Property Width As Integer
			<DataMember> Public Property SortOrder As DevExpress.Data.ColumnSortOrder
			<DataMember> Public Property SortIndex As Integer
		End Class

		<DataMember> Public Property Columns As New List(Of ColumnInfo)
		<DataMember> Public Property FilterString As String

		''' <summary>Captures the layout of grid (a ColumnView; other views give an empty layout).</summary>
		Public Sub New(grid As BaseView)
			Dim view = TryCast(grid, ColumnView)
			If view Is Nothing Then Return
			For Each col As GridColumn In view.Columns
				If String.IsNullOrEmpty(col.FieldName) OrElse Not col.Visible Then Continue For
				Columns.Add(New ColumnInfo With {.FieldName = col.FieldName, .Caption = col.Caption, .UnboundExpression = col.UnboundExpression,
							.VisibleIndex = col.VisibleIndex, .Width = col.Width, .SortOrder = col.SortOrder, .SortIndex = col.SortIndex})
			Next
			FilterString = view.ActiveFilterString
		End Sub

		''' <summary>Shows the saved columns (adding those the grid lacks) in their saved order and applies
		''' the saved sorting and filter; other columns are hidden.</summary>
		Public Sub ApplyTo(grid As BaseView)
			Dim view = TryCast(grid, ColumnView)
			If view Is Nothing OrElse Columns Is Nothing OrElse Columns.Count = 0 Then Return
			For Each col As GridColumn In view.Columns
				If Not String.IsNullOrEmpty(col.FieldName) Then col.Visible = False
			Next
			For Each info In Columns.OrderBy(Function(c) c.VisibleIndex)
				Dim col = view.Columns.ColumnByFieldName(info.FieldName)
				If col Is Nothing Then
					col = view.Columns.AddField(info.FieldName)
					If Not String.IsNullOrEmpty(info.UnboundExpression) Then
						col.UnboundType = DevExpress.Data.UnboundColumnType.Object
						col.UnboundExpression = info.UnboundExpression
					End If
				End If
				col.Caption = info.Caption
				col.Visible = True
				col.VisibleIndex = info.VisibleIndex
				If info.Width > 0 Then col.Width = info.Width
				col.SortOrder = info.SortOrder
				col.SortIndex = info.SortIndex
			Next
			view.ActiveFilterString = FilterString
		End Sub

		''' <summary>The info as XML (BeforeXmlSerilisation is raised first).</summary>
		Public Function GetXml() As String
			RaiseEvent BeforeXmlSerilisation(Me, EventArgs.Empty)
			Using sw As New IO.StringWriter(), xw = System.Xml.XmlWriter.Create(sw)
				Dim serializer As New DataContractSerializer(Me.GetType())
				serializer.WriteObject(xw, Me)
				xw.Flush()
				Return sw.ToString()
			End Using
		End Function

		''' <summary>Reads xml written by GetXml into target through its DataMember setters.</summary>
		Public Shared Sub ReadXml(target As GridViewCustomisationInfo, xml As String)
			Dim loaded = FromXml(target.GetType(), xml)
			For Each p In target.GetType().GetProperties().Where(Function(x) x.CanWrite AndAlso x.IsDefined(GetType(DataMemberAttribute), True))
				p.SetValue(target, p.GetValue(loaded))
			Next
		End Sub

		''' <summary>Reads an info of type infoType written by GetXml.</summary>
		Public Shared Function FromXml(infoType As Type, xml As String) As GridViewCustomisationInfo
			Using sr As New IO.StringReader(xml), xr = System.Xml.XmlReader.Create(sr)
				Return CType(New DataContractSerializer(infoType).ReadObject(xr), GridViewCustomisationInfo)
			End Using
		End Function

	End Class

End Namespace
