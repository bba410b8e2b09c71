' Builds per-project and per-task hour totals from the day table, reloads the form's data when the
' user moves the active day or toggles project display, fills the project-manager tree, and
' colours days in the month calendar. The two summary routines read only odt_DayTable and rewrite
' odt_ProSummary or odt_TaskSummary. The day-navigation buttons empty odt_DayTable and the day
' view's appointments before running the same fixed sequence of load calls. The colour routines
' query the database for the month and year they are given and set the look of matching days, with
' wp_ActiveLeave passing each leave request to wp_MkLvGreen through the field wl_ReqLeave.
Imports TimeTracker.CLS
Imports System.Data
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win
Imports Microsoft.Office.Interop

Partial Public Class frmPMTimesheetDetails
    Inherits System.Windows.Forms.Form
    Implements IMaster

#Region "Declaration"

#End Region

#Region "Procedure"
    ''' <summary>
    ''' Rebuilds odt_ProSummary with one row per non-deleted project, holding its hours summed and
    ''' rounded to two decimals. ol_ProjectID only remembers the previous project, so a project
    ''' whose rows are not contiguous is summed again on each return and its earlier summary row is
    ''' deleted first. For example, rows for projects 1 (2.5 h), 1 (1.25 h), 2 (3 h) and 1 (0.5 h)
    ''' add project 1 at 4.25, skip the second row, add project 2 at 3, then replace project 1 with
    ''' the same 4.25. An exception stops the loop and leaves the summary partly filled.
    ''' </summary>
    Private Sub wp_FillGridProSummary()
        Dim oraUnderLimit() As DataRow = Nothing
        Dim oraExceedLimit() As DataRow = Nothing
        Dim ol_ProjectID As Double = 0
        Try
            Dim ol_Rowindex As Integer
            Dim InDex1 As Integer
            Dim ol_project As DataRow

            odt_ProSummary.Clear()

            For ol_Rowindex = 0 To odt_DayTable.Rows.Count - 1
                ' ProjectID is compared against a Double, and IsDeleted is tested through its
                ' text, so a Boolean False reads as "FALSE" after ToUpper. ol_ProjectID starts at
                ' 0, so leading rows with ProjectID 0 are never summarised.
                If odt_DayTable.Rows(ol_Rowindex).Item("ProjectID") <> ol_ProjectID _
                                AndAlso odt_DayTable.Rows(ol_Rowindex).Item("IsDeleted").ToString.Trim.ToUpper = "FALSE" Then
                    ol_ProjectID = odt_DayTable.Rows(ol_Rowindex).Item("ProjectID")
                    oraUnderLimit = odt_DayTable.Select("ProjectID = " & ol_ProjectID & " AND IsDeleted = 'FALSE'")
                    ' Finds any summary row already written for this project, so the re-sum below
                    ' replaces it rather than duplicating it.
                    oraExceedLimit = odt_ProSummary.Select("ProjectID = " & ol_ProjectID)

                    If oraUnderLimit.Length > 0 Then

                        If oraExceedLimit.Length > 0 Then
                            For InDex1 = 0 To oraExceedLimit.Length - 1
                                oraExceedLimit(InDex1).Delete()
                            Next
                            odt_ProSummary.AcceptChanges()
                        End If

                        'to fill the DataTable
                        ol_project = odt_ProSummary.NewRow
                        ol_project("ProjectID") = oraUnderLimit(0).Item("ProjectID")
                        ol_project("ProjectName") = oraUnderLimit(0).Item("ProjectName")
                        ' Compute sums over every non-deleted row of the project across the whole
                        ' day table, not just the consecutive run that triggered this branch.
                        ol_project("TmdNoOfHours") = odt_DayTable.Compute("SUM(TmdNoOfHours)", "ProjectID = " & oraUnderLimit(0).Item("ProjectID") & " AND IsDeleted = 'FALSE'")
                        ol_project("TmdNoOfHours") = Math.Round(CDbl(ol_project("TmdNoOfHours")), 2)

                        ' A row whose ProjectID is 0 is built but never added to the summary.
                        If ol_project("ProjectID") <> 0 Then
                            odt_ProSummary.Rows.Add(ol_project)
                        End If


                        ol_project = Nothing

                        odt_ProSummary.AcceptChanges()

                    End If
                End If
            Next


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            oraUnderLimit = Nothing
            oraExceedLimit = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors wp_FillGridProSummary keyed on TaskID, filling odt_TaskSummary with TaskName and
    ''' rounded hours per task. As there, a task seen again after another task is recomputed and its
    ''' old summary row deleted, and a TaskID of 0 is never added.
    ''' </summary>
    Private Sub wp_FillGridTaskSummary()
        Dim oraUnderLimit() As DataRow = Nothing
        Dim oraExceedLimit() As DataRow = Nothing
        Dim ol_TaskID As Double = 0
        Try
            Dim ol_Rowindex As Integer
            Dim InDex1 As Integer
            Dim ol_Task As DataRow

            odt_TaskSummary.Clear()

            For ol_Rowindex = 0 To odt_DayTable.Rows.Count - 1
                If odt_DayTable.Rows(ol_Rowindex).Item("TaskID") <> ol_TaskID _
                                            AndAlso odt_DayTable.Rows(ol_Rowindex).Item("IsDeleted").ToString.Trim.ToUpper = "FALSE" Then
                    ol_TaskID = odt_DayTable.Rows(ol_Rowindex).Item("TaskID")
                    oraUnderLimit = odt_DayTable.Select("TaskID = " & ol_TaskID & " AND IsDeleted='FALSE'")
                    oraExceedLimit = odt_TaskSummary.Select("TaskID = " & ol_TaskID)

                    If oraUnderLimit.Length > 0 Then

                        If oraExceedLimit.Length > 0 Then
                            For InDex1 = 0 To oraExceedLimit.Length - 1
                                oraExceedLimit(InDex1).Delete()
                            Next
                            odt_TaskSummary.AcceptChanges()
                        End If

                        'to fill the DataTable
                        ol_Task = odt_TaskSummary.NewRow
                        ol_Task("TaskID") = oraUnderLimit(0).Item("TaskID")
                        ol_Task("TaskName") = oraUnderLimit(0).Item("TaskName")
                        ' The sum covers all non-deleted rows of the task, so the result is the
                        ' same however the task's rows are spread through the table.
                        ol_Task("TmdNoOfHours") = odt_DayTable.Compute("SUM(TmdNoOfHours)", "TaskID = " & oraUnderLimit(0).Item("TaskID") & " AND IsDeleted = 'FALSE'")
                        ol_Task("TmdNoOfHours") = Math.Round(CDbl(ol_Task("TmdNoOfHours")), 2)

                        If ol_Task("TaskID") <> 0 Then
                            odt_TaskSummary.Rows.Add(ol_Task)
                        End If

                        ol_Task = Nothing

                        odt_TaskSummary.AcceptChanges()

                    End If
                End If
            Next


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            oraUnderLimit = Nothing
            oraExceedLimit = Nothing
        End Try
    End Sub
#End Region


#Region "Controls Event"


    ''' <summary>
    ''' Unchecking always reloads and reapplies table styles, while checking does so only once
    ''' wb_Load is True.
    ''' </summary>
    Private Sub chkShowProject_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowProject.CheckedChanged

        Me.Cursor = Cursors.WaitCursor

        Try

            If chkShowProject.Checked = False Then
                wp_Retrieve()
                wp_AddTableStyles()
            ElseIf chkShowProject.Checked = True And wb_Load = True Then
                wp_Retrieve()
                wp_AddTableStyles()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally

            Me.Cursor = Cursors.Arrow
        End Try
    End Sub


    ''' <summary>
    ''' Moves the month view's active day back one step, shows that day in lblDate as two digits and
    ''' the abbreviated month name with the year in lblMonth, then reloads all data for the new day.
    ''' </summary>
    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim ld_Date As Date

            umvmMonth.PerformAction(MonthViewMulti.MonthViewMultiAction.Back)
            lblDate.Text = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "dd")
            lblMonth.Text = MonthName(umvmMonth.CalendarInfo.ActiveDay.Date.Month, True) & " " & umvmMonth.CalendarInfo.ActiveDay.Date.Year

            ld_Date = Me.umvmMonth.CalendarInfo.ActiveDay.Date

            ' The day table and the day view's appointments are emptied before reloading, so
            ' nothing from the previous day survives into the new one.
            odt_DayTable.Clear()
            ld_Date = Me.umvmMonth.CalendarInfo.ActiveDay.Date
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
            ' Table styles are applied last, after every load call in this sequence has run.
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try

    End Sub

    ''' <summary>
    ''' Same as btnPrev_Click but moves the active day forward; the labels and reload sequence are
    ''' identical.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim ld_Date As Date

            umvmMonth.PerformAction(MonthViewMulti.MonthViewMultiAction.Forward)
            lblDate.Text = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "dd")
            lblMonth.Text = MonthName(umvmMonth.CalendarInfo.ActiveDay.Date.Month, True) & " " & umvmMonth.CalendarInfo.ActiveDay.Date.Year

            ld_Date = Me.umvmMonth.CalendarInfo.ActiveDay.Date

            odt_DayTable.Clear()
            ld_Date = Me.umvmMonth.CalendarInfo.ActiveDay.Date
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
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Only scrolls the month view back one month; unlike the day buttons it clears and reloads
    ''' nothing. The cursor reset sits after the Try, and since every exception is caught it still
    ''' runs.
    ''' </summary>
    Private Sub btnPreMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            umvmMonth.PerformAction(MonthViewMulti.MonthViewMultiAction.SpinToPreviousMonth)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Scrolls the month view forward one month with no data reload.
    ''' </summary>
    Private Sub btnNxtMnth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtMnth.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            umvmMonth.PerformAction(MonthViewMulti.MonthViewMultiAction.SpinToNextMonth)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "TreeView"

    ''' <summary>
    ''' Adds a root node tagged "PM", with one child per project row for the current user (gl_EmpID)
    ''' tagged "P" plus its PMID. Under each project it adds the manager's own name, then employees
    ''' with no leave date, then an "Ex Employee" node holding those with a leave date. Employee and
    ''' manager nodes are tagged with the bare empID, while project and ex-employee group nodes use
    ''' the "P" prefix, so a tag's form shows the node's kind. The root is appended to whatever
    ''' tvPMTimesheet already holds.
    ''' </summary>
    Private Sub wp_CreateTreeView()
        Try
            Dim ora_Row As DataRow
            Dim ora_RowEx As DataRow
            Dim ol_SQL As String
            Dim ora_EmployeeID As DataTable
            Dim ora_EmployeeIDEx As DataTable
            Dim ol_RootNodePro As System.Windows.Forms.TreeNode
            Dim ol_NodeProject As System.Windows.Forms.TreeNode
            Dim ol_PM As System.Windows.Forms.TreeNode
            Dim ol_NodeEmployee As System.Windows.Forms.TreeNode
            Dim ol_NodeEmployeeEx As System.Windows.Forms.TreeNode
            Dim ol_NodeExEmployee As System.Windows.Forms.TreeNode

            ol_RootNodePro = tvPMTimesheet.Nodes.Add("Project Manager View")
            ol_RootNodePro.Tag = "PM"
            ol_SQL = "SELECT PMID,PMName FROM Project  WHERE empID = " & gl_EmpID & " ORDER BY PMName "
            ora_EmployeeID = clsDataStore.Access.FillStatement(ol_SQL)
            'fill into treeview
            For Each ora_Row In ora_EmployeeID.Rows

                ol_NodeProject = ol_RootNodePro.Nodes.Add(ora_Row("PMName"))
                ol_NodeProject.Text = ora_Row("PMName")
                ol_NodeProject.Tag = "P" & ora_Row("PMID")

                ' Looks up the name of the employee whose empID is gl_EmpID through the Project
                ' row for this PMID; the node's text is that name with " (Project Manager)"
                ' appended.
                ol_SQL = "SELECT Employee.empName FROM Project LEFT JOIN Employee ON Employee.empID = Project.empID WHERE Project.empID = " & gl_EmpID & "" & " AND Project.PMID = " & ora_Row("PMID")
                ol_PM = ol_NodeProject.Nodes.Add(gl_EmpID)
                ol_PM.Text = clsDataStore.Access.GetSingleValue(ol_SQL) & " (Project Manager)"
                ol_PM.Tag = gl_EmpID

                'to get employeename from employeeproject 
                ol_SQL = "SELECT EmployeeProject.epID,EmployeeProject.PMID, Employee.empName,Employee.empID,empLeaveDate FROM EmployeeProject " & _
                            " INNER JOIN Employee ON EmployeeProject.empID = Employee.empID " & _
                            " WHERE PMID = " & ora_Row("PMID") & "" & " ORDER BY empName"

                ' This one result set feeds both the current-employee loop below and the
                ' ex-employee loop, split only by whether empLeaveDate is null.
                ora_EmployeeIDEx = clsDataStore.Access.FillStatement(ol_SQL)
                For Each ora_RowEx In ora_EmployeeIDEx.Rows
                    If IsDBNull(ora_RowEx("empLeaveDate")) Then
                        ol_NodeEmployee = ol_NodeProject.Nodes.Add(ora_RowEx("empID"))
                        ol_NodeEmployee.Text = ora_RowEx("empName")
                        ol_NodeEmployee.Tag = ora_RowEx("empID")
                    End If
                Next

                ol_NodeEmployeeEx = New System.Windows.Forms.TreeNode
                ol_NodeEmployeeEx = ol_NodeProject.Nodes.Add("ExEmployee")
                ol_NodeEmployeeEx.Text = "Ex Employee"
                ' Shares the project node's tag, so the ex-employee group is told apart from the
                ' project node only by its position in the tree.
                ol_NodeEmployeeEx.Tag = "P" & ora_Row("PMID")

                For Each ora_RowEx In ora_EmployeeIDEx.Rows
                    If Not IsDBNull(ora_RowEx("empLeaveDate")) Then
                        ol_NodeExEmployee = ol_NodeEmployeeEx.Nodes.Add(ora_RowEx("empID"))
                        ol_NodeExEmployee.Text = ora_RowEx("empName")
                        ol_NodeExEmployee.Tag = ora_RowEx("empID")
                    End If
                Next


            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

#Region "Color Function"
    ''' <summary>
    ''' Bolds every day in the given month and year on which wl_EmpID has at least one TimeSheet
    ''' row; Group By yields each date once.
    ''' </summary>
    Private Sub wp_ActiveTable(ByVal Mnth As Integer, ByVal year As Long)

        Dim oAppear As Infragistics.Win.Appearance
        Dim ora_Row As DataRow
        Dim ld_Date As Date
        Dim ls_SQL As String
        Dim ora_Table As New DataTable
        oAppear = New Infragistics.Win.Appearance

        Try
            'Query for all appointment
            ls_SQL = " SELECT TmDate From TimeSheet " _
                    & " WHERE Month(TmDate)=" & Mnth _
                    & " AND empID=" & wl_EmpID _
                    & " AND Year(TmDate)= " & year _
                    & " Group By TmDate"
            ' The query result lands in ora_Table, which the loop below walks.
            clsDataStore.Access.FillStatement(ls_SQL, ora_Table)

            ' The day looks are reset before the logged days are bolded.
            Me.umvmMonth.CalendarLook.DaysOfYearLook.Reset()

            For Each ora_Row In ora_Table.Rows
                ' One Appearance object is shared by all the days it is assigned to.
                oAppear.FontData.Bold = DefaultableBoolean.True
                ld_Date = CDate(ora_Row("TmDate"))

                Me.UltraCalendarLook1.DaysOfYearLook(ld_Date).Appearance = oAppear
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ora_Row = Nothing
            oAppear = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Colours each holiday date from the holiday list linked to wl_EmpID's employee record dark
    ''' orange; the month filter is the only date condition in the query.
    ''' </summary>
    Private Sub wp_ActiveHoliday(ByVal Mnth As Integer, ByVal year As Long)

        Dim ora_Row As DataRow
        Dim ls_SQL As String
        Dim ora_Table As New DataTable

        Try
            ls_SQL = "SELECT hllDate FROM (HolidayList " & _
                     " LEFT JOIN Holiday ON Holiday.hlID = HolidayList.hlID)" & _
                     " LEFT JOIN Employee ON Holiday.hlID = Employee.hlID " & _
                     " WHERE MONTH(hllDate) = " & Mnth & _
                     " AND empID = " & wl_EmpID
            clsDataStore.Access.FillStatement(ls_SQL, ora_Table)

            For Each ora_Row In ora_Table.Rows
                Me.UltraCalendarLook1.GetDayLook(CDate(ora_Row("HllDate")), True).Appearance.ForeColor = Color.DarkOrange
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Marks a month's leave in green in two passes: approved-status (6) leave requests overlapping
    ''' the month are each handed to wp_MkLvGreen, then TimeSheet days carrying a leave ID are
    ''' coloured directly. wp_GetReqLeaveID runs after both passes.
    ''' </summary>
    Private Sub wp_ActiveLeave(ByVal Mnth As Integer, ByVal year As Long)

        Dim ora_Row As DataRow
        Dim ol_Rq As DataRow
        Dim ls_SQL As String

        Dim ora_Table As New DataTable
        Dim ora_TimeSheet As New DataTable
        Try
            ' Only requests whose date range overlaps this month and year, with status 6, are
            ' marked.
            ls_SQL = "SELECT rlID,rlFromDate,rlToDate FROM RequestLeave " & _
                     " WHERE (YEAR(rlFromDate) * 12 + MONTH(rlFromDate)) <= " & (year * 12 + Mnth) & _
                     " AND (YEAR(rlToDate) * 12 + MONTH(rlToDate)) >= " & (year * 12 + Mnth) & _
                     " AND rlStatus_syscID = " & 6 & _
                     " AND empID = " & wl_EmpID

            clsDataStore.Access.FillStatement(ls_SQL, ora_Table)
            'fill the date of reqleave into calendar
            For Each ol_Rq In ora_Table.Rows
                ' wp_MkLvGreen receives the request through the form field wl_ReqLeave, so it must
                ' be set just before each call; after the loop it holds the last request's ID.
                wl_ReqLeave = ol_Rq("rlID")
                wp_MkLvGreen()
            Next

            ' Any TimeSheet day with a non-null lvID is coloured green, whatever leave request it
            ' belongs to.
            ls_SQL = "SELECT Tmdate FROM Timesheet " & _
                    " WHERE MONTH(tmDate) = " & Mnth & _
                    " AND YEAR(Tmdate) = " & year & _
                    " AND lvID IS NOT NULL" & _
                    " AND empID = " & wl_EmpID
            clsDataStore.Access.FillStatement(ls_SQL, ora_TimeSheet)

            For Each ora_Row In ora_TimeSheet.Rows
                Me.UltraCalendarLook1.GetDayLook(CDate(ora_Row("Tmdate")), True).Appearance.ForeColor = Color.Green
            Next

            wp_GetReqLeaveID()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

End Class
