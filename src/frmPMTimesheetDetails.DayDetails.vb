' Reads the data for the day selected in the umvmMonth calendar, for employee wl_EmpID, and shows
' it on the timesheet details form. The lookup helpers build SQL, often through
' ClsConditionBuilder with the active day formatted as yyyy-MM-dd. They store their results in
' shared form fields such as wl_TmID, wl_stmID, wl_StatusID, wl_ReqLeave and wl_HllID, and switch
' the status and holiday labels to match. The grid fillers then query by wl_TmID, so wp_GetTmID
' must run before them, and wp_GetReqLeaveID must run before wp_MkLvGreen. Every method catches
' its own exceptions and shows the message in a TimeTracker message box instead of passing the
' error on.
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win
Partial Public Class frmPMTimesheetDetails
    Inherits System.Windows.Forms.Form
    Implements IMaster

#Region "  Private Function & Sub"
    ''' <summary>
    ''' Marks every day of the leave request wl_ReqLeave green and bold in UltraCalendarLook1,
    ''' counting both end days. It reads the leave's day span and start date from RequestLeave,
    ''' expands them into odt_LeaveDate with one row per day, and styles each of those days.
    ''' wl_ReqLeave must already be set, normally by wp_GetReqLeaveID.
    ''' </summary>
    Private Sub wp_MkLvGreen()
        Try
            Dim wl_fromdate As Date
            Dim wstr_SQL As String

            ' The day difference between rlFromDate and rlToDate, built in the database's own
            ' syntax by ClsFieldParser; a leave running from day N to day N+2 gives 2.
            wstr_SQL = "SELECT " & ClsFieldParser.datediffformat(ClsFieldParser.DateInterval.day, "rlFromDate", "rlToDate") & " FROM RequestLeave WHERE rlID = " & wl_ReqLeave
            wl_NoOfDays = clsDataStore.Access.GetSingleValue(wstr_SQL)

            If wl_NoOfDays = 0 Then
            End If

            ' Adding one counts both end days, so the difference of 2 becomes 3 days, and a
            ' one-day leave with difference 0 becomes 1.
            wl_NoOfDays = wl_NoOfDays + 1

            ' The start date is the anchor; each later leave day is this date plus an offset.
            wstr_SQL = "SELECT rlFromDate FROM RequestLeave WHERE rlID = " & wl_ReqLeave
            wl_fromdate = clsDataStore.Access.GetSingleValue(wstr_SQL)

            ' odt_LeaveDate is rebuilt on each call, so it holds only the current leave; day looks
            ' already styled on the calendar are not reset here.
            odt_LeaveDate = New DataTable
            odt_LeaveDate.Columns.Add().ColumnName = "Date"
            odt_LeaveDate.Columns("Date").DataType = GetType(DateTime)
            Dim wdr_LeaveDay As DataRow

            ' Offsets run from 0 to wl_NoOfDays - 1; with 3 days this adds the start date, start +
            ' 1 and start + 2.
            For wi_Row As Integer = 0 To wl_NoOfDays - 1
                wdr_LeaveDay = odt_LeaveDate.NewRow
                wdr_LeaveDay("Date") = wl_fromdate.AddDays(wi_Row)
                odt_LeaveDate.Rows.Add(wdr_LeaveDay)
            Next
            If odt_LeaveDate.Rows.Count > 0 Then
                For Each wdr_Day As DataRow In odt_LeaveDate.Rows
                    ' Passing True to GetDayLook has the look create an entry for that date when
                    ' none exists, so every leave day can be styled.
                    UltraCalendarLook1.GetDayLook(CDate(wdr_Day("Date")), True).Appearance.ForeColor = Color.Green
                    UltraCalendarLook1.GetDayLook(CDate(wdr_Day("Date")), True).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Ignores the local year and month it reads from Today and calls the wp_ActiveTable overload
    ''' with the form fields wi_Month and wl_Year.
    ''' </summary>
    Private Sub wp_ActiveAppointment()
        Try
            Dim wl_ActiveYear As Long
            Dim wi_ActiveMonth As Integer
            wl_ActiveYear = Today.Year
            wi_ActiveMonth = Today.Month

            wp_ActiveTable(wi_Month, wl_Year)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Calls the two-argument wp_ActiveHoliday overload with the form fields wi_Month and wl_Year;
    ''' the Today values held in locals are not passed.
    ''' </summary>
    Private Sub wp_ActiveHoliday()
        Try
            Dim wl_ActiveYear As Long
            Dim wi_ActiveMonth As Integer
            wl_ActiveYear = Today.Year
            wi_ActiveMonth = Today.Month

            wp_ActiveHoliday(wi_Month, wl_Year)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Calls the two-argument wp_ActiveLeave overload with the form fields wi_Month and wl_Year, in
    ''' the same way as the two methods above.
    ''' </summary>
    Private Sub wp_ActiveLeave()
        Try
            Dim wl_ActiveYear As Long
            Dim wi_ActiveMonth As Integer
            wl_ActiveYear = Today.Year
            wi_ActiveMonth = Today.Month

            wp_ActiveLeave(wi_Month, wl_Year)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Builds the empty in-memory schema for one day's entries in odt_DayTable and replaces any
    ''' table built before. Numeric columns default to 0, text columns to "" and flags to False, so
    ''' new rows hold no DBNull there. tmDate, FromTime and ToTime have no default and stay DBNull
    ''' until they are set.
    ''' </summary>
    Private Sub wp_DayTable()
        Try
            odt_DayTable = New DataTable
            odt_DayTable.Columns.Add().ColumnName = "TshStaticID"
            odt_DayTable.Columns("TshStaticID").DataType = GetType(Long)
            ' TshStaticID is the primary key, so two rows can never share an id; with
            ' AutoIncrement seeded at 1, new rows get 1, 2, 3 and so on without the caller giving
            ' one.
            odt_DayTable.PrimaryKey = New DataColumn() {odt_DayTable.Columns("TshStaticID")}
            odt_DayTable.Columns("TshStaticID").AutoIncrement = True
            odt_DayTable.Columns("TshStaticID").AutoIncrementSeed = 1
            odt_DayTable.Columns.Add().ColumnName = "TmdID"
            odt_DayTable.Columns("TmdID").DataType = GetType(Long)
            odt_DayTable.Columns("TmdID").DefaultValue = 0
            odt_DayTable.Columns.Add().ColumnName = "TmID"
            odt_DayTable.Columns("TmID").DataType = GetType(Long)
            odt_DayTable.Columns("TmID").DefaultValue = 0
            odt_DayTable.Columns.Add().ColumnName = "tmDate"
            odt_DayTable.Columns("tmDate").DataType = GetType(DateTime)
            odt_DayTable.Columns.Add().ColumnName = "tmOTHours"
            odt_DayTable.Columns("tmOTHours").DataType = GetType(Double)
            odt_DayTable.Columns("tmOTHours").DefaultValue = 0
            odt_DayTable.Columns.Add().ColumnName = "empID"
            odt_DayTable.Columns("empID").DataType = GetType(Long)
            odt_DayTable.Columns("empID").DefaultValue = 0
            odt_DayTable.Columns.Add().ColumnName = "Notes"
            odt_DayTable.Columns("Notes").DataType = GetType(String)
            odt_DayTable.Columns("Notes").DefaultValue = ""

            odt_DayTable.Columns.Add().ColumnName = "tmdtNotes"
            odt_DayTable.Columns("tmdtNotes").DataType = GetType(String)
            odt_DayTable.Columns("tmdtNotes").DefaultValue = ""

            odt_DayTable.Columns.Add().ColumnName = "FromTime"
            odt_DayTable.Columns("FromTime").DataType = GetType(DateTime)
            odt_DayTable.Columns.Add().ColumnName = "ToTime"
            odt_DayTable.Columns("ToTime").DataType = GetType(DateTime)

            odt_DayTable.Columns.Add().ColumnName = "TmdNoOfHours"
            odt_DayTable.Columns("TmdNoOfHours").DataType = GetType(Double)
            odt_DayTable.Columns("TmdNoOfHours").DefaultValue = 0

            odt_DayTable.Columns.Add().ColumnName = "ProjectID"
            odt_DayTable.Columns("ProjectID").DataType = GetType(Long)
            odt_DayTable.Columns("ProjectID").DefaultValue = 0
            odt_DayTable.Columns.Add().ColumnName = "ProjectName"
            odt_DayTable.Columns("ProjectName").DataType = GetType(String)
            odt_DayTable.Columns("ProjectName").DefaultValue = ""

            odt_DayTable.Columns.Add().ColumnName = "WorkID"
            odt_DayTable.Columns("WorkID").DataType = GetType(Long)
            odt_DayTable.Columns("WorkID").DefaultValue = 0
            odt_DayTable.Columns.Add().ColumnName = "WorkName"
            odt_DayTable.Columns("WorkName").DataType = GetType(String)
            odt_DayTable.Columns("WorkName").DefaultValue = ""

            odt_DayTable.Columns.Add().ColumnName = "TaskID"
            odt_DayTable.Columns("TaskID").DataType = GetType(Long)
            odt_DayTable.Columns("TaskID").DefaultValue = 0
            odt_DayTable.Columns.Add().ColumnName = "TaskName"
            odt_DayTable.Columns("TaskName").DataType = GetType(String)
            odt_DayTable.Columns("TaskName").DefaultValue = ""

            odt_DayTable.Columns.Add().ColumnName = "tsIncludeInWrkHrs"
            odt_DayTable.Columns("tsIncludeInWrkHrs").DataType = GetType(Boolean)
            odt_DayTable.Columns("tsIncludeInWrkHrs").DefaultValue = False

            odt_DayTable.Columns.Add().ColumnName = "SubTaskID"
            odt_DayTable.Columns("SubTaskID").DataType = GetType(Long)
            odt_DayTable.Columns("SubTaskID").DefaultValue = 0
            odt_DayTable.Columns.Add().ColumnName = "SubTaskName"
            odt_DayTable.Columns("SubTaskName").DataType = GetType(String)
            odt_DayTable.Columns("SubTaskName").DefaultValue = ""

            ' IsDeleted marks a row as removed while keeping it in the table.
            odt_DayTable.Columns.Add().ColumnName = "IsDeleted"
            odt_DayTable.Columns("IsDeleted").DataType = GetType(Boolean)
            odt_DayTable.Columns("IsDeleted").DefaultValue = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Shows or hides explorer-bar groups by position: group 2 follows LinkEnable, group 3 follows
    ''' FTPEnable and group 1 follows DMSEnable. If the groups are reordered in the designer, a flag
    ''' will control a different group.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Try
            If LinkEnable Then
                uebMyTimesheet.Groups.Item(2).Visible = True
            Else
                uebMyTimesheet.Groups.Item(2).Visible = False
            End If

            If FTPEnable Then
                uebMyTimesheet.Groups.Item(3).Visible = True
            Else
                uebMyTimesheet.Groups.Item(3).Visible = False
            End If

            If DMSEnable Then
                uebMyTimesheet.Groups.Item(1).Visible = True
            Else
                uebMyTimesheet.Groups.Item(1).Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the Timesheet id for the active day and employee and stores it in wl_TmID.
    ''' wp_FillLink, wp_FillAttachment, wp_FillFTP and wp_FillOTReason read that value, so this
    ''' method must run first.
    ''' </summary>
    Private Sub wp_GetTmID()
        Dim wcls_ConBuilder As New ClsConditionBuilder
        Dim wstr_SQL As String
        Try
            Dim wstr_ActDay As String

            ' The fixed yyyy-MM-dd format keeps the date text the same whatever the machine's
            ' culture settings.
            wstr_ActDay = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            wstr_SQL = "SELECT tmID FROM Timesheet"
            wcls_ConBuilder.BaseQuery = wstr_SQL
            wcls_ConBuilder.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, wstr_ActDay, , True)
            wcls_ConBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, , True)
            wstr_SQL = wcls_ConBuilder.GetQuery
            wl_TmID = clsDataStore.Access.GetSingleValue(wstr_SQL)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        Finally
            wstr_SQL = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Finds a submitted timesheet whose date range covers the active day, where stmFromDate &lt;=
    ''' day &lt;= stmToDate. Only rows in Waiting, Approved or Rejected status count. If one is
    ''' found, it reads that submission's status and shows the matching label.
    ''' </summary>
    Private Sub wp_GetStmID()
        Dim wcls_ConBuilder As New ClsConditionBuilder
        Try
            Dim wstr_SQL As String
            Dim wstr_ActDay As String

            wstr_ActDay = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")
            ' The status choices are wrapped in parentheses so that the conditions
            ' ClsConditionBuilder adds later combine with the whole OR group, not just its last
            ' part.
            wstr_SQL = "SELECT stmID FROM SubmitTimesheet " & _
            " WHERE (stmStatus_syscID = " & eSysChild.Waiting & " " & _
            "OR stmStatus_syscID = " & eSysChild.Approved & " " & _
            "OR stmStatus_syscID = " & eSysChild.Rejected & ")"
            wcls_ConBuilder.BaseQuery = wstr_SQL
            wcls_ConBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, , True)
            wcls_ConBuilder.Add("stmToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, wstr_ActDay, , True)
            wcls_ConBuilder.Add("stmFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, wstr_ActDay, , True)
            wstr_SQL = wcls_ConBuilder.GetQuery
            wl_stmID = clsDataStore.Access.GetSingleValue(wstr_SQL)

            ' When wl_stmID is 0 the status query is skipped and all three status labels are
            ' hidden.
            If wl_stmID <> 0 Then
                ' A new builder is needed; reusing the old one would keep the conditions it has
                ' already added.
                wcls_ConBuilder = New ClsConditionBuilder
                wstr_SQL = "SELECT stmStatus_syscID FROM SubmitTimesheet " & _
                " WHERE (stmStatus_syscID = " & eSysChild.Waiting & " " & _
                "OR stmStatus_syscID = " & eSysChild.Approved & " " & _
                "OR stmStatus_syscID = " & eSysChild.Rejected & ")"
                wcls_ConBuilder.BaseQuery = wstr_SQL
                wcls_ConBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, , True)
                wcls_ConBuilder.Add("stmToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, wstr_ActDay, , True)
                wcls_ConBuilder.Add("stmFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, wstr_ActDay, , True)
                wstr_SQL = wcls_ConBuilder.GetQuery
                wl_StatusID = clsDataStore.Access.GetSingleValue(wstr_SQL)

                ' Exactly one label is shown for each known status; any other value hides all
                ' three.
                If wl_StatusID = eSysChild.Waiting Then
                    lblStatus.Visible = True
                    lblStatusApproved.Visible = False
                    lblStatusRejected.Visible = False
                ElseIf wl_StatusID = eSysChild.Approved Then
                    lblStatusApproved.Visible = True
                    lblStatus.Visible = False
                    lblStatusRejected.Visible = False
                ElseIf wl_StatusID = eSysChild.Rejected Then
                    lblStatusRejected.Visible = True
                    lblStatus.Visible = False
                    lblStatusApproved.Visible = False
                Else
                    lblStatus.Visible = False
                    lblStatusApproved.Visible = False
                    lblStatusRejected.Visible = False
                End If
            Else
                lblStatus.Visible = False
                lblStatusApproved.Visible = False
                lblStatusRejected.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Fills grdLink with the link rows for the timesheet wl_TmID, so wl_TmID must be current
    ''' before this runs.
    ''' </summary>
    Private Sub wp_FillLink()
        Dim wstr_SQL As String
        Try
            wstr_SQL = "SELECT ltmID,tmID,ltmFilePath,ltmFileName,ltmNotes " & _
            " FROM LinkTimesheet WHERE tmID = " & wl_TmID
            grdLink.DataSource = clsDataStore.Access.FillStatement(wstr_SQL)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        Finally
            wstr_SQL = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Fills grdAttachment with the attachment rows for the timesheet wl_TmID.
    ''' </summary>
    Private Sub wp_FillAttachment()
        Dim wstr_SQL As String
        Try
            wstr_SQL = "SELECT atmID,tmID,atmFileName,atmNotes " & _
            " FROM AttachmentTimesheet WHERE tmID = " & wl_TmID
            grdAttachment.DataSource = clsDataStore.Access.FillStatement(wstr_SQL)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        Finally
            wstr_SQL = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Fills grdFTP with the FTP rows for the timesheet wl_TmID.
    ''' </summary>
    Private Sub wp_FillFTP()
        Dim wstr_SQL As String
        Try
            wstr_SQL = "SELECT ftmID,tmID,ftmFileName,ftmNotes " & _
            " FROM FtpTimesheet WHERE tmID = " & wl_TmID
            grdFTP.DataSource = clsDataStore.Access.FillStatement(wstr_SQL)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        Finally
            wstr_SQL = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Reads the status and stmID of the active day's own Timesheet row rather than a submission
    ''' range. A DBNull value becomes 0. It writes to the same wl_StatusID and wl_stmID fields as
    ''' wp_GetStmID, so whichever of the two runs last sets the values and labels.
    ''' </summary>
    Private Sub wp_GetStatusID()
        Dim wcls_ConBuilder As New ClsConditionBuilder
        Dim wstr_SQL As String
        Try
            Dim wstr_ActDay As String

            wstr_ActDay = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            wstr_SQL = "SELECT tmStatus_syscID FROM Timesheet"
            wcls_ConBuilder.BaseQuery = wstr_SQL
            wcls_ConBuilder.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, wstr_ActDay, , True)
            wcls_ConBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, , True)
            wstr_SQL = wcls_ConBuilder.GetQuery
            ' IsDBNull maps a NULL status to 0, which then falls into the branch that hides all
            ' three labels.
            wl_StatusID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(wstr_SQL)), 0, clsDataStore.Access.GetSingleValue(wstr_SQL))

            ' When the status is 0, the three labels are hidden.
            If wl_StatusID <> 0 Then
                If wl_StatusID = eSysChild.Waiting Then
                    lblStatus.Visible = True
                    lblStatusApproved.Visible = False
                    lblStatusRejected.Visible = False
                ElseIf wl_StatusID = eSysChild.Approved Then
                    lblStatusApproved.Visible = True
                    lblStatus.Visible = False
                    lblStatusRejected.Visible = False
                ElseIf wl_StatusID = eSysChild.Rejected Then
                    lblStatusRejected.Visible = True
                    lblStatus.Visible = False
                    lblStatusApproved.Visible = False
                Else
                    lblStatus.Visible = False
                    lblStatusApproved.Visible = False
                    lblStatusRejected.Visible = False
                End If
            Else
                lblStatus.Visible = False
                lblStatusApproved.Visible = False
                lblStatusRejected.Visible = False
            End If

            ' A fresh builder is used so the stmID query carries only its own tmDate and empID
            ' conditions.
            wcls_ConBuilder = New ClsConditionBuilder
            wstr_SQL = "SELECT stmID FROM Timesheet"
            wcls_ConBuilder.BaseQuery = wstr_SQL
            wcls_ConBuilder.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, wstr_ActDay, , True)
            wcls_ConBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, , True)
            wstr_SQL = wcls_ConBuilder.GetQuery
            wl_stmID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(wstr_SQL)), 0, clsDataStore.Access.GetSingleValue(wstr_SQL))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        Finally
            wstr_SQL = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Finds an approved leave request for the employee whose range covers the active day
    ''' (rlFromDate &lt;= day &lt;= rlToDate). The value read is stored in wl_ReqLeave, with DBNull
    ''' replaced by 0; wp_MkLvGreen uses it later.
    ''' </summary>
    Private Sub wp_GetReqLeaveID()
        Dim wcls_ConBuilder As New ClsConditionBuilder
        Try
            Dim wstr_SQL As String
            Dim wstr_ActYrMon As String
            Dim wstr_ActDay As String
            wstr_ActYrMon = umvmMonth.CalendarInfo.ActiveDay.Month.Year.YearNumber & "-" & umvmMonth.CalendarInfo.ActiveDay.Month.MonthNumber & "-01"
            wstr_ActDay = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            wstr_SQL = "SELECT rlID,rlFromDate,rlToDate FROM RequestLeave "
            wcls_ConBuilder.BaseQuery = wstr_SQL
            wcls_ConBuilder.Add("rlToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, wstr_ActDay, , True)
            wcls_ConBuilder.Add("rlFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, wstr_ActDay, , True)
            wcls_ConBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, , True)
            ' Only requests with Approved status count, so waiting or rejected leave leaves
            ' wl_ReqLeave at the value returned for no match.
            wcls_ConBuilder.Add("rlStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, eSysChild.Approved, , True)
            wstr_SQL = wcls_ConBuilder.GetQuery
            wl_ReqLeave = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(wstr_SQL)), 0, clsDataStore.Access.GetSingleValue(wstr_SQL))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Works in three steps: finds the employee's holiday list (hlID), then the entry in that list
    ''' dated on the active day (hllID), then that entry's name. The name is shown in lblHoliday;
    ''' DBNull results become 0 or "".
    ''' </summary>
    Private Sub wp_GetHolID()
        Dim wl_hlID As Long
        Dim wcls_ConBuilder As New ClsConditionBuilder
        Try
            Dim wstr_SQL As String
            Dim wstr_ActDay As String
            Dim wstr_Holiday As String

            wstr_SQL = "SELECT hlID FROM Employee WHERE empID = " & wl_EmpID
            ' The holiday list is picked per employee, so two employees can see different holidays
            ' on the same day.
            wl_hlID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(wstr_SQL)), 0, clsDataStore.Access.GetSingleValue(wstr_SQL))
            wstr_ActDay = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")
            wstr_SQL = "SELECT hllID,hllDate FROM HolidayList"
            wcls_ConBuilder.BaseQuery = wstr_SQL
            wcls_ConBuilder.Add("hlID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_hlID, , True)
            wcls_ConBuilder.Add("hllDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, wstr_ActDay, , True)
            wstr_SQL = wcls_ConBuilder.GetQuery
            wl_HllID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(wstr_SQL)), 0, clsDataStore.Access.GetSingleValue(wstr_SQL))

            ' Any positive hllID counts as a holiday; 0, including the DBNull case, hides the
            ' label.
            If wl_HllID > 0 Then
                wstr_SQL = "SELECT hllName FROM HolidayList " & _
                 "WHERE hllID = " & wl_HllID
                wstr_Holiday = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(wstr_SQL)), "", clsDataStore.Access.GetSingleValue(wstr_SQL))
                lblHoliday.Visible = True
                lblHoliday.Text = wstr_Holiday
            Else
                lblHoliday.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Fills grdOTReason with the overtime reasons for the timesheet wl_TmID. The LEFT JOIN keeps
    ''' reasons that have no matching usrChild row, in which case usrcName comes back NULL.
    ''' </summary>
    Private Sub wp_FillOTReason()
        Try
            Dim wstr_SQL As String

            wstr_SQL = "SELECT ortID,tmID,ortReason_usrcID,usrcName,ortDescription,ortHours " & _
            " FROM OTReasonTimesheet LEFT JOIN usrChild " & _
            " ON OTReasonTimesheet.ortReason_usrcID = usrChild.usrcID " & _
            " WHERE tmID = " & wl_TmID
            grdOTReason.DataSource = clsDataStore.Access.FillStatement(wstr_SQL)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
            Exit Sub
        End Try
    End Sub
#End Region

End Class
