' Shows one user's activity over a chosen number of recent days as a date-based chart: notes
' created, note reminders completed, sales created, sales sold and sales lost. On load the user
' picker is set to the session user, and LoadStatistics builds five grouped XPO views filtered by
' that user and day range, then binds each chart series to one of them. The refresh button reruns
' LoadStatistics with the current day count and user. The period combo box only changes how the X
' axis buckets and labels dates; it does not run a new query.
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports DevExpress.XtraCharts
Imports Belnorex.Extensions

Public Class frmMyStatistics


    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmMyStatistics_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetupLookupEditAsync(Of Data.Objects.User)(luUser, Nothing, False, False, False)
        ' Every criterion in LoadStatistics reads luUser.EditValue, so this default must be set
        ' before the first LoadStatistics call below.
        luUser.EditValue = Session.UserId

        ' When this dashboard filter setting equals 1, the picker's content is hidden, so the
        ' chart stays on the session user set above.
        If Security.SecuritySystem.Structure.Dashboard.Filter.Value = 1 Then
            lciUser.ContentVisible = False
        End If

        LoadStatistics()

    End Sub

    ''' <summary>
    ''' Builds fresh views on each call, so properties are never added twice to the same view. The
    ''' window runs from midnight txtDays days ago through midnight tomorrow.
    ''' </summary>
    Private Sub LoadStatistics()

        ' Each view needs its own criteria and its own grouping date, which is why notes and sales
        ' are each loaded more than once.
        Dim xpNote As XPView = Session.GetView(Of Data.Objects.Note)(Nothing, False, False, False)
        Dim xpNoteR As XPView = Session.GetView(Of Data.Objects.Note)(Nothing, False, False, False)
        Dim xpSale As XPView = Session.GetView(Of Data.Objects.Sale)(Nothing, False, False, False)
        Dim xpSale2 As XPView = Session.GetView(Of Data.Objects.Sale)(Nothing, False, False, False)
        Dim xpSale3 As XPView = Session.GetView(Of Data.Objects.Sale)(Nothing, False, False, False)

        ' BeginInit and EndInit wrap the rebinding of all series, so the chart applies the new
        ' data sources together rather than once per series.
        ChartControl1.BeginInit()

        Dim startDate = Now
        startDate = startDate.AddDays(0 - txtDays.EditValue)
        Dim startOfWeek = startDate.Date

        With xpNote
            ' Iif yields 1 when Dealer is above zero and 0 otherwise, so the Sum counts notes with
            ' a Dealer value per group. For example, three notes sharing one CreatedOn with Dealer
            ' 5, 12 and 0 give 2.
            .AddProperty("NoteDealerCreated", New AggregateOperand(Nothing, New FunctionOperator(FunctionOperatorType.Iif, New BinaryOperator(Data.Objects.Note.Fields.Dealer, New OperandValue(0), BinaryOperatorType.Greater), New OperandValue(1), New OperandValue(0)), [Aggregate].Sum, Nothing))
            .AddProperty("NoteSaleCreated", New AggregateOperand(Nothing, New FunctionOperator(FunctionOperatorType.Iif, New BinaryOperator(Data.Objects.Note.Fields.Sale, New OperandValue(0), BinaryOperatorType.Greater), New OperandValue(1), New OperandValue(0)), [Aggregate].Sum, Nothing))
            .AddProperty("NoteJobCreated", New AggregateOperand(Nothing, New FunctionOperator(FunctionOperatorType.Iif, New BinaryOperator(Data.Objects.Note.Fields.Job, New OperandValue(0), BinaryOperatorType.Greater), New OperandValue(1), New OperandValue(0)), [Aggregate].Sum, Nothing))
            .AddProperty("NoteClientCreated", New AggregateOperand(Nothing, New FunctionOperator(FunctionOperatorType.Iif, New BinaryOperator(Data.Objects.Note.Fields.Client, New OperandValue(0), BinaryOperatorType.Greater), New OperandValue(1), New OperandValue(0)), [Aggregate].Sum, Nothing))
            ' The True argument makes CreatedOn a grouping property, so each row holds one
            ' distinct CreatedOn value and the four sums for it.
            .AddProperty(Data.Objects.Note.Fields.CreatedOn.PropertyName, Data.Objects.Note.Fields.CreatedOn, True)
            ' BetweenOperator includes both ends. With txtDays = 7 and Now on the 10th at 15:00,
            ' the range is the 3rd at 00:00 through the 11th at 00:00, covering eight calendar
            ' days.
            .Criteria = New GroupOperator(GroupOperatorType.And,
                                          New BetweenOperator(Data.Objects.Note.Fields.CreatedOn, New OperandValue(Now.AddDays(0 - txtDays.EditValue).Date), New OperandValue((Now.AddDays(1)).Date)),
                                            New BinaryOperator(Data.Objects.Note.Fields.NoteBy, New OperandValue(luUser.EditValue), BinaryOperatorType.Equal))
        End With

        ' Same four counts as xpNote, but keyed on when a reminder was done and by whom, so each
        ' note is dated by its reminder completion rather than its creation.
        With xpNoteR
            .AddProperty("NoteDealerReminder", New AggregateOperand(Nothing, New FunctionOperator(FunctionOperatorType.Iif, New BinaryOperator(Data.Objects.Note.Fields.Dealer, New OperandValue(0), BinaryOperatorType.Greater), New OperandValue(1), New OperandValue(0)), [Aggregate].Sum, Nothing))
            .AddProperty("NoteSaleReminder", New AggregateOperand(Nothing, New FunctionOperator(FunctionOperatorType.Iif, New BinaryOperator(Data.Objects.Note.Fields.Sale, New OperandValue(0), BinaryOperatorType.Greater), New OperandValue(1), New OperandValue(0)), [Aggregate].Sum, Nothing))
            .AddProperty("NoteJobReminder", New AggregateOperand(Nothing, New FunctionOperator(FunctionOperatorType.Iif, New BinaryOperator(Data.Objects.Note.Fields.Job, New OperandValue(0), BinaryOperatorType.Greater), New OperandValue(1), New OperandValue(0)), [Aggregate].Sum, Nothing))
            .AddProperty("NoteClientReminder", New AggregateOperand(Nothing, New FunctionOperator(FunctionOperatorType.Iif, New BinaryOperator(Data.Objects.Note.Fields.Client, New OperandValue(0), BinaryOperatorType.Greater), New OperandValue(1), New OperandValue(0)), [Aggregate].Sum, Nothing))
            .AddProperty(Data.Objects.Note.Fields.ReminderDoneOn.PropertyName, Data.Objects.Note.Fields.ReminderDoneOn, True)
            .Criteria = New GroupOperator(GroupOperatorType.And,
                                          New BetweenOperator(Data.Objects.Note.Fields.ReminderDoneOn, New OperandValue(Now.AddDays(0 - txtDays.EditValue).Date), New OperandValue((Now.AddDays(1)).Date)),
                                            New BinaryOperator(Data.Objects.Note.Fields.ReminderDoneBy, New OperandValue(luUser.EditValue), BinaryOperatorType.Equal))

        End With


        With xpSale
            ' A Count with no collection counts the Sale objects in each group, giving sales
            ' created per CreatedOn value.
            .AddProperty("Created", New AggregateOperand(CStr(Nothing), [Aggregate].Count))

            .AddProperty(Data.Objects.Sale.Fields.CreatedOn.PropertyName, Data.Objects.Sale.Fields.CreatedOn, True)
            .Criteria = New GroupOperator(GroupOperatorType.And,
                                          New BetweenOperator(Data.Objects.Sale.Fields.CreatedOn, New OperandValue(Now.AddDays(0 - txtDays.EditValue).Date), New OperandValue((Now.AddDays(1)).Date)),
                                            New BinaryOperator(Data.Objects.Sale.Fields.CreatedBy, New OperandValue(luUser.EditValue), BinaryOperatorType.Equal))

        End With

        ' Sold and lost sales are counted per SaleDate, for the same user and days as the created
        ' sales. A lost sale has a closed status that is not sold.
        With xpSale2
            ' The user filter below is on CreatedBy, not on who closed the sale, so the count is
            ' for sales this user created that were sold in the window.
            .AddProperty("Sold", New AggregateOperand(CStr(Nothing), [Aggregate].Count))
            .AddProperty(Data.Objects.Sale.Fields.SaleDate.PropertyName, Data.Objects.Sale.Fields.SaleDate, True)
            .Criteria = New GroupOperator(GroupOperatorType.And,
                                          New BetweenOperator(Data.Objects.Sale.Fields.SaleDate, New OperandValue(Now.AddDays(0 - txtDays.EditValue).Date), New OperandValue((Now.AddDays(1)).Date)),
                                            New BinaryOperator(Data.Objects.Sale.Fields.CreatedBy, New OperandValue(luUser.EditValue), BinaryOperatorType.Equal),
                                            New BinaryOperator(Data.Objects.Sale.Fields.Status.IsSold, New OperandValue(True), BinaryOperatorType.Equal))
        End With

        With xpSale3
            ' Lost rows must be closed and not sold; a sold status is excluded here even if it is
            ' also closed, so no sale lands in both Sold and Lost.
            .AddProperty("Lost", New AggregateOperand(CStr(Nothing), [Aggregate].Count))
            .AddProperty(Data.Objects.Sale.Fields.SaleDate.PropertyName, Data.Objects.Sale.Fields.SaleDate, True)
            .Criteria = New GroupOperator(GroupOperatorType.And,
                                          New BetweenOperator(Data.Objects.Sale.Fields.SaleDate, New OperandValue(Now.AddDays(0 - txtDays.EditValue).Date), New OperandValue((Now.AddDays(1)).Date)),
                                            New BinaryOperator(Data.Objects.Sale.Fields.CreatedBy, New OperandValue(luUser.EditValue), BinaryOperatorType.Equal),
                                            New BinaryOperator(Data.Objects.Sale.Fields.Status.IsClosed, New OperandValue(True), BinaryOperatorType.Equal),
                                            New BinaryOperator(Data.Objects.Sale.Fields.Status.IsSold, New OperandValue(False), BinaryOperatorType.Equal))
        End With

        ' The SUM summary combines view rows that share an argument into one chart point.
        ' ArgumentDataMember must name the view's grouping property, or the series gets no dates.
        With ChartControl1.Series("SaleCount")
            .DataSource = xpSale
            CType(ChartControl1.Series("SaleCount"), DevExpress.XtraCharts.Series).SummaryFunction = "SUM([Created])"
            CType(ChartControl1.Series("SaleCount"), DevExpress.XtraCharts.Series).ArgumentDataMember = Data.Objects.Sale.Fields.CreatedOn.PropertyName
        End With

        ' Sold and lost series are placed on SaleDate, while created sales use CreatedOn, so one
        ' sale can show on different days in different series.
        With ChartControl1.Series("SaleSold")
            .DataSource = xpSale2
            CType(ChartControl1.Series("SaleSold"), DevExpress.XtraCharts.Series).SummaryFunction = "SUM([Sold])"
            CType(ChartControl1.Series("SaleSold"), DevExpress.XtraCharts.Series).ArgumentDataMember = Data.Objects.Sale.Fields.SaleDate.PropertyName
        End With

        With ChartControl1.Series("SaleLost")
            .DataSource = xpSale3
            CType(ChartControl1.Series("SaleLost"), DevExpress.XtraCharts.Series).SummaryFunction = "SUM([Lost])"
            CType(ChartControl1.Series("SaleLost"), DevExpress.XtraCharts.Series).ArgumentDataMember = Data.Objects.Sale.Fields.SaleDate.PropertyName
        End With

        ' The four reminder series share xpNoteR as their source, and each reads only its own
        ' summed column.
        With ChartControl1.Series("NoteDealerReminder")
            .DataSource = xpNoteR
            CType(ChartControl1.Series("NoteDealerReminder"), DevExpress.XtraCharts.Series).SummaryFunction = "SUM([NoteDealerReminder])"
            CType(ChartControl1.Series("NoteDealerReminder"), DevExpress.XtraCharts.Series).ArgumentDataMember = Data.Objects.Note.Fields.ReminderDoneOn.PropertyName
        End With

        With ChartControl1.Series("NoteClientReminder")
            .DataSource = xpNoteR
            CType(ChartControl1.Series("NoteClientReminder"), DevExpress.XtraCharts.Series).SummaryFunction = "SUM([NoteClientReminder])"
            CType(ChartControl1.Series("NoteClientReminder"), DevExpress.XtraCharts.Series).ArgumentDataMember = Data.Objects.Note.Fields.ReminderDoneOn.PropertyName
        End With

        With ChartControl1.Series("NoteSaleReminder")
            .DataSource = xpNoteR
            CType(ChartControl1.Series("NoteSaleReminder"), DevExpress.XtraCharts.Series).SummaryFunction = "SUM([NoteSaleReminder])"
            CType(ChartControl1.Series("NoteSaleReminder"), DevExpress.XtraCharts.Series).ArgumentDataMember = Data.Objects.Note.Fields.ReminderDoneOn.PropertyName
        End With

        With ChartControl1.Series("NoteJobReminder")
            .DataSource = xpNoteR
            CType(ChartControl1.Series("NoteJobReminder"), DevExpress.XtraCharts.Series).SummaryFunction = "SUM([NoteJobReminder])"
            CType(ChartControl1.Series("NoteJobReminder"), DevExpress.XtraCharts.Series).ArgumentDataMember = Data.Objects.Note.Fields.ReminderDoneOn.PropertyName
        End With

        ' The four created-note series share xpNote in the same way, each summing its own column
        ' over CreatedOn.
        With ChartControl1.Series("NoteDealerCreated")
            .DataSource = xpNote
            CType(ChartControl1.Series("NoteDealerCreated"), DevExpress.XtraCharts.Series).SummaryFunction = "SUM([NoteDealerCreated])"
            CType(ChartControl1.Series("NoteDealerCreated"), DevExpress.XtraCharts.Series).ArgumentDataMember = Data.Objects.Note.Fields.CreatedOn.PropertyName
        End With

        With ChartControl1.Series("NoteClientCreated")
            .DataSource = xpNote
            CType(ChartControl1.Series("NoteClientCreated"), DevExpress.XtraCharts.Series).SummaryFunction = "SUM([NoteClientCreated])"
            CType(ChartControl1.Series("NoteClientCreated"), DevExpress.XtraCharts.Series).ArgumentDataMember = Data.Objects.Note.Fields.CreatedOn.PropertyName
        End With

        With ChartControl1.Series("NoteSaleCreated")
            .DataSource = xpNote
            CType(ChartControl1.Series("NoteSaleCreated"), DevExpress.XtraCharts.Series).SummaryFunction = "SUM([NoteSaleCreated])"
            CType(ChartControl1.Series("NoteSaleCreated"), DevExpress.XtraCharts.Series).ArgumentDataMember = Data.Objects.Note.Fields.CreatedOn.PropertyName
        End With

        With ChartControl1.Series("NoteJobCreated")
            .DataSource = xpNote
            CType(ChartControl1.Series("NoteJobCreated"), DevExpress.XtraCharts.Series).SummaryFunction = "SUM([NoteJobCreated])"
            CType(ChartControl1.Series("NoteJobCreated"), DevExpress.XtraCharts.Series).ArgumentDataMember = Data.Objects.Note.Fields.CreatedOn.PropertyName
        End With

        ' Closes the BeginInit above; the series take up their new data sources from here.
        ChartControl1.EndInit()

    End Sub

    ''' <summary>
    ''' Rebuilds all views with the current day count and selected user; changing either field has
    ''' no effect on the chart until this runs.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        LoadStatistics()

    End Sub

    ''' <summary>
    ''' Changes only the X axis scale and label format. Because the series sum their rows per
    ''' argument, a coarser unit places and totals points per week, month or year.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged

        ChartControl1.SuspendLayout()
        Try
            Dim dtUnit As DateTimeMeasurementUnit
            With CType(ChartControl1.Diagram, XYDiagram)
                ' EditValue is compared with fixed strings. Any other value, including an empty
                ' one, falls to Case Else and is shown by day.
                Select Case ComboBoxEdit1.EditValue
                    Case "Day"
                        dtUnit = DateTimeMeasurementUnit.Day
                        ' Day and Week share this format, so week points are labelled with a day
                        ' and date.
                        .AxisX.DateTimeOptions.FormatString = "ddd d/M"
                    Case "Week"
                        dtUnit = DateTimeMeasurementUnit.Week
                        .AxisX.DateTimeOptions.FormatString = "ddd d/M"
                    Case "Month"
                        dtUnit = DateTimeMeasurementUnit.Month
                        .AxisX.DateTimeOptions.FormatString = "MMM yy"
                    Case "Year"
                        dtUnit = DateTimeMeasurementUnit.Year
                        .AxisX.DateTimeOptions.FormatString = "yyyy"
                    Case Else
                        dtUnit = DateTimeMeasurementUnit.Day
                        .AxisX.DateTimeOptions.FormatString = "ddd d/M"
                End Select
                ' Measure unit and grid alignment are set to the same unit, so grid lines and
                ' labels match the buckets the points are grouped into.
                .AxisX.DateTimeMeasureUnit = dtUnit
                .AxisX.DateTimeGridAlignment = dtUnit
            End With
        Catch ex As Exception

        Finally
            ' Layout is resumed in Finally, so the SuspendLayout above is always balanced, even
            ' when the block throws.
            ChartControl1.ResumeLayout()

        End Try


    End Sub
End Class
