' Loads and shows one employee's timesheet for the day that is active in the month calendar. Each
' timesheet detail row appears as a locked appointment in the day view, and the code works out
' total and overtime hours for that day. Selecting an employee in the tree, clicking the month
' view or pressing the previous-day button all clear the day and then run the same chain:
' wp_GetTmID, the status, leave and holiday lookups, wp_Retrieve, then the attachment, expense and
' OT-reason lookups. wp_Retrieve reads form fields that those earlier calls run before it, such as
' wl_EmpID, wl_ProID, wd_BaseHrs, wl_LvType, wl_HllID, wl_LvID and wl_ReqLeave. It also writes
' odt_DayTable, wd_TotNoOfhrs and wd_OThrs, which the summary grids then read.
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Partial Public Class frmAdhocTimesheet
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Variable declaration"
    ''' <summary>
    ''' Assigned to UltraCalendarInfo1.LogicalDayOffset during Load, so a logical day starts with no
    ''' offset at midnight rather than being shifted by some hours.
    ''' </summary>
    Private Shared ReadOnly defaultLogicalDayOffset As TimeSpan = TimeSpan.FromHours(0)
#End Region

#Region "ITransaction Methods"
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function
    Private Sub wp_Add() Implements ITransaction.wp_Add

    End Sub
    ''' <summary>
    ''' Puts the day view back to an empty state: rows, notes, summary tables and appointments are
    ''' cleared and both labels return to zero. wp_Retrieve calls this first, so rows from the
    ''' previous day or employee never mix with the new ones.
    ''' </summary>
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            Me.odt_DayTable.Clear()
            Me.uteNotes.Text = ""
            ' The label text uses the same prefix that wp_Retrieve writes later, so the label
            ' layout stays the same whether or not a day has data.
            lblTotal.Text = "Total hrs   0"
            Me.odt_ProSummary.Clear()
            Me.odt_TaskSummary.Clear()
            Me.llOtHrs.Text = "OT hrs      0"
            Me.udvDay.CalendarInfo.Appointments.Clear()
            ' Turned off here; no shown path turns it back on.
            tsmiViewDetails.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
    End Sub
    ''' <summary>
    ''' Reads the timesheet and its detail rows for wl_EmpID on the active day into odt_DayTable,
    ''' draws them in udvDay and computes total and overtime hours. It then refreshes the project
    ''' and task summaries. Any exception is shown in a message box and is not raised again.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim lsr_Row As DataRow
        Dim ld_LvPrd As Double
        Dim ll_Count As Long
        Dim ls_Query As String = ""
        Dim ldt_Day As New DataTable
        Dim lcls_ConditionBuilder As New clsConditionBuilder
        Dim ls_SqlFormat As String = "'" & Format$(Me.umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy/MM/dd") & "'" ' date in yyyy/MM/dd format

        'to execute query
        Try
            Me.wp_Clear()
            ' The first query is used when the project checkbox is hidden or unchecked. The second
            ' runs only when it is both visible and checked, and adds Project.PMID = wl_ProID.
            ' Because that test is on a LEFT JOINed table in the WHERE clause, rows without a
            ' project drop out. The first query also replaces null times with '00:00', while the
            ' second leaves null times null, so those rows are skipped in the loop below.
            If ((Me.chkShowProject.Visible = False) Or (Me.chkShowProject.Checked = False)) Then
                ls_Query = " SELECT TimesheetDetail.tmdID AS tmdID,Timesheet.tmID AS tmID, Timesheet.tmDate AS tmDate," & "TimesheetDetail.TmdNoOfHours AS TmdNoOfHours, Timesheet.tmOTHours AS tmOTHours, Timesheet.empID AS empID," & _
                              "Timesheet.tmNotes AS Notes,TimesheetDetail.tmdtNotes AS tmdtNotes," & _
                        ClsFieldParser.FormatTimeField(ClsFieldParser.FieldIsNull("TimeSheetDetail.TmdFromTime", "'00:00'"), ClsFieldParser.TimeFormat.hhmm, ":") & " AS FromTime, " & ClsFieldParser.FormatTimeField(ClsFieldParser.FieldIsNull("TimeSheetDetail.TmdToTime", "'00:00'"), ClsFieldParser.TimeFormat.hhmm, ":") & " AS ToTime, " & _
                        " TimeSheetDetail.PMID AS ProjectID,Project.PMName AS ProjectName, TimesheetDetail.WMID AS WorkID,Work.WMName AS WorkName, TimesheetDetail.TSID AS TaskID,Task.tsName AS TaskName,Task.tsIncludeInWrkHrs, " & _
                        "TimesheetDetail.stsID AS SubTaskID, Subtask.stsName AS SubTaskName" & _
                        " FROM ((((TimeSheet  LEFT JOIN TimesheetDetail ON TimeSheet.tmID = TimesheetDetail.tmID)" & _
                        " LEFT JOIN Project ON TimesheetDetail.PMID = Project.PMID) LEFT JOIN [Work] ON TimesheetDetail.WMID = Work.WMID)" & _
                        " LEFT JOIN Task ON TimesheetDetail.TSID = Task.TSID) LEFT JOIN Subtask ON TimesheetDetail.stsID = Subtask.stsID WHERE TimeSheet.empID = " & Me.wl_EmpID
            ElseIf Me.chkShowProject.Checked = True Then
                ls_Query = " SELECT TimesheetDetail.tmdID AS tmdID,Timesheet.tmID AS tmID, Timesheet.tmDate AS tmDate," & "TimesheetDetail.TmdNoOfHours AS TmdNoOfHours, Timesheet.tmOTHours AS tmOTHours, Timesheet.empID AS empID," & _
                              "Timesheet.tmNotes AS Notes,TimesheetDetail.tmdtNotes AS tmdtNotes," & _
                        ClsFieldParser.FormatTimeField("TimeSheetDetail.TmdFromTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS FromTime, " & ClsFieldParser.FormatTimeField("TimeSheetDetail.TmdToTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS ToTime, " & _
                        " TimeSheetDetail.PMID AS ProjectID,Project.PMName AS ProjectName, TimesheetDetail.WMID AS WorkID,Work.WMName AS WorkName, TimesheetDetail.TSID AS TaskID,Task.tsName AS TaskName,Task.tsIncludeInWrkHrs, " & _
                        "TimesheetDetail.stsID AS SubTaskID, Subtask.stsName AS SubTaskName" & _
                        " FROM ((((TimeSheet  LEFT JOIN TimesheetDetail ON TimeSheet.tmID = TimesheetDetail.tmID)" & _
                        " LEFT JOIN Project ON TimesheetDetail.PMID = Project.PMID) LEFT JOIN [Work] ON TimesheetDetail.WMID = Work.WMID)" & _
                        " LEFT JOIN Task ON TimesheetDetail.TSID = Task.TSID) LEFT JOIN Subtask ON TimesheetDetail.stsID = Subtask.stsID WHERE TimeSheet.empID = " & Me.wl_EmpID & _
                        " AND Project.PMID = " & Me.wl_ProID

            End If
            ' The condition builder adds an equality test on TimeSheet.TmDate against the active
            ' day's date to the base query, so only that one day is returned.
            lcls_ConditionBuilder.BaseQuery = ls_Query
            lcls_ConditionBuilder.Add(" TimeSheet.TmDate", clsConditionBuilder.ComparisionOperator.Equals, clsConditionBuilder.DataType.DateType, Me.umvmMonth.CalendarInfo.ActiveDay.Date, Nothing, True)
            ls_Query = lcls_ConditionBuilder.GetQuery
            Call clsDataStore.Access.FillStatement(ls_Query, Me.odt_DayTable)

            ' These panels are refreshed before the early exits below, so they update even when
            ' the day has a timesheet header but no detail rows.
            Call Me.wp_FillLink() ' show the links of the selected working day (if any)
            Call Me.wp_FillAttachment()     ' show attached files
            Call Me.wp_FillFTP()            ' show ftp files
            Call Me.wp_FillGrdExp()         ' show expenses

            ' With the LEFT JOIN, a header that has no detail gives a single row with a null
            ' detail ID or time. The method then stops, leaving totals, notes and calendar as
            ' wp_Clear set them, so the header notes are not shown in that case.
            If Me.odt_DayTable.Rows.Count > 0 Then
                If Me.odt_DayTable.Rows(0).IsNull("FromTime") Then Exit Sub
                If Me.odt_DayTable.Rows(0).IsNull("TmdID") Then Exit Sub
            End If
            If Me.odt_DayTable.Rows.Count > 0 Then
                ' Header notes repeat on every joined row, so the first row is enough.
                If Me.odt_DayTable.Rows(0).IsNull("Notes") Then
                    Me.uteNotes.Text = ""
                Else
                    Me.uteNotes.Text = CType(Me.odt_DayTable.Rows(0)("Notes"), String)
                End If
            End If

            ' show the information of the day in the calendar
            For Each lsr_Row In Me.odt_DayTable.Rows
                ' Rows without both times cannot be placed on the day view and are skipped; they
                ' still count toward the totals below.
                If lsr_Row.IsNull("FromTime") OrElse lsr_Row.IsNull("ToTime") Then Continue For
                ' Only the time-of-day part of the parsed value is added to the active date. For
                ' example, a FromTime of "09:30" gives an appointment that starts at 09:30 on the
                ' active day.
                Dim lap_ant1 As Infragistics.Win.UltraWinSchedule.Appointment = New Infragistics.Win.UltraWinSchedule.Appointment(Me.umvmMonth.CalendarInfo.ActiveDay.Date.Add(CDate(lsr_Row("FromTime")).TimeOfDay), _
                                                                                                                                   Me.umvmMonth.CalendarInfo.ActiveDay.Date.Add(CDate(lsr_Row("ToTime")).TimeOfDay))
                ' The project name is shown in parentheses after the task only when the row has
                ' one. Subtask and work names go on separate lines.
                If IsDBNull(lsr_Row("ProjectName")) Then
                    lap_ant1.Subject = lsr_Row("TaskName") & vbCrLf & lsr_Row("SubTaskName") & vbCrLf & lsr_Row("WorkName")
                Else
                    lap_ant1.Subject = lsr_Row("TaskName") & " (" & lsr_Row("ProjectName") & ")" & vbCrLf & lsr_Row("SubTaskName") & vbCrLf & lsr_Row("WorkName")
                End If
                lap_ant1.DataKey = lsr_Row.Item("tshStaticID")
                ' Locked appointments cannot be moved or resized in the day view, so the displayed
                ' times always match the stored ones.
                lap_ant1.Locked = True

                ' Each enabled feature runs its own COUNT query for this detail row. Any count
                ' above zero sets the same attachment image, so the icon means at least one FTP
                ' file, document or link exists, and later checks simply reassign it.
                If BasCommon.FTPEnable = True Then  ' mark timesheet rows that have ftp files
                    ls_Query = "SELECT COUNT(tmdID) FROM FtpTimesheetDetail WHERE tmdID = " & lsr_Row("tmdID")
                    ll_Count = clsDataStore.Access.GetSingleValue(ls_Query)
                    If (ll_Count > 0) Then
                        lap_ant1.Appearance.Image = My.Resources.Attachment1
                    End If
                End If
                If BasCommon.DMSEnable = True Then
                    ls_Query = "SELECT COUNT(tmdID) FROM AttachmentTimesheetDetail WHERE tmdID = " & lsr_Row("tmdID")
                    ll_Count = clsDataStore.Access.GetSingleValue(ls_Query)
                    If (ll_Count > 0) Then
                        lap_ant1.Appearance.Image = My.Resources.Attachment1
                    End If
                End If
                If BasCommon.LinkEnable = True Then
                    ls_Query = "SELECT COUNT(tmdID) FROM LinkTimesheetDetail WHERE tmdID = " & lsr_Row("tmdID")
                    ll_Count = clsDataStore.Access.GetSingleValue(ls_Query)
                    If (ll_Count > 0) Then
                        lap_ant1.Appearance.Image = My.Resources.Attachment1
                    End If
                End If
                ' Add returns the new appointment, and its bar color is set on that returned
                ' object.
                Me.udvDay.CalendarInfo.Appointments.Add(lap_ant1).BarColor = Color.DarkGray
            Next


            ' Sums hours only for rows that are not deleted and whose task counts toward working
            ' hours. Compute returns DBNull when no row matches, which becomes 0. IIf evaluates
            ' both arguments, so the sum is computed twice.
            Me.wd_TotNoOfhrs = IIf(IsDBNull(Me.odt_DayTable.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE")), 0, Me.odt_DayTable.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE"))
            lblTotal.Text = "Total hrs   " & Me.wd_TotNoOfhrs
            ' Only the first matching case sets overtime. For leave type 7, the limit is half the
            ' base hours: base 8 gives a limit of 4, so 6.5 hours worked gives 2.5 OT. On a
            ' holiday, leave or requested leave, all hours count as OT: 3 hours gives 3 OT.
            ' Otherwise the excess over base counts: base 8 and 9.25 worked gives 1.25. When no
            ' case applies, the label keeps the text wp_Clear gave it.
            If wl_LvType = 7 Then
                ld_LvPrd = wd_BaseHrs
                ld_LvPrd = Math.Round((ld_LvPrd / 2), 2)
                If Me.wd_TotNoOfhrs > ld_LvPrd Then
                    wd_OThrs = Math.Round((wd_TotNoOfhrs - ld_LvPrd), 2)
                    Me.llOtHrs.Text = "OT hrs      " & wd_OThrs
                    Me.llOtHrs.Visible = True
                End If
            ElseIf Me.wl_HllID > 0 Or Me.wl_LvID > 0 Or Me.wl_ReqLeave > 0 Then
                wd_OThrs = Math.Round((wd_TotNoOfhrs), 2)
                Me.llOtHrs.Text = "OT hrs      " & wd_OThrs
                Me.llOtHrs.Visible = True
            ElseIf Me.wd_TotNoOfhrs > Me.wd_BaseHrs Then
                wd_OThrs = Math.Round((wd_TotNoOfhrs - wd_BaseHrs), 2)
                Me.llOtHrs.Text = "OT hrs      " & wd_OThrs
                Me.llOtHrs.Visible = True
            End If

            ' The summaries are filled last, from the odt_DayTable that was just loaded.
            Me.wp_FillGridProSummary()
            Me.wp_FillGridTaskSummary()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lsr_Row = Nothing
            lcls_ConditionBuilder = Nothing
        End Try
    End Sub
#End Region

#Region "Form load and Closing "
    ''' <summary>
    ''' Clears objfrmAdhocTimeSheet when the form closes, so it no longer refers to this instance.
    ''' </summary>
    Private Sub frmAdhocTimesheet_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try

            objfrmAdhocTimeSheet = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Makes the server date (gdt_SQLDate) the active day, records its month, year and day count,
    ''' and checks rights. It then builds the tree, sets up the calendar and loads the empty day
    ''' table and side panels. No employee is loaded until a tree node is selected.
    ''' </summary>
    Private Sub frmAdhocTimesheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ld_SQLDate As Date
        Dim lday_newActiveDay As Day
        Try
            Me.wb_Load = True

            'select current day
            ld_SQLDate = gdt_SQLDate
            ' Passing True asks the calendar to create the Day object if it does not yet exist, so
            ' the active day can be set.
            lday_newActiveDay = Me.umvmMonth.CalendarInfo.GetDay(ld_SQLDate, True)
            ' change the Active day
            Me.umvmMonth.CalendarInfo.ActiveDay = lday_newActiveDay
            ' For example, a February in a leap year gives wl_Count = 29.
            wi_Month = lday_newActiveDay.Date.Month : wl_Year = lday_newActiveDay.Date.Year : wl_Count = Date.DaysInMonth(wl_Year, wi_Month)
            Me.umvmMonth.CalendarLook.ActiveDayAppearance.BackColor = Color.Wheat

            Call wp_CheckRightsOnLoad() ' check rights on load
            Call wp_CreateTreeView() ' create all parent nodes
            Call wp_IsFTPEnabled() ' check whether ftp is enabled

            Me.UltraCalendarInfo1.LogicalDayOffset = frmAdhocTimesheet.defaultLogicalDayOffset

            ' set the first visible time slot
            Me.udvDay.FirstVisibleTimeSlot = Me.udvDay.TimeSlots(18)
            ' display active day 
            Me.lblDate.Text = Format(Me.umvmMonth.CalendarInfo.ActiveDay.Date, "dd")
            Me.lblMonth.Text = MonthName(Me.umvmMonth.CalendarInfo.ActiveDay.Date.Month, True) & " " & Me.umvmMonth.CalendarInfo.ActiveDay.Date.Year

            'Initialize Data
            Call Me.wp_DayTable()
            Call Me.wp_ProSummary()
            Call Me.wp_SetControlEdition()
            Call Me.wp_FillLink() ' show the links of the selected working day (if any)
            Call Me.wp_FillAttachment()
            Call wp_FillFTP()
            Call Me.wp_FillOTReason() 'Added for OT Reason
            Call Me.wp_FillGrdExp() ' Added All Expense From the Timesheet
            Call Me.wp_AddTableStyles()
            ' Opens the first top-level node built by wp_CreateTreeView.
            Me.tvAdhocTimesheet.Nodes(0).Expand()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Closing the form raises the Closing handler above.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "btnClose_Click()")
        End Try
    End Sub
#End Region

#Region "tvAdhocTimesheet_AfterSelect"
    ''' <summary>
    ''' Reacts only to nodes whose Tag is numeric, treated here as employee nodes. It takes the
    ''' employee ID and any project from the parent node, recolors the month and loads the active
    ''' day for that employee. The wait cursor is reset after the Try block, because errors are
    ''' shown and not raised again.
    ''' </summary>
    Private Sub tvAdhocTimesheet_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvAdhocTimesheet.AfterSelect
        Me.Cursor = Cursors.WaitCursor

        Dim ls_Date As String ' declare the date variable for employee and project
        Dim ls_SelectNode As String ' text of the selected project node
        Dim l_result As Object
        Try
            If IsNumeric(e.Node.Tag) = True Then
                Me.umvmMonth.CalendarLook.DaysOfYearLook.Reset()
                If e.Node.Tag.ToString.Length >= 1 Then

                    ' The parent's Tag without its first character is taken as a project ID when
                    ' numeric. Only then is the "show selected project" option offered.
                    l_result = e.Node.Parent.Tag.ToString.Substring(1)
                    If IsNumeric(l_result) = True Then
                        Me.wl_ProID = CLng(l_result) ' set project under which this employee is
                        Me.chkShowProject.Visible = True
                    Else
                        Me.chkShowProject.Visible = False
                    End If
                End If


                Me.chkShowProject.Text = "Show selected project"
                ' Employees under an "Ex Employee" group have the project node one level higher,
                ' so the label uses the grandparent's text instead.
                If e.Node.Parent.Text = "Ex Employee" Then
                    ls_SelectNode = e.Node.Parent.Parent.Text
                Else
                    ls_SelectNode = e.Node.Parent.Text
                End If

                Me.chkShowProject.Text = Me.chkShowProject.Text & " : " & ls_SelectNode

                ' reset the day colors
                Me.wp_MkBlacktoDate()

                ' Must be set before the lookups and wp_Retrieve below, since they work for
                ' wl_EmpID.
                l_result = e.Node.Tag.ToString
                Me.wl_EmpID = CLng(l_result)
                Me.wp_ActiveAppointment() ' highlite appointments 
                Me.wp_ActiveHoliday() ' set holidays
                Me.wp_ActiveLeave()

                Me.udvDay.CalendarInfo.Appointments.Clear() ' clear the day table and uteNotes
                ' Base hours are loaded before wp_Retrieve, which uses wd_BaseHrs to work out
                ' overtime.
                Me.wp_GetBaseHours() ' get the employee timesheet working hours

                ' wp_GetTmID runs before the status, leave and holiday lookups, the retrieve and
                ' the attachment lookups that follow.
                Me.wp_GetTmID()
                ls_Date = CType(Me.umvmMonth.CalendarInfo.ActiveDay.Date, String)

                'code added for getstatusid and getting leave type
                Me.wp_GetStatusID()
                Me.wp_GetReqLeaveID() 'for Requester Leave ID
                Me.wp_GetHolID()
                Me.wp_FillOTReason() 'Added for OT Reason
                Me.wp_GetLeaveType()
                Me.wp_Retrieve() ' gets the appointment for the employeeID without project id
                Me.wp_CountAtt()
                Me.wp_GetStmID()    ' set values for attachment and ftp enable
                Me.wp_GetExpenseStatus()
                Me.wp_ExpStsID()
                Me.wp_GetOTReason() ' Added for OT Reason
                Me.wp_AddTableStyles()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Ultra Calendar Events"

    ''' <summary>
    ''' e.NewFirstMonth gives the month being scrolled to, because the calendar has not changed yet.
    ''' Its year, month and day count are stored before the day colors are cleared and set again for
    ''' appointments, holidays and leave.
    ''' </summary>
    Private Sub umvmMonth_BeforeMonthScroll(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.BeforeMonthScrollEventArgs) Handles umvmMonth.BeforeMonthScroll
        Try
            ' get year , month, and day count values 
            Me.wl_Year = CType(e.NewFirstMonth.Year.YearNumber, Long)
            Me.wi_Month = CType(e.NewFirstMonth.MonthNumber, Integer)
            Me.wl_Count = CType(e.NewFirstMonth.DaysInMonth, Long)

            '.. to set the backcolor for the appointments by category
            Me.wp_MkBlacktoDate()
            Me.wp_ActiveTable(wi_Month, wl_Year)
            Me.wp_ActiveHoliday(Me.wi_Month, Me.wl_Year)
            Me.wp_ActiveLeave(Me.wi_Month, Me.wl_Year)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the newly clicked active day for the employee and project already selected. It runs
    ''' the same chain as a tree selection, but calls wp_FillOTReason after wp_Retrieve rather than
    ''' before it.
    ''' </summary>
    Private Sub umvmMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umvmMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ls_Date As String ' declare the date variable for employee and project
        Try
            ' The table is cleared before the labels change, so old rows are not shown against the
            ' new date.
            Me.odt_DayTable.Clear()
            Me.lblDate.Text = Format(Me.umvmMonth.CalendarInfo.ActiveDay.Date, "dd")
            Me.lblMonth.Text = MonthName(Me.umvmMonth.CalendarInfo.ActiveDay.Date.Month, True) & " " & Me.umvmMonth.CalendarInfo.ActiveDay.Date.Year
            ls_Date = CType(Me.umvmMonth.CalendarInfo.ActiveDay.Date, String)
            Me.udvDay.CalendarInfo.Appointments.Clear() ' clear the day table and uteNotes

            Me.wp_GetTmID()

            'code added for getstatusid
            Me.wp_GetStatusID()
            Me.wp_GetReqLeaveID() 'for Requester Leave ID
            Me.wp_GetHolID()
            Me.wp_GetLeaveType()
            Me.wp_Retrieve() ' gets the appointment for the employeeID without project id
            Me.wp_FillOTReason() 'Added for OT Reason
            Me.wp_CountAtt()
            Me.wp_GetStmID()    ' set values for attachment and ftp enable
            Me.wp_GetExpenseStatus()
            Me.wp_ExpStsID()
            Me.wp_GetOTReason() 'Added for OT Reason
            Me.wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Moves the active day back by one with the calendar's own PreviousDay action, possibly into
    ''' the previous month. It then updates the labels and reloads that day using the same chain as
    ''' a month click.
    ''' </summary>
    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_activeDay As DateTime
        Try
            Me.umvmMonth.PerformAction(Infragistics.Win.UltraWinSchedule.MonthViewMulti.MonthViewMultiAction.PreviousDay)
            ldt_activeDay = Me.umvmMonth.CalendarInfo.ActiveDay.Date
            Me.odt_DayTable.Clear()
            Me.lblDate.Text = Format(Me.umvmMonth.CalendarInfo.ActiveDay.Date, "dd")
            Me.lblMonth.Text = MonthName(Me.umvmMonth.CalendarInfo.ActiveDay.Date.Month, True) & " " & Me.umvmMonth.CalendarInfo.ActiveDay.Date.Year
            ldt_activeDay = Me.umvmMonth.CalendarInfo.ActiveDay.Date
            Me.udvDay.CalendarInfo.Appointments.Clear() ' clear the day table and uteNotes
            'added code for getstatusid and get type
            Me.wp_GetTmID()
            Me.wp_GetStatusID()
            Me.wp_GetReqLeaveID() 'for Requester Leave ID
            Me.wp_GetHolID()
            Me.wp_GetLeaveType()
            Me.wp_Retrieve() ' gets the appointment for the employeeID without project id
            Me.wp_FillOTReason() 'Added for OT Reason
            Me.wp_CountAtt()
            Me.wp_GetStmID()    ' set values for attachment and ftp enable
            Me.wp_GetExpenseStatus()
            Me.wp_ExpStsID()
            Me.wp_GetOTReason() 'Added for OT Reason
            Me.wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

End Class
