' Builds and runs the database query behind each report in the form's report tree, then shows the
' result in grdReports. wp_Query reads the selected tree node's Tag as a report number and sets
' lblText to the report title. It composes the SQL into the class-level ws_Query and fills a
' DataTable through clsDataStore.Access. Most reports join two halves with UNION ALL: rows for
' employees assigned to projects owned by the current user gl_EmpID, then the user's own rows. The
' timesheet, costing and leave reports then fill a Remarks column or day counts with further
' single-value lookups before the table is bound to the grid and wp_SetControlEdition is called.
Imports System.Data.OleDb
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frmPMReport
    Inherits System.Windows.Forms.Form
    Implements IMaster

#Region "Working Procedures"

    'This will select the particular query to run when user selects a specific report on the tree
    Private Sub wp_Query()
        ' Scratch text for the team lookup and for every per-row lookup below. The report
        ' statement itself goes into the class-level ws_Query, so after this method returns
        ' ws_Query still holds the SQL of the last report run.
        Dim strQuery As String = ""
        ' Each report family fills its own table: dt for the timesheet and costing reports, dt2
        ' for leave details, dt3 for leave summary, dtProject for estimated versus actual, and
        ' dtEmp for the team list. All are created new on each call, so a branch binds only rows
        ' its own query produced.
        Dim dt2 As New DataTable
        Dim dtEmp As New DataTable
        Dim dt As New DataTable
        Dim dtProject As New DataTable
        Dim dt3 As New DataTable
        ' Starting builder. The requested-leave passes replace it with a new instance for every
        ' row they look up.
        Dim objCondition As New ClsConditionBuilder
        Try
            ' The tag text is compared below against numeric Case labels, so a tag of "10" matches
            ' Case 10 through VB's string-to-number conversion. A non-numeric tag throws on the
            ' first comparison, and a missing selection makes SelectedNode Nothing and throws
            ' here. Both land in the Catch block, which shows the message.
            Dim strReportID As String = CStr(tvMyReports.SelectedNode.Tag)

            ' Team lookup: distinct ids of employees linked through EmployeeProject to any project
            ' whose Project.empID is the current user. The same subquery is repeated inline in the
            ' team half of most reports below, so changing how the team is defined means changing
            ' each of those strings too. DISTINCT applies to the whole select list; the
            ' parentheses do not narrow it.
            strQuery = "SELECT DISTINCT(EmployeeProject.empID)  " & _
                            "FROM EmployeeProject  LEFT JOIN Project ON EmployeeProject.PMID = Project.PMID " & _
                            "WHERE Project.empID = " & gl_EmpID

            ' The one-argument form of FillStatement returns the filled table, the same form the
            ' simpler reports below bind straight to the grid.
            dtEmp = clsDataStore.Access.FillStatement(strQuery)

            ' The report number picks one branch. Numbers run in bands: 1 to 12 timesheet and
            ' costing, 21 and 22 leave, 31 holiday, 41 to 43 masters, 51 and 52 expenses, 61
            ' project. A number with no branch falls through and leaves the grid and the label
            ' untouched.
            Select Case strReportID
                Case 1 ' Timesheet - CM
                    ' The title is set before the query is built, so if building, running or
                    ' post-processing throws, the label already shows the new report while the
                    ' grid keeps its previous data source.
                    lblText.Text = "Timesheet - Current Month"

                    ' Team half then self half, joined by UNION ALL, each an inner grouped table A
                    ' under an outer select. A collapses an employee's detail lines for one date
                    ' into one row: earliest from-time, latest to-time, summed hours. For example,
                    ' 09:00-12:00 (3 h) and 13:00-18:00 (5 h) give Time In 09:00, Time Out 18:00
                    ' and 8 hours. HAVING keeps only tasks flagged as work hours. The self half
                    ' skips the Project join and tests Employee.empID. The leave and holiday ids
                    ' are carried out for the Remarks passes, and '' reserves the Remarks text
                    ' column.
                    ws_Query = "SELECT DISTINCT tmDate AS [Date],empName AS [Employee]," & _
                                ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm) & " AS [Time In]," & _
                                ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm) & " AS [Time Out],[No of Hours Worked],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                                " FROM (" & _
                                        " SELECT Timesheet.tmDate,Timesheet.empID,Employee.empName,MIN(tmdFromTime) AS FT," & _
                                        " MAX(tmdToTime) AS TT,SUM(tmdNoOfHours) AS [No of Hours Worked]," & _
                                        " lvID,lvType_syscID,rlID,hllID " & _
                                        " FROM (((TimesheetDetail " & _
                                        " LEFT JOIN Timesheet ON TimesheetDetail.tmID = Timesheet.tmID)" & _
                                        " LEFT JOIN Employee ON Timesheet.empID = Employee.empID)" & _
                                        " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID) " & _
                                            " LEFT JOIN Project ON Project.PMID = TimesheetDetail.PMID " & _
                                        " GROUP BY tmDate,Timesheet.empID,Employee.empName," & _
                                            " Task.tsIncludeInWrkHrs,lvID,lvType_syscID,rlID,hllID" & _
                                        " HAVING Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True) & "" & _
                                         " AND Timesheet.empID IN (SELECT DISTINCT(EmployeeProject.empID)" & _
                                            " FROM EmployeeProject LEFT JOIN Project ON Project.PMID = EmployeeProject.PMID" & _
                                            " WHERE Project.empID = " & gl_EmpID & "))" & _
                                " A " & _
                                " WHERE MONTH(tmDate) = Month(" & ClsValueParser.GetdbDate & ") AND YEAR(tmDate) = Year(" & ClsValueParser.GetdbDate & ") " & _
                                " UNION ALL " & _
                                " SELECT DISTINCT tmDate AS [Date],empName AS [Employee]," & _
                                ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm) & " AS [Time In]," & _
                                ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm) & " AS [Time Out],[No of Hours Worked],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                                " FROM (" & _
                                        " SELECT Timesheet.tmDate,Timesheet.empID,Employee.empName,MIN(tmdFromTime) AS FT," & _
                                        " MAX(tmdToTime) AS TT,SUM(tmdNoOfHours) AS [No of Hours Worked]," & _
                                        " lvID,lvType_syscID,rlID,hllID " & _
                                        " FROM ((TimesheetDetail " & _
                                        " LEFT JOIN Timesheet ON TimesheetDetail.tmID = Timesheet.tmID)" & _
                                        " LEFT JOIN Employee ON Timesheet.empID = Employee.empID)" & _
                                        " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID " & _
                                        " GROUP BY tmDate,Timesheet.empID,Employee.empName," & _
                                            " Task.tsIncludeInWrkHrs,Employee.empID,lvID,lvType_syscID,rlID,hllID" & _
                                        " HAVING Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True) & "" & _
                                        " AND Employee.empID = " & gl_EmpID & ") A " & _
                                " WHERE MONTH(tmDate) = Month(" & ClsValueParser.GetdbDate & ") AND YEAR(tmDate) = Year(" & ClsValueParser.GetdbDate & ") "

                    ' The month filter compares the month and the year of tmDate with those of
                    ' the database date.
                    clsDataStore.Access.FillStatement(ws_Query, dt)

                    ' First Remarks pass: each row carrying a holiday id gets that holiday's name.
                    ' The three passes run in a fixed order that sets precedence: holiday first,
                    ' then a recorded leave replaces it, and a requested-leave name fills only
                    ' what is still blank. Reordering the loops changes which text a row shows.
                    For Each r As DataRow In dt.Rows
                        If Not IsDBNull(r.Item("hllID")) Then
                            ' The id is concatenated into the SQL as a bare number. This line is
                            ' reached only when hllID is not DBNull, so a value always follows the
                            ' equals sign.
                            strQuery = "SELECT hllName FROM HolidayList WHERE hllID = " & r.Item("hllID")

                            ' IIf is an ordinary function, so both GetSingleValue calls run before
                            ' it chooses. The first result is tested for DBNull, and when it is
                            ' not null the second result is stored. A null name becomes an empty
                            ' string, which the next test skips.
                            Dim strHoliday As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strQuery)), "", clsDataStore.Access.GetSingleValue(strQuery))
                            If strHoliday <> "" Then
                                ' Remarks starts as the '' literal from the query, so in this
                                ' first pass the test holds for every row. It only matters if
                                ' another pass is moved ahead of this one.
                                If r.Item("Remarks") = "" Then
                                    r.Item("Remarks") = strHoliday
                                End If
                            End If
                        End If
                    Next

                    ' Second pass: a leave recorded on the row outranks a holiday. Whenever the
                    ' Leave lookup returns a name, it overwrites Remarks without checking what is
                    ' already there.
                    For Each r As DataRow In dt.Rows
                        If Not IsDBNull(r.Item("lvID")) Then
                            strQuery = "SELECT lvName FROM Leave WHERE lvID = " & r.Item("lvID")

                            ' Same double-call IIf pattern as the holiday lookup. A missing leave
                            ' row or a null name gives an empty string and leaves Remarks as the
                            ' first pass set it.
                            Dim strLeave As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strQuery)), "", clsDataStore.Access.GetSingleValue(strQuery))
                            If strLeave <> "" Then
                                ' The system-child value HalfDay marks a half-day leave, shown
                                ' with an (h) suffix; for example, a leave named Casual shows as
                                ' Casual(h). Any other type shows the bare name.
                                If r.Item("lvType_syscID") = eSysChild.HalfDay Then
                                    r.Item("Remarks") = strLeave & "(h)"
                                Else
                                    r.Item("Remarks") = strLeave
                                End If
                            End If
                        End If
                    Next

                    ' Third pass: rows tied to a leave request get the leave name found through
                    ' the request's type and the row's date. The name is used only where the first
                    ' two passes left Remarks blank.
                    For Each r As DataRow In dt.Rows
                        If Not IsDBNull(r.Item("rlID")) Then
                            strQuery = "SELECT rlType_usrcID FROM RequestLeave WHERE rlID = " & r.Item("rlID")

                            ' The request's type id, read from RequestLeave.rlType_usrcID. A null
                            ' type or a missing request becomes 0, and that 0 is still used in the
                            ' next query.
                            Dim iReqLeaveID As Long = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strQuery)), 0, clsDataStore.Access.GetSingleValue(strQuery))

                            ' A new builder for each row, so each lookup starts from this row's
                            ' base query and date condition alone.
                            objCondition = New ClsConditionBuilder

                            ' Finds a leave name by joining Timesheet to its request and the
                            ' request's type to Leave, limited to the type id just read. The id is
                            ' concatenated as a number; the date restriction is added through the
                            ' builder below.
                            strQuery = "SELECT lvName FROM (Timesheet LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID) " & _
                                       "LEFT JOIN Leave ON Leave.lvID = RequestLeave.rlType_usrcID " & _
                                       "WHERE rlType_usrcID = " & iReqLeaveID & ""
                            objCondition.BaseQuery = strQuery
                            ' Adds an equality test on tmDate against this row's Date value,
                            ' tagged DateType so the builder handles the value as a date.
                            objCondition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, r.Item("Date"))
                            ' GetQuery returns the base query combined with the added condition,
                            ' and the result becomes the statement for the lookup.
                            strQuery = objCondition.GetQuery()
                            ' The first lvName returned is used. No match or a null name becomes
                            ' an empty string.
                            Dim strReqLeave As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strQuery)), "", clsDataStore.Access.GetSingleValue(strQuery))
                            ' Written only while Remarks is still blank, so holiday and
                            ' recorded-leave text from the earlier passes is kept. An empty lookup
                            ' writes '' and the row looks unchanged.
                            If r.Item("Remarks") = "" Then
                                r.Item("Remarks") = strReqLeave
                            End If
                        End If
                    Next

                    ' Bound only after all three passes, so the grid receives finished Remarks.
                    ' The helper columns lvID, lvType_syscID, rlID and hllID stay in the table.
                    grdReports.DataSource = dt

                    ' Called once the data source is set. Every branch that binds a post-processed
                    ' table calls it; the branches that bind straight from FillStatement do not.
                    wp_SetControlEdition()
                Case 2 ' Timesheet - LM
                    lblText.Text = "Timesheet - Last Month"


                    ' Same shape as the current-month report; only the outer date test differs.
                    ' The database date is shifted back one month with DbDateAdd, and both month
                    ' and year are taken from that shifted date. So when the database date falls
                    ' in January, the filter selects month 12 of the previous year, not December
                    ' of the current year.
                    ws_Query = "SELECT DISTINCT tmDate AS [Date],empName AS [Employee]," & _
                                    ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm) & " AS [Time In]," & _
                                    ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm) & " AS [Time Out],[No of Hours Worked],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                                " FROM (" & _
                                        " SELECT Timesheet.tmDate,Timesheet.empID,Employee.empName,MIN(tmdFromTime) AS FT," & _
                                        " MAX(tmdToTime) AS TT,SUM(tmdNoOfHours) AS [No of Hours Worked],lvID,lvType_syscID,rlID,hllID " & _
                                        " FROM (((TimesheetDetail " & _
                                        " LEFT JOIN Timesheet ON TimesheetDetail.tmID = Timesheet.tmID)" & _
                                        " LEFT JOIN Employee ON Timesheet.empID = Employee.empID)" & _
                                        " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID) " & _
                                            " LEFT JOIN Project ON Project.PMID = TimesheetDetail.PMID " & _
                                        " GROUP BY tmDate,Timesheet.empID,Employee.empName," & _
                                            " Task.tsIncludeInWrkHrs,lvID,lvType_syscID,rlID,hllID " & _
                                        " HAVING Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True) & "" & _
                                         " AND Timesheet.empID IN (SELECT DISTINCT(EmployeeProject.empID)" & _
                                            " FROM EmployeeProject LEFT JOIN Project ON Project.PMID = EmployeeProject.PMID" & _
                                            " WHERE Project.empID = " & gl_EmpID & "))" & _
                                " A WHERE MONTH(tmDate) = " & ClsFieldParser.DbDatePart(ClsFieldParser.DateInterval.month, ClsFieldParser.DbDateAdd(ClsFieldParser.DateInterval.month, -1, ClsValueParser.GetdbDate)) & " AND YEAR(tmDate) = Year(" & ClsFieldParser.DbDateAdd(ClsFieldParser.DateInterval.month, -1, ClsValueParser.GetdbDate) & ")" & "" & _
                                " UNION ALL " & _
                                "SELECT DISTINCT tmDate AS [Date],empName AS [Employee]," & _
                                ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm) & " AS [Time In]," & _
                                ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm) & " AS [Time Out],[No of Hours Worked],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                                " FROM (" & _
                                        " SELECT Timesheet.tmDate,Timesheet.empID,Employee.empName,MIN(tmdFromTime) AS FT," & _
                                        " MAX(tmdToTime) AS TT,SUM(tmdNoOfHours) AS [No of Hours Worked],lvID,lvType_syscID,rlID,hllID " & _
                                        " FROM ((TimesheetDetail " & _
                                        " LEFT JOIN Timesheet ON TimesheetDetail.tmID = Timesheet.tmID)" & _
                                        " LEFT JOIN Employee ON Timesheet.empID = Employee.empID)" & _
                                        " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID " & _
                                        " GROUP BY tmDate,Timesheet.empID,Employee.empName," & _
                                            " Task.tsIncludeInWrkHrs,Employee.empID,lvID,lvType_syscID,rlID,hllID " & _
                                        " HAVING Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True) & "" & _
                                        " AND Employee.empID = " & gl_EmpID & ") A WHERE MONTH(tmDate) = " & ClsFieldParser.DbDatePart(ClsFieldParser.DateInterval.month, ClsFieldParser.DbDateAdd(ClsFieldParser.DateInterval.month, -1, ClsValueParser.GetdbDate)) & " AND YEAR(tmDate) = Year(" & ClsFieldParser.DbDateAdd(ClsFieldParser.DateInterval.month, -1, ClsValueParser.GetdbDate) & ")"

                    ' Fills dt from the last-month statement. The passes below repeat the
                    ' current-month post-processing with the same holiday, recorded-leave,
                    ' requested-leave precedence.
                    clsDataStore.Access.FillStatement(ws_Query, dt)

                    ' Holiday names go into Remarks first; a missing or null name leaves the row
                    ' as the query returned it.
                    For Each r As DataRow In dt.Rows
                        If Not IsDBNull(r.Item("hllID")) Then
                            strQuery = "SELECT hllName FROM HolidayList WHERE hllID = " & r.Item("hllID")

                            Dim strHoliday As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strQuery)), "", clsDataStore.Access.GetSingleValue(strQuery))
                            If strHoliday <> "" Then
                                If r.Item("Remarks") = "" Then
                                    r.Item("Remarks") = strHoliday
                                End If
                            End If
                        End If
                    Next

                    ' A recorded leave replaces any holiday text, adding (h) when the leave type
                    ' is HalfDay.
                    For Each r As DataRow In dt.Rows
                        If Not IsDBNull(r.Item("lvID")) Then
                            strQuery = "SELECT lvName FROM Leave WHERE lvID = " & r.Item("lvID")

                            Dim strLeave As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strQuery)), "", clsDataStore.Access.GetSingleValue(strQuery))
                            If strLeave <> "" Then
                                If r.Item("lvType_syscID") = eSysChild.HalfDay Then
                                    r.Item("Remarks") = strLeave & "(h)"
                                Else
                                    r.Item("Remarks") = strLeave
                                End If
                            End If
                        End If
                    Next

                    ' Requested leave is resolved from the request's type plus this row's date and
                    ' written only into still-blank Remarks.
                    For Each r As DataRow In dt.Rows
                        If Not IsDBNull(r.Item("rlID")) Then
                            strQuery = "SELECT rlType_usrcID FROM RequestLeave WHERE rlID = " & r.Item("rlID")

                            ' A null or missing request type falls back to 0 and is still passed
                            ' on to the leave-name query.
                            Dim iReqLeaveID As Long = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strQuery)), 0, clsDataStore.Access.GetSingleValue(strQuery))

                            ' A fresh builder per row, as in the current-month pass, so only this
                            ' row's date condition is added.
                            objCondition = New ClsConditionBuilder

                            strQuery = "SELECT lvName FROM (Timesheet LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID) " & _
                                       "LEFT JOIN Leave ON Leave.lvID = RequestLeave.rlType_usrcID " & _
                                       "WHERE rlType_usrcID = " & iReqLeaveID & ""
                            objCondition.BaseQuery = strQuery
                            ' The Date column, the outer alias of tmDate, supplies the date the
                            ' leave name must match.
                            objCondition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, r.Item("Date"))
                            strQuery = objCondition.GetQuery()
                            Dim strReqLeave As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strQuery)), "", clsDataStore.Access.GetSingleValue(strQuery))
                            If r.Item("Remarks") = "" Then
                                r.Item("Remarks") = strReqLeave
                            End If
                        End If
                    Next

                    ' Bound after all three passes, then wp_SetControlEdition runs as for the
                    ' other tables carrying the helper id columns.
                    grdReports.DataSource = dt

                    wp_SetControlEdition()
                Case 3 'Timesheet - AM
                    lblText.Text = "Timesheet - All Month"

                    ' No month or year test: both halves return every grouped timesheet day on
                    ' record, for the team and for the current user. The result grows with the
                    ' whole timesheet history, and each row with an id set triggers its own
                    ' lookups in the passes below. Grouping, the work-hours filter and the time
                    ' formatting match the monthly reports.
                    ws_Query = "SELECT DISTINCT tmDate AS [Date],empName AS [Employee]," & _
                               ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm) & " AS [Time In]," & _
                               ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm) & " AS [Time Out],[No of Hours Worked],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                               " FROM (" & _
                                   " SELECT Timesheet.tmDate,Timesheet.empID,Employee.empName," & _
                                   " MIN(tmdFromTime) AS FT, MAX(tmdToTime) AS TT,SUM(tmdNoOfHours) AS [No of Hours Worked]," & _
                                   " lvID,lvType_syscID,rlID,hllID " & _
                                   " FROM (((TimesheetDetail " & _
                                   " LEFT JOIN Timesheet ON TimesheetDetail.tmID = Timesheet.tmID)" & _
                                   " LEFT JOIN Employee ON Timesheet.empID = Employee.empID) " & _
                                   " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID) " & _
                                        " LEFT JOIN Project ON Project.PMID = TimesheetDetail.PMID " & _
                                   " GROUP BY tmDate,Timesheet.empID,Employee.empName," & _
                                   " Task.tsIncludeInWrkHrs,lvID,lvType_syscID,rlID,hllID " & _
                                   " HAVING Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True) & "" & _
                                   " AND Timesheet.empID IN (SELECT DISTINCT(EmployeeProject.empID)" & _
                                   " FROM EmployeeProject LEFT JOIN Project ON Project.PMID = EmployeeProject.PMID" & _
                                   " WHERE Project.empID = " & gl_EmpID & ")) A " & _
                               " UNION ALL " & _
                                " SELECT DISTINCT tmDate AS [Date],empName AS [Employee]," & _
                               ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm) & " AS [Time In]," & _
                               ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm) & " AS [Time Out],[No of Hours Worked],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                               " FROM (" & _
                                   " SELECT Timesheet.tmDate,Timesheet.empID,Employee.empName," & _
                                   " MIN(tmdFromTime) AS FT, MAX(tmdToTime) AS TT,SUM(tmdNoOfHours) AS [No of Hours Worked]," & _
                                   " lvID,lvType_syscID,rlID,hllID " & _
                                   " FROM ((TimesheetDetail " & _
                                   " LEFT JOIN Timesheet ON TimesheetDetail.tmID = Timesheet.tmID)" & _
                                   " LEFT JOIN Employee ON Timesheet.empID = Employee.empID) " & _
                                   " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID " & _
                                   " GROUP BY tmDate,Timesheet.empID,Employee.empName," & _
                                   " Task.tsIncludeInWrkHrs,Employee.empID,lvID,lvType_syscID,rlID,hllID " & _
                                   " HAVING Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True) & "" & _
                                   " AND Employee.empID = " & gl_EmpID & ") A "

                    ' Fills dt with every grouped day. The passes below fill Remarks in the same
                    ' holiday, recorded-leave, requested-leave order.
                    clsDataStore.Access.FillStatement(ws_Query, dt)

                    ' Holiday pass: a non-null holiday id whose name is found sets Remarks on a
                    ' row that is still blank.
                    For Each r As DataRow In dt.Rows
                        If Not IsDBNull(r.Item("hllID")) Then
                            strQuery = "SELECT hllName FROM HolidayList WHERE hllID = " & r.Item("hllID")

                            Dim strHoliday As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strQuery)), "", clsDataStore.Access.GetSingleValue(strQuery))
                            If strHoliday <> "" Then
                                If r.Item("Remarks") = "" Then
                                    r.Item("Remarks") = strHoliday
                                End If
                            End If
                        End If
                    Next

                    ' Recorded-leave pass: overwrites holiday text, with the (h) suffix for
                    ' HalfDay leave.
                    For Each r As DataRow In dt.Rows
                        If Not IsDBNull(r.Item("lvID")) Then
                            strQuery = "SELECT lvName FROM Leave WHERE lvID = " & r.Item("lvID")

                            Dim strLeave As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strQuery)), "", clsDataStore.Access.GetSingleValue(strQuery))
                            If strLeave <> "" Then
                                If r.Item("lvType_syscID") = eSysChild.HalfDay Then
                                    r.Item("Remarks") = strLeave & "(h)"
                                Else
                                    r.Item("Remarks") = strLeave
                                End If
                            End If
                        End If
                    Next

                    ' Requested-leave pass: name looked up by request type and row date, used only
                    ' where Remarks is still blank.
                    For Each r As DataRow In dt.Rows
                        If Not IsDBNull(r.Item("rlID")) Then
                            strQuery = "SELECT rlType_usrcID FROM RequestLeave WHERE rlID = " & r.Item("rlID")

                            Dim iReqLeaveID As Long = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strQuery)), 0, clsDataStore.Access.GetSingleValue(strQuery))

                            objCondition = New ClsConditionBuilder

                            strQuery = "SELECT lvName FROM (Timesheet LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID) " & _
                                       "LEFT JOIN Leave ON Leave.lvID = RequestLeave.rlType_usrcID " & _
                                       "WHERE rlType_usrcID = " & iReqLeaveID & ""
                            objCondition.BaseQuery = strQuery
                            objCondition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, r.Item("Date"))
                            strQuery = objCondition.GetQuery()
                            ' An empty result leaves Remarks blank, because the write below puts
                            ' back the same empty string.
                            Dim strReqLeave As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strQuery)), "", clsDataStore.Access.GetSingleValue(strQuery))
                            If r.Item("Remarks") = "" Then
                                r.Item("Remarks") = strReqLeave
                            End If
                        End If
                    Next

                    ' Bound after post-processing, so the grid receives the completed Remarks
                    ' column.
                    grdReports.DataSource = dt

                    wp_SetControlEdition()
                Case 4 'Timesheet Details
                    lblText.Text = "Timesheet Details"

                    ' One row per detail line rather than per day. Timesheet is the left-most
                    ' table and everything else hangs off it with LEFT JOIN, so a timesheet
                    ' without detail lines still gives one row with empty project, task and time
                    ' columns. Employee is joined twice: Emp1 is the owner and Emp2 that owner's
                    ' reporting manager. Status text comes from SysChild by tmStatus_syscID, and
                    ' the reason from the linked SubmitTimesheet. There is no work-hours task
                    ' filter, so every task appears.
                    ws_Query = " SELECT Timesheet.tmDate AS [Date],Emp1.empName AS [Employee], " & _
                    " Pro1.PMName AS [Project], Work.WMName AS [Work], Task.tsName AS [Task],Subtask.stsName AS [Sub Task]," & _
                    ClsFieldParser.FormatTimeField("TimeSheetDetail.TmdFromTime", ClsFieldParser.TimeFormat.hhmm) & " AS [From Time]," & _
                    ClsFieldParser.FormatTimeField("TimeSheetDetail.TmdToTime", ClsFieldParser.TimeFormat.hhmm) & " AS [To Time], " & _
                    " tmdNoOfHours AS [No of Hrs Worked], sysChild.syscName AS [Status], SubmitTimesheet.stmStatusReason AS [Status Reason]," & _
                    " Emp2.empName AS [Reporting Manager],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID " & _
                    " FROM ((((((((Timesheet LEFT JOIN TimesheetDetail ON TimesheetDetail.tmID=Timesheet.tmID)" & _
                    " LEFT JOIN Project AS Pro1 ON TimesheetDetail.pmID = Pro1.PMID)" & _
                    " LEFT JOIN [Work] ON TimesheetDetail.WMID = Work.WMID)" & _
                    " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID)" & _
                    " LEFT JOIN Subtask ON TimesheetDetail.stsID = Subtask.stsID)" & _
                    " LEFT JOIN Employee AS Emp1 ON Timesheet.empID = Emp1.empID)" & _
                    " LEFT JOIN Employee AS Emp2 ON Emp1.empReportingMngr_empID = Emp2.empID) " & _
                    " LEFT JOIN SysChild ON Timesheet.tmStatus_syscID = sysChild.syscID) " & _
                    " LEFT JOIN SubmitTimesheet ON Timesheet.stmID = SubmitTimesheet.stmID " & _
                    " WHERE Timesheet.empID IN " & _
                    " (SELECT DISTINCT EmployeeProject.empID " & _
                    " FROM EmployeeProject LEFT JOIN Project ON Project.PMID = EmployeeProject.PMID " & _
                    " WHERE Project.empID = " & gl_EmpID & ")" & _
                    " UNION ALL " & _
                    " SELECT Timesheet.tmDate AS [Date],Emp1.empName AS [Employee], " & _
                    " Pro1.PMName AS [Project], Work.WMName AS [Work], Task.tsName AS [Task],Subtask.stsName AS [Sub Task]," & _
                    ClsFieldParser.FormatTimeField("TimeSheetDetail.TmdFromTime", ClsFieldParser.TimeFormat.hhmm) & " AS [From Time]," & _
                    ClsFieldParser.FormatTimeField("TimeSheetDetail.TmdToTime", ClsFieldParser.TimeFormat.hhmm) & " AS [To Time], " & _
                    " tmdNoOfHours AS [No of Hrs Worked], sysChild.syscName AS [Status], SubmitTimesheet.stmStatusReason AS [Status Reason]," & _
                    " Emp2.empName AS [Reporting Manager],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID " & _
                    " FROM ((((((((Timesheet LEFT JOIN TimesheetDetail ON TimesheetDetail.tmID=Timesheet.tmID)" & _
                    " LEFT JOIN Project AS Pro1 ON TimesheetDetail.pmID = Pro1.PMID)" & _
                    " LEFT JOIN [Work] ON TimesheetDetail.WMID = Work.WMID)" & _
                    " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID)" & _
                    " LEFT JOIN Subtask ON TimesheetDetail.stsID = Subtask.stsID)" & _
                    " LEFT JOIN Employee AS Emp1 ON Timesheet.empID = Emp1.empID)" & _
                    " LEFT JOIN Employee AS Emp2 ON Emp1.empReportingMngr_empID = Emp2.empID) " & _
                    " LEFT JOIN SysChild ON Timesheet.tmStatus_syscID = sysChild.syscID) " & _
                    " LEFT JOIN SubmitTimesheet ON Timesheet.stmID = SubmitTimesheet.stmID " & _
                    " WHERE Emp1.empID = " & gl_EmpID

                    ' Fills dt with the detail rows. The same three Remarks passes follow, so
                    ' every detail line of a leave or holiday date carries the remark.
                    clsDataStore.Access.FillStatement(ws_Query, dt)

                    ' Holiday pass over detail rows: each line of a holiday date gets the holiday
                    ' name while its Remarks is blank.
                    For Each r As DataRow In dt.Rows
                        If Not IsDBNull(r.Item("hllID")) Then
                            strQuery = "SELECT hllName FROM HolidayList WHERE hllID = " & r.Item("hllID")

                            Dim strHoliday As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strQuery)), "", clsDataStore.Access.GetSingleValue(strQuery))
                            If strHoliday <> "" Then
                                If r.Item("Remarks") = "" Then
                                    r.Item("Remarks") = strHoliday
                                End If
                            End If
                        End If
                    Next

                    ' Recorded-leave pass: replaces holiday text on every detail line that carries
                    ' a leave id, with (h) for HalfDay.
                    For Each r As DataRow In dt.Rows
                        If Not IsDBNull(r.Item("lvID")) Then
                            strQuery = "SELECT lvName FROM Leave WHERE lvID = " & r.Item("lvID")

                            Dim strLeave As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strQuery)), "", clsDataStore.Access.GetSingleValue(strQuery))
                            If strLeave <> "" Then
                                If r.Item("lvType_syscID") = eSysChild.HalfDay Then
                                    r.Item("Remarks") = strLeave & "(h)"
                                Else
                                    r.Item("Remarks") = strLeave
                                End If
                            End If
                        End If
                    Next

                    ' Requested-leave pass, keyed by request type and the line's timesheet date.
                    For Each r As DataRow In dt.Rows
                        If Not IsDBNull(r.Item("rlID")) Then
                            strQuery = "SELECT rlType_usrcID FROM RequestLeave WHERE rlID = " & r.Item("rlID")

                            Dim iReqLeaveID As Long = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strQuery)), 0, clsDataStore.Access.GetSingleValue(strQuery))

                            objCondition = New ClsConditionBuilder

                            strQuery = "SELECT lvName FROM (Timesheet LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID) " & _
                                       "LEFT JOIN Leave ON Leave.lvID = RequestLeave.rlType_usrcID " & _
                                       "WHERE rlType_usrcID = " & iReqLeaveID & ""
                            objCondition.BaseQuery = strQuery
                            ' Date here is Timesheet.tmDate aliased directly in the select, so the
                            ' condition uses the header date shared by all lines of one timesheet.
                            objCondition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, r.Item("Date"))
                            strQuery = objCondition.GetQuery()
                            Dim strReqLeave As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strQuery)), "", clsDataStore.Access.GetSingleValue(strQuery))
                            If r.Item("Remarks") = "" Then
                                r.Item("Remarks") = strReqLeave
                            End If
                        End If
                    Next

                    ' Bound after post-processing, with the helper id columns left in the table.
                    grdReports.DataSource = dt

                    wp_SetControlEdition()

                Case 5 'Project Summary
                    lblText.Text = "Timesheet - Project Summary"

                    ' Hours and cost per date, employee and project, for detail lines on projects
                    ' owned by the current user; there are no team and self halves here. Cost
                    ' multiplies the summed hours by the employee's hourly rate, e.g. 6 hours at
                    ' 25 gives 150. Task.tsIncludeInWrkHrs is grouped on but not tested, so
                    ' included and excluded tasks on the same date and project come out as
                    ' separate rows, both shown.
                    ws_Query = " SELECT Timesheet.tmDate AS [Date], Employee.empName AS [Employee Name], " & _
                                " Project.PMName AS [Project]," & _
                                "SUM(TimeSheetDetail.tmdNoOfHours) AS [No of Hours Worked], (SUM(TimeSheetDetail.tmdNoOfHours)* Employee.empCostPerHr) AS Cost " & _
                                " FROM (((TimeSheetDetail " & _
                                " LEFT JOIN Timesheet ON TimeSheetDetail.tmID = Timesheet.tmID) " & _
                                " LEFT JOIN Task ON TimeSheetDetail.tsID = Task.tsID) " & _
                                " LEFT JOIN Employee ON Timesheet.empID = Employee.empId) " & _
                                " LEFT JOIN Project ON Project.PMID = TimesheetDetail.PMID " & _
                                " GROUP BY Timesheet.tmDate,Employee.empName,Project.PMName, Employee.empCostPerHr,Employee.empID,Task.tsIncludeInwrkHrs,Project.empID " & _
                                " HAVING Project.empID = " & gl_EmpID & ""

                    ' Bound directly from the returned table. The columns are final, so there is
                    ' no post-processing and no wp_SetControlEdition call.
                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)

                Case 6 'Task Summary
                    lblText.Text = "Timesheet - Task Summary"

                    ' Same grouping idea as the project summary, but by task name: hours, and
                    ' hours times hourly rate, for each date, employee and task on projects owned
                    ' by the current user. A task name used on several of the user's projects
                    ' merges into one row per date and employee, since only the owner is grouped,
                    ' not the project.
                    ws_Query = "SELECT Timesheet.tmDate AS [Date], Employee.empName AS [Employee Name], " & _
                                " Task.tsName AS [Task]," & _
                                "SUM(TimeSheetDetail.tmdNoOfHours) AS [No of Hours Worked], (SUM(TimeSheetDetail.tmdNoOfHours) * Employee.empCostPerHr) AS Cost " & _
                                " FROM (((TimesheetDetail  " & _
                                " LEFT JOIN TimeSheet ON Timesheet.tmID = TimeSheetDetail.tmID)" & _
                                " LEFT JOIN Employee ON Timesheet.empID = Employee.empId) " & _
                                " LEFT JOIN Task ON TimeSheetDetail.tsID = Task.tsID) " & _
                                " LEFT JOIN Project ON Project.PMID = TimesheetDetail.PMID " & _
                                " GROUP BY Timesheet.tmDate, Employee.empName, Task.tsName,employee.empID, " & _
                                " Employee.empCostPerHr,Task.TsIncludeInWrkHrs,Project.empID " & _
                                " HAVING Project.empID = " & gl_EmpID & ""

                    ' Bound directly; this report has no helper columns and no Remarks passes.
                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)

                Case 7 'Forgot Timesheet
                    lblText.Text = "Timesheet - Forgot Timesheet"

                    ' Forgot-timesheet requests with the request date, the timesheet date asked
                    ' for, the reason and the status name from SysChild, team requests first and
                    ' then the user's own. UNION ALL keeps a request that both halves return.
                    ws_Query = "SELECT ftrDate AS [Request Date],ftrTimesheetDate AS [Date], Employee.empName AS [Employee]," & _
                                "ftrReason AS [Reason], syscName AS [Status] " & _
                                "FROM (ForgotTimesheetRequest LEFT JOIN syschild ON ForgotTimesheetRequest.ftrStatus_syscID = Syschild.syscID) " & _
                                "LEFT JOIN Employee ON Employee.empID = ForgotTimesheetRequest.empID WHERE Employee.empID IN " & _
                                " (SELECT DISTINCT EmployeeProject.empID " & _
                                " FROM EmployeeProject LEFT JOIN Project ON Project.PMID = EmployeeProject.PMID " & _
                                " WHERE Project.empID = " & gl_EmpID & ") UNION ALL " & _
                                " SELECT ftrDate AS [Request Date],ftrTimesheetDate AS [Date], Employee.empName AS [Employee]," & _
                                "ftrReason AS [Reason], syscName AS [Status] " & _
                                "FROM (ForgotTimesheetRequest LEFT JOIN syschild ON ForgotTimesheetRequest.ftrStatus_syscID = Syschild.syscID) " & _
                                "LEFT JOIN Employee ON Employee.empID = ForgotTimesheetRequest.empID WHERE Employee.empID = " & gl_EmpID

                    ' Bound directly from FillStatement; the status name comes from the join, so
                    ' no lookups follow.
                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)

                Case 8 'Last Submitted Timesheet
                    lblText.Text = "Timesheet - Last Submitted Timesheet"

                    ' gdt_SQLDate is formatted as yyyy-MM-dd and placed in quotes as a text
                    ' literal for the day difference below. The pattern spells out its separators,
                    ' so it does not follow the machine's regional date settings.
                    Dim strToday As String = Format(gdt_SQLDate, "yyyy-MM-dd")

                    ' For each employee and reporting manager, the latest SubmitTimesheet end date
                    ' and the days from it to today, computed by datediffformat over the day
                    ' interval. The query starts from SubmitTimesheet, so an employee with no
                    ' submissions does not appear at all. Grouping is on the two names only.
                    ws_Query = "SELECT Emp1.empName AS [Employee],emp2.empName AS [Reporting Manager],MAX(stmToDate) AS [Last Submitted]," & _
                    ClsFieldParser.datediffformat(ClsFieldParser.DateInterval.day, "MAX(stmToDate)", "'" & strToday & "'") & " AS [Pending for (no of days)] " & _
                    " FROM (SubmitTimesheet LEFT JOIN Employee AS Emp1 ON Emp1.empID = SubmitTimesheet.empID) " & _
                    " LEFT JOIN Employee AS Emp2 ON Emp1.empReportingMngr_empID = emp2.empID " & _
                    " WHERE SubmitTimesheet.empID IN ( " & _
                    " SELECT DISTINCT(EmployeeProject.empID) " & _
                    " FROM EmployeeProject LEFT JOIN Project ON Project.PMID = EmployeeProject.PMID " & _
                    " WHERE Project.empID = " & gl_EmpID & ") GROUP BY Emp1.empName,emp2.empName  UNION ALL " & _
                    " SELECT Emp1.empName AS [Employee],emp2.empName AS [Reporting Manager],MAX(stmToDate) AS [Last Submitted]," & _
                    ClsFieldParser.datediffformat(ClsFieldParser.DateInterval.day, "MAX(stmToDate)", "'" & strToday & "'") & " AS [Pending for (no of days)] " & _
                    " FROM (SubmitTimesheet LEFT JOIN Employee AS emp1 ON Emp1.empID = SubmitTimesheet.empID) " & _
                    " LEFT JOIN Employee AS Emp2 ON Emp1.empReportingMngr_empID = Emp2.empID " & _
                    " WHERE SubmitTimesheet.empID = " & gl_EmpID & " GROUP BY emp1.empName,emp2.empName"

                    ' Bound directly; the day count is computed in SQL, so no row loop follows.
                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)

                Case 9 'Timesheet Summary
                    lblText.Text = "Timesheet Summary"

                    ' One row per Timesheet header with its stored totals (tmNoOfHours,
                    ' tmOTHours), holiday and leave names, status, status reason, manager and
                    ' notes. The names come straight from joins, which is why this report needs no
                    ' Remarks passes, unlike the day-grouped reports above.
                    ws_Query = " SELECT tmDate AS [Date],Emp1.empName AS [Employee], tmNoOfHours AS [Total Hours Worked]," & _
                               "tmOTHours AS [OT Hours], HolidayList.hllName AS [Holiday], Leave.lvName AS [Leave], " & _
                               " submitTimesheet.stmStatusReason AS [Status Reason], Emp2.empName AS [Reporting Manager]," & _
                               "tmNotes AS [Notes],sysChild.syscName AS [Status] FROM (((((Timesheet " & _
                               "LEFT JOIN Employee AS Emp1 ON Timesheet.empID = Emp1.empID)" & _
                               " LEFT JOIN Employee AS Emp2 ON Emp1.empReportingMngr_empID = Emp2.empID)" & _
                               " LEFT JOIN HolidayList ON Timesheet.hllID = HolidayList.hllID)" & _
                               " LEFT JOIN Leave ON Timesheet.lvID = Leave.lvID)" & _
                               " LEFT JOIN sysChild ON Timesheet.tmStatus_syscID = sysChild.syscID)" & _
                               " LEFT JOIN SubmitTimesheet ON Timesheet.stmID = SubmitTimesheet.stmID" & _
                               " WHERE Timesheet.empID IN (SELECT DISTINCT(employeeProject.empID) " & _
                               " FROM EmployeeProject " & _
                               " LEFT JOIN Project ON Project.PMID = EmployeeProject.PMID " & _
                               " WHERE Project.empID = " & gl_EmpID & ") UNION ALL " & _
                               " SELECT tmDate AS [Date],Emp1.empName AS [Employee], tmNoOfHours AS [Total Hours Worked]," & _
                               "tmOTHours AS [OT Hours], HolidayList.hllName AS [Holiday], Leave.lvName AS [Leave], " & _
                               " submitTimesheet.stmStatusReason AS [Status Reason], Emp2.empName AS [Reporting Manager]," & _
                               "tmNotes AS [Notes],sysChild.syscName AS [Status] FROM (((((Timesheet " & _
                               "LEFT JOIN Employee AS Emp1 ON Timesheet.empID = Emp1.empID)" & _
                               " LEFT JOIN Employee AS Emp2 ON Emp1.empReportingMngr_empID = Emp2.empID)" & _
                               " LEFT JOIN HolidayList ON Timesheet.hllID = HolidayList.hllID)" & _
                               " LEFT JOIN Leave ON Timesheet.lvID = Leave.lvID)" & _
                               " LEFT JOIN sysChild ON Timesheet.tmStatus_syscID = sysChild.syscID)" & _
                               " LEFT JOIN SubmitTimesheet ON Timesheet.stmID = SubmitTimesheet.stmID" & _
                                " WHERE Timesheet.empID = " & gl_EmpID & ""

                    ' Bound directly from FillStatement, team rows followed by the user's own.
                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)

                Case 10 'Employee Costing - Current Month
                    lblText.Text = "Employee Costing - Current Month"

                    ' Costing per employee day for the current month. Cost is summed hours times
                    ' empCostPerHr, OT Cost is the timesheet's tmOtHours times empOTCostPerHr, and
                    ' Total Cost adds the two: 8 hours at 20 plus 2 OT hours at 30 gives 160 + 60
                    ' = 220. tmOtHours and both rates are grouped on rather than summed, so
                    ' overtime counts once per grouped day however many detail lines it has.
                    ws_Query = "SELECT DISTINCT tmDate AS [Date],empName AS [Employee]," & _
                               ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm) & " AS [Time In]," & _
                               ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm) & " AS [Time Out],[Total Hours],[OT Hours],[Cost],[OT Cost],[Total Cost]," & _
                               " '' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                               " FROM (" & _
                                   " SELECT Timesheet.tmDate,Timesheet.empID,Employee.empName,MIN(tmdFromTime) AS FT," & _
                                   " MAX(tmdToTime) AS TT,SUM(tmdNoOfHours) AS [Total Hours],tmOtHours AS [OT Hours]," & _
                                   " SUM(tmdNoOfHours) * empCostPerHr AS [Cost],tmOtHours * empOTCostPerHr AS [OT Cost]," & _
                                   " (SUM(tmdNoOfHours) * empCostPerHr + tmOtHours * empOTCostPerHr) AS [Total Cost],lvID,lvType_syscID,rlID,hllID " & _
                                   " FROM (((TimesheetDetail " & _
                                   " LEFT JOIN Timesheet ON TimesheetDetail.tmID = Timesheet.tmID)" & _
                                   " LEFT JOIN Employee ON Timesheet.empID = Employee.empID)" & _
                                   " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID) " & _
                                        " LEFT JOIN Project ON Project.PMID = TimesheetDetail.PMID " & _
                                   " GROUP BY tmDate,Timesheet.empID,Employee.empName," & _
                                   " Task.tsIncludeInWrkHrs,tmOtHours,empCostPerHr,empOtCostPerHr," & _
                                   " lvID,lvType_syscID,rlID,hllID" & _
                                   " HAVING Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True) & "" & _
                                   " AND Timesheet.empID IN (SELECT DISTINCT(EmployeeProject.empID)" & _
                                   " FROM EmployeeProject LEFT JOIN Project ON Project.PMID = EmployeeProject.PMID" & _
                                   " WHERE Project.empID = " & gl_EmpID & "))" & _
                               " A " & _
                               " WHERE MONTH(tmDate) = Month(" & ClsValueParser.GetdbDate & ") AND YEAR(tmDate) = Year(" & ClsValueParser.GetdbDate & ") " & _
                               " UNION ALL " & _
                               "SELECT DISTINCT tmDate AS [Date],empName AS [Employee]," & _
                               ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm) & " AS [Time In]," & _
                               ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm) & " AS [Time Out],[Total Hours],[OT Hours],[Cost],[OT Cost],[Total Cost],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                               " FROM (" & _
                                   " SELECT Timesheet.tmDate,Timesheet.empID,Employee.empName,MIN(tmdFromTime) AS FT," & _
                                   " MAX(tmdToTime) AS TT,SUM(tmdNoOfHours) AS [Total Hours],tmOTHours AS [OT Hours]," & _
                                   " SUM(tmdNoOfHours) * empCostPerHr AS [Cost],tmOtHours * empOTCostPerHr AS [OT Cost]," & _
                                   " (SUM(tmdNoOfHours) * empCostPerHr + tmOtHours * empOTCostPerHr) AS [Total Cost]," & _
                                   " lvID,lvType_syscID,rlID,hllID " & _
                                   " FROM ((TimesheetDetail " & _
                                   " LEFT JOIN Timesheet ON TimesheetDetail.tmID = Timesheet.tmID)" & _
                                   " LEFT JOIN Employee ON Timesheet.empID = Employee.empID)" & _
                                   " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID " & _
                                   " GROUP BY tmDate,Timesheet.empID,Employee.empName," & _
                                   " Task.tsIncludeInWrkHrs,Employee.empID,tmOTHours,empCostPerHr,empOTCostPerhr," & _
                                   " lvID,lvType_syscID,rlID,hllID" & _
                                   " HAVING Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True) & "" & _
                                   " AND Employee.empID = " & gl_EmpID & ") A " & _
                               " WHERE MONTH(tmDate) = Month(" & ClsValueParser.GetdbDate & ") AND YEAR(tmDate) = Year(" & ClsValueParser.GetdbDate & ") "


                    ' Fills dt with costed days. The same holiday, recorded-leave and
                    ' requested-leave passes fill Remarks beside the cost columns.
                    clsDataStore.Access.FillStatement(ws_Query, dt)

                    ' Holiday pass: names fill blank Remarks on costed days.
                    For Each r As DataRow In dt.Rows
                        If Not IsDBNull(r.Item("hllID")) Then
                            strQuery = "SELECT hllName FROM HolidayList WHERE hllID = " & r.Item("hllID")

                            Dim strHoliday As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strQuery)), "", clsDataStore.Access.GetSingleValue(strQuery))
                            If strHoliday <> "" Then
                                If r.Item("Remarks") = "" Then
                                    r.Item("Remarks") = strHoliday
                                End If
                            End If
                        End If
                    Next

                    ' Recorded-leave pass: overwrites holiday text, marking HalfDay leave with
                    ' (h).
                    For Each r As DataRow In dt.Rows
                        If Not IsDBNull(r.Item("lvID")) Then
                            strQuery = "SELECT lvName FROM Leave WHERE lvID = " & r.Item("lvID")

                            Dim strLeave As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strQuery)), "", clsDataStore.Access.GetSingleValue(strQuery))
                            If strLeave <> "" Then
                                If r.Item("lvType_syscID") = eSysChild.HalfDay Then
                                    r.Item("Remarks") = strLeave & "(h)"
                                Else
                                    r.Item("Remarks") = strLeave
                                End If
                            End If
                        End If
                    Next

                    ' Requested-leave pass by request type and the row's date; the cost columns
                    ' are not touched.
                    For Each r As DataRow In dt.Rows
                        If Not IsDBNull(r.Item("rlID")) Then
                            strQuery = "SELECT rlType_usrcID FROM RequestLeave WHERE rlID = " & r.Item("rlID")

                            Dim iReqLeaveID As Long = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strQuery)), 0, clsDataStore.Access.GetSingleValue(strQuery))

                            objCondition = New ClsConditionBuilder

                            strQuery = "SELECT lvName FROM (Timesheet LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID) " & _
                                       "LEFT JOIN Leave ON Leave.lvID = RequestLeave.rlType_usrcID " & _
                                       "WHERE rlType_usrcID = " & iReqLeaveID & ""
                            objCondition.BaseQuery = strQuery
                            objCondition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, r.Item("Date"))
                            strQuery = objCondition.GetQuery()
                            Dim strReqLeave As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strQuery)), "", clsDataStore.Access.GetSingleValue(strQuery))
                            If r.Item("Remarks") = "" Then
                                r.Item("Remarks") = strReqLeave
                            End If
                        End If
                    Next

                    ' Bound once Remarks is complete; the cost columns come unchanged from SQL.
                    grdReports.DataSource = dt

                    wp_SetControlEdition()

                Case 11 'Employee Costing - Last Month
                    lblText.Text = "Employee Costing - Last Month"

                    ' Costing with the last-month date test: month and year both come from the
                    ' database date shifted back one month, so a run in January reports December
                    ' of the previous year. The self half filters on Timesheet.empID, which the
                    ' Employee join makes equal to Employee.empID; cost, OT cost and total are
                    ' computed as in the current-month costing.
                    ws_Query = "SELECT DISTINCT tmDate AS [Date],empName AS [Employee]," & _
                               ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm) & " AS [Time In]," & _
                               ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm) & " AS [Time Out],[Total Hours],[OT Hours],[Cost],[OT Cost],[Total Cost]," & _
                               " '' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                               " FROM (" & _
                                   " SELECT Timesheet.tmDate,Timesheet.empID,Employee.empName,MIN(tmdFromTime) AS FT," & _
                                   " MAX(tmdToTime) AS TT,SUM(tmdNoOfHours) AS [Total Hours],tmOtHours AS [OT Hours]," & _
                                   " SUM(tmdNoOfHours) * empCostPerHr AS [Cost],tmOtHours * empOTCostPerHr AS [OT Cost]," & _
                                   " (SUM(tmdNoOfHours) * empCostPerHr + tmOtHours * empOTCostPerHr) AS [Total Cost]," & _
                                   " lvID,lvType_syscID,rlID,hllID " & _
                                   " FROM (((TimesheetDetail " & _
                                   " LEFT JOIN Timesheet ON TimesheetDetail.tmID = Timesheet.tmID)" & _
                                   " LEFT JOIN Employee ON Timesheet.empID = Employee.empID)" & _
                                   " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID) " & _
                                        " LEFT JOIN Project ON Project.PMID = TimesheetDetail.PMID " & _
                                   " GROUP BY tmDate,Timesheet.empID,Employee.empName," & _
                                   " Task.tsIncludeInWrkHrs,tmOtHours,empCostPerHr,empOtCostPerHr," & _
                                   " lvID,lvType_syscID,rlID,hllID " & _
                                   " HAVING Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True) & "" & _
                                   " AND Timesheet.empID IN (SELECT DISTINCT(EmployeeProject.empID)" & _
                                   " FROM EmployeeProject LEFT JOIN Project ON Project.PMID = EmployeeProject.PMID" & _
                                   " WHERE Project.empID = " & gl_EmpID & "))" & _
                               " A WHERE MONTH(tmDate) = " & ClsFieldParser.DbDatePart(ClsFieldParser.DateInterval.month, ClsFieldParser.DbDateAdd(ClsFieldParser.DateInterval.month, -1, ClsValueParser.GetdbDate)) & " AND YEAR(tmDate) = Year(" & ClsFieldParser.DbDateAdd(ClsFieldParser.DateInterval.month, -1, ClsValueParser.GetdbDate) & ")" & "" & _
                               " UNION ALL " & _
                               "SELECT DISTINCT tmDate AS [Date],empName AS [Employee]," & _
                               ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm) & " AS [Time In]," & _
                               ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm) & " AS [Time Out],[Total Hours],[OT Hours],[Cost],[OT Cost],[Total Cost],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                               " FROM (" & _
                                   " SELECT Timesheet.tmDate,Timesheet.empID,Employee.empName,MIN(tmdFromTime) AS FT," & _
                                   " MAX(tmdToTime) AS TT,SUM(tmdNoOfHours) AS [Total Hours],tmOtHours AS [OT Hours]," & _
                                   " SUM(tmdNoOfHours) * empCostPerHr AS [Cost],tmOtHours * empOTCostPerHr AS [OT Cost]," & _
                                   " (SUM(tmdNoOfHours) * empCostPerHr + tmOtHours * empOTCostPerHr) AS [Total Cost]," & _
                                   " lvID,lvType_syscID,rlID,hllID " & _
                                   " FROM ((TimesheetDetail " & _
                                   " LEFT JOIN Timesheet ON TimesheetDetail.tmID = Timesheet.tmID)" & _
                                   " LEFT JOIN Employee ON Timesheet.empID = Employee.empID)" & _
                                   " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID " & _
                                   " GROUP BY tmDate,Timesheet.empID,Employee.empName," & _
                                   " Task.tsIncludeInWrkHrs,Employee.empID,tmOtHours,empCostPerHr,empOtCostPerHr,lvID,lvType_syscID,rlID,hllID " & _
                                   " HAVING Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True) & "" & _
                                   " AND Timesheet.empID = " & gl_EmpID & ") A WHERE MONTH(tmDate) = " & ClsFieldParser.DbDatePart(ClsFieldParser.DateInterval.month, ClsFieldParser.DbDateAdd(ClsFieldParser.DateInterval.month, -1, ClsValueParser.GetdbDate)) & " AND YEAR(tmDate) = Year(" & ClsFieldParser.DbDateAdd(ClsFieldParser.DateInterval.month, -1, ClsValueParser.GetdbDate) & ")"


                    ' Fills dt with last month's costed days for the passes below.
                    clsDataStore.Access.FillStatement(ws_Query, dt)

                    ' Holiday pass, first in precedence order.
                    For Each r As DataRow In dt.Rows
                        If Not IsDBNull(r.Item("hllID")) Then
                            strQuery = "SELECT hllName FROM HolidayList WHERE hllID = " & r.Item("hllID")

                            Dim strHoliday As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strQuery)), "", clsDataStore.Access.GetSingleValue(strQuery))
                            If strHoliday <> "" Then
                                If r.Item("Remarks") = "" Then
                                    r.Item("Remarks") = strHoliday
                                End If
                            End If
                        End If
                    Next

                    ' Recorded-leave pass, replacing holiday text.
                    For Each r As DataRow In dt.Rows
                        If Not IsDBNull(r.Item("lvID")) Then
                            strQuery = "SELECT lvName FROM Leave WHERE lvID = " & r.Item("lvID")

                            Dim strLeave As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strQuery)), "", clsDataStore.Access.GetSingleValue(strQuery))
                            If strLeave <> "" Then
                                If r.Item("lvType_syscID") = eSysChild.HalfDay Then
                                    r.Item("Remarks") = strLeave & "(h)"
                                Else
                                    r.Item("Remarks") = strLeave
                                End If
                            End If
                        End If
                    Next

                    ' Requested-leave pass, filling only blank Remarks.
                    For Each r As DataRow In dt.Rows
                        If Not IsDBNull(r.Item("rlID")) Then
                            strQuery = "SELECT rlType_usrcID FROM RequestLeave WHERE rlID = " & r.Item("rlID")

                            Dim iReqLeaveID As Long = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strQuery)), 0, clsDataStore.Access.GetSingleValue(strQuery))

                            objCondition = New ClsConditionBuilder

                            strQuery = "SELECT lvName FROM (Timesheet LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID) " & _
                                       "LEFT JOIN Leave ON Leave.lvID = RequestLeave.rlType_usrcID " & _
                                       "WHERE rlType_usrcID = " & iReqLeaveID & ""
                            objCondition.BaseQuery = strQuery
                            objCondition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, r.Item("Date"))
                            strQuery = objCondition.GetQuery()
                            Dim strReqLeave As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strQuery)), "", clsDataStore.Access.GetSingleValue(strQuery))
                            If r.Item("Remarks") = "" Then
                                r.Item("Remarks") = strReqLeave
                            End If
                        End If
                    Next

                    ' Bound after the passes, so the grid receives completed Remarks.
                    grdReports.DataSource = dt

                    wp_SetControlEdition()

                Case 12 'Employee Costing - All Month
                    lblText.Text = "Employee Costing - All Month"

                    ' Costing over all dates with no month or year test; cost columns and grouping
                    ' match the monthly costing reports. Totals across months are left to whoever
                    ' reads the grid, since each row stays one employee day.
                    ws_Query = "SELECT DISTINCT tmDate AS [Date],empName AS [Employee]," & _
                               ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm) & " AS [Time In]," & _
                               ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm) & " AS [Time Out],[Total Hours],[OT Hours],[Cost],[OT Cost],[Total Cost]," & _
                               " '' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                               " FROM (" & _
                                   " SELECT Timesheet.tmDate,Timesheet.empID,Employee.empName,MIN(tmdFromTime) AS FT," & _
                                   " MAX(tmdToTime) AS TT,SUM(tmdNoOfHours) AS [Total Hours],tmOtHours AS [OT Hours]," & _
                                   " SUM(tmdNoOfHours) * empCostPerHr AS [Cost],tmOtHours * empOTCostPerHr AS [OT Cost]," & _
                                   " (SUM(tmdNoOfHours) * empCostPerHr + tmOtHours * empOTCostPerHr) AS [Total Cost],lvID,lvType_syscID,rlID,hllID " & _
                                   " FROM (((TimesheetDetail " & _
                                   " LEFT JOIN Timesheet ON TimesheetDetail.tmID = Timesheet.tmID)" & _
                                   " LEFT JOIN Employee ON Timesheet.empID = Employee.empID)" & _
                                   " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID) " & _
                                        " LEFT JOIN Project ON Project.PMID = TimesheetDetail.PMID " & _
                                   " GROUP BY tmDate,Timesheet.empID,Employee.empName," & _
                                   " Task.tsIncludeInWrkHrs,tmOtHours,empCostPerHr,empOtCostPerHr," & _
                                   " lvID,lvType_syscID,rlID,hllID" & _
                                   " HAVING Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True) & "" & _
                                   " AND Timesheet.empID IN (SELECT DISTINCT(EmployeeProject.empID)" & _
                                   " FROM EmployeeProject LEFT JOIN Project ON Project.PMID = EmployeeProject.PMID" & _
                                   " WHERE Project.empID = " & gl_EmpID & "))" & _
                               " A " & _
                               " UNION ALL " & _
                               "SELECT DISTINCT tmDate AS [Date],empName AS [Employee]," & _
                               ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm) & " AS [Time In]," & _
                               ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm) & " AS [Time Out],[Total Hours],[OT Hours],[Cost],[OT Cost],[Total Cost],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                               " FROM (" & _
                                   " SELECT Timesheet.tmDate,Timesheet.empID,Employee.empName,MIN(tmdFromTime) AS FT," & _
                                   " MAX(tmdToTime) AS TT,SUM(tmdNoOfHours) AS [Total Hours],tmOTHours AS [OT Hours]," & _
                                   " SUM(tmdNoOfHours) * empCostPerHr AS [Cost],tmOtHours * empOTCostPerHr AS [OT Cost]," & _
                                   " (SUM(tmdNoOfHours) * empCostPerHr + tmOtHours * empOTCostPerHr) AS [Total Cost]," & _
                                   " lvID,lvType_syscID,rlID,hllID " & _
                                   " FROM ((TimesheetDetail " & _
                                   " LEFT JOIN Timesheet ON TimesheetDetail.tmID = Timesheet.tmID)" & _
                                   " LEFT JOIN Employee ON Timesheet.empID = Employee.empID)" & _
                                   " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID " & _
                                   " GROUP BY tmDate,Timesheet.empID,Employee.empName," & _
                                   " Task.tsIncludeInWrkHrs,Employee.empID,tmOTHours,empCostPerHr,empOTCostPerhr," & _
                                   " lvID,lvType_syscID,rlID,hllID" & _
                                   " HAVING Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True) & "" & _
                                   " AND Employee.empID = " & gl_EmpID & ") A "

                    ' Fills dt with every costed day on record for the passes below.
                    clsDataStore.Access.FillStatement(ws_Query, dt)

                    ' Holiday pass over all costed days.
                    For Each r As DataRow In dt.Rows
                        If Not IsDBNull(r.Item("hllID")) Then
                            strQuery = "SELECT hllName FROM HolidayList WHERE hllID = " & r.Item("hllID")

                            Dim strHoliday As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strQuery)), "", clsDataStore.Access.GetSingleValue(strQuery))
                            If strHoliday <> "" Then
                                If r.Item("Remarks") = "" Then
                                    r.Item("Remarks") = strHoliday
                                End If
                            End If
                        End If
                    Next

                    ' Recorded-leave pass, with (h) for HalfDay leave.
                    For Each r As DataRow In dt.Rows
                        If Not IsDBNull(r.Item("lvID")) Then
                            strQuery = "SELECT lvName FROM Leave WHERE lvID = " & r.Item("lvID")

                            Dim strLeave As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strQuery)), "", clsDataStore.Access.GetSingleValue(strQuery))
                            If strLeave <> "" Then
                                If r.Item("lvType_syscID") = eSysChild.HalfDay Then
                                    r.Item("Remarks") = strLeave & "(h)"
                                Else
                                    r.Item("Remarks") = strLeave
                                End If
                            End If
                        End If
                    Next

                    ' Requested-leave pass, keyed by request type and row date.
                    For Each r As DataRow In dt.Rows
                        If Not IsDBNull(r.Item("rlID")) Then
                            strQuery = "SELECT rlType_usrcID FROM RequestLeave WHERE rlID = " & r.Item("rlID")

                            Dim iReqLeaveID As Long = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strQuery)), 0, clsDataStore.Access.GetSingleValue(strQuery))

                            objCondition = New ClsConditionBuilder

                            strQuery = "SELECT lvName FROM (Timesheet LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID) " & _
                                       "LEFT JOIN Leave ON Leave.lvID = RequestLeave.rlType_usrcID " & _
                                       "WHERE rlType_usrcID = " & iReqLeaveID & ""
                            objCondition.BaseQuery = strQuery
                            objCondition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, r.Item("Date"))
                            strQuery = objCondition.GetQuery()
                            Dim strReqLeave As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(strQuery)), "", clsDataStore.Access.GetSingleValue(strQuery))
                            If r.Item("Remarks") = "" Then
                                r.Item("Remarks") = strReqLeave
                            End If
                        End If
                    Next

                    ' Bound after post-processing, followed by wp_SetControlEdition like the other
                    ' costing reports.
                    grdReports.DataSource = dt

                    wp_SetControlEdition()

                Case 21 'Leave Details
                    lblText.Text = "Leave Details"

                    ' Four UNION ALL parts. Two cover leave recorded on the timesheet (lvID <> 0,
                    ' name from Leave by Timesheet.lvID) and two cover leave through a request
                    ' (rlID <> 0, name from Leave by the request's type), each for the team and
                    ' then for the user. Status is the request's status in both shapes, so
                    ' recorded leave without a request shows none. A timesheet with both ids set
                    ' appears in both shapes. No of Days starts as the text '1'.
                    ws_Query = "SELECT Timesheet.tmDate AS [Date],Employee.empName AS [Employee Name], " & _
                               "Leave.lvName AS [Leave], '1' AS [No of Days], sysChild.syscName AS [Status],lvType_syscID " & _
                               " FROM (((Timesheet  " & _
                               " LEFT JOIN Leave ON Timesheet.lvID = Leave.lvID)  " & _
                               " LEFT JOIN RequestLeave ON Timesheet.rlID = RequestLeave.rlID) " & _
                               " LEFT JOIN sysChild ON RequestLeave.rlStatus_syscID = sysChild.syscID)  " & _
                               " LEFT JOIN Employee ON Timesheet.empID = Employee.empID " & _
                               " WHERE Timesheet.lvID <> 0 AND  Employee.empID IN ( SELECT DISTINCT EmployeeProject.empID " & _
                               " FROM EmployeeProject LEFT JOIN Project ON Project.PMID = EmployeeProject.PMID" & _
                               " WHERE Project.empID = " & gl_EmpID & ") " & _
                               " UNION ALL " & _
                               " SELECT Timesheet.tmDate AS [Date],Employee.empName AS [Employee Name], " & _
                               "Leave.lvName AS [Leave],'1' AS [No of Days], SysChild.syscName AS [Status],lvType_syscID FROM (((Timesheet " & _
                               "LEFT JOIN RequestLeave ON Timesheet.rlID = RequestLeave.rlID)" & _
                               " LEFT JOIN Leave ON RequestLeave.rlType_usrcID = Leave.lvID)" & _
                               " LEFT JOIN syschild ON RequestLeave.rlStatus_syscID = Syschild.syscID)" & _
                               " LEFT JOIN Employee ON Timesheet.empID = Employee.empID " & _
                               " WHERE Timesheet.rlID <> 0 AND  Employee.empID IN ( SELECT DISTINCT EmployeeProject.empID " & _
                               " FROM EmployeeProject LEFT JOIN Project ON Project.PMID = EmployeeProject.PMID" & _
                               " WHERE Project.empID = " & gl_EmpID & ") " & _
                               " UNION ALL " & _
                               " SELECT Timesheet.tmDate AS [Date],Employee.empName AS [Employee Name], " & _
                               "Leave.lvName AS [Leave], '1' AS [No of Days], sysChild.syscName AS [Status],lvType_syscID " & _
                               " FROM (((Timesheet  " & _
                               " LEFT JOIN Leave ON Timesheet.lvID = Leave.lvID)  " & _
                               " LEFT JOIN RequestLeave ON Timesheet.rlID = RequestLeave.rlID) " & _
                               " LEFT JOIN sysChild ON RequestLeave.rlStatus_syscID = sysChild.syscID)  " & _
                               " LEFT JOIN Employee ON Timesheet.empID = Employee.empID " & _
                               " WHERE Timesheet.lvID <> 0 AND  Employee.empID = " & gl_EmpID & " UNION ALL " & _
                               " SELECT Timesheet.tmDate AS [Date],Employee.empName AS [Employee Name], " & _
                               "Leave.lvName AS [Leave],'1' AS [No of Days], SysChild.syscName AS [Status],lvType_syscID FROM (((Timesheet " & _
                               "LEFT JOIN RequestLeave ON Timesheet.rlID = RequestLeave.rlID)" & _
                               " LEFT JOIN Leave ON RequestLeave.rlType_usrcID = Leave.lvID)" & _
                               " LEFT JOIN syschild ON RequestLeave.rlStatus_syscID = Syschild.syscID)" & _
                               " LEFT JOIN Employee ON Timesheet.empID = Employee.empID " & _
                               " WHERE Timesheet.rlID <> 0 AND  Employee.empID = " & gl_EmpID & ""

                    ' Filled into dt2. lvType_syscID is selected so the next loop can halve the
                    ' day count.
                    clsDataStore.Access.FillStatement(ws_Query, dt2)

                    ' Rows whose leave type is HalfDay get "0.5" in place of "1"; a null type
                    ' keeps "1". The column came from a text literal, so both values are strings.
                    For Each r As DataRow In dt2.Rows
                        If Not IsDBNull(r.Item("lvType_syscID")) Then
                            If r.Item("lvType_syscID") = eSysChild.HalfDay Then
                                r.Item("No of Days") = "0.5"
                            End If
                        End If
                    Next

                    ' Bound after the day counts are adjusted; lvType_syscID stays in the table.
                    grdReports.DataSource = dt2

                    wp_SetControlEdition()
                Case 22 'Leave Summary

                    ' One row per EmployeeLeave entitlement (employee and leave type), team first
                    ' and then the user, with elvDays as Total Leave. Leave Taken and Outstanding
                    ' start as the literal 0.01 and are overwritten for every row by the loop
                    ' below. lvID and empID are selected so that loop can count the matching
                    ' timesheets.
                    ws_Query = "SELECT Employee.empLeaveEffectiveDate AS [Effective Date],Employee.empName AS [Employee],Leave.lvName AS [Leave], EmployeeLeave.lvID,EmployeeLeave.elvDays AS [Total Leave]," & _
                                "0.01 AS [Leave Taken], " & _
                                " 0.01 AS [Outstanding],Employee.empID FROM (EmployeeLeave " & _
                                " LEFT JOIN Leave ON EmployeeLeave.lvID = Leave.lvID)" & _
                                " LEFT JOIN Employee ON EmployeeLeave.empID = Employee.empID" & _
                                " WHERE EmployeeLeave.empID IN (SELECT DISTINCT(EmployeeProject.empID) " & _
                                " FROM EmployeeProject LEFT JOIN Project ON Project.PMID = EmployeeProject.PMID" & _
                                " WHERE Project.empID = " & gl_EmpID & ") UNION ALL " & _
                                " SELECT Employee.empLeaveEffectiveDate AS [Effective Date],Employee.empName AS [Employee],Leave.lvName AS [Leave], EmployeeLeave.lvID,EmployeeLeave.elvDays AS [Total Leave]," & _
                                "0.01 AS [Leave Taken], " & _
                                " 0.01 AS [Outstanding],Employee.empID FROM (EmployeeLeave " & _
                                " LEFT JOIN Leave ON EmployeeLeave.lvID = Leave.lvID)" & _
                                " LEFT JOIN Employee ON EmployeeLeave.empID = Employee.empID" & _
                                " WHERE EmployeeLeave.empID = " & gl_EmpID

                    ' Filled into dt3; each row is completed by the counting loop before binding.
                    clsDataStore.Access.FillStatement(ws_Query, dt3)

                    ' Leave taken for one entitlement is the sum of three counts over the
                    ' employee's timesheets: days on a request of this leave type, full days
                    ' recorded with this lvID, and half days recorded with this lvID counted at
                    ' one half. For example, 3 requested, 2 full and 3 half days give 3 + 2 + 1.5
                    ' = 6.5.
                    For Each r As DataRow In dt3.Rows
                        Dim dbQuery As String

                        ' Counts the employee's timesheets whose request has this leave type. Both
                        ' ids are concatenated as numbers, and the half-day flag is not checked in
                        ' this count.
                        dbQuery = "SELECT COUNT(Timesheet.rlID) FROM Timesheet " & _
                                  " LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID " & _
                                  " WHERE rlType_usrcID = " & r.Item("lvID") & "" & _
                                  " AND Timesheet.empID = " & r.Item("empID") & ""

                        ' The requested-day count seeds the running total, with 0 when the lookup
                        ' returns null.
                        Dim dbRLeaveDayNum As Double = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(dbQuery)), 0, clsDataStore.Access.GetSingleValue(dbQuery))

                        ' Full days recorded directly: this lvID with any leave type other than
                        ' HalfDay.
                        dbQuery = "SELECT COUNT(lvID) FROM Timesheet WHERE empID = " & r.Item("empID") & "" & _
                                  " AND lvID = " & r.Item("lvID") & " AND lvType_syscID <> " & eSysChild.HalfDay

                        dbRLeaveDayNum += IIf(IsDBNull(clsDataStore.Access.GetSingleValue(dbQuery)), 0, clsDataStore.Access.GetSingleValue(dbQuery))


                        ' Half days recorded directly with the same lvID and leave type HalfDay.
                        dbQuery = "SELECT COUNT(lvID) FROM Timesheet WHERE empID = " & r.Item("empID") & "" & _
                                  " AND lvID = " & r.Item("lvID") & " AND lvType_syscID = " & eSysChild.HalfDay

                        Dim dbLeaveHFNum As Double = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(dbQuery)), 0, clsDataStore.Access.GetSingleValue(dbQuery))

                        ' Each half day counts 0.5, rounded to two places; an odd count leaves .5,
                        ' e.g. 3 half days give 1.5.
                        dbLeaveHFNum = Math.Round((dbLeaveHFNum / 2), 2)

                        dbRLeaveDayNum = dbRLeaveDayNum + dbLeaveHFNum

                        ' Leave Taken is the combined total, e.g. 6.5 from the example above.
                        r.Item("Leave Taken") = dbRLeaveDayNum
                        ' Outstanding is the entitlement minus the days taken, e.g. 12 - 6.5 =
                        ' 5.5. It goes negative when more leave was taken than elvDays allows.
                        r.Item("Outstanding") = r.Item("Total Leave") - dbRLeaveDayNum
                    Next

                    ' Bound after every entitlement row has its counts, followed by
                    ' wp_SetControlEdition.
                    grdReports.DataSource = dt3
                    wp_SetControlEdition()
                Case 31 'Holiday List
                    lblText.Text = "Holiday List"

                    ' Every holiday list and its dates, not limited to the current user, ordered
                    ' by date. A Holiday with no HolidayList entries still appears once, with an
                    ' empty date and name.
                    ws_Query = "SELECT Holiday.hlName AS [Holiday List Name],HolidayList.hllDate AS [Date]," & _
                                " HolidayList.hllName AS [Name],Holiday.hlDescription AS [Description]" & _
                                " FROM Holiday LEFT JOIN HolidayList ON Holiday.hlID = HolidayList.hlID ORDER BY hllDate"

                    ' Bound directly from FillStatement; no lookups follow.
                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)

                Case 41 'Project
                    lblText.Text = "Master - Project"

                    ' Projects whose owner is the current user, with dates, description and notes,
                    ' sorted by name.
                    ws_Query = "SELECT PMName AS [Project],PMStartDate AS [Start Date],PMEndDate AS [End Date], " & _
                                " PMDescription AS [Description],PMNotes AS [Notes]" & _
                                " FROM Project WHERE empID = " & gl_EmpID & " ORDER BY PMName"

                    ' Bound directly; this list is not split into team and self halves.
                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)

                Case 42 ' Work
                    lblText.Text = "Master - Work"

                    ' Work items on the current user's projects, with their type name from
                    ' usrChild. The WHERE test on Project.empID drops work whose project is
                    ' missing, since a null owner never equals gl_EmpID.
                    ws_Query = "SELECT Work.WMName AS [Work],Work.WMDescription AS [Description], " & _
                                "Project.PMName AS [Project], usrChild.usrcName AS [Work Type] FROM ([Work] LEFT JOIN Project ON Work.PMID = Project.PMID)" & _
                                " LEFT JOIN usrChild ON Work.WMType_usrcID = usrchild.usrcID " & _
                                " WHERE Project.empID = " & gl_EmpID

                    ' Bound directly from the returned table.
                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)

                Case 43 ' Employee
                    lblText.Text = "Master - Employee"

                    ' Employees assigned to the current user's projects, with contact details.
                    ' DISTINCT covers the whole select list, so an employee on several of the
                    ' user's projects shows once; the user's own record is included only if they
                    ' are assigned through EmployeeProject.
                    ws_Query = "SELECT DISTINCT(EmployeeProject.empID),Employee.empName AS [Name], empAddress AS [Address], empMobileNo AS [Mobile No], empEmail AS [Email ID]" & _
                                " FROM (EmployeeProject " & _
                                " LEFT JOIN Employee ON Employee.empID = EmployeeProject.empID)" & _
                                " LEFT JOIN Project ON Project.PMID = EmployeeProject.PMID " & _
                                " WHERE Project.empID = " & gl_EmpID

                    ' Bound directly; empID stays as the first column.
                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)
                    ' Receives report number 43 after the data source is set, in place of the
                    ' wp_SetControlEdition call used elsewhere.
                    wp_SetControlEditionQueries(43)

                Case 51 'Expense Summary
                    lblText.Text = "Expense Summary"

                    ' One row per expense header, with project, work, task, subtask, status name
                    ' and total amount, team expenses first and then the user's own. UNION ALL
                    ' keeps an expense that both halves return.
                    ws_Query = "SELECT expDate AS [Date],empName AS [Employee],Project.PMName AS [Project], Work.WMName AS [Work]," & _
                                "Task.tsName AS [Task],Subtask.stsName AS [Subtask], syscName AS [Status], expTotalAmount AS [Total Amount]," & _
                                "expDescription AS [Notes] " & _
                                " FROM (((((Expense " & _
                                " LEFT JOIN Employee ON Expense.empID = Employee.empID)" & _
                                " LEFT JOIN Project ON Expense.PMID = Project.PMID)" & _
                                " LEFT JOIN [Work] ON Expense.WMID = Work.WMID)" & _
                                " LEFT JOIN Task ON Expense.tsID = Task.tsID)" & _
                                " LEFT JOIN Subtask ON Expense.stsID = subtask.stsID)" & _
                                " LEFT JOIN sysChild ON Expense.expStatus_syscID = sysChild.syscID " & _
                                " WHERE Employee.empID IN" & _
                                " ( SELECT DISTINCT EmployeeProject.empID " & _
                                " FROM EmployeeProject LEFT JOIN Project ON Project.PMID = EmployeeProject.PMID" & _
                                " WHERE Project.empID = " & gl_EmpID & ") UNION ALL " & _
                                " SELECT expDate AS [Date],empName AS [Employee],Project.PMName AS [Project], Work.WMName AS [Work]," & _
                                "Task.tsName AS [Task],Subtask.stsName AS [Subtask], syscName AS [Status], expTotalAmount AS [Total Amount]," & _
                                "expDescription AS [Notes] " & _
                                " FROM (((((Expense " & _
                                " LEFT JOIN Employee ON Expense.empID = Employee.empID)" & _
                                " LEFT JOIN Project ON Expense.PMID = Project.PMID)" & _
                                " LEFT JOIN [Work] ON Expense.WMID = Work.WMID)" & _
                                " LEFT JOIN Task ON Expense.tsID = Task.tsID)" & _
                                " LEFT JOIN Subtask ON Expense.stsID = subtask.stsID)" & _
                                " LEFT JOIN sysChild ON Expense.expStatus_syscID = sysChild.syscID " & _
                                " WHERE Employee.empID = " & gl_EmpID

                    ' Bound directly from FillStatement.
                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)

                Case 52 'Expense Details
                    lblText.Text = "Expense Details"

                    ' One row per expense detail line, with its type name from usrChild, amount
                    ' and description beside the header fields. An expense without detail lines
                    ' still gives one row with empty detail columns, because every join is a LEFT
                    ' JOIN.
                    ws_Query = "SELECT expDate AS [Date],empName AS [Employee],Project.PMName AS [Project], Work.WMName AS [Work]," & _
                                "Task.tsName AS [Task],Subtask.stsName AS [Sub Task], usrcName AS [Expense Type],exdAmount AS [Amount], " & _
                                "exdDescription AS [Description],expDescription AS [Notes]" & _
                                " FROM ((((((Expense " & _
                                " LEFT JOIN ExpenseDetail ON Expense.expID = ExpenseDetail.expID)" & _
                                " LEFT JOIN usrChild ON ExpenseDetail.exdType_usrcID = usrChild.usrcID)" & _
                                " LEFT JOIN Employee ON Expense.empID = Employee.empID)" & _
                                " LEFT JOIN Project ON Expense.PMID = Project.PMID)" & _
                                " LEFT JOIN [Work] ON Expense.WMID = Work.WMID)" & _
                                " LEFT JOIN Task ON Expense.tsID = Task.tsID)" & _
                                " LEFT JOIN Subtask ON Expense.stsID = Subtask.stsID " & _
                                " WHERE Employee.empID IN" & _
                                " ( SELECT DISTINCT EmployeeProject.empID " & _
                                " FROM EmployeeProject LEFT JOIN Project ON Project.PMID = EmployeeProject.PMID" & _
                                " WHERE Project.empID = " & gl_EmpID & ")" & _
                                " UNION ALL" & _
                                " SELECT expDate AS [Date],empName AS [Employee],Project.PMName AS [Project], Work.WMName AS [Work]," & _
                                "Task.tsName AS [Task],Subtask.stsName AS [Sub Task], usrcName AS [Expense Type],exdAmount AS [Amount], " & _
                                "exdDescription AS [Description],expDescription AS [Notes]" & _
                                " FROM ((((((Expense " & _
                                " LEFT JOIN ExpenseDetail ON Expense.expID = ExpenseDetail.expID)" & _
                                " LEFT JOIN usrChild ON ExpenseDetail.exdType_usrcID = usrChild.usrcID)" & _
                                " LEFT JOIN Employee ON Expense.empID = Employee.empID)" & _
                                " LEFT JOIN Project ON Expense.PMID = Project.PMID)" & _
                                " LEFT JOIN [Work] ON Expense.WMID = Work.WMID)" & _
                                " LEFT JOIN Task ON Expense.tsID = Task.tsID)" & _
                                " LEFT JOIN Subtask ON Expense.stsID = Subtask.stsID " & _
                                " WHERE Employee.empID = " & gl_EmpID

                    ' Bound directly; amounts are not summed here.
                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)

                Case 61 'Estimated Vs Actual
                    lblText.Text = "Project - Estimated Vs Actual"

                    ' Holds per-project expense totals to be merged into dtProject below.
                    Dim dtEx As New DataTable

                    ' The inner query groups by project and the employee's hourly rate, so each
                    ' rate band is priced before the outer query sums them. For example, 10 hours
                    ' at 20 and 5 hours at 30 give inner rows of 200 and 150, and the outer row
                    ' shows Actual Cost 350 and Actual Hours 15. Only the current user's projects
                    ' and tasks flagged as work hours count.
                    ws_Query = " SELECT Project,PMID,[Estimated Cost] , SUM([Actual Cost]) AS [Actual Cost] ,[Estimated Hours], SUM([Actual Hours]) AS [Actual Hours]" & _
                    " FROM " & _
                    " (  SELECT Project.PMName AS [Project],Project.PMID,PMEstimatedCost AS [Estimated Cost], SUM(tmdNoOfHours) * empCostPerHr AS [Actual Cost], PMEstimatedHours AS [Estimated Hours],SUM(tmdNoOfHours) AS [Actual Hours] FROM (((Timesheet " & _
                    " LEFT JOIN TimesheetDetail ON Timesheet.tmID = TimesheetDetail.tmID)" & _
                    " LEFT JOIN Employee ON Employee.empID = Timesheet.empID)" & _
                    " LEFT JOIN Project ON Project.PMID = TimesheetDetail.PMID)" & _
                    " LEFT JOIN Task ON Task.tsID = TimesheetDetail.tsID " & _
                    " WHERE Project.empID = " & gl_EmpID & "" & _
                    " AND Task.tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True) & "" & _
                    " GROUP BY Project.PMName,Project.PMID,empCostPerHr,PMEstimatedCost,PMEstimatedHours" & _
                    " ) A" & _
                    " GROUP BY Project,PMID,[Estimated Cost],[Estimated Hours]"

                    ' Fills dtProject with estimates and timesheet-based actuals, one row per
                    ' project.
                    clsDataStore.Access.FillStatement(ws_Query, dtProject)
                    ' Expense totals per owned project, shaped with the same columns as dtProject
                    ' and with zeros in the estimate and hour columns.
                    ws_Query = "SELECT Project.PMName AS [Project],Project.PMID,0 AS [Estimated Cost], SUM(expTotalAmount) AS [Actual Cost],0 AS [Estimated Hours],0 AS [Actual Hours] FROM Expense " & _
                                " LEFT JOIN Project ON Project.PMID = Expense.PMID " & _
                                " WHERE Project.empID = " & gl_EmpID & " GROUP BY Project.PMName,Project.PMID"
                    ' Fills dtEx; its rows are only used in the merge below and never bound.
                    clsDataStore.Access.FillStatement(ws_Query, dtEx)

                    ' Scratch sum, starting at 0 and reset after each use, so one project's total
                    ' never carries into another.
                    Dim dbAmount As Double

                    ' For each project, adds the expense total of the matching project id to its
                    ' timesheet cost, e.g. 350 from hours plus 120 of expenses gives 470. Only
                    ' projects already in dtProject are updated; a project with expenses but no
                    ' counted hours does not appear.
                    For Each p As DataRow In dtProject.Rows
                        For Each e As DataRow In dtEx.Rows
                            ' Matches on project id; each owned project has at most one expense
                            ' row, since dtEx is grouped by project.
                            If e.Item("PMID") = p.Item("PMID") Then
                                dbAmount = dbAmount + p.Item("Actual Cost") + e.Item("Actual Cost")
                                p.Item("Actual Cost") = dbAmount
                                dbAmount = 0
                            End If
                        Next
                    Next

                    ' Bound after the merge, so Actual Cost includes expenses.
                    grdReports.DataSource = dtProject

                    wp_SetControlEdition()


            End Select
        Catch ex As Exception
            ' Any failure in building, running or post-processing a report ends here and is shown
            ' with the TimeTracker title. Every branch binds only after its post-processing, so a
            ' failure in a lookup leaves the grid showing the previous report.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

End Class
