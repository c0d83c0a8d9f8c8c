Imports System.Runtime.Serialization
Imports DevExpress.XtraBars.Docking2010.Views.Widget

Namespace xUi

	''' <summary>A saved widget board (the widgets of each stack group in order, their heights, the groups'
	''' lengths and the layout mode), written as XML with DataContractSerializer.</summary>
	<DataContract>
	Public Class WidgetViewCustomisationInfo

		<DataContract>
		Public Class DocumentInfo
			<DataMember> Public Property ControlTypeName As String
			<DataMember> Public Property ControlName As String
			<DataMember> Public Property Height As Integer
		End Class

		<DataContract>
		Public Class GroupInfo
			<DataMember> Public Property UnitValue As Double
			<DataMember> Public Property UnitType As LengthUnitType
			<DataMember> Public Property Documents As New List(Of DocumentInfo)
		End Class

		Private ReadOnly fView As WidgetView

		<DataMember> Public Property LayoutMode As LayoutMode
		<DataMember> Public Property Groups As New List(Of GroupInfo)

		Public Sub New(view As WidgetView)
			fView = view
		End Sub

		''' <summary>Captures the board as it is now.</summary>
		Public Sub UpdateViewInfo()
			LayoutMode = fView.LayoutMode
			Groups = fView.StackGroups.Select(Function(g) New GroupInfo With {.UnitValue = g.Length.UnitValue, .UnitType = g.Length.UnitType,
				.Documents = g.Items.Select(Function(d) New DocumentInfo With {.ControlTypeName = d.ControlTypeName, .ControlName = d.ControlName, .Height = d.Height}).ToList()}).ToList()
		End Sub

		Public Function GetXml() As String
			Using sw As New IO.StringWriter(), xw = System.Xml.XmlWriter.Create(sw)
				Dim serializer As New DataContractSerializer(GetType(WidgetViewCustomisationInfo))
				serializer.WriteObject(xw, Me)
				xw.Flush()
				Return sw.ToString()
			End Using
		End Function

		''' <summary>Reads a board written by GetXml and puts its widgets on the view (their controls come
		''' from the view's QueryControl).</summary>
		Public Sub LoadXml(xml As String)
			Dim saved As WidgetViewCustomisationInfo
			Using sr As New IO.StringReader(xml), xr = System.Xml.XmlReader.Create(sr)
				saved = CType(New DataContractSerializer(GetType(WidgetViewCustomisationInfo)).ReadObject(xr), WidgetViewCustomisationInfo)
			End Using
			LayoutMode = saved.LayoutMode
			Groups = If(saved.Groups, New List(Of GroupInfo))
			fView.LayoutMode = LayoutMode
			For i = 0 To Math.Min(Groups.Count, fView.StackGroups.Count) - 1
				Dim group = fView.StackGroups(i)
				group.Length.UnitType = Groups(i).UnitType
				group.Length.UnitValue = Groups(i).UnitValue
				For Each info In If(Groups(i).Documents, New List(Of DocumentInfo))
					Dim doc = CType(fView.AddDocument("", info.ControlName), Document)
					doc.ControlTypeName = info.ControlTypeName
					If info.Height > 0 Then doc.Height = info.Height
					fView.Controller.Dock(doc, group)
				Next
			Next
		End Sub

	End Class

End Namespace
