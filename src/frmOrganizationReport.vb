''' <summary>
''' Shows organization-wide reports picked from a tree: each leaf node carries a numeric Tag, and
''' selecting it runs the query for that Tag and binds the rows to grdReports. Either export button
''' can then write the grid to an .xls file, which is then opened. On load, wp_CheckRightsOnLoad
''' sets the Excel button, wp_FillOrgTree builds the tree and the root is expanded. AfterSelect
''' calls wp_SetFilterQuery, which hands leaf Tags to wp_Query; that method fills a table, adds
''' remarks or totals, binds the grid and may call wp_SetControlEdition to hide helper columns. Tag
''' numbers must agree across wp_FillOrgTree, wp_SetFilterQuery, wp_Query and wp_SetControlEdition.
''' </summary>
Public Class frmOrganizationReport
    Implements IMaster

    ''' <summary>
    ''' Holds the SQL text of the report being built. wp_SetFilterQuery empties it before each
    ''' dispatch and wp_Query assigns the report query. The Leave Summary case also reuses it for
    ''' its per-row count queries, so after that report it holds the last count query rather than
    ''' the report query.
    ''' </summary>
    Private ws_Query As String
    Private ws_Selection As String
    ''' <summary>
    ''' Receives the result of modLogin.gp_CheckModuleRights in wp_CheckRightsOnLoad and is read
    ''' right after that call to set btnExportExcel.Enabled. It keeps its default of False when the
    ''' profile check returns early.
    ''' </summary>
    Private wb_Export As Boolean

#Region "Private Methods"

#Region "Form Events"
    Private Sub frmOrganizationReport_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Clearing ObjectForm.objfrmOrgReports on close stops that shared reference from
            ' pointing at a closed instance. Any failure here is only reported in a message box,
            ' so closing still goes ahead.
            ObjectForm.objfrmOrgReports = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try
    End Sub

    'Function: Form Load
    'Purpose: set tree and call center Report
    Private Sub frmOrganizationReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The wait cursor covers both the rights check and the tree build. Cursor is reset after
        ' the Try block, so it is restored whether loading succeeds or an exception is caught.
        Cursor = Cursors.WaitCursor
        Try
            ' Rights are checked first, so the Excel export button is already enabled or disabled
            ' before the user can pick a report.
            wp_CheckRightsOnLoad()
            wp_FillOrgTree()
            ' Nodes(0) is the "Organization" root that wp_FillOrgTree adds first; expanding it
            ' shows the category nodes. If wp_FillOrgTree failed before adding the root, this
            ' indexing throws and the Catch below shows the error.
            Me.tvOrgReports.Nodes(0).Expand()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Control Events"

    'Function: Close button Click
    'Purpose: Close the center Reports
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' Close raises FormClosed, whose handler clears the shared form reference held in
            ' ObjectForm.
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Fires once per new selection, including category nodes. wp_SetFilterQuery and wp_Query both
    ''' read tvOrgReports.SelectedNode themselves, so nothing is taken from the event arguments.
    ''' </summary>
    Private Sub tvOrgReports_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvOrgReports.AfterSelect
        ' The wait cursor stays up while the report query and its per-row lookups run. Both
        ' wp_SetFilterQuery and wp_Query catch their own exceptions, so the cursor reset below
        ' normally runs after a report failure as well.
        Cursor = Cursors.WaitCursor
        Try
            wp_SetFilterQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Writes the bound grid to a file named from the selected node's text and the current date and
    ''' time, then opens it. Unlike btnExportExcel, this button is not enabled or disabled by
    ''' wp_CheckRightsOnLoad.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Try
            ' Or evaluates both sides, and a missing selection makes SelectedNode Nothing, so the
            ' exception goes to the Catch. Tag 0 refuses only the root. Category nodes such as
            ' Timesheet (Tag 1000) pass the check, and since selecting them does not rebind the
            ' grid, the file then holds the last report shown, named after the category.
            If tvOrgReports.SelectedNode.Tag = 0 Or grdReports.Rows.Count = 0 Then
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            ' Date and time come from two separate reads of DateTime.Now. Both are formatted with
            ' the current culture, so the exact text of the date part depends on the machine's
            ' regional settings.
            Dim ldt_SQLDate As DateTime = DateTime.Now()
            Dim ls_date As String = ldt_SQLDate.ToShortDateString()
            ldt_SQLDate = DateTime.Now()
            Dim ls_Time As String = ldt_SQLDate.ToLongTimeString()
            Dim ls_Fname As String = tvOrgReports.SelectedNode.Text
            ' Slashes in the date and colons in the time are not allowed in Windows file names, so
            ' they become underscores; a long time of 14:05:09 becomes 14_05_09. Other separators
            ' a culture may use, such as dots or dashes, are left as they are.
            ls_date = ls_date.Replace("/", "_")
            ls_Time = ls_Time.Replace(":", "_")

            ' Files always go to this fixed folder. CreateDirectory also creates C:\Temp if it is
            ' missing. Nothing here removes earlier exports, so each export adds a new file.
            Dim ls_dir As String = "C:\Temp\TimeTracker"
            If Not System.IO.Directory.Exists(ls_dir) Then
                System.IO.Directory.CreateDirectory(ls_dir)
            End If
            ' The node text follows the "TimeTracker" prefix with no separator. Selecting
            ' Timesheet Details gives C:\Temp\TimeTracker\TimeTrackerTimesheet
            ' Details_<date>_<time>.xls. Two exports within the same second build the same name.
            Dim ls_Adr As String = ls_dir & "\TimeTracker" & ls_Fname & "_" & ls_date & "_" & ls_Time & ".xls"

            ' The grid itself is handed over, not the query. The file therefore reflects the rows
            ' currently bound to grdReports, including the Remarks, leave counts and cost totals
            ' that wp_Query filled in after its query ran.
            ExportExcel.Export(grdReports, ls_Adr)
            MsgBox("Data exported to Excel ! Filename: " & ls_Adr, MsgBoxStyle.Information, "Export Report")
            ' MsgBox is modal, so the spreadsheet opens only after the user dismisses the
            ' confirmation.
            wp_OpenExcelDocument(ls_Adr)
            ls_date = Nothing
            ls_Time = Nothing
            ls_Adr = Nothing
            Cursor = Cursors.Arrow
        Catch ex As Exception
            ' The success path resets the cursor inside the Try, so the Catch must reset it too;
            ' otherwise a failed export would leave the wait cursor showing.
            Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the exported file through the Windows shell, so whichever application is registered
    ''' for .xls starts, maximized if it honours the requested window style. Errors such as a
    ''' missing file association are shown here and not passed back, so the export's success message
    ''' has already appeared.
    ''' </summary>
    Private Sub wp_OpenExcelDocument(ByVal File As String)
        Try
            Dim proc As New Process
            Dim procStart As New ProcessStartInfo
            procStart.FileName = File
            ' Shell execution is what lets FileName be a document rather than an executable.
            ' Without it the start would try to run the .xls file itself as a program.
            procStart.UseShellExecute = True
            procStart.WindowStyle = ProcessWindowStyle.Maximized
            proc.StartInfo = procStart
            proc.Start()
            ' Dispose releases only this Process component; the spreadsheet application it started
            ' keeps running.
            proc.Dispose()
            procStart = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same export as btnExport_Click, except that only an empty grid stops it. With the root node
    ''' selected it still exports the rows currently bound and names the file after "Organization".
    ''' Its Enabled state is the one wp_CheckRightsOnLoad sets from the user's rights.
    ''' </summary>
    Private Sub btnExportExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExportExcel.Click
        Try
            If grdReports.Rows.Count = 0 Then
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            Dim ldt_SQLDate As DateTime = DateTime.Now()
            Dim ls_date As String = ldt_SQLDate.ToShortDateString()
            ldt_SQLDate = DateTime.Now()
            Dim ls_Time As String = ldt_SQLDate.ToLongTimeString()
            ' With no selection, SelectedNode is Nothing here and the exception is caught below
            ' after the wait cursor has been set. The Catch restores the cursor.
            Dim ls_Fname As String = tvOrgReports.SelectedNode.Text
            ls_date = ls_date.Replace("/", "_")
            ls_Time = ls_Time.Replace(":", "_")

            Dim ls_dir As String = "C:\Temp\TimeTracker"
            If Not System.IO.Directory.Exists(ls_dir) Then
                System.IO.Directory.CreateDirectory(ls_dir)
            End If
            Dim ls_Adr As String = ls_dir & "\TimeTracker" & ls_Fname & "_" & ls_date & "_" & ls_Time & ".xls"

            ExportExcel.Export(grdReports, ls_Adr)
            MsgBox("Data exported to Excel ! Filename: " & ls_Adr, MsgBoxStyle.Information, "Export Report")
            wp_OpenExcelDocument(ls_Adr)
            ls_date = Nothing
            ls_Time = Nothing
            ls_Adr = Nothing
            Cursor = Cursors.Arrow
        Catch ex As Exception
            Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

    End Sub

#End Region

    'Function: Fill tree View
    'Purpose: Prepare tree View
    Private Sub wp_FillOrgTree()
        ' Builds the whole report tree once, at load. Category nodes get Tag 0 (root) or a
        ' multiple of 1000; no Case in wp_SetFilterQuery matches those, so selecting them runs
        ' nothing. Leaf nodes get the small Tags that wp_SetFilterQuery, wp_Query and
        ' wp_SetControlEdition switch on. Nodes appear in the order they are added, not in Tag
        ' order.
        Try

            Dim ltn_NodeChild As New System.Windows.Forms.TreeNode
            ' Nodes.Add(String) returns the new node with the given string as its text. The Text
            ' assignment that follows replaces that string, so only the Text values are what the
            ' user sees.
            ltn_NodeChild = tvOrgReports.Nodes.Add("Main")
            ltn_NodeChild.Text = "Organization"
            ' Tag 0 marks the root. btnExport_Click refuses to export while it is selected, and
            ' wp_SetFilterQuery has no Case for it.
            ltn_NodeChild.Tag = 0

            'Timesheet Report -- Change tag no if necessary
            Dim ltn_NodeTimesheet As New System.Windows.Forms.TreeNode
            ltn_NodeTimesheet = ltn_NodeChild.Nodes.Add("OrgTimesheet")
            ltn_NodeTimesheet.Text = "Timesheet"
            ' The Timesheet category (1000) and the Time In-Out group (1001) below it only
            ' organise the tree. Their descendants carry the Tags 1 to 12 handled by the timesheet
            ' Cases of wp_Query.
            ltn_NodeTimesheet.Tag = 1000

            Dim ltn_NodeTimeInOut As New System.Windows.Forms.TreeNode
            ltn_NodeTimeInOut = ltn_NodeTimesheet.Nodes.Add("Timesheet")
            ltn_NodeTimeInOut.Text = "Time In-Out"
            ltn_NodeTimeInOut.Tag = 1001

            Dim ltn_NodeCurrentMonth As New System.Windows.Forms.TreeNode
            ltn_NodeCurrentMonth = ltn_NodeTimeInOut.Nodes.Add("CurrentMonth")
            ltn_NodeCurrentMonth.Text = "Current Month"
            ' Tags 1, 2 and 3 pick the same grouped daily query in wp_Query. They restrict it to
            ' the current month, the previous month, or no date at all.
            ltn_NodeCurrentMonth.Tag = 1

            Dim ltn_NodeLastMonth As New System.Windows.Forms.TreeNode
            ltn_NodeLastMonth = ltn_NodeTimeInOut.Nodes.Add("LastMonth")
            ltn_NodeLastMonth.Text = "Last Month"
            ltn_NodeLastMonth.Tag = 2

            Dim ltn_NodeAll As New System.Windows.Forms.TreeNode
            ltn_NodeAll = ltn_NodeTimeInOut.Nodes.Add("All")
            ltn_NodeAll.Text = "All"
            ltn_NodeAll.Tag = 3

            Dim ltn_NodeTimesheetSummary As New System.Windows.Forms.TreeNode
            ltn_NodeTimesheetSummary = ltn_NodeTimesheet.Nodes.Add("TimesheetSummary")
            ltn_NodeTimesheetSummary.Text = "Timesheet Summary"
            ' Timesheet Summary is added before Timesheet Details, so it is listed first even
            ' though its Tag (9) is higher than Details (4). Tags identify reports and need not
            ' follow display order.
            ltn_NodeTimesheetSummary.Tag = 9

            Dim ltn_NodeTimesheetDetails As New System.Windows.Forms.TreeNode
            ltn_NodeTimesheetDetails = ltn_NodeTimesheet.Nodes.Add("TimesheetDetails")
            ltn_NodeTimesheetDetails.Text = "Timesheet Details"
            ltn_NodeTimesheetDetails.Tag = 4

            Dim ltn_NodeTimesheetLastSubmitted As New System.Windows.Forms.TreeNode
            ltn_NodeTimesheetLastSubmitted = ltn_NodeTimesheet.Nodes.Add("TimesheetLastSubmitted")
            ltn_NodeTimesheetLastSubmitted.Text = "Last Submitted Timesheet"
            ' Tag 8 lists each employee's latest submitted period and how many days have passed
            ' since it.
            ltn_NodeTimesheetLastSubmitted.Tag = 8

            Dim ltn_NodeProjectSummary As New System.Windows.Forms.TreeNode
            ltn_NodeProjectSummary = ltn_NodeTimesheet.Nodes.Add("ProjectSummary")
            ltn_NodeProjectSummary.Text = "Project Summary"
            ' Tags 5 and 6 sum hours and cost per project and per task, by date and employee.
            ltn_NodeProjectSummary.Tag = 5

            Dim ltn_NodeTaskSummary As New System.Windows.Forms.TreeNode
            ltn_NodeTaskSummary = ltn_NodeTimesheet.Nodes.Add("TaskSummary")
            ltn_NodeTaskSummary.Text = "Task Summary"
            ltn_NodeTaskSummary.Tag = 6

            Dim ltn_NodeEmployeeCosting As New System.Windows.Forms.TreeNode
            ltn_NodeEmployeeCosting = ltn_NodeTimesheet.Nodes.Add("EmployeeCosting")
            ltn_NodeEmployeeCosting.Text = "Employee Costing"
            ' Employee Costing (7000) is a grouping node. Its three children, 10, 11 and 12,
            ' repeat the current-month, last-month and all-dates split of Tags 1 to 3 with cost
            ' columns added.
            ltn_NodeEmployeeCosting.Tag = 7000

            Dim ltn_NodeECCurrentMonth As New System.Windows.Forms.TreeNode
            ltn_NodeECCurrentMonth = ltn_NodeEmployeeCosting.Nodes.Add("ECCurrentMonth")
            ltn_NodeECCurrentMonth.Text = "Current Month"
            ltn_NodeECCurrentMonth.Tag = 10

            Dim ltn_NodeECLastMonth As New System.Windows.Forms.TreeNode
            ltn_NodeECLastMonth = ltn_NodeEmployeeCosting.Nodes.Add("ECLastMonth")
            ltn_NodeECLastMonth.Text = "Last Month"
            ltn_NodeECLastMonth.Tag = 11

            Dim ltn_NodeECAllMonth As New System.Windows.Forms.TreeNode
            ltn_NodeECAllMonth = ltn_NodeEmployeeCosting.Nodes.Add("ECAllMonth")
            ltn_NodeECAllMonth.Text = "All"
            ltn_NodeECAllMonth.Tag = 12

            Dim ltn_NodeForgotTimesheet As New System.Windows.Forms.TreeNode
            ltn_NodeForgotTimesheet = ltn_NodeTimesheet.Nodes.Add("ForgotTimesheet")
            ltn_NodeForgotTimesheet.Text = "Forgot Timesheet"
            ' Added after the Employee Costing branch, so Forgot Timesheet is listed last under
            ' Timesheet although its Tag is 7.
            ltn_NodeForgotTimesheet.Tag = 7

            'Leave Report -- Change tag no if necessary
            Dim ltn_NodeLeave As New System.Windows.Forms.TreeNode
            ltn_NodeLeave = ltn_NodeChild.Nodes.Add("Leave")
            ltn_NodeLeave.Text = "Leave"
            ' Leave category (2000): Details (21) lists leave days, and Summary (22) compares
            ' leave taken with each entitlement.
            ltn_NodeLeave.Tag = 2000

            Dim ltn_NodeLeaveDetails As New System.Windows.Forms.TreeNode
            ltn_NodeLeaveDetails = ltn_NodeLeave.Nodes.Add("LeaveDetails")
            ltn_NodeLeaveDetails.Text = "Details"
            ltn_NodeLeaveDetails.Tag = 21

            Dim ltn_NodeLeaveSummary As New System.Windows.Forms.TreeNode
            ltn_NodeLeaveSummary = ltn_NodeLeave.Nodes.Add("LeaveSummary")
            ltn_NodeLeaveSummary.Text = "Summary"
            ltn_NodeLeaveSummary.Tag = 22

            'Expense Report -- Change tag no if necessary
            Dim ltn_NodeExpense As New System.Windows.Forms.TreeNode
            ltn_NodeExpense = ltn_NodeChild.Nodes.Add("Expense")
            ltn_NodeExpense.Text = "Expense"
            ' Expense category (3000): Summary (31) gives one row per expense, and Details (32)
            ' one row per expense line.
            ltn_NodeExpense.Tag = 3000

            Dim ltn_NodeExpenseSummary As New System.Windows.Forms.TreeNode
            ltn_NodeExpenseSummary = ltn_NodeExpense.Nodes.Add("ExpenseSummary")
            ltn_NodeExpenseSummary.Text = "Summary"
            ltn_NodeExpenseSummary.Tag = 31

            Dim ltn_NodeExpenseDetails As New System.Windows.Forms.TreeNode
            ltn_NodeExpenseDetails = ltn_NodeExpense.Nodes.Add("ExpenseDetail")
            ltn_NodeExpenseDetails.Text = "Details"
            ltn_NodeExpenseDetails.Tag = 32

            'Holiday -- Change tag no if necessary
            Dim ltn_NodeHoliday As New System.Windows.Forms.TreeNode
            ltn_NodeHoliday = ltn_NodeChild.Nodes.Add("Holiday")
            ltn_NodeHoliday.Text = "Holiday"
            ' Holiday category (4000) holds a single List report (41).
            ltn_NodeHoliday.Tag = 4000

            Dim ltn_NodeHolidayList As New System.Windows.Forms.TreeNode
            ltn_NodeHolidayList = ltn_NodeHoliday.Nodes.Add("HolidayList")
            ltn_NodeHolidayList.Text = "List"
            ltn_NodeHolidayList.Tag = 41

            ' Master
            Dim ltn_NodeMaster As New System.Windows.Forms.TreeNode
            ltn_NodeMaster = ltn_NodeChild.Nodes.Add("Master")
            ltn_NodeMaster.Text = "Master"
            ' Master category (5000): its children, 51 to 58, list master tables with no grouping
            ' or totals.
            ltn_NodeMaster.Tag = 5000

            Dim ltn_NodeEmployee As New System.Windows.Forms.TreeNode
            ltn_NodeEmployee = ltn_NodeMaster.Nodes.Add("Employee")
            ltn_NodeEmployee.Text = "Employee"
            ltn_NodeEmployee.Tag = 51

            Dim ltn_NodeTask As New System.Windows.Forms.TreeNode
            ltn_NodeTask = ltn_NodeMaster.Nodes.Add("Task")
            ltn_NodeTask.Text = "Task"
            ltn_NodeTask.Tag = 52

            Dim ltn_NodeSubtask As New System.Windows.Forms.TreeNode
            ltn_NodeSubtask = ltn_NodeMaster.Nodes.Add("Subtask")
            ltn_NodeSubtask.Text = "Subtask"
            ltn_NodeSubtask.Tag = 53

            Dim ltn_NodeProject As New System.Windows.Forms.TreeNode
            ltn_NodeProject = ltn_NodeMaster.Nodes.Add("Project")
            ltn_NodeProject.Text = "Project"
            ltn_NodeProject.Tag = 54

            Dim ltn_NodeWork As New System.Windows.Forms.TreeNode
            ltn_NodeWork = ltn_NodeMaster.Nodes.Add("Work")
            ltn_NodeWork.Text = "Work"
            ltn_NodeWork.Tag = 55

            Dim ltn_NodeHoliday1 As New System.Windows.Forms.TreeNode
            ltn_NodeHoliday1 = ltn_NodeMaster.Nodes.Add("Holiday")
            ltn_NodeHoliday1.Text = "Holiday"
            ltn_NodeHoliday1.Tag = 56

            Dim ltn_NodeLeave1 As New System.Windows.Forms.TreeNode
            ' The Leave master node is created through the ltn_NodeHoliday1 variable. Reassigning
            ' the variable does not affect the Holiday node already added under Master, which
            ' keeps its text and Tag 56; this new node gets Tag 57.
            ltn_NodeHoliday1 = ltn_NodeMaster.Nodes.Add("Leave")
            ltn_NodeHoliday1.Text = "Leave"
            ltn_NodeHoliday1.Tag = 57

            Dim ltn_NodeParameter As New System.Windows.Forms.TreeNode
            ltn_NodeParameter = ltn_NodeMaster.Nodes.Add("Parameter")
            ltn_NodeParameter.Text = "Parameter"
            ltn_NodeParameter.Tag = 58

            ' Project -- Change tag no if necessary
            Dim ltn_NodeProjectReport As New System.Windows.Forms.TreeNode
            ' Project category (6000) holds the Estimated Vs Actual report (61). Its Add string
            ' matches the Master child's, but Add(String) uses it only as display text, which is
            ' replaced at once.
            ltn_NodeProjectReport = ltn_NodeChild.Nodes.Add("Project")
            ltn_NodeProjectReport.Text = "Project"
            ltn_NodeProjectReport.Tag = 6000

            Dim ltn_NodeProjectEstVsActual As New System.Windows.Forms.TreeNode
            ltn_NodeProjectEstVsActual = ltn_NodeProjectReport.Nodes.Add("Projectsummary")
            ltn_NodeProjectEstVsActual.Text = "Estimated Vs Actual"
            ltn_NodeProjectEstVsActual.Tag = 61

        Catch ex As Exception
            ' Nodes added before a failure remain in the tree. The error is shown and Load still
            ' goes on to expand the root.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Routes the selected node to wp_Query. Every leaf Tag listed here calls the same wp_Query,
    ''' which reads the Tag again to pick the report. Category Tags (0, 1000, 1001, 2000 and so on)
    ''' match no Case, so the grid and lblText keep showing the previous report. A new report needs
    ''' a Case here as well as in wp_Query.
    ''' </summary>
    Private Sub wp_SetFilterQuery()
        Try
            ' Both fields are emptied before dispatch, so a category selection leaves ws_Query
            ' empty.
            ws_Query = ""
            ws_Selection = ""

            ' Tag holds an Integer. Assigning it to a String and comparing against numeric Case
            ' labels relies on Visual Basic's implicit conversions, so "21" matches Case 21.
            Dim ls_Tag As String = tvOrgReports.SelectedNode.Tag
            Select Case ls_Tag
                'Timesheet -- Change tag no and function, if necessary.
                Case 1
                    wp_Query()
                Case 2
                    wp_Query()
                Case 3
                    wp_Query()
                Case 4
                    wp_Query()
                Case 5
                    wp_Query()
                Case 6
                    wp_Query()
                Case 7
                    wp_Query()
                Case 8
                    wp_Query()
                Case 9
                    wp_Query()

                Case 10
                    wp_Query()
                Case 11
                    wp_Query()
                Case 12
                    wp_Query()

                    'Leave - Change tag no if necessary
                Case 21
                    wp_Query()
                Case 22
                    wp_Query()


                    'Expense - Change tag no if necessary
                Case 31
                    wp_Query()
                Case 32
                    wp_Query()


                    'Holiday List - Change tag no if necessary
                Case 41
                    wp_Query()

                    'Master - Change tag no if necessary
                Case 51
                    wp_Query()
                Case 52
                    wp_Query()
                Case 53
                    wp_Query()
                Case 54
                    wp_Query()
                Case 55
                    wp_Query()
                Case 56
                    wp_Query()
                Case 57
                    wp_Query()
                Case 58
                    wp_Query()

                    'Project -- Change tag no if necessary
                Case 61
                    wp_Query()

            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    'Function: On Selection Of Toolbutton Grid's Property Changed
    'Purpose: Set Grid Query
    Private Sub wp_Query()
        ' Builds and runs the report for the selected Tag. Each Case sets the caption in lblText,
        ' puts its SQL in ws_Query, fills a DataTable through clsDataStore.Access and binds it to
        ' grdReports. Reports that return helper columns (Tags 1 to 4, 10 to 12, 21, 22 and 61)
        ' work on rows in code and then call wp_SetControlEdition; the rest bind the filled table
        ' directly.
        Dim ldb_Total As Double
        Dim ldb_ProjectCostTotal As Double
        Dim ldb_SubTotal As Double
        Dim ldr_Row, ldr_Row1 As DataRow

        ' Tables are created on every call, so each report binds a fresh table and no rows carry
        ' over from the previous selection.
        Dim ldt_Data As New DataTable

        Dim ldt_Result As New DataTable
        Dim ldt_ProjectSummary As DataTable
        Dim ldt_SubQuery As New DataTable

        ' The builder is replaced for each row in the request loops. Conditions added for one row
        ' therefore never pile up into the next row's query.
        Dim lob_Condition As New ClsConditionBuilder

        ' Holds the Leave Summary rows, so their Leave Taken and Outstanding values can be
        ' computed in code before binding.
        Dim lt_LeaveRequest As New DataTable
        Try

            ' Read again here because wp_SetFilterQuery does not pass the Tag, so both switches
            ' always agree on the selected report.
            Dim ls_Tag As String = tvOrgReports.SelectedNode.Tag
            Select Case ls_Tag
                Case 1
                    '1. Report Timesheet-1
                    lblText.Text = "Timesheet - Current Month"
                    ' The inner query groups detail rows per date, employee and leave, request and
                    ' holiday ids. It takes the earliest start as Time In, the latest end as Time
                    ' Out, and sums hours. Because tsIncludeInWrkHrs is grouped, a day's included
                    ' and excluded tasks form separate groups, and HAVING keeps only the included
                    ' one. Example: included 09:00-12:00 (3 h) and 13:00-17:00 (4 h) plus an
                    ' excluded 17:00-18:00 give Time In 09:00, Time Out 17:00 and 7 hours. The
                    ' outer WHERE keeps the month and year of ClsValueParser.GetdbDate.
                    ws_Query = "" & _
                 "SELECT DISTINCT tmDate AS [Date]," & _
                  "empName AS [Employee]," & _
                 ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time In]," & _
                   ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time Out]," & _
                   "[No of Hours Worked],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                 " FROM " & _
                 "(" & _
                " SELECT Timesheet.tmDate,Timesheet.empID,Employee.empName,MIN(tmdFromTime) AS FT," & _
                " MAX(tmdToTime) AS TT,SUM(tmdNoOfHours) AS [No of Hours Worked]," & _
                " Employee.empReportingMngr_empID,lvID,lvType_syscID,rlID,hllID " & _
                " FROM ((TimesheetDetail " & _
                " LEFT JOIN Timesheet ON TimesheetDetail.tmID = Timesheet.tmID)" & _
                " LEFT JOIN Employee ON Timesheet.empID = Employee.empID)" & _
                " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID " & _
                " GROUP BY tmDate,Timesheet.empID,Employee.empName,empReportingMngr_empID," & _
                " Task.tsIncludeInWrkHrs,lvID,lvType_syscID,rlID,hllID" & _
                " HAVING Task.tsIncludeInWrkHrs = " & _
                ClsValueParser.BooleanValue((True)) & _
                ") A " & _
                " WHERE MONTH(tmDate) = Month(" & ClsValueParser.GetdbDate & ") " & _
                " AND YEAR(tmDate) = Year(" & ClsValueParser.GetdbDate & ") "

                    'Result With Holiday Remarks
                    clsDataStore.Access.FillStatement(ws_Query, ldt_Result)
                    ' Remarks starts as the empty literal from the query and is filled by three
                    ' passes with a fixed priority. A holiday name is written first, a leave name
                    ' then overwrites it, and a requested-leave name is used only where nothing is
                    ' set yet. Example: a row with both hllID and lvID ends up showing the leave
                    ' name.
                    For Each ldr_Row In ldt_Result.Rows
                        If Not IsDBNull(ldr_Row("hllID")) Then
                            ' Rows with a null hllID were skipped by the test above. For the rest,
                            ' the id is converted with CLng before it is joined into the lookup
                            ' query.
                            Dim ls_Query As String = "SELECT hllName FROM HolidayList WHERE hllID = " & CLng(ldr_Row("hllID"))
                            ' IIf evaluates both of its arguments, so the lookup query is sent
                            ' twice. A DBNull result, meaning no matching HolidayList row, becomes
                            ' an empty string and leaves Remarks unchanged.
                            Dim ls_Holiday As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            ' On this first pass Remarks still holds the empty literal, so any
                            ' holiday name found is written.
                            If ls_Holiday <> "" AndAlso ldr_Row("Remarks") = "" Then
                                ldr_Row("Remarks") = ls_Holiday
                            End If
                        End If
                    Next

                    ' Leave Remarks
                    For Each ldr_Row In ldt_Result.Rows
                        ' The leave pass overwrites Remarks without checking it, so a leave name
                        ' outranks a holiday name on the same row.
                        If Not IsDBNull(ldr_Row("lvID")) Then
                            Dim ls_Query As String = "SELECT lvName FROM Leave WHERE lvID = " & CLng(ldr_Row("lvID"))
                            Dim ls_Leave As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ls_Leave <> "" Then
                                ' Half-day leave is marked by appending "(h)": a leave named
                                ' Casual taken as a half day shows "Casual(h)".
                                If ldr_Row("lvType_syscID") = modLogin.eSysChild.HalfDay Then
                                    ldr_Row("Remarks") = ls_Leave & "(h)"
                                Else
                                    ldr_Row("Remarks") = ls_Leave
                                End If
                            End If
                        End If
                    Next

                    'TimeSheet Request
                    For Each ldr_Row In ldt_Result.Rows
                        If Not IsDBNull(ldr_Row("rlID")) Then
                            ' Looks up the leave type recorded on the request. A missing value
                            ' becomes 0, which the next query then uses as the type to match.
                            Dim ls_Query As String = "SELECT rlType_usrcID FROM RequestLeave WHERE rlID = " & CLng(ldr_Row("rlID"))
                            Dim ll_rlType_usrcID As Long = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), 0, clsDataStore.Access.GetSingleValue(ls_Query))

                            lob_Condition = New ClsConditionBuilder
                            ' Looks for a leave name among timesheets whose request has this type
                            ' on the same date as the row. ClsConditionBuilder adds the tmDate
                            ' condition from the row's Date column, and GetQuery returns the
                            ' combined SQL. The name comes from joining the request type to
                            ' Leave.lvID.
                            ls_Query = "" & _
                           "SELECT lvName" & _
                           " FROM (Timesheet" & _
                           " LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID)" & _
                           " LEFT JOIN Leave ON Leave.lvID = RequestLeave.rlType_usrcID" & _
                           " WHERE rlType_usrcID = " & ll_rlType_usrcID & ""
                            lob_Condition.BaseQuery = ls_Query
                            lob_Condition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ldr_Row("Date"), Nothing, True)
                            ls_Query = lob_Condition.GetQuery()

                            Dim lb_Leave As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            ' Written only when no holiday or leave name was set, so a request is
                            ' the lowest-priority remark.
                            If ldr_Row("Remarks") = "" Then
                                ldr_Row("Remarks") = lb_Leave
                            End If
                        End If
                    Next
                    ' The grid must be bound before wp_SetControlEdition runs, because that method
                    ' hides columns of the grid's first band, which exist only once the table is
                    ' bound.
                    grdReports.DataSource = ldt_Result
                    wp_SetControlEdition()

                ' Same grouping, filter and Remarks passes as Tag 1. Only the outer WHERE differs:
                ' it moves the database date back one month with ClsFieldParser.DbDateAdd.
                Case 2
                    '2. Report Timesheet-2
                    lblText.Text = "Timesheet - Last Month"
                    ' Month and year are both taken from the shifted date, so the year rolls back
                    ' with the month. Run in January, the filter keeps December of the previous
                    ' year, not December of the current one.
                    ws_Query = "" & _
                 "SELECT DISTINCT tmDate AS [Date],empName AS [Employee]," & _
                    ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time In]," & _
                   ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time Out]," & _
                   "[No of Hours Worked],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                 " FROM " & _
                 "(" & _
                " SELECT Timesheet.tmDate,Timesheet.empID,Employee.empName,MIN(tmdFromTime) AS FT," & _
                " MAX(tmdToTime) AS TT,SUM(tmdNoOfHours) AS [No of Hours Worked]," & _
                " Employee.empReportingMngr_empID,lvID,lvType_syscID,rlID,hllID " & _
                " FROM ((TimesheetDetail " & _
                " LEFT JOIN Timesheet ON TimesheetDetail.tmID = Timesheet.tmID)" & _
                " LEFT JOIN Employee ON Timesheet.empID = Employee.empID)" & _
                " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID " & _
                " GROUP BY tmDate,Timesheet.empID,Employee.empName,empReportingMngr_empID," & _
                " Task.tsIncludeInWrkHrs,lvID,lvType_syscID,rlID,hllID " & _
                " HAVING Task.tsIncludeInWrkHrs = " & _
                ClsValueParser.BooleanValue((True)) & _
                ") A " & _
                " WHERE MONTH(tmDate) = " & ClsFieldParser.DbDatePart(ClsFieldParser.DateInterval.month, ClsFieldParser.DbDateAdd(ClsFieldParser.DateInterval.month, -1, ClsValueParser.GetdbDate)) & _
                " AND YEAR(tmDate) = YEAR(" & ClsFieldParser.DbDateAdd(ClsFieldParser.DateInterval.month, -1, ClsValueParser.GetdbDate) & ")"

                    'Result With Holiday Remarks
                    clsDataStore.Access.FillStatement(ws_Query, ldt_Result)
                    ' Holiday, leave and request passes follow with the same order and priority as
                    ' in Tag 1.
                    For Each ldr_Row In ldt_Result.Rows
                        If Not IsDBNull(ldr_Row("hllID")) Then
                            Dim ls_Query As String = "SELECT hllName FROM HolidayList WHERE hllID = " & CLng(ldr_Row("hllID"))
                            Dim ls_Holiday As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ls_Holiday <> "" AndAlso ldr_Row("Remarks") = "" Then
                                ldr_Row("Remarks") = ls_Holiday
                            End If
                        End If
                    Next

                    ' Leave Remarks
                    For Each ldr_Row In ldt_Result.Rows
                        If Not IsDBNull(ldr_Row("lvID")) Then
                            Dim ls_Query As String = "SELECT lvName FROM Leave WHERE lvID = " & CLng(ldr_Row("lvID"))
                            Dim ls_Leave As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ls_Leave <> "" Then
                                If ldr_Row("lvType_syscID") = modLogin.eSysChild.HalfDay Then
                                    ldr_Row("Remarks") = ls_Leave & "(h)"
                                Else
                                    ldr_Row("Remarks") = ls_Leave
                                End If
                            End If
                        End If
                    Next

                    'TimeSheet Request
                    For Each ldr_Row In ldt_Result.Rows
                        If Not IsDBNull(ldr_Row("rlID")) Then
                            Dim ls_Query As String = "SELECT rlType_usrcID FROM RequestLeave WHERE rlID = " & CLng(ldr_Row("rlID"))
                            Dim ll_rlType_usrcID As Long = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), 0, clsDataStore.Access.GetSingleValue(ls_Query))

                            lob_Condition = New ClsConditionBuilder
                            ls_Query = "" & _
                           "SELECT lvName" & _
                           " FROM (Timesheet" & _
                           " LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID)" & _
                           " LEFT JOIN Leave ON Leave.lvID = RequestLeave.rlType_usrcID" & _
                           " WHERE rlType_usrcID = " & ll_rlType_usrcID & ""
                            lob_Condition.BaseQuery = ls_Query
                            lob_Condition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ldr_Row("Date"), Nothing, True)
                            ls_Query = lob_Condition.GetQuery()

                            Dim lb_Leave As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ldr_Row("Remarks") = "" Then
                                ldr_Row("Remarks") = lb_Leave
                            End If
                        End If
                    Next
                    grdReports.DataSource = ldt_Result
                    wp_SetControlEdition()
                ' Same grouped query as Tags 1 and 2 with no outer WHERE, so every date in the
                ' data is listed. The three per-row lookup passes then run over every row
                ' returned.
                Case 3
                    '3. Report Timesheet-3
                    lblText.Text = "Timesheet - All Months"
                    ' Without a WHERE, subquery A is returned whole: one row per date, employee
                    ' and id combination that passed the HAVING filter.
                    ws_Query = "" & _
                    "SELECT DISTINCT tmDate AS [Date],empName AS [Employee]," & _
                     ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time In]," & _
                   ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time Out]," & _
                   "[No of Hours Worked],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                 " FROM " & _
                 "(" & _
                " SELECT Timesheet.tmDate,Timesheet.empID,Employee.empName," & _
                " MIN(tmdFromTime) AS FT, MAX(tmdToTime) AS TT,SUM(tmdNoOfHours) AS [No of Hours Worked]," & _
                " Employee.empReportingMngr_empID,lvID,lvType_syscID,rlID,hllID " & _
                " FROM ((TimesheetDetail " & _
                " LEFT JOIN Timesheet ON TimesheetDetail.tmID = Timesheet.tmID)" & _
                " LEFT JOIN Employee ON Timesheet.empID = Employee.empID) " & _
                " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID " & _
                " GROUP BY tmDate,Timesheet.empID,Employee.empName,empReportingMngr_empID," & _
                " Task.tsIncludeInWrkHrs,lvID,lvType_syscID,rlID,hllID" & _
                " HAVING Task.tsIncludeInWrkHrs = " & _
                ClsValueParser.BooleanValue((True)) & _
                ") A "

                    'Result With Holiday Remarks
                    clsDataStore.Access.FillStatement(ws_Query, ldt_Result)
                    ' Remarks are filled by the same three passes and priority as Tag 1.
                    For Each ldr_Row In ldt_Result.Rows
                        If Not IsDBNull(ldr_Row("hllID")) Then
                            Dim ls_Query As String = "SELECT hllName FROM HolidayList WHERE hllID = " & CLng(ldr_Row("hllID"))
                            Dim ls_Holiday As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ls_Holiday <> "" AndAlso ldr_Row("Remarks") = "" Then
                                ldr_Row("Remarks") = ls_Holiday
                            End If
                        End If
                    Next

                    ' Leave Remarks
                    For Each ldr_Row In ldt_Result.Rows
                        If Not IsDBNull(ldr_Row("lvID")) Then
                            Dim ls_Query As String = "SELECT lvName FROM Leave WHERE lvID = " & CLng(ldr_Row("lvID"))
                            Dim ls_Leave As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ls_Leave <> "" Then
                                If ldr_Row("lvType_syscID") = modLogin.eSysChild.HalfDay Then
                                    ldr_Row("Remarks") = ls_Leave & "(h)"
                                Else
                                    ldr_Row("Remarks") = ls_Leave
                                End If
                            End If
                        End If
                    Next

                    'TimeSheet Request
                    For Each ldr_Row In ldt_Result.Rows
                        If Not IsDBNull(ldr_Row("rlID")) Then
                            Dim ls_Query As String = "SELECT rlType_usrcID FROM RequestLeave WHERE rlID = " & CLng(ldr_Row("rlID"))
                            Dim ll_rlType_usrcID As Long = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), 0, clsDataStore.Access.GetSingleValue(ls_Query))

                            lob_Condition = New ClsConditionBuilder
                            ls_Query = "" & _
                           "SELECT lvName" & _
                           " FROM (Timesheet" & _
                           " LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID)" & _
                           " LEFT JOIN Leave ON Leave.lvID = RequestLeave.rlType_usrcID" & _
                           " WHERE rlType_usrcID = " & ll_rlType_usrcID & ""
                            lob_Condition.BaseQuery = ls_Query
                            lob_Condition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ldr_Row("Date"), Nothing, True)
                            ls_Query = lob_Condition.GetQuery()

                            Dim lb_Leave As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ldr_Row("Remarks") = "" Then
                                ldr_Row("Remarks") = lb_Leave
                            End If
                        End If
                    Next
                    ' Bound before the helper columns are hidden, for the same reason as in Tag 1.
                    grdReports.DataSource = ldt_Result
                    wp_SetControlEdition()

                ' One row per timesheet detail line, with no grouping and no include-in-work-hours
                ' filter, so excluded tasks are listed too. Because the query starts from
                ' Timesheet with LEFT JOINs, a timesheet with no detail lines still gives one row
                ' with empty project, task and time columns. Emp2 is a second copy of Employee
                ' reached through empReportingMngr_empID and supplies the manager's name.
                Case 4
                    '4. Report Timesheet-Details
                    lblText.Text = "Timesheet Details"
                    ws_Query = " " & _
                    "SELECT Timesheet.tmDate AS [Date],Emp1.empName AS [Employee], " & _
                    " Project.PMName AS [Project], Work.WMName AS [Work], Task.tsName AS [Task]," & _
                    "Subtask.stsName AS [Sub Task]," & ClsFieldParser.FormatTimeField("TimeSheetDetail.TmdFromTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [From Time]," & _
          ClsFieldParser.FormatTimeField("TimeSheetDetail.TmdToTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [To Time],tmdNoOfHours AS [No of Hrs Worked]," & _
          " sysChild.syscName AS [Status], SubmitTimesheet.stmStatusReason AS [Status Reason], Emp2.empName AS [Reporting Manager]," & _
          "'' AS [Remarks],lvID,lvType_syscID,rlID,hllID " & _
          " FROM ((((((((Timesheet" & _
          " LEFT JOIN TimesheetDetail ON TimesheetDetail.tmID=Timesheet.tmID)" & _
          " LEFT JOIN Project ON TimesheetDetail.pmID = Project.PMID)" & _
          " LEFT JOIN [Work] ON TimesheetDetail.WMID = Work.WMID)" & _
          " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID)" & _
          " LEFT JOIN Subtask ON TimesheetDetail.stsID = Subtask.stsID)" & _
          " LEFT JOIN Employee AS Emp1 ON Timesheet.empID = Emp1.empID)" & _
          " LEFT JOIN Employee AS Emp2 ON Emp1.empReportingMngr_empID = Emp2.empID) " & _
          " LEFT JOIN SysChild ON Timesheet.tmStatus_syscID = sysChild.syscID) " & _
          " LEFT JOIN SubmitTimesheet ON Timesheet.stmID = SubmitTimesheet.stmID "

                    ' The Remarks passes run for each detail row, so every line of a day carries
                    ' the same holiday or leave remark.
                    clsDataStore.Access.FillStatement(ws_Query, ldt_Result)
                    'Result With Holiday Remarks
                    For Each ldr_Row In ldt_Result.Rows
                        If Not IsDBNull(ldr_Row("hllID")) Then
                            Dim ls_Query As String = "SELECT hllName FROM HolidayList WHERE hllID = " & CLng(ldr_Row("hllID"))
                            Dim ls_Holiday As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ls_Holiday <> "" AndAlso ldr_Row("Remarks") = "" Then
                                ldr_Row("Remarks") = ls_Holiday
                            End If
                        End If
                    Next

                    ' Leave Remarks
                    For Each ldr_Row In ldt_Result.Rows
                        If Not IsDBNull(ldr_Row("lvID")) Then
                            Dim ls_Query As String = "SELECT lvName FROM Leave WHERE lvID = " & CLng(ldr_Row("lvID"))
                            Dim ls_Leave As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ls_Leave <> "" Then
                                If ldr_Row("lvType_syscID") = modLogin.eSysChild.HalfDay Then
                                    ldr_Row("Remarks") = ls_Leave & "(h)"
                                Else
                                    ldr_Row("Remarks") = ls_Leave
                                End If
                            End If
                        End If
                    Next

                    'TimeSheet Request
                    For Each ldr_Row In ldt_Result.Rows
                        If Not IsDBNull(ldr_Row("rlID")) Then
                            Dim ls_Query As String = "SELECT rlType_usrcID FROM RequestLeave WHERE rlID = " & CLng(ldr_Row("rlID"))
                            Dim ll_rlType_usrcID As Long = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), 0, clsDataStore.Access.GetSingleValue(ls_Query))

                            lob_Condition = New ClsConditionBuilder
                            ls_Query = "" & _
                           "SELECT lvName" & _
                           " FROM (Timesheet" & _
                           " LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID)" & _
                           " LEFT JOIN Leave ON Leave.lvID = RequestLeave.rlType_usrcID" & _
                           " WHERE rlType_usrcID = " & ll_rlType_usrcID & ""
                            lob_Condition.BaseQuery = ls_Query
                            lob_Condition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ldr_Row("Date"), Nothing, True)
                            ls_Query = lob_Condition.GetQuery()

                            Dim lb_Leave As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ldr_Row("Remarks") = "" Then
                                ldr_Row("Remarks") = lb_Leave
                            End If
                        End If
                    Next
                    grdReports.DataSource = ldt_Result
                    wp_SetControlEdition()
                ' Hours and cost per date, employee and project, where Cost is summed hours times
                ' empCostPerHr: 3.5 hours at 20 per hour gives 70. tsIncludeInWrkHrs is grouped
                ' but not filtered. The same date, employee and project can therefore appear on
                ' two rows, one for included and one for excluded tasks.
                Case 5
                    '5. Report Timesheet-Project Summary
                    lblText.Text = "Timesheet - Project Summary"
                    ws_Query = "" & _
    "SELECT Timesheet.tmDate AS [Date], Employee.empName AS [Employee Name], Project.PMName AS [Project], " & _
    "SUM(TimeSheetDetail.tmdNoOfHours) AS [No of Hours Worked], (SUM(TimeSheetDetail.tmdNoOfHours)* Employee.empCostPerHr) AS Cost " & _
 " FROM (((TimesheetDetail " & _
 " LEFT JOIN TimeSheet ON Timesheet.tmID = TimeSheetDetail.tmID) " & _
 " LEFT JOIN Employee ON Timesheet.empID = Employee.empId) " & _
 " LEFT JOIN Project ON TimeSheetDetail.PMID = Project.PMID)" & _
 " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID " & _
 " GROUP BY Timesheet.tmDate, Employee.empName, Project.PMName,Employee.empCostperHr,Task.tsIncludeInWrkHrs "
                    ' The FillStatement overload that returns a table is bound directly. This
                    ' report has no helper columns, so wp_SetControlEdition is not called.
                    grdReports.DataSource = clsDataStore.Access.FillStatement((ws_Query))
                ' Same cost formula as Tag 5, grouped per task instead of per project. Starting
                ' from Timesheet, a timesheet with no detail lines gives a row with an empty task
                ' and no hours.
                Case 6
                    '6. Report Timesheet-Task Summary
                    lblText.Text = "Timesheet - Task Summary"
                    ws_Query = "" & _
 "SELECT Timesheet.tmDate AS [Date], Employee.empName AS [Employee Name], Task.tsName AS [Task], " & _
 " SUM(TimeSheetDetail.tmdNoOfHours) AS [No of Hours Worked], (SUM(TimeSheetDetail.tmdNoOfHours)* Employee.empCostPerHr) AS Cost" & _
 " FROM ((Timesheet " & _
 " LEFT JOIN TimeSheetDetail ON Timesheet.tmID = TimeSheetDetail.tmID) " & _
 " LEFT JOIN Employee ON Timesheet.empID = Employee.empId) " & _
 " LEFT JOIN Task ON TimeSheetDetail.tsID = Task.tsID" & _
 " GROUP BY Timesheet.tmDate, Employee.empName, " & _
 " Task.tsName,Employee.empCostPerHr "

                    grdReports.DataSource = clsDataStore.Access.FillStatement((ws_Query))

                ' Lists forgot-timesheet requests with the status name from sysChild and the
                ' employee name. No date filter is applied.
                Case 7
                    '7. Report Timesheet-Forgot Timesheet
                    lblText.Text = "Timesheet - Forgot Timesheet"

                    ws_Query = "" & _
                    "SELECT ftrDate AS [Request Date],ftrTimesheetDate AS [Date], Employee.empName AS [Employee Name]," & _
                    "ftrReason AS [Reason],syscName AS [Status] " & _
                    " FROM (ForgotTimesheetRequest " & _
                    "  LEFT JOIN sysChild ON ForgotTimesheetRequest.ftrStatus_syscID = sysChild.syscID)" & _
                    " LEFT JOIN Employee ON Employee.empID = ForgotTimesheetRequest.empID "

                    grdReports.DataSource = clsDataStore.Access.FillStatement((ws_Query))

                ' One row per employee and manager pair, showing the latest stmToDate. It also
                ' shows the days from that date to the application date in ObjectForm.gdt_SQLDate,
                ' computed by ClsFieldParser.datediffformat. Example: a last period ending 10 days
                ' before that date shows 10.
                Case 8
                    '8. Report Timesheet-Last Submitted Timesheet
                    lblText.Text = "Timesheet - Last Submitted Timesheet"
                    ' The application date is formatted as yyyy-MM-dd and quoted as a literal. The
                    ' other reports use the database-side date from ClsValueParser.GetdbDate
                    ' instead.
                    Dim ls_SysDate As String = Format(ObjectForm.gdt_SQLDate, "yyyy-MM-dd")
                    ws_Query = "" & _
                    "SELECT Emp1.empName AS [Employee]," & _
                    "emp2.empName AS [Reporting Manager],MAX(stmToDate) AS [Last Submitted]," & _
                    ClsFieldParser.datediffformat(ClsFieldParser.DateInterval.day, "MAX(stmToDate)", "'" & ls_SysDate & "'") & " AS [Pending for (no of days)] " & _
                    " FROM (SubmitTimesheet " & _
                    " LEFT JOIN Employee AS Emp1 ON Emp1.empID = SubmitTimesheet.empID)" & _
                    " LEFT JOIN Employee AS Emp2 ON Emp1.empReportingMngr_empID = emp2.empID " & _
                    " GROUP BY emp1.empName,emp2.empName"

                    grdReports.DataSource = clsDataStore.Access.FillStatement((ws_Query))

                ' One row per timesheet header, using its stored totals (tmNoOfHours, tmOTHours)
                ' rather than summing detail lines. Holiday and leave names come from joins
                ' instead of per-row lookups, and rows are ordered by date.
                Case 9
                    '9. Report Timesheet Summary
                    lblText.Text = "Timesheet Summary"
                    ws_Query = "" & _
                    "SELECT tmDate AS [Date],Emp1.empName AS [Employee], tmNoOfHours AS [Total Hours Worked]," & _
                    "tmOTHours AS [OT Hours], HolidayList.hllName AS [Holiday], Leave.lvName AS [Leave], " & _
                    " submitTimesheet.stmStatusReason AS [Status Reason], Emp2.empName AS [Reporting Manager]," & _
                    "tmNotes AS [Notes],sysChild.syscName AS [Status]" & _
                    " FROM (((((Timesheet" & _
                    " LEFT JOIN Employee AS Emp1 ON Timesheet.empID = Emp1.empID)" & _
                    " LEFT JOIN Employee AS Emp2 ON Emp1.empReportingMngr_empID = Emp2.empID)" & _
                    " LEFT JOIN HolidayList ON Timesheet.hllID = HolidayList.hllID)" & _
                    " LEFT JOIN Leave ON Timesheet.lvID = Leave.lvID)" & _
                    " LEFT JOIN sysChild ON Timesheet.tmStatus_syscID = sysChild.syscID)" & _
                    " LEFT JOIN SubmitTimesheet ON Timesheet.stmID = SubmitTimesheet.stmID" & _
                    " ORDER BY tmDate"

                    grdReports.DataSource = clsDataStore.Access.FillStatement((ws_Query))

                ' The Tag 1 query with costs added. Cost is summed hours times empCostPerHr, OT
                ' Cost is tmOtHours times empOTCostPerHr, and Total Cost is their sum. Example: 8
                ' hours at 15 plus 2 OT hours at 22.5 give 120 + 45 = 165. The rate and OT columns
                ' are in GROUP BY because they are used without aggregation.
                Case 10
                    '10. Report Employee Costing-Current Month
                    lblText.Text = "Employee Costing - Current Month"
                    ws_Query = "" & _
                 "SELECT DISTINCT tmDate AS [Date],empName AS [Employee]," & _
                    ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time In]," & _
                   ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time Out]," & _
                   "[Total Hours],[OT Hours],[Cost],[OT Cost],[Total Cost],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                 " FROM " & _
                 "(" & _
                " SELECT Timesheet.tmDate,Timesheet.empID,Employee.empName,MIN(tmdFromTime) AS FT," & _
                " MAX(tmdToTime) AS TT,SUM(tmdNoOfHours) AS [Total Hours],tmOtHours AS [OT Hours]," & _
                " SUM(tmdNoOfHours) * empCostPerHr AS [Cost],tmOtHours * empOTCostPerHr AS [OT Cost]," & _
                " (SUM(tmdNoOfHours) * empCostPerHr + tmOtHours * empOTCostPerHr) AS [Total Cost]," & _
                " Employee.empReportingMngr_empID,lvID,lvType_syscID,rlID,hllID " & _
                " FROM ((TimesheetDetail " & _
                " LEFT JOIN Timesheet ON TimesheetDetail.tmID = Timesheet.tmID)" & _
                " LEFT JOIN Employee ON Timesheet.empID = Employee.empID)" & _
                " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID " & _
                " GROUP BY tmDate,Timesheet.empID,Employee.empName,empReportingMngr_empID," & _
                " tmOtHours,empCostPerHr,empOtCostPerHr," & _
                " Task.tsIncludeInWrkHrs,lvID,lvType_syscID,rlID,hllID" & _
                " HAVING Task.tsIncludeInWrkHrs = " & _
                ClsValueParser.BooleanValue(True) & _
                ") A " & _
                " WHERE MONTH(tmDate) = Month(" & ClsValueParser.GetdbDate & ") " & _
                " AND YEAR(tmDate) = Year(" & ClsValueParser.GetdbDate & ") "

                    'Result With Holiday Remarks
                    clsDataStore.Access.FillStatement(ws_Query, ldt_Result)
                    ' Same three Remarks passes and priority as Tag 1.
                    For Each ldr_Row In ldt_Result.Rows
                        If Not IsDBNull(ldr_Row("hllID")) Then
                            Dim ls_Query As String = "SELECT hllName FROM HolidayList WHERE hllID = " & CLng(ldr_Row("hllID"))
                            Dim ls_Holiday As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ls_Holiday <> "" AndAlso ldr_Row("Remarks") = "" Then
                                ldr_Row("Remarks") = ls_Holiday
                            End If
                        End If
                    Next

                    ' Leave Remarks
                    For Each ldr_Row In ldt_Result.Rows
                        If Not IsDBNull(ldr_Row("lvID")) Then
                            Dim ls_Query As String = "SELECT lvName FROM Leave WHERE lvID = " & CLng(ldr_Row("lvID"))
                            Dim ls_Leave As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ls_Leave <> "" Then
                                If ldr_Row("lvType_syscID") = modLogin.eSysChild.HalfDay Then
                                    ldr_Row("Remarks") = ls_Leave & "(h)"
                                Else
                                    ldr_Row("Remarks") = ls_Leave
                                End If
                            End If
                        End If
                    Next

                    'TimeSheet Request
                    For Each ldr_Row In ldt_Result.Rows
                        If Not IsDBNull(ldr_Row("rlID")) Then
                            Dim ls_Query As String = "SELECT rlType_usrcID FROM RequestLeave WHERE rlID = " & CLng(ldr_Row("rlID"))
                            Dim ll_rlType_usrcID As Long = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), 0, clsDataStore.Access.GetSingleValue(ls_Query))

                            lob_Condition = New ClsConditionBuilder
                            ls_Query = "" & _
                           "SELECT lvName" & _
                           " FROM (Timesheet" & _
                           " LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID)" & _
                           " LEFT JOIN Leave ON Leave.lvID = RequestLeave.rlType_usrcID" & _
                           " WHERE rlType_usrcID = " & ll_rlType_usrcID & ""
                            lob_Condition.BaseQuery = ls_Query
                            lob_Condition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ldr_Row("Date"), Nothing, True)
                            ls_Query = lob_Condition.GetQuery()

                            Dim lb_Leave As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ldr_Row("Remarks") = "" Then
                                ldr_Row("Remarks") = lb_Leave
                            End If
                        End If
                    Next
                    grdReports.DataSource = ldt_Result
                    wp_SetControlEdition()

                ' Tag 10 costing for the previous month, shifting month and year together as Tag 2
                ' does.
                Case 11
                    '11. Report Employee Costing-Last Month
                    lblText.Text = "Employee Costing - Last Month"
                    ws_Query = "" & _
                 "SELECT DISTINCT tmDate AS [Date],empName AS [Employee]," & _
                    ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time In]," & _
                   ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time Out]," & _
                   "[Total Hours],[OT Hours],[Cost],[OT Cost],[Total Cost],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                 " FROM " & _
                 "(" & _
                " SELECT Timesheet.tmDate,Timesheet.empID,Employee.empName,MIN(tmdFromTime) AS FT," & _
                " MAX(tmdToTime) AS TT, SUM(tmdNoOfHours) AS [Total Hours],tmOtHours AS [OT Hours]," & _
                " SUM(tmdNoOfHours) * empCostPerHr AS [Cost],tmOtHours * empOTCostPerHr AS [OT Cost]," & _
                " (SUM(tmdNoOfHours) * empCostPerHr + tmOtHours * empOTCostPerHr) AS [Total Cost],Employee.empReportingMngr_empID,lvID,lvType_syscID,rlID,hllID " & _
                " FROM ((TimesheetDetail " & _
                " LEFT JOIN Timesheet ON TimesheetDetail.tmID = Timesheet.tmID)" & _
                " LEFT JOIN Employee ON Timesheet.empID = Employee.empID)" & _
                " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID " & _
                " GROUP BY tmDate,Timesheet.empID,Employee.empName,empReportingMngr_empID," & _
                " tmOtHours,empCostPerHr,empOtCostPerHr," & _
                " Task.tsIncludeInWrkHrs,lvID,lvType_syscID,rlID,hllID " & _
                " HAVING Task.tsIncludeInWrkHrs = " & _
                ClsValueParser.BooleanValue(True) & _
                ") A " & _
                " WHERE MONTH(tmDate) = " & ClsFieldParser.DbDatePart(ClsFieldParser.DateInterval.month, ClsFieldParser.DbDateAdd(ClsFieldParser.DateInterval.month, -1, ClsValueParser.GetdbDate)) & _
                " AND YEAR(tmDate) = YEAR(" & ClsFieldParser.DbDateAdd(ClsFieldParser.DateInterval.month, -1, ClsValueParser.GetdbDate) & ")"

                    'Result With Holiday Remarks
                    clsDataStore.Access.FillStatement(ws_Query, ldt_Result)
                    For Each ldr_Row In ldt_Result.Rows
                        If Not IsDBNull(ldr_Row("hllID")) Then
                            Dim ls_Query As String = "SELECT hllName FROM HolidayList WHERE hllID = " & CLng(ldr_Row("hllID"))
                            Dim ls_Holiday As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ls_Holiday <> "" AndAlso ldr_Row("Remarks") = "" Then
                                ldr_Row("Remarks") = ls_Holiday
                            End If
                        End If
                    Next

                    ' Leave Remarks
                    For Each ldr_Row In ldt_Result.Rows
                        If Not IsDBNull(ldr_Row("lvID")) Then
                            Dim ls_Query As String = "SELECT lvName FROM Leave WHERE lvID = " & CLng(ldr_Row("lvID"))
                            Dim ls_Leave As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ls_Leave <> "" Then
                                If ldr_Row("lvType_syscID") = modLogin.eSysChild.HalfDay Then
                                    ldr_Row("Remarks") = ls_Leave & "(h)"
                                Else
                                    ldr_Row("Remarks") = ls_Leave
                                End If
                            End If
                        End If
                    Next

                    'TimeSheet Request
                    For Each ldr_Row In ldt_Result.Rows
                        If Not IsDBNull(ldr_Row("rlID")) Then
                            Dim ls_Query As String = "SELECT rlType_usrcID FROM RequestLeave WHERE rlID = " & CLng(ldr_Row("rlID"))
                            Dim ll_rlType_usrcID As Long = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), 0, clsDataStore.Access.GetSingleValue(ls_Query))

                            lob_Condition = New ClsConditionBuilder
                            ls_Query = "" & _
                           "SELECT lvName" & _
                           " FROM (Timesheet" & _
                           " LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID)" & _
                           " LEFT JOIN Leave ON Leave.lvID = RequestLeave.rlType_usrcID" & _
                           " WHERE rlType_usrcID = " & ll_rlType_usrcID & ""
                            lob_Condition.BaseQuery = ls_Query
                            lob_Condition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ldr_Row("Date"), Nothing, True)
                            ls_Query = lob_Condition.GetQuery()

                            Dim lb_Leave As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ldr_Row("Remarks") = "" Then
                                ldr_Row("Remarks") = lb_Leave
                            End If
                        End If
                    Next
                    grdReports.DataSource = ldt_Result
                    wp_SetControlEdition()

                ' Tag 10 costing over all dates, with no outer WHERE.
                Case 12
                    '12. Report Employee Costing-All Month
                    lblText.Text = "Employee Costing - All Month"
                    ws_Query = "" & _
                 "SELECT DISTINCT tmDate AS [Date],empName AS [Employee]," & _
                    ClsFieldParser.FormatTimeField("FT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time In]," & _
                   ClsFieldParser.FormatTimeField("TT", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time Out]," & _
                   "[Total Hours],[OT Hours],[Cost],[OT Cost],[Total Cost],'' AS [Remarks],lvID,lvType_syscID,rlID,hllID" & _
                 " FROM " & _
                 "(" & _
                " SELECT Timesheet.tmDate,Timesheet.empID,Employee.empName,MIN(tmdFromTime) AS FT," & _
                " MAX(tmdToTime) AS TT, SUM(tmdNoOfHours) AS [Total Hours],tmOtHours AS [OT Hours]," & _
                " SUM(tmdNoOfHours) * empCostPerHr AS [Cost],tmOtHours * empOTCostPerHr AS [OT Cost]," & _
                " (SUM(tmdNoOfHours) * empCostPerHr + tmOtHours * empOTCostPerHr) AS [Total Cost],Employee.empReportingMngr_empID,lvID,lvType_syscID,rlID,hllID " & _
                " FROM ((TimesheetDetail " & _
                " LEFT JOIN Timesheet ON TimesheetDetail.tmID = Timesheet.tmID)" & _
                " LEFT JOIN Employee ON Timesheet.empID = Employee.empID)" & _
                " LEFT JOIN Task ON TimesheetDetail.tsID = Task.tsID " & _
                " GROUP BY tmDate,Timesheet.empID,Employee.empName,empReportingMngr_empID," & _
                " tmOtHours,empCostPerHr,empOtCostPerHr," & _
                " Task.tsIncludeInWrkHrs,lvID,lvType_syscID,rlID,hllID " & _
                " HAVING Task.tsIncludeInWrkHrs = " & _
                ClsValueParser.BooleanValue((True)) & _
                ") A "
                    clsDataStore.Access.FillStatement(ws_Query, ldt_Result)

                    ' Holiday pass as in Tag 1: a holiday name is written only where Remarks is
                    ' still empty.
                    For Each ldr_Row In ldt_Result.Rows
                        If Not IsDBNull(ldr_Row("hllID")) Then
                            Dim ls_Query As String = "SELECT hllName FROM HolidayList WHERE hllID = " & CLng(ldr_Row("hllID"))
                            Dim ls_Holiday As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ls_Holiday <> "" AndAlso ldr_Row("Remarks") = "" Then
                                ldr_Row("Remarks") = ls_Holiday
                            End If
                        End If
                    Next

                    ' Leave Remarks
                    For Each ldr_Row In ldt_Result.Rows
                        If Not IsDBNull(ldr_Row("lvID")) Then
                            Dim ls_Query As String = "SELECT lvName FROM Leave WHERE lvID = " & CLng(ldr_Row("lvID"))
                            Dim ls_Leave As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ls_Leave <> "" Then
                                If ldr_Row("lvType_syscID") = modLogin.eSysChild.HalfDay Then
                                    ldr_Row("Remarks") = ls_Leave & "(h)"
                                Else
                                    ldr_Row("Remarks") = ls_Leave
                                End If
                            End If
                        End If
                    Next

                    'TimeSheet Request
                    For Each ldr_Row In ldt_Result.Rows
                        If Not IsDBNull(ldr_Row("rlID")) Then
                            Dim ls_Query As String = "SELECT rlType_usrcID FROM RequestLeave WHERE rlID = " & CLng(ldr_Row("rlID"))
                            Dim ll_rlType_usrcID As Long = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), 0, clsDataStore.Access.GetSingleValue(ls_Query))

                            lob_Condition = New ClsConditionBuilder
                            ls_Query = "" & _
                           "SELECT lvName" & _
                           " FROM (Timesheet" & _
                           " LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID)" & _
                           " LEFT JOIN Leave ON Leave.lvID = RequestLeave.rlType_usrcID" & _
                           " WHERE rlType_usrcID = " & ll_rlType_usrcID & ""
                            lob_Condition.BaseQuery = ls_Query
                            lob_Condition.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ldr_Row("Date"), Nothing, True)
                            ls_Query = lob_Condition.GetQuery()

                            Dim lb_Leave As String = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                            If ldr_Row("Remarks") = "" Then
                                ldr_Row("Remarks") = lb_Leave
                            End If
                        End If
                    Next
                    grdReports.DataSource = ldt_Result
                    wp_SetControlEdition()

                ' UNION ALL joins two sources of leave days. The first is timesheets with a direct
                ' leave (lvID <> 0), named from that id. The second is timesheets linked to a
                ' leave request (rlID <> 0), named from the request's type. UNION ALL keeps
                ' duplicates, so a timesheet with both ids appears twice. Status comes from the
                ' request in both halves, and No of Days is the text '1' on every row.
                Case 21
                    '21. Report Leave Details
                    lblText.Text = "Leave Details"
                    ws_Query = "" & _
   "SELECT Timesheet.tmDate AS [Date],Employee.empName AS [Employee Name]," & _
   " Leave.lvName AS [Leave], '1' AS [No of Days]," & _
   " sysChild.syscName AS [Status],lvType_syscID " & _
   " FROM (((Timesheet  " & _
   " LEFT JOIN Leave ON Timesheet.lvID = Leave.lvID)  " & _
   " LEFT JOIN RequestLeave ON Timesheet.rlID = RequestLeave.rlID) " & _
   " LEFT JOIN sysChild ON RequestLeave.rlStatus_syscID = sysChild.syscID)  " & _
   " LEFT JOIN Employee ON Timesheet.empID = Employee.empID " & _
   " WHERE Timesheet.lvID <> 0 " & _
   " UNION ALL SELECT Timesheet.tmDate AS [Date],Employee.empName AS [Employee Name]," & _
   " Leave.lvName AS [Leave],'1' AS [No of Days], SysChild.syscName AS [Status],lvType_syscID" & _
   " FROM (((Timesheet" & _
   " LEFT JOIN RequestLeave ON Timesheet.rlID = RequestLeave.rlID) " & _
   " LEFT JOIN Leave ON RequestLeave.rlType_usrcID = Leave.lvID)" & _
   " LEFT JOIN syschild ON RequestLeave.rlStatus_syscID = Syschild.syscID)" & _
   " LEFT JOIN Employee ON Timesheet.empID = Employee.empID" & _
   " WHERE Timesheet.rlID <> 0 "

                    ' Filled into ldt_Data so No of Days can be changed before binding.
                    clsDataStore.Access.FillStatement(ws_Query, ldt_Data)

                    For Each ldr_Row In ldt_Data.Rows
                        If Not IsDBNull(ldr_Row("lvType_syscID")) Then
                            ' Half-day rows get "0.5". The column holds text from the '1' literal,
                            ' so the value is written as a string. Rows with a null lvType_syscID
                            ' keep "1".
                            If ldr_Row("lvType_syscID") = modLogin.eSysChild.HalfDay Then
                                ldr_Row("No of Days") = "0.5"
                            End If
                        End If
                    Next
                    grdReports.DataSource = ldt_Data
                    wp_SetControlEdition()

                ' One row per EmployeeLeave entitlement, ordered by employee name. The 0.01
                ' literal columns let Leave Taken and Outstanding hold values such as 6.5, and the
                ' loop below replaces every row's values. lvID and empID are selected to drive the
                ' count queries and are hidden afterwards.
                Case 22
                    '22. Report Leave Summary
                    lblText.Text = "Leave Summary"

                    ws_Query = " " & _
                    "SELECT Employee.empLeaveEffectiveDate AS [Effective Date],Employee.empName AS [Employee],Leave.lvName AS [Leave], EmployeeLeave.lvID," & _
                    "EmployeeLeave.elvDays AS [Total Leave],0.01 AS [Leave Taken],  0.01 AS [Outstanding],Employee.empID" & _
                    " FROM (EmployeeLeave " & _
                    " LEFT JOIN Leave ON EmployeeLeave.lvID = Leave.lvID)" & _
                    " LEFT JOIN Employee ON EmployeeLeave.empID = Employee.empID" & _
                    " ORDER BY empName"

                    clsDataStore.Access.FillStatement(ws_Query, lt_LeaveRequest)

                    ' Leave taken for each entitlement row is the sum of three counts. These are
                    ' timesheets linked to a request of this leave type, full-day direct leave,
                    ' and half the half-day direct leave rounded to two places. Example: 2
                    ' requested, 3 full and 3 half days give 2 + 3 + 1.5 = 6.5; with Total Leave
                    ' 10, Outstanding is 3.5.
                    For Each ldr_Row In lt_LeaveRequest.Rows
                        'Add Leave From Timesheet count
                        ws_Query = "" & _
    "SELECT COUNT(Timesheet.rlID) FROM Timesheet " & _
    " LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID " & _
    " WHERE rlType_usrcID = " & ldr_Row("lvID") & "" & _
    " AND Timesheet.empID = " & ldr_Row("empID") & ""
                        ' The request count has no half-day condition, so each requested-leave
                        ' timesheet counts as a whole day.
                        ldb_Total = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ws_Query)), 0, clsDataStore.Access.GetSingleValue(ws_Query))

                        ' Full-day direct leave is any leave whose type is not the half-day value.
                        ws_Query = "SELECT COUNT(lvID) FROM Timesheet " & _
                                        "WHERE empID = " & ldr_Row("empID") & "" & _
                                        " AND lvID = " & ldr_Row("lvID") & _
                                        " AND lvType_syscID <> " & modLogin.eSysChild.HalfDay
                        ldb_Total += IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ws_Query)), 0, clsDataStore.Access.GetSingleValue(ws_Query))

                        ws_Query = "SELECT COUNT(lvID) FROM Timesheet " & _
                                        "WHERE empID = " & ldr_Row("empID") & "" & _
                                        " AND lvID = " & ldr_Row("lvID") & _
                                        " AND lvType_syscID = " & modLogin.eSysChild.HalfDay
                        ldb_SubTotal = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ws_Query)), 0, clsDataStore.Access.GetSingleValue(ws_Query))
                        ' Two half days make one day: 3 half days become 1.5.
                        ldb_SubTotal = Math.Round(ldb_SubTotal / 2, 2)
                        ldb_Total += ldb_SubTotal

                        'Set Outstanding
                        ldr_Row("Leave Taken") = ldb_Total
                        ' The result is not clamped, so when leave taken exceeds the entitlement
                        ' Outstanding turns negative: 10 - 12 gives -2.
                        ldr_Row("Outstanding") = ldr_Row("Total Leave") - ldb_Total
                    Next

                    'Set Grid datasource
                    grdReports.DataSource = lt_LeaveRequest

                    'Set Visibility and capton for grid
                    wp_SetControlEdition()
                ' One row per expense, with its total amount, project, work, task, subtask and
                ' status names. All joins are LEFT joins, so an expense missing any of those links
                ' still appears with empty columns.
                Case 31
                    '31. Report Expense Summary
                    lblText.Text = "Expense Summary"
                    ws_Query = "" & _
 "SELECT expDate AS [Date],empName AS [Employee],Project.PMName AS [Project]," & _
 " Work.WMName AS [Work],Task.tsName AS [Task],Subtask.stsName AS [Subtask]," & _
 " syscName AS [Status]," & _
 " expTotalAmount AS [Total Amount],expDescription AS [Notes] " & _
 " FROM (((((Expense " & _
 " LEFT JOIN Employee ON Expense.empID = Employee.empID)" & _
 " LEFT JOIN Project ON Expense.PMID = Project.PMID)" & _
 " LEFT JOIN [Work] ON Expense.WMID = Work.WMID)" & _
 " LEFT JOIN Task ON Expense.tsID = Task.tsID)" & _
 " LEFT JOIN Subtask ON Expense.stsID = subtask.stsID)" & _
 " LEFT JOIN sysChild ON Expense.expStatus_syscID = sysChild.syscID "

                    grdReports.DataSource = clsDataStore.Access.FillStatement((ws_Query))
                ' One row per expense line. Each row carries its parent expense's date, employee
                ' and links, plus the line's type name from usrChild. An expense with no lines
                ' gives one row with empty line columns.
                Case 32
                    '32. Report Expense Details
                    lblText.Text = "Expense Details"
                    ws_Query = "" & _
 "SELECT expDate AS [Date],empName AS [Employee],Project.PMName AS [Project]," & _
 " Work.WMName AS [Work],Task.tsName AS [Task],Subtask.stsName AS [Sub Task]," & _
 " usrcName AS [Expense Type], exdAmount AS [Amount],exdDescription AS [Description],expDescription AS [Notes]" & _
 " FROM ((((((Expense " & _
 " LEFT JOIN ExpenseDetail ON Expense.expID = ExpenseDetail.expID)" & _
 " LEFT JOIN usrChild ON ExpenseDetail.exdType_usrcID = usrChild.usrcID)" & _
 " LEFT JOIN Employee ON Expense.empID = Employee.empID)" & _
 " LEFT JOIN Project ON Expense.PMID = Project.PMID)" & _
 " LEFT JOIN [Work] ON Expense.WMID = Work.WMID)" & _
 " LEFT JOIN Task ON Expense.tsID = Task.tsID)" & _
 " LEFT JOIN Subtask ON Expense.stsID = Subtask.stsID"

                    grdReports.DataSource = clsDataStore.Access.FillStatement((ws_Query))
                ' Every holiday list with its dated entries, ordered by date. A list with no
                ' entries gives one row with an empty date and name.
                Case 41
                    '41. Report Holiday List--List
                    lblText.Text = "Holiday List"
                    ws_Query = "" & _
                    "SELECT Holiday.hlName AS [Holiday List Name],HolidayList.hllDate AS [Date], " & _
                    "HolidayList.hllName AS [Name],Holiday.hlDescription AS [Description]" & _
                    " FROM Holiday" & _
                    " LEFT JOIN HolidayList ON Holiday.hlID = HolidayList.hlID" & _
                    " ORDER BY hllDate"

                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)
                ' Employee contact columns, sorted by name.
                Case 51
                    '51. Master Employee
                    lblText.Text = "Master - Employee"
                    ws_Query = "" & _
                    "SELECT empName AS [Name],empAddress AS [Address]," & _
                    "empMobileNo AS [Mobile No]," & _
                    " empEmail AS [Email ID]" & _
                    " FROM Employee" & _
                    " ORDER BY empName "
                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)
                ' Task flags are shown as stored, with no translation to text.
                Case 52
                    '52. Master Task
                    lblText.Text = "Master - Task"
                    ws_Query = "" & _
                    "SELECT tsName AS [Task],tsDescription AS [Description]," & _
                    " tsIsActive AS [Is Active],tsFwdCapture AS [Forward Capture]," & _
                    " tsIncludeInWrkHrs AS [Include In Work Hrs],tsNotes AS [Notes]" & _
                    " FROM Task"

                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)
                ' Subtasks with their parent task name, ordered by subtask id rather than by name.
                Case 53
                    '53. Master Subtask
                    lblText.Text = "Master - Subtask"
                    ws_Query = "" & _
                    "SELECT SubTask.stsName AS [Sub Task], Task.tsName AS [Task], SubTask.stsDescription AS [Description] " & _
                    "FROM SubTask" & _
                    " LEFT JOIN Task ON SubTask.tsID = Task.tsID" & _
                    " ORDER BY SubTask.stsID "

                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)

                Case 54
                    '54. Master Project
                    lblText.Text = "Master - Project"
                    ' Projects with dates and notes, in no set order.
                    ws_Query = "" & _
                    "SELECT PMName AS [Project],PMStartDate AS [Start Date],PMEndDate AS [End Date],  PMDescription AS [Description],PMNotes AS [Notes]" & _
                    " FROM Project"

                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)
                Case 55
                    '55. Master Work
                    lblText.Text = "Master - Work"
                    ' Work is bracketed in the FROM clause, and each work item gets its project
                    ' name and the work type name from usrChild.
                    ws_Query = "" & _
                    "SELECT Work.WMName AS [Work],Project.PMName AS [Project]," & _
                    " Work.WMDescription AS [Description], usrChild.usrcName AS [Work Type] " & _
                    " FROM ([Work]" & _
                    " LEFT JOIN Project ON Work.PMID = Project.PMID) " & _
                    " LEFT JOIN usrChild ON Work.WMType_usrcID = usrchild.usrcID "
                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)
                Case 56
                    '56. Master Holiday
                    lblText.Text = "Master - Holiday"
                    ' Holiday list headers, sorted by name.
                    ws_Query = "" & _
                    "SELECT hlName AS [Holiday List],hlDescription AS [Description] " & _
                    " FROM Holiday" & _
                    " ORDER BY hlName"

                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)
                Case 57
                    '57. Master Leave
                    lblText.Text = "Master - Leave"
                    ' Leave types with their day allowance and approval flag.
                    ws_Query = "" & _
                    "SELECT lvName AS [Leave],lvNoOfDays AS [No Of Days], " & _
                    "lvNeedsApproval AS [Needs Approval],lvNotes AS [Notes]" & _
                    " FROM Leave"

                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)
                Case 58
                    '58. Master Parameter
                    lblText.Text = "Master - Parameter"
                    ' INNER JOIN leaves out parameter values whose parent row is missing; rows are
                    ' sorted by parent name.
                    ws_Query = "" & _
                    "SELECT usrParent.usrpName AS Type, usrChild.usrcName AS Name FROM usrChild INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpID ORDER BY usrpName"
                    grdReports.DataSource = clsDataStore.Access.FillStatement(ws_Query)
                Case 61
                    '61. Project-Estimated Vs Actual
                    lblText.Text = "Project - Estimated Vs Actual"
                    ldt_ProjectSummary = New DataTable
                    ' The inner query sums hours per project and per employee cost rate, limited
                    ' to included tasks, and prices them. The outer query then adds those priced
                    ' groups per project. Example: 10 hours at 20 and 5 hours at 30 give inner
                    ' rows of 200 and 150, so Actual Cost is 350 and Actual Hours 15. HAVING
                    ' Project IS NOT NULL drops hours booked without a project.
                    ws_Query = "" & _
                   " SELECT Project,PMID,[Project Manager],[Estimated Cost], SUM([Actual Cost]) AS [Actual Cost],[Estimated Hours], SUM([Actual Hours]) AS [Actual Hours]" & _
                   " FROM ( SELECT Project.PMName AS [Project],Project.PMID,Emp2.empName AS [Project Manager], PMEstimatedCost AS [Estimated Cost]," & _
                   " SUM(tmdNoOfHours) * emp1.empCostPerHr AS [Actual Cost], PMEstimatedHours AS [Estimated Hours],SUM(tmdNoOfHours) AS [Actual Hours]" & _
                   " FROM ((((Timesheet " & _
                   " LEFT JOIN TimesheetDetail ON Timesheet.tmID = TimesheetDetail.tmID)" & _
                   " LEFT JOIN Employee AS Emp1 ON Emp1.empID = Timesheet.empID)" & _
                   " LEFT JOIN Project ON Project.PMID = TimesheetDetail.PMID)" & _
                   " LEFT JOIN Employee AS Emp2 ON Emp2.empID = Project.empID)" & _
                   " LEFT JOIN Task ON Task.tsID = TimesheetDetail.tsID" & _
                   " WHERE tsIncludeInWrkHrs = " & ClsValueParser.BooleanValue(True) & "" & _
                   " GROUP BY Project.PMName,Project.PMID,emp1.empCostPerHr,PMEstimatedCost," & _
                   " PMEstimatedHours,emp2.empName" & _
                   " ) A" & _
                   " GROUP BY Project,PMID,[Project Manager],[Estimated Cost],[Estimated Hours]" & _
                   " HAVING Project IS NOT NULL"
                    clsDataStore.Access.FillStatement(ws_Query, ldt_SubQuery)
                    ' Expense totals per project, with zero estimate and hour columns; only PMID
                    ' and Actual Cost are used below.
                    ws_Query = "" & _
                    "SELECT Project.PMName AS [Project],Project.PMID,0 AS [Estimated Cost], SUM(expTotalAmount) AS [Actual Cost]," & _
                    "0 AS [Estimated Hours],0 AS [Actual Hours]" & _
                    " FROM Expense  LEFT JOIN Project ON Project.PMID = Expense.PMID " & _
                    " GROUP BY Project.PMName,Project.PMID"
                    clsDataStore.Access.FillStatement(ws_Query, ldt_ProjectSummary)

                    ' Each project row is matched by PMID to its expense total, which is added to
                    ' the labour cost: 350 plus 120 of expenses gives 470. Projects with expenses
                    ' but no included hours are not in ldt_SubQuery, so they do not appear.
                    ' Expense rows with no PMID are skipped.
                    For Each ldr_Row In ldt_SubQuery.Rows
                        'Add expense cost to the project's actual cost
                        For Each ldr_Row1 In ldt_ProjectSummary.Rows
                            If Not IsDBNull(ldr_Row1("PMID")) Then
                                If ldr_Row1("PMID") = ldr_Row("PMID") Then
                                    ' ldb_ProjectCostTotal starts at 0 and is reset after each
                                    ' match, so each sum uses only the current pair of rows.
                                    ldb_ProjectCostTotal = ldb_ProjectCostTotal + ldr_Row("Actual Cost") + ldr_Row1("Actual Cost")
                                    ldr_Row("Actual Cost") = ldb_ProjectCostTotal
                                    ldb_ProjectCostTotal = 0.0
                                End If
                            End If
                        Next
                    Next

                    'Set Grid datasource
                    grdReports.DataSource = ldt_SubQuery

                    'Set Visibility and capton for grid
                    wp_SetControlEdition()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub



    'Function: Check Rights 
    'Purpose: Set Rights on form load and also call from setcontrol enable for every call
    Private Sub wp_CheckRightsOnLoad()
        ' Called from the Load handler before the tree is built. A profile id of -1 returns at
        ' once and leaves btnExportExcel as the designer set it. Otherwise
        ' modLogin.gp_CheckModuleRights is called with module 22 and wb_Export, and the button
        ' follows the result.
        Try
            If ObjectForm.gl_ProfileID = -1 Then Exit Sub

            'Check Export Excel Rights
            modLogin.gp_CheckModuleRights(22, wb_Export)
            ' The two branches cover both Boolean values, so Enabled always ends up equal to
            ' wb_Export.
            If wb_Export = False Then
                btnExportExcel.Enabled = False
            ElseIf wb_Export = True Then
                btnExportExcel.Enabled = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    'Set visibility of grid columns
    Private Sub wp_SetControlEdition()
        ' Hides columns that report queries return only for code to use. These are the leave,
        ' request and holiday ids for the Remarks passes, lvType_syscID for half days, lvID and
        ' empID for the Leave Summary counts, and PMID for matching expenses. It must run after
        ' the grid is bound, and each Case must name only columns its query returns. Tags without
        ' helper columns have no Case.
        Try
            Dim ls_Tag As String = tvOrgReports.SelectedNode.Tag
            Select Case ls_Tag
                ' Tags 1 to 4 and 10 to 12 all return the same four ids, so their Cases are
                ' identical.
                Case 1
                    grdReports.DisplayLayout.Bands(0).Columns("lvType_syscID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("lvID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("rlID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("hllID").Hidden = True
                Case 2
                    grdReports.DisplayLayout.Bands(0).Columns("lvType_syscID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("lvID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("rlID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("hllID").Hidden = True
                Case 3
                    grdReports.DisplayLayout.Bands(0).Columns("lvType_syscID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("lvID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("rlID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("hllID").Hidden = True
                Case 4
                    grdReports.DisplayLayout.Bands(0).Columns("lvType_syscID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("lvID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("rlID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("hllID").Hidden = True

                Case 10
                    grdReports.DisplayLayout.Bands(0).Columns("lvType_syscID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("lvID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("rlID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("hllID").Hidden = True
                Case 11
                    grdReports.DisplayLayout.Bands(0).Columns("lvType_syscID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("lvID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("rlID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("hllID").Hidden = True
                Case 12
                    grdReports.DisplayLayout.Bands(0).Columns("lvType_syscID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("lvID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("rlID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("hllID").Hidden = True

                    'Leave Report
                Case 21
                    ' lvType_syscID has already been used to set half days to 0.5 and is no longer
                    ' needed on screen.
                    grdReports.DisplayLayout.Bands(0).Columns("lvType_syscID").Hidden = True
                Case 22
                    ' lvID and empID were needed only for the count queries that have already run.
                    grdReports.DisplayLayout.Bands(0).Columns("lvID").Hidden = True
                    grdReports.DisplayLayout.Bands(0).Columns("empID").Hidden = True

                    'Projects report
                Case 61
                    ' PMID served only to match expense totals to projects.
                    grdReports.DisplayLayout.Bands(0).Columns("PMID").Hidden = True
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
#End Region


#Region "IMaster"

    ''' <summary>
    ''' Returns False, the Boolean default, since nothing is assigned. The other IMaster members
    ''' below have empty bodies.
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


End Class
