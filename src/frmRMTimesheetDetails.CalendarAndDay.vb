' Builds a reporting manager's view of one employee's timesheets: a tree of the manager's reports,
' a month calendar marked with worked, holiday and leave days, and grids for the active day's
' links, attachments and FTP files. The tree is filled from the Employee table, and each node's
' Tag holds an empID. The calendar passes read the form fields wl_EmpID, wi_Month and wl_Year and
' restyle day looks. wp_GetTmID stores the active day's timesheet id in wl_TmID, which the three
' grid fillers read, so it must run before them. Every method catches its own exceptions and shows
' them in a message box instead of passing them on.
Partial Public Class frmRMTimesheetDetails
    Inherits System.Windows.Forms.Form
    Implements IMaster

#Region "Variables"

#End Region

#Region " Events"
    ''' <summary>
    ''' Moves the month view forward one month. The arrow cursor is restored after the Try block, so
    ''' it comes back even when the action throws and the error is shown.
    ''' </summary>
    Private Sub btnNxtMnth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtMnth.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.umvmMonth.PerformAction(Infragistics.Win.UltraWinSchedule.MonthViewMulti.MonthViewMultiAction.NextMonth)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region " Procedures"
    ''' <summary>
    ''' Lists the manager's reports under two top-level nodes: current employees (empLeaveDate is
    ''' null) under "Reporting Manager View", and those with a leave date under "Ex Employee". Each
    ''' child node's Tag holds its empID, so later code can tell which employee was picked.
    ''' </summary>
    Private Sub wp_CreateTreeView()
        Dim odt_EmpDS As New DataTable
        Dim tnExemployeeRoot, tnChild3 As TreeNode
        Try
            Dim ls_SQL As String
            Dim odr As DataRow
            Dim rootNode, childNode As TreeNode

            ' The root's Tag is 0, so no employee id is read from it; the Ex Employee root gets no
            ' Tag.
            rootNode = Me.tvRMTimesheet.Nodes.Add("Reporting Manager View")
            rootNode.Tag = 0

            tnExemployeeRoot = New TreeNode
            tnExemployeeRoot = tvRMTimesheet.Nodes.Add("ExEmployee")
            tnExemployeeRoot.Text = "Ex Employee"

            ' Sorting by empName here keeps both branches alphabetical, because rows are added in
            ' query order.
            ls_SQL = "SELECT empID,empName,empLeaveDate FROM Employee  WHERE empReportingMngr_empID = " & ObjectForm.gl_EmpID & " ORDER BY empName "
            odt_EmpDS = clsDataStore.Access.FillStatement(ls_SQL)
            For Each odr In odt_EmpDS.Rows
                If IsDBNull(odr.Item("empLeaveDate")) = True Then
                    ' Nodes.Add is given the id as the node text, and the next line then replaces
                    ' that text with the name.
                    childNode = rootNode.Nodes.Add(odr.Item("empID"))
                    childNode.Text = odr.Item("empName")
                    childNode.Tag = odr.Item("empID")
                Else
                    tnChild3 = tnExemployeeRoot.Nodes.Add(odr.Item("empID"))
                    tnChild3.Text = odr.Item("empName")
                    tnChild3.Tag = odr.Item("empID")
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Bolds every date in the given month and year on which the employee has a timesheet row.
    ''' Group By returns each date once, even if several rows share it.
    ''' </summary>
    Private Sub wp_ActiveTable(ByVal Mnth As Integer, ByVal year As Long)
        Dim Styless As New Infragistics.Win.Appearance
        Dim ds As New DataTable
        Dim datee As Date
        Dim odr As DataRow

        Try
            Dim ls_SQL As String

            ls_SQL = " SELECT TmDate From TimeSheet  WHERE Month(TmDate)=" & Mnth & " AND empID=" & wl_EmpID & " AND Year(TmDate)=" & year & " Group By TmDate"
            clsDataStore.Access.FillStatement(ls_SQL, ds)
            ' All day-of-year looks are reset first, so bolding left from another employee or
            ' month does not carry over.
            Me.umvmMonth.CalendarLook.DaysOfYearLook.Reset()

            For Each odr In ds.Rows
                ' The same Appearance object is given to every date, so a later change to it would
                ' restyle all the bolded days together.
                Styless.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

                datee = CType(odr.Item("TmDate"), Date)
                UltraCalendarLook1.DaysOfYearLook.Item(datee).Appearance = Styless
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            odr = Nothing
            Styless = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Colours the employee's holidays dark orange. Holiday dates come from HolidayList, joined
    ''' through Holiday to the Employee row that carries the same hlID. The True argument to
    ''' GetDayLook asks for a day look even when none exists yet.
    ''' </summary>
    Private Sub wp_ActiveHoliday(ByVal Mnth As Integer, ByVal year As Long)
        Try
            Dim ls_SQL As String
            Dim odr As DataRow
            Dim odt_HolidayTab As New DataTable

            ls_SQL = "SELECT hllDate FROM (HolidayList  LEFT JOIN Holiday ON Holiday.hlID = HolidayList.hlID) LEFT JOIN Employee ON Holiday.hlID = Employee.hlID  WHERE MONTH(hllDate) = " & Mnth & " AND empID = " & wl_EmpID

            clsDataStore.Access.FillStatement(ls_SQL, odt_HolidayTab)
            For Each odr In odt_HolidayTab.Rows
                UltraCalendarLook1.GetDayLook(CType(odr.Item("HllDate"), Date), True).Appearance.ForeColor = Color.DarkOrange
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Marks leave in green in two passes. First it expands each approved leave request that
    ''' overlaps the month, then it colours each timesheet day in the month that has a leave id
    ''' (lvID), and finally it calls wp_GetReqLeaveID.
    ''' </summary>
    Private Sub wp_ActiveLeave(ByVal Mnth As Integer, ByVal year As Long)
        Dim ds As New DataTable
        Dim odt_TimesheetDT As New DataTable
        Try
            Dim ls_SQL As String
            Dim odr, odrTS As DataRow
            ' Only approved requests whose date range overlaps this month and year are selected.
            ' Their days are then marked from the start date onward.
            ls_SQL = "SELECT rlID,rlFromDate,rlToDate FROM RequestLeave  WHERE (YEAR(rlFromDate) * 12 + MONTH(rlFromDate)) <= " & (year * 12 + Mnth) & " AND (YEAR(rlToDate) * 12 + MONTH(rlToDate)) >= " & (year * 12 + Mnth) & " AND rlStatus_syscID = " & StatusOptions.Approved & " AND empID = " & wl_EmpID
            ' Months are compared as year*12+month so that ranges crossing a year end still match.
            ' For example, leave from month 11 of year Y to month 1 of Y+1 spans keys 12Y+11 to
            ' 12Y+13, so a query for month 12 (key 12Y+12) selects it.
            clsDataStore.Access.FillStatement(ls_SQL, ds)
            For Each odr In ds.Rows
                ' wp_MkLvGreen reads the request id from wl_ReqLeave rather than from a parameter,
                ' so the field must be set before each call.
                wl_ReqLeave = CType(odr.Item("rlID"), Long)
                wp_MkLvGreen()
            Next

            ls_SQL = "SELECT Tmdate FROM Timesheet  WHERE MONTH(tmDate) = " & Mnth & " AND YEAR(Tmdate) = " & year & " AND lvID IS NOT NULL AND empID = " & wl_EmpID
            clsDataStore.Access.FillStatement(ls_SQL, odt_TimesheetDT)
            For Each odrTS In odt_TimesheetDT.Rows
                ' This pass also covers leave days that are recorded only on timesheet rows and
                ' not in an approved request.
                UltraCalendarLook1.GetDayLook(CType(odrTS.Item("Tmdate"), Date), True).Appearance.ForeColor = Color.Green
            Next

            If odt_TimesheetDT.Rows.Count = 0 Then
            End If
            wp_GetReqLeaveID()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Expands the leave request in wl_ReqLeave into one row per day in odt_LeaveDate, then makes
    ''' each of those days green and bold. Days before or after the shown month are styled too,
    ''' because the whole request range is walked.
    ''' </summary>
    Private Sub wp_MkLvGreen()
        Dim ls_SQL As String
        Dim ldt_FromDate As Date
        Dim odr As DataRow
        Dim li_looper As Integer
        Dim odr2 As DataRow
        Try

            ls_SQL = "SELECT " & ClsFieldParser.datediffformat(ClsFieldParser.DateInterval.day, "rlFromDate", "rlToDate") & " FROM RequestLeave WHERE rlID = " & wl_ReqLeave
            ' Gets the day difference between rlFromDate and rlToDate through the database's own
            ' date-difference syntax, which ClsFieldParser builds.
            wl_NoOfDays = clsDataStore.Access.GetSingleValue(ls_SQL)
            If wl_NoOfDays = 0 Then
            End If
            ' Adding one counts both end days. For example, from day 5 to day 7 the difference is
            ' 2, so 3 days are marked: 5, 6 and 7. A difference of -1 gives 0, and the loop below
            ' then adds no rows.
            wl_NoOfDays = wl_NoOfDays + 1
            ls_SQL = "SELECT rlFromDate FROM RequestLeave WHERE rlID = " & wl_ReqLeave
            ldt_FromDate = CType(clsDataStore.Access.GetSingleValue(ls_SQL), Date)


            ' odt_LeaveDate is recreated on each call, so it holds only the last request's days.
            odt_LeaveDate = New DataTable

            odt_LeaveDate.Columns.Add().ColumnName = "Date"
            odt_LeaveDate.Columns.Item("Date").DataType = GetType(Date)
            For li_looper = 0 To wl_NoOfDays - 1
                odr2 = odt_LeaveDate.NewRow()
                odr2.Item("Date") = ldt_FromDate.AddDays(li_looper)
                odt_LeaveDate.Rows.Add(odr2)
            Next

            If odt_LeaveDate.Rows.Count > 0 Then
                For Each odr In odt_LeaveDate.Rows
                    Me.UltraCalendarLook1.GetDayLook(CType(odr.Item("Date"), Date), True).Appearance.ForeColor = Color.Green
                    Me.UltraCalendarLook1.GetDayLook(CType(odr.Item("Date"), Date), True).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                Next
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Bolds worked days by calling wp_ActiveTable with the form's wi_Month and wl_Year fields.
    ''' </summary>
    Private Sub wp_ActiveAppointment()
        Dim li_month As Integer
        Dim ll_year As Long
        Try
            ll_year = Today.Year
            li_month = Today.Month
            wp_ActiveTable(wi_Month, wl_Year)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' This overload with no parameters calls the two-parameter wp_ActiveHoliday with the form's
    ''' wi_Month and wl_Year.
    ''' </summary>
    Private Sub wp_ActiveHoliday()
        Dim li_month As Integer
        Dim ll_year As Long
        Try
            ll_year = Today.Year
            li_month = Today.Month
            wp_ActiveHoliday(wi_Month, wl_Year)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Calls the two-parameter wp_ActiveLeave with the form's wi_Month and wl_Year.
    ''' </summary>
    Private Sub wp_ActiveLeave()
        Dim li_month As Integer
        Dim ll_year As Long
        Try
            ll_year = Today.Year
            li_month = Today.Month
            wp_ActiveLeave(wi_Month, wl_Year)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Builds a new, empty schema for the day's entries in odt_DayTable. Any rows the table held
    ''' before are dropped.
    ''' </summary>
    Private Sub wp_DayTable()
        Try
            odt_DayTable = New DataTable
            odt_DayTable.Columns.Add().ColumnName = "TshStaticID"
            odt_DayTable.Columns.Item("TshStaticID").DataType = GetType(Long)
            ' TshStaticID is the primary key and counts up from 1, so rows added without it still
            ' get unique keys 1, 2, 3 and so on.
            odt_DayTable.PrimaryKey = New DataColumn() {odt_DayTable.Columns("TshStaticID")}
            odt_DayTable.Columns.Item("TshStaticID").AutoIncrement = True
            odt_DayTable.Columns.Item("TshStaticID").AutoIncrementSeed = 1

            odt_DayTable.Columns.Add().ColumnName = "TmdID"
            odt_DayTable.Columns.Item("TmdID").DataType = GetType(Long)
            ' Ids, hours and flags default to 0, "" or False, so new rows have no nulls there.
            ' tmDate, FromTime and ToTime have no default and stay DBNull until they are set.
            odt_DayTable.Columns.Item("TmdID").DefaultValue = 0

            odt_DayTable.Columns.Add().ColumnName = "TmID"
            odt_DayTable.Columns.Item("TmID").DataType = GetType(Long)
            odt_DayTable.Columns.Item("TmID").DefaultValue = 0

            odt_DayTable.Columns.Add().ColumnName = "tmDate"
            odt_DayTable.Columns.Item("tmDate").DataType = GetType(Date)

            odt_DayTable.Columns.Add().ColumnName = "tmOTHours"
            odt_DayTable.Columns.Item("tmOTHours").DataType = GetType(Double)
            odt_DayTable.Columns.Item("tmOTHours").DefaultValue = 0

            odt_DayTable.Columns.Add().ColumnName = "empID"
            odt_DayTable.Columns.Item("empID").DataType = GetType(Long)
            odt_DayTable.Columns.Item("empID").DefaultValue = 0

            odt_DayTable.Columns.Add().ColumnName = "Notes"
            odt_DayTable.Columns.Item("Notes").DataType = GetType(String)
            odt_DayTable.Columns.Item("Notes").DefaultValue = ""

            odt_DayTable.Columns.Add().ColumnName = "tmdtNotes"
            odt_DayTable.Columns.Item("tmdtNotes").DataType = GetType(String)
            odt_DayTable.Columns.Item("tmdtNotes").DefaultValue = ""

            odt_DayTable.Columns.Add().ColumnName = "FromTime"
            odt_DayTable.Columns.Item("FromTime").DataType = GetType(Date)

            odt_DayTable.Columns.Add().ColumnName = "ToTime"
            odt_DayTable.Columns.Item("ToTime").DataType = GetType(Date)

            odt_DayTable.Columns.Add().ColumnName = "TmdNoOfHours"
            odt_DayTable.Columns.Item("TmdNoOfHours").DataType = GetType(Double)
            odt_DayTable.Columns.Item("TmdNoOfHours").DefaultValue = 0

            odt_DayTable.Columns.Add().ColumnName = "ProjectID"
            odt_DayTable.Columns.Item("ProjectID").DataType = GetType(Long)
            odt_DayTable.Columns.Item("ProjectID").DefaultValue = 0

            odt_DayTable.Columns.Add().ColumnName = "ProjectName"
            odt_DayTable.Columns.Item("ProjectName").DataType = GetType(String)
            odt_DayTable.Columns.Item("ProjectName").DefaultValue = ""

            odt_DayTable.Columns.Add().ColumnName = "WorkID"
            odt_DayTable.Columns.Item("WorkID").DataType = GetType(Long)
            odt_DayTable.Columns.Item("WorkID").DefaultValue = 0

            odt_DayTable.Columns.Add().ColumnName = "WorkName"
            odt_DayTable.Columns.Item("WorkName").DataType = GetType(String)
            odt_DayTable.Columns.Item("WorkName").DefaultValue = ""

            odt_DayTable.Columns.Add().ColumnName = "TaskID"
            odt_DayTable.Columns.Item("TaskID").DataType = GetType(Long)
            odt_DayTable.Columns.Item("TaskID").DefaultValue = 0

            odt_DayTable.Columns.Add().ColumnName = "TaskName"
            odt_DayTable.Columns.Item("TaskName").DataType = GetType(String)
            odt_DayTable.Columns.Item("TaskName").DefaultValue = ""

            odt_DayTable.Columns.Add().ColumnName = "tsIncludeInWrkHrs"
            odt_DayTable.Columns.Item("tsIncludeInWrkHrs").DataType = GetType(Boolean)
            odt_DayTable.Columns.Item("tsIncludeInWrkHrs").DefaultValue = False

            odt_DayTable.Columns.Add().ColumnName = "SubTaskID"
            odt_DayTable.Columns.Item("SubTaskID").DataType = GetType(Long)
            odt_DayTable.Columns.Item("SubTaskID").DefaultValue = 0

            odt_DayTable.Columns.Add().ColumnName = "SubTaskName"
            odt_DayTable.Columns.Item("SubTaskName").DataType = GetType(String)
            odt_DayTable.Columns.Item("SubTaskName").DefaultValue = ""

            ' IsDeleted lets a row be flagged as removed while staying in the table.
            odt_DayTable.Columns.Add().ColumnName = "IsDeleted"
            odt_DayTable.Columns.Item("IsDeleted").DataType = GetType(Boolean)
            odt_DayTable.Columns.Item("IsDeleted").DefaultValue = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Shows or hides the side panel groups from three feature flags: group 1 follows DMSEnable,
    ''' group 2 follows LinkEnable and group 3 follows FTPEnable. Group 0 is never touched.
    ''' Reordering the groups would tie the flags to the wrong panels.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Try
            If LinkEnable = True Then
                Me.uebMyTimesheet.Groups.Item(2).Visible = True
            Else
                Me.uebMyTimesheet.Groups.Item(2).Visible = False
            End If

            If FTPEnable = True Then
                Me.uebMyTimesheet.Groups.Item(3).Visible = True
            Else
                Me.uebMyTimesheet.Groups.Item(3).Visible = False
            End If

            If DMSEnable = True Then
                Me.uebMyTimesheet.Groups.Item(1).Visible = True
            Else
                Me.uebMyTimesheet.Groups.Item(1).Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the timesheet id for the calendar's active day and the current employee and stores
    ''' it in wl_TmID, which wp_FillLink, wp_FillAttachment and wp_FillFTP then read.
    ''' </summary>
    Private Sub wp_GetTmID()
        Dim objConBuilder As New ClsConditionBuilder
        Dim ls_SQL As String
        Try
            Dim ldt_Date As String

            ' The active day is passed as a yyyy-MM-dd string, and the builder is told to treat it
            ' as a date.
            ldt_Date = Format(Me.umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")
            ls_SQL = "SELECT tmID FROM Timesheet"

            objConBuilder.BaseQuery = ls_SQL
            objConBuilder.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ldt_Date, Nothing, True)
            objConBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, Nothing, True)
            ls_SQL = objConBuilder.GetQuery()

            wl_TmID = clsDataStore.Access.GetSingleValue(ls_SQL)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Finds a submission for the employee whose period covers the active day (stmFromDate &lt;=
    ''' day &lt;= stmToDate) and whose status is Submit, Approved or Rejected, then shows the
    ''' matching status label.
    ''' </summary>
    Private Sub wp_GetStmID()
        Dim objConBuilder As New ClsConditionBuilder
        Dim ldt_Date As String
        Dim ls_SQL As String
        Try

            ldt_Date = Format(Me.umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            ls_SQL = "SELECT stmID FROM SubmitTimesheet  WHERE (stmStatus_syscID = " & StatusOptions.Submit & " OR stmStatus_syscID = " & StatusOptions.Approved & " OR stmStatus_syscID = " & StatusOptions.Rejected & ")"

            objConBuilder.BaseQuery = ls_SQL
            objConBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, Nothing, True)
            objConBuilder.Add("stmToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, ldt_Date, Nothing, True)
            objConBuilder.Add("stmFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, ldt_Date, Nothing, True)
            ls_SQL = objConBuilder.GetQuery()
            wl_stmID = clsDataStore.Access.GetSingleValue(ls_SQL)
            ' Only when a submission id is found is the same query run again, this time to read
            ' its status.
            If wl_stmID <> 0 Then

                objConBuilder = New ClsConditionBuilder

                ls_SQL = "SELECT stmStatus_syscID FROM SubmitTimesheet  WHERE (stmStatus_syscID = " & StatusOptions.Submit & " OR stmStatus_syscID = " & StatusOptions.Approved & " OR stmStatus_syscID = " & StatusOptions.Rejected & ")"

                objConBuilder.BaseQuery = ls_SQL
                objConBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, Nothing, True)
                objConBuilder.Add("stmToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, ldt_Date, Nothing, True)
                objConBuilder.Add("stmFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, ldt_Date, Nothing, True)
                ls_SQL = objConBuilder.GetQuery()
                wl_StatusID = clsDataStore.Access.GetSingleValue(ls_SQL)
                ' At most one of the three labels ends up visible. For example, an Approved status
                ' shows lblStatusApproved and hides the other two, while any other value hides all
                ' three.
                If wl_StatusID = StatusOptions.Submit Then
                    Me.lblStatus.Visible = True
                    Me.lblStatusApproved.Visible = False
                    Me.lblStatusRejected.Visible = False
                ElseIf wl_StatusID = StatusOptions.Approved Then
                    Me.lblStatusApproved.Visible = True
                    Me.lblStatus.Visible = False
                    Me.lblStatusRejected.Visible = False
                ElseIf wl_StatusID = StatusOptions.Rejected Then
                    Me.lblStatusRejected.Visible = True
                    Me.lblStatus.Visible = False
                    Me.lblStatusApproved.Visible = False
                Else
                    Me.lblStatus.Visible = False
                    Me.lblStatusApproved.Visible = False
                    Me.lblStatusRejected.Visible = False
                End If
            Else
                Me.lblStatus.Visible = False
                Me.lblStatusApproved.Visible = False
                Me.lblStatusRejected.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Binds the link grid to the LinkTimesheet rows for wl_TmID. This gives the right rows only
    ''' after wp_GetTmID has run for the current day.
    ''' </summary>
    Private Sub wp_FillLink()
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT ltmID,tmID,ltmFilePath,ltmFileName,ltmNotes  FROM LinkTimesheet WHERE tmID = " & wl_TmID
            Me.grdLink.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Binds the attachment grid to the AttachmentTimesheet rows for the timesheet id in wl_TmID.
    ''' </summary>
    Private Sub wp_FillAttachment()
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT atmID,tmID,atmFileName,atmNotes  FROM AttachmentTimesheet WHERE tmID = " & wl_TmID
            Me.grdAttachment.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Binds the FTP grid to the FtpTimesheet rows for wl_TmID. Each call replaces the grid's data
    ''' source with a newly filled table.
    ''' </summary>
    Private Sub wp_FillFTP()
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT ftmID,tmID,ftmFileName,ftmNotes  FROM FtpTimesheet WHERE tmID = " & wl_TmID
            Me.grdFTP.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub
#End Region

End Class
