' Shows summary reports for the projects whose Project.empID equals gl_EmpID: hours per project,
' hours per task, expense amounts per type, and labour cost against expenses, each as a grid with
' percentages and as an UltraChart. On load the form builds a fixed report tree and the employee
' filter. Selecting a tree leaf refills cboProject with the list that report filters on, and the
' Show button runs wp_SetFilterQuery, which hands off to wp_Query. wp_Query builds SQL through
' ClsConditionBuilder from the two combos and the two date pickers, which the quick-date menu can
' also fill. The tag of the selected tree node is the shared state: AfterSelect, wp_Query and the
' Enlarge button each branch on it, so a leaf must be selected, and its list loaded, before Show
' gives a matching report.
Option Explicit On
Public Class frmPMMIS
    Implements IMaster

    ''' <summary>
    ''' Holds the SQL last assembled by wp_Query; every run rebuilds it from scratch, step by step,
    ''' before executing it.
    ''' </summary>
    Dim ws_Query As String
    ''' <summary>
    ''' Passed to gp_CheckModuleRights on load; when gl_ProfileID is -1 that call is skipped and the
    ''' flag keeps its default False.
    ''' </summary>
    Dim wb_Export As Boolean
    ''' <summary>
    ''' Raw result of the last report run: it is the chart's data source and what btnEnlarge_Click
    ''' hands to frmMISEnlarge, so it never receives the Total row or the percentages that the grid
    ''' shows.
    ''' </summary>
    Dim odt_Table As New DataTable

    Private Sub frmPMMIS_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Clears the reference to this form kept in ObjectForm when the form closes.
            ObjectForm.objfrmPMMIS = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The order of these steps matters: the tree must exist before Nodes(0) is expanded. The
    ''' employee list is filled once here, while cboProject is filled only when a tree leaf is
    ''' selected.
    ''' </summary>
    Private Sub frmPMMIS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_CheckRightsOnLoad()
            wp_FillTreeView()
            wp_FillCboEmployee()
            ' Only the root expands, so its three group nodes show but their report leaves stay
            ' collapsed until opened.
            tvPMMIS.Nodes(0).Expand()
            ' Picks the first entry only if cboProject already has items; otherwise it stays empty
            ' until tvPMMIS_AfterSelect fills it.
            If (cboProject.Items.Count > 0) Then cboProject.SelectedIndex = 0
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

    Private Sub tvPMMIS_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvPMMIS.AfterSelect
        Dim ls_Level As String
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Tag is read into a String and Select Case converts it for the numeric cases, so
            ' leaves 1 to 4 match while the root (0) and the group nodes (1000, 2000, 3000) fall
            ' through, leaving cboProject and its label as they were.
            ls_Level = tvPMMIS.SelectedNode.Tag
            Select Case ls_Level
                ' Each leaf refills the same cboProject with a different list, and wp_Query
                ' compares its SelectedValue with a matching column: project ID for tags 1 and 4,
                ' task ID for 2, expense type ID for 3. Selecting the leaf is what keeps the list
                ' and the report in step.
                Case 1
                    wp_FillCboProject()
                    lblProject.Text = "Project"
                Case 2
                    wp_FillCboTask()
                    lblProject.Text = "Task"
                Case 3
                    wp_FillCboExpType()
                    lblProject.Text = "Expense Type"
                ' Tag 4, the project cost summary, reuses the same project list as tag 1.
                Case 4
                    wp_FillCboProject()
                    lblProject.Text = "Project"
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Nothing is queried until Show is clicked; changing the leaf, the combos or the dates
            ' only prepares the filter.
            wp_SetFilterQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnEnlarge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnlarge.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' With the root (Tag 0) selected no dialog opens; group nodes such as 1000 still pass
            ' this test. If no node is selected at all, SelectedNode is Nothing and the Catch
            ' reports the error.
            Dim ls_Level As String = tvPMMIS.SelectedNode.Tag
            If (ls_Level <> 0) Then
                ' Using disposes the dialog once ShowDialog returns. The dialog receives
                ' odt_Table, the rows exactly as queried without the grid's Total row, plus the
                ' tag that says which report they belong to.
                Using lfrmMISEnlarge As New frmMISEnlarge
                lfrmMISEnlarge.LoadType = "My"
                lfrmMISEnlarge.DataTable = odt_Table
                lfrmMISEnlarge.Tags = ls_Level
                lfrmMISEnlarge.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The chart raises this when it cannot plot its data, for example after wp_Query has set its
    ''' DataSource to Nothing; the handler replaces the chart's own message with a centred grey
    ''' notice.
    ''' </summary>
    Private Sub ucPMMIS_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucPMMIS.InvalidDataReceived
        Try
            e.Text = "Data Not Available."
            e.LabelStyle.FontColor = Color.DarkGray
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
            e.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
            ' Turning best fit off keeps the fixed 12-point bold font set above instead of letting
            ' the chart resize the text.
            e.LabelStyle.FontSizeBestFit = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnDates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDates.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lP As New Point
            lP.X = 2
            lP.Y = 2
            ' The menu opens at point (2, 2) relative to btnDates, just inside the button's
            ' top-left corner.
            cmsQuickDates.Show(Me.btnDates, lP)
            lP = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiThisWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiThisWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldtpFromDate, ldtpToDate As Date
        Try
            ' The helper is handed both Date locals to fill; their values then go into the
            ' pickers. A quick date only sets the range, so Show must still be clicked to rerun
            ' the report.
            wp_GetCurrentWeekDate(ldtpFromDate, ldtpToDate)
            dtpFromDate.Value = ldtpFromDate
            dtpToDate.Value = ldtpToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same pattern as tsmiThisWeek_Click; only the helper that fills the two dates differs, here
    ''' wp_GetLastWeekDate.
    ''' </summary>
    Private Sub tsmiLastWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLastWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldtpFromDate, ldtpToDate As Date
        Try
            wp_GetLastWeekDate(ldtpFromDate, ldtpToDate)
            dtpFromDate.Value = ldtpFromDate
            dtpToDate.Value = ldtpToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiThisMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiThisMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldtpFromDate, ldtpToDate As Date
        Try
            ' Month range from wp_GetThisMonthDate; setting the pickers does not rerun the report.
            wp_GetThisMonthDate(ldtpFromDate, ldtpToDate)
            dtpFromDate.Value = ldtpFromDate
            dtpToDate.Value = ldtpToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiLastMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLastMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldtpFromDate, ldtpToDate As Date
        Try
            ' Previous month range from wp_GetLastMonthDate, copied into both pickers.
            wp_GetLastMonthDate(ldtpFromDate, ldtpToDate)
            dtpFromDate.Value = ldtpFromDate
            dtpToDate.Value = ldtpToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiThisYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiThisYear.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldtpFromDate, ldtpToDate As Date
        Try
            ' Year range from wp_GetThisYearDate, copied into both pickers.
            wp_GetThisYearDate(ldtpFromDate, ldtpToDate)
            dtpFromDate.Value = ldtpFromDate
            dtpToDate.Value = ldtpToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiLastYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLastYear.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldtpFromDate, ldtpToDate As Date
        Try
            ' Previous year range from wp_GetLastYearDate, copied into both pickers.
            wp_GetLastYearDate(ldtpFromDate, ldtpToDate)
            dtpFromDate.Value = ldtpFromDate
            dtpToDate.Value = ldtpToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#Region "FUNCTION"
    ''' <summary>
    ''' Builds a fixed tree: root tag 0, groups Timesheet 1000, Expense 2000 and Project 3000, and
    ''' report leaves tagged 1 to 4. These leaf tags are the only link between the tree and
    ''' tvPMMIS_AfterSelect, wp_SetFilterQuery, wp_Query and btnEnlarge_Click, so a new report needs
    ''' a new tag handled in every one of them.
    ''' </summary>
    Private Sub wp_FillTreeView()
        Try
            Dim ltnProject As New TreeNode
            ' Nodes.Add(String) creates the node with that text and returns it; the following line
            ' then sets the text actually displayed.
            ltnProject = tvPMMIS.Nodes.Add("PMMIS")
            ltnProject.Text = "Project Manager MIS"
            ' Tag 0 marks the root; btnEnlarge_Click opens no dialog for it.
            ltnProject.Tag = 0

            Dim ltnTimesheet As New TreeNode
            ltnTimesheet = ltnProject.Nodes.Add("Timesheet")
            ltnTimesheet.Text = "Timesheet"
            ' Group tags 1000, 2000 and 3000 match no report case, so selecting a group runs
            ' nothing.
            ltnTimesheet.Tag = 1000

            Dim ltnProSummary As New TreeNode
            ltnProSummary = ltnTimesheet.Nodes.Add("ProjectSummary")
            ltnProSummary.Text = "Project Summary"
            ltnProSummary.Tag = 1

            Dim ltnTasSummary As New TreeNode
            ltnTasSummary = ltnTimesheet.Nodes.Add("ProjectSummary")
            ltnTasSummary.Text = "Task Summary"
            ltnTasSummary.Tag = 2

            Dim ltnExpense As New TreeNode
            ltnExpense = ltnProject.Nodes.Add("Expense")
            ltnExpense.Text = "Expense"
            ltnExpense.Tag = 2000

            Dim ltnExpSummary As New TreeNode
            ' The expense summary leaf is held in ltnProSummary again; the variable is only a
            ' handle, so reassigning it leaves the Project Summary node already added under
            ' Timesheet untouched.
            ltnProSummary = ltnExpense.Nodes.Add("ExpenseSummary")
            ltnProSummary.Text = "Summary"
            ltnProSummary.Tag = 3

            Dim ltnPrj As New TreeNode
            ltnPrj = ltnProject.Nodes.Add("Project")
            ltnPrj.Text = "Project"
            ltnPrj.Tag = 3000

            Dim ltnPrjSummary As New TreeNode
            ' Tag 4 under Project selects the cost summary that sets timesheet cost against
            ' expenses.
            ltnPrjSummary = ltnPrj.Nodes.Add("Summary")
            ltnPrjSummary.Text = "Summary"
            ltnPrjSummary.Tag = 4
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_FillCboProject()
        Dim ls_SQL As String
        Try
            ' gl_EmpID is concatenated into the SQL, listing projects whose Project.empID is
            ' gl_EmpID. UNION (not UNION ALL) with the constant row reduces it to a single
            ' '<<All>>' row with value 0, but that row appears only if Project holds at least one
            ' row. ORDER BY PMName sorts it among the names, so SelectedIndex 0 picks whichever
            ' sorts first.
            ls_SQL = "SELECT PMID,PMName FROM Project " & _
                   "WHERE empID = " & gl_EmpID & _
                   " UNION " & _
                   " SELECT '0','<<All>>' FROM Project " & _
                   " ORDER BY PMName"
            cboProject.DataSource = Access.FillStatement(ls_SQL)
            cboProject.DisplayMember = "PMName"
            cboProject.ValueMember = "PMID"
            ' Every fill ends by selecting the first entry, so a fresh list never starts with no
            ' selection.
            If (cboProject.Items.Count > 0) Then cboProject.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_FillCboTask()
        Dim ls_SQL As String
        Try
            ' Unlike the project list, this one is not limited to gl_EmpID: it takes every task in
            ' EmployeeTask, and UNION drops duplicate tsID/tsName pairs so a task assigned to many
            ' employees appears once. A tsID without a Task row comes through the LEFT JOIN with a
            ' null name.
            ls_SQL = "SELECT EmployeeTask.tsID, Task.tsName " & _
                   "FROM EmployeeTask " & _
                   " LEFT JOIN Task ON EmployeeTask.tsID = Task.tsID " & _
                   "UNION " & _
                   " SELECT '0','<<All>>' FROM EmployeeTask " & _
                   " ORDER BY Task.tsName"
            cboProject.DataSource = Access.FillStatement(ls_SQL)
            cboProject.DisplayMember = "tsName"
            cboProject.ValueMember = "tsID"
            If (cboProject.Items.Count > 0) Then cboProject.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_FillCboExpType()
        Dim ls_SQL As String
        Try
            ' Expense types are the usrChild rows whose usrpID is 4; their usrcID is what case 3
            ' of wp_Query compares with usrChild.usrcID.
            ls_SQL = "SELECT usrChild.usrcID, usrChild.usrcName " & _
                   "FROM usrChild " & _
                   "WHERE usrpID = " & 4 & _
                   " UNION " & _
                   " SELECT '0','<<All>>' " & _
                   " FROM usrChild " & _
                   " ORDER BY usrChild.usrcName"
            ' DisplayMember and ValueMember must name columns the SQL above returns, here usrcName
            ' and usrcID, or the combo cannot bind them.
            cboProject.DataSource = Access.FillStatement(ls_SQL)
            cboProject.DisplayMember = "usrcName"
            cboProject.ValueMember = "usrcID"
            If (cboProject.Items.Count > 0) Then cboProject.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_FillCboEmployee()
        Dim ls_SQL As String
        Try
            ' The first branch lists employees on projects managed by gl_EmpID. The '<<All>>' row
            ' has value 0. The last UNION branch adds gl_EmpID's own row once, even when gl_EmpID
            ' is also on one of the projects.
            ls_SQL = "SELECT Employee.empID,empName " & _
                     "FROM (Employee " & _
                     " LEFT JOIN EmployeeProject ON Employee.empID = EmployeeProject.empID) " & _
                     " LEFT JOIN Project ON EmployeeProject.PMID = Project.PMID " & _
                     "WHERE Project.empID = " & gl_EmpID & _
                     " UNION " & _
                     " SELECT '0','<<All>>' FROM Employee" & _
                     " UNION " & _
                     " SELECT Employee.empID,empName " & _
                     "FROM Employee " & _
                     "WHERE empID = " & gl_EmpID & _
                     " ORDER BY empName"
            ' Filled once on load; unlike cboProject, the tree selection never changes this list.
            ' wp_Query treats the value 0 as no employee condition.
            cboEmployee.DataSource = Access.FillStatement(ls_SQL)
            cboEmployee.DisplayMember = "empName"
            cboEmployee.ValueMember = "empID"
            If (cboEmployee.Items.Count > 0) Then cboEmployee.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_SetFilterQuery()
        Dim ls_Level As String
        Try
            ' Each of the leaf tags 1 to 4 leads to wp_Query, which branches on the same tag
            ' again; any other tag runs nothing and leaves the grid and chart as they were.
            ls_Level = tvPMMIS.SelectedNode.Tag
            Select Case ls_Level
                Case 1
                    wp_Query()
                Case 2
                    wp_Query()
                Case 3
                    wp_Query()
                Case 4
                    wp_Query()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Builds and runs one report for the selected leaf. Each case starts from a SELECT limited to
    ''' projects whose Project.empID is gl_EmpID, lets ClsConditionBuilder add the combo and date
    ''' conditions, appends GROUP BY to what GetQuery returns, and may add a second SELECT with
    ''' UNION ALL. The result is fetched into odt_Table for the chart and into ldt_Table for the
    ''' grid, which alone gets percentages and a bold Total row.
    ''' </summary>
    Private Sub wp_Query()
        Dim ld_TotalHours As Double
        Dim li_LastRowIndex As Long
        Dim ls_Other As String = ""
        Dim lc_con As New ClsConditionBuilder
        Dim ls_Level As String
        Dim ls_SQL As String
        Dim ldt_Table As New DataTable
        Dim lc_style As New DataGridViewCellStyle
        ' Bold variant of the grid's font, applied to the Total row only.
        lc_style.Font = New System.Drawing.Font(grdPMMIS.Font, FontStyle.Bold)
        Dim ldt_TempProject As New DataTable
        Dim ls_Condition As String = ""


        Try
            ls_Level = tvPMMIS.SelectedNode.Tag
            ' A new table on each run, so the chart and frmMISEnlarge see only this run's rows.
            odt_Table = New DataTable

            ' Collects the employee IDs on projects managed by gl_EmpID plus gl_EmpID itself;
            ' DISTINCT applies to the first branch only, and UNION ALL keeps a second copy of
            ' gl_EmpID if they also work on one of their own projects.
            ls_SQL = "SELECT DISTINCT(EmployeeProject.empID) " & _
                     " FROM EmployeeProject " & _
                     " LEFT JOIN Project ON EmployeeProject.PMID = Project.PMID " & _
                     "WHERE Project.empID = " & gl_EmpID & _
                     " UNION ALL " & _
                     " SELECT empID FROM Employee " & _
                     "WHERE empID = " & gl_EmpID

            ldt_TempProject = Access.FillStatement(ls_SQL)

            Select Case ls_Level
                Case 1
                    lblGrdName.Text = "Timesheet - Project Summary"

                    ' The constant 0.01 AS [%] gives the result a third column that the grid loop
                    ' later overwrites with real percentages; in odt_Table it stays 0.01. Hours
                    ' are summed per project of gl_EmpID through TimesheetDetail.PMID.
                    ws_Query = "SELECT Project.PMName AS [Project], " & _
                               "SUM(tmdNoOfHours) AS [Hours], 0.01 AS [%] " & _
                               " FROM ((TimesheetDetail  " & _
                               " LEFT JOIN Timesheet ON Timesheet.tmID = TimesheetDetail.tmID)" & _
                               " LEFT JOIN Employee ON Timesheet.empID = Employee.empID)" & _
                               " LEFT JOIN Project ON Project.PMID = TimesheetDetail.PMID" & _
                               " WHERE Project.empID = " & gl_EmpID
                    lc_con.BaseQuery = ws_Query
                    ' The inner test leaves out the '<<All>>' entry, whose value is 0, so that
                    ' choice adds no project condition.
                    If (Not cboProject.SelectedValue) Then
                        If (cboProject.SelectedValue <> 0) Then
                            lc_con.Add("TimesheetDetail.PMID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboProject.SelectedValue, Nothing, True)
                        End If
                    End If
                    If (Not cboEmployee.SelectedValue) Then
                        If (cboEmployee.SelectedValue <> 0) Then
                            lc_con.Add("Employee.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)
                        End If
                    End If
                    ' Date rules, the same in every branch: only From ticked means that single
                    ' day, both ticked an inclusive range, only To ticked that single day, neither
                    ' no date condition. With From D1 and To D2 both ticked, the query gets tmDate
                    ' >= D1 and tmDate <= D2.
                    If (dtpFromDate.Checked And Not dtpToDate.Checked) Then
                        lc_con.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    If (dtpFromDate.Checked And dtpToDate.Checked) Then
                        lc_con.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        lc_con.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    If (Not dtpFromDate.Checked And dtpToDate.Checked) Then
                        lc_con.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    ws_Query = lc_con.GetQuery()
                    ' GROUP BY must follow the WHERE produced by GetQuery, so it is appended
                    ' afterwards. Grouping by PMID as well as PMName keeps two projects with the
                    ' same name on separate rows, and Project.empID is grouped so HAVING can test
                    ' it.
                    ws_Query = ws_Query & " GROUP BY TimesheetDetail.PMID,Project.PMName,Project.empID " & _
                                          " HAVING Project.empID = " & gl_EmpID

                    'Other Project
                    If (cboProject.SelectedValue <> 0) Then
                        ' With one project chosen, a second SELECT under the same employee and
                        ' date conditions sums every other project of gl_EmpID into one 'Others'
                        ' row, so the percentages compare the chosen project with the rest: 30
                        ' hours on it and 10 elsewhere give 75 and 25. For '<<All>>' (0) ls_Other
                        ' stays empty.
                        lc_con = New ClsConditionBuilder
                        ' The text starts with UNION ALL so it can follow the first query's GROUP
                        ' BY directly; a fresh builder keeps the first query's project condition
                        ' out, since here the project must be not equal.
                        ls_Other = " UNION ALL " & _
                                   " SELECT 'Others' AS [Project], " & _
                                              "SUM(tmdNoOfHours) AS [Hours], 0.01 AS [%] " & _
                                              " FROM ((TimesheetDetail  " & _
                                              " LEFT JOIN Timesheet ON Timesheet.tmID = TimesheetDetail.tmID)" & _
                                              " LEFT JOIN Employee ON Timesheet.empID = Employee.empID)" & _
                                              " LEFT JOIN Project ON Project.PMID = TimesheetDetail.PMID" & _
                                              " WHERE Project.empID = " & gl_EmpID
                        lc_con.BaseQuery = ls_Other
                        lc_con.Add("TimesheetDetail.PMID", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.NumericType, cboProject.SelectedValue, Nothing, True)
                        If (Not cboEmployee.SelectedValue) Then
                            If (cboEmployee.SelectedValue <> 0) Then
                                lc_con.Add("Employee.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)
                            End If
                        End If
                        If (dtpFromDate.Checked And Not dtpToDate.Checked) Then
                            lc_con.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        End If
                        If (dtpFromDate.Checked And dtpToDate.Checked) Then
                            lc_con.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                            lc_con.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                        End If
                        If (Not dtpFromDate.Checked And dtpToDate.Checked) Then
                            lc_con.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                        End If
                        ls_Other = lc_con.GetQuery()
                    End If
                    ws_Query = ws_Query & ls_Other

                    ' The same SQL runs twice into two tables: odt_Table stays as returned for the
                    ' chart and frmMISEnlarge, while ldt_Table is bound to the grid and receives
                    ' the percentages and the Total row.
                    Access.FillStatement(ws_Query, odt_Table)
                    Access.FillStatement(ws_Query, ldt_Table)
                    grdPMMIS.DataSource = ldt_Table

                    If (odt_Table.Rows.Count > 0) Then
                        ' IIf evaluates both arguments, so Compute runs twice; a DBNull sum, which
                        ' Compute gives when every Hours value is null, becomes 0.
                        ld_TotalHours = IIf(IsDBNull(odt_Table.Compute("SUM(Hours)", "")), 0, odt_Table.Compute("SUM(Hours)", ""))
                        ucPMMIS.DataSource = odt_Table
                        ' A zero total would make the division below meaningless, so that case
                        ' clears the chart and grid just as an empty result does.
                        If (ld_TotalHours <> 0) Then
                            For Each gv_Row As DataGridViewRow In grdPMMIS.Rows
                                If (IsDBNull(gv_Row.Cells(1).Value)) Then gv_Row.Cells(1).Value = 0
                                ' Writing to the bound cells updates ldt_Table. Cells(1) is the
                                ' summed column and Cells(2) the % column: hours 30 and 10 make a
                                ' total of 40, giving 75 and 25, rounded to two decimals. Null
                                ' sums are set to 0 first so the division works and the Total row
                                ' counts them as 0.
                                gv_Row.Cells(2).Value = Math.Round((gv_Row.Cells(1).Value / ld_TotalHours) * 100, 2)
                            Next

                            ' The Total row sums ldt_Table after the loop, so it matches
                            ' ld_TotalHours; its % is given as "100" and converted to the column's
                            ' type. It goes into the grid's table only, never into odt_Table.
                            Dim ldr_row As DataRow = ldt_Table.NewRow
                            ldr_row("Hours") = ldt_Table.Compute("SUM(Hours)", "")
                            ldr_row("Project") = "Total"
                            ldr_row("%") = "100"
                            ldt_Table.Rows.Add(ldr_row)
                            ' The new row is bound last, so RowCount - 1 is its index and only it
                            ' gets the bold style.
                            li_LastRowIndex = grdPMMIS.RowCount - 1
                            grdPMMIS.Rows(li_LastRowIndex).DefaultCellStyle = lc_style
                        Else
                            ucPMMIS.DataSource = Nothing
                            grdPMMIS.DataSource = Nothing
                            ucPMMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ucPMMIS.DataSource = Nothing
                        grdPMMIS.DataSource = Nothing
                        ucPMMIS.EmptyChartText = "Data not available"
                    End If
                Case 2
                    lblGrdName.Text = "Timesheet - Task Summary"

                    ' Case 2 uses inner joins, so detail lines without a matching timesheet,
                    ' project or task are left out, unlike the left joins of case 1; hours are
                    ' grouped by task name only, so tasks sharing a name merge into one row.
                    ws_Query = "SELECT T.tsName AS [Task]," & _
                               "SUM(tmdNoOfHours) AS [Hours], 0.01 AS [%] " & _
                               " FROM ((timesheet th " & _
                               " inner join timesheetdetail td on th.tmid=td.tmid)" & _
                               " inner join project p on p.pmid=td.pmid)" & _
                               " inner join task t on t.tsid=td.tsid" & _
                               " WHERE  P.empID = " & gl_EmpID
                    lc_con.BaseQuery = ws_Query
                    If (Not cboProject.SelectedValue) Then
                        If (cboProject.SelectedValue <> 0) Then
                            ' Here cboProject holds task IDs from wp_FillCboTask, so its value is
                            ' compared with td.tsID; the employee and date conditions use the
                            ' timesheet header th.
                            lc_con.Add("td.tsID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboProject.SelectedValue, Nothing, True)
                        End If
                    End If
                    If (Not cboEmployee.SelectedValue) Then
                        If (cboEmployee.SelectedValue <> 0) Then
                            lc_con.Add("th.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)
                        End If
                    End If
                    If (dtpFromDate.Checked And Not dtpToDate.Checked) Then
                        lc_con.Add("th.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    If (dtpFromDate.Checked And dtpToDate.Checked) Then
                        lc_con.Add("th.tmDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        lc_con.Add("th.tmDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    If (Not dtpFromDate.Checked And dtpToDate.Checked) Then
                        lc_con.Add("th.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    ws_Query = lc_con.GetQuery()
                    ws_Query = ws_Query & " GROUP BY t.tsName "

                    ' The 'Others' row sums every other task on gl_EmpID's projects under the same
                    ' employee and date conditions; for '<<All>>' none is added.
                    If (cboProject.SelectedValue <> 0) Then
                        lc_con = New ClsConditionBuilder
                        ls_Other = " UNION ALL " & _
                                   " SELECT 'Others' AS [Task]," & _
                                    "SUM(tmdNoOfHours) AS [Hours], 0.01 AS [%] " & _
                                    " FROM ((timesheet th " & _
                                    " inner join timesheetdetail td on th.tmid=td.tmid)" & _
                                    " inner join project p on p.pmid=td.pmid)" & _
                                    " inner join task t on t.tsid=td.tsid" & _
                                    " WHERE  P.empID = " & gl_EmpID
                        lc_con.BaseQuery = ls_Other
                        lc_con.Add("td.tsID", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.NumericType, cboProject.SelectedValue, Nothing, True)
                        If (Not cboEmployee.SelectedValue) Then
                            If (cboEmployee.SelectedValue <> 0) Then
                                lc_con.Add("th.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)
                            End If
                        End If
                        If (dtpFromDate.Checked And Not dtpToDate.Checked) Then
                            lc_con.Add("th.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        End If
                        If (dtpFromDate.Checked And dtpToDate.Checked) Then
                            lc_con.Add("th.tmDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                            lc_con.Add("th.tmDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                        End If
                        If (Not dtpFromDate.Checked And dtpToDate.Checked) Then
                            lc_con.Add("th.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                        End If
                        ls_Other = lc_con.GetQuery()
                    End If
                    ws_Query = ws_Query & ls_Other

                    ' As in case 1, odt_Table feeds the chart and ldt_Table the grid.
                    Access.FillStatement(ws_Query, odt_Table)
                    Access.FillStatement(ws_Query, ldt_Table)
                    grdPMMIS.DataSource = ldt_Table

                    If (odt_Table.Rows.Count > 0) Then
                        ld_TotalHours = IIf(IsDBNull(odt_Table.Compute("SUM(Hours)", "")), 0, odt_Table.Compute("SUM(Hours)", ""))
                        ucPMMIS.DataSource = odt_Table
                        If (ld_TotalHours <> 0) Then
                            For Each gv_Row As DataGridViewRow In grdPMMIS.Rows
                                If (IsDBNull(gv_Row.Cells(1).Value)) Then gv_Row.Cells(1).Value = 0
                                gv_Row.Cells(2).Value = Math.Round((gv_Row.Cells(1).Value / ld_TotalHours) * 100, 2)
                            Next

                            Dim ldr_row As DataRow = ldt_Table.NewRow
                            ldr_row("Hours") = ldt_Table.Compute("SUM(Hours)", "")
                            ldr_row("Task") = "Total"
                            ldr_row("%") = "100"
                            ldt_Table.Rows.Add(ldr_row)
                            li_LastRowIndex = grdPMMIS.RowCount - 1
                            grdPMMIS.Rows(li_LastRowIndex).DefaultCellStyle = lc_style
                        Else
                            ucPMMIS.DataSource = Nothing
                            grdPMMIS.DataSource = Nothing
                            ucPMMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ucPMMIS.DataSource = Nothing
                        grdPMMIS.DataSource = Nothing
                        ucPMMIS.EmptyChartText = "Data not available"
                    End If
                Case 3
                    lblGrdName.Text = "Expense Summary"

                    ' Case 3 sums ExpenseDetail amounts per expense type name for gl_EmpID's
                    ' projects; ld_TotalHours holds the amount total in this case and the
                    ' percentage math is the same as for hours.
                    ws_Query = "SELECT usrChild.usrcName AS [Expense Type], " & _
                                "SUM(exdAmount) AS [Amount], 0.01 AS [%]" & _
                                " FROM ((Expense " & _
                                " LEFT JOIN ExpenseDetail ON Expense.expID = ExpenseDetail.expID) " & _
                                " LEFT JOIN usrChild ON usrChild.usrcID = ExpenseDetail.exdType_usrcID )" & _
                                " LEFT JOIN Project ON Project.PMID = Expense.PMID " & _
                                " WHERE Project.empID = " & gl_EmpID
                    ' ls_Condition is still an empty string here, so the base query is unchanged.
                    ws_Query = ws_Query & ls_Condition
                    lc_con.BaseQuery = ws_Query

                    If (Not cboProject.SelectedValue) Then
                        If (cboProject.SelectedValue <> 0) Then
                            ' After wp_FillCboExpType, cboProject holds expense type IDs, so its
                            ' value is compared with usrChild.usrcID.
                            lc_con.Add("usrChild.usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboProject.SelectedValue, Nothing, True)
                        End If
                    End If
                    If (Not cboEmployee.SelectedValue) Then
                        If (cboEmployee.SelectedValue <> 0) Then
                            ' Employee and date conditions use the Expense header's empID and
                            ' expDate, since expense rows have no timesheet.
                            lc_con.Add("Expense.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)
                        End If
                    End If
                    If (dtpFromDate.Checked And Not dtpToDate.Checked) Then
                        lc_con.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    If (dtpFromDate.Checked And dtpToDate.Checked) Then
                        lc_con.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        lc_con.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    If (Not dtpFromDate.Checked And dtpToDate.Checked) Then
                        lc_con.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    ws_Query = lc_con.GetQuery()
                    ws_Query = ws_Query & " GROUP BY usrChild.usrcName"

                    ' With one expense type chosen, the 'Others' row sums the amounts of every
                    ' other type under the same employee and date conditions.
                    If (cboProject.SelectedValue <> 0) Then
                        lc_con = New ClsConditionBuilder
                        ls_Other = " UNION ALL " & _
                                   " SELECT 'Others' AS [Expense Type], " & _
                                    "SUM(exdAmount) AS [Amount], 0.01 AS [%]" & _
                                    " FROM ((Expense " & _
                                    " LEFT JOIN ExpenseDetail ON Expense.expID = ExpenseDetail.expID) " & _
                                    " LEFT JOIN usrChild ON usrChild.usrcID = ExpenseDetail.exdType_usrcID )" & _
                                    " LEFT JOIN Project ON Project.PMID = Expense.PMID " & _
                                    " WHERE Project.empID = " & gl_EmpID
                        ls_Other = ls_Other & ls_Condition
                        lc_con.BaseQuery = ls_Other
                        lc_con.Add("usrChild.usrcID", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.NumericType, cboProject.SelectedValue, Nothing, True)
                        If (Not cboEmployee.SelectedValue) Then
                            If (cboEmployee.SelectedValue <> 0) Then
                                lc_con.Add("Expense.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)
                            End If
                        End If
                        If (dtpFromDate.Checked And Not dtpToDate.Checked) Then
                            lc_con.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        End If
                        If (dtpFromDate.Checked And dtpToDate.Checked) Then
                            lc_con.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                            lc_con.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                        End If
                        If (Not dtpFromDate.Checked And dtpToDate.Checked) Then
                            lc_con.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                        End If
                        ls_Other = lc_con.GetQuery()
                    End If
                    ws_Query = ws_Query & ls_Other

                    Access.FillStatement(ws_Query, odt_Table)
                    Access.FillStatement(ws_Query, ldt_Table)
                    grdPMMIS.DataSource = ldt_Table

                    If (odt_Table.Rows.Count > 0) Then
                        ' The Amount column is summed here; a null sum becomes 0, which then
                        ' clears the chart and grid.
                        ld_TotalHours = IIf(IsDBNull(odt_Table.Compute("SUM(Amount)", "")), 0, odt_Table.Compute("SUM(Amount)", ""))
                        ucPMMIS.DataSource = odt_Table
                        If (ld_TotalHours <> 0) Then
                            For Each gv_Row As DataGridViewRow In grdPMMIS.Rows
                                If (IsDBNull(gv_Row.Cells(1).Value)) Then gv_Row.Cells(1).Value = 0
                                gv_Row.Cells(2).Value = Math.Round((gv_Row.Cells(1).Value / ld_TotalHours) * 100, 2)
                            Next

                            Dim ldr_row As DataRow = ldt_Table.NewRow
                            ldr_row("Amount") = ldt_Table.Compute("SUM(Amount)", "")
                            ldr_row("Expense Type") = "Total"
                            ldr_row("%") = "100"
                            ldt_Table.Rows.Add(ldr_row)
                            li_LastRowIndex = grdPMMIS.RowCount - 1
                            grdPMMIS.Rows(li_LastRowIndex).DefaultCellStyle = lc_style
                        Else
                            ucPMMIS.DataSource = Nothing
                            grdPMMIS.DataSource = Nothing
                            ucPMMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ucPMMIS.DataSource = Nothing
                        grdPMMIS.DataSource = Nothing
                        ucPMMIS.EmptyChartText = "Data not available"
                    End If
                Case 4
                    lblGrdName.Text = "Project Summary"
                    ' Case 4 prices timesheet hours for tasks whose tsIncludeInWrkHrs matches
                    ' ClsValueParser.BooleanValue(True). The inner query is later grouped by
                    ' empCostPerHr, so each rate's hours are multiplied by that rate: 10 hours at
                    ' 20 and 5 hours at 30 give rows of 200 and 150.
                    ws_Query = "SELECT 'Timesheet' AS Description," & _
                                "SUM(tmdNoofHours) * empCostPerHr AS Cost, 0.01 AS [%] " & _
                                " FROM (((Timesheet " & _
                                " LEFT JOIN TimesheetDetail ON Timesheet.tmID = TimesheetDetail.tmID) " & _
                                " LEFT JOIN Employee ON Employee.empID = Timesheet.empID) " & _
                                " LEFT JOIN Project ON Project.PMID = TimesheetDetail.PMID) " & _
                                " LEFT JOIN Task ON Task.tsID = TimesheetDetail.tsID " & _
                                " WHERE Project.empID = " & gl_EmpID & _
                                " AND tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True) & " "
                    lc_con.BaseQuery = ws_Query

                    If (Not cboProject.SelectedValue) Then
                        If (cboProject.SelectedValue <> 0) Then
                            lc_con.Add("TimesheetDetail.PMID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboProject.SelectedValue, Nothing, True)
                        End If
                    End If
                    If (Not cboEmployee.SelectedValue) Then
                        If (cboEmployee.SelectedValue <> 0) Then
                            lc_con.Add("Employee.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)
                        End If
                    End If
                    If (dtpFromDate.Checked And Not dtpToDate.Checked) Then
                        lc_con.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    If (dtpFromDate.Checked And dtpToDate.Checked) Then
                        lc_con.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        lc_con.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    If (Not dtpFromDate.Checked And dtpToDate.Checked) Then
                        lc_con.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    ws_Query = lc_con.GetQuery()
                    ' The outer SELECT wraps the grouped query as derived table A and sums its
                    ' per-rate rows into one 'Timesheet' row; with the example above, Cost 350.
                    ' Grouping by the constant Description and [%] lets SUM collapse them.
                    ws_Query = "SELECT Description,SUM(Cost) AS Cost,[%] FROM ( " & ws_Query & _
                                        " GROUP BY empCostPerHr )A GROUP BY Description,[%]"

                    lc_con = New ClsConditionBuilder
                    ' Unlike cases 1 to 3, the second row is always added and is an 'Expense' row:
                    ' expTotalAmount of gl_EmpID's project expenses under the same project,
                    ' employee and date filters. A Timesheet cost of 350 and Expense of 150 total
                    ' 500, giving 70 and 30 percent.
                    ls_Other = " UNION ALL " & _
                               " SELECT 'Expense' AS Description,SUM(expTotalAmount) AS Cost,0.01 AS [%] FROM Expense " & _
                               " LEFT JOIN Project ON Project.PMID = Expense.PMID " & _
                               " WHERE Project.empID = " & gl_EmpID
                    lc_con.BaseQuery = ls_Other
                    If (Not cboProject.SelectedValue) Then
                        If (cboProject.SelectedValue <> 0) Then
                            ' Here cboProject holds project IDs, matched with Expense.PMID.
                            lc_con.Add("Expense.PMID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboProject.SelectedValue, Nothing, True)
                        End If
                    End If
                    If (Not cboEmployee.SelectedValue) Then
                        If (cboEmployee.SelectedValue <> 0) Then
                            lc_con.Add("Expense.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)
                        End If
                    End If
                    If (dtpFromDate.Checked And Not dtpToDate.Checked) Then
                        lc_con.Add("expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    If (dtpFromDate.Checked And dtpToDate.Checked) Then
                        lc_con.Add("expDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        lc_con.Add("expDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    If (Not dtpFromDate.Checked And dtpToDate.Checked) Then
                        lc_con.Add("expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    ls_Other = lc_con.GetQuery()

                    ws_Query = ws_Query & ls_Other

                    Access.FillStatement(ws_Query, odt_Table)
                    Access.FillStatement(ws_Query, ldt_Table)
                    grdPMMIS.DataSource = ldt_Table

                    If (odt_Table.Rows.Count > 0) Then
                        ld_TotalHours = IIf(IsDBNull(odt_Table.Compute("SUM(Cost)", "")), 0, odt_Table.Compute("SUM(Cost)", ""))
                        ucPMMIS.DataSource = odt_Table
                        If (ld_TotalHours <> 0) Then
                            For Each gv_Row As DataGridViewRow In grdPMMIS.Rows
                                If (IsDBNull(gv_Row.Cells(1).Value)) Then gv_Row.Cells(1).Value = 0
                                gv_Row.Cells(2).Value = Math.Round((gv_Row.Cells(1).Value / ld_TotalHours) * 100, 2)
                            Next

                            Dim ldr_row As DataRow = ldt_Table.NewRow
                            ldr_row("Cost") = ldt_Table.Compute("SUM(Cost)", "")
                            ldr_row("Description") = "Total"
                            ldr_row("%") = "100"
                            ldt_Table.Rows.Add(ldr_row)
                            li_LastRowIndex = grdPMMIS.RowCount - 1
                            grdPMMIS.Rows(li_LastRowIndex).DefaultCellStyle = lc_style
                        Else
                            ucPMMIS.DataSource = Nothing
                            grdPMMIS.DataSource = Nothing
                            ucPMMIS.EmptyChartText = "Data not available"
                            ' Only case 4 also empties odt_Table when nothing is shown, so
                            ' frmMISEnlarge then receives no rows; cases 1 to 3 keep the fetched
                            ' rows.
                            odt_Table.Clear()
                        End If
                    Else
                        ucPMMIS.DataSource = Nothing
                        grdPMMIS.DataSource = Nothing
                        ucPMMIS.EmptyChartText = "Data not available"
                        ' Same clearing when the query returned no rows at all.
                        odt_Table.Clear()
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

    Private Sub wp_CheckRightsOnLoad()
        Try
            ' A gl_ProfileID of -1 skips the rights check and leaves wb_Export False; any other
            ' profile goes through gp_CheckModuleRights with module number 40.
            If gl_ProfileID = -1 Then
                Exit Sub
            End If

            Call gp_CheckModuleRights(40, wb_Export)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The IMaster members below have empty bodies: wf_Isvalid returns False, the default for
    ''' Boolean, and the others do nothing.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit

    End Sub


    ''' <summary>
    ''' wp_Fill and wp_Retrieve are empty too; this form loads its data through the Show button and
    ''' wp_Query instead.
    ''' </summary>
    Private Sub wp_Fill() Implements IMaster.wp_Fill

    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

End Class
