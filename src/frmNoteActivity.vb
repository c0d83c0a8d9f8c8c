' Shows a monitor grid of notes and their reminders, where GetCriteria turns the filter panel into
' one criteria, joining each part with And. The parts are a visibility rule based on the user's
' rights, optional text matches on the note title and body, and a range on the creation date. The
' constructor fills the period controls with defaults based on today. Changing the period choice
' shows only that period's inputs. Shown reveals the pivot button and hides the entity filter for
' users without broader rights. Pressing Enter in the client box reloads the data.
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraTreeList.Nodes
Imports System.Windows.Forms
Imports DevExpress.Xpo
Imports DevExpress.XtraBars
Imports DevExpress.Data.Filtering.Helpers
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout.Utils
Imports Belnorex.Data
Imports Belnorex.Data.Objects
Imports Belnorex.Extensions
Imports Belnorex.Security
Imports Belnorex.xUi
Imports Belnorex.xUtils

Public Class frmNoteActivity
    Inherits Belnorex.xUi.BaseMonitor

    ''' <summary>
    ''' Report-menu button that opens the note pivot report; it is added hidden in the constructor
    ''' and only gets its caption and becomes visible in the Shown handler.
    ''' </summary>
    Private btnNotePivot As BelnorexBarItem(Of DevExpress.XtraBars.BarButtonItem)

    Public Sub New()
        InitializeComponent()
        LoadFilterPanel()

        AddReportMenuButton(btnNotePivot)
        btnNotePivot.Hide()
        AddHandler btnNotePivot.ItemClick, AddressOf btnNotePivot_ItemClick

        RequiredFields.AddRange(ReminderHelper.GetViewProperties())

    End Sub

    ''' <summary>
    ''' These strings serve both as the combo items and as the values compared in the visibility
    ''' handler and GetCriteria, so a caption change here keeps all three in step.
    ''' </summary>
    Private Class DateFilters
        Public Const Monthly As String = "Monthly"
        Public Const CalendarYear As String = "Calendar Year"
        Public Const FinancialYear As String = "Financial Year"
        Public Const Quarterly As String = "Quarterly"
        Public Const Custom As String = "Custom"
        Public Const ShowAll As String = "Show All"
    End Class

    Protected Overrides Sub OpenRow(ByVal rowHandle As Integer)
        ' The grid row at the handle is taken as a ViewRecord and handed to the reminder helper
        ' with Nothing as its third argument.
        Dim record As ViewRecord = GridView.GetRow(rowHandle)
        ReminderUiHelper.OpenReminder(DefaultFormHandler.Handler, record, Nothing)
    End Sub

    Protected Overrides Sub SetupDefaultView()
        colClient.Bind(Note.Fields.NoteTitle, BindType.Default)
        colDealer.Bind(Note.Fields.NoteDealer, BindType.Default)
        colNote.Bind(Note.Fields.Notes, BindType.Default)
        colNoteDate.Bind(Note.Fields.CreatedOn, BindType.Default)
        colPerson.Bind(Note.Fields.NoteBy.Fullname, BindType.Default)
        colReminderDone.Bind(Note.Fields.ReminderDone, BindType.Default)
        colReminderFor.Bind(Note.Fields.ReminderFor.Fullname, BindType.Default)
        colReminderOn.Bind(Note.Fields.ReminderDue, BindType.Default)
        colReminderNote.Bind(Note.Fields.ReminderAction, BindType.Default)
    End Sub

    Private Sub LoadFilterPanel()
        ' The selection is set to Monthly before the item list is rebuilt, so the panel opens on
        ' the monthly period.
        cboDateFilter.EditValue = DateFilters.Monthly
        cboMonth.EditValue = Now
        cboDateFilter.Properties.Items.Clear()
        cboDateFilter.Properties.Items.Add(DateFilters.Monthly)
        cboDateFilter.Properties.Items.Add(DateFilters.CalendarYear)
        cboDateFilter.Properties.Items.Add(DateFilters.FinancialYear)
        cboDateFilter.Properties.Items.Add(DateFilters.Quarterly)
        cboDateFilter.Properties.Items.Add(DateFilters.Custom)
        cboDateFilter.Properties.Items.Add(DateFilters.ShowAll)

        ' Financial years run from 1 July, so in months 1 to 6 the current one began in July of
        ' the previous year; month 3 gives 1 July of Now.Year - 1, and month 8 gives 1 July of
        ' Now.Year.
        If Date.Now.Month <= 6 Then
            cboFinancialYear.EditValue = New Date(Now.Year - 1, 7, 1)
        Else
            cboFinancialYear.EditValue = New Date(Now.Year, 7, 1)
        End If


        cboQuarterYear.EditValue = Date.Now

        ' Quarter index from the current month, matching the month ranges used in GetCriteria;
        ' month 8 gives 3.
        If Now.Month >= 1 And Now.Month <= 3 Then
            rdoSelectedQuarter.EditValue = 1
        ElseIf Now.Month >= 4 And Now.Month <= 6 Then
            rdoSelectedQuarter.EditValue = 2
        ElseIf Now.Month >= 7 And Now.Month <= 9 Then
            rdoSelectedQuarter.EditValue = 3
        ElseIf Now.Month >= 10 And Now.Month <= 12 Then
            rdoSelectedQuarter.EditValue = 4
        End If

        cboCalendarYear.EditValue = Date.Now
    End Sub

    Private Sub cboDateFilter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDateFilter.SelectedIndexChanged

        ' At most one of the five layout items is visible at a time; Show All matches none, so
        ' every period input is hidden.
        lciMonth.Visibility = If((cboDateFilter.EditValue = DateFilters.Monthly), DevExpress.XtraLayout.Utils.LayoutVisibility.Always, DevExpress.XtraLayout.Utils.LayoutVisibility.Never)
        lciCalendar.Visibility = If((cboDateFilter.EditValue = DateFilters.CalendarYear), DevExpress.XtraLayout.Utils.LayoutVisibility.Always, DevExpress.XtraLayout.Utils.LayoutVisibility.Never)
        lciFinancial.Visibility = If((cboDateFilter.EditValue = DateFilters.FinancialYear), DevExpress.XtraLayout.Utils.LayoutVisibility.Always, DevExpress.XtraLayout.Utils.LayoutVisibility.Never)
        lciQuarter.Visibility = If((cboDateFilter.EditValue = DateFilters.Quarterly), DevExpress.XtraLayout.Utils.LayoutVisibility.Always, DevExpress.XtraLayout.Utils.LayoutVisibility.Never)
        lciCustom.Visibility = If((cboDateFilter.EditValue = DateFilters.Custom), DevExpress.XtraLayout.Utils.LayoutVisibility.Always, DevExpress.XtraLayout.Utils.LayoutVisibility.Never)

    End Sub

    Public Overrides Function GetCriteria() As xResult(Of CriteriaOperator)

        Dim result As CriteriaOperator = Nothing

        ' Super users, or users whose Note filter right is above 1, may filter by other users or
        ' dealers; everyone else sees only notes they wrote or reminders assigned to them. The
        ' Shown handler uses the inverse of this test to hide the entity filter.
        If Session.GetUserInfo(False).IsSuperUser Or SecuritySystem.Structure.Note.Filter.Value() > 1 Then

            Dim usersList As New List(Of Integer)()
            Dim userCrit As CriteriaOperator = Nothing

            ' Only the checks on the currently selected tab are used; with nothing checked,
            ' userCrit stays Nothing.
            If XtraTabControl1.SelectedTabPage Is xtpUsers Then
                If TreeListEntity1.GetChecked.Count > 0 Then

                    For Each item As EntityFilterItem In TreeListEntity1.GetChecked
                        ' Only checked items of the User type count, and repeated IDs are skipped.
                        If item.Type = FilterItemTypes.User Then
                            If Not usersList.Contains(item.ID) Then
                                usersList.Add(item.ID)
                            End If
                        End If
                    Next

                    ' A single user gives an equality test; several users give an In list on the
                    ' author's ID.
                    If usersList.Count = 1 Then
                        userCrit = New BinaryOperator(Note.Fields.NoteBy.ID, New OperandValue(usersList(0)), BinaryOperatorType.Equal)
                    Else
                        userCrit = New DevExpress.Data.Filtering.InOperator(Note.Fields.NoteBy.ID.PropertyName, usersList.ToArray)
                    End If
                End If
            ElseIf XtraTabControl1.SelectedTabPage Is xtpDealers Then
                If TreeListEntity2.GetChecked.Count > 0 Then

                    For Each item As EntityFilterItem In TreeListEntity2.GetChecked
                        If item.Type = FilterItemTypes.Dealer Then
                            If Not usersList.Contains(item.ID) Then
                                usersList.Add(item.ID)
                            End If
                        End If
                    Next

                    ' Dealer selections always use an In list on the dealer ID, even when only one
                    ' dealer is checked.
                    userCrit = New DevExpress.Data.Filtering.InOperator(Note.Fields.NoteDealerID.PropertyName, usersList.ToArray)
                End If

            End If
            result = result.AddWith(userCrit, GroupOperatorType.And)
        Else
            result = result.AddWith(((New BinaryOperator(Note.Fields.NoteBy.ID, New OperandValue(Session.UserId), BinaryOperatorType.Equal)) Or New BinaryOperator(Note.Fields.ReminderFor, New OperandValue(Session.UserId), BinaryOperatorType.Equal)), GroupOperatorType.And)
        End If

        If String.IsNullOrEmpty(txtClientNameFilter.EditValue) = False Then
            ' Wrapping the text in % makes Like match it anywhere in the title; typing "smith"
            ' matches any title containing it.
            result = result.AddWith(New BinaryOperator(Note.Fields.NoteTitle, New OperandValue("%" & txtClientNameFilter.EditValue & "%"), BinaryOperatorType.Like), GroupOperatorType.And)
        End If

        If String.IsNullOrEmpty(TextEdit1.EditValue) = False Then
            ' The same substring match is applied to the note body.
            result = result.AddWith(New BinaryOperator(Note.Fields.Notes, New OperandValue("%" & TextEdit1.EditValue & "%"), BinaryOperatorType.Like), GroupOperatorType.And)
        End If

        ' Show All adds no date condition at all.
        If Not cboDateFilter.EditValue = DateFilters.ShowAll Then
            ' Date.MinValue marks a bound as unset; the range is added only when both bounds end
            ' up set.
            Dim startDate As Date = Date.MinValue
            Dim endDate As Date = Date.MinValue

            If cboDateFilter.EditValue = DateFilters.CalendarYear Then
                startDate = New Date(cboCalendarYear.DateTime.Year, 1, 1)
                ' Ending at 23:59:59 lets the inclusive Between cover all of the last day.
                endDate = New Date(cboCalendarYear.DateTime.Year, 12, 31, 23, 59, 59)
            ElseIf cboDateFilter.EditValue = DateFilters.FinancialYear Then
                ' A selected year Y covers 1 July Y through 30 June Y+1 at 23:59:59.
                startDate = New Date(cboFinancialYear.DateTime.Year, 7, 1)
                endDate = New Date(cboFinancialYear.DateTime.Year + 1, 6, 30, 23, 59, 59)
            ElseIf cboDateFilter.EditValue = DateFilters.Monthly Then
                startDate = New Date(cboMonth.DateTime.Year, cboMonth.DateTime.Month, 1)
                ' DaysInMonth finds the last day of the month, so February ends on the 29th in a
                ' leap year.
                endDate = New Date(cboMonth.DateTime.Year, cboMonth.DateTime.Month, Date.DaysInMonth(cboMonth.DateTime.Year, cboMonth.DateTime.Month), 23, 59, 59)
            ElseIf cboDateFilter.EditValue = DateFilters.Quarterly Then

                ' With no quarter chosen, both bounds stay MinValue and no date range is applied.
                If rdoSelectedQuarter.EditValue IsNot Nothing Then
                    Dim monthStarting As Integer
                    Dim monthEnding As Integer

                    If rdoSelectedQuarter.EditValue = 1 Then
                        monthStarting = 1
                        monthEnding = 3
                    End If
                    If rdoSelectedQuarter.EditValue = 2 Then
                        monthStarting = 4
                        monthEnding = 6
                    End If
                    If rdoSelectedQuarter.EditValue = 3 Then
                        monthStarting = 7
                        monthEnding = 9
                    End If
                    If rdoSelectedQuarter.EditValue = 4 Then
                        monthStarting = 10
                        monthEnding = 12
                    End If

                    startDate = New Date(cboQuarterYear.DateTime.Year, monthStarting, 1)
                    ' For quarter 2 of year Y, the range is 1 April to 30 June at 23:59:59.
                    endDate = New Date(cboQuarterYear.DateTime.Year, monthEnding, Date.DaysInMonth(cboQuarterYear.DateTime.Year, monthEnding), 23, 59, 59)

                End If

            ElseIf cboDateFilter.EditValue = DateFilters.Custom Then
                ' An empty date editor converts to MinValue, which leaves that bound unset.
                startDate = dteStartDate.EditValue
                endDate = dteEndDate.EditValue
                ' The end date is pushed to the last second of its day, so picking the 10th
                ' includes everything up to 23:59:59 on the 10th; the MinValue check stops the
                ' sentinel from being shifted into a real value.
                If endDate <> Date.MinValue Then endDate = endDate.Date.AddDays(1).AddSeconds(-1)
            End If

            ' If only one custom bound is filled in, no date condition is added.
            If startDate <> Date.MinValue And endDate <> Date.MinValue Then
                result = result.AddWith(New BetweenOperator(Note.Fields.CreatedOn.PropertyName, CType(startDate, CriteriaOperator), CType(endDate, CriteriaOperator)), GroupOperatorType.And)
            End If

        End If

        Return result

    End Function

    Private Sub btnNotePivot_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        ' Opens the dynamic note report through the shared form handler.
        DefaultFormHandler.Handler.OpenForm(Of frmNoteDynamicReport)(True)
    End Sub

    Private Sub BmsDateEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFinancialYear.EditValueChanged
        ' The addition binds tighter than &, so a start year Y shows as "/ Y+1", the closing year
        ' of the financial year.
        lblFinancialYearEnd.Text = "/ " & cboFinancialYear.DateTime.Year + 1
    End Sub

    Private Sub txtClientNameFilter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtClientNameFilter.KeyDown

        ' Enter and Return share one key code; either one reloads the grid with the current
        ' filters.
        If (((e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Return))) Then
            LoadData()
        End If

    End Sub

    Public Overrides Function MonitorType() As System.Type
        ' Note is the persistent type this monitor lists.
        Return GetType(Note)
    End Function

    Private Sub frmNoteActivity_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        btnNotePivot.Show("Note Pivot")

        ' Users who fail the rights test in GetCriteria lose the entity filter, since GetCriteria
        ' ignores it for them anyway.
        If Not Session.GetUserInfo(False).IsSuperUser And SecuritySystem.Structure.Note.Filter.Value() <= 1 Then LayoutControlItem9.Visibility = LayoutVisibility.Never

        ' Both entity trees are refreshed once the form is visible.
        TreeListEntity1.UpdateNodes()
        TreeListEntity2.UpdateNodes()
    End Sub
End Class
