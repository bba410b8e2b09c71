' Loads one employee's timesheet for a single day picked on a month calendar and shows it as
' appointments, totals and overtime. Picking an employee in the tree view, or clicking a day in
' the month view, runs a chain of lookup routines that set form-level fields such as the
' timesheet, leave, holiday and leave-type IDs. It then calls wp_Retrieve, which queries that day
' into odt_DayTable, turns each row into a locked appointment in the day view, and computes total
' and overtime hours. Scrolling the month view refreshes only the month-level markers. Because the
' routines talk through shared fields like wl_EmpID, wl_ProID, wd_BaseHrs and odt_DayTable, the
' call order in each handler matters.
Imports System.Convert
Imports System.Math
Imports Infragistics.Shared
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinSchedule

Partial Public Class frmPMTimesheetDetails
    Inherits System.Windows.Forms.Form
    Implements IMaster

    ''' <summary>
    ''' A zero offset, so the logical day starts at midnight; Load applies it to UltraCalendarInfo1.
    ''' </summary>
    Private Shared ReadOnly defaultLogicalDayOffset As TimeSpan = TimeSpan.FromHours(0)

    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Return False
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    ''' <summary>
    ''' Resets every day-level display (detail table, notes, total and OT labels, both summary
    ''' tables, day-view appointments) and disables the view-details menu item, so a new retrieve
    ''' starts from an empty screen.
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
    ''' Queries the active day's timesheet for wl_EmpID into odt_DayTable, fills the side grids,
    ''' draws one appointment per row, then computes total and overtime hours and fills both summary
    ''' grids. wp_Clear runs first, so an early exit leaves the screen empty rather than showing the
    ''' previous day.
    ''' </summary>
    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim lo_Row As DataRow
        Dim wd_AllowOt As Double
        Dim wl_Countatt As Long
        Dim ls_SQL As String = ""
        Dim ldt_Appointments As New DataTable
        Dim lcls_Builder As New ClsConditionBuilder
        Dim ls_ActiveDate As String = "'" & Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy/MM/dd") & "'"
        Try
            wp_Clear()
            ' The two queries differ only in the extra filter on Project.PMID; when the box is
            ' checked, wl_ProID (set from the tree's parent node) limits rows to that project.
            If chkShowProject.Checked = False Then
                ' Null from/to times become '00:00' and are formatted as hh:mm text, which is what
                ' the CDate calls in the appointment loop parse.
                ls_SQL = " SELECT TimesheetDetail.tmdID AS tmdID,Timesheet.tmID AS tmID, " & _
                "Timesheet.tmDate AS tmDate,TimesheetDetail.TmdNoOfHours AS TmdNoOfHours, " & _
                "Timesheet.tmOTHours AS tmOTHours, Timesheet.empID AS empID,Timesheet.tmNotes AS Notes," & _
                "TimesheetDetail.tmdtNotes AS tmdtNotes," & _
                ClsFieldParser.FormatTimeField(ClsFieldParser.FieldIsNull("TimeSheetDetail.TmdFromTime", "'00:00'"), ClsFieldParser.TimeFormat.hhmm, ":") & " AS FromTime, " & _
                ClsFieldParser.FormatTimeField(ClsFieldParser.FieldIsNull("TimeSheetDetail.TmdToTime", "'00:00'"), ClsFieldParser.TimeFormat.hhmm, ":") & " AS ToTime,  " & _
                "TimeSheetDetail.PMID AS ProjectID,Project.PMName AS ProjectName, " & _
                "TimesheetDetail.WMID AS WorkID,Work.WMName AS WorkName, " & _
                "TimesheetDetail.TSID AS TaskID,Task.tsName AS TaskName,Task.tsIncludeInWrkHrs, " & _
                "TimesheetDetail.stsID AS SubTaskID, Subtask.stsName AS SubTaskName " & _
                "FROM ((((TimeSheet  LEFT JOIN TimesheetDetail ON TimeSheet.tmID = TimesheetDetail.tmID) LEFT JOIN Project ON TimesheetDetail.PMID = Project.PMID) LEFT JOIN [Work] ON TimesheetDetail.WMID = Work.WMID) LEFT JOIN Task ON TimesheetDetail.TSID = Task.TSID) LEFT JOIN Subtask ON TimesheetDetail.stsID = Subtask.stsID" & _
                " WHERE TimeSheet.empID = " & wl_EmpID

            ElseIf chkShowProject.Checked = True Then
                ls_SQL = " SELECT TimesheetDetail.tmdID AS tmdID,Timesheet.tmID AS tmID, " & _
                "Timesheet.tmDate AS tmDate,TimesheetDetail.TmdNoOfHours AS TmdNoOfHours, " & _
                "Timesheet.tmOTHours AS tmOTHours, Timesheet.empID AS empID,Timesheet.tmNotes AS Notes," & _
                "TimesheetDetail.tmdtNotes AS tmdtNotes," & _
                ClsFieldParser.FormatTimeField(ClsFieldParser.FieldIsNull("TimeSheetDetail.TmdFromTime", "'00:00'"), ClsFieldParser.TimeFormat.hhmm, ":") & " AS FromTime, " & _
                ClsFieldParser.FormatTimeField(ClsFieldParser.FieldIsNull("TimeSheetDetail.TmdToTime", "'00:00'"), ClsFieldParser.TimeFormat.hhmm, ":") & " AS ToTime,  " & _
                "TimeSheetDetail.PMID AS ProjectID,Project.PMName AS ProjectName, " & _
                "TimesheetDetail.WMID AS WorkID,Work.WMName AS WorkName, " & _
                "TimesheetDetail.TSID AS TaskID,Task.tsName AS TaskName,Task.tsIncludeInWrkHrs, " & _
                "TimesheetDetail.stsID AS SubTaskID, Subtask.stsName AS SubTaskName " & _
                "FROM ((((TimeSheet  LEFT JOIN TimesheetDetail ON TimeSheet.tmID = TimesheetDetail.tmID) LEFT JOIN Project ON TimesheetDetail.PMID = Project.PMID) LEFT JOIN [Work] ON TimesheetDetail.WMID = Work.WMID) LEFT JOIN Task ON TimesheetDetail.TSID = Task.TSID) LEFT JOIN Subtask ON TimesheetDetail.stsID = Subtask.stsID" & _
                " WHERE TimeSheet.empID = " & wl_EmpID & " AND " & _
                "Project.PMID = " & wl_ProID
            End If

            lcls_Builder.BaseQuery = ls_SQL

            ' The date condition is added through the builder instead of being concatenated, as a
            ' date-typed equality on TmDate against the month view's active day; GetQuery then
            ' returns the base query joined with this condition.
            lcls_Builder.Add(" TimeSheet.TmDate", ClsConditionBuilder.ComparisionOperator.Equals, _
                             ClsConditionBuilder.DataType.DateType, _
                             umvmMonth.CalendarInfo.ActiveDay.Date, Nothing, True)

            ls_SQL = lcls_Builder.GetQuery

            ' After the fill, the link, attachment, FTP and expense grids are refreshed from the
            ' same form state.
            clsDataStore.Access.FillStatement(ls_SQL, odt_DayTable)

            wp_FillLink()
            wp_FillAttachment()
            wp_FillFTP()
            wp_FillGrdExp()

            ' The query starts from TimeSheet with LEFT JOINs, so a day can return a row whose
            ' detail columns are null. If the first row has a null FromTime or TmdID, the method
            ' ends here, and notes, appointments, totals and summaries stay as wp_Clear left them.
            If (odt_DayTable.Rows.Count > 0) Then
                If odt_DayTable.Rows(0).IsNull("FromTime") = True Then Exit Sub
                If odt_DayTable.Rows(0).IsNull("TmdID") = True Then Exit Sub
            End If

            If odt_DayTable.Rows.Count > 0 Then
                ' Notes come from the TimeSheet header, so every row carries the same value and
                ' the first row is enough.
                If odt_DayTable.Rows(0).IsNull("Notes") = True Then
                    uteNotes.Text = ""
                Else
                    uteNotes.Text = odt_DayTable.Rows(0).Item("Notes")
                End If
            End If

            For Each lo_Row In odt_DayTable.Rows
                ' Only the time of day is taken from FromTime and ToTime and added to the active
                ' date; for example, FromTime "09:30" on the active day gives a start at 09:30 on
                ' that date.
                Dim lo_NewAppionmtnent As New Appointment(umvmMonth.CalendarInfo.ActiveDay.Date.Add(CDate(lo_Row.Item("FromTime")).TimeOfDay), _
                                                          umvmMonth.CalendarInfo.ActiveDay.Date.Add(CDate(lo_Row.Item("ToTime")).TimeOfDay))
                ' The subject has three lines: task, subtask, work. The project name is added in
                ' parentheses after the task only when it is not null.
                If IsDBNull(lo_Row.Item("ProjectName")) Then
                    lo_NewAppionmtnent.Subject = lo_Row.Item("TaskName") & vbNewLine & lo_Row.Item("SubTaskName") & vbNewLine & lo_Row.Item("WorkName")
                Else
                    lo_NewAppionmtnent.Subject = lo_Row.Item("TaskName") & " (" & lo_Row.Item("ProjectName") & ")" & vbNewLine & lo_Row.Item("SubTaskName") & vbNewLine & lo_Row.Item("WorkName")
                End If
                lo_NewAppionmtnent.DataKey = lo_Row.Item("tshStaticID")
                ' Locked keeps the user from moving or resizing the appointment in the day view.
                lo_NewAppionmtnent.Locked = True

                ' Each enabled store (FTP, DMS, link) costs one COUNT query per row. Any count
                ' above zero sets the same attachment image, so a later match only sets it again.
                If BasCommon.FTPEnable = True Then
                    ls_SQL = "SELECT COUNT(tmdID) FROM FtpTimesheetDetail WHERE tmdID = " & lo_Row.Item("tmdID")
                    wl_Countatt = clsDataStore.Access.GetSingleValue(ls_SQL)
                    If wl_Countatt > 0 Then
                        lo_NewAppionmtnent.Appearance.Image = My.Resources.Attachment1
                    End If

                End If

                If BasCommon.DMSEnable = True Then
                    ls_SQL = "SELECT COUNT(tmdID) FROM AttachmentTimesheetDetail WHERE tmdID = " & lo_Row.Item("tmdID")
                    wl_Countatt = clsDataStore.Access.GetSingleValue(ls_SQL)
                    If wl_Countatt > 0 Then
                        lo_NewAppionmtnent.Appearance.Image = My.Resources.Attachment1
                    End If
                End If
                If BasCommon.LinkEnable = True Then
                    ls_SQL = "SELECT COUNT(tmdID) FROM LinkTimesheetDetail WHERE tmdID = " & lo_Row.Item("tmdID")
                    wl_Countatt = clsDataStore.Access.GetSingleValue(ls_SQL)
                    If wl_Countatt > 0 Then
                        lo_NewAppionmtnent.Appearance.Image = My.Resources.Attachment1
                    End If
                End If

                ' Add returns the new appointment, so its bar colour is set in the same statement.
                udvDay.CalendarInfo.Appointments.Add(lo_NewAppionmtnent).BarColor = Color.DarkGray

            Next
            ' Compute sums hours only over rows not marked deleted whose task counts toward
            ' working hours. It returns DBNull when no row matches, which IIf turns into 0. IIf
            ' evaluates both branches, so the sum is computed twice.
            wd_TotNoOfhrs = IIf(IsDBNull(odt_DayTable.Compute("SUM(TmdNoOfHours)", _
                                                              "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE")), _
                                0, odt_DayTable.Compute("SUM(TmdNoOfHours)", _
                                                        "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE"))

            lblTotal.Text = "Total hrs   " & wd_TotNoOfhrs

            ' Leave type 7 allows half the base hours: with base 8 the limit is 4, so 5.5 hours
            ' gives 1.5 OT. A holiday, leave or requested-leave ID counts every hour as OT.
            ' Otherwise only hours above base count: base 8 and 9.25 hours give 1.25. Below a
            ' limit, wd_OThrs and the label are left unchanged.
            If wl_LvType = 7 Then
                wd_AllowOt = wd_BaseHrs
                wd_AllowOt = Round(wd_AllowOt / 2, 2)
                If wd_TotNoOfhrs > wd_AllowOt Then
                    wd_OThrs = Round(wd_TotNoOfhrs - wd_AllowOt, 2)
                    llOtHrs.Text = "OT hrs      " & wd_OThrs
                    llOtHrs.Visible = True
                End If

            ElseIf wl_HllID > 0 Or wl_LvID > 0 Or wl_ReqLeave > 0 Then
                wd_OThrs = Round(wd_TotNoOfhrs, 2)
                llOtHrs.Text = "OT hrs      " & wd_OThrs
                llOtHrs.Visible = True
            Else
                If wd_TotNoOfhrs > wd_BaseHrs Then
                    wd_OThrs = Round(wd_TotNoOfhrs - wd_BaseHrs, 2)
                    llOtHrs.Text = "OT hrs      " & wd_OThrs
                    llOtHrs.Visible = True
                Else
                End If
            End If

            ' The summary grids are filled last, after the early exits, so they appear only for
            ' days that have detail rows.
            wp_FillGridProSummary()
            wp_FillGridTaskSummary()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lo_Row = Nothing
            lcls_Builder = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Clears the shared form reference so the next request builds a fresh instance instead of
    ''' reusing a disposed form.
    ''' </summary>
    Private Sub frmPMTimesheetDetails_FormClosed(sender As Object, e As FormClosedEventArgs) _
    Handles Me.FormClosed
        Try
            ObjectForm.objfrmPMTimesheetDetail = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub


    ''' <summary>
    ''' Sets ObjectForm.gdt_SQLDate as the active day and stores its month, year and day count,
    ''' which the month-marker routines read. It then checks rights, builds the tree and reads the
    ''' FTP setting before the grids that depend on them are filled. No employee is loaded until a
    ''' tree node is chosen.
    ''' </summary>
    Private Sub frmPMTimesheetDetails_Load(sender As Object, e As EventArgs) _
    Handles MyBase.Load
        Try
            wb_Load = True
            Dim ld_SelectDate As DateTime = ObjectForm.gdt_SQLDate
            Dim lo_day As Day = umvmMonth.CalendarInfo.GetDay(ld_SelectDate, True)
            umvmMonth.CalendarInfo.ActiveDay = lo_day
            wi_Month = lo_day.Date.Month : wl_Year = lo_day.Date.Year : wl_Count = Date.DaysInMonth(wl_Year, wi_Month)

            umvmMonth.CalendarLook.ActiveDayAppearance.BackColor = Color.Wheat

            wp_CheckRightsOnLoad()
            wp_CreateTreeView()
            wp_IsFTPEnabled()
            lblDate.Text = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "dd")
            lblMonth.Text = MonthName((umvmMonth.CalendarInfo.ActiveDay.Date.Month), True) & " " & _
                            umvmMonth.CalendarInfo.ActiveDay.Date.Year
            UltraCalendarInfo1.LogicalDayOffset = defaultLogicalDayOffset
            ' Scrolls the day view so index 18 of its time slots is the first one shown.
            udvDay.FirstVisibleTimeSlot = udvDay.TimeSlots(18)
            wp_DayTable()
            wp_ProSummary()
            wp_SetControlEdition()
            wp_FillLink()
            wp_FillAttachment()
            wp_FillFTP()
            wp_FillOTReason()
            wp_FillGrdExp()
            wp_AddTableStyles()
            tvPMTimesheet.Nodes(0).Expand()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub


    Private Sub btnClose_Click(sender As Object, e As EventArgs) _
    Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Handles only nodes with a numeric tag. The parent's tag minus its first character becomes
    ''' wl_ProID, and the node's tag becomes wl_EmpID. The checkbox caption names the parent node,
    ''' or the grandparent when the parent is "Ex Employee". The cursor is reset after the Try
    ''' block, so it returns to an arrow even when an error is shown.
    ''' </summary>
    Private Sub tvPMTimesheet_AfterSelect(sender As Object, e As TreeViewEventArgs) _
    Handles tvPMTimesheet.AfterSelect
        Me.Cursor = Cursors.WaitCursor
        Dim ls_ActiveDate As String
        Dim ls_TreeView As String
        Dim lo_Empid As Object
        Try
            If IsNumeric(e.Node.Tag) Then
                umvmMonth.CalendarLook.DaysOfYearLook.Reset()
                If e.Node.Tag.ToString.Length >= 1 Then
                    lo_Empid = e.Node.Parent.Tag.ToString.Substring(1)
                    wl_ProID = lo_Empid
                    chkShowProject.Text = "Show selected project"
                    If e.Node.Parent.Text = "Ex Employee" Then
                        ls_TreeView = e.Node.Parent.Parent.Text

                    Else
                        ls_TreeView = e.Node.Parent.Text
                    End If
                    chkShowProject.Text = chkShowProject.Text & " : " & ls_TreeView

                End If

                ' wl_EmpID must be set before the month markers, base hours and ID lookups run,
                ' because wp_Retrieve's query and overtime rules read what they produce.
                lo_Empid = e.Node.Tag.ToString
                wp_MkBlacktoDate()
                wl_EmpID = lo_Empid
                wp_ActiveAppointment()
                wp_ActiveHoliday()
                wp_ActiveLeave()
                udvDay.CalendarInfo.Appointments.Clear()
                wp_GetBaseHours()
                wp_GetTmID()
                wp_GetReqLeaveID()
                wp_GetHolID()
                wp_GetLeaveType()
                wp_Retrieve()

                ls_ActiveDate = umvmMonth.CalendarInfo.ActiveDay.Date

                ' These refresh the status, OT reason, attachment count and expense state for the
                ' newly loaded day, after wp_Retrieve.
                wp_GetStatusID()
                wp_FillOTReason()
                wp_CountAtt()
                wp_GetStmID()
                wp_GetExpenseStatus()
                wp_ExpStsID()
                wp_GetOTReason()
                wp_AddTableStyles()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Takes month, year and day count from the month about to be shown, then clears and redraws
    ''' the appointment, holiday and leave markers for it, passing month and year explicitly.
    ''' </summary>
    Private Sub umvmMonth_BeforeMonthScroll(sender As Object, e As BeforeMonthScrollEventArgs) _
    Handles umvmMonth.BeforeMonthScroll
        Try
            wl_Year = e.NewFirstMonth.Year.YearNumber
            wi_Month = e.NewFirstMonth.MonthNumber
            wl_Count = e.NewFirstMonth.DaysInMonth

            wp_MkBlacktoDate()

            wp_ActiveTable(wi_Month, wl_Year)
            wp_ActiveHoliday(wi_Month, wl_Year)
            wp_ActiveLeave(wi_Month, wl_Year)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the day view for the newly clicked day using the employee already selected in the
    ''' tree. The date labels are updated from the active day before the data is queried.
    ''' </summary>
    Private Sub umvmMonth_Click(sender As Object, e As EventArgs) _
    Handles umvmMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ls_ActiveDate As String
        Try
            odt_DayTable.Clear()
            lblDate.Text = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "dd")
            lblMonth.Text = MonthName((umvmMonth.CalendarInfo.ActiveDay.Date.Month), True) & " " & _
                            umvmMonth.CalendarInfo.ActiveDay.Date.Year
            ls_ActiveDate = umvmMonth.CalendarInfo.ActiveDay.Date
            ' wp_GetTmID, wp_GetStatusID, wp_GetReqLeaveID, wp_GetHolID and wp_GetLeaveType run
            ' before wp_Retrieve, whose overtime reads the IDs they set.
            udvDay.CalendarInfo.Appointments.Clear()
            wp_GetTmID()
            wp_GetStatusID()
            wp_GetReqLeaveID()
            wp_GetHolID()
            wp_GetLeaveType()
            wp_Retrieve()
            ' After the retrieve, the same per-day status and expense routines as in the tree
            ' handler refresh the side panels for the new date.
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

End Class
