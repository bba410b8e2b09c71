' Summarises timesheet hours, expenses and labour cost across all employees, or one chosen
' employee, and shows the result as a grid and a chart. On load the form builds a fixed tree whose
' leaf Tag values 1 to 4 each pick a report, and fills the employee list. Selecting a leaf rebinds
' the shared filter combo to projects, tasks or expense types. Show runs wp_Query, which builds
' SQL from the selected node, both combos and the two checkable date pickers through
' ClsConditionBuilder. It fills two tables from the same SQL: one for the chart and the enlarge
' dialog, and one for the grid, which gets computed percentages and a bold Total row. The
' quick-date menu only sets the pickers; nothing is queried until Show is clicked.
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.Win.UltraWinDock.Events
''' <summary>
''' Handlers here do little beyond choosing a node, a date range or a dialog. All querying runs from
''' btnShow through wp_SetFilterQuery into wp_Query. The selected tree node's Tag is the one
''' selector that the combo refill, the query and the enlarge dialog all read.
''' </summary>
Public Class frmOrganizationMIS
    Implements IMaster

#Region "Variables"

    ''' <summary>
    ''' Holds the SQL text last built by wp_Query. The combo fill methods declare a local ws_Query
    ''' that hides this field inside them, so filling a combo leaves this value untouched.
    ''' </summary>
    Private ws_Query As String
    ''' <summary>
    ''' Passed to gp_CheckModuleRights during load, and only when the current profile ID is not -1;
    ''' otherwise it keeps the Boolean default False.
    ''' </summary>
    Private wb_Export As Boolean
    ''' <summary>
    ''' Query result behind the chart, also handed to the enlarge dialog. wp_Query replaces it with
    ''' a new table on each run, so it reflects the last Show click rather than the node currently
    ''' selected.
    ''' </summary>
    Private odt_Table As New DataTable

#End Region

#Region "Interface Implementations"

    ''' <summary>
    ''' IMaster members are declared Private, so they are reachable only through an IMaster
    ''' reference and not through the form's own type. A Function whose body sets no result returns
    ''' the Boolean default, False.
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

    Private Sub wp_Fill() Implements IMaster.wp_Fill

    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

#End Region

#Region "Events"

    ''' <summary>
    ''' Form  FormClosed  Event.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub frmOrganizationMIS_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Sets the shared objfrmOrgMIS variable to Nothing once the form has closed, so that
            ' variable no longer refers to this closed form.
            objfrmOrgMIS = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Form Load Event.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub frmOrganizationMIS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The wait cursor is set before the Try and reset after it. The Catch does not rethrow, so
        ' the arrow comes back even when a step fails and the error box has been shown.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Order matters: the tree must be built before Nodes(0) is expanded below. If
            ' wp_FillTreeView fails, its own error box appears and Nodes(0) then throws on an
            ' empty collection, which this Catch reports.
            Call wp_CheckRightsOnLoad()
            Call wp_FillTreeView()
            Call wp_FillCboEmployee()
            ' Nodes(0) is the root node built by wp_FillTreeView. Expanding it reveals the
            ' Timesheet, Expense and Project group nodes.
            tvOrgMIS.Nodes(0).Expand()
            ' Nothing above fills cboProject, so the count check keeps SelectedIndex = 0 from
            ' throwing on an empty list.
            If cboProject.Items.Count > 0 Then
                cboProject.SelectedIndex = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Close Button Click Event
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' Closing raises FormClosed, and that handler clears objfrmOrgMIS.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' AfterSelect Event of Tree Node.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub tvOrgMIS_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvOrgMIS.AfterSelect
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim wNodeTag As String
            ' Tag holds an Integer set in wp_FillTreeView. Storing it in a String and matching it
            ' against Integer cases relies on late-bound conversion, so the text "1" matches Case
            ' 1. If no node is selected, SelectedNode is Nothing and this line throws into the
            ' Catch.
            wNodeTag = tvOrgMIS.SelectedNode.Tag
            ' Only the four leaf tags refill the combo. The root (0) and the group nodes (1000,
            ' 2000, 3000) match no case, so the combo and its label keep whatever the last leaf
            ' put there.
            Select Case wNodeTag
                ' Project Summary under Timesheet (tag 1) and Summary under Project (tag 4) both
                ' filter by project, so both load the same project list.
                Case 1
                    Call wp_FillCboProject()
                    lblProject.Text = "Project"
                Case 2
                    ' For tag 2 the same combo is rebound to tasks. wp_Query then reads
                    ' cboProject.SelectedValue as a task ID, not a project ID.
                    Call wp_FillCboTask()
                    lblProject.Text = "Task"
                Case 3
                    ' For tag 3 the combo's value is read as an expense type ID, matched against
                    ' usrChild.usrcID in wp_Query.
                    Call wp_FillCboExpType()
                    lblProject.Text = "Expense Type"
                Case 4
                    Call wp_FillCboProject()
                    lblProject.Text = "Project"
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Show  Button Click Event
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' All SQL work happens through this call. Only a selected leaf (tags 1 to 4) produces
            ' a report; with no node selected the Tag read inside throws and is reported there.
            Call wp_SetFilterQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Enlarge Button  Click Event
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnEnlarge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnlarge.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim wNodeTag As String
            ' With no node selected, SelectedNode is Nothing, and reading Tag throws into the
            ' Catch below.
            wNodeTag = tvOrgMIS.SelectedNode.Tag
            ' Only the root (tag 0) is excluded. Group nodes such as 1000 also open the dialog,
            ' which then gets whatever table the last Show left in odt_Table.
            If wNodeTag <> 0 Then
                Dim fMIS As New frmMISEnlarge
                fMIS.LoadType = "My"
                ' The dialog gets the chart's table, not the grid's. Its rows therefore have no
                ' Total row and still carry the 0.01 constant in the % column.
                fMIS.DataTable = odt_Table
                fMIS.Tags = wNodeTag
                ' ShowDialog blocks until the dialog is closed, so Dispose runs only after the
                ' user has finished with it.
                fMIS.ShowDialog()
                fMIS.Dispose()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Chart Invalid Data Received Event.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ucOrgMIS_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucOrgMIS.InvalidDataReceived
        Try
            ' Replaces the chart's own message for data it cannot draw with a fixed text, centred
            ' in dark grey.
            e.Text = "Data Not Available."
            e.LabelStyle.FontColor = Color.DarkGray
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
            e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            ' Turning best-fit off keeps the 12-point bold font set above, instead of letting the
            ' chart rescale the text.
            e.LabelStyle.FontSizeBestFit = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Date Button Click Event.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnDates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDates.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ObjPointer As System.Drawing.Point
            ' The offset (2, 2) is relative to the button's top-left corner, so the quick-date
            ' menu opens just inside the button.
            ObjPointer.X = 2
            ObjPointer.Y = 2
            cmsQuickDates.Show(btnDates, ObjPointer)
            ObjPointer = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' This Week MenuItem Click  Event.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub tsmiThisWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiThisWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wFDate As Date
        Dim wTDate As Date
        Try
            ' The range comes back through wFDate and wTDate. The pickers are assigned only after
            ' the helper returns, so an exception leaves them at their previous dates. Setting the
            ' pickers runs no query; the user still has to click Show.
            Call wp_GetCurrentWeekDate(wFDate, wTDate)
            dtpFromDate.Value = wFDate
            dtpToDate.Value = wTDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Last Week MenuItem Click Event.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub tsmiLastWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLastWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wFDate As Date
        Dim wTDate As Date
        Try
            ' Same pattern as This Week, using the previous week's range from wp_GetLastWeekDate.
            Call wp_GetLastWeekDate(wFDate, wTDate)
            dtpFromDate.Value = wFDate
            dtpToDate.Value = wTDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' This Month MenuItem Click  Event.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub tsmiThisMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiThisMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wFDate As Date
        Dim wTDate As Date
        Try
            ' Same pattern, with the current month's range from wp_GetThisMonthDate.
            Call wp_GetThisMonthDate(wFDate, wTDate)
            dtpFromDate.Value = wFDate
            dtpToDate.Value = wTDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Last Month MenuItem Click Event.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub tsmiLastMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLastMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wFDate As Date
        Dim wTDate As Date
        Try
            ' Same pattern, with the previous month's range from wp_GetLastMonthDate.
            Call wp_GetLastMonthDate(wFDate, wTDate)
            dtpFromDate.Value = wFDate
            dtpToDate.Value = wTDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' This Year MenuItem Click  Event.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub tsmiThisYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiThisYear.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wFDate As Date
        Dim wTDate As Date
        Try
            ' Same pattern, with the current year's range from wp_GetThisYearDate.
            Call wp_GetThisYearDate(wFDate, wTDate)
            dtpFromDate.Value = wFDate
            dtpToDate.Value = wTDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Last Year MenuItem Click  Event.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub tsmiLastYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLastYear.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wFDate As Date
        Dim wTDate As Date
        Try
            ' Same pattern, with the previous year's range from wp_GetLastYearDate.
            Call wp_GetLastYearDate(wFDate, wTDate)
            dtpFromDate.Value = wFDate
            dtpToDate.Value = wTDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Procedures"

    ''' <summary>
    ''' Fill the Tree View and Create Node.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_FillTreeView()
        Try
            ' Builds a fixed three-level tree whose Tag values drive every later Select Case. The
            ' root has 0, the groups have 1000, 2000 and 3000, and the report leaves have 1 to 4.
            ' Only tags 1 to 4 produce a report.
            Dim TNode As TreeNode = New TreeNode()
            ' Nodes.Add with one string uses that string as the node's text, and the Text line
            ' after it replaces it. The New TreeNode created on the line above is discarded in
            ' favour of the node that Add returns.
            TNode = tvOrgMIS.Nodes.Add("OrgMIS")
            TNode.Text = "Organization MIS"
            TNode.Tag = 0
            Dim TimesheetNode As TreeNode = New TreeNode()
            TimesheetNode = TNode.Nodes.Add("Timesheet")
            TimesheetNode.Text = "Timesheet"
            TimesheetNode.Tag = 1000
            Dim TProjSumm As TreeNode = New TreeNode()
            TProjSumm = TimesheetNode.Nodes.Add("ProjectSummary")
            TProjSumm.Text = "Project Summary"
            TProjSumm.Tag = 1
            Dim TTaskSumm As TreeNode = New TreeNode()
            TTaskSumm = TimesheetNode.Nodes.Add("ProjectSummary")
            TTaskSumm.Text = "Task Summary"
            TTaskSumm.Tag = 2
            Dim ExpenseNode As TreeNode = New TreeNode()
            ExpenseNode = TNode.Nodes.Add("Expense")
            ExpenseNode.Text = "Expense"
            ExpenseNode.Tag = 2000
            Dim TExpSumm As TreeNode = New TreeNode()
            ' TProjSumm is reassigned to the Expense leaf. The Project Summary leaf added earlier
            ' stays in the tree, because only the variable changes.
            TProjSumm = ExpenseNode.Nodes.Add("ExpenseSummary")
            TProjSumm.Text = "Summary"
            TProjSumm.Tag = 3
            Dim ProjectNode As TreeNode = New TreeNode()
            ProjectNode = TNode.Nodes.Add("Project")
            ProjectNode.Text = "Project"
            ProjectNode.Tag = 3000
            Dim TPSumm As TreeNode = New TreeNode()
            ' Tag 4 is the project cost report, whose combo is filled by wp_FillCboProject just
            ' like tag 1.
            TPSumm = ProjectNode.Nodes.Add("Summary")
            TPSumm.Text = "Summary"
            TPSumm.Tag = 4
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Fill the cbo 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_FillCboProject()
        Try
            ' The second SELECT yields one '0','<<All>>' row per Project row, and UNION (not UNION
            ' ALL) merges them into one. With three projects the list has four items. If Project
            ' is empty, the second SELECT returns nothing as well, so the list is empty and
            ' nothing is selected.
            Dim ws_Query As String = "SELECT PMID,PMName FROM Project " & _
                                     "UNION " & _
                                     " SELECT '0','<<All>>' FROM Project " & _
                                     " ORDER BY PMName"
            ' The single-argument FillStatement returns the source bound here. The chosen item's
            ' PMID becomes SelectedValue, which wp_Query reads; the <<All>> value 0 means no
            ' project filter.
            cboProject.DataSource = clsDataStore.Access.FillStatement(ws_Query)
            cboProject.DisplayMember = "PMName"
            cboProject.ValueMember = "PMID"
            ' Selecting index 0 puts a defined item in place after every rebind. Which item comes
            ' first depends on how the database orders '<<All>>' against the names.
            If cboProject.Items.Count > 0 Then
                cboProject.SelectedIndex = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Fill the cbo 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_FillCboTask()
        Try
            ' The LEFT JOIN keeps every EmployeeTask row, so a task ID with no Task row shows with
            ' a null name. UNION also merges repeated tsID/tsName pairs, so a task assigned to
            ' several employees is listed once.
            Dim ws_Query As String = "SELECT EmployeeTask.tsID, Task.tsName FROM EmployeeTask " & _
                                     " LEFT JOIN Task ON EmployeeTask.tsID = Task.tsID " & _
                                     "UNION " & _
                                     " SELECT '0','<<All>>' FROM EmployeeTask " & _
                                     " ORDER BY Task.tsName"
            cboProject.DataSource = clsDataStore.Access.FillStatement(ws_Query)
            ' The display and value members use the unqualified column names that the query
            ' returns.
            cboProject.DisplayMember = "tsName"
            cboProject.ValueMember = "tsID"
            If cboProject.Items.Count > 0 Then
                cboProject.SelectedIndex = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Fill the cbo 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_FillCboExpType()
        Try
            ' The usrpID test limits only the first SELECT. The <<All>> row comes from the
            ' unfiltered second SELECT and is still reduced to a single row by UNION.
            Dim ws_Query As String = "SELECT usrChild.usrcID, usrChild.usrcName FROM usrChild WHERE usrpID = " & 4 & _
                                    " UNION " & _
                                    " SELECT '0','<<All>>' " & _
                                    " FROM usrChild " & _
                                    " ORDER BY usrChild.usrcName"
            cboProject.DataSource = clsDataStore.Access.FillStatement(ws_Query)
            cboProject.DisplayMember = "usrcName"
            cboProject.ValueMember = "usrcID"
            If cboProject.Items.Count > 0 Then
                cboProject.SelectedIndex = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Fill the cbo 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_FillCboEmployee()
        Try
            ' Uses the same <<All>> pattern as the project list; value 0 means every employee in
            ' wp_Query.
            Dim ws_Query As String = "SELECT empID,empName FROM Employee " & _
                                     "UNION " & _
                                     " SELECT '0','<<All>>' " & _
                                     " FROM Employee " & _
                                     " ORDER BY empName"
            ' Filled only on load and never rebound by tree selection, so the employee filter
            ' survives switching between reports.
            cboEmployee.DataSource = clsDataStore.Access.FillStatement(ws_Query)
            cboEmployee.DisplayMember = "empName"
            cboEmployee.ValueMember = "empID"
            If cboEmployee.Items.Count > 0 Then
                cboEmployee.SelectedIndex = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the Query based on the passed data.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_SetFilterQuery()
        Try
            Dim wNodeTag As String
            ' Every leaf tag runs the same wp_Query, which branches on the tag itself. Other tags
            ' fall through and leave the grid and chart unchanged.
            wNodeTag = tvOrgMIS.SelectedNode.Tag
            Select Case wNodeTag
                Case 1
                    Call wp_Query()
                Case 2
                    Call wp_Query()
                Case 3
                    Call wp_Query()
                Case 4
                    Call wp_Query()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Execute the Query and Fill the Grid and  Chart
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_Query()
        ' wQuery stays empty unless an extra UNION ALL part is built. Appending it at the end of a
        ' case therefore adds nothing when no single project, task or type is chosen.
        Dim wQuery As String = ""
        ' The builder takes a base query through BaseQuery, collects conditions through Add and
        ' returns the combined SQL from GetQuery. A fresh builder is created for each UNION part,
        ' so one part's conditions do not carry into the other.
        Dim wConditionBuilder As New ClsConditionBuilder
        Dim wNodeTag As String
        Dim wdt_Table As New DataTable
        ' Bold style for the Total row, derived from the grid's current font.
        Dim wStyle As New DataGridViewCellStyle
        wStyle.Font = New Font(grdOrgMIS.Font, FontStyle.Bold)
        Dim wwhours As Double
        Dim wrow As DataRow
        Dim trow As DataGridViewRow
        Try
            wNodeTag = tvOrgMIS.SelectedNode.Tag
            ' A new table on each run keeps the chart from showing rows of an earlier report. A
            ' dialog that already received the old table keeps its own reference.
            odt_Table = New DataTable
            Select Case wNodeTag
                Case 1
                    lblGrdName.Text = "Timesheet - Project Summary"
                    ' Hours per project. The constant 0.01 creates a numeric % column that the
                    ' grid loop later overwrites. Employee is joined only so the employee filter
                    ' can test Employee.empID.
                    ws_Query = "SELECT Project.PMName AS [Project]," & _
                               "SUM(tmdNoOfHours) AS [Hours], 0.01 AS [%] " & _
                               "FROM ((TimesheetDetail " & _
                               " LEFT JOIN Project ON Project.PMID = TimesheetDetail.PMID) " & _
                               "LEFT JOIN Timesheet ON Timesheet.tmID = TimesheetDetail.tmID) " & _
                               " LEFT JOIN Employee ON Timesheet.empID = Employee.empID "
                    wConditionBuilder.BaseQuery = ws_Query
                    If Not cboProject.SelectedValue Then
                        ' The inner test skips the <<All>> entry, whose value is 0, so no project
                        ' condition is added for it.
                        If cboProject.SelectedValue <> 0 Then
                            Call wConditionBuilder.Add("TimesheetDetail.PMID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboProject.SelectedValue, Nothing, True)
                        End If
                    End If
                    If Not cboEmployee.SelectedValue Then
                        If cboEmployee.SelectedValue <> 0 Then
                            Call wConditionBuilder.Add("Employee.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)
                        End If
                    End If
                    ' The three date branches are exclusive. Only From checked matches that single
                    ' day; both checked give an inclusive range; only To checked matches that
                    ' single day; neither checked adds no date filter. For example, From = day A
                    ' and To = day B give tmDate >= A AND tmDate <= B.
                    If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        Call wConditionBuilder.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        Call wConditionBuilder.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        Call wConditionBuilder.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        Call wConditionBuilder.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    ' GROUP BY is appended after GetQuery so it follows any conditions the builder
                    ' added. Grouping on PMID as well as PMName keeps two projects with the same
                    ' name apart.
                    ws_Query = wConditionBuilder.GetQuery
                    ws_Query &= " GROUP BY TimesheetDetail.PMID,Project.PMName "
                    ' When one project is chosen, a second SELECT labelled 'Others' sums the hours
                    ' of all other projects under the same employee and date filters. For example,
                    ' 40 hours on the chosen project and 60 elsewhere give two rows, 40 and 60.
                    ' With <<All>> (0), no Others row is built.
                    If cboProject.SelectedValue <> 0 Then
                        wConditionBuilder = New ClsConditionBuilder
                        ' Starts with UNION ALL because it is appended directly after the grouped
                        ' first SELECT. UNION ALL keeps the Others row even if it repeats a
                        ' project row's values.
                        wQuery = "UNION ALL " & _
                                 " SELECT 'Others' AS [Project]," & _
                                 "SUM(tmdNoOfHours) AS [Hours], 0.01 AS [%] " & _
                                 "FROM ((TimesheetDetail " & _
                                 " LEFT JOIN Project ON Project.PMID = TimesheetDetail.PMID) " & _
                                 "LEFT JOIN Timesheet ON Timesheet.tmID = TimesheetDetail.tmID) " & _
                                 " LEFT JOIN Employee ON Timesheet.empID = Employee.empID "
                        wConditionBuilder.BaseQuery = wQuery
                        ' This is the only filter that differs from the first part: the chosen
                        ' project is excluded instead of required.
                        wConditionBuilder.Add("TimesheetDetail.PMID", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.NumericType, cboProject.SelectedValue, Nothing, True)
                        If Not cboEmployee.SelectedValue Then
                            If cboEmployee.SelectedValue <> 0 Then
                                Call wConditionBuilder.Add("Employee.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)
                            End If
                        End If
                        If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                            Call wConditionBuilder.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        End If
                        If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                            Call wConditionBuilder.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                            Call wConditionBuilder.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                        End If
                        If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                            Call wConditionBuilder.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                        End If
                        wQuery = wConditionBuilder.GetQuery
                    End If
                    ws_Query &= wQuery
                    ' The same SQL fills two tables. odt_Table feeds the chart and the enlarge
                    ' dialog and holds only query rows. wdt_Table backs the grid and receives the
                    ' percentages and the Total row, so that row never reaches the chart.
                    clsDataStore.Access.FillStatement(ws_Query, odt_Table)
                    clsDataStore.Access.FillStatement(ws_Query, wdt_Table)
                    grdOrgMIS.DataSource = wdt_Table
                    ' With no rows, both controls are cleared in the outer Else. Rows whose hours
                    ' sum to zero take the same path through the inner Else.
                    If odt_Table.Rows.Count > 0 Then
                        ' SUM over a column of only nulls gives DBNull, which is turned into 0
                        ' here. IIf evaluates both branches, so Compute runs twice.
                        wwhours = IIf(IsDBNull(odt_Table.Compute("SUM(Hours)", "")), 0, odt_Table.Compute("SUM(Hours)", ""))
                        ucOrgMIS.DataSource = odt_Table
                        If wwhours <> 0 Then
                            ' Percent for each grid row = hours / total * 100, rounded to 2
                            ' places. For example, rows of 30 and 10 hours with a total of 40 give
                            ' 75 and 25. Null hours are set to 0 first, so the division works and
                            ' the later SUM matches wwhours.
                            For Each trow In grdOrgMIS.Rows
                                If IsDBNull(trow.Cells(1).Value) Then trow.Cells(1).Value = 0
                                trow.Cells(2).Value = Math.Round((trow.Cells(1).Value / wwhours) * 100, 2)
                            Next
                            ' The Total row is added after the loop, so its own hours are never
                            ' turned into a percentage. Its sum comes from wdt_Table, whose null
                            ' hours the loop has just set to 0 through the bound cells.
                            wrow = wdt_Table.NewRow
                            wrow("Hours") = wdt_Table.Compute("SUM(Hours)", "")
                            wrow("Project") = "Total"
                            ' "100" is a string; it is converted to the % column's type when
                            ' stored.
                            wrow("%") = "100"
                            wdt_Table.Rows.Add(wrow)
                            ' Bolds the grid row at index RowCount - 1, the bottom row once the
                            ' Total row has been appended.
                            Dim Index As Long = grdOrgMIS.RowCount - 1
                            grdOrgMIS.Rows(Index).DefaultCellStyle = wStyle
                        Else
                            ' With a zero total no percentages can be computed, so both controls
                            ' are unbound and the chart shows the empty text instead.
                            ucOrgMIS.DataSource = Nothing
                            grdOrgMIS.DataSource = Nothing
                            ucOrgMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ucOrgMIS.DataSource = Nothing
                        grdOrgMIS.DataSource = Nothing
                        ucOrgMIS.EmptyChartText = "Data not available"
                    End If
                Case 2
                    lblGrdName.Text = "Timesheet - Task Summary"
                    ' Same layout as the project summary, but grouped by task. cboProject now
                    ' holds task IDs from wp_FillCboTask, so its value filters
                    ' TimesheetDetail.tsID.
                    ws_Query = "SELECT Task.tsName AS [Task]," & _
                                     "SUM(tmdNoOfHours) AS [Hours], 0.01 AS [%] " & _
                                     " FROM ((TimesheetDetail " & _
                                     " LEFT JOIN Task ON Task.tsID = TimesheetDetail.tsID) " & _
                                     " LEFT JOIN Timesheet ON Timesheet.tmID = TimesheetDetail.tmID)" & _
                                     " LEFT JOIN Employee ON Timesheet.empID = Employee.empID"
                    wConditionBuilder.BaseQuery = ws_Query
                    If Not cboProject.SelectedValue Then
                        If cboProject.SelectedValue <> 0 Then
                            Call wConditionBuilder.Add("TimesheetDetail.tsID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboProject.SelectedValue, Nothing, True)
                        End If
                    End If
                    If Not cboEmployee.SelectedValue Then
                        If cboEmployee.SelectedValue <> 0 Then
                            Call wConditionBuilder.Add("Employee.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)
                        End If
                    End If
                    If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        Call wConditionBuilder.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        Call wConditionBuilder.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        Call wConditionBuilder.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        Call wConditionBuilder.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    ws_Query = wConditionBuilder.GetQuery
                    ' Grouping by tsID as well as tsName keeps tasks that share a name apart.
                    ws_Query &= " GROUP BY TimesheetDetail.tsID,Task.tsName "
                    ' Here the Others row sums the hours of every task except the chosen one,
                    ' under the same employee and date filters.
                    If cboProject.SelectedValue <> 0 Then
                        wConditionBuilder = New ClsConditionBuilder
                        wQuery = " UNION ALL " & _
                                 " SELECT 'Others' AS [Task]," & _
                                 "SUM(tmdNoOfHours) AS [Hours], 0.01 AS [%] " & _
                                 " FROM ((TimesheetDetail " & _
                                 " LEFT JOIN Task ON Task.tsID = TimesheetDetail.tsID) " & _
                                 " LEFT JOIN Timesheet ON Timesheet.tmID = TimesheetDetail.tmID)" & _
                                 " LEFT JOIN Employee ON Timesheet.empID = Employee.empID"
                        wConditionBuilder.BaseQuery = wQuery
                        wConditionBuilder.Add("TimesheetDetail.tsID", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.NumericType, cboProject.SelectedValue, Nothing, True)
                        If Not cboEmployee.SelectedValue Then
                            If cboEmployee.SelectedValue <> 0 Then
                                Call wConditionBuilder.Add("Employee.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)
                            End If
                        End If
                        If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                            Call wConditionBuilder.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        End If
                        If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                            Call wConditionBuilder.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                            Call wConditionBuilder.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                        End If
                        If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                            Call wConditionBuilder.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                        End If
                        wQuery = wConditionBuilder.GetQuery
                    End If
                    ws_Query &= wQuery
                    clsDataStore.Access.FillStatement(ws_Query, odt_Table)
                    clsDataStore.Access.FillStatement(ws_Query, wdt_Table)
                    grdOrgMIS.DataSource = wdt_Table
                    ' The percentages, the Total row and the empty handling follow the project
                    ' summary exactly, with Task as the label column.
                    If odt_Table.Rows.Count > 0 Then
                        wwhours = IIf(IsDBNull(odt_Table.Compute("SUM(Hours)", "")), 0, odt_Table.Compute("SUM(Hours)", ""))
                        ucOrgMIS.DataSource = odt_Table
                        If wwhours <> 0 Then
                            For Each trow In grdOrgMIS.Rows
                                If IsDBNull(trow.Cells(1).Value) Then trow.Cells(1).Value = 0
                                trow.Cells(2).Value = Math.Round((trow.Cells(1).Value / wwhours) * 100, 2)
                            Next
                            wrow = wdt_Table.NewRow
                            wrow("Hours") = wdt_Table.Compute("SUM(Hours)", "")
                            wrow("Task") = "Total"
                            wrow("%") = "100"
                            wdt_Table.Rows.Add(wrow)
                            Dim Index As Long = grdOrgMIS.RowCount - 1
                            grdOrgMIS.Rows(Index).DefaultCellStyle = wStyle
                        Else
                            ucOrgMIS.DataSource = Nothing
                            grdOrgMIS.DataSource = Nothing
                            ucOrgMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ucOrgMIS.DataSource = Nothing
                        grdOrgMIS.DataSource = Nothing
                        ucOrgMIS.EmptyChartText = "Data not available"
                    End If
                Case 3
                    lblGrdName.Text = "Expense Summary"
                    ' Sums amounts per expense type, matched through ExpenseDetail.exdType_usrcID.
                    ' The value column is Amount, so the later Compute calls and the Total row use
                    ' Amount instead of Hours.
                    ws_Query = "SELECT usrChild.usrcName AS [Expense Type], SUM(exdAmount) AS [Amount], 0.01 AS [%] " & _
                                     "FROM ((ExpenseDetail " & _
                                     " LEFT JOIN usrChild ON usrChild.usrcID = ExpenseDetail.exdType_usrcID) " & _
                                     "LEFT JOIN Expense ON Expense.expID = ExpenseDetail.expID)" & _
                                     " LEFT JOIN Employee ON Expense.empID = Employee.empID"
                    wConditionBuilder.BaseQuery = ws_Query
                    If Not cboProject.SelectedValue Then
                        If cboProject.SelectedValue <> 0 Then
                            ' cboProject holds expense type IDs for this report, so its value is
                            ' compared with usrChild.usrcID.
                            Call wConditionBuilder.Add("usrChild.usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboProject.SelectedValue, Nothing, True)
                        End If
                    End If
                    If Not cboEmployee.SelectedValue Then
                        If cboEmployee.SelectedValue <> 0 Then
                            Call wConditionBuilder.Add("Employee.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)
                        End If
                    End If
                    If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        ' Date filters here test Expense.expDate, the date on the expense header
                        ' rather than on a timesheet.
                        Call wConditionBuilder.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        Call wConditionBuilder.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        Call wConditionBuilder.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        Call wConditionBuilder.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    ws_Query = wConditionBuilder.GetQuery
                    ' Grouped by name only, so two types with the same name merge into one row.
                    ws_Query &= " GROUP BY usrChild.usrcName"
                    ' Others sums the amounts of every expense type except the chosen one.
                    If cboProject.SelectedValue <> 0 Then
                        wConditionBuilder = New ClsConditionBuilder
                        wQuery = " UNION ALL " & _
                                 " SELECT 'Others' AS [Expense Type], SUM(exdAmount) AS [Amount], 0.01 AS [%] " & _
                                     "FROM ((ExpenseDetail " & _
                                     " LEFT JOIN usrChild ON usrChild.usrcID = ExpenseDetail.exdType_usrcID) " & _
                                     "LEFT JOIN Expense ON Expense.expID = ExpenseDetail.expID)" & _
                                     " LEFT JOIN Employee ON Expense.empID = Employee.empID"
                        wConditionBuilder.BaseQuery = wQuery
                        wConditionBuilder.Add("usrChild.usrcID", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.NumericType, cboProject.SelectedValue, Nothing, True)
                        If Not cboEmployee.SelectedValue Then
                            If cboEmployee.SelectedValue <> 0 Then
                                Call wConditionBuilder.Add("Employee.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)
                            End If
                        End If
                        If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                            Call wConditionBuilder.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        End If
                        If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                            Call wConditionBuilder.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                            Call wConditionBuilder.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                        End If
                        If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                            Call wConditionBuilder.Add("Expense.expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                        End If
                        wQuery = wConditionBuilder.GetQuery
                    End If
                    ws_Query &= wQuery
                    clsDataStore.Access.FillStatement(ws_Query, odt_Table)
                    clsDataStore.Access.FillStatement(ws_Query, wdt_Table)
                    grdOrgMIS.DataSource = wdt_Table
                    If odt_Table.Rows.Count > 0 Then
                        ' In this case wwhours holds the total Amount; a zero total again clears
                        ' both controls.
                        wwhours = IIf(IsDBNull(odt_Table.Compute("SUM(Amount)", "")), 0, odt_Table.Compute("SUM(Amount)", ""))
                        ucOrgMIS.DataSource = odt_Table
                        If wwhours <> 0 Then
                            For Each trow In grdOrgMIS.Rows
                                If IsDBNull(trow.Cells(1).Value) Then trow.Cells(1).Value = 0
                                trow.Cells(2).Value = Math.Round((trow.Cells(1).Value / wwhours) * 100, 2)
                            Next
                            wrow = wdt_Table.NewRow
                            wrow("Amount") = wdt_Table.Compute("SUM(Amount)", "")
                            wrow("Expense Type") = "Total"
                            wrow("%") = "100"
                            wdt_Table.Rows.Add(wrow)
                            Dim Index As Long = grdOrgMIS.RowCount - 1
                            grdOrgMIS.Rows(Index).DefaultCellStyle = wStyle
                        Else
                            ucOrgMIS.DataSource = Nothing
                            grdOrgMIS.DataSource = Nothing
                            ucOrgMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ucOrgMIS.DataSource = Nothing
                        grdOrgMIS.DataSource = Nothing
                        ucOrgMIS.EmptyChartText = "Data not available"
                    End If
                Case 4
                    lblGrdName.Text = "Project Summary"
                    ' Labour cost is hours times the employee's empCostPerHr, counting only tasks
                    ' whose tsIncludeINWrkHrs flag is true. ClsValueParser.BooleanValue supplies
                    ' the text used for True inside the SQL.
                    ws_Query = "SELECT 'Timesheet' AS Description,SUM(tmdNoofHours) * empCostPerHr AS Cost, 0.01 AS [%] " & _
                                    " FROM (((Timesheet " & _
                                    " LEFT JOIN TimesheetDetail ON Timesheet.tmID = TimesheetDetail.tmID) " & _
                                    " LEFT JOIN Employee ON Employee.empID = Timesheet.empID)" & _
                                    " LEFT JOIN Project ON Project.PMID = TimesheetDetail.PMID)" & _
                                    " LEFT JOIN Task ON Task.tsID = TimesheetDetail.tsID " & _
                                    " WHERE tsIncludeINWrkHrs = " & ClsValueParser.BooleanValue(True) & " "
                    wConditionBuilder.BaseQuery = ws_Query
                    If Not cboProject.SelectedValue Then
                        If cboProject.SelectedValue <> 0 Then
                            ' Unlike the task report, this report reads cboProject as a project ID
                            ' again, because tag 4 fills the combo with projects.
                            Call wConditionBuilder.Add("TimesheetDetail.PMID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboProject.SelectedValue, Nothing, True)
                        End If
                    End If
                    If Not cboEmployee.SelectedValue Then
                        If cboEmployee.SelectedValue <> 0 Then
                            Call wConditionBuilder.Add("Employee.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)
                        End If
                    End If
                    If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        Call wConditionBuilder.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        Call wConditionBuilder.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        Call wConditionBuilder.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        Call wConditionBuilder.Add("Timesheet.tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    ws_Query = wConditionBuilder.GetQuery
                    ' The inner query groups by rate, so SUM(hours) * rate is valid for each
                    ' group; the outer query adds those group costs into one 'Timesheet' row. For
                    ' example, 5 hours at rate 10 and 3 hours at rate 20 give inner rows 50 and 60
                    ' and an outer Cost of 110. % is grouped too, so it stays in the output.
                    ws_Query = "SELECT Description,SUM(Cost) AS Cost,[%] FROM (" & ws_Query & " GROUP BY empCostPerHr )A GROUP BY Description,[%]"
                    ' Expense cost uses a new builder. Unlike the other reports, this second part
                    ' is added on every run, not only when a project is chosen, and it filters on
                    ' Expense's own PMID, empID and expDate.
                    wConditionBuilder = New ClsConditionBuilder
                    ' UNION ALL keeps the Expense row even when it carries the same values as the
                    ' Timesheet row.
                    wQuery = " UNION ALL " & _
                             " SELECT 'Expense' AS Description,SUM(expTotalAmount) AS Cost,0.01 AS [%] " & _
                             "FROM Expense " & _
                             " LEFT JOIN Project ON Project.PMID = Expense.PMID "
                    wConditionBuilder.BaseQuery = wQuery
                    If Not cboProject.SelectedValue Then
                        If cboProject.SelectedValue <> 0 Then
                            Call wConditionBuilder.Add("Expense.PMID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboProject.SelectedValue, Nothing, True)
                        End If
                    End If
                    If Not cboEmployee.SelectedValue Then
                        If cboEmployee.SelectedValue <> 0 Then
                            Call wConditionBuilder.Add("Expense.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)
                        End If
                    End If
                    If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        Call wConditionBuilder.Add("expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        Call wConditionBuilder.Add("expDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        Call wConditionBuilder.Add("expDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        Call wConditionBuilder.Add("expDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    wQuery = wConditionBuilder.GetQuery
                    ws_Query &= wQuery

                    ' Uses the same two-table split as the other reports: the chart and dialog get
                    ' the raw rows, and the grid gets percentages and the Total.
                    clsDataStore.Access.FillStatement(ws_Query, odt_Table)
                    clsDataStore.Access.FillStatement(ws_Query, wdt_Table)
                    grdOrgMIS.DataSource = wdt_Table
                    If odt_Table.Rows.Count > 0 Then
                        ' The total is the overall cost, timesheet plus expense. For example, 110
                        ' and 90 give 200, so the two rows show 55 and 45 percent.
                        wwhours = IIf(IsDBNull(odt_Table.Compute("SUM(Cost)", "")), 0, odt_Table.Compute("SUM(Cost)", ""))
                        ucOrgMIS.DataSource = odt_Table
                        If wwhours <> 0 Then

                            For Each trow In grdOrgMIS.Rows
                                If IsDBNull(trow.Cells(1).Value) Then trow.Cells(1).Value = 0
                                trow.Cells(2).Value = Math.Round((trow.Cells(1).Value / wwhours) * 100, 2)
                            Next
                            wrow = wdt_Table.NewRow
                            wrow("Cost") = wdt_Table.Compute("SUM(Cost)", "")
                            wrow("Description") = "Total"
                            wrow("%") = "100"
                            wdt_Table.Rows.Add(wrow)
                            Dim Index As Long = grdOrgMIS.RowCount - 1
                            grdOrgMIS.Rows(Index).DefaultCellStyle = wStyle
                        Else
                            ucOrgMIS.DataSource = Nothing
                            grdOrgMIS.DataSource = Nothing
                            ucOrgMIS.EmptyChartText = "Data not available"
                            ' Only this report empties odt_Table when there is no data, so a later
                            ' Enlarge receives an empty table.
                            odt_Table.Clear()
                        End If
                    Else
                        ucOrgMIS.DataSource = Nothing
                        grdOrgMIS.DataSource = Nothing
                        ucOrgMIS.EmptyChartText = "Data not available"
                        odt_Table.Clear()
                    End If
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Check Rights on Form Load
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_CheckRightsOnLoad()
        Try
            ' A profile ID of -1 skips the rights check entirely.
            If gl_ProfileID <> -1 Then
                Call gp_CheckModuleRights(22, wb_Export)

                If wb_Export = False Then
                ElseIf wb_Export = True Then
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Add and Set Table Style Manually.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_AddTableStyles()
        ' Addresses columns 0 to 2 by position: the label, value and % columns that every report
        ' query returns. With fewer columns, or before the grid is bound, indexing throws and the
        ' error box is shown.
        Try
            With grdOrgMIS
                ' Widths 150, 100 and 90 give the label column the most room. All three columns
                ' are made read-only and left-aligned.
                .Columns(0).Width = 150
                .Columns(0).Resizable = DataGridViewTriState.True
                .Columns(0).ReadOnly = True
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(1).Width = 100
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(2).Width = 90
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region

End Class
