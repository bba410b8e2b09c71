' Shows the signed-in employee's own time and expense summaries as a grid and a chart, filtered by
' an optional item and date range. A tree picks one of three reports by node tag: 1 for project
' hours, 2 for task hours and 3 for expense amounts. Selecting a node refills the item combo for
' that report, and the Show button builds and runs the matching query. Each run fills two tables
' from the same SQL: the shared field odt_Table drives the chart and the enlarge dialog, while a
' local copy feeds the grid and gains percentages and a bold Total row. Quick-date menu items fill
' both date pickers through date-range helpers in modLogin.
Imports Infragistics.UltraChart.Core.Data
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.Win
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.UltraChart.Shared.Events
Imports Infragistics.UltraChart.Data.Grid

Public Class frmMyMIS
    Implements IMaster
    ''' <summary>
    ''' Holds the last query text built by wp_Query, including any Others union appended to it.
    ''' </summary>
    Dim ws_Query As String 'Sql Query
    Dim ws_Selection As String 'To Store the Selected Node of TreeView

    ''' <summary>
    ''' Filled by the rights check on load through gp_CheckModuleRights; it stays at its default
    ''' False when that check is skipped.
    ''' </summary>
    Dim wb_Export As Boolean '* To store whether user rights allow to Exporting or not

    ''' <summary>
    ''' Holds the result of the most recent summary run, without the Total row and with the query's
    ''' placeholder % values. The chart binds to it and the enlarge dialog receives it. wp_Query
    ''' replaces it with a new table on each run, so before the first Show it is an empty table.
    ''' </summary>
    Dim odt_Table As New DataTable

    ''' <summary>
    ''' Clears the shared form variable once this form closes, so it no longer refers to a closed
    ''' instance.
    ''' </summary>
    Private Sub frmMyMIS_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            objfrmMyMIS = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Order matters here: rights are read first, then the tree is built so that the root node
    ''' exists before it is expanded. The combo is selected only if it already has items, because
    ''' the report-specific fills run later, on node selection.
    ''' </summary>
    Private Sub frmMyMIS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            wp_CheckRightsOnLoad()
            wp_FillTreeView()
            tvMyMIS.Focus()
            tvMyMIS.Nodes.Item(0).Expand()
            If cboProject.Items.Count > 0 Then cboProject.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Tags are stored on the nodes as integers and read here as strings; Select Case converts
    ''' them, so "1", "2" and "3" pick the report. The root (0) and the group nodes (1000, 2000)
    ''' match no case and leave the combo as it was. With no node selected, reading Tag throws and
    ''' the message box reports it. The cursor reset sits after the Try so it also runs after an
    ''' error.
    ''' </summary>
    Private Sub tvMyMIS_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvMyMIS.AfterSelect
        Me.Cursor = Cursors.WaitCursor
        Dim ls_Tag As String
        Try
            ls_Tag = CStr(tvMyMIS.SelectedNode.Tag)
            Select Case ls_Tag
                Case 1
                    wp_FillCboProject()
                    lblProject.Text = "Project"
                Case 2
                    wp_FillCboTask()
                    lblProject.Text = "Task"
                Case 3
                    wp_FillCboExpType()
                    lblProject.Text = "Expense Type"
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The report runs only through wp_SetFilterQuery, which does nothing for nodes other than the
    ''' three report leaves.
    ''' </summary>
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_SetFilterQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub frmMyMIS_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        Try
            tvMyMIS.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Any node whose tag is not 0 opens the dialog, so group nodes pass this test as well as
    ''' report leaves. The dialog receives odt_Table from the last Show, not a fresh query. It is
    ''' disposed after it closes because ShowDialog leaves the form alive.
    ''' </summary>
    Private Sub btnEnlarge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnlarge.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim Tags As String = CStr(tvMyMIS.SelectedNode.Tag)
            If Tags <> 0 Then
                Dim objfrmMISEnlarge As New frmMISEnlarge
                objfrmMISEnlarge.LoadType = "My"
                objfrmMISEnlarge.DataTable = odt_Table
                objfrmMISEnlarge.Tags = Tags
                objfrmMISEnlarge.ShowDialog()
                objfrmMISEnlarge.Dispose()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Replaces the chart's default invalid-data notice with a centered gray message.
    ''' FontSizeBestFit is turned off so the 12-point bold font set just above is kept as given.
    ''' </summary>
    Private Sub ucMyMIS_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucMyMIS.InvalidDataReceived
        Try
            e.Text = "Data Not Available."
            e.LabelStyle.FontColor = Color.DarkGray
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
            e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            e.LabelStyle.FontSizeBestFit = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the quick-dates menu anchored to the date button, two pixels right of and below its
    ''' top-left corner.
    ''' </summary>
    Private Sub btnHrs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDates.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim pt As New Point
            pt.X = 2
            pt.Y = 2
            cmsQuickDates.Show(btnDates, pt)
            pt = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The helper returns both dates through ByRef arguments, and the pickers are then set to that
    ''' range. Whether the range filters a query still depends on each picker's Checked state when
    ''' Show is pressed, as tested in wp_Query.
    ''' </summary>
    Private Sub tsmiThisWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiThisWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ldt_fromDate As Date
            Dim ldt_ToDate As Date
            Call modLogin.wp_GetCurrentWeekDate(ldt_fromDate, ldt_ToDate)
            dtpFromDate.Value = ldt_fromDate
            dtpToDate.Value = ldt_ToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same pattern as the this-week item, using last week's range from modLogin.
    ''' </summary>
    Private Sub tsmiLastWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLastWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ldt_fromDate As Date
            Dim ldt_ToDate As Date
            Call modLogin.wp_GetLastWeekDate(ldt_fromDate, ldt_ToDate)
            dtpFromDate.Value = ldt_fromDate
            dtpToDate.Value = ldt_ToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same pattern, using the current month's range.
    ''' </summary>
    Private Sub tsmiThisMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiThisMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ldt_fromDate As Date
            Dim ldt_ToDate As Date
            Call modLogin.wp_GetThisMonthDate(ldt_fromDate, ldt_ToDate)
            dtpFromDate.Value = ldt_fromDate
            dtpToDate.Value = ldt_ToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same pattern, using the previous month's range.
    ''' </summary>
    Private Sub tsmiLastMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLastMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ldt_fromDate As Date
            Dim ldt_ToDate As Date
            Call modLogin.wp_GetLastMonthDate(ldt_fromDate, ldt_ToDate)
            dtpFromDate.Value = ldt_fromDate
            dtpToDate.Value = ldt_ToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same pattern, using the current year's range.
    ''' </summary>
    Private Sub tsmiThisYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiThisYear.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ldt_fromDate As Date
            Dim ldt_ToDate As Date
            Call modLogin.wp_GetThisYearDate(ldt_fromDate, ldt_ToDate)
            dtpFromDate.Value = ldt_fromDate
            dtpToDate.Value = ldt_ToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same pattern, using the previous year's range.
    ''' </summary>
    Private Sub tsmiLastYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLastYear.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ldt_fromDate As Date
            Dim ldt_ToDate As Date
            Call modLogin.wp_GetLastYearDate(ldt_fromDate, ldt_ToDate)
            dtpFromDate.Value = ldt_fromDate
            dtpToDate.Value = ldt_ToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#Region "Procedure"
    ''' <summary>
    ''' Builds the fixed report tree. Only leaf tags 1, 2 and 3 select a report. The root tag 0 is
    ''' the value btnEnlarge rejects, and the group tags 1000 and 2000 fall outside every Select
    ''' Case in this form.
    ''' </summary>
    Private Sub wp_FillTreeView()
        Try
            'To fill menu items 
            Dim N As New TreeNode
            ' Nodes.Add returns the node it creates, so the TreeNode made by New on the line above
            ' is replaced and never attached.
            N = tvMyMIS.Nodes.Add("MyMIS")
            N.Text = "My MIS"
            N.Tag = 0
            Dim Nd As New TreeNode
            Dim Nd1 As TreeNode
            Nd = N.Nodes.Add("Timesheet")
            Nd.Text = "Timesheet"
            Nd.Tag = 1000

            Nd1 = New TreeNode
            Nd1 = Nd.Nodes.Add("ProjectSummary")
            Nd1.Text = "Project Summary"
            Nd1.Tag = 1
            Nd1 = New TreeNode
            ' This key repeats the previous node's key; nothing in this form looks nodes up by
            ' key, and only Text and Tag are read.
            Nd1 = Nd.Nodes.Add("ProjectSummary")
            Nd1.Text = "Task Summary"
            Nd1.Tag = 2

            Dim Nd3 As New TreeNode
            Dim Nd4 As TreeNode
            Nd3 = N.Nodes.Add("Expense")
            Nd3.Text = "Expense"
            Nd3.Tag = 2000

            Nd4 = New TreeNode
            ' The expense leaf is added under the Expense group and carries tag 3, which selects
            ' the expense report.
            Nd1 = Nd3.Nodes.Add("ExpenseSummary")
            Nd1.Text = "Summary"
            Nd1.Tag = 3
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Fills the combo with projects assigned to the employee, projects whose own empID is the
    ''' employee, and an &lt;&lt;All&gt;&gt; entry with value 0. The middle SELECT yields one
    ''' &lt;&lt;All&gt;&gt; row per EmployeeProject row, and UNION collapses those into one; if
    ''' EmployeeProject is empty, no &lt;&lt;All&gt;&gt; row appears. UNION also drops a project
    ''' that both other branches return. Value 0 is what wp_Query treats as no item filter.
    ''' </summary>
    Private Sub wp_FillCboProject()
        Dim ls_SQl As String
        Try
            ls_SQl = "SELECT EmployeeProject.PMID,Project.PMName " & _
                    " FROM EmployeeProject " & _
                    " LEFT JOIN Project ON EmployeeProject.PMID = Project.PMID " & _
                    " WHERE EmployeeProject.empID = " & gl_EmpID & _
                    " UNION " & _
                    " SELECT '0','<<All>>' FROM EmployeeProject " & _
                    " UNION " & _
                    " SELECT PMID,PMName FROM Project WHERE empID = " & gl_EmpID & _
                    " ORDER BY Project.PMName"
            ' DisplayMember and ValueMember are set after DataSource, and then the first row in
            ' sorted order is selected.
            cboProject.DataSource = clsDataStore.Access.FillStatement(ls_SQl)
            cboProject.DisplayMember = "PMName"
            cboProject.ValueMember = "PMID"
            If cboProject.Items.Count > 0 Then cboProject.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for tasks assigned to the employee. The &lt;&lt;All&gt;&gt; row is selected
    ''' from EmployeeTask, so it appears only when that table has at least one row.
    ''' </summary>
    Private Sub wp_FillCboTask()
        Dim ls_SQl As String
        Try
            ls_SQl = "SELECT EmployeeTask.tsID, Task.tsName FROM EmployeeTask " & _
                 " LEFT JOIN Task ON EmployeeTask.tsID = Task.tsID " & _
                      "WHERE EmployeeTask.empID = " & gl_EmpID & "" & _
                      " UNION " & _
                      " SELECT '0','<<All>>' FROM EmployeeTask " & _
                      " ORDER BY Task.tsName"

            cboProject.DataSource = clsDataStore.Access.FillStatement(ls_SQl)
            cboProject.DisplayMember = "tsName"
            cboProject.ValueMember = "tsID"
            If cboProject.Items.Count > 0 Then cboProject.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Lists usrChild rows whose usrpID is 4, plus the &lt;&lt;All&gt;&gt; row with value 0. Unlike
    ''' the project and task lists, this list is not limited to the employee.
    ''' </summary>
    Private Sub wp_FillCboExpType()
        Dim ls_SQl As String
        Try
            ls_SQl = "SELECT usrChild.usrcID, usrChild.usrcName FROM usrChild " & _
                "WHERE usrpID = " & 4 & "" & _
                " UNION " & _
                " SELECT '0','<<All>>' " & _
                " FROM usrChild " & _
                " ORDER BY usrChild.usrcName"

            cboProject.DataSource = clsDataStore.Access.FillStatement(ls_SQl)
            cboProject.DisplayMember = "usrcName"
            cboProject.ValueMember = "usrcID"
            If cboProject.Items.Count > 0 Then cboProject.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Sends tags 1 to 3 to wp_Query, which reads the tag again to pick the report; any other node
    ''' does nothing.
    ''' </summary>
    Private Sub wp_SetFilterQuery()
        'Purpose: To call query as per selection in treeview
        Dim Tags As String
        Try
            Tags = CStr(tvMyMIS.SelectedNode.Tag)

            Select Case Tags
                Case 1
                    Call wp_Query()
                Case 2
                    Call wp_Query()
                Case 3
                    Call wp_Query()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the summary SQL with ClsConditionBuilder, runs it into two separate tables, then
    ''' derives percentages and a total for the grid. Each report selects three columns in the order
    ''' name, value and a constant 0.01 placeholder for %. The grid code below depends on that order
    ''' through Cells(1) and Cells(2).
    ''' </summary>
    Private Sub wp_Query()
        Dim lc_Condition As ClsConditionBuilder
        lc_Condition = New ClsConditionBuilder
        Dim ls_ConQuery As String = ""
        Dim ls_Tag As String
        Dim ldt_Data As New DataTable
        Dim ldc_Total As Double
        ' The bold style is built from the grid's own font and is later applied to the Total row.
        Dim dcs_Bold As New DataGridViewCellStyle
        dcs_Bold.Font = New Font(grdMyMIS.Font, FontStyle.Bold)
        Try
            ls_Tag = CStr(tvMyMIS.SelectedNode.Tag)
            ' A new table on each run keeps rows from an earlier report from mixing with the new
            ' ones.
            odt_Table = New DataTable
            Select Case ls_Tag
                Case 1
                    ' The base query sums all of the employee's timesheet hours per project. The
                    ' condition builder appends filters to it, and GROUP BY is added only after
                    ' GetQuery.
                    lblGrdName.Text = "Project Summary"
                    'Set Columns
                    ws_Query = "SELECT Project.PMName AS [Project]," & _
                        "SUM(tmdNoOfHours) AS [Hours], " & _
                        "0.01 AS [%]" & _
                        " FROM (TimesheetDetail " & _
                        " LEFT JOIN Project ON Project.PMID = TimesheetDetail.PMID)" & _
                        " LEFT JOIN Timesheet ON Timesheet.tmID = TimesheetDetail.tmID " & _
                        " WHERE Timesheet.empID = " & gl_EmpID
                    'set conditions
                    lc_Condition.BaseQuery = ws_Query

                    ' Both tests must pass before the equality filter on the chosen project is
                    ' added. The inner test keeps the <<All>> entry, value 0, from filtering.
                    If Not cboProject.SelectedValue Then
                        If cboProject.SelectedValue <> 0 Then
                            lc_Condition.Add("TimesheetDetail.PMID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboProject.SelectedValue, Nothing, True)
                        End If
                    End If

                    ' Date rules: with both pickers checked, an inclusive range is added; with
                    ' only one checked, that single date must match exactly; with neither checked,
                    ' no date filter is added.
                    If dtpFromDate.Checked And dtpToDate.Checked = False Then
                        lc_Condition.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked And dtpToDate.Checked Then
                        lc_Condition.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        lc_Condition.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked = False And dtpToDate.Checked Then
                        lc_Condition.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    'Filteration
                    ws_Query = lc_Condition.GetQuery
                    'For group By 
                    ws_Query = ws_Query & " GROUP BY TimesheetDetail.PMID,Project.PMName "

                    ' When a specific project is chosen, a second SELECT totals every other
                    ' project's hours under the same date rules and is appended with UNION ALL as
                    ' an Others row. For example, 40 hours on the chosen project and 60 elsewhere
                    ' give rows of 40 and 60. A fresh builder is needed because the first one
                    ' already holds the main query's filters.
                    If cboProject.SelectedValue <> 0 Then
                        lc_Condition = New ClsConditionBuilder
                        ls_ConQuery = "UNION ALL SELECT 'Others' AS [Project]," & _
                       "SUM(tmdNoOfHours) AS [Hours], " & _
                       "0.01 AS [%] " & _
                       " FROM (TimesheetDetail" & _
                       " LEFT JOIN Project ON Project.PMID = TimesheetDetail.PMID) " & _
                       " LEFT JOIN Timesheet ON Timesheet.tmID = TimesheetDetail.tmID " & _
                       " WHERE Timesheet.empID = " & gl_EmpID
                        lc_Condition.BaseQuery = ls_ConQuery
                        lc_Condition.Add("TimesheetDetail.PMID", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.NumericType, cboProject.SelectedValue, Nothing, True)

                        If dtpFromDate.Checked And dtpToDate.Checked = False Then
                            lc_Condition.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then
                            lc_Condition.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                            lc_Condition.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                        End If
                        If dtpFromDate.Checked = False And dtpToDate.Checked Then
                            lc_Condition.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                        End If
                        ls_ConQuery = lc_Condition.GetQuery

                    End If


                    ' ls_ConQuery stays empty when <<All>> is selected, so the query then has no
                    ' Others row.
                    ws_Query = ws_Query & ls_ConQuery

                    ' The same SQL is filled twice. odt_Table keeps the values as returned, for
                    ' the chart and the enlarge dialog. ldt_Data is bound to the grid and receives
                    ' the percentages and the Total row, so the chart never plots the total.
                    clsDataStore.Access.FillStatement(ws_Query, odt_Table)
                    clsDataStore.Access.FillStatement(ws_Query, ldt_Data)
                    grdMyMIS.DataSource = ldt_Data

                    If odt_Table.Rows.Count > 0 Then

                        ' A SUM over rows whose hours are all null gives DBNull, which becomes 0
                        ' here and leads to the no-data branch below.
                        ldc_Total = IIf(IsDBNull(odt_Table.Compute("SUM(Hours)", "")), 0, odt_Table.Compute("SUM(Hours)", ""))
                        ucMyMIS.DataSource = odt_Table
                        If ldc_Total <> 0 Then
                            ' Replaces each 0.01 placeholder with the row's share of the total,
                            ' rounded to two places. Null hours are set to 0 first so the division
                            ' has a number. For example, 30 of 120 hours gives 25, and 1 of 3
                            ' gives 33.33. Only the grid cells change; odt_Table keeps the
                            ' placeholder.
                            For Each lgrdRow1 As DataGridViewRow In grdMyMIS.Rows
                                If IsDBNull(lgrdRow1.Cells(1).Value) Then
                                    lgrdRow1.Cells(1).Value = 0
                                End If
                                lgrdRow1.Cells(2).Value = Math.Round(((lgrdRow1.Cells(1).Value / ldc_Total) * 100), 2)
                            Next


                            Dim lgrdRow As DataRow
                            lgrdRow = ldt_Data.NewRow
                            ' The Total row sums the grid table after null hours were set to 0.
                            ' Its % is fixed at 100 rather than summed from the rounded shares,
                            ' which could add up to slightly more or less.
                            lgrdRow.Item("Hours") = ldt_Data.Compute("SUM(Hours)", "")
                            lgrdRow.Item("Project") = "Total"
                            lgrdRow.Item("%") = "100"
                            ldt_Data.Rows.Add(lgrdRow)
                            ' The appended Total row is taken as the grid's last row and shown in
                            ' bold.
                            Dim ldocCurRow As Long = grdMyMIS.RowCount - 1
                            grdMyMIS.Rows.Item(ldocCurRow).DefaultCellStyle = dcs_Bold
                        Else
                            ' When the total is zero, the chart and the grid are both cleared,
                            ' since no share can be computed.
                            ucMyMIS.DataSource = Nothing
                            grdMyMIS.DataSource = Nothing
                            ucMyMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ' When the query returned no rows, the chart and the grid are cleared the
                        ' same way as for a zero total.
                        ucMyMIS.DataSource = Nothing
                        grdMyMIS.DataSource = Nothing
                        ucMyMIS.EmptyChartText = "Data not available"
                    End If

                ' The task report follows the same steps as the project report, grouped by task
                ' and filtered on TimesheetDetail.tsID.
                Case 2
                    lblGrdName.Text = "Task Summary"
                    'Set Columns
                    ws_Query = "SELECT Task.tsName AS [Task]," & _
                        "SUM(tmdNoOfHours) AS [Hours], " & _
                        "0.01 AS [%] " & _
                        " FROM (TimesheetDetail " & _
                        " LEFT JOIN Task ON Task.tsID = TimesheetDetail.tsID) " & _
                        " LEFT JOIN Timesheet ON Timesheet.tmID = TimesheetDetail.tmID" & _
                         " WHERE Timesheet.empID = " & gl_EmpID & ""
                    'set conditions
                    lc_Condition.BaseQuery = ws_Query

                    ' This is the same two-test gate as in the project report; value 0 from
                    ' <<All>> adds no task filter.
                    If Not cboProject.SelectedValue Then
                        If cboProject.SelectedValue <> 0 Then
                            lc_Condition.Add("TimesheetDetail.tsID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboProject.SelectedValue, Nothing, True)
                        End If
                    End If

                    ' Same date rules as the project report, applied to Timesheet.tmDate.
                    If dtpFromDate.Checked And dtpToDate.Checked = False Then
                        lc_Condition.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked And dtpToDate.Checked Then
                        lc_Condition.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        lc_Condition.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked = False And dtpToDate.Checked Then
                        lc_Condition.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    'Filteration
                    ws_Query = lc_Condition.GetQuery
                    ws_Query = ws_Query & " GROUP BY TimesheetDetail.tsID,Task.tsName "

                    ' Builds the Others row for tasks with a NotEquals on tsID and the same date
                    ' rules. Its text starts with a space, so it joins cleanly after the GROUP BY
                    ' clause.
                    If cboProject.SelectedValue <> 0 Then
                        lc_Condition = New ClsConditionBuilder
                        ls_ConQuery = " UNION ALL SELECT 'Others' AS [Task]," & _
                      "SUM(tmdNoOfHours) AS [Hours], " & _
                      "0.01 AS [%]  " & _
                      " FROM (TimesheetDetail" & _
                      " LEFT JOIN Task ON Task.tsID = TimesheetDetail.tsID) " & _
                      " LEFT JOIN Timesheet ON Timesheet.tmID = TimesheetDetail.tmID " & _
                       " WHERE Timesheet.empID = " & gl_EmpID & ""
                        lc_Condition.BaseQuery = ls_ConQuery
                        lc_Condition.Add("TimesheetDetail.tsID", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.NumericType, cboProject.SelectedValue, Nothing, True)

                        If dtpFromDate.Checked And dtpToDate.Checked = False Then
                            lc_Condition.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then
                            lc_Condition.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                            lc_Condition.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                        End If
                        If dtpFromDate.Checked = False And dtpToDate.Checked Then
                            lc_Condition.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                        End If
                        ls_ConQuery = lc_Condition.GetQuery

                    End If
                    ws_Query = ws_Query & ls_ConQuery


                    ' Filled twice for the same reason as in the project report: odt_Table for the
                    ' chart, ldt_Data for the grid and its Total row.
                    clsDataStore.Access.FillStatement(ws_Query, odt_Table)
                    clsDataStore.Access.FillStatement(ws_Query, ldt_Data)
                    grdMyMIS.DataSource = ldt_Data

                    If odt_Table.Rows.Count > 0 Then

                        ' The null-to-zero step and the zero-total check work as in the project
                        ' report, using the Hours column.
                        ldc_Total = IIf(IsDBNull(odt_Table.Compute("SUM(Hours)", "")), 0, odt_Table.Compute("SUM(Hours)", ""))
                        ucMyMIS.DataSource = odt_Table
                        If ldc_Total <> 0 Then
                            ' Shares are computed as in the project report; for example, 15 of 60
                            ' task hours gives 25.
                            For Each lgrdRow1 As DataGridViewRow In grdMyMIS.Rows
                                If IsDBNull(lgrdRow1.Cells(1).Value) Then
                                    lgrdRow1.Cells(1).Value = 0
                                End If
                                lgrdRow1.Cells(2).Value = Math.Round(((lgrdRow1.Cells(1).Value / ldc_Total) * 100), 2)
                            Next


                            Dim lgrdRow As DataRow
                            lgrdRow = ldt_Data.NewRow
                            lgrdRow.Item("Hours") = ldt_Data.Compute("SUM(Hours)", "")
                            lgrdRow.Item("Task") = "Total"
                            lgrdRow.Item("%") = "100"
                            ldt_Data.Rows.Add(lgrdRow)
                            Dim ldocCurRow As Long = grdMyMIS.RowCount - 1
                            grdMyMIS.Rows.Item(ldocCurRow).DefaultCellStyle = dcs_Bold
                        Else
                            ucMyMIS.DataSource = Nothing
                            grdMyMIS.DataSource = Nothing
                            ucMyMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ucMyMIS.DataSource = Nothing
                        grdMyMIS.DataSource = Nothing
                        ucMyMIS.EmptyChartText = "Data not available"
                    End If

                ' The expense report sums exdAmount instead of hours, so the value, the share and
                ' the total all use the Amount column. Its GROUP BY also lists Expense.empID,
                ' which the WHERE clause fixes to one value, so it adds no extra groups.
                Case 3
                    lblGrdName.Text = "Expense Summary"
                    'Set Columns

                    ws_Query = "SELECT usrChild.usrcName AS [Expense Type], " & _
                        "SUM(exdAmount) AS [Amount], " & _
                        "0.01 AS [%]" & _
                        " FROM (ExpenseDetail " & _
                        " LEFT JOIN usrChild ON usrChild.usrcID = ExpenseDetail.exdType_usrcID) " & _
                        "LEFT JOIN Expense ON Expense.expID = ExpenseDetail.expID" & _
                        " WHERE Expense.empID = " & gl_EmpID
                    'set conditions
                    lc_Condition.BaseQuery = ws_Query

                    ' The item filter compares usrChild.usrcID, the expense type joined through
                    ' ExpenseDetail.exdType_usrcID, against the chosen combo value.
                    If Not cboProject.SelectedValue Then
                        If cboProject.SelectedValue <> 0 Then
                            lc_Condition.Add("usrChild.usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboProject.SelectedValue, Nothing, True)
                        End If
                    End If

                    ' Same date rules, applied to Expense.expDate instead of the timesheet date.
                    If dtpFromDate.Checked And dtpToDate.Checked = False Then
                        lc_Condition.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked And dtpToDate.Checked Then
                        lc_Condition.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        lc_Condition.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked = False And dtpToDate.Checked Then
                        lc_Condition.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    'Filteration
                    ws_Query = lc_Condition.GetQuery
                    'For group By 
                    ws_Query = ws_Query & " GROUP BY ExpenseDetail.exdType_usrcID,usrChild.usrcName,Expense.empID"

                    ' Builds the Others row for expense types, summing amounts whose type differs
                    ' from the chosen one, under the same date rules.
                    If cboProject.SelectedValue <> 0 Then
                        lc_Condition = New ClsConditionBuilder
                        ls_ConQuery = " UNION ALL SELECT 'Others' AS [Expense Type], " & _
                       "SUM(exdAmount) AS [Amount], " & _
                       "0.01 AS [%] " & _
                       " FROM (ExpenseDetail " & _
                       " LEFT JOIN usrChild ON usrChild.usrcID = ExpenseDetail.exdType_usrcID) " & _
                       " LEFT JOIN Expense ON Expense.expID = ExpenseDetail.expID " & _
                        " WHERE Expense.empID = " & gl_EmpID
                        lc_Condition.BaseQuery = ls_ConQuery
                        lc_Condition.Add("usrChild.usrcID", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.NumericType, cboProject.SelectedValue, Nothing, True)

                        If dtpFromDate.Checked And dtpToDate.Checked = False Then
                            lc_Condition.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then
                            lc_Condition.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                            lc_Condition.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                        End If
                        If dtpFromDate.Checked = False And dtpToDate.Checked Then
                            lc_Condition.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                        End If
                        ls_ConQuery = lc_Condition.GetQuery

                    End If


                    ws_Query = ws_Query & ls_ConQuery

                    clsDataStore.Access.FillStatement(ws_Query, odt_Table)
                    clsDataStore.Access.FillStatement(ws_Query, ldt_Data)
                    grdMyMIS.DataSource = ldt_Data

                    If odt_Table.Rows.Count > 0 Then

                        ' The total uses the Amount column; as in the other reports, an all-null
                        ' sum becomes 0 and leads to the cleared state.
                        ldc_Total = IIf(IsDBNull(odt_Table.Compute("SUM(Amount)", "")), 0, odt_Table.Compute("SUM(Amount)", ""))
                        ucMyMIS.DataSource = odt_Table
                        If ldc_Total <> 0 Then
                            For Each lgrdRow1 As DataGridViewRow In grdMyMIS.Rows

                                If IsDBNull(lgrdRow1.Cells(1).Value) Then
                                    lgrdRow1.Cells(1).Value = 0
                                End If
                                ' For example, 250 out of a total of 1000 gives 25; null amounts
                                ' are set to 0 before the division.
                                lgrdRow1.Cells(2).Value = Math.Round(((lgrdRow1.Cells(1).Value / ldc_Total) * 100), 2)
                            Next


                            Dim lgrdRow As DataRow
                            lgrdRow = ldt_Data.NewRow
                            ' The Total row sums Amount in the grid table and fixes % at 100, as
                            ' in the other reports.
                            lgrdRow.Item("Amount") = ldt_Data.Compute("SUM(Amount)", "")
                            lgrdRow.Item("Expense Type") = "Total"
                            lgrdRow.Item("%") = "100"
                            ldt_Data.Rows.Add(lgrdRow)
                            Dim ldocCurRow As Long = grdMyMIS.RowCount - 1
                            grdMyMIS.Rows.Item(ldocCurRow).DefaultCellStyle = dcs_Bold
                        Else
                            ucMyMIS.DataSource = Nothing
                            grdMyMIS.DataSource = Nothing
                            ucMyMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ucMyMIS.DataSource = Nothing
                        grdMyMIS.DataSource = Nothing
                        ucMyMIS.EmptyChartText = "Data not available"
                    End If
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        Finally
            ' Releases the builder reference in Finally, so it runs whether or not the query
            ' succeeded.
            lc_Condition = Nothing
        End Try
    End Sub

    'Purpose: To Check rights on user on Load
    Private Sub wp_CheckRightsOnLoad()
        Try
            ' A profile id of -1 skips the check and leaves wb_Export at False. Otherwise the
            ' export right for this form is read from gp_CheckModuleRights using id 32.
            If gl_ProfileID <> -1 Then
                Call gp_CheckModuleRights(32, wb_Export)
                If wb_Export = False Then
                ElseIf wb_Export = True Then
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    'Purpose: To Add efect on TableStyles 
    Private Sub wp_AddTableStyles()
        ' Hides the first grid column and sets the header, width, resizing, read-only state and
        ' left alignment of the next two. The grid must have at least three columns bound;
        ' otherwise the indexing throws and the message box reports it.
        Try
            With grdMyMIS
                'Set column's properties
                .Columns.Item(0).Visible = False

                .Columns.Item(1).HeaderText = "Parameter Type"
                .Columns.Item(1).Width = 150
                .Columns.Item(1).Resizable = DataGridViewTriState.True
                .Columns.Item(1).ReadOnly = True
                .Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Item(2).HeaderText = "Parameter Name"
                .Columns.Item(2).Width = 176
                .Columns.Item(2).Resizable = DataGridViewTriState.True
                .Columns.Item(2).ReadOnly = True
                .Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region "Interface Procedure"
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill

    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

#End Region


End Class
