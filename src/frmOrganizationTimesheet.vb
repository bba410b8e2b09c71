' Shows one employee's timesheet for a chosen day: the user picks an employee in the tree and a
' date on the month calendar, and each entry appears as a locked appointment in the day view,
' along with notes, total hours and overtime. Selecting an employee, clicking a day and the
' prev/next buttons all run the same chain: lookup helpers first, then wp_Retrieve, then follow-up
' fills. wp_Retrieve takes no parameters and reads the employee, leave, holiday and base-hour
' fields instead, so the values the earlier calls leave there decide what is loaded and how
' overtime is worked out. Scrolling the month only repaints the day markings for the new month.
Option Explicit On
Partial Public Class frmOrganizationTimesheet
    Inherits System.Windows.Forms.Form
    Implements IMaster

    ''' <summary>
    ''' Declared WithEvents so that handlers such as btnPreMonth_Click can attach through a Handles
    ''' clause.
    ''' </summary>
    Friend WithEvents btnPreMonth As System.Windows.Forms.Button
    Friend WithEvents btnNxtMnth As System.Windows.Forms.Button
    Friend WithEvents ttOrgTimesheet As System.Windows.Forms.ToolTip
    Friend WithEvents cmsViewDetails As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiViewDetails As System.Windows.Forms.ToolStripMenuItem

#Region "varibles"
    ''' <summary>
    ''' Holds the active day's rows for the selected employee. Because of the LEFT JOIN, a timesheet
    ''' with no detail still gives one row whose detail columns are null. wp_Clear empties it and
    ''' wp_Retrieve refills it.
    ''' </summary>
    Private odt_DayTable As DataTable
    Private odt_ProSummary As DataTable
    Private odt_TaskSummary As DataTable
    ''' <summary>
    ''' Set from the selected tree node's Tag and joined straight into the SQL text. It is 0 until
    ''' an employee has been chosen.
    ''' </summary>
    Private wl_EmpID As Long
    ''' <summary>
    ''' Any of these three IDs above zero makes wp_Retrieve count every worked hour as overtime.
    ''' </summary>
    Private wl_ReqLeave As Long
    Private wl_HllID As Long
    ''' <summary>
    ''' A value of 7 makes wp_Retrieve halve the base hours before comparing them with the total.
    ''' </summary>
    Private wl_LvType As Long
    Private wl_LvID As Long
    Private wd_TotNoOfhrs As Double
    Private wd_OThrs As Double
    Private wd_BaseHrs As Double
    ''' <summary>
    ''' The month being viewed and its number of days. Load and BeforeMonthScroll set these.
    ''' </summary>
    Private wl_Year As Long
    Private wl_Count As Long
    Private wi_Month As Integer
    ''' <summary>
    ''' Assigned to UltraCalendarInfo1 on load so that each logical day starts exactly at midnight.
    ''' </summary>
    Private Shared ReadOnly defaultLogicalDayOffset As TimeSpan = TimeSpan.FromHours(0)
#End Region

#Region "Implement Interface"
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        'No Implementation
    End Function
    Private Sub wp_Add() Implements IMaster.wp_Add
        'No Implementation
    End Sub
    ''' <summary>
    ''' Returns the grids, notes, labels and appointments to their empty state. The label texts keep
    ''' the same spacing wp_Retrieve uses, so a day with no matching detail reads "Total hrs   0"
    ''' and "OT hrs      0".
    ''' </summary>
    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try
            'Clear datatables
            odt_DayTable.Clear()
            'Clear textboxes
            uteNotes.Text = ""
            lblTotal.Text = "Total hrs   " & "0"

            'Clear datatables
            odt_ProSummary.Clear()
            'Clear datatables
            odt_TaskSummary.Clear()

            llOtHrs.Text = "OT hrs      " & "0"
            'Clear myappointment
            udvDay.CalendarInfo.Appointments.Clear()
            tsmiViewDetails.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub wp_Delete() Implements IMaster.wp_Delete
        'No Implementation
    End Sub
    Private Sub wp_Edit() Implements IMaster.wp_Edit
        'No Implementation
    End Sub
    Private Sub wp_Fill() Implements IMaster.wp_Fill
        'No Implementation
    End Sub
    ''' <summary>
    ''' Reloads the active day for wl_EmpID: clears the form, queries the day, builds one
    ''' appointment per detail row, then computes total and overtime hours from the fields set by
    ''' the handler's earlier lookups.
    ''' </summary>
    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim ls_Sql As String = ""
        Dim dtlocal As New DataTable
        Dim ldrtimsheet As DataRow
        Dim myAppointment As Infragistics.Win.UltraWinSchedule.Appointment
        Dim ll_Count As Long
        Dim ocbJobNo As New ClsConditionBuilder
        Dim ls_Date As String = "'" & Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy/MM/dd") & "'"

        Try
            wp_Clear()
            ' Gets every timesheet row for the employee with its detail, project, work, task and
            ' subtask names. Null from/to times become '00:00' and are formatted as hh:mm text.
            ls_Sql = " SELECT TimesheetDetail.tmdID AS tmdID,Timesheet.tmID AS tmID, Timesheet.tmDate AS tmDate,TimesheetDetail.TmdNoOfHours AS TmdNoOfHours, Timesheet.tmOTHours AS tmOTHours, Timesheet.empID AS empID,Timesheet.tmNotes AS Notes,TimesheetDetail.tmdtNotes AS tmdtNotes," & _
                            ClsFieldParser.FormatTimeField(ClsFieldParser.FieldIsNull("TimeSheetDetail.TmdFromTime", "'00:00'"), ClsFieldParser.TimeFormat.hhmm, ":") & " AS FromTime, " & _
                            ClsFieldParser.FormatTimeField(ClsFieldParser.FieldIsNull("TimeSheetDetail.TmdToTime", "'00:00'"), ClsFieldParser.TimeFormat.hhmm, ":") & " AS ToTime, " & _
                            " TimeSheetDetail.PMID AS ProjectID,Project.PMName AS ProjectName, TimesheetDetail.WMID AS WorkID,Work.WMName AS WorkName, TimesheetDetail.TSID AS TaskID,Task.tsName AS TaskName,Task.tsIncludeInWrkHrs, TimesheetDetail.stsID AS SubTaskID, Subtask.stsName AS SubTaskName FROM" & _
                            " ((((TimeSheet " & _
                            " LEFT JOIN TimesheetDetail ON TimeSheet.tmID = TimesheetDetail.tmID)" & _
                            " LEFT JOIN Project ON TimesheetDetail.PMID = Project.PMID)" & _
                            " LEFT JOIN [Work] ON TimesheetDetail.WMID = Work.WMID)" & _
                            " LEFT JOIN Task ON TimesheetDetail.TSID = Task.TSID)" & _
                            " LEFT JOIN Subtask ON TimesheetDetail.stsID = Subtask.stsID WHERE TimeSheet.empID = " & wl_EmpID
            ocbJobNo.BaseQuery = ls_Sql
            ' Adds a date-typed equality filter on TmDate for the calendar's active day, so only
            ' that day's timesheet rows come back.
            ocbJobNo.Add(" TimeSheet.TmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, (umvmMonth.CalendarInfo.ActiveDay.Date), Nothing, True)
            ls_Sql = ocbJobNo.GetQuery()
            clsDataStore.Access.FillStatement(ls_Sql, odt_DayTable)
            ' These fills run before the early exits below, so the link, attachment, FTP and
            ' expense grids refresh even when the day has no detail rows.
            wp_FillLink()
            wp_FillAttachment()
            wp_FillFTP()
            wp_FillGrdExp()
            ' A timesheet with no detail gives a first row with null detail columns. In that case
            ' the notes, appointments, totals and summaries are skipped, and the labels keep
            ' wp_Clear's zero values. An empty table passes through: the loop does nothing and the
            ' sum falls back to 0.
            If odt_DayTable.Rows.Count > 0 Then
                If odt_DayTable.Rows(0).IsNull("FromTime") = True Then
                    Exit Sub
                End If
                If odt_DayTable.Rows(0).IsNull("TmdID") Then
                    Exit Sub
                End If
            End If

            'Fill Notes

            If odt_DayTable.Rows.Count > 0 Then
                If odt_DayTable.Rows(0).IsNull("Notes") Then
                    uteNotes.Text = ""
                Else
                    uteNotes.Text = odt_DayTable.Rows(0).Item("Notes")
                End If
            End If

            'Fill Appointment
            For Each ldrtimsheet In odt_DayTable.Rows
                ' Start and end are the active day's midnight plus the time of day from the hh:mm
                ' text. For example, "09:30" and "11:00" on that date give a 09:30–11:00 block.
                myAppointment = New Infragistics.Win.UltraWinSchedule.Appointment(umvmMonth.CalendarInfo.ActiveDay.Date.Add(CDate(ldrtimsheet("FromTime")).TimeOfDay), _
                                                                                  umvmMonth.CalendarInfo.ActiveDay.Date.Add(CDate(ldrtimsheet("ToTime")).TimeOfDay))
                ' The subject has three lines: task (with the project in brackets when there is
                ' one), subtask, then work name.
                If IsDBNull(ldrtimsheet("ProjectName")) = True Then
                    myAppointment.Subject = ldrtimsheet("TaskName") & Chr(13) & Chr(10) & ldrtimsheet("SubTaskName") & Chr(13) & Chr(10) & ldrtimsheet("WorkName")
                Else
                    myAppointment.Subject = ldrtimsheet("TaskName") & " (" & ldrtimsheet("ProjectName") & ")" & Chr(13) & Chr(10) & ldrtimsheet("SubTaskName") & Chr(13) & Chr(10) & ldrtimsheet("WorkName")
                End If
                myAppointment.DataKey = ldrtimsheet("tshStaticID")
                ' Locked so the user can't move or resize entries in the day view.
                myAppointment.Locked = True

                ' Each enabled feature runs one count query per row, so there can be up to three
                ' queries per row. A match in any of them sets the same attachment image.
                If FTPEnable = True Then
                    ls_Sql = "SELECT COUNT(tmdID) FROM FtpTimesheetDetail WHERE tmdID = " & ldrtimsheet("tmdID")
                    ll_Count = clsDataStore.Access.GetSingleValue(ls_Sql)
                    If ll_Count > 0 Then
                        myAppointment.Appearance.Image = My.Resources.Attachment1
                    End If
                End If


                If DMSEnable = True Then
                    ls_Sql = "SELECT COUNT(tmdID) FROM AttachmentTimesheetDetail WHERE tmdID = " & ldrtimsheet("tmdID")
                    ll_Count = clsDataStore.Access.GetSingleValue(ls_Sql)
                    If ll_Count > 0 Then
                        myAppointment.Appearance.Image = My.Resources.Attachment1
                    End If
                End If

                If LinkEnable = True Then
                    ls_Sql = "SELECT COUNT(tmdID) FROM LinkTimesheetDetail WHERE tmdID = " & ldrtimsheet("tmdID")
                    ll_Count = clsDataStore.Access.GetSingleValue(ls_Sql)
                    If ll_Count > 0 Then
                        myAppointment.Appearance.Image = My.Resources.Attachment1
                    End If
                End If
                udvDay.CalendarInfo.Appointments.Add(myAppointment).BarColor = Color.DarkGray
            Next

            ' Sums hours only for non-deleted rows whose task counts toward work hours. Compute
            ' returns DBNull when no row matches, which becomes 0. IIf evaluates both branches, so
            ' the sum is computed twice.
            wd_TotNoOfhrs = IIf(IsDBNull(odt_DayTable.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE")), 0, odt_DayTable.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE"))
            lblTotal.Text = "Total hrs   " & wd_TotNoOfhrs
            ' Leave type 7: the threshold is half the base hours. For example, base 8 gives a
            ' threshold of 4, so a total of 6.5 shows 2.5 OT.
            If wl_LvType = 7 Then
                Dim wd_CmpnsnHolHrs As Double = wd_BaseHrs
                wd_CmpnsnHolHrs = Math.Round((wd_CmpnsnHolHrs / 2), 2)

                If wd_TotNoOfhrs > wd_CmpnsnHolHrs Then
                    wd_OThrs = Math.Round(wd_TotNoOfhrs - wd_CmpnsnHolHrs, 2)
                    llOtHrs.Text = "OT hrs      " & wd_OThrs
                    llOtHrs.Visible = True
                End If
            ElseIf wl_HllID > 0 Or wl_LvID > 0 Or wl_ReqLeave > 0 Then
                wd_OThrs = Math.Round(wd_TotNoOfhrs, 2)
                llOtHrs.Text = "OT hrs      " & wd_OThrs
                llOtHrs.Visible = True
            Else
                ' On a normal day only the hours above base count. For example, 9.25 worked
                ' against a base of 8 gives 1.25 OT. At or below base the label keeps wp_Clear's
                ' "0".
                If wd_TotNoOfhrs > wd_BaseHrs Then
                    wd_OThrs = Math.Round(wd_TotNoOfhrs - wd_BaseHrs, 2)
                    llOtHrs.Text = "OT hrs      " & wd_OThrs
                    llOtHrs.Visible = True
                End If
            End If

            ' The summary grids are filled last, after the day table has been loaded.
            Me.wp_FillGridProSummary()
            Me.wp_FillGridTaskSummary()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ldrtimsheet = Nothing
            ocbJobNo = Nothing
        End Try
    End Sub
#End Region

    Private Sub frmOrganizationTimesheet_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Drops the shared reference in ObjectForm so it no longer points at this closed form.
            ObjectForm.objfrmOrgTimesheet = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens on the date held in ObjectForm.gdt_SQLDate and sets the month fields from it. It then
    ''' builds the tree, data tables and grids. The cursor is reset outside the Try, so it returns
    ''' to the arrow even after an error message.
    ''' </summary>
    Private Sub frmOrganizationTimesheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ldt_SQLDATE As Date = ObjectForm.gdt_SQLDate
            ' Passing True lets the calendar create the Day object if it does not exist yet.
            Dim day As Infragistics.Win.UltraWinSchedule.Day = umvmMonth.CalendarInfo.GetDay(ldt_SQLDATE, True)
            umvmMonth.CalendarInfo.ActiveDay = day
            wi_Month = day.Date.Month : wl_Year = day.Date.Year : wl_Count = Date.DaysInMonth(wl_Year, wi_Month)

            Me.umvmMonth.CalendarLook.ActiveDayAppearance.BackColor = Color.Wheat

            wp_CheckRightsOnLoad()
            wp_CreateTreeView()
            wp_IsFTPEnabled()
            Me.UltraCalendarInfo1.LogicalDayOffset = defaultLogicalDayOffset
            Me.udvDay.FirstVisibleTimeSlot = Me.udvDay.TimeSlots(18)

            Me.lblDate.Text = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "dd")
            Me.lblMonth.Text = MonthName(umvmMonth.CalendarInfo.ActiveDay.Date.Month, True) & " " & umvmMonth.CalendarInfo.ActiveDay.Date.Year

            ' The day and summary tables are set up here, before any fill or retrieve uses them.
            wp_DayTable()
            wp_ProSummary()
            Me.wp_SetControlEdition()
            wp_FillLink()
            wp_FillAttachment()
            wp_FillFTP()
            wp_FillOTReason()
            wp_FillGrdExp()
            wp_AddTableStyles()
            Me.tvOrgTimesheet.Nodes.Item(0).Expand()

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
    ''' Loads a newly selected employee. Nodes whose Tag is not numeric are ignored; Exit Try skips
    ''' straight to the cursor reset.
    ''' </summary>
    Private Sub tvOrgTimesheet_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvOrgTimesheet.AfterSelect
        Dim ls_ActiveDate As String

        Me.Cursor = Cursors.WaitCursor
        Try
            If Not IsNumeric(e.Node.Tag) Then Exit Try

            ' Clears the previous employee's day markings before marking appointments, holidays
            ' and leave for the new one.
            Me.umvmMonth.CalendarLook.DaysOfYearLook.Reset()
            wp_MkBlacktoDate()

            wl_EmpID = e.Node.Tag
            'Mark Days by showing active project on each date
            Me.wp_ActiveAppointment()
            'Mark Days by showing holiday on each date
            Me.wp_ActiveHoliday()
            'Mark Days by showing leave on each date
            Me.wp_ActiveLeave()

            'Clear appointment
            udvDay.CalendarInfo.Appointments.Clear()
            ' Base hours and the timesheet, status, leave and holiday lookups must run before
            ' wp_Retrieve, because it reads their results from fields.
            Me.wp_GetBaseHours()
            Me.wp_GetTmID()
            Me.wp_GetStatusID()
            Me.wp_GetReqLeaveID()
            Me.wp_GetHolID()
            Me.wp_GetLeaveType()
            Me.wp_Retrieve()

            ls_ActiveDate = umvmMonth.CalendarInfo.ActiveDay.Date

            Me.wp_FillOTReason()
            Me.wp_CountAtt()
            Me.wp_GetStmID()
            Me.wp_GetExpenseStatus()
            Me.wp_ExpStsID()
            Me.wp_GetOTReason()

            Me.wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Reads the incoming month from the event arguments, not from the calendar, and stores it
    ''' before the marking calls. Those calls take month and year explicitly because the display has
    ''' not moved yet.
    ''' </summary>
    Private Sub umvmMonth_BeforeMonthScroll(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.BeforeMonthScrollEventArgs) Handles umvmMonth.BeforeMonthScroll
        Try
            'Set function arguments
            wl_Year = e.NewFirstMonth.Year.YearNumber
            wi_Month = e.NewFirstMonth.MonthNumber
            wl_Count = e.NewFirstMonth.DaysInMonth

            'Clear BackColor of frm
            Me.wp_MkBlacktoDate()
            'Mark Days by showing active project on each date
            Me.wp_ActiveTable(wi_Month, wl_Year)
            'Mark Days by showing holiday on each date
            Me.wp_ActiveHoliday(wi_Month, wl_Year)
            'Mark Days by showing leave on each date
            Me.wp_ActiveLeave(wi_Month, wl_Year)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the clicked day using the same chain as employee selection. It skips the base-hour
    ''' lookup and the repainting of markings, so wd_BaseHrs and wl_EmpID stay as set by the last
    ''' tree selection.
    ''' </summary>
    Private Sub umvmMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umvmMonth.Click
        Dim ls_ActiveDate As String

        Me.Cursor = Cursors.WaitCursor
        Try

            'Assign selected date to label
            Me.odt_DayTable.Clear()

            Me.lblDate.Text = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "dd")
            Me.lblMonth.Text = MonthName(umvmMonth.CalendarInfo.ActiveDay.Date.Month, True) & " " & umvmMonth.CalendarInfo.ActiveDay.Date.Year


            ls_ActiveDate = umvmMonth.CalendarInfo.ActiveDay.Date

            udvDay.CalendarInfo.Appointments.Clear()
            Me.wp_GetTmID()
            Me.wp_GetStatusID()
            Me.wp_GetReqLeaveID()
            Me.wp_GetHolID()
            Me.wp_GetLeaveType()
            Me.wp_Retrieve()
            Me.wp_FillOTReason()
            Me.wp_CountAtt()
            Me.wp_GetStmID()
            Me.wp_GetExpenseStatus()
            Me.wp_ExpStsID()
            Me.wp_GetOTReason()
            Me.wp_AddTableStyles()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Moves the calendar with the PreviousMonth action, updates the date labels, then reloads
    ''' whichever day is active after the move.
    ''' </summary>
    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        Dim ld_Temp As Date

        Me.Cursor = Cursors.WaitCursor
        Try

            Me.umvmMonth.PerformAction(Infragistics.Win.UltraWinSchedule.MonthViewMulti.MonthViewMultiAction.PreviousMonth)
            Me.lblDate.Text = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "dd")
            Me.lblMonth.Text = MonthName(umvmMonth.CalendarInfo.ActiveDay.Date.Month, True) & " " & umvmMonth.CalendarInfo.ActiveDay.Date.Year


            ld_Temp = umvmMonth.CalendarInfo.ActiveDay.Date
            Me.odt_DayTable.Clear()

            ld_Temp = umvmMonth.CalendarInfo.ActiveDay.Date

            udvDay.CalendarInfo.Appointments.Clear()
            Me.wp_GetTmID()
            Me.wp_GetStatusID()
            Me.wp_GetReqLeaveID()
            Me.wp_GetHolID()
            Me.wp_GetLeaveType()
            Me.wp_Retrieve()
            Me.wp_FillOTReason()
            Me.wp_CountAtt()
            Me.wp_GetStmID()
            Me.wp_GetExpenseStatus()
            Me.wp_ExpStsID()
            Me.wp_GetOTReason()
            Me.wp_AddTableStyles()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same as btnPrev_Click, but with the NextMonth action.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Dim ld_Temp As Date

        Me.Cursor = Cursors.WaitCursor
        Try

            Me.umvmMonth.PerformAction(Infragistics.Win.UltraWinSchedule.MonthViewMulti.MonthViewMultiAction.NextMonth)
            Me.lblDate.Text = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "dd")
            Me.lblMonth.Text = MonthName(umvmMonth.CalendarInfo.ActiveDay.Date.Month, True) & " " & umvmMonth.CalendarInfo.ActiveDay.Date.Year


            ld_Temp = umvmMonth.CalendarInfo.ActiveDay.Date
            Me.odt_DayTable.Clear()

            ld_Temp = umvmMonth.CalendarInfo.ActiveDay.Date

            udvDay.CalendarInfo.Appointments.Clear()
            Me.wp_GetTmID()
            Me.wp_GetStatusID()
            Me.wp_GetReqLeaveID()
            Me.wp_GetHolID()
            Me.wp_GetLeaveType()
            Me.wp_Retrieve()
            Me.wp_FillOTReason()
            Me.wp_CountAtt()
            Me.wp_GetStmID()
            Me.wp_GetExpenseStatus()
            Me.wp_ExpStsID()
            Me.wp_GetOTReason()
            Me.wp_AddTableStyles()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Only moves the calendar back a year. This handler does not reload any day data or labels.
    ''' </summary>
    Private Sub btnPreMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            umvmMonth.PerformAction(Infragistics.Win.UltraWinSchedule.MonthViewMulti.MonthViewMultiAction.PreviousYear)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
