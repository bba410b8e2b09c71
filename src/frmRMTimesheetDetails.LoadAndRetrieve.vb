' Shows one employee's timesheet for a chosen day, with a month calendar to pick the day and a
' tree to pick the employee. Selecting an employee, clicking a day or stepping with the buttons
' runs the same chain: clear the day, run the lookup routines, call wp_Retrieve, then refresh the
' overtime reason, attachment count, expense status and grid styles. wp_Retrieve reads shared form
' fields (wl_EmpID, wl_LvType, wl_HllID, wl_LvID, wl_ReqLeave, wd_BaseHrs), so the lookups must
' run before it. Month scrolling only refreshes the month-level shading, holiday and leave data
' for the new month. Every handler catches exceptions and reports them in a message box.
Imports TimeTracker.BasCommon
Imports TimeTracker.BasDBConnect
Imports System.Drawing
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid
Imports System.Drawing.Printing
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports TimeTracker.ClsConditionBuilder
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win


Partial Public Class frmRMTimesheetDetails
    Inherits System.Windows.Forms.Form
    Implements IMaster

    ''' <summary>
    ''' Assigned to UltraCalendarInfo1 on load, so that calendar's logical day starts at midnight
    ''' with no shift.
    ''' </summary>
    Private Shared ReadOnly defaultLogicalDayOffset As TimeSpan = TimeSpan.FromHours(0)

    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add
    End Sub

    ''' <summary>
    ''' Resets only the day-level display: detail rows, notes, the total and OT labels, both summary
    ''' tables and the day-view appointments. View Details is disabled until something enables it
    ''' again.
    ''' </summary>
    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try
            odt_DayTable.Clear()
            uteNotes.Text = ""
            lblTotal.Text = "Total hrs   0"
            odt_ProSummary.Clear()
            odt_TaskSummary.Clear()
            llOtHrs.Text = "OT hrs      0"
            udvDay.CalendarInfo.Appointments.Clear()
            tsmiViewDetails.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete
    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit
    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill
    End Sub

    ''' <summary>
    ''' Loads the active day's timesheet for wl_EmpID into odt_DayTable. It draws each row as an
    ''' appointment in udvDay, then sets the total and overtime hours. The link, attachment, FTP and
    ''' expense lists are filled before the early exits, so they refresh even for a day with no
    ''' detail lines.
    ''' </summary>
    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim ls_Query As String = ""
        Dim odt_Temp As New DataTable
        Dim objCB As ClsConditionBuilder
        Dim ls_Date As String
        Dim ldr_Row As DataRow
        Dim ld_HalfHrs As Double
        Dim ll_Count As Long

        objCB = New ClsConditionBuilder
        ls_Date = "'" & Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy/MM/dd") & "'"
        Try
            Dim oApp As Appointment
            ' Clearing first stops the previous day's rows and appointments from mixing with the
            ' new ones, and leaves both labels at zero if the method exits early.
            wp_Clear()
            ' LEFT JOINs start from TimeSheet, so a header with no detail lines still returns one
            ' row whose detail columns are null. Null from and to times become '00:00' and are
            ' then formatted as hh:mm. The employee ID is appended directly to the WHERE clause.
            ls_Query = " SELECT TimesheetDetail.tmdID AS tmdID,Timesheet.tmID AS tmID, Timesheet.tmDate AS tmDate,TimesheetDetail.TmdNoOfHours AS TmdNoOfHours, Timesheet.tmOTHours AS tmOTHours, Timesheet.empID AS empID,Timesheet.tmNotes AS Notes,TimesheetDetail.tmdtNotes AS tmdtNotes," & _
                       ClsFieldParser.FormatTimeField(ClsFieldParser.FieldIsNull("TimeSheetDetail.TmdFromTime", "'00:00'"), ClsFieldParser.TimeFormat.hhmm, ":") & _
                       " AS FromTime, " & _
                       ClsFieldParser.FormatTimeField(ClsFieldParser.FieldIsNull("TimeSheetDetail.TmdToTime", "'00:00'"), ClsFieldParser.TimeFormat.hhmm, ":") & _
                       " AS ToTime,  TimeSheetDetail.PMID AS ProjectID,Project.PMName AS ProjectName, TimesheetDetail.WMID AS WorkID,Work.WMName AS WorkName, TimesheetDetail.TSID AS TaskID,Task.tsName AS TaskName,Task.tsIncludeInWrkHrs, TimesheetDetail.stsID AS SubTaskID, Subtask.stsName AS SubTaskName FROM ((((TimeSheet  LEFT JOIN TimesheetDetail ON TimeSheet.tmID = TimesheetDetail.tmID) LEFT JOIN Project ON TimesheetDetail.PMID = Project.PMID) LEFT JOIN [Work] ON TimesheetDetail.WMID = Work.WMID) LEFT JOIN Task ON TimesheetDetail.TSID = Task.TSID) LEFT JOIN Subtask ON TimesheetDetail.stsID = Subtask.stsID WHERE TimeSheet.empID = " & _
                       wl_EmpID
            objCB.BaseQuery = ls_Query
            ' The condition builder appends an equality test on TmDate against the active calendar
            ' day, typed as a date, to the base query.
            objCB.Add(" TimeSheet.TmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, umvmMonth.CalendarInfo.ActiveDay.Date, Nothing, True)
            ls_Query = objCB.GetQuery()
            clsDataStore.Access.FillStatement(ls_Query, odt_DayTable)
            wp_FillLink()
            wp_FillAttachment()
            wp_FillFTP()
            wp_FillGrdExp()

            ' A first row with a null tmdID is what the LEFT JOIN gives for a timesheet with no
            ' detail lines. The method then returns before showing notes, totals or summaries, so
            ' those keep their cleared values. With zero rows the code falls through, the loop
            ' does nothing and the total computes to 0.
            If odt_DayTable.Rows.Count > 0 Then
                If odt_DayTable.Rows(0).IsNull("FromTime") Then
                    Exit Sub
                End If
                If odt_DayTable.Rows(0).IsNull("TmdID") Then
                    Exit Sub
                End If
            End If

            ' Notes come from the TimeSheet header, which repeats on every joined row, so the
            ' first row is enough.
            If odt_DayTable.Rows.Count > 0 Then
                If odt_DayTable.Rows(0).IsNull("Notes") Then
                    uteNotes.Text = ""
                Else
                    uteNotes.Text = CStr(odt_DayTable.Rows(0)("Notes"))
                End If
            End If

            For Each ldr_Row In odt_DayTable.Rows
                ' Only the time-of-day part of FromTime and ToTime is kept and added to the active
                ' date. For example, 09:30 to 11:00 becomes an appointment from 09:30 to 11:00 on
                ' the selected day.
                oApp = New Appointment(umvmMonth.CalendarInfo.ActiveDay.Date.Add(CDate(ldr_Row("FromTime")).TimeOfDay), _
                                       umvmMonth.CalendarInfo.ActiveDay.Date.Add(CDate(ldr_Row("ToTime")).TimeOfDay))
                ' Without a project the subject has task, subtask and work on separate lines;
                ' otherwise the project name is added in brackets after the task.
                If IsDBNull(ldr_Row("ProjectName")) Then
                    oApp.Subject = ldr_Row("TaskName") & vbCrLf & ldr_Row("SubTaskName") & vbCrLf & ldr_Row("WorkName")
                Else
                    oApp.Subject = ldr_Row("TaskName") & " (" & ldr_Row("ProjectName") & ")" & vbCrLf & ldr_Row("SubTaskName") & vbCrLf & ldr_Row("WorkName")
                End If
                oApp.DataKey = ldr_Row("tshStaticID")
                ' Locked appointments cannot be moved or resized in the day view, so the display
                ' always matches the stored rows.
                oApp.Locked = True

                ' Each enabled source (FTP, document attachments, links) runs one COUNT query per
                ' row. A match in any of them sets the same attachment image, so the icon does not
                ' show which source matched.
                If FTPEnable Then
                    ls_Query = "SELECT COUNT(tmdID) FROM FtpTimesheetDetail WHERE tmdID = " & CLng(ldr_Row("tmdID"))
                    ll_Count = CLng(clsDataStore.Access.GetSingleValue(ls_Query))
                    If ll_Count > 0 Then oApp.Appearance.Image = My.Resources.Attachment1
                End If

                If DMSEnable Then
                    ls_Query = "SELECT COUNT(tmdID) FROM AttachmentTimesheetDetail WHERE tmdID = " & CLng(ldr_Row("tmdID"))
                    ll_Count = CLng(clsDataStore.Access.GetSingleValue(ls_Query))
                    If ll_Count > 0 Then oApp.Appearance.Image = My.Resources.Attachment1
                End If

                If LinkEnable Then
                    ls_Query = "SELECT COUNT(tmdID) FROM LinkTimesheetDetail WHERE tmdID = " & CLng(ldr_Row("tmdID"))
                    ll_Count = CLng(clsDataStore.Access.GetSingleValue(ls_Query))
                    If ll_Count > 0 Then oApp.Appearance.Image = My.Resources.Attachment1
                End If

                udvDay.CalendarInfo.Appointments.Add(oApp).BarColor = Color.DarkGray
            Next

            ' Sums hours only over rows that are not deleted and whose task counts toward working
            ' hours. Compute returns DBNull when no row matches, and IIf maps that to 0. IIf
            ' evaluates both branches, so Compute runs twice.
            wd_TotNoOfhrs = CDbl(IIf(IsDBNull(odt_DayTable.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE")), 0, odt_DayTable.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE")))
            lblTotal.Text = "Total hrs   " & wd_TotNoOfhrs

            ' Overtime rules: leave type 7 uses half the base hours as the limit, so base 8 gives
            ' a limit of 4 and 6 hours worked gives 2 OT. On a holiday, leave or requested leave,
            ' every hour is overtime. Otherwise only the excess counts, so 9.5 against 8 gives
            ' 1.5. If no branch applies, the label keeps its cleared value.
            If wl_LvType = 7 Then
                ld_HalfHrs = wd_BaseHrs
                ld_HalfHrs = Math.Round(ld_HalfHrs / 2, 2)
                If wd_TotNoOfhrs > ld_HalfHrs Then
                    wd_OThrs = Math.Round(wd_TotNoOfhrs - ld_HalfHrs, 2)
                    llOtHrs.Text = "OT hrs      " & wd_OThrs
                    llOtHrs.Visible = True
                End If
            ElseIf wl_HllID > 0 Or wl_LvID > 0 Or wl_ReqLeave > 0 Then
                wd_OThrs = Math.Round(wd_TotNoOfhrs, 2)
                llOtHrs.Text = "OT hrs      " & wd_OThrs
                llOtHrs.Visible = True
            ElseIf wd_TotNoOfhrs > wd_BaseHrs Then
                wd_OThrs = Math.Round(wd_TotNoOfhrs - wd_BaseHrs, 2)
                llOtHrs.Text = "OT hrs      " & wd_OThrs
                llOtHrs.Visible = True
            End If

            ' The summary grids are filled last, after odt_DayTable is complete.
            wp_FillGridProSummary()
            wp_FillGridTaskSummary()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ldr_Row = Nothing
            objCB = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Clears the shared reference ObjectForm keeps to this form when the form closes.
    ''' </summary>
    Private Sub frmRMTimesheetDetails_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ObjectForm.objfrmRMTimesheetDetail = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Sets up the form for the date held in ObjectForm.gdt_SQLDate. It then prepares rights, the
    ''' employee tree, FTP state, the tables and the grid styles. The cursor is reset outside the
    ''' Try, so it returns to the arrow even after an error.
    ''' </summary>
    Private Sub frmRMTimesheetDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim dt As Date = ObjectForm.gdt_SQLDate
            ' The True argument asks the calendar info to create the Day object if it does not
            ' already exist, so ActiveDay can be set.
            Dim ACDate As Infragistics.Win.UltraWinSchedule.Day = umvmMonth.CalendarInfo.GetDay(dt, True)
            umvmMonth.CalendarInfo.ActiveDay = ACDate
            ' Month, year and day count are the same fields that BeforeMonthScroll updates for the
            ' month-level fills.
            wi_Month = ACDate.Date.Month : wl_Year = ACDate.Date.Year : wl_Count = Date.DaysInMonth(wl_Year, wi_Month)

            umvmMonth.CalendarLook.ActiveDayAppearance.BackColor = Color.Wheat
            wp_CheckRightsOnLoad()
            wp_CreateTreeView()
            wp_IsFTPEnabled()
            UltraCalendarInfo1.LogicalDayOffset = defaultLogicalDayOffset
            udvDay.FirstVisibleTimeSlot = udvDay.TimeSlots(18)
            lblDate.Text = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "dd")
            lblMonth.Text = MonthName(umvmMonth.CalendarInfo.ActiveDay.Date.Month, True) & " " & umvmMonth.CalendarInfo.ActiveDay.Date.Year
            wp_DayTable()
            wp_ProSummary()
            wp_SetControlEdition()
            wp_FillLink()
            wp_FillAttachment()
            wp_FillFTP()
            wp_FillOTReason()
            wp_FillGrdExp()
            wp_AddTableStyles()
            tvRMTimesheet.Nodes(0).Expand()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Only nodes whose Tag is numeric are employees. Other nodes leave the Try block without
    ''' changing anything, and the cursor is still restored.
    ''' </summary>
    Private Sub tvRMTimesheet_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvRMTimesheet.AfterSelect
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNumeric(e.Node.Tag) = False Then Exit Try
            ' Month shading is reset and rebuilt for the new employee before the day itself is
            ' reloaded.
            umvmMonth.CalendarLook.DaysOfYearLook.Reset()

            ';    Filling the AppearanceTable
            wp_MkBlacktoDate()
            ' wl_EmpID must be set before the appointment, holiday and leave fills and before
            ' wp_Retrieve, whose query filters on it.
            wl_EmpID = CLng(e.Node.Tag)
            wp_ActiveAppointment()
            ';   Filling the HolidayTable
            wp_ActiveHoliday()

            ';   Filling the LeaveTable
            wp_ActiveLeave()

            ' Appointments are cleared here as well as in wp_Clear, so the day view is empty while
            ' the lookups run.
            udvDay.CalendarInfo.Appointments.Clear()
            wp_GetBaseHours()
            wp_GetTmID()
            wp_GetStatusID()
            wp_GetReqLeaveID()
            wp_GetHolID()
            wp_GetLeaveType()

            wp_Retrieve()

            Dim ls_date As String = umvmMonth.CalendarInfo.ActiveDay.Date
            wp_FillOTReason()
            wp_CountAtt()
            wp_GetStmID()
            wp_GetExpenseStatus()
            wp_ExpStsID()
            wp_GetOTReason()
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Runs before the view moves and takes the month and year from the event's new first month.
    ''' The month-level data is therefore filled for the month about to be shown, not the current
    ''' one.
    ''' </summary>
    Private Sub umvmMonth_BeforeMonthScroll(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.BeforeMonthScrollEventArgs) Handles umvmMonth.BeforeMonthScroll
        Try
            wl_Year = e.NewFirstMonth.Year.YearNumber
            wi_Month = e.NewFirstMonth.MonthNumber
            wl_Count = e.NewFirstMonth.DaysInMonth

            ';    Filling the AppearanceTable
            wp_MkBlacktoDate()
            ' The month-shading, holiday and leave fills get explicit month and year arguments
            ' here, unlike the tree handler, which calls them without arguments.
            wp_ActiveTable(wi_Month, wl_Year)

            ';   Filling the HolidayTable
            wp_ActiveHoliday(wi_Month, wl_Year)

            ';   Filling the LeaveTable
            wp_ActiveLeave(wi_Month, wl_Year)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the clicked day for the current employee. It runs the same lookup and retrieve chain
    ''' as tree selection but does not rebuild the month shading.
    ''' </summary>
    Private Sub umvmMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umvmMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            odt_DayTable.Clear()
            lblDate.Text = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "dd")
            lblMonth.Text = MonthName(umvmMonth.CalendarInfo.ActiveDay.Date.Month, True) & " " & umvmMonth.CalendarInfo.ActiveDay.Date.Year
            Dim ActDate As String = umvmMonth.CalendarInfo.ActiveDay.Date
            udvDay.CalendarInfo.Appointments.Clear()

            ' The timesheet ID, status, requested leave, holiday and leave type are looked up
            ' before wp_Retrieve.
            wp_GetTmID()

            wp_GetStatusID()
            wp_GetReqLeaveID()
            wp_GetHolID()
            wp_GetLeaveType()

            wp_Retrieve()
            ' These follow wp_Retrieve, so they run after the day's rows are loaded.
            wp_FillOTReason()
            wp_CountAtt()
            wp_GetStmID()
            wp_GetExpenseStatus()
            wp_ExpStsID()
            wp_GetOTReason()
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Moves the active day with the month view's ActiveUp action, then updates the date labels and
    ''' reloads the day through the same chain as a click.
    ''' </summary>
    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            umvmMonth.PerformAction(MonthViewMulti.MonthViewMultiAction.ActiveUp)
            lblDate.Text = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "dd")
            lblMonth.Text = MonthName(umvmMonth.CalendarInfo.ActiveDay.Date.Month, True) & " " & umvmMonth.CalendarInfo.ActiveDay.Date.Year
            Dim tmDay As Date
            tmDay = umvmMonth.CalendarInfo.ActiveDay.Date
            odt_DayTable.Clear()
            tmDay = umvmMonth.CalendarInfo.ActiveDay.Date
            udvDay.CalendarInfo.Appointments.Clear()
            wp_GetTmID()
            wp_GetStatusID()
            wp_GetReqLeaveID()
            wp_GetHolID()
            wp_GetLeaveType()
            wp_Retrieve()
            wp_FillOTReason()
            wp_CountAtt()
            wp_GetStmID()
            wp_GetExpenseStatus()
            wp_ExpStsID()
            wp_GetOTReason()
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same as the previous-day button, but moves with the ActiveDown action.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            umvmMonth.PerformAction(MonthViewMulti.MonthViewMultiAction.ActiveDown)
            lblDate.Text = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "dd")
            lblMonth.Text = MonthName(umvmMonth.CalendarInfo.ActiveDay.Date.Month, True) & " " & umvmMonth.CalendarInfo.ActiveDay.Date.Year
            Dim tmDay As Date
            tmDay = umvmMonth.CalendarInfo.ActiveDay.Date
            odt_DayTable.Clear()
            tmDay = umvmMonth.CalendarInfo.ActiveDay.Date
            udvDay.CalendarInfo.Appointments.Clear()
            wp_GetTmID()
            wp_GetStatusID()
            wp_GetReqLeaveID()
            wp_GetHolID()
            wp_GetLeaveType()
            wp_Retrieve()
            wp_FillOTReason()
            wp_CountAtt()
            wp_GetStmID()
            wp_GetExpenseStatus()
            wp_ExpStsID()
            wp_GetOTReason()
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Only scrolls the month view. Month-level data is refreshed by the BeforeMonthScroll handler
    ''' when the control raises it, and the day view is not reloaded here.
    ''' </summary>
    Private Sub btnPreMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            umvmMonth.PerformAction(MonthViewMulti.MonthViewMultiAction.MonthUp)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
