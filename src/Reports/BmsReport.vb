Imports System.IO
Imports System.Xml.Linq
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports Belnorex.Data
Imports Belnorex.Data.Objects

Namespace Reports

	''' <summary>
	''' A list report over one persistent class, stored in ReportInfo.Layout as XML:
	''' &lt;BmsReport DisplayName="" DataType="Belnorex.Data.Objects.Sale" FilterString=""&gt;&lt;Column Field="Dealer.TradingName" Caption=""/&gt;...
	''' CreateDocument loads the matching rows into DataSource (a DataTable) for the preview.
	''' </summary>
	Public Class BmsReport
		Inherits DevExpress.XtraReports.UI.XtraReport

		Public Class ReportColumn
			Public Property Field As String
			Public Property Caption As String
		End Class

		Public Property DataTypeName As String
		Public Shadows Property FilterString As String
		Public ReadOnly Property Columns As New List(Of ReportColumn)

		''' <summary>Reads the layout; with suppressErrors a layout that cannot be read leaves the report empty.</summary>
		Public Sub LoadLayoutFromXml(stream As Stream, suppressErrors As Boolean)
			Try
				Dim root = XDocument.Load(stream).Root
				DisplayName = CStr(root.Attribute("DisplayName"))
				DataTypeName = CStr(root.Attribute("DataType"))
				FilterString = CStr(root.Attribute("FilterString"))
				Columns.Clear()
				Columns.AddRange(root.Elements("Column").Select(Function(c) New ReportColumn With {
					.Field = CStr(c.Attribute("Field")), .Caption = If(CStr(c.Attribute("Caption")), CStr(c.Attribute("Field")))}))
			Catch ex As Exception When suppressErrors
				Trace.WriteLine($"Report layout could not be read: {ex.Message}")
			End Try
		End Sub

		Public Sub SaveLayoutToXml(stream As Stream)
			Dim root As New XElement("BmsReport", New XAttribute("DisplayName", If(DisplayName, "")),
				New XAttribute("DataType", If(DataTypeName, "")), New XAttribute("FilterString", If(FilterString, "")),
				Columns.Select(Function(c) New XElement("Column", New XAttribute("Field", c.Field), New XAttribute("Caption", If(c.Caption, c.Field)))))
			root.Save(stream)
		End Sub

		Public ReadOnly Property DataType As Type
			Get
				Return If(String.IsNullOrEmpty(DataTypeName), Nothing, GetType(BaseObject).Assembly.GetType(DataTypeName, True))
			End Get
		End Property

		''' <summary>Loads the rows that FilterString selects into a DataTable with one column per report column.</summary>
		Public Function GetData() As DataTable
			Dim table As New DataTable(If(DisplayName, "Report"))
			For Each c In Columns
				table.Columns.Add(c.Caption, GetType(Object))
			Next
			If DataType Is Nothing Then Return table
			Using session = DataModule.CreateSession()
				Dim criteria = If(String.IsNullOrEmpty(FilterString), Nothing, CriteriaOperator.Parse(FilterString))
				For Each obj In New XPCollection(session, DataType, criteria)
					table.Rows.Add(Columns.Select(Function(c) If(ReadPath(obj, c.Field), DBNull.Value)).ToArray())
				Next
			End Using
			Return table
		End Function

		Private Shared Function ReadPath(obj As Object, path As String) As Object
			For Each name As String In path.Split("."c)
				If obj Is Nothing Then Return Nothing
				Dim p = obj.GetType().GetProperty(name)
				If p Is Nothing Then Return Nothing
				obj = p.GetValue(obj)
			Next
			Return If(TypeOf obj Is BaseObject, obj.ToString(), obj)
		End Function

		Public Overrides Sub CreateDocument()
			DataSource = GetData()
			MyBase.CreateDocument()
		End Sub
	End Class

	''' <summary>Reports kept as ReportInfo rows (Title, Layout).</summary>
	Public Class ReportStorage
		Public Function GetReports(session As Session) As IList(Of ReportInfo)
			Return New XPCollection(Of ReportInfo)(session).OrderBy(Function(r) r.Title).ToList()
		End Function

		Public Function Load(info As ReportInfo) As BmsReport
			Dim report As New BmsReport
			Using ms As New MemoryStream(If(info.Layout, New Byte() {}))
				report.LoadLayoutFromXml(ms, False)
			End Using
			Return report
		End Function

		''' <summary>Saves the report's layout into the row (a new row when info is Nothing) and commits.</summary>
		Public Function Save(session As UnitOfWork, info As ReportInfo, report As BmsReport) As ReportInfo
			If info Is Nothing Then info = New ReportInfo(session)
			Using ms As New MemoryStream()
				report.SaveLayoutToXml(ms)
				info.Layout = ms.ToArray()
			End Using
			info.Title = report.DisplayName
			session.CommitChanges()
			Return info
		End Function
	End Class

	Public Module ReportModule
		''' <summary>Where reports are read and saved; set by InitialiseReportExtensions.</summary>
		Public Property Storage As ReportStorage

		Public Sub InitialiseReportExtensions()
			If Storage Is Nothing Then Storage = New ReportStorage()
		End Sub
	End Module

End Namespace
