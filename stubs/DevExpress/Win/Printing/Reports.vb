' Stand-in for DevExpress.XtraReports and DevExpress.XtraPrinting (not served here): a report is a data source built by
' CreateDocument; ReportPrintTool previews its rows in a plain read-only grid window. HTML export options are kept.
Imports System.ComponentModel

Namespace DevExpress.XtraPrinting
	Public Class HtmlExportOptions
		Public Property InlineCss As Boolean
		Public Property TableLayout As Boolean = True
		Public Property AllowURLsWithJSContent As Boolean = True
		Public Property EmbedImagesInHTML As Boolean
		Public Property Title As String = ""
	End Class
End Namespace

Namespace DevExpress.XtraReports.UI
	Public Class XtraReport
		Inherits Component
		Public Property DisplayName As String = ""
		Public Property Name As String = ""
		Public Property DataSource As Object
		Public Property DataMember As String = ""
		Public Property FilterString As String = ""

		' Builds what the preview shows; derived reports fill DataSource here.
		Public Overridable Sub CreateDocument()
		End Sub
	End Class

	Public Class ReportPrintTool
		Implements IDisposable
		Private ReadOnly fGrid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
			.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells, .RowHeadersVisible = False}

		Public Sub New(report As XtraReport)
			Me.Report = report
			PreviewForm = New Form With {.Text = If(report.DisplayName, "Report"), .Size = New Size(900, 600), .StartPosition = FormStartPosition.CenterParent}
			PreviewForm.Controls.Add(fGrid)
		End Sub
		Public ReadOnly Property Report As XtraReport
		Public ReadOnly Property PreviewForm As Form

		Private Sub Prepare()
			Report.CreateDocument()
			fGrid.DataMember = If(Report.DataMember, "")
			fGrid.DataSource = Report.DataSource
		End Sub
		Public Sub ShowPreview()
			Prepare()
			PreviewForm.Show()
		End Sub
		Public Sub ShowPreviewDialog()
			Prepare()
			PreviewForm.ShowDialog()
		End Sub
		Public Sub Dispose() Implements IDisposable.Dispose
			PreviewForm.Dispose()
		End Sub
	End Class
End Namespace
