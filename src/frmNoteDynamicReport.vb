' Builds an ad-hoc pivot report over Note records, with a chart fed from the pivot grid. When the
' form is shown, and again from the reload button, LoadData builds an XPO view whose columns match
' the grid's visible fields and binds it to PivotGridControl1. The chart-option checkboxes, the
' chart-type combo and field moves into the data area then adjust how ChartControl1 draws the
' pivot data. Toolbar buttons export the grid or chart, copy the chart to the clipboard, open
' field customization, and show or hide the chart panels.
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.XtraPivotGrid

Public Class frmNoteDynamicReport

    Private Sub frmSaleDynamicReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub LoadData()
        ' The wait indicator stays up until the Using block ends, after the grid has been bound.
        Using waiter = New xUtils.WaitHelper()
            Dim table = Session.GetView(Of Data.Objects.Note)(Nothing, False, False, False)
            For Each field As PivotGridField In PivotGridControl1.Fields
                ' Skipping names the view already has avoids duplicate properties. Hidden fields
                ' get no column, so a field made visible later has no data until LoadData runs
                ' again.
                If table.Properties(New OperandProperty(field.FieldName)) Is Nothing Then
                    If field.Visible Then
                        ' The column expression comes from CustomField when it has the field's
                        ' name; otherwise it is the plain property reference, so a field named
                        ' Amount becomes "[Amount]".
                        table.Properties.Add(New DevExpress.Xpo.ViewProperty(field.FieldName, DevExpress.Xpo.SortDirection.None,
                                                                     If(CustomField.ContainsKey(field.FieldName), CustomField(field.FieldName), $"[{field.FieldName}]"), False, True))
                    End If
                End If
            Next
            PivotGridControl1.DataSource = table
        End Using

    End Sub

    ''' <summary>
    ''' Maps a pivot field name to the expression LoadData uses for that field's view column, in
    ''' place of the bracketed property name.
    ''' </summary>
    Private CustomField As New Dictionary(Of String, String)

    Private Sub comboChartType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboChartType.SelectedIndexChanged
        ' The combo's items must be DevExpress.XtraCharts.ViewType values, or the CType fails.
        ChartControl1.SeriesTemplate.ChangeView(CType(comboChartType.SelectedItem, DevExpress.XtraCharts.ViewType))
        ' Only 3D diagrams get mouse rotation, zoom and scroll; for 2D views TryCast returns
        ' Nothing and this step is skipped.
        Dim diagram = TryCast(ChartControl1.Diagram, DevExpress.XtraCharts.Diagram3D)
        If diagram IsNot Nothing Then
            diagram.RuntimeRotation = True
            diagram.RuntimeZooming = True
            diagram.RuntimeScrolling = True
        End If
    End Sub


    Private Sub CheckButton1_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Six checkboxes share this handler, and each change re-applies all six options.
    ''' </summary>
    Private Sub chkVertical_CheckedChanged(sender As Object, e As EventArgs) Handles chkVertical.CheckedChanged, chkCol.CheckedChanged, chkColGrand.CheckedChanged, chkRow.CheckedChanged, chkRowGrand.CheckedChanged, chkSelection.CheckedChanged

        UpdateChartOptions()
    End Sub

    Private Sub UpdateChartOptions()
        With PivotGridControl1.OptionsChartDataSource
            .SelectionOnly = chkSelection.Checked
            .ProvideDataByColumns = chkVertical.Checked
            .ProvideRowTotals = chkRow.Checked
            .ProvideRowGrandTotals = chkRowGrand.Checked
            .ProvideColumnTotals = chkCol.Checked
            .ProvideColumnGrandTotals = chkColGrand.Checked
        End With
    End Sub

    Private Sub chkShowPointLabels_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowPointLabels.CheckedChanged
        ChartControl1.SeriesTemplate.Label.Visible = chkShowPointLabels.Checked
    End Sub

    Private Sub PivotGridControl1_FieldAreaChanged(ByVal sender As Object, ByVal e As DevExpress.XtraPivotGrid.PivotFieldEventArgs) Handles PivotGridControl1.FieldAreaChanged
        ' Acts only when a field lands in the data area and the chart uses an XY diagram; other
        ' moves leave the formats unchanged.
        If (e.Field.Area = DevExpress.XtraPivotGrid.PivotArea.DataArea) AndAlso (TypeOf ChartControl1.Diagram Is DevExpress.XtraCharts.XYDiagram) Then
            ' Non-Integer data fields use fixed-point format, and Integer fields use general
            ' format. Both get precision 0, so a value of 12.6 is shown with no decimal places.
            If Not e.Field.DataType Is GetType(Integer) Then
                CType(ChartControl1.Diagram, DevExpress.XtraCharts.XYDiagram).AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.FixedPoint
                CType(ChartControl1.Diagram, DevExpress.XtraCharts.XYDiagram).AxisY.NumericOptions.Precision = 0
                ChartControl1.SeriesTemplate.PointOptions.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.FixedPoint
                ChartControl1.SeriesTemplate.PointOptions.ValueNumericOptions.Precision = 0
            Else
                CType(ChartControl1.Diagram, DevExpress.XtraCharts.XYDiagram).AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
                CType(ChartControl1.Diagram, DevExpress.XtraCharts.XYDiagram).AxisY.NumericOptions.Precision = 0
                ChartControl1.SeriesTemplate.PointOptions.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
                ChartControl1.SeriesTemplate.PointOptions.ValueNumericOptions.Precision = 0
            End If
        End If
    End Sub

    Private Sub frmSaleDynamicReport_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        ' Repainting first draws the form before LoadData blocks the UI thread.
        Me.Refresh()
        LoadData()
    End Sub

    Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles BarButtonItem1.ItemClick
        Using sfd = New SaveFileDialog
            sfd.DefaultExt = ".xls"
            ' The suggested name carries a timestamp to the minute, so two exports in the same
            ' minute propose the same name.
            sfd.FileName = "BMSSaleData-" & Now.ToString("yy-MMM-dd,HHmm") & ".xls"
            If DialogResult.OK = sfd.ShowDialog Then
                Try
                    PivotGridControl1.ExportToXls(sfd.FileName)
                    ' Opens the saved file with its associated program. A failure in either the
                    ' export or the open is shown in a message box.
                    Process.Start(sfd.FileName)
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message)
                End Try
            End If
        End Using
    End Sub

    Private Sub BarButtonItem2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles BarButtonItem2.ItemClick
        Using sfd = New SaveFileDialog
            sfd.DefaultExt = ".png"
            sfd.Filter = "PNG|*.png"
            sfd.FileName = "BMSSaleChart-" & Now.ToString("yy-MMM-dd,HHmm") & ".png"
            If DialogResult.OK = sfd.ShowDialog Then
                ChartControl1.ExportToImage(sfd.FileName, System.Drawing.Imaging.ImageFormat.Png)
            End If
        End Using
    End Sub

    Private Sub BarButtonItem3_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles BarButtonItem3.ItemClick
        Dim stream = New System.IO.MemoryStream()
        Try
            ' The chart is written as EMF into memory and rewound so that the Metafile constructor
            ' reads it from the start.
            ChartControl1.ExportToImage(stream, System.Drawing.Imaging.ImageFormat.Emf)
            stream.Seek(0, System.IO.SeekOrigin.Begin)
            Using metafile = New System.Drawing.Imaging.Metafile(stream)
                ClipboardMetafileHelper.PutEnhMetafileOnClipboard(MyBase.Handle, metafile)
            End Using
        Finally
            ' The Finally block closes the stream even if the export or the clipboard step throws.
            stream.Close()
        End Try
    End Sub

    Private Sub BarButtonItem5_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles BarButtonItem5.ItemClick
        ' Centres the customization window on the form. For a form 800 wide and a window 200 wide,
        ' x is 400 − 100 = 300, and PointToScreen converts that to screen coordinates.
        PivotGridControl1.FieldsCustomization(PointToScreen(New System.Drawing.Point(CInt(Width / 2 - PivotGridControl1.CustomizationFormBounds.Width / 2), CInt(Height / 2 - PivotGridControl1.CustomizationFormBounds.Height / 2))))
    End Sub

    Private Sub btnDisplayChart_DownChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDisplayChart.DownChanged
        ' The chart panel and its splitter are always shown or hidden together.
        PanelControl2.Visible = btnDisplayChart.Down
        SplitterControl1.Visible = btnDisplayChart.Down
    End Sub

    Private Sub btnDisplayChartOptions_DownChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDisplayChartOptions.DownChanged
        panChartOptions.Visible = btnDisplayChartOptions.Down

    End Sub

    Private Sub BarButtonItem4_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        ' Rebuilds the view, picking up fields made visible since the last load.
        LoadData()
    End Sub

End Class
