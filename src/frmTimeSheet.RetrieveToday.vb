' Loads one day's timesheet entries into the day-view calendar and derives the day's total and
' overtime hours. It also opens the submit-timesheet form from the status labels, shows a tooltip
' for the selected time slots, and adds recent tasks from ten menu items. wp_DayTable must run
' before wp_RetrieveToday, because the query does not select TshStaticID or IsDeleted; those two
' columns and their defaults come only from the schema built there. wp_RetrieveToday reads the
' form-level state _LoadForm, wd_BaseHrs, wl_LvType and the leave IDs, and writes wd_TotNoOfhrs
' and wd_OThrs before refreshing the summary grids. wp_ActiveTable separately bolds the days of a
' month that have timesheet rows.
Imports Infragistics.Win.UltraWinSchedule

Partial Public Class frmTimeSheet
    Inherits System.Windows.Forms.Form
    Implements ITransaction
#Region "Declaration"

#End Region
#Region "Leave Calendar Event"

    ''' <summary>
    ''' Acts only while tsmiSubmit is enabled, and keeps a single frmSubmitTimesheet in the field
    ''' objfrmSubmitTimesheet: the first click creates it as an MDI child of ow_Main, and later
    ''' clicks just focus it. The cursor is reset after the Try block, so it returns to Arrow even
    ''' when an error is shown.
    ''' </summary>
    Private Sub lblStatusRejected_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStatusRejected.Click
        Try
            If tsmiSubmit.Enabled = True Then
                Me.Cursor = Cursors.WaitCursor
                If IsNothing(objfrmSubmitTimesheet) = True Then
                    objfrmSubmitTimesheet = New frmSubmitTimesheet
                    objfrmSubmitTimesheet.MdiParent = ow_Main
                    ' LoadSubTimesheet and StmID are set before Show, so the child form has them
                    ' when it loads; wl_StmID is read at click time.
                    objfrmSubmitTimesheet.LoadSubTimesheet = 2
                    objfrmSubmitTimesheet.StmID = wl_StmID
                    objfrmSubmitTimesheet.Show()
                Else
                    objfrmSubmitTimesheet.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Serves both lblStatusApproved and lblStatus, with the same single-instance logic and the
    ''' same arguments as the rejected-status handler.
    ''' </summary>
    Private Sub lblStatusApproved_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStatusApproved.Click, lblStatus.Click
        Try
            If tsmiSubmit.Enabled = True Then
                Me.Cursor = Cursors.WaitCursor
                If IsNothing(objfrmSubmitTimesheet) = True Then
                    objfrmSubmitTimesheet = New frmSubmitTimesheet
                    objfrmSubmitTimesheet.MdiParent = ow_Main
                    objfrmSubmitTimesheet.LoadSubTimesheet = 2
                    objfrmSubmitTimesheet.StmID = wl_StmID
                    objfrmSubmitTimesheet.Show()
                Else
                    objfrmSubmitTimesheet.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Shows a tooltip with the selected time range, replacing any tooltip that is already visible.
    ''' </summary>
    Private Sub udvDay_AfterTimeSlotSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles udvDay.AfterTimeSlotSelectionChanged
        Dim FromDate As Date
        Dim ToDate As Date
        Dim l_tips As String
        Try
            ttDayview.RemoveAll()
            ' The round trip through ToShortTimeString keeps only the hour and minute and drops
            ' the seconds, so only the clock time is formatted below.
            FromDate = CDate(udvDay.SelectedTimeSlotRange.StartDateTime.ToShortTimeString)
            ToDate = CDate(udvDay.SelectedTimeSlotRange.EndDateTime.ToShortTimeString)
            ' One minute is added so the tooltip shows where the last selected slot ends; a range
            ' ending at 9:29 is shown as ending at 09:30 AM.
            ToDate = ToDate.AddMinutes(1)
            l_tips = Format((FromDate), "hh:mm tt") & " - " & Format((ToDate), "hh:mm tt")
            ttDayview.Show(l_tips, udvDay)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Each of the ten recent-task items sets the shared zero-based wl_Index (0 to 9) before
    ''' calling wp_AddRecentTask, which reads it; the index must be set first.
    ''' </summary>
    Private Sub tsmiTask1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiTask1.Click
        '---- Set Cursor 
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_Index = 0
            wp_AddRecentTask()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        '--- Set Cursor
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiTask2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiTask2.Click
        '---- Set Cursor 
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_Index = 1
            wp_AddRecentTask()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        '--- Set Cursor
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiTask3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiTask3.Click
        '---- Set Cursor 
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_Index = 2
            wp_AddRecentTask()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        '--- Set Cursor
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiTask4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiTask4.Click
        '---- Set Cursor 
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_Index = 3
            wp_AddRecentTask()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        '--- Set Cursor
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiTask5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiTask5.Click
        '---- Set Cursor 
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_Index = 4
            wp_AddRecentTask()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        '--- Set Cursor
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiTask6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiTask6.Click
        '---- Set Cursor 
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_Index = 5
            wp_AddRecentTask()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        '--- Set Cursor
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiTask7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiTask7.Click
        '---- Set Cursor 
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_Index = 6
            wp_AddRecentTask()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        '--- Set Cursor
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiTask8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiTask8.Click
        '---- Set Cursor 
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_Index = 7
            wp_AddRecentTask()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        '--- Set Cursor
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiTask9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiTask9.Click
        '---- Set Cursor 
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_Index = 8
            wp_AddRecentTask()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        '--- Set Cursor
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' This is the last recent-task item, so wl_Index 9 is the highest index any of these handlers
    ''' passes.
    ''' </summary>
    Private Sub tsmiTask10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiTask10.Click
        '---- Set Cursor 
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_Index = 9
            wp_AddRecentTask()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        '--- Set Cursor
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Builds the in-memory schema that Access.FillStatement fills in wp_RetrieveToday. Columns the
    ''' query does not return keep the defaults set here.
    ''' </summary>
    Private Sub wp_DayTable()
        Try
            odt_DayTable = New DataTable
            odt_DayTable.Columns.Add.ColumnName = "TshStaticID"
            odt_DayTable.Columns.Item("TshStaticID").DataType = GetType(Long)
            ' TshStaticID is an auto-incrementing primary key starting at 1, so filled rows are
            ' numbered 1, 2, 3 and so on. wp_RetrieveToday uses this number as each appointment's
            ' DataKey.
            odt_DayTable.PrimaryKey = New DataColumn() {odt_DayTable.Columns.Item("TshStaticID")}
            odt_DayTable.Columns.Item("TshStaticID").AutoIncrement = True
            odt_DayTable.Columns.Item("TshStaticID").AutoIncrementSeed = 1
            odt_DayTable.Columns.Add.ColumnName = "TmdID"
            odt_DayTable.Columns.Item("TmdID").DataType = GetType(Long)
            odt_DayTable.Columns.Item("TmdID").DefaultValue = 0
            odt_DayTable.Columns.Add.ColumnName = "TmID"
            odt_DayTable.Columns.Item("TmID").DataType = GetType(Long)
            odt_DayTable.Columns.Item("TmID").DefaultValue = 0
            odt_DayTable.Columns.Add.ColumnName = "tmDate"
            ' tmDate, FromTime and ToTime get no default, so a row without a value holds DBNull;
            ' wp_RetrieveToday checks FromTime for that before building appointments.
            odt_DayTable.Columns.Item("tmDate").DataType = GetType(Date)
            odt_DayTable.Columns.Add.ColumnName = "tmOTHours"
            odt_DayTable.Columns.Item("tmOTHours").DataType = GetType(Double)
            odt_DayTable.Columns.Item("tmOTHours").DefaultValue = 0
            odt_DayTable.Columns.Add.ColumnName = "empID"
            odt_DayTable.Columns.Item("empID").DataType = GetType(Long)
            odt_DayTable.Columns.Item("empID").DefaultValue = 0
            odt_DayTable.Columns.Add.ColumnName = "Notes"
            odt_DayTable.Columns.Item("Notes").DataType = GetType(String)
            odt_DayTable.Columns.Item("Notes").DefaultValue = ""
            odt_DayTable.Columns.Add.ColumnName = "tmdtNotes"
            odt_DayTable.Columns.Item("tmdtNotes").DataType = GetType(String)
            odt_DayTable.Columns.Item("tmdtNotes").DefaultValue = ""
            odt_DayTable.Columns.Add.ColumnName = "FromTime"
            odt_DayTable.Columns.Item("FromTime").DataType = GetType(Date)
            odt_DayTable.Columns.Add.ColumnName = "ToTime"
            odt_DayTable.Columns.Item("ToTime").DataType = GetType(Date)
            odt_DayTable.Columns.Add.ColumnName = "TmdNoOfHours"
            odt_DayTable.Columns.Item("TmdNoOfHours").DataType = GetType(Double)
            odt_DayTable.Columns.Item("TmdNoOfHours").DefaultValue = 0
            odt_DayTable.Columns.Add.ColumnName = "ProjectID"
            odt_DayTable.Columns.Item("ProjectID").DataType = GetType(Long)
            odt_DayTable.Columns.Item("ProjectID").DefaultValue = 0
            odt_DayTable.Columns.Add.ColumnName = "ProjectName"
            odt_DayTable.Columns.Item("ProjectName").DataType = GetType(String)
            odt_DayTable.Columns.Item("ProjectName").DefaultValue = ""
            odt_DayTable.Columns.Add.ColumnName = "WorkID"
            odt_DayTable.Columns.Item("WorkID").DataType = GetType(Long)
            odt_DayTable.Columns.Item("WorkID").DefaultValue = 0
            odt_DayTable.Columns.Add.ColumnName = "WorkName"
            odt_DayTable.Columns.Item("WorkName").DataType = GetType(String)
            odt_DayTable.Columns.Item("WorkName").DefaultValue = ""
            odt_DayTable.Columns.Add.ColumnName = "TaskID"
            odt_DayTable.Columns.Item("TaskID").DataType = GetType(Long)
            odt_DayTable.Columns.Item("TaskID").DefaultValue = 0
            odt_DayTable.Columns.Add.ColumnName = "TaskName"
            odt_DayTable.Columns.Item("TaskName").DataType = GetType(String)
            odt_DayTable.Columns.Item("TaskName").DefaultValue = ""
            odt_DayTable.Columns.Add.ColumnName = "tsIncludeInWrkHrs"
            odt_DayTable.Columns.Item("tsIncludeInWrkHrs").DataType = GetType(Boolean)
            odt_DayTable.Columns.Item("tsIncludeInWrkHrs").DefaultValue = False
            odt_DayTable.Columns.Add.ColumnName = "SubTaskID"
            odt_DayTable.Columns.Item("SubTaskID").DataType = GetType(Long)
            odt_DayTable.Columns.Item("SubTaskID").DefaultValue = 0
            odt_DayTable.Columns.Add.ColumnName = "SubTaskName"
            odt_DayTable.Columns.Item("SubTaskName").DataType = GetType(String)
            odt_DayTable.Columns.Item("SubTaskName").DefaultValue = ""
            ' The query never selects IsDeleted, so every filled row takes False here, which lets
            ' those rows pass the IsDeleted=FALSE filter in the hours total.
            odt_DayTable.Columns.Add.ColumnName = "IsDeleted"
            odt_DayTable.Columns.Item("IsDeleted").DataType = GetType(Boolean)
            odt_DayTable.Columns.Item("IsDeleted").DefaultValue = False

            ' Clone copies the columns, key and defaults but no rows, so odt_RecentTask starts
            ' empty with the same shape as odt_DayTable.
            odt_RecentTask = odt_DayTable.Clone
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Picks the day to show, fills odt_DayTable with that employee's timesheet rows for the day,
    ''' adds one locked appointment per row to udvDay, then computes the total and overtime hours
    ''' and refreshes both summary grids.
    ''' </summary>
    Private Sub wp_RetrieveToday()
        Dim lst_query As String
        Dim ld_selecdate As Object
        Dim ClsWhere As New ClsConditionBuilder
        Dim ltmp_String() As String
        Dim ao_Appt As Appointment
        Dim ldr_select As DataRow
        Try
            ' The date comes from where the form was opened. A calendar double-click uses
            ' umvmMonth's active day. The month view uses the first selected appointment's day, or
            ' its active day when nothing is selected. Any other load type uses Today.
            Select Case _LoadForm
                Case eLoadType.fromCalendardoubleClick
                    ld_selecdate = umvmMonth.CalendarInfo.ActiveDay.Date

                Case eLoadType.fromMonthview
                    If objfrmMonthview.UmvsMonthview.CalendarInfo.SelectedAppointments.Count > 0 Then
                        ld_selecdate = objfrmMonthview.UmvsMonthview.CalendarInfo.SelectedAppointments.Item(0).Day.Date()
                        ' When an appointment is selected in the month view, the date label and
                        ' the selected day in umvmMonth are synced to that date as well.
                        Me.lblDateRange.Text = objfrmMonthview.UmvsMonthview.CalendarInfo.SelectedAppointments.Item(0).Day.Date()
                        Me.umvmMonth.CalendarInfo.GetDay(ld_selecdate, True).Selected = True

                    Else
                        ld_selecdate = objfrmMonthview.UmvsMonthview.CalendarInfo.ActiveDay.Date

                    End If

                Case Else
                    ld_selecdate = Today
            End Select

            ' The LEFT JOINs let a timesheet header with no detail rows still return one row, with
            ' the detail, project, work and task columns null; the checks after the fill rely on
            ' that.
            ltmp_String = New String() {" SELECT TimesheetDetail.tmdID AS tmdID,Timesheet.tmID AS tmID, Timesheet.tmDate AS tmDate," & _
                         "TimesheetDetail.TmdNoOfHours AS TmdNoOfHours, Timesheet.tmOTHours AS tmOTHours, Timesheet.empID AS empID," & _
                         "Timesheet.tmNotes AS Notes,TimesheetDetail.tmdtNotes AS tmdtNotes,", _
                         ClsFieldParser.FormatTimeField(ClsFieldParser.FieldIsNull("TimeSheetDetail.TmdFromTime", "'00:00'"), ClsFieldParser.TimeFormat.hhmm, ":"), _
                         " AS FromTime, ", ClsFieldParser.FormatTimeField(ClsFieldParser.FieldIsNull("TimeSheetDetail.TmdToTime", "'00:00'"), ClsFieldParser.TimeFormat.hhmm, ":"), _
                         " AS ToTime," & _
                         "  TimeSheetDetail.PMID AS ProjectID,Project.PMName AS ProjectName," & _
                         " TimesheetDetail.WMID AS WorkID,Work.WMName AS WorkName," & _
                         " TimesheetDetail.TSID AS TaskID,Task.tsName AS TaskName,Task.tsIncludeInWrkHrs," & _
                         " TimesheetDetail.stsID AS SubTaskID, Subtask.stsName AS SubTaskName FROM ((((TimeSheet LEFT JOIN TimesheetDetail ON TimeSheet.tmID = TimesheetDetail.tmID) LEFT JOIN Project ON TimesheetDetail.PMID = Project.PMID) LEFT JOIN [Work] ON TimesheetDetail.WMID = Work.WMID) LEFT JOIN Task ON TimesheetDetail.TSID = Task.TSID) LEFT JOIN Subtask ON TimesheetDetail.stsID = Subtask.stsID" & _
                        " WHERE TimeSheet.empID = ", CStr(gl_EmpID)}

            lst_query = String.Concat(ltmp_String)

            ClsWhere.BaseQuery = lst_query
            ' The date filter is added through ClsConditionBuilder rather than concatenated like
            ' empID, so the date literal is formatted by that class.
            ClsWhere.Add(" TimeSheet.TmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ld_selecdate, Nothing, True)
            lst_query = ClsWhere.GetQuery()

            ' --- Initializing the table with all rows
            Access.FillStatement(lst_query, odt_DayTable)

            ' If the first row has no FromTime, the method leaves before setting notes, building
            ' appointments or computing totals. The labels, grids and wd_TotNoOfhrs then keep
            ' their earlier values.
            If odt_DayTable.Rows.Count > 0 Then
                If odt_DayTable.Rows(0).IsNull("FromTime") = True Then ' If Tasklevel is null
                    Exit Sub
                End If
            End If
            If odt_DayTable.Rows.Count > 0 Then
                ' Notes are set from the header before the TmdID check, so a day with a header but
                ' no detail rows still shows its notes and then stops.
                If odt_DayTable.Rows(0).IsNull("Notes") = True Then
                    Me.uteNotes.Text = ""
                Else
                    Me.uteNotes.Text = odt_DayTable.Rows(0).Item("Notes")
                End If

                If odt_DayTable.Rows(0).IsNull("TmdID") = True Then ' If Tasklevel is null
                    Exit Sub
                End If
            End If

            For Each ldr_select In odt_DayTable.Rows
                ' Each appointment runs on the selected day, using only the time of day from
                ' FromTime and ToTime; FromTime 09:15 and ToTime 10:45 give an appointment from
                ' 09:15 to 10:45 on that day.
                ao_Appt = New Appointment(CDate(ld_selecdate).Add(CDate(ldr_select.Item("FromTime")).TimeOfDay), _
                                          CDate(ld_selecdate).Add(CDate(ldr_select.Item("ToTime")).TimeOfDay))
                ' The subject is the project name, then a colon and the first 50 characters of the
                ' detail notes when the notes are non-empty; with empty notes the subject is just
                ' the project name.
                If Not IsDBNull(ldr_select.Item("ProjectName")) And Not IsDBNull(ldr_select.Item("tmdtNotes")) Then
                    If ldr_select.Item("tmdtNotes") <> "" Then
                        ao_Appt.Subject = ldr_select.Item("ProjectName") & ":" & Mid(ldr_select.Item("tmdtNotes"), 1, 50)
                    Else
                        ao_Appt.Subject = ldr_select.Item("ProjectName") & Mid(ldr_select.Item("tmdtNotes"), 1, 50)
                    End If

                Else
                    ' Appending "" makes a DBNull note concatenate as an empty string, so a row
                    ' without notes still gets a subject.
                    ao_Appt.Subject = ldr_select.Item("ProjectName") & Mid(ldr_select.Item("tmdtNotes") & "", 1, 50)
                End If

                ' The DataKey ties the appointment back to its row through the auto-numbered key,
                ' so it stays valid even when tmdID is null.
                ao_Appt.DataKey = ldr_select.Item("tshStaticID")
                ' Appointments are locked, so entries cannot be changed by dragging in the day
                ' view.
                ao_Appt.Locked = True

                ' Each enabled feature flag runs its own COUNT query per row, so a day with many
                ' rows makes several database round trips. A match in any table sets the same
                ' attachment image.
                If FTPEnable = True Then
                    Dim sql As String = "SELECT COUNT(tmdID) FROM FtpTimesheetDetail WHERE tmdID = " & ldr_select.Item("tmdID")
                    Dim RecordCount As Long = Access.GetSingleValue(sql)
                    If RecordCount > 0 Then
                        ao_Appt.Appearance.Image = My.Resources.Attachment1
                    End If
                End If
                If DMSEnable = True Then
                    Dim sql As String = "SELECT COUNT(tmdID) FROM AttachmentTimesheetDetail WHERE tmdID = " & ldr_select.Item("tmdID")
                    Dim RecordCount As Long = Access.GetSingleValue(sql)
                    If RecordCount > 0 Then
                        ao_Appt.Appearance.Image = My.Resources.Attachment1
                    End If
                End If
                If LinkEnable = True Then
                    Dim sql As String = "SELECT COUNT(tmdID) FROM LinkTimesheetDetail WHERE tmdID = " & ldr_select.Item("tmdID")
                    Dim RecordCount As Long = Access.GetSingleValue(sql)
                    If RecordCount > 0 Then
                        ao_Appt.Appearance.Image = My.Resources.Attachment1
                    End If
                End If
                ' Add returns the appointment it added, so the bar colour is set on the
                ' appointment now in udvDay.
                udvDay.CalendarInfo.Appointments.Add(ao_Appt).BarColor = System.Drawing.Color.DarkGray

            Next

            ' Sums hours only over rows not marked deleted whose task counts toward working hours;
            ' a row with a null tsIncludeInWrkHrs does not match the filter. Compute returns
            ' DBNull when no row matches, so the total becomes 0.
            wd_TotNoOfhrs = IIf(IsDBNull(odt_DayTable.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE")) = True, 0, odt_DayTable.Compute("SUM(TmdNoOfHours)", "IsDeleted=FALSE AND tsIncludeInWrkHrs=TRUE"))
            Me.lblTotal.Text = "Total hrs   " & wd_TotNoOfhrs

            If lg_Edition = 8 Then
                ''---If Edition is Trial
            Else
                ' For this leave type the base hours are halved before comparing: with wd_BaseHrs
                ' 8 the limit is 4, so a total of 5.5 gives 1.5 OT hours.
                If wl_LvType = 7 Then
                    Dim l_Hrs As Double
                    l_Hrs = wd_BaseHrs
                    l_Hrs = Math.Round((l_Hrs / 2), 2)
                    If wd_TotNoOfhrs > l_Hrs Then
                        wd_OThrs = Math.Round((wd_TotNoOfhrs - l_Hrs), 2)
                        Me.llOtHrs.Text = "OT hrs      " & wd_OThrs
                        Me.llOtHrs.Visible = True
                    End If

                Else
                    ' When a holiday, leave or leave-request ID is set, every hour worked counts
                    ' as overtime: a total of 3.25 gives 3.25 OT hours.
                    If wl_HllID > 0 Or wl_LvID > 0 Or wl_ReqLeave > 0 Then
                        wd_OThrs = Math.Round(wd_TotNoOfhrs, 2)
                        Me.llOtHrs.Text = "OT hrs      " & wd_OThrs
                        Me.llOtHrs.Visible = True
                    ElseIf wd_TotNoOfhrs > wd_BaseHrs Then
                        wd_OThrs = Math.Round((wd_TotNoOfhrs - wd_BaseHrs), 2)
                        Me.llOtHrs.Text = "OT hrs      " & wd_OThrs
                        Me.llOtHrs.Visible = True
                    End If
                End If
            End If

            ' The summary grids refresh only after the totals are computed; the early exits above
            ' skip both calls.
            wp_FillGridProSummary()
            wp_FillGridTaskSummary()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ldr_select = Nothing
            ClsWhere = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Bolds, in UltraCalendarLook1, each date in the given month and year on which the current
    ''' employee has a timesheet header. The month is compared through the SQL Month function.
    ''' </summary>
    Private Sub wp_ActiveTable(ByVal Mnth As Integer, ByVal year As Long)
        Dim dt_ActiveTable As New DataTable
        Dim ldr_activeday As DataRow
        Dim lst_query As String
        Dim ao_activeday As Infragistics.Win.Appearance
        Dim dtm_activedate As Date
        ' A single Appearance object is created once and assigned to every day with rows, so all
        ' those days share one bold appearance.
        ao_activeday = New Infragistics.Win.Appearance
        Try
            ' Grouping by TmDate returns each date once, even if several header rows share that
            ' date.
            lst_query = " SELECT TmDate From TimeSheet " _
            & " WHERE Month(TmDate)=" & Mnth _
            & " AND empID=" & gl_EmpID _
            & " AND Year(TmDate)=" & year _
            & " Group By TmDate"

            Access.FillStatement(lst_query, dt_ActiveTable)

            For Each ldr_activeday In dt_ActiveTable.Rows
                ao_activeday.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                dtm_activedate = ldr_activeday.Item("TmDate")
                UltraCalendarLook1.DaysOfYearLook.Item(dtm_activedate).Appearance = ao_activeday
            Next

            ' When the month has no timesheet rows, the day-of-year looks of umvmMonth's calendar
            ' look are reset. When it has rows, only those dates are set here, and earlier looks
            ' on other dates are left as they are.
            If dt_ActiveTable.Rows.Count = 0 Then
                umvmMonth.CalendarLook.DaysOfYearLook.Reset()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ldr_activeday = Nothing
            ' Setting the local variable to Nothing only drops this reference; the day looks it
            ' was assigned to keep the appearance.
            ao_activeday = Nothing
        End Try

    End Sub

End Class
