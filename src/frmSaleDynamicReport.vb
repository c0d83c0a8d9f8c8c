' Shows sales data in a pivot grid that feeds a chart, with export, layout and chart-option
' controls. When the form is first shown, and again when BarButtonItem4 is clicked, LoadData
' builds an XPView over Sale records from the visible pivot fields and binds it as the grid's data
' source. The option checkboxes set what data the pivot grid supplies to a chart, and other
' handlers change the chart type, axis formats and panel visibility. Further buttons export the
' grid or the chart to files or to the clipboard.
Imports System.Data.SqlClient
Imports System.IO
Imports Belnorex.Data.Objects
Imports Belnorex.xUtils
Imports DevExpress.Xpo.Metadata
Imports DevExpress.XtraEditors
Imports Belnorex.Data
Imports Belnorex.Data.ReportDataSet
Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraPivotGrid
Imports DevExpress.Data.PivotGrid
Imports DevExpress.XtraCharts
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors.Repository

Public Class frmSaleDynamicReport
    Private Sub frmSaleDynamicReport_Load(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    ''' <summary>
    ''' Builds the view's columns from the pivot grid's own fields, so the query fetches only what
    ''' the grid can show. Each visible field becomes a view property whose expression is the
    ''' bracketed field name; for example, field Amount gives "[Amount]". Fields made visible later
    ''' are not fetched until LoadData runs again.
    ''' </summary>
    Private Sub LoadData()
        Using New WaitHelper()
            Dim nView As XPView
            nView = Session.GetView(Of Sale)(Nothing, False, False, False)

            For Each NewField As PivotGridField In PivotGridControl1.Fields
                ' The lookup skips names already in the view, so a field is never added twice.
                ' Hidden fields are left out of the query.
                If nView.Properties(New OperandProperty(NewField.FieldName)) Is Nothing AndAlso NewField.Visible Then
                    nView.Properties.Add(New ViewProperty(NewField.FieldName, SortDirection.None, String.Format("[{0}]", NewField.FieldName), False, True))
                End If
            Next
            PivotGridControl1.DataSource = nView
        End Using

    End Sub

    Private Sub comboChartType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboChartType.SelectedIndexChanged
        'Change the chart type according to the combo box selection.
        ChartControl1.SeriesTemplate.ChangeView(CType(comboChartType.SelectedItem, ViewType))
        ' Only 3D diagrams get runtime rotation, zooming and scrolling. 2D views keep their
        ' existing settings.
        If TypeOf ChartControl1.Diagram Is Diagram3D Then
            Dim diagram As Diagram3D = CType(ChartControl1.Diagram, Diagram3D)
            diagram.RuntimeRotation = True
            diagram.RuntimeZooming = True
            diagram.RuntimeScrolling = True
        End If
    End Sub

    Private Sub CheckButton1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

#Region "Chart Options"
    ''' <summary>
    ''' One handler serves all six checkboxes. Each change rewrites every option from the current
    ''' check states, so the order of clicks does not matter.
    ''' </summary>
    Private Sub chkVertical_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _
        chkVertical.CheckedChanged, chkCol.CheckedChanged, chkColGrand.CheckedChanged, _
        chkRow.CheckedChanged, chkRowGrand.CheckedChanged, chkSelection.CheckedChanged
        UpdateChartOptions()
    End Sub

    Private Sub UpdateChartOptions()
        'Change the chart options according to the user selection.
        Dim options As PivotGridOptionsChartDataSource = PivotGridControl1.OptionsChartDataSource
        ' With SelectionOnly set, only the selected grid cells are supplied to the chart.
        options.SelectionOnly = chkSelection.Checked
        options.ProvideDataByColumns = chkVertical.Checked
        options.ProvideRowTotals = chkRow.Checked
        options.ProvideRowGrandTotals = chkRowGrand.Checked
        options.ProvideColumnTotals = chkCol.Checked
        options.ProvideColumnGrandTotals = chkColGrand.Checked
    End Sub

    Private Sub chkShowPointLabels_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkShowPointLabels.CheckedChanged
        ' Switch point label visibility.
        ChartControl1.SeriesTemplate.Label.Visible = chkShowPointLabels.Checked
    End Sub
#End Region ' Chart Options

    Private Sub PivotGridControl1_FieldAreaChanged(ByVal sender As Object, ByVal e As PivotFieldEventArgs) Handles PivotGridControl1.FieldAreaChanged
        ' Handle the FieldAreaChanged event to specify the chart value and scale format.
        If e.Field.Area = PivotArea.DataArea AndAlso TypeOf ChartControl1.Diagram Is XYDiagram Then
            ' A data field of any type other than Integer, such as a decimal sales amount, gets a
            ' currency format on the axis and the point values. Integer fields, such as counts,
            ' use the general format. Both use zero decimal places.
            If e.Field.DataType IsNot GetType(Integer) Then
                CType(ChartControl1.Diagram, XYDiagram).AxisY.NumericOptions.Format = NumericFormat.Currency
                CType(ChartControl1.Diagram, XYDiagram).AxisY.NumericOptions.Precision = 0
                ChartControl1.SeriesTemplate.PointOptions.ValueNumericOptions.Format = NumericFormat.Currency
                ChartControl1.SeriesTemplate.PointOptions.ValueNumericOptions.Precision = 0
            Else
                CType(ChartControl1.Diagram, XYDiagram).AxisY.NumericOptions.Format = NumericFormat.General
                CType(ChartControl1.Diagram, XYDiagram).AxisY.NumericOptions.Precision = 0
                ChartControl1.SeriesTemplate.PointOptions.ValueNumericOptions.Format = NumericFormat.General
                ChartControl1.SeriesTemplate.PointOptions.ValueNumericOptions.Precision = 0

            End If
        End If
    End Sub

    Private Sub frmSaleDynamicReport_Shown(ByVal sender As System.Object, ByVal e As EventArgs) Handles Me.Shown
        ' Refreshing first lets the form finish painting before the blocking data load starts.
        Me.Refresh()
        LoadData()
    End Sub

    Private Sub BarButtonItem1_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Using nSaveFileDialog As New SaveFileDialog
            nSaveFileDialog.DefaultExt = ".xls"
            ' The default name carries a timestamp, so repeated exports do not collide by default.
            ' No filter is set, so the dialog lists all file types.
            nSaveFileDialog.FileName = "BMSSaleData-" & Now.ToString("yy-MMM-dd,HHmm") & ".xls"
            If nSaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Try
                    PivotGridControl1.ExportToXls(nSaveFileDialog.FileName)
                    ' Opens the exported file with its associated application. A failure in either
                    ' the export or the opening is shown as a message rather than thrown.
                    System.Diagnostics.Process.Start(nSaveFileDialog.FileName)
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message)
                End Try
            End If
        End Using
    End Sub

    Private Sub BarButtonItem2_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Using nSaveFileDialog As New SaveFileDialog
            nSaveFileDialog.DefaultExt = ".png"
            nSaveFileDialog.Filter = "PNG|*.png"
            nSaveFileDialog.FileName = "BMSSaleChart-" & Now.ToString("yy-MMM-dd,HHmm") & ".png"
            If nSaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ChartControl1.ExportToImage(nSaveFileDialog.FileName, System.Drawing.Imaging.ImageFormat.Png)
            End If
        End Using

    End Sub


    Private Sub BarButtonItem3_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Dim stream As New System.IO.MemoryStream()
        Try
            ' The chart is rendered as an enhanced metafile in memory, so the clipboard receives a
            ' vector image rather than a file.
            ChartControl1.ExportToImage(stream, System.Drawing.Imaging.ImageFormat.Emf)
            ' Rewinds the stream so the Metafile reads from the start of what was just written.
            stream.Seek(0, SeekOrigin.Begin)

            Using metafile As New System.Drawing.Imaging.Metafile(stream)
                ClipboardMetafileHelper.PutEnhMetafileOnClipboard(Me.Handle, metafile)
            End Using
        Finally
            ' The stream is closed in Finally, so it is released even if the clipboard call
            ' throws.
            stream.Close()
        End Try
    End Sub

    Private Sub BarButtonItem5_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        ' Centres the customization window over the form. For a form 800 pixels wide and a window
        ' 200 wide, x is 400 minus 100, which gives 300. The point is then converted to screen
        ' coordinates.
        PivotGridControl1.FieldsCustomization(PointToScreen(New Point(CType(((MyBase.Width / 2) - (PivotGridControl1.CustomizationFormBounds.Width / 2)), Integer), CType(((MyBase.Height / 2) - (PivotGridControl1.CustomizationFormBounds.Height / 2)), Integer))))
    End Sub

    Private Sub btnDisplayChart_DownChanged(sender As Object, e As ItemClickEventArgs) Handles btnDisplayChart.DownChanged
        ' The chart panel and its splitter are shown and hidden together.
        PanelControl2.Visible = btnDisplayChart.Down
        SplitterControl1.Visible = btnDisplayChart.Down
    End Sub

    Private Sub btnDisplayChartOptions_DownChanged(sender As Object, e As ItemClickEventArgs) Handles btnDisplayChartOptions.DownChanged
        panChartOptions.Visible = btnDisplayChartOptions.Down
    End Sub

    Private Sub BarButtonItem4_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        ' Reloading rebuilds the view, picking up any fields made visible since the last load.
        LoadData()
    End Sub
End Class
