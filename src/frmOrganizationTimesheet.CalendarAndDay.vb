' Drives the calendar and per-day side of the organization timesheet form: it builds an employee
' tree split into current and former staff, styles the days of a month calendar from timesheet,
' holiday and leave queries for the employee in wl_EmpID, and loads the data tied to the active
' day. Calendar styling works for one month and year: day looks are reset and days with timesheet
' entries turn bold, then holidays are coloured orange and accepted leave green. The timesheet id
' for the active day is stored in wl_TmID, which the link, attachment and FTP grid loaders read,
' so that lookup has to run first. Each method catches its own exceptions and shows them in a
' message box instead of passing them to the caller.
Imports Infragistics.Win.UltraWinSchedule

Partial Public Class frmOrganizationTimesheet
    Inherits System.Windows.Forms.Form
    Implements IMaster

#Region "Methods Implementation - Page Implementation"
#Region "Private Methods"

#Region "Generic Methods"
#End Region

#End Region
#End Region


 
    ''' <summary>
    ''' Timesheet id for the calendar's active day, set by wp_GetTmID and used as the filter by
    ''' wp_FillLink, wp_FillAttachment and wp_FillFTP.
    ''' </summary>
    Private wl_TmID As Int64
    ''' <summary>
    ''' Status code of the submitted timesheet period that covers the active day, set by wp_GetStmID
    ''' to pick which status label is shown.
    ''' </summary>
    Private wl_StatusID As Int64
    ''' <summary>
    ''' Id of the submitted timesheet period that covers the active day; in wp_GetStmID a zero value
    ''' hides all three status labels and skips the status query.
    ''' </summary>
    Private wl_stmID As Int64
    ''' <summary>
    ''' Inclusive day count of the leave request being marked, worked out in wp_MkLvGreen as the day
    ''' difference plus one.
    ''' </summary>
    Private wl_NoOfDays As Int64

#Region "Form Control Events"
#End Region

    ''' <summary>
    ''' Moves the month view forward by one month, showing a wait cursor meanwhile; the cursor is
    ''' set back after the Try block, so it is restored even when the action throws.
    ''' </summary>
    Private Sub btnNxtMnth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtMnth.Click
        Cursor = Cursors.WaitCursor
        Try
            umvmMonth.PerformAction(MonthViewMulti.MonthViewMultiAction.NextMonth)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Fills tvOrgTimesheet with two roots, "Organization View" and "Ex Employee"; employees with
    ''' no leave date go under the first and the rest under the second. Each employee node's Tag
    ''' holds its empID for later lookups, and the name sort in the query sets the order of the
    ''' child nodes.
    ''' </summary>
    Private Sub wp_CreateTreeView()
        Dim dt As New DataTable
        Dim rtn As Windows.Forms.TreeNode
        Dim sql As String
        Dim wna_Org As Windows.Forms.TreeNode
        Dim wna_DelEmp, wna_Emp As Windows.Forms.TreeNode
        Dim rowDept As DataRow

        Try
            wna_Org = tvOrgTimesheet.Nodes.Add("Organization View")
            ' Tag 0 on the organization root tells it apart from employee nodes, whose Tag is an
            ' empID.
            wna_Org.Tag = 0

            wna_DelEmp = New Windows.Forms.TreeNode
            wna_DelEmp = tvOrgTimesheet.Nodes.Add("ExEmployee")
            wna_DelEmp.Text = "Ex Employee"

            sql = "" + _
                       "SELECT empID,empName,empLeaveDate FROM Employee " + _
                        " ORDER BY empName "
            dt = clsDataStore.Access.FillStatement(sql)

            ' A null empLeaveDate is the only test used to tell current staff from ex-employees.
            For Each rowDept In dt.Rows
                If IsDBNull(rowDept("empLeaveDate")) Then
                    ' The node is added with the id as its text and then renamed, so the visible
                    ' label is the name while the Tag carries the id.
                    rtn = wna_Org.Nodes.Add(rowDept("empID"))
                    rtn.Text = rowDept("empName")
                    rtn.Tag = rowDept("empID")
                Else
                    wna_Emp = wna_DelEmp.Nodes.Add(rowDept("empID"))
                    wna_Emp.Text = rowDept("empName")
                    wna_Emp.Tag = rowDept("empID")
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Bolds every day of the given month and year on which the current employee has timesheet
    ''' rows. GROUP BY TmDate returns one row per distinct date, so a day with several entries is
    ''' styled once.
    ''' </summary>
    Private Sub wp_ActiveTable(ByVal Mnth As Integer, ByVal year As Int64)
        Dim dr As DataRow
        Dim doa As DateTime
        Dim dt As New DataTable
        Dim str As String
        Dim dapp As New Infragistics.Win.Appearance

        Try

            str = " SELECT TmDate From TimeSheet " + _
                 " WHERE Month(TmDate)=" & Mnth & _
                " AND empID=" & wl_EmpID & " AND Year(TmDate)=" & year & _
                " Group By TmDate"

            clsDataStore.Access.FillStatement(str, dt)

            ' The day looks are reset first, so earlier styling is always cleared.
            umvmMonth.CalendarLook.DaysOfYearLook.Reset()

            For Each dr In dt.Rows
                ' All matching days share the one Appearance object dapp, so a later change to
                ' dapp would affect each of them.
                dapp.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                doa = dr("TmDate")
                UltraCalendarLook1.DaysOfYearLook(doa).Appearance = dapp
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            dr = Nothing
            dapp = Nothing

        End Try


    End Sub

    ''' <summary>
    ''' Colours the employee's holidays dark orange. The joins go from HolidayList through Holiday
    ''' to Employee on hlID, so the dates come from the holiday list tied to the employee, and the
    ''' WHERE clause filters by month and employee.
    ''' </summary>
    Private Sub wp_ActiveHoliday(ByVal Mnth As Integer, ByVal year As Int64)
        Dim dr As DataRow
        Dim dt As New DataTable
        Dim str As String

        Try

            str = "SELECT hllDate FROM " + _
                "(HolidayList " + _
                " LEFT JOIN Holiday ON Holiday.hlID = HolidayList.hlID)" + _
                " LEFT JOIN Employee ON Holiday.hlID = Employee.hlID " + _
                " WHERE MONTH(hllDate) = " & Mnth & " AND empID = " & wl_EmpID

            clsDataStore.Access.FillStatement(str, dt)

            For Each dr In dt.Rows
                UltraCalendarLook1.GetDayLook(CDate(dr("HllDate")), True).Appearance.ForeColor = Color.DarkOrange
            Next dr

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Marks the employee's leave in green in two passes: every day of each accepted leave request
    ''' that overlaps the month, then each timesheet day that has an lvID. wp_GetReqLeaveID is
    ''' called once both passes are done.
    ''' </summary>
    Private Sub wp_ActiveLeave(ByVal Mnth As Integer, ByVal year As Int64)
        Dim dr, drLeave As DataRow
        Dim dt, dtTimesheet As New DataTable
        Dim str As String

        Try
            ' Requests that overlap this month and year are read, including those that start in an
            ' earlier month. Days of such a request that run into the next month are still marked.
            str = "SELECT rlID,rlFromDate,rlToDate FROM RequestLeave " + _
            " WHERE (YEAR(rlFromDate) * 12 + MONTH(rlFromDate)) <= " & (year * 12 + Mnth) & _
            " AND (YEAR(rlToDate) * 12 + MONTH(rlToDate)) >= " & (year * 12 + Mnth) & _
            " AND rlStatus_syscID = " & EnumStatus.radAccept & _
            " AND empID = " & wl_EmpID
            clsDataStore.Access.FillStatement(str, dt)

            For Each drLeave In dt.Rows
                ' wp_MkLvGreen takes its request id from the field wl_ReqLeave rather than a
                ' parameter, so the field has to be set before each call.
                wl_ReqLeave = drLeave("rlID")
                wp_MkLvGreen()
            Next

            str = "SELECT Tmdate FROM Timesheet " + _
                  " WHERE MONTH(tmDate) = " & Mnth & " AND YEAR(Tmdate) = " & year & _
                  " AND lvID IS NOT NULL AND empID = " & wl_EmpID

            clsDataStore.Access.FillStatement(str, dtTimesheet)

            ' Timesheet days booked as leave become green but not bold, unlike the request days
            ' coloured by wp_MkLvGreen.
            For Each dr In dtTimesheet.Rows
                UltraCalendarLook1.GetDayLook(CDate(dr("Tmdate")), True).Appearance.ForeColor = Color.Green
            Next dr

            If dtTimesheet.Rows.Count = 0 Then

            End If

            wp_GetReqLeaveID()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Lists every calendar day of the leave request in wl_ReqLeave in odt_LeaveDate, then makes
    ''' each day green and bold. The day span comes from a date-difference query built by
    ''' ClsFieldParser, and the start date comes from a second query.
    ''' </summary>
    Private Sub wp_MkLvGreen()
        Dim str As String
        Dim doaLvDate As Date
        Dim i As Integer
        Dim drRow As DataRow
        Dim drLeaveDate As DataRow

        Try

            str = "SELECT " + ClsFieldParser.datediffformat(ClsFieldParser.DateInterval.day, _
            "rlFromDate", "rlToDate") _
            + " FROM RequestLeave WHERE rlID = " & wl_ReqLeave

            wl_NoOfDays = clsDataStore.Access.GetSingleValue(str)

            If wl_NoOfDays = 0 Then

            End If

            'FOR INCLUDING THE DAY IN D/B
            wl_NoOfDays = wl_NoOfDays + 1

            str = "SELECT rlFromDate FROM RequestLeave WHERE rlID = " & wl_ReqLeave
            doaLvDate = clsDataStore.Access.GetSingleValue(str)

            ' odt_LeaveDate is rebuilt on every call, so it only ever holds the days of the latest
            ' request processed.
            odt_LeaveDate = New DataTable

            With odt_LeaveDate
                .Columns.Add().ColumnName = "Date"
                .Columns("Date").DataType = GetType(Date)
            End With

            ' Rows run from the start date for wl_NoOfDays days, so the last row is the request's
            ' end date.
            For i = 0 To wl_NoOfDays - 1
                drLeaveDate = odt_LeaveDate.NewRow
                drLeaveDate("Date") = doaLvDate.AddDays(i)
                odt_LeaveDate.Rows.Add(drLeaveDate)
            Next

            If odt_LeaveDate.Rows.Count > 0 Then
                For Each drRow In odt_LeaveDate.Rows
                    UltraCalendarLook1.GetDayLook(CDate(drRow("Date")), True).Appearance.ForeColor = Color.Green
                    UltraCalendarLook1.GetDayLook(CDate(drRow("Date")), True).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                Next
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Delegates to wp_ActiveTable with the form-level wi_Month and wl_Year, so those fields must
    ''' hold the month to style before this is called.
    ''' </summary>
    Private Sub wp_ActiveAppointment()

        Try
            Dim lng_Year As Int64
            Dim ii_mnth As Integer

            lng_Year = Today.Year
            ii_mnth = Today.Month

            wp_ActiveTable(wi_Month, wl_Year)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try


    End Sub

    ''' <summary>
    ''' Delegates to the two-argument wp_ActiveHoliday with the form-level wi_Month and wl_Year.
    ''' </summary>
    Private Sub wp_ActiveHoliday()

        Try
            Dim lng_Year As Int64
            Dim ii_mnth As Integer

            lng_Year = Today.Year
            ii_mnth = Today.Month

            wp_ActiveHoliday(wi_Month, wl_Year)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Delegates to the two-argument wp_ActiveLeave with the form-level wi_Month and wl_Year.
    ''' </summary>
    Private Sub wp_ActiveLeave()

        Try
            Dim lng_Year As Int64
            Dim ii_mnth As Integer

            lng_Year = Today.Year
            ii_mnth = Today.Month
            
            wp_ActiveLeave(wi_Month, wl_Year)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try


    End Sub

  
    ''' <summary>
    ''' Builds the empty schema of odt_DayTable, which holds a day's entries with project, work,
    ''' task and subtask ids and names, times, hours and notes. Number, text and flag columns get
    ''' defaults (0, empty string, False), so a new row has no null in them; tmDate, FromTime and
    ''' ToTime have no default and start as DBNull.
    ''' </summary>
    Private Sub wp_DayTable()
        Try

            odt_DayTable = New DataTable

            With odt_DayTable
                .Columns.Add().ColumnName = "TshStaticID"

                .Columns("TshStaticID").DataType = GetType(Long)
                ' TshStaticID is the primary key and counts up from 1, giving each row a local id
                ' of its own whatever TmdID holds.
                .PrimaryKey = New DataColumn() {.Columns("TshStaticID")}
                .Columns("TshStaticID").AutoIncrement = True
                .Columns("TshStaticID").AutoIncrementSeed = 1

                .Columns.Add().ColumnName = "TmdID"
                .Columns("TmdID").DataType = GetType(Long)
                .Columns("TmdID").DefaultValue = 0

                .Columns.Add().ColumnName = "TmID"
                .Columns("TmID").DataType = GetType(Long)
                .Columns("TmID").DefaultValue = 0

                .Columns.Add().ColumnName = "tmDate"
                .Columns("tmDate").DataType = GetType(Date)

                .Columns.Add().ColumnName = "tmOTHours"
                .Columns("tmOTHours").DataType = GetType(Double)
                .Columns("tmOTHours").DefaultValue = 0

                .Columns.Add().ColumnName = "empID"
                .Columns("empID").DataType = GetType(Long)
                .Columns("empID").DefaultValue = 0

                .Columns.Add().ColumnName = "Notes"
                .Columns("Notes").DataType = GetType(String)
                .Columns("Notes").DefaultValue = ""

                .Columns.Add().ColumnName = "tmdtNotes"
                .Columns("tmdtNotes").DataType = GetType(String)
                .Columns("tmdtNotes").DefaultValue = ""

                .Columns.Add().ColumnName = "FromTime"
                .Columns("FromTime").DataType = GetType(Date)

                .Columns.Add().ColumnName = "ToTime"
                .Columns("ToTime").DataType = GetType(Date)

                .Columns.Add().ColumnName = "TmdNoOfHours"
                .Columns("TmdNoOfHours").DataType = GetType(Double)
                .Columns("TmdNoOfHours").DefaultValue = 0

                .Columns.Add().ColumnName = "ProjectID"
                .Columns("ProjectID").DataType = GetType(Long)
                .Columns("ProjectID").DefaultValue = 0

                .Columns.Add().ColumnName = "ProjectName"
                .Columns("ProjectName").DataType = GetType(String)
                .Columns("ProjectName").DefaultValue = ""

                .Columns.Add().ColumnName = "WorkID"
                .Columns("WorkID").DataType = GetType(Long)
                .Columns("WorkID").DefaultValue = 0

                .Columns.Add().ColumnName = "WorkName"
                .Columns("WorkName").DataType = GetType(String)
                .Columns("WorkName").DefaultValue = ""

                .Columns.Add().ColumnName = "TaskID"
                .Columns("TaskID").DataType = GetType(Long)
                .Columns("TaskID").DefaultValue = 0

                .Columns.Add().ColumnName = "TaskName"
                .Columns("TaskName").DataType = GetType(String)
                .Columns("TaskName").DefaultValue = ""

                .Columns.Add().ColumnName = "tsIncludeInWrkHrs"
                .Columns("tsIncludeInWrkHrs").DataType = GetType(Boolean)
                .Columns("tsIncludeInWrkHrs").DefaultValue = False

                .Columns.Add().ColumnName = "SubTaskID"
                .Columns("SubTaskID").DataType = GetType(Long)
                .Columns("SubTaskID").DefaultValue = 0

                .Columns.Add().ColumnName = "SubTaskName"
                .Columns("SubTaskName").DataType = GetType(String)
                .Columns("SubTaskName").DefaultValue = ""


                ' IsDeleted lets a row be flagged for deletion and stay in the table.
                .Columns.Add().ColumnName = "IsDeleted"
                .Columns("IsDeleted").DataType = GetType(Boolean)
                .Columns("IsDeleted").DefaultValue = False
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides the explorer-bar groups to match the edition flags: group 2 follows
    ''' LinkEnable, group 3 FTPEnable and group 1 DMSEnable.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Try
            If LinkEnable = True Then
                uebMyTimesheet.Groups(2).Visible = True
            Else
                uebMyTimesheet.Groups(2).Visible = False
            End If

            If FTPEnable = True Then
                uebMyTimesheet.Groups(3).Visible = True
            Else
                uebMyTimesheet.Groups(3).Visible = False
            End If

            If DMSEnable = True Then
                uebMyTimesheet.Groups(1).Visible = True
            Else
                uebMyTimesheet.Groups(1).Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the timesheet id for the employee on the calendar's active day and stores it in
    ''' wl_TmID for the grid loaders.
    ''' </summary>
    Private Sub wp_GetTmID()

        Dim cb As New ClsConditionBuilder
        Dim str As String
        Dim stmDate As String

        Try
            ' The active day is turned into a yyyy-MM-dd string before it is handed to the
            ' condition builder as a date value.
            stmDate = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            str = "SELECT tmID FROM Timesheet"
            cb.BaseQuery = str

            cb.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, stmDate, Nothing, True)
            cb.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, Nothing, True)

            str = cb.GetQuery

            wl_TmID = clsDataStore.Access.GetSingleValue(str)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            str = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Finds the submitted timesheet period whose range holds the active day (stmFromDate &lt;= day
    ''' &lt;= stmToDate) with status Submitted, Approved or Rejected, then shows the one status
    ''' label that matches it.
    ''' </summary>
    Private Sub wp_GetStmID()
        Dim cb As New ClsConditionBuilder
        Dim str, stmDate As String

        Try
            stmDate = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "yyyy-MM-dd")

            str = "SELECT stmID FROM SubmitTimesheet " & _
            " WHERE (stmStatus_syscID = " & EnumStatus.Submitted & _
            " OR stmStatus_syscID = " & EnumStatus.Approved & _
            " OR stmStatus_syscID = " & EnumStatus.Rejected & ")"

            cb.BaseQuery = str

            cb.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, Nothing, True)
            cb.Add("stmToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, stmDate, Nothing, True)
            cb.Add("stmFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, stmDate, Nothing, True)
            str = cb.GetQuery

            wl_stmID = clsDataStore.Access.GetSingleValue(str)

            ' The status is read with the same filters as the id, so it belongs to the period
            ' found above; a fresh builder is made so the first query's conditions are not carried
            ' over.
            If wl_stmID <> 0 Then
                cb = New ClsConditionBuilder
                str = "SELECT stmStatus_syscID FROM SubmitTimesheet " & _
                     " WHERE (stmStatus_syscID = " & EnumStatus.Submitted & _
                     " OR stmStatus_syscID = " & EnumStatus.Approved & _
                     " OR stmStatus_syscID = " & EnumStatus.Rejected & ")"

                cb.BaseQuery = str

                cb.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, Nothing, True)
                cb.Add("stmToDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, stmDate, Nothing, True)
                cb.Add("stmFromDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, stmDate, Nothing, True)

                str = cb.GetQuery

                wl_StatusID = clsDataStore.Access.GetSingleValue(str)
                ' At most one of the three status labels is left visible; any other status code
                ' hides all three.
                If wl_StatusID = EnumStatus.Submitted Then
                    lblStatus.Visible = True
                    lblStatusApproved.Visible = False
                    lblStatusRejected.Visible = False

                ElseIf wl_StatusID = EnumStatus.Approved Then
                    lblStatusApproved.Visible = True
                    lblStatus.Visible = False
                    lblStatusRejected.Visible = False

                ElseIf wl_StatusID = EnumStatus.Rejected Then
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
        End Try

    End Sub

    ''' <summary>
    ''' Binds grdLink to the link rows of the timesheet in wl_TmID, so wp_GetTmID needs to run first
    ''' for the active day.
    ''' </summary>
    Private Sub wp_FillLink()
        Dim str As String
        Try

            str = "SELECT ltmID,tmID,ltmFilePath,ltmFileName,ltmNotes " & _
            " FROM LinkTimesheet" & _
            " WHERE tmID = " & wl_TmID
            grdLink.DataSource = clsDataStore.Access.FillStatement(str)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            str = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Binds grdAttachment to the attachment rows of the timesheet in wl_TmID.
    ''' </summary>
    Private Sub wp_FillAttachment()
        Dim str As String
        Try

            str = "SELECT atmID,tmID,atmFileName,atmNotes " & _
            " FROM AttachmentTimesheet" & _
            " WHERE tmID = " & wl_TmID
            grdAttachment.DataSource = clsDataStore.Access.FillStatement(str)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            str = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Binds grdFTP to the FTP file rows of the timesheet in wl_TmID.
    ''' </summary>
    Private Sub wp_FillFTP()
        Dim str As String
        Try

            str = "SELECT ftmID,tmID,ftmFileName,ftmNotes " & _
            " FROM FtpTimesheet" & _
            " WHERE tmID = " & wl_TmID
            grdFTP.DataSource = clsDataStore.Access.FillStatement(str)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            str = Nothing
        End Try

    End Sub

#Region "Designer Code"

#Region "Designer Code"

#End Region


#End Region

End Class
